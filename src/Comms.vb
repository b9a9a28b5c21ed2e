Option Strict Off
Option Explicit On

Imports System.IO

''' <summary>
''' Redraws the lambda-control status panel on the main form from one status byte in the channel
''' data, and handles installation chores: license acceptance, a per-user registration file that is
''' written and then uploaded, and fetching and launching updates. Registration progress is kept in
''' stored application settings. CheckRegistration reads the Register and RegisterOnServer flags and
''' calls SendRegistration, which sets RegisterOnServer only after an upload completes.
''' SaveRegisterData and SendRegistration build the same per-user file path, so the two must stay in
''' step. The install routines report progress by appending to the main form's message list and
''' scrolling to the newest entry.
''' </summary>
Module Lambda
  Public Sub UpdateLambda()
    On Error GoTo errHandler
    Dim i As Byte
    
    With frmMDIForm
      ' Takes the character code at position 27 (1-based) of ChannelData(2). A shorter string
      ' makes Mid$ return an empty string, so Asc raises an error and the handler exits with the
      ' panel unchanged.
      i = Asc(Mid$(ChannelData(2), 27))

      ' And binds tighter than Or, so this reads as (i And 2) Or (i And 1). Lambda control counts
      ' as on when either of the two lowest bits is set. For example, i = 5 (binary 101) takes
      ' this branch.
      If i And 2 Or i And 1 Then
      
          .stbComms5.BackColor = System.Drawing.Color.LawnGreen
        .lblLambda1.Text = "Transient timer active"
        .lblLambda2.Text = "Below Throttle Limit"
        .lblLambda3.Text = "Below Engine RPM limit"
        .lblLambda4.Text = "Below Air temp limit"
        .lblLambda5.Text = "Below Water temp limit"
        .lblLambda6.Text = "Sensor below Min temp"

        ' Not binds tighter than And, so each test is (Not i) And mask, which is nonzero only when
        ' that bit is clear. Bits 7 to 2 map in order to labels 1 to 6; a set bit greys its label
        ' out. For example, i = 129 sets bit 7: Not i = 126, and 126 And 128 = 0, so lblLambda1 is
        ' disabled.
        If Not i And 128 Then .lblLambda1.Enabled = True Else .lblLambda1.Enabled = False
        If Not i And 64 Then .lblLambda2.Enabled = True Else .lblLambda2.Enabled = False
        If Not i And 32 Then .lblLambda3.Enabled = True Else .lblLambda3.Enabled = False
        If Not i And 16 Then .lblLambda4.Enabled = True Else .lblLambda4.Enabled = False
        If Not i And 8 Then .lblLambda5.Enabled = True Else .lblLambda5.Enabled = False
        If Not i And 4 Then .lblLambda6.Enabled = True Else .lblLambda6.Enabled = False

      Else
        .lblLambda1.Text = "LAMBDA CONTROL OFF"
        .lblLambda2.Text = ""
        .lblLambda3.Text = ""
        .lblLambda4.Text = ""
        .lblLambda5.Text = ""
        .lblLambda6.Text = ""
                .stbComms5.BackColor = System.Drawing.SystemColors.Control
            End If
      ' Both lambda readouts are refreshed whichever branch ran.
      frmMDIForm.txtL1.Text = FormatDecimal(Channel(141).CalData)
      frmMDIForm.txtL2.Text = FormatDecimal(Channel(142).CalData)

    End With

    Exit Sub

' Any error ends the sub silently, possibly after only some labels were updated.
errHandler:

  End Sub
End Module

Module Installation

  ''' <summary>
  ''' These fields are shared state. SaveRegisterData writes all of them to disk, and
  ''' SendRegistration overwrites UserName from the stored setting.
  ''' </summary>
  Public UserName As String, Company As String, Address1 As String
  Public Address2 As String, City As String, State As String, Zip As String
  Public Phone As String, eMail As String, Password As String, HostName As String
  Public IPAddress As String, OSPlatform As String, OSFullName As String, OSVersion As String
  Public License As Boolean

    Public Function CheckRegistration() As Boolean

        Dim AlreadyReg As Boolean, msg As String

        ' A missing key yields the False default, so a first run always shows the registration
        ' dialog.
        AlreadyReg = GetSetting("Power to Win 9.0", "Install", "Register", False)

        If AlreadyReg = False Then
            frmRegister.ShowDialog()
            frmRegister.Dispose()
        Else
            Dim registered As Boolean = GetSetting("Power to Win 9.0", "Install", "RegisterOnServer", False)
            ' The upload is retried on every call until SendRegistration manages to set this flag.
            If registered = False Then
                SendRegistration()
            End If
  
        End If

        msg = ">Checking registration information"
        frmMDIForm.lstMessages.Items.Add(msg)
        ' Setting TopIndex to the last index scrolls the list so the newest message is visible.
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

    End Function

    Public Function CheckEULA() As Boolean

        Dim msg As String

        ' The result is kept in the module-level License field as well as being returned.
        License = GetSetting("Power to Win 9.0", "Install", "EULA", False)

        If Not License Then
            ' Only OK persists acceptance; a cancelled dialog returns False and appears again on
            ' the next call.
            If frmLicense.ShowDialog = Windows.Forms.DialogResult.OK Then
                CheckEULA = True
                SaveSetting("Power to Win 9.0", "Install", "EULA", True)
            Else
                CheckEULA = False
            End If
        Else
            CheckEULA = True
        End If

        msg = ">Checking license information"
        frmMDIForm.lstMessages.Items.Add(msg)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

    End Function

    Public Sub SaveRegisterData()

        On Error GoTo errHandler

        Dim buf As String, FileNo As Short = FreeFile(), path As String
        ' open registration file for writing 
        path = "C:\Power to Win 9.0\" & UserName & ".txt"
        If FileExists(path) Then Kill(path)
        FileOpen(FileNo, path, OpenMode.Output)
        ' prepare registration data 
        buf = "[ELVENO Product Registration Data]"
        ' The order of the PrintLine calls defines the file's layout, one value per line.
        PrintLine(FileNo, buf)
        PrintLine(FileNo, Date.Now)
        PrintLine(FileNo, My.Application.Info.Title)     'Product Name
        buf = CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor) & "." & CStr(My.Application.Info.Version.Revision)
        PrintLine(FileNo, buf)          'Product Version
        PrintLine(FileNo, UserName)       'user name
        PrintLine(FileNo, Company)       'company name
        PrintLine(FileNo, Address1)
        PrintLine(FileNo, Address2)
        PrintLine(FileNo, City)
        PrintLine(FileNo, State)
        PrintLine(FileNo, Zip)
        PrintLine(FileNo, Phone)
        PrintLine(FileNo, eMail)
        PrintLine(FileNo, Password)
           
        ' save system info 
        PrintLine(FileNo, HostName)
        PrintLine(FileNo, IPAddress)
        PrintLine(FileNo, OSPlatform)
        PrintLine(FileNo, OSFullName)
        PrintLine(FileNo, OSVersion)
        ' close registration file 
        FileClose(FileNo)
        Exit Sub

errHandler:

        ' On any failure the user only sees this message, and nothing is retried.
        MsgBox("Error saving registration information", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Register")
    End Sub

    Public Sub SendRegistration()

        Dim path As String

        On Error GoTo errHandler

        ' The user name is read from the stored setting rather than the field, so this works
        ' before any dialog has filled the fields.
        UserName = GetSetting("Power to Win 9.0", "Install", "UserName", "")

        If UserName <> "" Then
            path = "C:\Power to Win 9.0\" & UserName & ".txt"
            If FileExists(path) Then
                'copy to the server
                Dim IsConnected As Boolean = My.Computer.Network.Ping("www.google.com")
                ' If the ping fails the sub returns quietly with the flag unset, so
                ' CheckRegistration will try again next time.
                If IsConnected Then
                    'upload the file
                    My.Computer.Network.UploadFile(path, "ftp://updates.example/httpdocs/downloads/PTW9/" & UserName & ".txt", "<ftp-user>", "<ftp-password>", False, 5000)
                    ' Reached only if UploadFile (5000 ms timeout, no progress UI) did not throw;
                    ' an exception jumps to the handler with the flag still False.
                    SaveSetting("Power to Win 9.0", "Install", "RegisterOnServer", True)
                End If
            End If
            
        End If

        Exit Sub

errHandler:
    End Sub

  Public Sub CheckForUpdates()
    On Error GoTo errHandler

    Dim Success As Long, zipfilename As String, path As String
    zipfilename = "C:\Power to Win 9.0\temp\PTW9.exe"
    path = "C:\Power to Win 9.0\temp"
    ' The temp folder must exist before DownloadFile writes into it.
    If Not DirExists(path) Then MkDir(path)
    frmDownload.Show()
        frmDownload.Label1.Text = "Connecting to server ..."
        frmDownload.Refresh()
        Dim IsConnected As Boolean = My.Computer.Network.Ping("www.google.com")
        If IsConnected Then
            frmDownload.Label1.Text = "Checking for Updates ..."
            frmDownload.Refresh()
            ' The final True lets the download overwrite an existing file; the 5000 ms timeout
            ' aborts into the error handler.
            My.Computer.Network.DownloadFile("https://updates.example/downloads/PTW9.exe", zipfilename, "", "", False, 5000, True)
            frmDownload.Label1.Text = "Downloading files ..."
            frmDownload.Refresh()
            ' ShellExecute launches the downloaded program and returns without waiting for it.
            Success = ShellExecute(0, "open", zipfilename, 0, 0, 0)
            frmDownload.Label1.Text = "Extracting Files ..."
            frmDownload.Refresh()
            ' The pause blocks the UI thread for 2.5 seconds before the form closes and the file
            ' is deleted.
            Threading.Thread.Sleep(2500)
            frmDownload.Close()
            If File.Exists(zipfilename) Then Kill(zipfilename)
            'ask whether to install
            If frmUpdates.ShowDialog = Windows.Forms.DialogResult.OK Then
                SaveSetting("Power to Win 9.0", "Install", "Update", True)
                MsgBox("Your application has been updated, and will now restart.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Auto update")
                End
            Else
                SaveSetting("Power to Win 9.0", "Install", "Update", False)
            End If
        Else
            frmDownload.Close()
            MsgBox("You are currently not connected to the Internet", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Internet")
        End If

    Exit Sub
errHandler:
    frmDownload.Close()
    MsgBox("Error : " & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation, "Downloading Updates")

  End Sub

  Public Sub ReadVersionFile()
    On Error GoTo errHandler

    Dim FileNo As Short = FreeFile(), buf As String, path As String
    Dim Item As String, Version As Single, pos As Short


    path = "C:\Power to Win 9.0\version.txt"
    Item = ""
    If FileExists(path) Then
      FileOpen(FileNo, path, OpenMode.Input)
      ' Input reads comma-delimited fields, so a line containing a comma is processed as separate
      ' items.
      While (Not (EOF(FileNo)))
        Input(FileNo, Item)
        ' The header line is skipped.
        If InStr(Item, "ELVENO Version Manifest") > 0 Then Continue While
        pos = InStr(Item, "=")
        ' pos > 1 skips items without "=" and items that begin with it. For example, "Main = 9.1"
        ' gives pos 6, key "Main " and value " 9.1", which trims to 9.1; a non-numeric value
        ' raises an error instead.
        If pos > 1 Then
          buf = Left(Item, (pos - 1))
          Version = LTrim(Right(Item, (Len(Item) - pos)))
        End If
      End While

      FileClose(FileNo)
    End If
    Exit Sub

errHandler:

    FileClose(FileNo)
    MsgBox("Error reading version file", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Version")
  End Sub

  Public Sub ExtractZipFile()

    Dim inputPath As String = "c:\example\start"
    Dim zipPath As String = "c:\example\result.zip"
    Dim extractPath As String = "c:\example\extract"

  End Sub

  Public Sub RemoveBetaVersion()

      On Error GoTo errHandler
      Dim fl As String

      ' Lists only .exe files directly in the folder. A missing folder makes GetFiles throw, which
      ' jumps to the handler, so the setting below is then not deleted.
      For Each fl In My.Computer.FileSystem.GetFiles("C:\PTW9", FileIO.SearchOption.SearchTopLevelOnly, "*.exe")
          If FileExists(fl) Then Kill(fl)
      Next fl
      ' Errors from DeleteSetting, such as a key that is already gone, are ignored.
      On Error Resume Next
      DeleteSetting("PTW9")
      Exit Sub
errHandler:

  End Sub

  Public Function AutoUpdate() As Boolean
    Dim msg As String

    msg = ">Checking for updates .. "
    frmMDIForm.lstMessages.Items.Add(msg)
    frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

    Dim updateEx, Command As String
    ' The executable path and a fixed token joined by "|" form the argument passed to the updater.
    Command = Application.ExecutablePath & "|" & "&**#@!"
    AutoUpdate = False
    Try
      ' An update counts as pending when the temp folder holds a file whose name ExtractName
      ' derives from the running executable's path.
      updateEx = Application.StartupPath & "\temp\" & ExtractName(Application.ExecutablePath)
      If File.Exists(updateEx) Then
        ' Process.Start does not wait, so True means only that the updater was launched.
        Process.Start(Application.StartupPath & "\temp\autoupdate.exe", Command)
        AutoUpdate = True
      End If
    Catch ex As Exception
      AutoUpdate = False
      ' Any exception, including a failed launch, is shown to the user and the function returns
      ' False.
      MsgBox("There was a problem running the auto update." & Chr(13) & ex.Message, MsgBoxStyle.Critical)
    End Try
  End Function

End Module
