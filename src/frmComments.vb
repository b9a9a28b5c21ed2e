' Dialog that edits eight comment lines belonging to the mFile entry chosen by FileID, and shows
' that file's name, date, control name and version in labels. Load copies the stored lines into
' the text boxes with trailing spaces removed. OK writes them back padded, marks the entry changed
' and then closes the form by way of Cancel.
Imports VB = Microsoft.VisualBasic
Friend Class frmComments
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim i As Short
		
		' Each stored comment is padded with trailing spaces to 32 characters, so "ABC" gets 29
		' spaces; Load's RTrim strips them off again.
		i = 32 - Len(txtComments0.Text)
		mFile(FileID).Comments(0) = txtComments0.Text & Space(i)
		
		i = 32 - Len(txtComments1.Text)
		mFile(FileID).Comments(1) = txtComments1.Text & Space(i)
		
		i = 32 - Len(txtComments2.Text)
		mFile(FileID).Comments(2) = txtComments2.Text & Space(i)
		
		i = 32 - Len(txtComments3.Text)
		mFile(FileID).Comments(3) = txtComments3.Text & Space(i)
		
		i = 32 - Len(txtComments4.Text)
		mFile(FileID).Comments(4) = txtComments4.Text & Space(i)
		
		i = 32 - Len(txtComments5.Text)
		mFile(FileID).Comments(5) = txtComments5.Text & Space(i)
		
        i = 32 - Len(txtComments6.Text)
		mFile(FileID).Comments(6) = txtComments6.Text & Space(i)
		
		i = 32 - Len(txtComments7.Text)
		mFile(FileID).Comments(7) = txtComments7.Text & Space(i)
		
        ' The entry is marked as changed even when no text was actually edited.
        mFile(FileID).FileChanged = True
        
        ' Closing goes through Cancel's handler, so the form is shut in one place.
        cmdCancel.PerformClick()
		
	End Sub
	
	Private Sub frmComments_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            ' Escape closes the form without saving, the same as clicking Cancel.
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
        End Select
		
	End Sub


    Private Sub frmComments_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtComments0.Text = RTrim(mFile(FileID).Comments(0))
        txtComments1.Text = RTrim(mFile(FileID).Comments(1))
        txtComments2.Text = RTrim(mFile(FileID).Comments(2))
        txtComments3.Text = RTrim(mFile(FileID).Comments(3))
        txtComments4.Text = RTrim(mFile(FileID).Comments(4))
        txtComments5.Text = RTrim(mFile(FileID).Comments(5))
        txtComments6.Text = RTrim(mFile(FileID).Comments(6))
        txtComments7.Text = RTrim(mFile(FileID).Comments(7))

        lblFile.Text = "File : " & UCase(ExtractName(mFile(FileID).DataFileName))
        ' The date is the data file's last-modified timestamp, read from disk each time the form
        ' loads.
        lblDate.Text = "Date : " & VB.FileSystem.FileDateTime(mFile(FileID).DataFileName)
        lblControl.Text = "Control : " & RTrim(ControlName)
        ' The version is shown with two decimals, so 1.5 becomes "1.50".
        lblVersion.Text = "Version : " & VB.Format(ControlVersion, "0.00")
    End Sub
End Class
