' Holds the shared state and helpers used across the application. It declares program-wide globals
' (folders, dialog return values, selections, colour palette, recent files), constants, Win32
' structures and API declarations, and small formatting, validation and lookup functions. Loaders
' such as ReadDirectoryData, LoadColorPalette, GetRecentFiles and LoadHelpFile fill the globals
' from the VB settings store or from fixed paths. SaveDirectoryData and WriteRecentFiles write
' values back under the same keys. Several loaders log to frmMDIForm.lstMessages, so that form
' must exist before they run. The date helpers all write the module-level lpSystemTime, the
' FILETIME fields and lngReturn, so each call overwrites the last one's values.
Option Strict Off
Option Explicit On
Module modGlobals

    ''' <summary>
    ''' Mirrors the Win32 POINT layout: two 32-bit fields in this order, passed ByRef to MoveToEx,
    ''' Polyline, ScreenToClient, GetCursorPos and ClientToScreen, so their order and types must
    ''' stay as they are.
    ''' </summary>
    Public Structure POINTAPI
        Dim X As Integer
        Dim Y As Integer
    End Structure

    ''' <summary>
    ''' Mirrors the Win32 RECT layout of left, top, right and bottom as 32-bit values; the _Renamed
    ''' suffixes only change field names, while the API reads fields by position.
    ''' </summary>
    Public Structure RECT
        Dim Left_Renamed As Integer
        Dim Top As Integer
        Dim Right_Renamed As Integer
        Dim Bottom As Integer
    End Structure

    Public Structure AlertRecord
        Dim Caption As String
        Dim Label As String
        Dim DontAsk As Boolean
        Dim Return_Renamed As Boolean
    End Structure

    ''' <summary>
    ''' Values start at 0, so anyone is 0, efitechnician is 1 and supervisor is 2, the same indexes
    ''' LoadLoginNames fills in LoginName.
    ''' </summary>
    Public Enum Security
        anyone
        efitechnician
        supervisor
    End Enum

    ''' <summary>
    ''' Mirrors the Win32 SYSTEMTIME layout of eight 16-bit fields; FileTimeToSystemTime writes it
    ''' and the Get*Format calls read it in exactly this order.
    ''' </summary>
    Public Structure SYSTEMTIME
        Dim wYear As Short
        Dim wMonth As Short
        Dim wDayOfWeek As Short
        Dim wDay As Short
        Dim wHour As Short
        Dim wMinute As Short
        Dim wSecond As Short
        Dim wMilliseconds As Short
    End Structure

    ''' <summary>
    ''' A 64-bit Windows file time (100-nanosecond ticks since 1601) split into low and high 32-bit
    ''' halves; ConvertSystemTime rebuilds one from the two halves it is passed.
    ''' </summary>
    Public Structure FILETIME
        Dim dwLowDateTime As Integer
        Dim dwHighDateTime As Integer
    End Structure

    Public Alert As AlertRecord
    ''' <summary>
    ''' An upper bound of 32 gives 33 slots, indexes 0 to 32, which covers the index ranges listed
    ''' in the note further down.
    ''' </summary>
    Public LastDataDirectory(32) As String
    Public LastPathDirectory(32) As String
    Public LoginName(2) As String
    ''' <summary>
    ''' Car numbering starts at 1 here, not 0.
    ''' </summary>
    Public CurrentCar As Integer = 1
    Public CurrentFile As String
    Public lpt As POINTAPI
    Public PlotData() As POINTAPI
    Public TimeData() As POINTAPI
    Public DistData() As POINTAPI
    ''' <summary>
    ''' Shared return code written by several wrappers in this module, such as ConvertSystemTime and
    ''' FileCreatedDate; each call overwrites it.
    ''' </summary>
    Public lngReturn As Integer
    Public MapDirectory As String
    Public DataDirectory As String
    Public SetupDirectory As String
    Public TrackDirectory As String
    Public ReportDirectory As String
    Public LibsDirectory As String
    Public MathDirectory As String
    Public HexDirectory As String
    Public WeatherDirectory As String
    Public GridDirectory As String
    Public HelpFileName As String
    ''' <summary>
    ''' In VB.NET the As clause covers every name in the list, so all five are Boolean, and the
    ''' similar lists below share their single type in the same way.
    ''' </summary>
    Public BoolDirty, ReturnValue, ChannelChanged, ControlChanged, MathChanged As Boolean
    Public ConstantChanged, LapChanged As Boolean
    Public ReturnArray() As Short
    Public StringArray() As String
    Public ReturnString As String
    Public ReturnIndex As Short
    Public CurrentButton As Short
    Public NumericFlag As Short
    Public NumericValue, NumericValue2 As Single
    Public NumericText As String
    Public ReturnPath As String
    Public MessageText As String
    Public ConfigFlag As Boolean
    Public TagIDArray() As String
    Public SelectedChannel, SelectedIndex As Short
    Public SelectedConstant, SelectedBit As Short
    Public SecurityLevel, RecentCount As Short

    'PTW.EXE USES 0-15
    'EDITOR.EXE USES 8-16-32
    'ANALYSIS.EXE USES 17 - 32

    Public Const DEMOVERSION As Boolean = False
    Public Const BASICVERSION As Boolean = False
    Public Const LCUVersion As Boolean = False
    ''' <summary>
    ''' Serves as the application name under which GetSetting and SaveSetting store values; the
    ''' other App* names add a sub-path to it, such as AppAnalysis for the palette and AppEditor for
    ''' recent files.
    ''' </summary>
    Public Const AppPath As String = "Power to Win 9.0"
    Public Const AppAnalysis As String = AppPath & "\Analysis"
    Public Const AppSetup As String = AppPath & "\Setup"
    Public Const AppTelem As String = AppPath & "\Telemetry"
    Public Const AppLCU As String = AppPath & "\Setup\LCUs"
    Public Const AppEditor As String = AppPath & "\Editor"
    ''' <summary>
    ''' SaveSetting and GetSetting keep their values under Software\VB and VBA Program Settings in
    ''' HKEY_CURRENT_USER, so these two paths point into that same store.
    ''' </summary>
    Public Const ELVENO_REGKEY As String = "Software\VB and VBA Program Settings\Power to Win 9.0\"
    Public Const ELVENO_LICENSE_REGKEY As String = "Software\VB and VBA Program Settings\Power to Win 9.0\License"
    Public Const ELVENO_LICENSE_REGKEY2 As String = "Software\PLUSManaged\Network"
    Public Const PASSWORDHEADER As String = "ENCRYPTD"
    Public Const ENCRYPTSTRING As String = "ENCRYPTION_KEY_PLACEHOLDER_XXXXX"
    Public Const GRAHAMSPASSWORD As String = "PASSWORD_PLACEHOLDER_1"
    Public Const MARCSPASSWORD As String = "PASSWORD_PLACEHOLDER_2"
    Public Const EFIPASSWORD As String = "PASSWORD_PLACEHOLDER_3"
    Public Const USACPASSWORD As String = "PASSWORD_PLACEHOLDER_4"
    Public Const NHRAPASSWORD As String = "PASSWORD_PLACEHOLDER_5"
    Public Const WM_NCLBUTTONDOWN As Short = &HA1s
    Public Const HTCAPTION As Short = 2
    Public Const SWP_NOSIZE As Short = &H1s
    Public Const SWP_NOMOVE As Short = &H2s
    ''' <summary>
    ''' SetWindowPos takes these as hWndInsertAfter; combined with SWP_NOSIZE Or SWP_NOMOVE (3),
    ''' only the z-order changes.
    ''' </summary>
    Public Const HWND_TOPMOST As Short = -1
    Public Const HWND_NOTOPMOST As Short = -2
    Public Const READAPI As Short = 0
    Public Const READ_WRITE As Short = 2
    Public Const DATE_LONGDATE As Short = 2
    Public Const DATE_SHORTDATE As Short = 1
    Public Const LOCALE_USER_DEFAULT As Integer = &H400
    Public Const LOCALE_SYSTEM_DEFAULT As Integer = &H800
    Public Const ERROR_SUCCESS As Short = 0
    ''' <summary>
    ''' FO_ values go in SHFILEOPSTRUCT.wFunc, and FOF_ values are bit flags OR-ed into fFlags; for
    ''' example, FOF_SILENT Or FOF_NOCONFIRMATION is &amp;H14.
    ''' </summary>
    Public Const FO_COPY As Short = &H2s
    Public Const FO_DELETE As Short = &H3s
    Public Const FO_MOVE As Short = &H1s
    Public Const FO_RENAME As Short = &H4s
    Public Const FOF_ALLOWUNDO As Short = &H40s
    Public Const FOF_CONFIRMMOUSE As Short = &H2s
    Public Const FOF_FILESONLY As Short = &H80s
    Public Const FOF_MULTIDESTFILES As Short = &H1s
    Public Const FOF_NOCONFIRMATION As Short = &H10s
    Public Const FOF_NOCONFIRMMKDIR As Short = &H200s
    Public Const FOF_RENAMEONCOLLISION As Short = &H8s
    Public Const FOF_SILENT As Short = &H4s
    Public Const FOF_SIMPLEPROGRESS As Short = &H100s
    Public Const FOF_WANTMAPPINGHANDLE As Short = &H20s
    Public Const PICONST As Double = 3.141592
    ''' <summary>
    ''' 19 is the highest palette index, matching ColorPalette(19) and the clamp in ValidateColor.
    ''' </summary>
    Public Const MAXPALETTESIZE As Short = 19
    Public Const MAXDRIVES As Short = 32
    ''' <summary>
    ''' Upper bound of RecentFiles, which therefore has 11 slots, 0 to 10.
    ''' </summary>
    Public Const MAXRECENTFILES As Short = 10
    Public Const HH_DISPLAY_TOC As Short = &H1s
    Public Const HH_DISPLAY_INDEX As Short = &H2s
    Public Const HH_DISPLAY_SEARCH As Short = &H3s
    Public Const HH_HELP_CONTEXT As Short = &HFs
    Public Const CTRL_OFFSET As Short = 0
    Public Const SPLT_HEIGHT As Short = 5
    Public Const SPLT_WIDTH As Short = 5
    ''' <summary>
    ''' GWL_STYLE selects the window style word for GetWindowLong and SetWindowLong; WS_ bits are
    ''' masked in or out of that word, and SWP_FRAMECHANGED makes SetWindowPos apply the new frame.
    ''' </summary>
    Public Const GWL_STYLE As Short = (-16)
    Public Const WS_BORDER As Integer = &H800000
    Public Const WS_CAPTION As Integer = &HC00000
    Public Const WS_MAXIMIZE As Integer = &H1000000
    Public Const SWP_FRAMECHANGED As Short = &H20s
    Public Const HWND_TOP As Short = 0
    Public Const HWND_BOTTOM As Short = 1
    ''' <summary>
    ''' Module-level targets for GetFileTime; FileCreatedDate overwrites all three on each call.
    ''' </summary>
    Public lpCreationTime As FILETIME
    Public lpLastAccesTime As FILETIME
    Public lpLastWriteTime As FILETIME
    Public lpFileTime As FILETIME
    ''' <summary>
    ''' Shared SYSTEMTIME that both ConvertSystemTime and FileCreatedDate fill before formatting;
    ''' each call replaces the previous contents.
    ''' </summary>
    Public lpSystemTime As SYSTEMTIME
    Public SPLT_COLOR As System.Drawing.Color = System.Drawing.Color.Black
    ''' <summary>
    ''' Twenty colour slots, 0 to 19, holding ARGB integers loaded by LoadColorPalette.
    ''' </summary>
    Public ColorPalette(19) As Integer
    Private Declare Function HtmlHelpViewer Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hwndCaller As Integer, ByVal lpHelpFile As String, ByVal wCommand As Integer, ByVal dwData As Integer) As Integer
    ''' <summary>Opens the help file in the Windows help viewer; where hhctrl.ocx cannot be loaded, help does nothing.</summary>
    Public Function HtmlHelp(ByVal hwndCaller As Integer, ByVal lpHelpFile As String, ByVal wCommand As Integer, ByVal dwData As Integer) As Integer
        On Error Resume Next
        ' When the call raises, Resume Next skips the assignment, so the result stays at its
        ' default of 0.
        HtmlHelp = HtmlHelpViewer(hwndCaller, lpHelpFile, wCommand, dwData)
    End Function
    Public Declare Function MoveToEx Lib "gdi32" (ByVal hdc As Integer, ByVal X As Integer, ByVal Y As Integer, ByRef lpPoint As POINTAPI) As Integer
    Public Declare Function LineTo Lib "gdi32" (ByVal hdc As Integer, ByVal X As Integer, ByVal Y As Integer) As Integer
    Public Declare Function FloodFill Lib "gdi32" (ByVal hdc As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal crColor As Integer) As Integer
    Public Declare Function Polyline Lib "gdi32" (ByVal hdc As Integer, ByRef lpPoint As POINTAPI, ByVal nCount As Integer) As Integer
    Public Declare Function ScreenToClient Lib "user32" (ByVal hwnd As Integer, ByRef lpPoint As POINTAPI) As Integer

    Public Declare Function OffsetRect Lib "user32" (ByRef lpRect As RECT, ByVal X As Integer, ByVal Y As Integer) As Integer
    Public Declare Function DrawEdge Lib "user32" (ByVal hdc As Integer, ByRef qrc As RECT, ByVal edge As Integer, ByVal grfFlags As Integer) As Integer
    Public Declare Function GetClientRect Lib "user32" (ByVal hwnd As Integer, ByRef lpRect As RECT) As Integer
    Public Declare Function InflateRect Lib "user32" (ByRef lpRect As RECT, ByVal X As Integer, ByVal Y As Integer) As Integer
    Public Declare Function GetDC Lib "user32" (ByVal hwnd As Integer) As Integer
    Public Declare Function GetCursorPos Lib "user32" (ByRef lpPoint As POINTAPI) As Integer
    Public Declare Function CreatePen Lib "gdi32" (ByVal nPenStyle As Integer, ByVal nWidth As Integer, ByVal crColor As Integer) As Integer
    Public Declare Function SelectObject Lib "gdi32" (ByVal hdc As Integer, ByVal hObject As Integer) As Integer
    Public Declare Function DeleteObject Lib "gdi32" (ByVal hObject As Integer) As Integer
    Public Declare Function OleTranslateColor Lib "olepro32.dll" (ByVal OLE_COLOR As Integer, ByVal HPALETTE As Integer, ByRef pccolorref As Integer) As Integer

    Public Declare Function ReleaseCapture Lib "user32" () As Integer
    Public Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    Public Declare Function SetParent Lib "user32" (ByVal hWndChild As Integer, ByVal hWndNewParent As Integer) As Integer
    Public Declare Function GetWindowLong Lib "user32" Alias "GetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
    Public Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    Public Declare Function SetCursorPos Lib "user32" (ByVal X As Integer, ByVal Y As Integer) As Integer
    Public Declare Function ClientToScreen Lib "user32" (ByVal hwnd As Integer, ByRef lpPoint As POINTAPI) As Integer
    ''' <summary>
    ''' _lopen returns -1 on failure, which FileCreatedDate checks for; any handle it returns must
    ''' be closed with lclose.
    ''' </summary>
    Public Declare Function lopen Lib "kernel32" Alias "_lopen" (ByVal lpPathName As String, ByVal iReadWrite As Integer) As Integer
    Public Declare Function lclose Lib "kernel32" Alias "_lclose" (ByVal hFile As Integer) As Integer
    Public Declare Function GetFileTime Lib "kernel32" (ByVal hFile As Integer, ByRef lpCreationTime As FILETIME, ByRef lpLastAccessTime As FILETIME, ByRef lpLastWriteTime As FILETIME) As Integer
    Public Declare Function GetFileSize Lib "kernel32" (ByVal hFile As Integer, ByRef lpFileSizeHigh As Integer) As Integer
    Public Declare Function FileTimeToSystemTime Lib "kernel32" (ByRef lpFileTime As FILETIME, ByRef lpSystemTime As SYSTEMTIME) As Integer
    Public Declare Function FileTimeToLocalFileTime Lib "kernel32" (ByRef lpFileTime As FILETIME, ByRef lpLocalFileTime As FILETIME) As Integer
    Public Declare Sub GetSystemTime Lib "kernel32" (ByRef lpSystemTime As SYSTEMTIME)
    Public Declare Sub GetLocalTime Lib "kernel32" (ByRef lpSystemTime As SYSTEMTIME)
    Public Declare Function SystemTimeToFileTime Lib "kernel32" (ByRef lpSystemTime As SYSTEMTIME, ByRef lpFileTime As FILETIME) As Integer
    Public Declare Function GetDateFormat Lib "kernel32" Alias "GetDateFormatA" (ByVal Locale As Integer, ByVal dwFlags As Integer, ByRef lpDate As SYSTEMTIME, ByVal lpFormat As String, ByVal lpDateStr As String, ByVal cchDate As Integer) As Integer
    Public Declare Function GetTimeFormat Lib "kernel32" Alias "GetTimeFormatA" (ByVal Locale As Integer, ByVal dwFlags As Integer, ByRef lpTime As SYSTEMTIME, ByVal lpFormat As String, ByVal lpTimeStr As String, ByVal cchTime As Integer) As Integer
    Public Declare Function GetSystemDefaultLangID Lib "kernel32" () As Short
    Public Declare Function GetDiskFreeSpace Lib "kernel32" Alias "GetDiskFreeSpaceA" (ByVal lpRootPathName As String, ByRef lpSectorsPerCluster As Integer, ByRef lpBytesPerSector As Integer, ByRef lpNumberOfFreeClusters As Integer, ByRef lpTotalNumberOfClusters As Integer) As Integer
    ' BROWSEINFO.ulFlags
    Public Const BIF_RETURNONLYFSDIRS As Integer = 1
    ''' <summary>
    ''' MAX_PATH is the buffer length to allocate for pszDisplayName and for the path string passed
    ''' to SHGetPathFromIDList.
    ''' </summary>
    Public Const MAX_PATH As Integer = 260
    Public Const CSIDL_NETWORK As Integer = &H12   ' My Network Places
    Public Const BIF_DONTGOBELOWDOMAIN As Short = &H2s
    Public Const BIF_STATUSTEXT As Short = &H4s
    Public Const BIF_RETURNFSANCESTORS As Short = &H8s
    Public Const BIF_BROWSEFORCOMPUTER As Integer = &H1000
    Public Const BIF_BROWSEFORPRINTER As Short = &H2000s
    ''' <summary>
    ''' These predefined root handles have the top bit set, so as signed 32-bit Integers they are
    ''' negative values.
    ''' </summary>
    Public Const HKEY_CLASSES_ROOT As Integer = &H80000000
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Public Const HKEY_USERS As Integer = &H80000003
    Public Const READ_CONTROL As Integer = &H20000
    Public Const STANDARD_RIGHTS_READ As Integer = READ_CONTROL
    Public Const STANDARD_RIGHTS_WRITE As Integer = READ_CONTROL
    Public Const KEY_QUERY_VALUE As Short = &H1s
    Public Const KEY_SET_VALUE As Short = &H2s
    Public Const KEY_CREATE_SUB_KEY As Short = &H4s
    Public Const KEY_ENUMERATE_SUB_KEYS As Short = &H8s
    Public Const KEY_NOTIFY As Short = &H10s
    Public Const KEY_CREATE_LINK As Short = &H20s
    ''' <summary>
    ''' Registry value type codes; REG_DWORD and REG_DWORD_LITTLE_ENDIAN share the value 4.
    ''' </summary>
    Public Const REG_NONE As Short = 0
    Public Const REG_SZ As Short = 1
    Public Const REG_EXPAND_SZ As Short = 2
    Public Const REG_BINARY As Short = 3
    Public Const REG_DWORD As Short = 4
    Public Const REG_DWORD_LITTLE_ENDIAN As Short = 4
    Public Const REG_DWORD_BIG_ENDIAN As Short = 5
    Public Const REG_LINK As Short = 6
    Public Const REG_MULTI_SZ As Short = 7
    Public Const REG_RESOURCE_LIST As Short = 8

    ''' <summary>
    ''' Mirrors the Win32 BROWSEINFO passed to SHBrowseForFolder; pszDisplayName must already hold a
    ''' MAX_PATH-character buffer, because the API writes the chosen item's display name into it.
    ''' </summary>
    Public Structure BROWSEINFO
        Dim hOwner As Integer
        Dim pidlRoot As Integer
        Dim pszDisplayName As String
        Dim lpszTitle As String
        Dim ulFlags As Integer
        Dim lpfn As Integer
        Dim lParam As Integer
        Dim iImage As Integer
    End Structure
    ''' <summary>
    ''' Mirrors SHFILEOPSTRUCT for file operations; the API reads pFrom and pTo as lists of
    ''' null-separated paths that end in a double null.
    ''' </summary>
    Public Structure SHFILEOPSTRUCT
        Dim hwnd As Integer
        Dim wFunc As Integer
        Dim pFrom As String
        Dim pTo As String
        Dim fFlags As Short
        Dim fAnyOperationsAborted As Integer
        Dim hNameMappings As Integer
        Dim lpszProgressTitle As String
    End Structure

    ' Function for displaying Windows API folder browse dialog:
    Public Declare Function SHGetPathFromIDList Lib "shell32.dll" Alias "SHGetPathFromIDListA" (ByVal pidl As Integer, ByVal pszPath As String) As Integer
    ''' <summary>
    ''' Returns an item-list pointer, or 0 when the dialog is cancelled; convert it with
    ''' SHGetPathFromIDList, then release it with CoTaskMemFree.
    ''' </summary>
    Public Declare Function SHBrowseForFolder Lib "shell32.dll" Alias "SHBrowseForFolderA" (ByRef lpBrowseInfo As BROWSEINFO) As Integer
    ' For getting Windows special folders namespaces:
    Public Declare Function SHGetSpecialFolderLocation Lib "shell32.dll" (ByVal hwndOwner As Integer, ByVal nFolder As Integer, ByRef pidl As Integer) As Integer
    ' Free a task allocator memory address space:
    Public Declare Sub CoTaskMemFree Lib "ole32.dll" (ByVal pv_Renamed As Integer)
    Public Declare Function RegCloseKey Lib "advapi32.dll" (ByVal hKey As Integer) As Integer
    Public Declare Function RegSaveKey Lib "advapi32.dll" Alias "RegSaveKeyA" (ByVal hKey As Integer, ByVal lpFile As String, ByVal lpSecurityAttributes As Integer) As Integer

    ' Deletes a registry key
    Public Declare Function RegDeleteKey Lib "advapi32.dll" Alias "RegDeleteKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String) As Integer
    Public Declare Function RegRestoreKey Lib "advapi32.dll" Alias "RegRestoreKeyA" (ByVal hKey As Integer, ByVal lpFile As String, ByVal dwFlags As Integer) As Integer
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    Public Const SW_SHOW As Short = 5

    ''' <summary>
    ''' Reads the whole file into memory and returns its 16-byte MD5 digest as Base64 (24
    ''' characters) rather than hex; a missing or unreadable file throws to the caller, since there
    ''' is no handler here.
    ''' </summary>
    Public Function GetFileMD5(ByVal filePath As String) As String
        Dim StrBuilder As String = ""
        Dim fileBytes() As Byte = IO.File.ReadAllBytes(filePath)
        Dim MD5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim Bytes = MD5.ComputeHash(fileBytes)
        Dim intSize As Integer = MD5.HashSize

        GetFileMD5 = Convert.ToBase64String(Bytes)

    End Function

    ''' <summary>
    ''' Maps a channel index to its pin-out label. Channels 4 to 6 give C2.2 to C2.4. Channels 7 to
    ''' 17 step by two pins, so 7 gives C2.5 and 17 gives C2.25. Channels 51 to 62 do the same on
    ''' C3, so 62 gives C3.27. Each block of eight channels from 18 to 49 shares one label, and
    ''' anything outside 0 to 63 gives "".
    ''' </summary>
    Public Function DisplayPinOut(ByVal ch As Short) As String
        Select Case ch
            Case 0
                DisplayPinOut = "Battery"
            Case 1
                DisplayPinOut = "Lateral G"
            Case 2
                DisplayPinOut = "Box Temp"
            Case 3
                DisplayPinOut = "Vertical G"
            Case 4 To 6
                DisplayPinOut = "C2." & ch - 2
            Case 7 To 17
                DisplayPinOut = "C2." & ((ch - 7) * 2 + 5)
            Case 18 To 25
                DisplayPinOut = "C2.32"
            Case 26 To 33
                DisplayPinOut = "C2.33"
            Case 34 To 41
                DisplayPinOut = "C2.34"
            Case 42 To 49
                DisplayPinOut = "C2.35"
            Case 50
                DisplayPinOut = "C2.27"
            Case 51 To 62
                DisplayPinOut = "C3." & ((ch - 51) * 2 + 5)
            Case 63
                DisplayPinOut = "Long. G"
            Case Else
                DisplayPinOut = ""
        End Select
    End Function

    ''' <summary>
    ''' Looks for the help file only at one fixed path. HelpFileName is set only when the file is
    ''' found; otherwise it keeps its previous value and a warning is shown, while the log line is
    ''' added either way.
    ''' </summary>
    Public Sub LoadHelpFile(ByVal t As String)

        Dim hFileName As String = "C:\Power to Win 9.0\PTW9.chm"
        If FileExists(hFileName) Then
            HelpFileName = hFileName
        Else
            MsgBox("Warning : No HTML Help file found", MsgBoxStyle.Exclamation, "Load Help")
        End If

        Dim t1 As String = ">Loading help file: " & hFileName
        frmMDIForm.lstMessages.Items.Add(t1)
        ' Setting TopIndex to the last item scrolls the list so the newest message is visible.
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

    End Sub

    ''' <summary>
    ''' Starts a mailto: URI through the shell, which opens the default mail client; if no client is
    ''' registered, the error is caught and shown in a message box.
    ''' </summary>
    Public Sub SendMail()
        On Error GoTo errHandler
        Dim targetMail As String = "mailto:support@vendor.example?Subject=Support"
        System.Diagnostics.Process.Start(targetMail)
        Exit Sub
errHandler:
        MsgBox("Error : " & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation, "E-mail Support")
    End Sub

    ''' <summary>
    ''' IsNumeric rejects "", "-", "." and "-.", so these are accepted explicitly and partially
    ''' typed entries pass: "-." gives True, "-.5" is numeric, and "abc" gives False.
    ''' </summary>
    Public Function ValidateNumeric(ByRef strText As String) As Boolean

        ValidateNumeric = (strText = "") Or (strText = "-") Or (strText = "-.") Or (strText = ".") Or IsNumeric(strText)

    End Function

    ''' <summary>
    ''' Returns the low eight bits of the rounded value, most significant first, with "B" appended:
    ''' 5 gives "00000101B", 300 gives "00101100B" because bit 8 is dropped, and -1 gives
    ''' "11111111B".
    ''' </summary>
    Public Function ReturnBinary(ByVal sData As Single) As String
        On Error GoTo DoError

        Dim sTemp As String = ""

        For iCtr As Short = 7 To 0 Step -1
            If (CLng(sData) And CLng(2 ^ iCtr)) > 0 Then sTemp = sTemp & "1" Else sTemp = sTemp & "0"
        Next
        ReturnBinary = sTemp & "B"
        Exit Function
DoError:

        ReturnBinary = ""


    End Function


    ''' <summary>
    ''' Clamps to 0..255, so -3 gives 0 and 300 gives 255.
    ''' </summary>
    Public Function SaturateByte(ByVal BV As Short) As Short
        If BV < 0 Then BV = 0
        If BV > 255 Then BV = 255
        SaturateByte = BV
    End Function


    ''' <summary>
    ''' Same clamp for the 16-bit range 0..65535.
    ''' </summary>
    Public Function SaturateWord(ByVal BV As Integer) As Integer
        If BV < 0 Then BV = 0
        If BV > 65535 Then BV = 65535
        SaturateWord = BV
    End Function


    ''' <summary>
    ''' With Option Strict Off, the version substrings are converted to numbers for these
    ''' comparisons. Major versions below 6, and 6.0, use the file's creation time; above 6, or 6.1
    ''' with a third part of 9 or more, use the ht/LT time. So "6.1.8" goes to FileCreatedDate and
    ''' "6.1.9" to ConvertSystemTime. Non-numeric pieces raise, and there is no handler here.
    ''' </summary>
    Public Function DownloadDate(ByVal FileName As Object, ByVal Version As String, ByVal ht As Integer, ByVal LT As Integer, ByVal fg As Boolean) As Object
        If Left(Version, 1) < 6 Then
            DownloadDate = FileCreatedDate(FileName, fg)
        ElseIf Left(Version, 1) > 6 Then
            DownloadDate = ConvertSystemTime(ht, LT, fg)
        ElseIf Mid(Version, 3) < 1 Then
            DownloadDate = FileCreatedDate(FileName, fg)
        ElseIf Mid(Version, 5) < 9 Then
            DownloadDate = FileCreatedDate(FileName, fg)
        Else
            DownloadDate = ConvertSystemTime(ht, LT, fg)
        End If
    End Function

    ''' <summary>
    ''' Matching is exact, so any other text, including a symbol with surrounding spaces, gives "".
    ''' </summary>
    Public Function FnDescription(ByVal Fn As String) As String
        Select Case Fn
            Case "+"
                FnDescription = "Add"
            Case "-"
                FnDescription = "Subtract"
            Case "*"
                FnDescription = "Multiply"
            Case "/"
                FnDescription = "Divide"
            Case "^"
                FnDescription = "Power"
            Case ">="
                FnDescription = "Greater or Equal"
            Case ">"
                FnDescription = "Greater Than"
            Case "<="
                FnDescription = "Less or Equal"
            Case "<"
                FnDescription = "Less Than"
            Case "&"
                FnDescription = "Boolean AND"
            Case "|"
                FnDescription = "Boolean OR"
            Case "#"
                FnDescription = "Boolean XOR"
            Case "%"
                FnDescription = "Modulo"
            Case "="
                FnDescription = "Equal"
            Case "!="
                FnDescription = "Not Equal"
            Case Else
                FnDescription = ""
        End Select
    End Function

    ''' <summary>
    ''' Joins the two 32-bit halves into a FILETIME and converts it to SYSTEMTIME with no local-time
    ''' step, so the stored time is shown as is; FileCreatedDate, by contrast, converts to local
    ''' time first. The date is long when lngDate is True and short otherwise.
    ''' </summary>
    Public Function ConvertSystemTime(ByVal hTime As Integer, ByVal lTime As Integer, ByVal lngDate As Boolean) As String
        Dim lngRetCode, lngRetCode1, lngRetCode2 As Integer
        Dim lpFileTime As FILETIME
        ' Buffers of 255 null characters, of which the API calls are told 254; both format calls
        ' return a count that includes the terminating null, hence the -1 when the strings are cut
        ' below.
        Dim strBuf As String = New String(Chr(0), 255)

        Dim strBuf1 As String = New String(Chr(0), 255)
        lpFileTime.dwHighDateTime = hTime
        lpFileTime.dwLowDateTime = lTime
        lngReturn = FileTimeToSystemTime(lpFileTime, lpSystemTime)
        If lngDate = True Then
            lngRetCode1 = GetDateFormat(LOCALE_USER_DEFAULT, DATE_LONGDATE, lpSystemTime, vbNullString, strBuf, 254)
        Else
            lngRetCode1 = GetDateFormat(LOCALE_USER_DEFAULT, DATE_SHORTDATE, lpSystemTime, vbNullString, strBuf, 254)
        End If
        ' Nothing passes 0 flags; "hh" is 12-hour time and "tt" adds the AM/PM marker, so 14:05:09
        ' gives "02:05:09 PM".
        lngRetCode2 = GetTimeFormat(LOCALE_USER_DEFAULT, Nothing, lpSystemTime, "hh:mm:ss tt", strBuf1, 254)

        ' Only the time result is checked; on success, the date and time are joined with two
        ' spaces between them, otherwise the result is "".
        If lngRetCode2 > 0 Then ConvertSystemTime = Left(strBuf, lngRetCode1 - 1) & "  " & Left(strBuf1, lngRetCode2 - 1) Else ConvertSystemTime = ""


    End Function

    ''' <summary>
    ''' Trims trailing spaces, then replaces each remaining space with an underscore. Each search
    ''' resumes just after the last replacement, and a replacement keeps the length, so positions
    ''' stay valid: " Oil Temp  " gives "_Oil_Temp". A Short index overflow on text over 32767
    ''' characters lands in the handler, which returns the name unchanged.
    ''' </summary>
    Public Function InsertUnderScore(ByVal cName As String) As String
        On Error GoTo InsErr
        Dim cText As String
        Dim iPos As Short
        Dim i As Short

        cText = RTrim(cName)
        i = 1
        Do
            iPos = InStr(i, cText, " ")
            If iPos > 0 Then
                cText = Left(cText, iPos - 1) & "_" & Right(cText, Len(cText) - iPos)
                i = iPos + 1
            Else
                Exit Do
            End If
        Loop
        InsertUnderScore = cText
        Exit Function
InsErr:
        InsertUnderScore = cName
    End Function

    ''' <summary>
    ''' Besides returning True for any comma, colon, semicolon, apostrophe, slash or backslash, it
    ''' shows the warning itself, so callers get a message box without raising their own.
    ''' </summary>
    Public Function IllegalCharacter(ByVal txt As String) As Boolean
        IllegalCharacter = False
        If InStr(txt, ",") > 0 Then
            IllegalCharacter = True
        ElseIf InStr(txt, ":") > 0 Then
            IllegalCharacter = True
        ElseIf InStr(txt, ";") > 0 Then
            IllegalCharacter = True
        ElseIf InStr(txt, "'") > 0 Then
            IllegalCharacter = True
        ElseIf InStr(txt, "/") > 0 Then
            IllegalCharacter = True
        ElseIf InStr(txt, "\") > 0 Then
            IllegalCharacter = True
        End If

        If IllegalCharacter Then MsgBox("Illegal character in name", MsgBoxStyle.Exclamation, "Check String")
    End Function

    ''' <summary>
    ''' Gives each of the five arithmetic operators its own rank, from 0 for ^ up to 4 for -, and -1
    ''' for any other text.
    ''' </summary>
    Public Function Precedence(ByVal OpTxt As Object) As Short
        Select Case OpTxt
            Case "^"
                Precedence = 0
            Case "*"
                Precedence = 1
            Case "/"
                Precedence = 2
            Case "+"
                Precedence = 3
            Case "-"
                Precedence = 4
            Case Else
                Precedence = -1
        End Select

    End Function

    ''' <summary>
    ''' Tests whether Name, found at MyPos in TextIn, stands as a whole word: the characters just
    ''' before and just after must not be letters or underscores. In "RPM*2", "RPM" at position 1
    ''' gives True; in "XRPM", position 2 gives False. Digits are not checked, so "2RPM" at position
    ''' 2 still passes.
    ''' </summary>
    Public Function ValidNextChr(ByVal TextIn As String, ByVal MyPos As Short, ByVal Name As String) As Boolean
        On Error GoTo InvalidNextChr

        Dim ipChr As String
        Dim iNChr As String
        ValidNextChr = False
        ' Position 1 has nothing before it, so a space stands in and always counts as a separator.
        If MyPos > 1 Then ipChr = UCase(Mid(TextIn, MyPos - 1, 1)) Else ipChr = " "
        If (ipChr >= "A" And ipChr <= "Z") Or (ipChr = "_") Then
            Exit Function
        Else
            ' Mid past the end gives "", and "" >= "A" is False, so a name that ends the text
            ' passes.
            iNChr = UCase(Mid(TextIn, MyPos + Len(Name), 1))
            If (iNChr >= "A" And iNChr <= "Z") Or (iNChr = "_") Then
                Exit Function
            Else
                ValidNextChr = True
            End If
        End If
        Exit Function

InvalidNextChr:
        ValidNextChr = False
    End Function

    ''' <summary>
    ''' Values outside 0..13 give an empty string.
    ''' </summary>
    Public Function DisplayChannelType(ByVal cType_Renamed As Short) As String
        Select Case cType_Renamed
            Case 0
                DisplayChannelType = "Standard"
            Case 1
                DisplayChannelType = "Lateral G"
            Case 2
                DisplayChannelType = "Distance"
            Case 3
                DisplayChannelType = "Fuel Used"
            Case 4
                DisplayChannelType = "Gyro"
            Case 5
                DisplayChannelType = "System Speed"
            Case 6
                DisplayChannelType = "Lap Count"
            Case 7
                DisplayChannelType = "Lap Time"
            Case 8
                DisplayChannelType = "Split Time"
            Case 9
                DisplayChannelType = "Box Serial #"
            Case 10
                DisplayChannelType = "RPM"
            Case 11
                DisplayChannelType = "MPG"
            Case 12
                DisplayChannelType = "Lap Distance"
            Case 13
                DisplayChannelType = "Throttle"
            Case Else
                DisplayChannelType = ""
        End Select
    End Function

    ''' <summary>
    ''' Bits are tested from 1 upward and the first set bit decides, so 3 (1 Or 2) reads "Greater
    ''' Than" and 12 (4 Or 8) reads "Equal To"; a value with none of 1, 2, 4, 8, 16 or 32 set gives
    ''' "".
    ''' </summary>
    Public Function DisplayEventType(ByVal cType_Renamed As Short) As String
        If (0 And cType_Renamed) > 0 Then DisplayEventType = "None" : Exit Function
        If ((1 And cType_Renamed) > 0) Then DisplayEventType = "Greater Than" : Exit Function
        If ((2 And cType_Renamed) > 0) Then DisplayEventType = "Less Than" : Exit Function
        If ((4 And cType_Renamed) > 0) Then DisplayEventType = "Equal To" : Exit Function
        If ((8 And cType_Renamed) > 0) Then DisplayEventType = "Not Equal" : Exit Function
        If ((16 And cType_Renamed) > 0) Then DisplayEventType = "True" : Exit Function
        If ((32 And cType_Renamed) > 0) Then DisplayEventType = "False" : Exit Function
        DisplayEventType = ""
    End Function

    ''' <summary>
    ''' Values outside 0..3 give an empty string.
    ''' </summary>
    Public Function DisplayFilterWindow(ByVal cType_Renamed As Short) As String
        Select Case cType_Renamed
            Case 0
                DisplayFilterWindow = "Hamming"
            Case 1
                DisplayFilterWindow = "Blackman"
            Case 2
                DisplayFilterWindow = "Raised Cosine"
            Case 3
                DisplayFilterWindow = "Rectangular"
            Case Else
                DisplayFilterWindow = ""
        End Select
    End Function

    ''' <summary>
    ''' Fills the three names in the order of the Security values 0 to 2, so LoginName(level) is the
    ''' name for that level, then logs to the main form's message list.
    ''' </summary>
    Public Sub LoadLoginNames()

        LoginName(0) = "Anyone"
        LoginName(1) = "ELVENO Technician"
        LoginName(2) = "Supervisor"


        Dim t1 As String = ">Loading user login information"

        frmMDIForm.lstMessages.Items.Add(t1)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

    End Sub

    ''' <summary>
    ''' Clamps to 0..19, the index range of ColorPalette, so 25 gives 19 and -1 gives 0.
    ''' </summary>
    Public Function ValidateColor(ByVal colr As Integer) As Short
        If colr < 0 Then colr = 0
        If colr > 19 Then colr = 19
        ValidateColor = colr
    End Function

    ''' <summary>
    ''' Both non-positive and over-100 values become 100, so -5 gives 100 while 50 stays 50.
    ''' </summary>
    Public Function ValidateScreenMax(ByVal sMax As Short) As Short
        If sMax <= 0 Then sMax = 100 Else If sMax > 100 Then sMax = 100
        ValidateScreenMax = sMax
    End Function

    ''' <summary>
    ''' Reads 20 colours from the Palette section under the Analysis name as strings and converts
    ''' each with CInt; the defaults are ARGB integers from System.Drawing colours. If a stored
    ''' value cannot convert, the handler exits, so that slot and all later ones keep their earlier
    ''' values (0 on first load).
    ''' </summary>
    Public Sub LoadColorPalette()
        On Error GoTo GetColorErr

        ColorPalette(0) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color00", System.Drawing.Color.Black.ToArgb))
        ColorPalette(1) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color01", System.Drawing.Color.Red.ToArgb))
        ColorPalette(2) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color02", System.Drawing.Color.Orange.ToArgb))
        ColorPalette(3) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color03", System.Drawing.Color.Gray.ToArgb))
        ColorPalette(4) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color04", System.Drawing.Color.Green.ToArgb))
        ColorPalette(5) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color05", System.Drawing.Color.Blue.ToArgb))
        ColorPalette(6) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color06", System.Drawing.Color.Magenta.ToArgb))
        ColorPalette(7) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color07", System.Drawing.Color.Violet.ToArgb))
        ColorPalette(8) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color08", System.Drawing.Color.Indigo.ToArgb))
        ColorPalette(9) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color09", System.Drawing.Color.LightBlue.ToArgb))
        ColorPalette(10) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color10", System.Drawing.Color.Black.ToArgb))
        ColorPalette(11) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color11", System.Drawing.Color.DarkRed.ToArgb))
        ColorPalette(12) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color12", System.Drawing.Color.DarkOrange.ToArgb))
        ColorPalette(13) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color13", System.Drawing.Color.DarkGray.ToArgb))
        ColorPalette(14) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color14", System.Drawing.Color.DarkGreen.ToArgb))
        ColorPalette(15) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color15", System.Drawing.Color.DarkBlue.ToArgb))
        ColorPalette(16) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color16", System.Drawing.Color.DarkMagenta.ToArgb))
        ColorPalette(17) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color17", System.Drawing.Color.DarkViolet.ToArgb))
        ' CSIDL_NETWORK is &H12, which is 18, so this fills slot 18 from the Color18 setting.
        ColorPalette(CSIDL_NETWORK) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color18", System.Drawing.Color.Indigo.ToArgb))
        ColorPalette(19) = CInt(GetSetting(modGlobals.AppAnalysis, "UserOptions\Palette", "Color19", System.Drawing.Color.LightBlue.ToArgb))

        Exit Sub
GetColorErr:

    End Sub

    ''' <summary>
    ''' Runs the shell's Open With dialog through rundll32 with a fixed argument string; window
    ''' style 2 starts it minimized with focus, and the returned process id is not used.
    ''' </summary>
    Public Sub OpenWith()
        Dim anError As Integer
        anError = Shell("rundll32.exe shell32.dll,OpenAs_RunDLL [path]filename.ext", 2)
    End Sub
    ''' <summary>
    ''' Codes outside 0..5 give an empty string.
    ''' </summary>
    Public Function DisplayFilter(ByVal FT As Short) As String
        Select Case FT
            Case 0
                DisplayFilter = "None"
            Case 1
                DisplayFilter = "Smooth"
            Case 2
                DisplayFilter = "Low-pass"
            Case 3
                DisplayFilter = "High-pass"
            Case 4
                DisplayFilter = "Band-pass"
            Case 5
                DisplayFilter = "Band-rej."
            Case Else
                DisplayFilter = ""
        End Select
    End Function


    ''' <summary>
    ''' Reads a negative 16-bit value as unsigned by adding 65536, so -1 gives 65535 and -32768
    ''' gives 32768; non-negative input passes through unchanged.
    ''' </summary>
    Public Function CVInt(ByVal ValueIn As Integer) As Integer
        On Error GoTo CVIntErr
        Dim iTmp As Integer
        iTmp = ValueIn
        If iTmp < 0 Then iTmp = &H10000 + iTmp
        CVInt = iTmp
        Exit Function

CVIntErr:
        CVInt = 0
    End Function


    ''' <summary>
    ''' Reverses CVInt: it caps input at 65535, then maps 32768..65535 back to negatives, so 65535
    ''' gives -1 and 40000 gives -25536. A result outside the Short range, such as -40000, overflows
    ''' into the handler and gives 0.
    ''' </summary>
    Public Function CVLong(ByVal ValueIn As Integer) As Short
        On Error GoTo CVLongErr
        Dim iTmp As Integer
        iTmp = ValueIn
        If iTmp > &HFFFF Then iTmp = 65535
        If iTmp > Short.MaxValue Then iTmp = iTmp - &H10000
        CVLong = iTmp
        Exit Function

CVLongErr:
        CVLong = 0
    End Function

    ''' <summary>
    ''' Returns what follows the last backslash or slash; scanning from the end makes the last
    ''' separator win, so "a/b\c.txt" gives "c.txt" and a trailing separator gives "".
    ''' </summary>
    Public Function ExtractName(ByRef FullName As String) As String
        On Error GoTo ExtractName_Err

        Dim iPos As Short
        Dim Nln As Short
        Nln = Len(FullName)
        ExtractName = FullName
        If FullName <> "" Then
            For iPos = Nln To 0 Step -1
                If Mid(FullName, iPos, 1) = "\" Or Mid(FullName, iPos, 1) = "/" Then ExtractName = Right(FullName, Nln - iPos) : Exit Function
            Next iPos
        End If
        ' With no backslash or slash the loop reaches position 0, where Mid raises an error. The handler
        ' then exits, so the whole input comes back unchanged. For example, "C:\Data\run1.dat"
        ' gives "run1.dat".
        Exit Function

ExtractName_Err:
        Exit Function
    End Function


    ''' <summary>
    ''' Returns the text before the last backslash or slash, without it, or "" when there is
    ''' none. For example, "C:\Data\run1.dat" gives "C:\Data".
    ''' </summary>
    Public Function ExtractDirectory(ByRef FullName As String) As String
        On Error GoTo ExtractDir_Err

        Dim iPos As Short
        Dim Nln As Short
        Nln = Len(FullName)
        ExtractDirectory = ""
        If FullName <> "" Then
            For iPos = Nln To 0 Step -1
                ' Left with iPos - 1 drops the separator itself, so a separator in position 1, as
                ' in "\file", gives "".
                If Mid(FullName, iPos, 1) = "\" Or Mid(FullName, iPos, 1) = "/" Then ExtractDirectory = Left(FullName, iPos - 1) : Exit Function
            Next iPos
        End If
        Exit Function

ExtractDir_Err:
        Exit Function

    End Function

    ''' <summary>
    ''' Opens the file read-only with _lopen, reads its creation time, converts it to local time,
    ''' and formats it as ConvertSystemTime does, with a long or short date chosen by lngDate. Any
    ''' failure, including a -1 handle, gives " --- ". It writes the shared lpCreationTime,
    ''' lpLastAccesTime, lpLastWriteTime, lpSystemTime and lngReturn.
    ''' </summary>
    Public Function FileCreatedDate(ByVal FileName As String, ByRef lngDate As Boolean) As String
        On Error GoTo ErrHandler

        Dim lpLocalFileTime As FILETIME
        Dim hFile As Integer
        Dim lngRetCode, lngRetCode1, lngRetCode2 As Integer
        Dim strBuf, strBuf1 As String
        hFile = lopen(FileName, READAPI)
        If hFile = -1 Then GoTo ErrHandler
        lngReturn = GetFileTime(hFile, lpCreationTime, lpLastAccesTime, lpLastWriteTime)
        ' The handle is closed before jumping to the handler, so a failed GetFileTime does not
        ' leave the file open.
        If lngReturn = 0 Then lngReturn = lclose(hFile) : GoTo ErrHandler
        lngReturn = FileTimeToLocalFileTime(lpCreationTime, lpLocalFileTime)
        lngReturn = FileTimeToSystemTime(lpLocalFileTime, lpSystemTime)
        strBuf = New String(Chr(0), 255)
        strBuf1 = New String(Chr(0), 255)
        If lngDate = True Then
            lngRetCode1 = GetDateFormat(LOCALE_USER_DEFAULT, DATE_LONGDATE, lpSystemTime, vbNullString, strBuf, 254)
        Else
            lngRetCode1 = GetDateFormat(LOCALE_USER_DEFAULT, DATE_SHORTDATE, lpSystemTime, vbNullString, strBuf, 254)
        End If
        lngRetCode2 = GetTimeFormat(LOCALE_USER_DEFAULT, Nothing, lpSystemTime, "hh:mm:ss tt", strBuf1, 254)
        lngReturn = lclose(CInt(hFile))
        ' Both returned counts include the terminating null, so one character is cut from each;
        ' the date and time are joined with two spaces.
        FileCreatedDate = Left(strBuf, lngRetCode1 - 1) & "  " & Left(strBuf1, lngRetCode2 - 1)
        Exit Function

ErrHandler:
        FileCreatedDate = " --- "
    End Function

    ''' <summary>
    ''' Loads each folder from the Paths settings, with defaults under a fixed root, then creates a
    ''' fixed set of folders under that root regardless of the stored paths. MkDir makes one level
    ''' at a time, so each parent (the root, then Maps) is created before its children.
    ''' </summary>
    Public Sub ReadDirectoryData()
        DataDirectory = GetSetting(modGlobals.AppPath, "Paths", "DataDirectory", "C:\Power to Win 9.0\Data")
        SetupDirectory = GetSetting(modGlobals.AppPath, "Paths", "SetupDirectory", "C:\Power to Win 9.0\Setup")
        TrackDirectory = GetSetting(modGlobals.AppPath, "Paths", "TrackDirectory", "C:\Power to Win 9.0\Track")
        ReportDirectory = GetSetting(modGlobals.AppPath, "Paths", "ReportDirectory", "C:\Power to Win 9.0\Reports")
        MapDirectory = GetSetting(modGlobals.AppPath, "Paths", "MapDirectory", "C:\Power to Win 9.0\Maps\R8 ECU")
        LibsDirectory = GetSetting(modGlobals.AppPath, "Paths", "LibsDirectory", "C:\Power to Win 9.0\Libs")
        MathDirectory = GetSetting(modGlobals.AppPath, "Paths", "MathDirectory", "C:\Power to Win 9.0\Math")
        HexDirectory = GetSetting(modGlobals.AppPath, "Paths", "HexDirectory", "C:\Power to Win 9.0")
        WeatherDirectory = GetSetting(modGlobals.AppPath, "Paths", "WeatherDirectory", "C:\Power to Win 9.0")
        GridDirectory = GetSetting(modGlobals.AppPath, "Paths", "GridDirectory", "C:\Power to Win 9.0")

        Dim tPath As String = "C:\Power to Win 9.0"

        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If

        tPath = "C:\Power to Win 9.0\Data"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If

        tPath = "C:\Power to Win 9.0\Setup"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If

        tPath = "C:\Power to Win 9.0\Track"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If

        tPath = "C:\Power to Win 9.0\Reports"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If

        tPath = "C:\Power to Win 9.0\Sample"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If


        tPath = "C:\Power to Win 9.0\Maps"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If

        tPath = "C:\Power to Win 9.0\Maps\R16 ECU"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If

        tPath = "C:\Power to Win 9.0\Maps\R8 ECU"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If

        tPath = "C:\Power to Win 9.0\Maps\CAS"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If

        tPath = "C:\Power to Win 9.0\Maps\TBI"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If

        tPath = "C:\Power to Win 9.0\Maps\BRIVEVIK"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If

        tPath = "C:\Power to Win 9.0\Libs"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If


        tPath = "C:\Power to Win 9.0\Math"
        If Not DirExists(tPath) Then
            MkDir(tPath)
        End If

        Dim t1 As String = ">Creating Power to Win directories"
        frmMDIForm.lstMessages.Items.Add(t1)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Left-pads the hex text with zeros to reach digits characters, adding at most five, so (255,
    ''' 4) gives "00FF". When the text is already longer, or would need more than five zeros, it is
    ''' returned unpadded, so (255, 8) gives "FF".
    ''' </summary>
    Public Function HexFormat(ByVal num As Integer, ByVal digits As Short) As String
        Select Case digits - Len(Hex(num))
            Case 0
                HexFormat = Hex(num)
            Case 1
                HexFormat = "0" & Hex(num)
            Case 2
                HexFormat = "00" & Hex(num)
            Case 3
                HexFormat = "000" & Hex(num)
            Case 4
                HexFormat = "0000" & Hex(num)
            Case 5
                HexFormat = "00000" & Hex(num)
            Case Else
                HexFormat = Hex(num)
        End Select
    End Function

    ''' <summary>
    ''' Writes the same ten keys that ReadDirectoryData reads, so renaming a key means changing
    ''' both.
    ''' </summary>
    Public Sub SaveDirectoryData()

        SaveSetting(modGlobals.AppPath, "Paths", "DataDirectory", DataDirectory)
        SaveSetting(modGlobals.AppPath, "Paths", "SetupDirectory", SetupDirectory)
        SaveSetting(modGlobals.AppPath, "Paths", "TrackDirectory", TrackDirectory)
        SaveSetting(modGlobals.AppPath, "Paths", "ReportDirectory", ReportDirectory)
        SaveSetting(modGlobals.AppPath, "Paths", "MapDirectory", MapDirectory)
        SaveSetting(modGlobals.AppPath, "Paths", "LibsDirectory", LibsDirectory)
        SaveSetting(modGlobals.AppPath, "Paths", "MathDirectory", MathDirectory)
        SaveSetting(modGlobals.AppPath, "Paths", "HexDirectory", HexDirectory)
        SaveSetting(modGlobals.AppPath, "Paths", "WeatherDirectory", WeatherDirectory)
        SaveSetting(modGlobals.AppPath, "Paths", "GridDirectory", GridDirectory)
    End Sub

    Public RecentFiles(MAXRECENTFILES) As String
    ''' <summary>
    ''' GetAllSettings returns an n-by-2 array of key and value, or Nothing when the section is
    ''' missing. Values are copied in the order returned, copying stops once slot MAXRECENTFILES is
    ''' filled, and unreached slots keep their old contents.
    ''' </summary>
    Public Sub GetRecentFiles()
        Dim i As Integer
        Dim directories(,) As String
        directories = GetAllSettings(modGlobals.AppEditor, "RecentFiles")
        If IsNothing(directories) Then Exit Sub

        For i = LBound(directories) To UBound(directories)

            modGlobals.RecentFiles(i) = directories(i, 1)
            If i = MAXRECENTFILES Then Exit Sub
        Next

    End Sub

    ''' <summary>
    ''' The length test uses the trimmed text, so trailing spaces never force a cut; a cut result is
    ''' MaxChrs characters plus "..", so ("Throttle Pos", 8) gives "Throttle..".
    ''' </summary>
    Public Function TruncateName(ByVal txt As String, ByVal MaxChrs As Short) As String
        If Len(RTrim(txt)) > MaxChrs Then TruncateName = Left(txt, MaxChrs) & ".." Else TruncateName = RTrim(txt)
    End Function

    ''' <summary>
    ''' Clamps to 0..1023, so 2000 gives 1023 and -4 gives 0.
    ''' </summary>
    Public Function ValidateChannel(ByVal ch As Short) As Short
        If ch < 0 Then ch = 0
        If ch > 1023 Then ch = 1023
        ValidateChannel = ch
    End Function

    ''' <summary>
    ''' Moves each stored entry up one number, starting from the highest so none is overwritten
    ''' before being copied: RecentFile2 moves to 3 before RecentFile1 moves to 2. It then stores
    ''' FileName as RecentFile1. Empty keys are skipped, leaving the next number as it was.
    ''' </summary>
    Public Sub WriteRecentFiles(ByVal FileName As String)

        Dim cString, cFile As String
        Dim i As Short
        For i = MAXRECENTFILES To 1 Step -1
            cString = "RecentFile" & i
            cFile = GetSetting(modGlobals.AppEditor, "RecentFiles", cString, "")
            If cFile <> "" Then
                cString = "RecentFile" & i + 1
                SaveSetting(modGlobals.AppEditor, "RecentFiles", cString, cFile)
            End If
        Next i
        SaveSetting(modGlobals.AppEditor, "RecentFiles", "RecentFile1", FileName)
    End Sub

    ''' <summary>
    ''' Rereads the list and leaves it unchanged if FileName is already in one of the first ten
    ''' slots. Otherwise it pushes FileName to the front and rereads, so RecentFiles matches the
    ''' stored settings. Errors end the call silently.
    ''' </summary>
    Public Sub UpdateRecentFiles(ByVal FileName As String)
        On Error GoTo UpdateErr

        Dim i As Short
        GetRecentFiles()
        For i = 0 To 9
            If RecentFiles(i) = FileName Then Exit Sub
        Next i
        WriteRecentFiles(FileName)
        GetRecentFiles()
        Exit Sub

UpdateErr:

    End Sub

    ''' <summary>
    ''' Dir returns the first match or "", so a wildcard pattern counts as found when anything
    ''' matches; errors such as a malformed path give False.
    ''' </summary>
    Public Function FileExists(ByVal File As String) As Boolean
        On Error GoTo Ferror
        Dim SomeData As String
        SomeData = Dir(File)
        FileExists = (SomeData <> "")
        Exit Function
Ferror:
        FileExists = False
    End Function

    ''' <summary>
    ''' Dir with the Directory attribute matches directories and ordinary files alike, so a file at
    ''' that path also gives True; errors are not caught here.
    ''' </summary>
    Public Function DirExists(ByVal File As String) As Boolean
        Dim SomeData As String
        SomeData = Dir(File, FileAttribute.Directory)
        DirExists = (SomeData <> "")
    End Function

    ''' <summary>
    ''' Chooses the number of decimals by magnitude so values keep a similar width: 3.14159 gives "
    ''' 3.142", 42.5 gives " 42.50", -123.45 gives "-123.5", and 12345.6 gives " 12346". Values
    ''' falling between the ranges, such as 9.99995, reach the final branch and use "0.000".
    ''' </summary>
    Public Function FormatDecimal(ByVal num As Single) As String
        On Error GoTo FormatDecErr
        Dim absNum As Single
        FormatDecimal = ""
        absNum = System.Math.Abs(num)
        If absNum >= 0 And absNum <= 9.9999 Then
            FormatDecimal = Format(num, "0.000")
        ElseIf absNum >= 10 And absNum <= 99.9999 Then
            FormatDecimal = Format(num, "00.00")
        ElseIf absNum >= 100 And absNum <= 999.9999 Then
            FormatDecimal = Format(num, "000.0")
        ElseIf absNum >= 1000 And absNum <= 99999 Then
            FormatDecimal = Format(num, "#")
        Else
            'This is so we do not load past the end of the string buffer
            If absNum > 99999 Then
                FormatDecimal = LTrim(Str(num))
            Else
                FormatDecimal = Format(num, "0.000")
            End If
        End If
        ' The leading space on non-negative values lines them up with negatives, which carry a
        ' minus sign in that position.
        If num >= 0 Then
            FormatDecimal = " " & FormatDecimal
        End If
        Exit Function
FormatDecErr:
        FormatDecimal = " - "
    End Function

    ''' <summary>
    ''' t is in milliseconds. Minutes are the whole part of |t| / 60000, and the remainder is shown
    ''' as seconds to three decimals, with the sign dropped. 83456 gives "    1:23.456", padded with
    ''' two spaces per missing minute digit up to three. An exact minute such as 120000 gives
    ''' "2:00.00" with no padding. From 1000 minutes on, the pad width goes negative, Space raises,
    ''' and " --- " is returned.
    ''' </summary>
    Public Function FormatTime(ByVal t As Integer) As String
        On Error GoTo FormatTimeErr

        Dim Tmin As Integer
        Dim tMsec As Integer
        Tmin = CInt(Int(System.Math.Abs(t / 60000)))
        tMsec = System.Math.Abs(t Mod 60000)
        FormatTime = LTrim(Str(Tmin))
        If tMsec <> 0 Then
            FormatTime = Space((3 - Len(FormatTime)) * 2) & FormatTime & ":" & Format(tMsec / 1000, "00.000")
        Else
            FormatTime = FormatTime & ":00.00"
        End If
        Exit Function

FormatTimeErr:
        FormatTime = " --- "
    End Function

    ''' <summary>
    ''' Pings a fixed public host name and reports the outcome only through message boxes, so the
    ''' call blocks on both the ping and the dialog.
    ''' </summary>
    Function CheckForInternetConnection() As Boolean
        '
        'CHECKS IF THE CLIENT MACHINE IS CONNECTED TO INTERNET
        '
        On Error GoTo NotConnected    ' Ping throws when the host name cannot be resolved
        If My.Computer.Network.Ping("www.google.com") = True Then
            MsgBox("You are currently connected to the Internet", MsgBoxStyle.Information, "Internet")
        Else
            MsgBox("You are currently not connected to the Internet", MsgBoxStyle.Information, "Internet")
        End If
        Exit Function
NotConnected:
        MsgBox("You are currently not connected to the Internet", MsgBoxStyle.Information, "Internet")
    End Function


End Module
