Imports System.Security.Principal
Imports System.IO
Imports System.Diagnostics

Module Installation

    ''' <summary>
    ''' Contact fields shared by the whole module. SaveRegisterData writes them one per line in
    ''' declaration order. UserName also names the registration file, and SendRegistration reloads
    ''' it from the registry before uploading.
    ''' </summary>
    Public UserName As String
    Public Company As String
    Public Address1 As String
    Public Address2 As String
    Public City As String
    Public State As String
    Public Zip As String
    Public Phone As String
    Public eMail As String
    Public Password As String

    ''' <summary>
    ''' Machine details written after the contact fields in the registration file.
    ''' </summary>
    Public HostName As String
    Public IPAddress As String
    Public OSPlatform As String
    Public OSFullName As String
    Public OSVersion As String

    ''' <summary>
    ''' Holds the EULA flag read by CheckEULA, so other code can see whether the license was
    ''' accepted.
    ''' </summary>
    Public License As Boolean

    ' Product activation
    Function CheckRegistration() As Boolean
        Dim Register As Boolean
        Dim RegisterOnServer As Boolean
        Dim strMessage As String

        ' GetSetting returns the stored text or the default False, and the assignment converts it
        ' to Boolean. A missing key therefore counts as not registered.
        Register = GetSetting("Power to Win 9.0", "Install", "Register", False)
        If Register = False Then
            ' In this branch nothing is uploaded. The upload happens on a later call, once
            ' Register reads True.
            frmRegister.ShowDialog()
        Else
            ' Check Register On Server
            RegisterOnServer = GetSetting("Power to Win 9.0", "Install", "RegisterOnServer", False)
            ' SendRegistration sets RegisterOnServer only after an upload returns without error,
            ' so the upload is retried on every call until one succeeds.
            If RegisterOnServer = False Then
                ' Send Data To Server
                SendRegistration()
            End If
        End If

        strMessage = ">Checking registration information"
        frmMDIForm.lstMessages.Items.Add(strMessage)
        ' Setting TopIndex to the last item index scrolls the list so the newest message is
        ' visible. Example: with 5 items, TopIndex becomes 4.
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
    End Function

    ''' <summary>
    ''' Returns True if the agreement was accepted earlier or the dialog returns OK. Acceptance is
    ''' saved only on OK, so a user who declines is asked again next time.
    ''' </summary>
    Function CheckEULA() As Boolean
        Dim strMessage As String

        ' License agreement
        License = GetSetting("Power to Win 9.0", "Install", "EULA", False)
        If License = False Then
            If frmLicense.ShowDialog() = DialogResult.OK Then
                CheckEULA = True
                SaveSetting("Power to Win 9.0", "Install", "EULA", True)
            Else
                CheckEULA = False
            End If
        Else
            CheckEULA = True
        End If

        strMessage = ">Checking license information"
        frmMDIForm.lstMessages.Items.Add(strMessage)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

    End Function

    ' Save registration data
    Public Sub SaveRegisterData()
        ' Any error jumps to the handler, which only shows a message.
        On Error GoTo ErrorHandler

        Dim File As Short
        Dim strName As String
        Dim strLine As String

        File = FreeFile()
        ' This is the same path that SendRegistration looks for and uploads, so both depend on the
        ' same UserName.
        strName = "C:\Power to Win 9.0\" + UserName + ".txt"
        If FileExists(strName) Then
            Kill(strName)
        End If
        FileOpen(File, strName, OpenMode.Output)

        strLine = "[Vendor Product Registration Data]"
        PrintLine(File, strLine)

        ' The file layout is fixed: header, timestamp, title, version, then one value per line in
        ' field order. Anything reading the file must keep this order.
        PrintLine(File, Now())
        PrintLine(File, My.Application.Info.Title())
        strLine = CStr(My.Application.Info.Version.Major) + "." + CStr(My.Application.Info.Version.Minor) + "." + CStr(My.Application.Info.Version.Revision)
        PrintLine(File, strLine)
        PrintLine(File, UserName)
        PrintLine(File, Company)
        PrintLine(File, Address1)
        PrintLine(File, Address2)
        PrintLine(File, City)
        PrintLine(File, State)
        PrintLine(File, Zip)
        PrintLine(File, Phone)
        PrintLine(File, eMail)
        PrintLine(File, Password)
        PrintLine(File, HostName)
        PrintLine(File, IPAddress)
        PrintLine(File, OSPlatform)
        PrintLine(File, OSFullName)
        PrintLine(File, OSVersion)

        FileClose(File)

        Exit Sub

ErrorHandler:
        MsgBox("Error saving registration information", vbInformation, "Register")
    End Sub

    ' Send registration
    Public Sub SendRegistration()
        ' Errors end the sub silently. RegisterOnServer then stays False, so the upload is tried
        ' again later.
        On Error GoTo ErrorHandler

        ' FTP information
        Dim strName As String
        ' Retrieve user name

        UserName = GetSetting("Power to Win 9.0", "Install", "UserName", "")
        ' An empty stored name means no file can be located, so nothing is sent.
        If UserName <> "" Then
            strName = "C:\Power to Win 9.0\" + UserName + ".txt"
            If FileExists(strName) Then
                ' A ping reply serves as the connectivity check. Without one, the upload is
                ' skipped and retried on a later call.
                If My.Computer.Network.Ping("www.google.com") Then
                    ' No progress UI is shown and the timeout is 5000 ms. The remote file takes
                    ' the user's name.
                    My.Computer.Network.UploadFile(strName, "ftp://ftp.vendor.example/httpdocs/downloads/PTW9/" + UserName + ".txt", "<FTP_USER>", "<FTP_PASSWORD>", False, 5000)
                    SaveSetting("Power to Win 9.0", "Install", "RegisterOnServer", True)
                End If
            End If

        End If
        Exit Sub

ErrorHandler:
    End Sub

    ' Check for updates
    Public Sub CheckForUpdates()
       On Error GoTo ErrorHandler

        Dim Retval As Long
        Dim strFolder As String
        Dim ZipFile As String

        ' Make sure we have a temporary folder to download files
        ZipFile = "C:\Power to Win 9.0\temp\PTW9.exe"

        strFolder = "C:\Power to Win 9.0\temp"
        If Not DirExists(strFolder) Then
            MkDir(strFolder)
        End If

        ' The form is shown modelessly. Each Refresh forces a repaint, because this sub blocks the
        ' UI thread while it works.
        frmDownload.Show()
        frmDownload.Label1.Text = "Connecting to server ..."
        frmDownload.Refresh()

        If My.Computer.Network.Ping("www.google.com") Then
            ' Get Updating File 
            frmDownload.Label1.Text = "Checking for Updates ..."
            frmDownload.Refresh()
            ' Overwrites any earlier download at ZipFile, with a 5000 ms timeout and no UI.
            My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/PTW9.exe", ZipFile, "", "", False, 5000, True)
            frmDownload.Label1.Text = "Downloading files ..."
            frmDownload.Refresh()

            ' Start self extracting patch
            Retval = ShellExecute(0, "open", ZipFile, "0", "0", 0)

            frmDownload.Label1.Text = "Extracting Files ..."
            frmDownload.Refresh()
            ' A fixed 2.5 second pause gives the started program time to begin before the file is
            ' deleted.
            System.Threading.Thread.Sleep(2500)
            frmDownload.Close()

            ' Delete file (just in case it didn't self extract
            On Error Resume Next
            If System.IO.File.Exists(ZipFile) Then
                Kill(ZipFile)
            End If
            On Error GoTo ErrorHandler

            ' Display form of updates
            If frmUpdates.ShowDialog() = DialogResult.OK Then
                SaveSetting("Power to Win 9.0", "Install", "Update", True)
                MsgBox("Your application has been updated, and will now restart.", vbInformation, "Auto update")
                End
            Else
                SaveSetting("Power to Win 9.0", "Install", "Update", False)
            End If
        Else
            frmDownload.Close()
            MsgBox("You are currently not connected to the Internet", vbInformation, "Internet")
        End If

        Exit Sub
' Closes the progress form, then reports the error number and description.
ErrorHandler:
        frmDownload.Close()
        MsgBox("Error : " + CStr(Err().Number) + " - " + Err().Description, vbExclamation, "Downloading Updates")
    End Sub

    ' Check version file information
    Public Sub ReadVersionFile()
        On Error GoTo ErrorHandler

        Dim idx As Short
        Dim Pos As Short
        Dim strName As String
        Dim strData As String
        Dim strMessage As String
        Dim Name As String
        Dim Version As Single

        strMessage = ""
        idx = FreeFile()
        strName = "C:\Power to Win 9.0\version.txt"
        If FileExists(strName) = True Then
            FileOpen(idx, strName, OpenMode.Input)
            ' Input reads one field at a time, stopping at a comma or line end. Fields containing
            ' the manifest header text are skipped. Others are split at the first "=".
            Do While Not EOF(idx)
                Input(idx, strMessage)
                If InStr(strMessage, "Vendor Version Manifest") > 0 Then
                    Continue Do
                End If
                Pos = InStr(strMessage, "=")
                ' Pos > 1 requires at least one character before "=". Example: "App=9.1" gives
                ' Name "App" and Version 9.1. Non-numeric text after "=" fails the Single
                ' conversion and goes to the handler.
                If Pos > 1 Then
                    Name = Left(strMessage, Pos - 1)
                    Version = LTrim(Right(strMessage, Len(strMessage) - Pos))
                End If
            Loop
            FileClose(idx)
        End If

        Exit Sub

ErrorHandler:
        FileClose(idx)
        MsgBox("Error reading version file", vbExclamation, "Version")
    End Sub

    ' Extract Zip files
    Public Sub ExtractZipFile()
        Dim strStart As String
        Dim strResult As String
        Dim strExtract As String

        strStart = "c:\example\start"
        strResult = "c:\example\result.zip"
        strExtract = "c:\example\extract"

    End Sub

    Public Sub RemoveBetaVersion()
        ' The first error skips straight to Done, leaving any remaining files and the settings
        ' untouched.
        On Error GoTo Done

        ' Remove all files in PTW application
        Dim strFileName As String

        ' Only .exe files directly in that folder are matched. Subfolders are not searched.
        For Each strFileName In My.Computer.FileSystem.GetFiles("C:\PTW9", FileIO.SearchOption.SearchTopLevelOnly, "*.exe")
            If FileExists(strFileName) Then
                Kill(strFileName)
            End If
        Next strFileName

        ' Remove settings
        On Error Resume Next
        ' DeleteSetting given only an application name removes all of its sections and keys.
        ' Resume Next ignores the error if none exist.
        DeleteSetting("PTW9")
Done:
    End Sub

    ''' <summary>
    ''' Returns True only when the update file is present and the launcher starts. It does not wait
    ''' for the launcher to finish.
    ''' </summary>
    Function AutoUpdate() As Boolean
        Dim sParams As String
        Dim sTempPath As String
        Dim MyParams As String = "&**#@!"

        frmMDIForm.lstMessages.Items.Add(">Checking for updates .. ")
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        ' Bypasses all other location trapping and name checking routines, easier to control.
        sParams = Application.ExecutablePath + "|" + MyParams
        AutoUpdate = False
        Try
            ' The update is expected under the startup folder's temp subfolder, using the name
            ' ExtractName returns for the executable path.
            sTempPath = Application.StartupPath & "\temp\" & ExtractName(Application.ExecutablePath)

            ' make sure update file exists
            If (System.IO.File.Exists(sTempPath)) Then
                Process.Start(Application.StartupPath + "\temp\autoupdate.exe", sParams)
                AutoUpdate = True
            End If
        Catch ex As Exception
            AutoUpdate = False
            MsgBox("There was a problem running the auto update." & vbCr & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

End Module
