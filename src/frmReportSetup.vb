Public Class frmReportSetup

    Private Sub frmReportSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtTemplate.Text = ExcelReportName
        txtPathName.Text = ExcelPathName
    End Sub

    Private Sub cmdTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTemplate.Click
        frmMDIForm.CMDialog1Open.ShowReadOnly = False
        frmMDIForm.CMDialog1Open.InitialDirectory = ReportDirectory
        frmMDIForm.CMDialog1Open.FileName = ""
        frmMDIForm.CMDialog1Open.Title = "Report Template"
        frmMDIForm.CMDialog1Open.Filter = "Excel Files (*.xls;*.xlsx)|*.xls;*.xlsx"
        If frmMDIForm.CMDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtTemplate.Text = frmMDIForm.CMDialog1Open.FileName
        End If
    End Sub

    ' The main window saves both under Reports when it closes.
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ExcelReportName = txtTemplate.Text
        ExcelPathName = txtPathName.Text
    End Sub
End Class
