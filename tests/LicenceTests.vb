Public Class LicenceTests
    <Fact>
    Public Sub RefusedLicenceKeepsGatedFeaturesClosed()
        ReloadLicense()
        Assert.False(m_IsLicenseValid)
        Assert.True(m_IsEvaluation)
        Assert.NotEqual(0, m_License.LastError.ErrorNumber)
        Assert.NotEqual("", m_License.LastError.ErrorString)
        Using f As New frmMDIForm
            f.mnuCheckForUpdates.Enabled = True
            f.mnuHelp.ShowDropDown()
            Assert.False(f.mnuCheckForUpdates.Enabled)
            f.mnuHelp.HideDropDown() ' an open menu on a disposed form breaks Mono's later forms
        End Using
    End Sub
End Class
