' The program's side of licensing: loads and checks the licence through the licensing library.
Public Module Softwarekey
    Public m_License As New Licensing.License
    Public m_CurrentLicense As Licensing.License
    Public m_EvaluationLicense As New Licensing.License
    Public m_IsEvaluation As Boolean = True
    Public m_IsLicenseValid As Boolean = False

    ''' <summary>
    ''' Loads the licence and has the library validate it. Without a valid licence the program runs
    ''' as an evaluation copy, valid only while the library accepts its evaluation licence; each
    ''' refusal stays in that licence's LastError.
    ''' </summary>
    Public Sub ReloadLicense()
        m_IsLicenseValid = m_License.Load(LicenseConfiguration.LicenseFilePath)
        m_IsEvaluation = Not m_IsLicenseValid
        m_CurrentLicense = m_License
        If m_IsEvaluation Then
            m_IsLicenseValid = m_EvaluationLicense.Load(LicenseConfiguration.LicenseFilePath)
            m_CurrentLicense = m_EvaluationLicense
        End If
    End Sub

    ''' <summary>
    ''' Hands the purchase to the library; only a paid purchase reloads the licence.
    ''' </summary>
    Public Sub PurchaseLicense()
        If m_License.Purchase() Then
            ReloadLicense()
        Else
            MsgBox("Purchase not completed: (" & m_License.LastError.ErrorNumber & ") " & m_License.LastError.ErrorString, MsgBoxStyle.Information, "Purchase Product")
        End If
    End Sub
End Module

Public Class LicenseConfiguration
    Public Shared LicenseFilePath As String = "C:\" & AppPath & "\License.lic"
End Class
