' The program's side of licensing: loads and checks the licence through the licensing library.
Public Module Softwarekey
    Public m_License As New Licensing.License
    Public m_CurrentLicense As Licensing.License
    Public m_EvaluationLicense As New Licensing.License
    Public m_IsEvaluation As Boolean = True
    Public m_IsLicenseValid As Boolean = False

    Public Sub ReloadLicense()
    End Sub

    Public Sub PurchaseLicense()
    End Sub
End Module

Public Class LicenseConfiguration
    Public Shared LicenseFilePath As String = ""
End Class
