' Shows and edits session, outing, lap and pace counters held in a device memory page. Load reads
' the page with BlockReadData into the shared PageData string and decodes low-byte-first 16-bit
' pairs. Save encodes the edited text into the shared DataBytes buffer and writes it with
' K0R_BlockWriteData. LapCount is kept from Load so Save can subtract it again.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmSession
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Added to the stored total for display and subtracted again on save, so only the stored total
    ''' changes.
    ''' </summary>
    Dim LapCount As Integer
    Dim TotalLaps As Integer
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		Me.Close()
		
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		
        Dim Temp As Integer

        Temp = Val(txtSession.Text) - 1

        If Temp < 0 Then Temp = 0
        ' Counters are shown one-based and stored zero-based, low byte first.
        DataBytes(0) = CByte(Temp Mod 256)
        DataBytes(1) = CByte((Temp \ 256) Mod 256)

        Temp = Val(txtOuting.Text) - 1
        If Temp < 0 Then Temp = 0
        DataBytes(2) = CByte(Temp Mod 256)
        DataBytes(3) = CByte((Temp \ 256) Mod 256)


        ' Reverses the load formula: with LapCount 15 and 120 entered, 120 - 15 - 1 = 104 is
        ' stored as bytes 104, 0.
        Temp = Val(txtLaps.Text) - LapCount - 1
        If Temp < 0 Then Temp = 0
        DataBytes(4) = CByte(Temp Mod 256)
        DataBytes(5) = CByte((Temp \ 256) Mod 256)

        ' Writes the six bytes just built as one block at offset &H4C; it must run before
        ' DataBytes is reused for pace.
        Call K0R_BlockWriteData(6, &H4C, 4)

        ' Pace is stored as entered, with no one-based adjustment.
        Temp = Val(txtPace.Text)
        If Temp < 0 Then Temp = 0
        DataBytes(0) = CByte(Temp Mod 256)
        DataBytes(1) = CByte((Temp \ 256) Mod 256)
        Call K0R_BlockWriteData(2, &H7C, 4)

        cmdCancel.PerformClick()
		
	End Sub
	
	Private Sub frmSession_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Escape
                Me.Close()
		End Select
		
	End Sub
	
	Private Sub frmSession_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim Temp As Integer
        Dim Address As Integer

        ' DataBytes first carries the request for BlockReadData, starting with address 0 split low
        ' byte first.
        Address = &H0
        DataBytes(0) = CByte(Address Mod 256)
        DataBytes(1) = CByte(Int(Address / 256))
        DataBytes(2) = CByte(&HFF)
        DataBytes(3) = CByte(3)
        DataBytes(4) = CByte(0)
        DataBytes(5) = CByte(4)

        ' If the read fails, the fields stay as they are.
        If (BlockReadData()) Then

            ' Mid is one-based, so &H4B and &H4C are the low and high bytes of one value; low 2
            ' and high 1 give 1*256+2 = 258.
            Temp = Asc(Mid(PageData, &H4C, 1))
            LapCount = Temp * 256 + Asc(Mid(PageData, &H4B, 1))

            ' Mid positions &H4D to &H52 are page offsets &H4C to &H51, the same six bytes Save
            ' writes.
            Temp = Asc(Mid(PageData, &H4E, 1))
            txtSession.Text = Format(Temp * 256 + Asc(Mid(PageData, &H4D, 1)) + 1, "000")

            Temp = Asc(Mid(PageData, &H50, 1))
            txtOuting.Text = Format(Temp * 256 + Asc(Mid(PageData, &H4F, 1)) + 1, "000")

            Temp = Asc(Mid(PageData, &H52, 1))
            TotalLaps = Temp * 256 + Asc(Mid(PageData, &H51, 1))

            txtLaps.Text = Format(TotalLaps + LapCount + 1, "000")

            Temp = Asc(Mid(PageData, &H7E, 1))
            txtPace.Text = Format(Temp * 256 + Asc(Mid(PageData, &H7D, 1)), "000")

        End If

    End Sub
End Class
