' Holds the shared constants, Win32 declarations, global state and small helpers for an
' application that configures logged data channels. The helpers turn channel, filter and event
' codes into display text, and they format numbers, lap times and file dates. Several routines
' fill shared variables that other code reads later: ReadDirectoryData fills the folder paths,
' LoadColorPalette the colors, GetRecentFiles the recent-file list and LoadLoginNames the user
' names. These routines must run before those values are used. LoadHelpFile, LoadLoginNames and
' ReadDirectoryData also log a line to frmMDIForm's message list, so that form must exist when
' they run.
Option Strict Off
Option Explicit On

Module modGlobals

    ' -- Global Constants

    Public Const DEMOVERSION As Boolean = False
    Public Const BASICVERSION As Boolean = False

    ' -- Registry Key Setup
    Public Const AppPath = "Power to Win 9.0"
    ''' <summary>
    ''' AppPath is the application name passed to GetSetting and SaveSetting, and each section
    ''' constant appends a subkey to it. Settings read with AppAnalysis, AppSetup and the rest
    ''' therefore nest under the same application key.
    ''' </summary>
    Public Const AppAnalysis = AppPath & "\" & "Analysis"
    Public Const AppSetup = AppPath & "\" & "Setup"
    Public Const AppTelem = AppPath & "\" & "Telemetry"
    Public Const AppLCU = AppPath & "\" & "Setup" & "\" & "LCUs"
    Public Const AppEditor = AppPath & "\" & "Editor"

    ' -- Registry Keys
    Public Const ELVENO_REGKEY = "Software\VB and VBA Program Settings\" & AppPath & "\"
    ''' <summary>
    ''' Together with ELVENO_REGKEY, these spell out paths below HKEY_CURRENT_USER for calls that
    ''' open registry keys directly instead of going through GetSetting.
    ''' </summary>
    Public Const ELVENO_LICENSE_REGKEY = "Software\VB and VBA Program Settings\" & AppPath & "\License"
    Public Const ELVENO_LICENSE_REGKEY2 = "Software\PLUSManaged\Network"

    ' -- Password setup
    Public Const PASSWORDHEADER = "ENCRYPTD"
    Public Const ENCRYPTSTRING = "YOUR_ENCRYPTION_KEY"

    Public Const GRAHAMSPASSWORD = "YOUR_PASSWORD_1"
    Public Const MARCSPASSWORD = "YOUR_PASSWORD_2"
    Public Const EFIPASSWORD = "YOUR_PASSWORD_3"

    ' -- Misc Windows Constants
    Public Const WM_NCLBUTTONDOWN As Short = &HA1S
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HTCAPTION after ReleaseCapture makes Windows treat a mouse
    ''' press as a press on the title bar, so the user can drag a window that has no caption.
    ''' </summary>
    Public Const HTCAPTION As Short = 2
    ''' <summary>
    ''' When passed to SetWindowPos together, SWP_NOSIZE and SWP_NOMOVE make the call ignore the
    ''' position and size arguments and change only the z-order.
    ''' </summary>
    Public Const SWP_NOSIZE As Short = &H1S
    Public Const SWP_NOMOVE As Short = &H2S
    ''' <summary>
    ''' These values go in the hWndInsertAfter argument of SetWindowPos. -1 keeps the window above
    ''' all non-topmost windows, and -2 removes that state.
    ''' </summary>
    Public Const HWND_TOPMOST As Short = -1
    Public Const HWND_NOTOPMOST As Short = -2
    ''' <summary>
    ''' Open modes for lopen: 0 opens read-only and 2 opens for reading and writing. FileCreatedDate
    ''' opens with READAPI.
    ''' </summary>
    Public Const READAPI As Short = 0
    Public Const READ_WRITE As Short = 2

    ''' <summary>
    ''' dwFlags values for GetDateFormat. ConvertSystemTime and FileCreatedDate pick between them
    ''' through their Boolean argument.
    ''' </summary>
    Public Const DATE_LONGDATE As Short = &H2S
    Public Const DATE_SHORTDATE As Short = &H1S
    ''' <summary>
    ''' Locale identifiers for the date and time formatting calls. Both formatting routines use the
    ''' user default, so output follows the current user's regional settings.
    ''' </summary>
    Public Const LOCALE_USER_DEFAULT As Integer = &H400
    Public Const LOCALE_SYSTEM_DEFAULT As Integer = &H800

    Public Const ERROR_SUCCESS As Short = 0S         ' The function succeeded.

    ' -- SHFILEOPSTRUCT Operations
    Public Const FO_COPY As Short = &H2S
    ''' <summary>
    ''' wFunc values for SHFILEOPSTRUCT, which select the shell file operation.
    ''' </summary>
    Public Const FO_DELETE As Short = &H3S
    Public Const FO_MOVE As Short = &H1S
    Public Const FO_RENAME As Short = &H4S

    ' -- SHFILEOPSTRUCT Flag Settings
    Public Const FOF_ALLOWUNDO As Short = &H40S
    ''' <summary>
    ''' Flags are combined with Or into SHFILEOPSTRUCT.fFlags. Every value here fits in the Short
    ''' field.
    ''' </summary>
    Public Const FOF_CONFIRMMOUSE As Short = 2
    Public Const FOF_FILESONLY As Short = 128
    Public Const FOF_MULTIDESTFILES As Short = 1
    Public Const FOF_NOCONFIRMATION As Short = 16
    Public Const FOF_NOCONFIRMMKDIR As Short = 512
    Public Const FOF_RENAMEONCOLLISION As Short = 8
    Public Const FOF_SILENT As Short = 4
    Public Const FOF_SIMPLEPROGRESS As Short = 256
    Public Const FOF_WANTMAPPINGHANDLE As Short = 32

    ' -- Track PI Constant
    Public Const PICONST As Double = 3.141592

    ' -- Max Number of Colors
    Public Const MAXPALETTESIZE As Short = 19

    ' -- Max SCSI IDs
    Public Const MAXDRIVES As Short = 32

    ' -- Max recent files
    Public Const MAXRECENTFILES As Short = 10

    ' -- Constants for HTML Help
    Public Const HH_DISPLAY_TOC As Short = 1
    ''' <summary>
    ''' wCommand values for HtmlHelp. With HH_HELP_CONTEXT, dwData carries the numeric topic
    ''' context.
    ''' </summary>
    Public Const HH_DISPLAY_INDEX As Short = 2
    Public Const HH_DISPLAY_SEARCH As Short = 3
    Public Const HH_HELP_CONTEXT As Short = 15

    ' -- Constants for removing border
    Public Const GWL_STYLE As Short = (-16)
    ''' <summary>
    ''' Border and caption are bits of the style value read through GetWindowLong with GWL_STYLE.
    ''' After the bits are cleared and written back, Windows redraws the frame only after
    ''' SetWindowPos with SWP_FRAMECHANGED.
    ''' </summary>
    Public Const WS_BORDER As Integer = &H800000
    Public Const WS_CAPTION As Integer = &HC00000
    Public Const WS_MAXIMIZE As Integer = &H1000000

    ' -- Constant to update window style
    Public Const SWP_FRAMECHANGED As Short = &H20S

    ' Constant to force window to top.
    Public Const HWND_TOP As Short = 0

    ''' <summary>
    ''' Further hWndInsertAfter values for SetWindowPos, for top and bottom of the z-order.
    ''' </summary>
    Public Const HWND_BOTTOM As Short = 1

    ' -- API File Functions
    Public Const MAX_PATH As Integer = 260

    ' -- SHBrowseForFolder Constants
    Public Const CSIDL_NETWORK As Integer = &H12S
    ''' <summary>
    ''' Flags for BROWSEINFO.ulFlags that limit what SHBrowseForFolder lets the user pick.
    ''' </summary>
    Public Const BIF_RETURNONLYFSDIRS As Integer = &H1S
    Public Const BIF_DONTGOBELOWDOMAIN As Short = &H2S
    Public Const BIF_STATUSTEXT As Short = &H4S
    Public Const BIF_RETURNFSANCESTORS As Short = &H8S
    Public Const BIF_BROWSEFORCOMPUTER As Integer = &H1000S
    Public Const BIF_BROWSEFORPRINTER As Short = &H2000S

    ' -- Constants used for Registry Access
    Public Const HKEY_CLASSES_ROOT As Integer = &H80000000
    ''' <summary>
    ''' Predefined root key handles. These hex literals are negative as Integer, which matches the
    ''' signed 32-bit handle values the registry API expects.
    ''' </summary>
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Public Const HKEY_USERS As Integer = &H80000003

    ''' <summary>
    ''' Access-right bits for opening registry keys. Query, set, create, enumerate, notify and link
    ''' are separate bits, so they can be combined with Or.
    ''' </summary>
    Public Const READ_CONTROL As Integer = &H20000
    Public Const STANDARD_RIGHTS_READ As Integer = &H20000
    Public Const STANDARD_RIGHTS_WRITE As Integer = &H20000
    Public Const KEY_QUERY_VALUE As Short = 1
    Public Const KEY_SET_VALUE As Short = &H2S
    Public Const KEY_CREATE_SUB_KEY As Short = 4
    Public Const KEY_ENUMERATE_SUB_KEYS As Short = 8
    Public Const KEY_NOTIFY As Short = 16
    Public Const KEY_CREATE_LINK As Short = 32
    Public Const SYNCHRONIZE As Integer = &H100000
    Public Const KEY_READ As Boolean = True
    Public Const KEY_WRITE As Boolean = True
    Public Const REG_NONE As Short = 0
    ''' <summary>
    ''' Registry value type codes, as reported or expected by the registry API.
    ''' </summary>
    Public Const REG_SZ As Short = 1
    Public Const REG_EXPAND_SZ As Short = 2
    Public Const REG_BINARY As Short = 3
    Public Const REG_DWORD As Short = 4
    Public Const REG_DWORD_LITTLE_ENDIAN As Short = 4
    Public Const REG_DWORD_BIG_ENDIAN As Short = 5
    Public Const REG_LINK As Short = 6
    Public Const REG_MULTI_SZ As Short = 7
    Public Const REG_RESOURCE_LIST As Short = 8

    ' -- For starting a program...
    Public Const SW_SHOW As Short = 5

    ' -- Structure for SHFileOperation
    Public Structure SHFILEOPSTRUCT
        Dim hwnd As Integer
        Dim wFunc As Integer
        ''' <summary>
        ''' The shell reads pFrom and pTo as lists that end with two null characters, so a single
        ''' path needs an extra Chr(0) appended before the call.
        ''' </summary>
        Dim pFrom As String
        Dim pTo As String
        Dim fFlags As Short
        Dim fAnyOperationsAborted As Integer
        Dim hNameMappings As Integer
        Dim lpszProgressTitle As String
    End Structure

    ' -- Structure used for directory selection
    Public Structure BROWSEINFO
        Dim hOwner As Integer
        Dim pidlRoot As Integer
        ''' <summary>
        ''' SHBrowseForFolder writes the chosen folder's display name into this string, so it must
        ''' already hold at least MAX_PATH characters.
        ''' </summary>
        Dim pszDisplayName As String
        Dim lpszTitle As String
        Dim ulFlags As Integer
        Dim lpfn As Integer
        Dim lParam As Integer
        Dim iImage As Integer
    End Structure

    ' -- Win32 FileTime Structure
    Public Structure FILETIME
        ''' <summary>
        ''' A FILETIME counts 100-nanosecond intervals since 1601 UTC, split into low and high
        ''' 32-bit halves. ConvertSystemTime rebuilds one from the two Integers it is given.
        ''' </summary>
        Dim dwLowDateTime As Integer
        Dim dwHighDateTime As Integer
    End Structure

    ''' <summary>
    ''' These are module-wide scratch buffers. FileCreatedDate fills the three file times, and both
    ''' date routines write their converted time into lpSystemTime, so every call overwrites the
    ''' previous result.
    ''' </summary>
    Public lpCreationTime As FILETIME
    Public lpLastAccesTime As FILETIME
    Public lpLastWriteTime As FILETIME
    Public lpFileTime As FILETIME
    Public lpSystemTime As SYSTEMTIME

    ' -- Win32 SystemTime Structure
    Public Structure SYSTEMTIME
        ''' <summary>
        ''' Broken-down calendar time, produced by FileTimeToSystemTime and read by GetDateFormat
        ''' and GetTimeFormat.
        ''' </summary>
        Dim wYear As Short
        Dim wMonth As Short
        Dim wDayOfWeek As Short
        Dim wDay As Short
        Dim wHour As Short
        Dim wMinute As Short
        Dim wSecond As Short
        Dim wMilliseconds As Short
    End Structure

    ' -- Pen Coordinate
    Public Structure POINTAPI
        Dim X As Integer
        Dim Y As Integer
    End Structure
    Public lpt As POINTAPI
    Public PlotData() As POINTAPI
    Public TimeData() As POINTAPI
    Public DistData() As POINTAPI

    ' -- API return value
    Public lngReturn As Integer

    ' -- Directory Definitions
    Public MapDirectory As String
    ''' <summary>
    ''' ReadDirectoryData fills these paths from the registry, with fixed defaults, and
    ''' SaveDirectoryData writes them back under the same value names.
    ''' </summary>
    Public DataDirectory As String
    Public SetupDirectory As String
    Public TrackDirectory As String
    Public ReportDirectory As String
    Public LibsDirectory As String
    Public MathDirectory As String
    Public HexDirectory As String
    Public HelpFileName As String
    Public BoolDirty As Boolean


    ' -- Security Definitions
    Public Enum Security As Integer
        ''' <summary>
        ''' These values equal the LoginName indices that LoadLoginNames fills: 0 Anyone, 1
        ''' technician, 2 Supervisor.
        ''' </summary>
        anyone = 0
        efitechnician = 1
        supervisor = 2
    End Enum

    ' -- Main Form Structures
    Public CurrentFile As String
    Public CurrentCar As Integer = 1
    ''' <summary>
    ''' Sized with MAXDRIVES, so each array has 33 slots, indexed 0 to 32.
    ''' </summary>
    Public LastDataDirectory(MAXDRIVES) As String
    Public LastPathDirectory(MAXDRIVES) As String

    ' -- Color Palettes
    Public ColorPalette(MAXPALETTESIZE) As Integer

    ' -- Used for general alerts
    Public ReturnValue As Boolean
    Public ChannelChanged As Boolean
    Public ControlChanged As Boolean
    Public ConstantChanged As Boolean
    Public LapChanged As Boolean

    ' -- Restore variables for importing setups
    Public ReturnArray() As Short
    Public ReturnString As String
    Public ReturnIndex As Short

    Structure AlertRecord
        Dim Caption As String
        Dim Label As String
        Dim DontAsk As Boolean
        Dim Return_Renamed As Boolean
    End Structure

    Public Alert As AlertRecord

    ' -- Variables for Various functions
    Public CurrentButton As Short
    Public NumericFlag As Short
    Public NumericValue As Single
    Public NumericValue2 As Single
    Public NumericText As String
    Public ReturnPath As String
    Public MessageText As String

    ' -- Variables for Drop Down Menu
    Public TagIDArray() As String
    Public SelectedChannel As Short
    Public SelectedIndex As Short
    Public SelectedConstant As Short
    Public SelectedBit As Short

    ' -- User Information
    Public LoginName(3) As String
    Public SecurityLevel As Short
    ''' <summary>
    ''' Holds MAXRECENTFILES + 1 slots, indexed 0 to 10. GetRecentFiles fills it by position from
    ''' the RecentFiles registry section.
    ''' </summary>
    Public RecentFiles(MAXRECENTFILES) As String

    ' -- HTML Help and GDI functions
    Public Declare Function HtmlHelp Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hwndCaller As Integer, ByVal lpHelpFile As String, ByVal wCommand As Integer, ByVal dwData As Integer) As Integer
    Public Declare Function GetDC Lib "user32" (ByVal hwnd As Integer) As Integer
    Public Declare Function SelectObject Lib "gdi32" (ByVal hdc As Integer, ByVal hObject As Integer) As Integer
    Public Declare Function DeleteObject Lib "gdi32" (ByVal hObject As Integer) As Integer

    ' -- Used to drag the main window
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    ''' <summary>
    ''' The caller releases mouse capture first so that the following WM_NCLBUTTONDOWN starts a
    ''' normal caption drag.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32" () As Integer

    ' -- Used to set window on top
    Public Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    ' -- Used to set parent
    Public Declare Function SetParent Lib "user32" (ByVal hWndChild As Integer, ByVal hWndNewParent As Integer) As Integer

    ' -- Used to remove mdi form borders
    Public Declare Function GetWindowLong Lib "user32" Alias "GetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
    ''' <summary>
    ''' SetWindowLong replaces the whole style value, so the current value is read with
    ''' GetWindowLong, bits are cleared, and the result is written back.
    ''' </summary>
    Public Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer

    ' -- Used to SetCursor
    Public Declare Function SetCursorPos Lib "user32" (ByVal X As Integer, ByVal Y As Integer) As Integer

    ' -- File operations
    Public Declare Function lopen Lib "kernel32" Alias "_lopen" (ByVal lpPathName As String, ByVal iReadWrite As Integer) As Integer
    ''' <summary>
    ''' lopen returns -1 when the file cannot be opened, which FileCreatedDate checks. Each handle
    ''' it returns must be released with lclose.
    ''' </summary>
    Public Declare Function lclose Lib "kernel32" Alias "_lclose" (ByVal hFile As Integer) As Integer
    ''' <summary>
    ''' On success the three FILETIME arguments are overwritten in place, because they are passed
    ''' ByRef.
    ''' </summary>
    Public Declare Function GetFileTime Lib "kernel32" (ByVal hFile As Integer, ByRef lpCreationTime As FILETIME, ByRef lpLastAccessTime As FILETIME, ByRef lpLastWriteTime As FILETIME) As Integer
    Public Declare Function GetFileSize Lib "kernel32" (ByVal hFile As Integer, ByRef lpFileSizeHigh As Integer) As Integer
    Public Declare Function FileTimeToSystemTime Lib "kernel32" (ByRef lpFileTime As FILETIME, ByRef lpSystemTime As SYSTEMTIME) As Integer
    ''' <summary>
    ''' Converts a UTC file time to local time. FileCreatedDate calls this before formatting, while
    ''' ConvertSystemTime does not.
    ''' </summary>
    Public Declare Function FileTimeToLocalFileTime Lib "kernel32" (ByRef lpFileTime As FILETIME, ByRef lpLocalFileTime As FILETIME) As Integer
    Public Declare Sub GetSystemTime Lib "kernel32" (ByRef lpSystemTime As SYSTEMTIME)
    Public Declare Sub GetLocalTime Lib "kernel32" (ByRef lpSystemTime As SYSTEMTIME)
    Public Declare Function SystemTimeToFileTime Lib "kernel32" (ByRef lpSystemTime As SYSTEMTIME, ByRef lpFileTime As FILETIME) As Integer
    ''' <summary>
    ''' ANSI entry points. The output string must already hold at least the count passed in, since
    ''' the API writes into it. The date format goes in as a plain string pointer, so Nothing passes as
    ''' null.
    ''' </summary>
    Public Declare Function GetDateFormat Lib "kernel32" Alias "GetDateFormatA" (ByVal Locale As Integer, ByVal dwFlags As Integer, ByRef lpDate As SYSTEMTIME, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpFormat As String, ByVal lpDateStr As String, ByVal cchDate As Integer) As Integer
    ''' <summary>
    ''' The ANSI entry point. The output string must already hold cchTime characters, and the
    ''' returned count includes the terminating null.
    ''' </summary>
    Public Declare Function GetTimeFormat Lib "kernel32" Alias "GetTimeFormatA" (ByVal Locale As Integer, ByVal dwFlags As Integer, ByRef lpTime As SYSTEMTIME, ByVal lpFormat As String, ByVal lpTimeStr As String, ByVal cchTime As Integer) As Integer
    Public Declare Function GetSystemDefaultLangID Lib "kernel32" () As Short
    ''' <summary>
    ''' Free bytes on the drive equal sectors per cluster × bytes per sector × free clusters, as
    ''' returned through the ByRef arguments.
    ''' </summary>
    Public Declare Function GetDiskFreeSpace Lib "kernel32" Alias "GetDiskFreeSpaceA" (ByVal lpRootPathName As String, ByRef lpSectorsPerCluster As Integer, ByRef lpBytesPerSector As Integer, ByRef lpNumberOfFreeClusters As Integer, ByRef lpTotalNumberOfClusters As Integer) As Integer
    Public Declare Function SHGetPathFromIDList Lib "shell32.dll" Alias "SHGetPathFromIDListA" (ByVal pidl As Integer, ByVal pszPath As String) As Integer
    ''' <summary>
    ''' Returns an item-ID pointer, or 0 if the user cancels. SHGetPathFromIDList turns it into a
    ''' path, and the pointer is then released with CoTaskMemFree.
    ''' </summary>
    Public Declare Function SHBrowseForFolder Lib "shell32.dll" Alias "SHBrowseForFolderA" (ByRef lpBrowseInfo As BROWSEINFO) As Integer
    Public Declare Function SHGetSpecialFolderLocation Lib "shell32.dll" (ByVal hwndOwner As Integer, ByVal nFolder As Integer, ByRef pidl As Integer) As Integer
    Public Declare Sub CoTaskMemFree Lib "ole32.dll" (ByVal pv_Renamed As Integer)
    Public Declare Function RegCloseKey Lib "advapi32.dll" (ByVal hKey As Integer) As Integer
    Public Declare Function RegSaveKey Lib "advapi32.dll" Alias "RegSaveKeyA" (ByVal hKey As Integer, ByVal lpFile As String, ByVal lpSecurityAttributes As Integer) As Integer
    Public Declare Function RegDeleteKey Lib "advapi32.dll" Alias "RegDeleteKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String) As Integer
    Public Declare Function RegRestoreKey Lib "advapi32.dll" Alias "RegRestoreKeyA" (ByVal hKey As Integer, ByVal lpFile As String, ByVal dwFlags As Integer) As Integer
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    ''' <summary>
    ''' Maps a channel number to its connector pin label. Channels 4–6 map one-to-one, e.g. 4 →
    ''' "C2.2". Channels 7–17 and 51–62 step by two pins, e.g. 7 → "C2.5", 17 → "C2.25", 51 →
    ''' "C3.5", 62 → "C3.27". Each block of eight from 18 to 49 shares one pin. Any number outside
    ''' 0–63 gives "".
    ''' </summary>
    Function DisplayPinOut(ByVal ch As Short) As String
        Select Case ch
            Case 0
                Return "Battery"
            Case 1
                Return "Lateral G"
            Case 2
                Return "Box Temp"
            Case 3
                Return "Vertical G"
            Case 4, 5, 6
                Return "C2." & CStr(ch - 2)
            Case 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17
                Return "C2." & CStr((ch - 7) * 2 + 5)
            Case 18, 19, 20, 21, 22, 23, 24, 25
                Return "C2.32"
            Case 26, 27, 28, 29, 30, 31, 32, 33
                Return "C2.33"
            Case 34, 35, 36, 37, 38, 39, 40, 41
                Return "C2.34"
            Case 42, 43, 44, 45, 46, 47, 48, 49
                Return "C2.35"
            Case 50
                Return "C2.27"
            Case 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 61, 62
                Return "C3." & CStr((ch - 51) * 2 + 5)
            Case 63
                Return "Long. G"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Stores the help path in HelpFileName only when the file exists, and otherwise warns the
    ''' user. The log line is added in both cases, and setting TopIndex scrolls the message list to
    ''' the newest entry.
    ''' </summary>
    Public Sub LoadHelpFile(ByVal t As String)

        ' -- Checks to see if help file exists
        Dim FileName As String = "C:\Power to Win 9.0\PTW9.chm"
        If FileExists(FileName) = True Then
            HelpFileName = FileName
        Else
            MsgBox("Warning : No HTML Help file found", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Load Help")
        End If
        Dim strText As String = ">Loading help file: " & FileName
        frmMDIForm.lstMessages.Items.Add(strText)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

    End Sub

    ''' <summary>
    ''' Hands a mailto URI to Process.Start, which opens it in the user's default mail handler.
    ''' </summary>
    Public Sub SendMail()

        ' --  Open support email
        Dim email As String = "mailto:support@vendor.example?Subject=Support"
        Process.Start(email)

    End Sub

    ''' <summary>
    ''' Accepts the partial entries "", "-", "." and "-." as well as complete numbers. A text box
    ''' validated keystroke by keystroke can then pass through these states while the user types a
    ''' value such as -.5.
    ''' </summary>
    Public Function ValidateNumeric(ByRef strText As String) As Boolean

        ValidateNumeric = ((strText = "") Or (strText = "-") Or (strText = "-.") Or (strText = ".") Or IsNumeric(strText))

    End Function

    ''' <summary>
    ''' Builds the low eight bits of the rounded value, most significant first, with a trailing "B".
    ''' For example, 5 gives "00000101B" and 300 gives "00101100B". Bits above 7 are ignored, and a
    ''' conversion error returns "".
    ''' </summary>
    Public Function ReturnBinary(ByVal sData As Single) As String

        Dim i As Short
        Dim strData As String = ""

        On Error GoTo PROC_ERR

        For i = 7 To 0 Step -1

            If (CLng(sData) And (CDbl(2) ^ i)) > 0 Then
                strData = strData & "1"
            Else
                strData = strData & "0"
            End If

        Next i

        Return strData & "B"

PROC_ERR:

        Return ""

    End Function

    ''' <summary>
    ''' Clamps to the byte range 0–255, e.g. -4 → 0 and 300 → 255.
    ''' </summary>
    Public Function SaturateByte(ByVal BV As Short) As Short

        If (BV < 0) Then BV = 0
        If (BV > 255) Then BV = 255
        Return (BV)

    End Function

    ''' <summary>
    ''' Clamps to the unsigned 16-bit range 0–65535.
    ''' </summary>
    Public Function SaturateWord(ByVal BV As Integer) As Integer

        If (BV < 0) Then BV = 0
        If (BV > 65535) Then BV = 65535
        Return (BV)

    End Function

    ''' <summary>
    ''' Chooses where a download's date comes from by its version string, compared number against
    ''' number because Option Strict is Off. Versions below 6.1.9, judged by the first character,
    ''' the part from position 3 and the part from position 5, use the file's creation date; "6.1.9"
    ''' and anything with a leading digit above 6 use the time stamp passed as ht and LT. For
    ''' example, "6.1.8" has "8" at position 5, which is below 9, so the file date is used.
    ''' </summary>
    Function DownloadDate(ByVal FileName As String, ByVal Version As String, ByVal ht As Integer, ByVal LT As Integer, ByVal fg As Boolean) As String

        If Left(Version, 1) < 6.0# Then
            Return FileCreatedDate(FileName, fg)
        ElseIf Left(Version, 1) > 6.0# Then
            Return ConvertSystemTime(ht, LT, fg)
        ElseIf Mid(Version, 3) < 1.0# Then
            Return FileCreatedDate(FileName, fg)
        ElseIf Mid(Version, 5) < 9.0# Then
            Return FileCreatedDate(FileName, fg)
        Else
            Return ConvertSystemTime(ht, LT, fg)
        End If

    End Function


    ''' <summary>
    ''' Maps an operator token to its name. "&amp;", "|" and "#" stand for Boolean AND, OR and XOR,
    ''' and "%" for modulo. Any other token gives "".
    ''' </summary>
    Function FnDescription(ByVal Fn As String) As String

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
    ''' Rebuilds a FILETIME from its high and low halves and formats it without conversion to local
    ''' time, so the result shows UTC. Both buffers hold 255 characters and 254 is passed as their
    ''' size. The counts returned include the terminating null, hence the -1 when the text is cut.
    ''' If time formatting fails, the result is "".
    ''' </summary>
    Function ConvertSystemTime(ByVal hTime As Integer, ByVal lTime As Integer, ByVal lngDate As Boolean) As String

        Dim sysTime As FILETIME
        Dim strDate As String = New String(Chr(0), 255)
        Dim strTime As String = New String(Chr(0), 255)
        Dim lCount As Integer, lCount2 As Integer

        ' -- Convert to system time
        sysTime.dwHighDateTime = hTime
        sysTime.dwLowDateTime = lTime

        lngReturn = FileTimeToSystemTime(sysTime, lpSystemTime)

        ' -- Convert Date
        If lngDate = True Then
            lCount = GetDateFormat( _
            LOCALE_USER_DEFAULT, _
            DATE_LONGDATE, _
            lpSystemTime, _
            vbNullString, _
            strDate, _
            254 _
            )
        Else
            lCount = GetDateFormat( _
            LOCALE_USER_DEFAULT, _
            DATE_SHORTDATE, _
            lpSystemTime, _
            vbNullString, _
            strDate, _
            254 _
            )
        End If

        ' -- Convert Time
        lCount2 = GetTimeFormat( _
        LOCALE_USER_DEFAULT, _
        0, _
        lpSystemTime, _
        "hh:mm:ss tt", _
        strTime, _
        254 _
        )

        If lCount2 > 0 Then
            ' Date and time are joined with two spaces, e.g. a short date followed by "  02:15:07
            ' PM".
            Return (Left(strDate, lCount - 1) & "  " & Left(strTime, lCount2 - 1))
        Else
            Return ""
        End If

    End Function


    ''' <summary>
    ''' Right-trims the name, then replaces each remaining space with an underscore, leading spaces
    ''' included. For example, "Oil Temp  " becomes "Oil_Temp". Each replacement keeps the length,
    ''' so the search resumes one character past the last match. On any error the untrimmed input is
    ''' returned.
    ''' </summary>
    Public Function InsertUnderScore(ByVal cName As String) As String

        Dim tmpName As String
        Dim pos As Short

        On Error GoTo PROC_ERR

        tmpName = RTrim(cName)

        pos = 1

lModify:

        pos = InStr(pos, tmpName, " ", CompareMethod.Binary)

        If pos > 0 Then
            tmpName = Left(tmpName, pos - 1) & "_" & Right(tmpName, Len(tmpName) - pos)
            pos = pos + 1
            GoTo lModify
        End If

        Return tmpName

PROC_ERR:
        Return cName

    End Function

    ''' <summary>
    ''' Rejects names that contain a comma, colon, semicolon or apostrophe, and shows a modal
    ''' warning whenever one is found. The caller only needs the Boolean result.
    ''' </summary>
    Public Function IllegalCharacter(ByVal txt As String) As Boolean

        IllegalCharacter = False

        If InStr(txt, ",", CompareMethod.Binary) > 0 Then
            IllegalCharacter = True
        ElseIf InStr(txt, ":", CompareMethod.Binary) > 0 Then
            IllegalCharacter = True
        ElseIf InStr(txt, ";", CompareMethod.Binary) > 0 Then
            IllegalCharacter = True
        ElseIf InStr(txt, "'", CompareMethod.Binary) > 0 Then
            IllegalCharacter = True
        End If

        If IllegalCharacter = True Then
            MsgBox("Illegal character in channel name", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Check String")
        End If

    End Function

    ''' <summary>
    ''' Assigns each arithmetic operator its own rank, from 0 for "^" up to 4 for "-". The ranks are
    ''' distinct, so "*" and "/" do not tie, nor do "+" and "-". Any other token gives -1.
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
    ''' Checks that Name, found at MyPos in TextIn, stands as a whole identifier. The characters
    ''' just before and just after it must not be letters or underscores, while digits and operators
    ''' are allowed. For "XRPM" with Name "RPM" at 2, the preceding "X" gives False. For "RPM2+X" at
    ''' 1, the start counts as a space and "2" is allowed, so the result is True. Past the end of
    ''' the text, Mid returns "", which also passes.
    ''' </summary>
    Public Function ValidNextChr(ByVal TextIn As String, ByVal MyPos As Short, ByVal Name As String) As Boolean

        Dim chr1 As String
        Dim chr2 As String

        On Error GoTo PROC_ERR

        ValidNextChr = False

        ' -- Get first character
        If MyPos > 1 Then
            chr1 = UCase(Mid(TextIn, MyPos - 1, 1))
        Else
            chr1 = " "
        End If

        ' -- Check to see if valid first chr
        If ((chr1 >= "A" And chr1 <= "Z") Or (chr1 = "_")) Then
            Exit Function
        End If

        chr2 = UCase(Mid(TextIn, MyPos + Len(Name), 1))

        If ((chr2 >= "A" And chr2 <= "Z") Or (chr2 = "_")) Then
            Exit Function
        End If

        ValidNextChr = True
        Exit Function

PROC_ERR:

        ValidNextChr = False


    End Function

    ''' <summary>
    ''' Maps a channel type code 0–13 to its label. Any other code gives "".
    ''' </summary>
    Function DisplayChannelType(ByVal cType_Renamed As Short) As String
        Select Case cType_Renamed
            Case 0
                Return "Standard"
            Case 1
                Return "Lateral G"
            Case 2
                Return "Distance"
            Case 3
                Return "Fuel Used"
            Case 4
                Return "Gyro"
            Case 5
                Return "System Speed"
            Case 6
                Return "Lap Count"
            Case 7
                Return "Lap Time"
            Case 8
                Return "Split Time"
            Case 9
                Return "Box Serial #"
            Case 10
                Return "RPM"
            Case 11
                Return "MPG"
            Case 12
                Return "Lap Distance"
            Case 13
                Return "Throttle"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns the label of the lowest set bit among 1, 2, 4, 8, 16 and 32, so 6 gives "Less Than".
    ''' A value with none of these bits set returns "".
    ''' </summary>
    Function DisplayEventType(ByVal cType_Renamed As Short) As String

        If (0 And cType_Renamed) > 0 Then
            Return "None"
        ElseIf (1L And cType_Renamed) > 0 Then
            Return "Greater Than"
        ElseIf (2L And cType_Renamed) > 0 Then
            Return "Less Than"
        ElseIf (4L And cType_Renamed) > 0 Then
            Return "Equal To"
        ElseIf (8L And cType_Renamed) > 0 Then
            Return "Not Equal"
        ElseIf (16L And cType_Renamed) > 0 Then
            Return "True"
        ElseIf (32L And cType_Renamed) > 0 Then
            Return "False"
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Maps a filter window code 0–3 to its name. Any other code gives "".
    ''' </summary>
    Function DisplayFilterWindow(ByVal cType_Renamed As Short) As String
        Select Case cType_Renamed
            Case 0
                Return "Hamming"
            Case 1
                Return "Blackman"
            Case 2
                Return "Raised Cosine"
            Case 3
                Return "Rectangular"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Fills indices 0–2, which match the Security values. Index 3 of LoginName is left unset.
    ''' </summary>
    Public Sub LoadLoginNames()

        LoginName(0) = "Anyone"
        LoginName(1) = "ELVENO Technician"
        LoginName(2) = "Supervisor"

        Dim strText As String = ">Loading user login information"
        frmMDIForm.lstMessages.Items.Add(strText)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

    End Sub

    ''' <summary>
    ''' Clamps a palette index into 0..MAXPALETTESIZE so that it can safely index ColorPalette, e.g.
    ''' 25 → 19.
    ''' </summary>
    Public Function ValidateColor(ByVal colr As Integer) As Short

        If (colr < 0) Then colr = 0
        If (colr > MAXPALETTESIZE) Then colr = MAXPALETTESIZE
        Return colr

    End Function

    ''' <summary>
    ''' A zero or negative value and anything above 100 both become 100, so 100 serves as both the
    ''' default and the ceiling.
    ''' </summary>
    Public Function ValidateScreenMax(ByVal sMax As Short) As Short

        If (sMax <= 0) Then
            sMax = 100
        ElseIf (sMax > 100) Then
            sMax = 100
        End If

        Return sMax

    End Function

    ''' <summary>
    ''' Reads 20 ARGB colors from the Palette section under the analysis key. The default given for
    ''' each entry is the ARGB value of a named color, written as a string. If a stored value cannot
    ''' convert to Integer, the handler stops loading, and the entries read before it keep their new
    ''' values.
    ''' </summary>
    Public Sub LoadColorPalette()

        On Error GoTo PROC_ERR

        ' -- Load up color palette
        ColorPalette(0) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color00", CStr(System.Drawing.Color.Black.ToArgb)))
        ColorPalette(1) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color01", CStr(System.Drawing.Color.Red.ToArgb)))
        ColorPalette(2) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color02", CStr(System.Drawing.Color.Orange.ToArgb)))
        ColorPalette(3) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color03", CStr(System.Drawing.Color.Gray.ToArgb)))
        ColorPalette(4) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color04", CStr(System.Drawing.Color.Green.ToArgb)))
        ColorPalette(5) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color05", CStr(System.Drawing.Color.Blue.ToArgb)))
        ColorPalette(6) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color06", CStr(System.Drawing.Color.Magenta.ToArgb)))
        ColorPalette(7) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color07", CStr(System.Drawing.Color.Violet.ToArgb)))
        ColorPalette(8) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color08", CStr(System.Drawing.Color.Indigo.ToArgb)))
        ColorPalette(9) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color09", CStr(System.Drawing.Color.LightBlue.ToArgb)))
        ColorPalette(10) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color10", CStr(System.Drawing.Color.Black.ToArgb)))
        ColorPalette(11) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color11", CStr(System.Drawing.Color.DarkRed.ToArgb)))
        ColorPalette(12) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color12", CStr(System.Drawing.Color.DarkOrange.ToArgb)))
        ColorPalette(13) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color13", CStr(System.Drawing.Color.DarkGray.ToArgb)))
        ColorPalette(14) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color14", CStr(System.Drawing.Color.DarkGreen.ToArgb)))
        ColorPalette(15) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color15", CStr(System.Drawing.Color.DarkBlue.ToArgb)))
        ColorPalette(16) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color16", CStr(System.Drawing.Color.DarkMagenta.ToArgb)))
        ColorPalette(17) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color17", CStr(System.Drawing.Color.DarkViolet.ToArgb)))
        ColorPalette(18) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color18", CStr(System.Drawing.Color.Indigo.ToArgb)))
        ColorPalette(19) = CInt(GetSetting(AppAnalysis, "UserOptions\Palette", "Color19", CStr(System.Drawing.Color.LightBlue.ToArgb)))

        Exit Sub

PROC_ERR:

    End Sub

    Sub OpenWith()

        Dim lngRetVal As Integer

        lngRetVal = Shell("rundll32.exe shell32.dll,OpenAs_RunDLL [path]filename.ext", AppWinStyle.MinimizedFocus)

    End Sub

    ''' <summary>
    ''' Maps a filter type code 0–5 to its label. Any other code gives "".
    ''' </summary>
    Public Function DisplayFilter(ByVal FT As Short) As String

        Select Case FT
            Case 0
                Return "None"
            Case 1
                Return "Smooth"
            Case 2
                Return "Low-pass"
            Case 3
                Return "High-pass"
            Case 4
                Return "Band-pass"
            Case 5
                Return "Band-rej."
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Reinterprets a negative signed 16-bit value as unsigned by adding 65536, e.g. -1 → 65535 and
    ''' -32768 → 32768. Non-negative values pass through unchanged.
    ''' </summary>
    Public Function CVInt(ByVal ValueIn As Integer) As Integer

        Dim VTmp As Integer

        On Error GoTo PROC_ERR

        VTmp = ValueIn

        If (VTmp < 0) Then
            VTmp = 65536 + VTmp
        End If

        Return VTmp

PROC_ERR:

        Return (0)

    End Function

    ''' <summary>
    ''' Goes the other way from CVInt. Values above 65535 are first clamped to 65535, and then
    ''' anything above 32767 wraps to negative, e.g. 40000 → -25536 and 65535 → -1. A value that
    ''' still does not fit in a Short makes CShort fail, and the handler returns 0.
    ''' </summary>
    Public Function CVLong(ByVal ValueIn As Integer) As Short

        Dim VTmp As Integer

        On Error GoTo PROC_ERR

        VTmp = ValueIn

        If (VTmp > 65535) Then
            VTmp = 65535
        End If

        If (VTmp > 32767) Then
            VTmp = VTmp - 65536
        End If

        Return CShort(VTmp)

PROC_ERR:

        Return (0)

    End Function

    ''' <summary>
    ''' Scans backward for the last backslash and returns what follows it, e.g. "C:\Data\run1.dat" →
    ''' "run1.dat". The result is set to FullName before the scan. For a name with no backslash, the
    ''' loop reaches position 0, where Mid raises an error, and the handler then returns the whole
    ''' name.
    ''' </summary>
    Public Function ExtractName(ByRef FullName As String) As String

        Dim FileLen As Short
        Dim loc As Short

        On Error GoTo PROC_ERR

        FileLen = CShort(Len(FullName))

        ExtractName = FullName

        If (FullName <> "") Then

            loc = FileLen

            Do While (loc >= 0)
                If (Mid(FullName, loc, 1) = "\") Then
                    Return Right(FullName, FileLen - loc)
                End If
                loc = CShort(loc - 1)
            Loop

        End If

        Exit Function

PROC_ERR:

        Return ExtractName

    End Function


    ''' <summary>
    ''' Returns the text before the last backslash, e.g. "C:\Data\run1.dat" → "C:\Data". The result
    ''' is preset to "", so a name without a backslash ends in the handler and returns "".
    ''' </summary>
    Public Function ExtractDirectory(ByRef FullName As String) As String

        Dim FileLen As Short
        Dim loc As Short

        On Error GoTo PROC_ERR

        FileLen = CShort(Len(FullName))

        ExtractDirectory = ""

        If (FullName <> "") Then

            loc = FileLen

            Do While (loc >= 0)

                If (Mid(FullName, loc, 1) = "\") Then Return Left(FullName, CShort(loc - 1))

                loc = CShort(loc - 1)

            Loop

        End If

        Exit Function

PROC_ERR:

        Return ExtractDirectory

    End Function

    ''' <summary>
    ''' Opens the file read-only and takes its creation time. It converts that time to local time
    ''' and formats it with the user's locale: long date when lngDate is True, short date otherwise,
    ''' followed by the time. A file that cannot be opened, or any error on the way, gives " --- ".
    ''' </summary>
    Public Function FileCreatedDate(ByVal FileName As String, ByRef lngDate As Boolean) As String

        Dim fileHandle As Integer
        Dim sysTime As FILETIME
        Dim lCount As Integer, lCount2 As Integer
        Dim strDate As String = New String(Chr(0), 255)
        Dim strTime As String = New String(Chr(0), 255)

        On Error GoTo PROC_ERR

        ' -- Open the file
        fileHandle = lopen(FileName, READAPI)
        If fileHandle = -1 Then Return (" --- ")

        ' -- Get time and date of creation
        lngReturn = GetFileTime(fileHandle, lpCreationTime, lpLastAccesTime, lpLastWriteTime)

        '  -- Convert to system time
        lngReturn = FileTimeToLocalFileTime(lpCreationTime, sysTime)
        lngReturn = FileTimeToSystemTime(sysTime, lpSystemTime)

        ' -- Convert Date
        If lngDate = True Then
            lCount = GetDateFormat( _
            LOCALE_USER_DEFAULT, _
            DATE_LONGDATE, _
            lpSystemTime, _
            vbNullString, _
            strDate, _
            254 _
            )
        Else
            lCount = GetDateFormat( _
            LOCALE_USER_DEFAULT, _
            DATE_SHORTDATE, _
            lpSystemTime, _
            vbNullString, _
            strDate, _
            254 _
            )
        End If

        ' -- Convert Time
        lCount2 = GetTimeFormat( _
        LOCALE_USER_DEFAULT, _
        0, _
        lpSystemTime, _
        "hh:mm:ss tt", _
        strTime, _
        254 _
        )


        lngReturn = lclose(fileHandle)

        Return (Left(strDate, lCount - 1) & "  " & Left(strTime, lCount2 - 1))

PROC_ERR:

        Return (" --- ")

    End Function

    ''' <summary>
    ''' GetSetting reads under ELVENO_REGKEY in HKEY_CURRENT_USER, section Paths. The last argument
    ''' of each call is the default used when the value is absent.
    ''' </summary>
    Public Sub ReadDirectoryData()

        ' -- Read in directory list from registry
        DataDirectory = GetSetting(AppPath, "Paths", "DataDirectory", "C:\Power to Win 9.0\Data")
        SetupDirectory = GetSetting(AppPath, "Paths", "SetupDirectory", "C:\Power to Win 9.0\Setup")
        TrackDirectory = GetSetting(AppPath, "Paths", "TrackDirectory", "C:\Power to Win 9.0\Track")
        ReportDirectory = GetSetting(AppPath, "Paths", "ReportDirectory", "C:\Power to Win 9.0\Reports")
        MapDirectory = GetSetting(AppPath, "Paths", "MapDirectory", "C:\Power to Win 9.0\Maps")
        LibsDirectory = GetSetting(AppPath, "Paths", "LibsDirectory", "C:\Power to Win 9.0\Libs")
        MathDirectory = GetSetting(AppPath, "Paths", "MathDirectory", "C:\Power to Win 9.0\Math")
        HexDirectory = GetSetting(AppPath, "Paths", "HexDirectory", "C:\Power to Win 9.0")

        ' -- Checks to see if directory exists
        Dim path As String
        path = "C:\Power to Win 9.0"
        If Not DirExists(path) Then
            MkDir(path)
        End If
        path = "C:\Power to Win 9.0\Data"
        If Not DirExists(path) Then
            MkDir(path)
        End If
        path = "C:\Power to Win 9.0\Setup"
        If Not DirExists(path) Then
            MkDir(path)
        End If
        path = "C:\Power to Win 9.0\Track"
        If Not DirExists(path) Then
            MkDir(path)
        End If
        path = "C:\Power to Win 9.0\Reports"
        If Not DirExists(path) Then
            MkDir(path)
        End If
        path = "C:\Power to Win 9.0\Sample"
        If Not DirExists(path) Then
            MkDir(path)
        End If
        path = "C:\Power to Win 9.0\Maps"
        If Not DirExists(path) Then
            MkDir(path)
        End If
        path = "C:\Power to Win 9.0\Libs"
        If Not DirExists(path) Then
            MkDir(path)
        End If
        path = "C:\Power to Win 9.0\Math"
        If Not DirExists(path) Then
            MkDir(path)
        End If

        Dim strText As String = ">Creating Power to Win directories"
        frmMDIForm.lstMessages.Items.Add(strText)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

    End Sub

    ''' <summary>
    ''' Left-pads the hex text with zeros up to the requested width, e.g. HexFormat(255, 4) →
    ''' "00FF". When more than five zeros would be needed, or the hex text is already longer than
    ''' digits, it is returned unpadded.
    ''' </summary>
    Public Function HexFormat(ByVal num As Integer, ByVal digits As Short) As String

        Select Case digits - Len(Hex(num))
            Case 0
                Return (Hex(num))
            Case 1
                Return ("0" & Hex(num))
            Case 2
                Return ("00" & Hex(num))
            Case 3
                Return ("000" & Hex(num))
            Case 4
                Return ("0000" & Hex(num))
            Case 5
                Return ("00000" & Hex(num))
            Case Else
                Return (Hex(num))
        End Select

    End Function

    ''' <summary>
    ''' Writes the same eight value names that ReadDirectoryData reads, so the two routines must
    ''' stay in step.
    ''' </summary>
    Public Sub SaveDirectoryData()

        ' -- Write directory data to regisrty
        SaveSetting(AppPath, "Paths", "DataDirectory", DataDirectory)
        SaveSetting(AppPath, "Paths", "SetupDirectory", SetupDirectory)
        SaveSetting(AppPath, "Paths", "TrackDirectory", TrackDirectory)
        SaveSetting(AppPath, "Paths", "ReportDirectory", ReportDirectory)
        SaveSetting(AppPath, "Paths", "MapDirectory", MapDirectory)
        SaveSetting(AppPath, "Paths", "LibsDirectory", LibsDirectory)
        SaveSetting(AppPath, "Paths", "MathDirectory", MathDirectory)
        SaveSetting(AppPath, "Paths", "HexDirectory", HexDirectory)

    End Sub

    ''' <summary>
    ''' GetAllSettings returns rows of name/value pairs, and only column 1, the value, is kept. Rows
    ''' are copied by position, in the order the registry lists them, and copying stops at index
    ''' MAXRECENTFILES to stay within RecentFiles. When the section does not exist, RecentFiles is
    ''' left unchanged.
    ''' </summary>
    Public Sub GetRecentFiles()

        Dim AllSettings As String(,)
        Dim lngCount As Integer

        '// Using VB's GetAllSettings function to get Name/Value pairs Array
        AllSettings = GetAllSettings(AppSetup, "RecentFiles")

        '// make sure the Name/Value was returned in our variable
        If IsNothing(AllSettings) Then
            Exit Sub
        End If

        ' -- Load up buffer
        For lngCount = LBound(AllSettings) To UBound(AllSettings)
            RecentFiles(lngCount) = AllSettings(lngCount, 1)
            If lngCount = MAXRECENTFILES Then Exit For
        Next

    End Sub

    ''' <summary>
    ''' A name longer than MaxChrs after right-trimming is cut to MaxChrs characters plus "..", e.g.
    ''' ("Throttle", 5) → "Throt..". A shorter name is returned right-trimmed.
    ''' </summary>
    Function TruncateName(ByVal txt As String, ByVal MaxChrs As Short) As String

        If Len(RTrim(txt)) > MaxChrs Then
            Return Left(txt, MaxChrs) & ".."
        Else
            Return RTrim(txt)
        End If

    End Function

    ''' <summary>
    ''' Clamps a channel number to 0–1023.
    ''' </summary>
    Public Function ValidateChannel(ByVal ch As Short) As Short

        If (ch < 0) Then
            ch = 0
        ElseIf (ch > 1023) Then
            ch = 1023
        End If

        Return ch

    End Function

    ''' <summary>
    ''' Shifts every stored entry up one key before writing the new name as RecentFile1. The loop
    ''' runs from 10 down to 1 so that each value is copied before its own key is overwritten. Entry
    ''' 10 moves into RecentFile11, and empty keys are skipped, so a gap in the list stays where it
    ''' was.
    ''' </summary>
    Public Sub WriteRecentFiles(ByVal FileName As String)

        Dim lngCount As Short
        Dim strKey As String
        Dim strVal As String

        ' -- Push down array
        For lngCount = 10 To 1 Step -1
            strKey = "RecentFile" & CStr(lngCount)
            strVal = GetSetting(AppSetup, "RecentFiles", strKey, "")
            If strVal <> "" Then
                strKey = "RecentFile" & CStr(lngCount + 1)
                SaveSetting(AppSetup, "RecentFiles", strKey, strVal)
            End If
        Next lngCount

        ' -- Write new file as first entry
        SaveSetting(AppSetup, "RecentFiles", "RecentFile1", FileName)

    End Sub

    ''' <summary>
    ''' Reloads the list and leaves it untouched when FileName already sits in slots 0–9, compared
    ''' case-sensitively, so a reopened file keeps its position. Otherwise it writes the new name
    ''' and reloads again so RecentFiles matches the registry. Any error ends the routine without a
    ''' message.
    ''' </summary>
    Public Sub UpdateRecentFiles(ByVal FileName As String)

        On Error GoTo PROC_ERR

        ' -- Load current values
        GetRecentFiles()

        ' -- Check to see if filename already exist
        For lngCount As Short = 0 To 9
            If (RecentFiles(lngCount) = FileName) Then Exit Sub
        Next lngCount

        ' -- Write value
        WriteRecentFiles(FileName)

        ' -- Update File List
        GetRecentFiles()

PROC_ERR:

    End Sub

    ''' <summary>
    ''' Dir returns the first name that matches the pattern, or "" for no match, so a pattern with
    ''' wildcards also counts as existing. Errors are reported as False.
    ''' </summary>
    Public Function FileExists(ByVal File As String) As Boolean

        Dim f As String

        On Error GoTo PROC_ERR

        f = Dir(File)

        FileExists = Not (f = "")
        Exit Function

PROC_ERR:

        FileExists = False

    End Function

    ''' <summary>
    ''' A non-empty result from Dir with the Directory attribute counts as existing.
    ''' </summary>
    Public Function DirExists(ByVal File As String) As Boolean

        Dim f As String

        f = Dir(File, FileAttribute.Directory)

        DirExists = Not (f = "")

    End Function

    ''' <summary>
    ''' Chooses the number of decimals from the magnitude, giving roughly four significant digits.
    ''' For example, 3.14159 → "3.142", 42.5 → "42.50", 123.45 → "123.5" and 1234.6 → "1235", while
    ''' values above 99999 use Str. A non-negative result gets a leading space so that it lines up
    ''' with negative values carrying a minus sign: 3.14159 gives " 3.142" and -3.14159 gives
    ''' "-3.142".
    ''' </summary>
    Public Function FormatDecimal(ByVal num As Single) As String

        Dim tmp As String

        tmp = ""

        On Error GoTo PROC_ERR

        If ((Math.Abs(num) >= 0.0!) And (Math.Abs(num) < 10.0!)) Then
            tmp = Format(num, "0.000")
        ElseIf ((Math.Abs(num) >= 10.0!) And (Math.Abs(num) < 100.0!)) Then
            tmp = Format(num, "00.00")
        ElseIf ((Math.Abs(num) >= 100.0!) And (Math.Abs(num) < 1000.0!)) Then
            tmp = Format(num, "000.0")
        ElseIf ((Math.Abs(num) >= 1000.0!) And (Math.Abs(num) <= 99999.0!)) Then
            tmp = Format(num, "#")
        ElseIf (Math.Abs(num) > 99999.0!) Then
            tmp = LTrim(Str(num))
        End If

        If (num >= 0.0!) Then tmp = " " & tmp
        Return (tmp)

PROC_ERR:

        Return (" - ")

    End Function

    ''' <summary>
    ''' Converts milliseconds to minutes and seconds. For example, 83456 gives minutes 1 and
    ''' remainder 23456, which formats as "1:23.456" padded with four spaces. Two spaces of padding
    ''' are added for each minute digit short of three, so times line up in a column. The sign is
    ''' dropped. A minute count of four or more digits makes Space fail, and the handler returns "
    ''' --- ".
    ''' </summary>
    Public Function FormatTime(ByVal t As Integer) As String

        Dim tmp As String
        Dim tmin As Integer
        Dim tmsec As Integer

        On Error GoTo PROC_ERR

        tmin = CInt(Int(Math.Abs(t / 60000)))
        tmsec = Math.Abs(t Mod 60000)

        tmp = LTrim(Str(tmin))

        If (tmsec <> 0) Then
            tmp = Space((3 - Len(tmp)) * 2) & tmp & ":" & Format(tmsec / 1000, "00.000")
        Else
            tmp = Space((3 - Len(tmp)) * 2) & tmp & ":00.000"
        End If

        Return (tmp)

PROC_ERR:

        Return (" --- ")

    End Function

    ''' <summary>
    ''' Treats a successful ping of a public host as a connection and tells the user either way. A
    ''' ping that throws, for example because no network is present, is reported as no connection
    ''' and returns False.
    ''' </summary>
    Public Function CheckForInternetConnection() As Boolean

        Try
            If My.Computer.Network.Ping("www.google.com") Then
                MsgBox("You are currently connected to the Internet", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Internet")
                Return True
            Else
                MsgBox("You are currently not connected to the Internet", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Internet")
            End If
        Catch ex As Exception
            MsgBox("You are currently not connected to the Internet", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Internet")
        End Try
        Return False

    End Function

End Module
