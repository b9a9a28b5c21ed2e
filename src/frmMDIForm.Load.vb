' Runs the editor's whole startup sequence from the form's Load event, in a fixed order: update
' check, license, operating system and port checks, EULA and registration, then settings,
' channels, math channels, the last data file and the timers. Several checks end the process
' outright with End instead of returning. Shared state is given its starting values here,
' including the file slots, the math function array, the copy indexes and the global corrections.
' Any runtime error jumps to ErrorHandler, which skips every step after the failing line.
Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

Private Sub frmMDIForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    On Error GoTo ErrorHandler
    Dim i As Short
    Dim sMsg As String
    Dim sTemp As String
        
'automatically download latest build
       
        lstMessages.Items.Clear()
       
        ' When AutoUpdate returns True the process ends here, before any license or UI work.
        If AutoUpdate() Then End
        
        m_CurrentLicense = m_License
        ' Error number 9019 only raises a warning box; startup continues either way.
        If (m_License.LastError.ErrorNumber = 9019) Then
            MessageBox.Show("Warning: (" & m_License.LastError.ErrorNumber & ") " & _
            m_License.LastError.ErrorString, _
            "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ReloadLicense()
        
        RemoveBetaVersion()
        
        Me.Text = "Power to Win - System Editor - (" & My.Application.Info.Version.Major & _
        "." & My.Application.Info.Version.Minor & _
        "." & My.Application.Info.Version.Revision & ")"

        sMsg = ">Starting Editor: " & Today & ":" & TimeOfDay
        lstMessages.Items.Add(sMsg)
        ' After each message, TopIndex is set to the last item so the newest line stays visible.
        lstMessages.TopIndex = lstMessages.Items.Count() - 1

        sMsg = ">Checking Operating System"
        lstMessages.Items.Add(sMsg)
        lstMessages.TopIndex = lstMessages.Items.Count() - 1
        
        If Environment.Is64BitOperatingSystem = False Then
            MsgBox("WARNING: 32 bit Operating System detected. Power to Win 9.0 requires a 64 bit Operating System to function correctly.", vbExclamation, "Operating System")
            End
        End If
       
        sTemp = FTDI.ReadLatencyTimer()
        
        ' A readable latency value other than 8 shows the alert dialog, but startup carries on.
        If sTemp IsNot Nothing And sTemp <> 8 Then
            Alert.Caption = "Latency Timer"
            Alert.Label = "Error detected in the COM port Latency Timer setting which will cause errors when downloading the ECU."
            frmAlert.ShowDialog()
            If Alert.DontAsk Then
            
            End If
        End If
           
        If CheckEULA() = False Then End
        
        CheckRegistration()
        
        LoadHelpFile(My.Application.Info.Title)

        ReadDirectoryData()

        ReadRegistryData()
        
        LoadLoginNames()
        
        ' The default is False, so on first run the startup dialog opens and True is then saved,
        ' showing it only once.
        Initialization = GetSetting("Power to Win 9.0", "Install", "Initialization", False)
        If Initialization = False Then
            frmStartup.ShowDialog()
            SaveSetting("Power to Win 9.0", "Install", "Initialization", True)
        End If

        ' If the channel names can't be read, the application ends. Otherwise the setup file opens
        ' only after the channels are enabled and identified.
        If ReadChannelNames() Then
            EnableChannels()

            IdentifyChannels()
            
            OpenSetupFile()
        Else
            End
        End If

        'open last data
        mFile(0).DataFileName = ""
        
        ' An empty string means no file was open in the previous session.
        DatumFile = GetSetting("Power to Win 9.0\Editor", "FilesOpen", "DatumFile", "")
        ImportFile = GetSetting("Power to Win 9.0\Editor", "FilesOpen", "ImportFile", "")

        FileID = 0
        
        GetRecentFiles()

        For i = 0 To 4
            GlobalCorrection(i) = 128
        Next
        
        For i = 0 To 5
            mFile(i).Password = Space(32)
        Next
        
        My.Computer.Clipboard.Clear()
        
        ' The value -1 marks that nothing has been copied yet.
        CopyFGIndex = -1
        CopyMBIndex = -1
        CopyMCIndex = -1
        
        LoadMathChannels()
        
        ' ReDim gives MathChannels + 1 elements, matching the 0-to-MathChannels loop. It must
        ' follow LoadMathChannels, which supplies the count.
        ReDim MathFn(MathChannels)
       
        For i = 0 To MathChannels
            MathFn(i).Initialize()
        Next

        LoadMathConstants()

        LoadColorPalette()

        ProcessMathStrings()
        ConvertMathStrings()
        EnableMathChannels()
        
        OpenCommPort()
        
        LoadDataControls()
        
        InitProperties()
        
        LoadDiagnosticLabels()
        
        ' Security defaults to True. Only an explicitly stored False lowers the level to 2.
        If GetSetting("Power to Win 9.0\Editor", "UserOptions", "Security", True) = False Then
            SecurityLevel = 2
            SetSecurityLevel()
        End If
        
        If DatumFile <> "" Then
        
            MapDirectory = ExtractDirectory(DatumFile)
            
            ' If the datum file fails to load, sample data is used instead, and the import file is
            ' skipped.
            If LoadDataFile(DatumFile) Then
                LoadFileComboBox()
                OpenLastState()
                
                If ImportFile <> "" Then
                    ImportBinaryData(ImportFile)
                End If
            Else
                LoadSampleData()
            End If
            
        Else
            LoadSampleData()
        End If
       
        ' The offline alert needs all three: no auto Bluetooth connect, no ECU connection, and the
        ' alert not yet suppressed.
        If AutoBTConnect = False Then
            If ECUConnected() = False Then
                If OfflineAlertOff = False Then
                    Alert.Caption = "Work Offline"
                    Alert.Label = "ECU is not connected. Changes will only be made to the current map."
                    frmAlert.ShowDialog()
                    If Alert.DontAsk Then OfflineAlertOff = True
        
                End If
            End If
        End If
        
        Synchronized = False
        
        ' The timers start only after every loading step has finished.
        Timer1.Enabled = True
        Timer2.Enabled = True
        AlmTimer.Enabled = True
        BTimer.Enabled = True

        CreateCursor()

        ' Index 1 selects the second bottom tab.
        If WarnOnDiags Then tabBottom.SelectedIndex = 1
        
        Exit Sub
        
ErrorHandler:
        ' The message shows the error number and description. Steps after the failing line,
        ' including enabling the timers, do not run.
        MsgBox("Error : " & Err.Number & " - " & Err.Description, vbExclamation, "Start Application")

End Sub

End Class
