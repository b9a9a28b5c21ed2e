' Builds and runs the editing panel for the selected constants block,
' FunctionGroup(FGIndex).ConBlock(MCIndex), with one label and one text box per constant, plus a
' 1–6 Bar combo on sensor scale rows. DoSelectedConstants rebuilds the reused group box on each
' call. Each text box carries its row index in Tag and in its name suffix. Focus stores the active
' box in CurrentConstant, which SaveConstant, myData_MouseUp and the combo handler all work on.
' Values are shown through CalibrateConstant and written back through ValidateConstant and
' DecalibrateConstant. Edited rows turn red and mark the file changed.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module Constants_bas
	
	'***********************************************************************************************************************************
	'
	'   Code to create dynamic constants editing groupbox
	'
	'***********************************************************************************************************************************
	
    Dim CurrentConstant As System.Windows.Forms.Control
    Public myGroup As New GroupBox
    ''' <summary>
    ''' ToolTip components are not children of the group box, so they are kept here to be disposed
    ''' on the next rebuild.
    ''' </summary>
    Dim myTips As New List(Of ToolTip)
	
	Public Sub DoSelectedConstants()
		' Setup a Group Box container for this Selected
		' Main Constants Block
		Dim Index As Short
        Dim TT As ToolTip
        Dim LabelName As System.Windows.Forms.Label
		Dim myData As System.Windows.Forms.TextBox
		Dim mycombo As System.Windows.Forms.ComboBox      '// combo box for sensor scale constants

        ' Any runtime error jumps to Ends and leaves the sub quietly, so the panel may be only
        ' partly built.
        On Error GoTo Ends

        ' The panel is built only if the block is not secured, the file password was verified, or
        ' SecurityLevel is above 0. Otherwise nothing here changes.
        If Not FunctionGroup(FGIndex).ConBlock(MCIndex).Security Or mFile(FileID).VerifiedPassword Or SecurityLevel > 0 Then
            ' Add a group box to hold the main constants buttons
            myGroup.Visible = True
            ' Dispose removes a control from its parent, so the loop always takes item 0 until the
            ' group is empty.
            Do While myGroup.Controls.Count > 0
                myGroup.Controls(0).Dispose()
            Loop
            myGroup.Controls.Clear()
            For Each tip As ToolTip In myTips
                tip.Dispose()
            Next
            myTips.Clear()
            myGroup.Text = RTrim(FunctionGroup(FGIndex).ConBlock(MCIndex).Name)
            myGroup.Top = 40
            myGroup.Left = 30
            myGroup.Width = 380
            ' Each row is 24 px high. For example, a block with 5 constants gives a height of 40 +
            ' 120 = 160 px.
            myGroup.Height = 40 + (FunctionGroup(FGIndex).ConBlock(MCIndex).Dimensions * 24)
            myGroup.ForeColor = SystemColors.MenuHighlight


            frmMDIForm.SplitControls.Panel1.Controls.Add(myGroup)
            For Index = 0 To FunctionGroup(FGIndex).ConBlock(MCIndex).Dimensions - 1

                LabelName = New Label
                ' Labels sit 2 px lower than their text boxes so the text lines up. For row 3, the
                ' label top is 102 and the box top is 100.
                LabelName.Top = 30 + Index * 24
                LabelName.Left = 15
                LabelName.AutoSize = True
                LabelName.Name = "Label" & VB.Format(Index, "00")
                LabelName.Tag = Index
                LabelName.Visible = True
                LabelName.Text = RTrim(FunctionGroup(FGIndex).ConBlock(MCIndex).Constant(Index).Name)
                LabelName.ForeColor = Color.Black
                myGroup.Controls.Add(LabelName)
                AddHandler LabelName.MouseUp, AddressOf mylabel_MouseUp

                TT = New ToolTip
                myTips.Add(TT)
                TT.SetToolTip(LabelName, "Click here for more help")

                myData = New System.Windows.Forms.TextBox
                myData.Top = 28 + (Index * 24)
                myData.Left = 225
                myData.AutoSize = False
                myData.Size = New System.Drawing.Size(75, 18)
                ' The two-digit suffix is how SaveConstant recovers the row index through
                ' Right(Name, 2), so the round trip works only for indexes 0 to 99.
                myData.Name = "Data" & VB.Format(Index, "00")
                myData.Tag = Index
                myData.Visible = True
                ' The box shows the calibrated value. SaveConstant compares the box text against
                ' this same calibrated value to decide whether anything changed.
                myData.Text = LTrim(FormatDecimal(CalibrateConstant(FGIndex, MCIndex, Index)))
                myGroup.Controls.Add(myData)
                AddHandler myData.Leave, AddressOf myData_Leave
                AddHandler myData.GotFocus, AddressOf myData_GotFocus
                AddHandler myData.MouseUp, AddressOf myData_MouseUp
                AddHandler myData.KeyPress, AddressOf myData_KeyPress


                ' Red marks constants already changed, but only while ShowChangedCells is on.
                If FunctionGroup(FGIndex).ConBlock(MCIndex).Constant(Index).ConstantChanged And ShowChangedCells Then
                    myData.ForeColor = Color.Red
                Else
                    myData.ForeColor = SystemColors.WindowText
                End If

                If InStr(LabelName.Text, "MAP Sensor Scale") > 0 Then
                    mycombo = New System.Windows.Forms.ComboBox
                    myComboItems(mycombo, myData)
                    ' The selection is set before the handler is attached, so this first selection
                    ' does not call SaveConstant.
                    mycombo.SelectedIndex = GetSelectedIndex(myData.Text)
                    mycombo.Tag = Index
                    myGroup.Controls.Add(mycombo)
                    mycombo.BringToFront()
                    AddHandler mycombo.SelectedIndexChanged, AddressOf mycombo_SelectedIndexChanged

                End If

                If InStr(LabelName.Text, "EBP Sensor Scale") > 0 Then
                    mycombo = New System.Windows.Forms.ComboBox
                    myComboItems(mycombo, myData)
                    mycombo.SelectedIndex = GetSelectedIndex(myData.Text)
                    mycombo.Tag = Index
                    myGroup.Controls.Add(mycombo)
                    mycombo.BringToFront()
                    AddHandler mycombo.SelectedIndexChanged, AddressOf mycombo_SelectedIndexChanged

                End If

            Next Index
        End If
        Exit Sub
Ends:
	End Sub
	
	Public Sub myBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
	End Sub
	
	Public Sub mycombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Set the Max/Min value of the Scale
        Dim p As System.Windows.Forms.Control
        Dim Index As String

        ' A selected index i maps to (i + 1) × 0.125. For example, "3 Bar" at index 2 gives
        ' "0.375". An unknown index falls back to "0.125".
        Select Case sender.SelectedIndex
            Case 0
                Index = "0.125"
            Case 1
                Index = "0.250"
            Case 2
                Index = "0.375"
            Case 3
                Index = "0.500"
            Case 4
                Index = "0.625"
            Case 5
                Index = "0.750"
            Case Else
                Index = "0.125"
        End Select
        ' The combo's Tag equals its row index, so the loop finds the matching text box. That box
        ' becomes CurrentConstant, so SaveConstant writes that row.
        For Each p In myGroup.Controls
            If TypeOf (p) Is TextBox Then
                If p.Tag = sender.tag Then
                    p.Text = Index
                    CurrentConstant = p
                    SaveConstant()
                End If
            End If
        Next
    End Sub


	''' <summary>
	''' The combo takes the text box's row Tag and sits 10 px to its right. With a box at Left 225
	''' and width 75, the combo's Left is 310. The six items line up with the six values in
	''' GetSelectedIndex.
	''' </summary>
	Public Sub myComboItems(ByRef mc As System.Windows.Forms.ComboBox, ByVal md As System.Windows.Forms.TextBox)
		
		mc.Tag = md.Tag
		mc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		mc.Left = md.Left + md.Width + 10
		mc.Top = md.Top
		mc.Width = 60
		mc.Height = md.Height
        mc.Items.Clear()
        mc.Items.Add("1 Bar")
        mc.Items.Add("2 Bar")
        mc.Items.Add("3 Bar")
        mc.Items.Add("4 Bar")
        mc.Items.Add("5 Bar")
        mc.Items.Add("6 Bar")
		
	End Sub
	
	''' <summary>
	''' This is the inverse of the combo mapping. Only these six exact strings match, and any other
	''' text selects index 0.
	''' </summary>
	Public Function GetSelectedIndex(ByVal txt As String) As Integer
        Select Case txt
            Case "0.125"
                Return 0
            Case "0.250"
                Return 1
            Case "0.375"
                Return 2
            Case "0.500"
                Return 3
            Case "0.625"
                Return 4
            Case "0.750"
                Return 5
            Case Else
                Return 0
        End Select

	End Function
	
	Public Sub myData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Enter commits the value without leaving the box.
        If e.KeyChar = ControlChars.Cr Then SaveConstant()
	End Sub
	
	''' <summary>
	''' Works on CurrentConstant rather than sender. The name, value and row are handed to the
	''' dialogs through the shared variables NumericText, NumericValue and SelectedConstant, and the
	''' cursor position goes through wXPos and wYPos.
	''' </summary>
	Public Sub myData_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		
		Dim BitIndex As Short
		Dim MP As POINTAPI
		
		BitIndex = CurrentConstant.Tag
		NumericText = FunctionGroup(FGIndex).ConBlock(MCIndex).Constant(BitIndex).Name
		NumericValue = CurrentConstant.Text
		SelectedConstant = BitIndex
		MP.X = Cursor.Position.X : MP.Y = Cursor.Position.Y
		wXPos = MP.X
		wYPos = MP.Y
		
		' Select the constants screen for entering Bools
        Select Case FunctionGroup(FGIndex).ConBlock(MCIndex).Constant(BitIndex).Type
            Case ConstantTypes.UBit
                frmBitConstant.ShowDialog()
                CurrentConstant.Text = LTrim(FormatDecimal(NumericValue))
            Case ConstantTypes.BoolOptions
                frmBitOptions.ShowDialog()
                CurrentConstant.Text = LTrim(FormatDecimal(NumericValue))
            Case ConstantTypes.FixedOption
                frmFirord.ShowDialog()
                CurrentConstant.Text = LTrim(FormatDecimal(NumericValue))
        End Select
    End Sub
	
	Public Sub myData_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
		CurrentConstant = sender
    End Sub


    Public Sub myData_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        SaveConstant()
    End Sub

    ''' <summary>
    ''' Parses the active box and validates the value. It stores the value in raw form, keeps any
    ''' linked scale block in step, and marks the row and file as changed.
    ''' </summary>
    Public Sub SaveConstant()
        ' Save the constant value to the Constant VTABLE in memory
        Dim ConstantIndex As Integer
        Dim ConstVal As Single
        Dim ScaleIndex As Short

        ConstantIndex = Val(Right(CurrentConstant.Name, 2))
        ' Non-numeric text gives 0 through Val.
        ConstVal = Val(CurrentConstant.Text)   '////see if the the min and max values are ok


        ' Only a value that differs from the stored calibrated value is processed. Leaving an
        ' unedited box therefore does not mark the file changed.
        If Not (ConstVal = CalibrateConstant(FGIndex, MCIndex, ConstantIndex)) Then

            ScaleIndex = FunctionGroup(FGIndex).ConBlock(MCIndex).Constant(ConstantIndex).RepSID
            ' ValidateConstant may replace the value, so the box is rewritten to show what is
            ' actually stored.
            ConstVal = ValidateConstant(FGIndex, MCIndex, ConstantIndex, ConstVal)
            CurrentConstant.Text = LTrim(FormatDecimal(ConstVal))
            ' Ok, we should be good to go, update the constant
            DecalibrateConstant(FGIndex, MCIndex, ConstantIndex, ConstVal)

            ' A RepSID above 0 links this constant to a scale block. SIDField 1 sets its Offset
            ' and 2 sets its ScaleVal. Both take the value re-read after decalibration, not the
            ' typed one.
            If ScaleIndex > 0 Then
                Select Case FunctionGroup(FGIndex).ConBlock(MCIndex).Constant(ConstantIndex).SIDField
                    Case 1
                        '/////// update the offset value
                        ScaleIDBlocks(ScaleIndex).Offset = CalibrateConstant(FGIndex, MCIndex, ConstantIndex)
                    Case 2
                        '////// uppdate the max value
                        ScaleIDBlocks(ScaleIndex).ScaleVal = CalibrateConstant(FGIndex, MCIndex, ConstantIndex)
                End Select
            End If

            FunctionGroup(FGIndex).ConBlock(MCIndex).Constant(ConstantIndex).ConstantChanged = True
            CurrentConstant.ForeColor = Color.Red
            mFile(FileID).FileChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Maps a constants block name to a help context ID and returns -1 when the name is unknown.
    ''' </summary>
    Public Function GetConstantID(ByVal n As String) As Integer
        ' Convert here
        Select Case RTrim(n)
            Case "Fuel Constants"
                Return 5001
            Case "Spark Constants"
                Return 5002
            Case "Boost Constants"
                Return 5003
            Case "Lambda Constants 1"
                Return 5004
            Case "Lambda Constants 2"
                Return 5005
            Case "Idle Constants"
                Return 5006
            Case "Calibration Constants"
                Return 5007
            Case "Accel Constants"
                Return 5008
            Case "Configuration"
                Return 5009
            Case "Shift Cut"
                Return 5010
            Case "Pit Limiter"
                Return 5011
            Case "Vanos Constants"
                Return 5012
            Case "TC Constants"
                Return 5013
            Case "Constants"
                Return 5014
            Case "Nitrous Constants"
                Return 5015
            Case "Constants"
                Return 5016
            Case "Knock Control"
                Return 5017
            ' All eight stage blocks share one help topic.
            Case "Stage 1 Control", "Stage 2 Control", "Stage 3 Control", _
                 "Stage 4 Control", "Stage 5 Control", "Stage 6 Control", "Stage 7 Control", "Stage 8 Control"
                Return 5018
            Case "Launch Constants"
                Return 5019
            Case "Shift Settings"
                Return 5020
            Case "Shift Lamp"
                Return 5021
            Case "Shift Retard"
                Return 5022
            Case "Chassis Constants"
                Return 5023
            Case "Rev Limiter Settings"
                Return 5024
            Case Else
                Return -1
        End Select
    End Function
    ''' <summary>
    ''' The help topic depends on the block, not on which label was clicked.
    ''' </summary>
    Public Sub mylabel_MouseUp(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        Dim ConstantID As Integer

        ConstantID = GetConstantID(RTrim(FunctionGroup(FGIndex).ConBlock(MCIndex).Name))
        If ConstantID <> -1 Then   ' we have  a valid constant help id
            ' HH_HELP_CONTEXT opens the help file topic with this context ID.
            HtmlHelp(frmMDIForm.Handle.ToInt32, HelpFileName, HH_HELP_CONTEXT, ConstantID)
        End If

    End Sub
	
End Module
