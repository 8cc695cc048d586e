Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module Installation

    ''' <summary>
    ''' Registration details kept in module state. SaveRegisterData writes them one per line in the
    ''' order of its PrintLine calls, so changing that order changes the file layout. UserName also
    ''' names the file that SendRegistration uploads.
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
    Public HostName As String
    Public IPAddress As String
    Public OSPlatform As String
    Public OSFullName As String
    Public OSVersion As String
    ''' <summary>
    ''' Set by CheckEULA from the stored EULA flag. It stays False until the licence has been
    ''' accepted once.
    ''' </summary>
    Public License As Boolean

    ''' <summary>
    ''' Shows the registration dialog when the stored Register flag is False. Otherwise it uploads
    ''' the saved registration file if the server flag is still False. In both cases it then logs a
    ''' line to the main window's message list.
    ''' </summary>
    Public Function CheckRegistration() As Boolean
        Dim Registered As Boolean
        Dim RegisterOnServer As Boolean
        Dim strText As String

        ' GetSetting returns a string, and Option Strict Off converts it to Boolean. A missing key
        ' gives the default False.
        Registered = GetSetting("Power to Win 9.0", "Install", "Register", False)
        If Registered = False Then
            frmRegister.ShowDialog()
        Else
            RegisterOnServer = GetSetting("Power to Win 9.0", "Install", "RegisterOnServer", False)
            If RegisterOnServer = False Then    ' if its not registered, register
                SendRegistration()
            End If
        End If
        strText = ">Checking registration information"
        frmMDIForm.lstMessages.Items.Add(strText)
        ' Moving TopIndex to the last item scrolls the list so that the newest message stays
        ' visible.
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
    End Function

    ''' <summary>
    ''' Returns True when the licence was accepted before or is accepted now with OK. Acceptance is
    ''' saved, so the dialog appears only once. Any other dialog result returns False and saves
    ''' nothing, so the user is asked again on the next call.
    ''' </summary>
    Public Function CheckEULA() As Boolean
        Dim strText As String

        License = GetSetting("Power to Win 9.0", "Install", "EULA", False)
        If License = False Then
            If frmLicense.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                CheckEULA = True
                SaveSetting("Power to Win 9.0", "Install", "EULA", True)
            Else
                CheckEULA = False
            End If
        Else
            CheckEULA = True
        End If
        strText = ">Checking license information"
        frmMDIForm.lstMessages.Items.Add(strText)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
    End Function

    ''' <summary>
    ''' Writes the registration record to a text file named after UserName in the fixed install
    ''' folder, replacing any earlier file. Any error shows a message and the sub ends.
    ''' </summary>
    Public Sub SaveRegisterData()
        Dim F As Short
        Dim FileName As String

        On Error GoTo ErrorHandler

        F = FreeFile()
        FileName = "C:\Power to Win 9.0\" & UserName & ".txt"
        If FileExists(FileName) Then Kill(FileName)

        FileOpen(F, FileName, OpenMode.Output)

        PrintLine(F, "[ELVENO Product Registration Data]")
        PrintLine(F, Date.Now)
        PrintLine(F, My.Application.Info.Title)
        PrintLine(F, My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor _
               & "." & My.Application.Info.Version.Revision)
        PrintLine(F, UserName)
        PrintLine(F, Company)
        PrintLine(F, Address1)
        PrintLine(F, Address2)
        PrintLine(F, City)
        PrintLine(F, State)
        PrintLine(F, Zip)
        PrintLine(F, Phone)
        PrintLine(F, eMail)
        PrintLine(F, Password)
        PrintLine(F, HostName)
        PrintLine(F, IPAddress)
        PrintLine(F, OSPlatform)
        PrintLine(F, OSFullName)
        PrintLine(F, OSVersion)

        FileClose(F)  ' Close file.
        Exit Sub

ErrorHandler:
        MsgBox("Error saving registration information", MsgBoxStyle.Information, "Register")

    End Sub

    ''' <summary>
    ''' Reads UserName again from the registry, replacing the module field, and uploads the file
    ''' SaveRegisterData wrote. It uploads only if that file exists and the ping succeeds.
    ''' RegisterOnServer is set only after the upload returns without error, so any failure leaves
    ''' the flag False and CheckRegistration tries again later.
    ''' </summary>
    Public Sub SendRegistration()

        On Error GoTo ErrorHandler

        UserName = GetSetting("Power to Win 9.0", "Install", "UserName", "")

        If UserName <> "" Then
            Dim UploadFile As String

            UploadFile = "C:\Power to Win 9.0\" & UserName & ".txt"
            If FileExists(UploadFile) Then
                If My.Computer.Network.Ping("www.google.com") = True Then
                    ' The False argument shows no progress UI, and the timeout is 5000 ms. An
                    ' error goes to the empty handler and is dropped silently.
                    My.Computer.Network.UploadFile(UploadFile, "ftp://ftp.vendor.example/httpdocs/downloads/PTW9/" & UserName & ".txt", "FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER", False, 5000)
                    SaveSetting("Power to Win 9.0", "Install", "RegisterOnServer", True)
                End If
            End If
        End If
        Exit Sub
' The handler is empty, so upload or registry errors end the sub with no message.
ErrorHandler:
    End Sub

    ''' <summary>
    ''' Creates the temp folder, shows the progress form, downloads the installer, starts it, waits
    ''' 2.5 seconds, and deletes the download. It then asks through frmUpdates. OK stores
    ''' Update=True and ends the whole process. Any other result stores False.
    ''' </summary>
    Public Sub CheckForUpdates()

        Dim filename As String
        Dim PTW As String
        Dim Shell As Long
        On Error GoTo ErrorHandler

        filename = "C:\Power to Win 9.0\temp\PTW9.exe"
        PTW = "C:\Power to Win 9.0\temp"
        If DirExists(PTW) = False Then MkDir(PTW)

        frmDownload.Show()
        frmDownload.Label1.Text = "Connecting to server ..."
        frmDownload.Refresh()

        If My.Computer.Network.Ping("www.google.com") = True Then

            frmDownload.Label1.Text = "Checking for Updates ..."
            frmDownload.Refresh()
            ' The final True lets this download overwrite a file left by an earlier check.
            My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/PTW9.exe", filename, "", "", False, 5000, True)

            frmDownload.Label1.Text = "Downloading files ..."
            frmDownload.Refresh()

            Shell = ShellExecute(0, "open", filename, 0, 0, 0)

            frmDownload.Label1.Text = "Extracting Files ..."
            frmDownload.Refresh()
            Threading.Thread.Sleep(2500)
            frmDownload.Close()

            ' Errors while deleting are ignored, because the installer that was just started may
            ' still hold the file open.
            On Error Resume Next
            If System.IO.File.Exists(filename) Then Kill(filename)
            On Error GoTo ErrorHandler

            If frmUpdates.ShowDialog() = Windows.Forms.DialogResult.OK Then

                SaveSetting("Power to Win 9.0", "Install", "Update", True)
                MsgBox("Your application has been updated, and will now restart.", MsgBoxStyle.Information, "Auto update")
                End
            Else
                SaveSetting("Power to Win 9.0", "Install", "Update", False)

            End If
        Else
            frmDownload.Close()
            MsgBox("You are currently not connected to the Internet", MsgBoxStyle.Information, "Internet")
        End If

        Exit Sub
' Any error closes the progress form and shows the error number and description.
ErrorHandler:

        frmDownload.Close()
        MsgBox("Error : " & Err().Number & " - " & Err().Description, MsgBoxStyle.Exclamation, "Downloading Updates")

    End Sub

    ''' <summary>
    ''' Reads version.txt if it exists and skips any entry containing the manifest header text. Each
    ''' other entry is split at the first "=": "Main=9.1" gives KeyName "Main" and Version 9.1.
    ''' Entries with no "=", or with "=" first, are ignored. Each entry overwrites the previous
    ''' values.
    ''' </summary>
    Public Sub ReadVersionFile()
        Dim F As Short
        Dim FileName As String
        Dim Temp As String
        Dim KeyName As String
        Dim Ptr As Short
        Dim Version As Single

        On Error GoTo ErrorHandler

        F = FreeFile()
        FileName = "C:\Power to Win 9.0\version.txt"
        Temp = ""

        If FileExists(FileName) Then
            FileOpen(F, FileName, OpenMode.Input)

            Do Until EOF(F)
                Input(F, Temp)
                If InStr(Temp, "ELVENO Version Manifest") > 0 Then GoTo NextRecord

                Ptr = InStr(Temp, "=")
                If Ptr > 1 Then
                    KeyName = Microsoft.VisualBasic.Left(Temp, Ptr - 1)
                    ' Option Strict Off converts the trimmed text to Single. Non-numeric text
                    ' raises an error, which goes to the handler.
                    Version = LTrim(Microsoft.VisualBasic.Right(Temp, Len(Temp) - Ptr))
                End If
NextRecord:
            Loop

            FileClose(F)  ' Close file.
        End If
        Exit Sub

ErrorHandler:
        ' Closes F here as well, so the handle is released when an error happens partway through
        ' reading.
        FileClose(F)
        MsgBox("Error reading version file", MsgBoxStyle.Exclamation, "Version")
    End Sub

    Public Sub ExtractZipFile()
        Dim StartFolder As String
        Dim ZipFile As String
        Dim unzipFolder As String
        StartFolder = "c:\example\start"
        ZipFile = "c:\example\result.zip"
        unzipFolder = "c:\example\extract"

    End Sub

    ''' <summary>
    ''' Deletes every .exe file at the top level of C:\PTW9, then deletes the PTW9 registry section.
    ''' An error while listing or deleting jumps past DeleteSetting, so the registry section is then
    ''' left in place.
    ''' </summary>
    Public Sub RemoveBetaVersion()
        On Error GoTo ErrorHandler

        For Each foundFile As String In _
                My.Computer.FileSystem.GetFiles( _
                "C:\PTW9", FileIO.SearchOption.SearchTopLevelOnly, "*.exe")

            If FileExists(foundFile) Then Kill(foundFile)
        Next

        ' Resume Next keeps a missing registry section from raising an error.
        On Error Resume Next
        DeleteSetting("PTW9")

ErrorHandler:

    End Sub

    ''' <summary>
    ''' Logs a message, then checks temp\ for a file with the name ExtractName returns for the
    ''' running executable. If that file exists, it starts temp\autoupdate.exe and returns True.
    ''' Otherwise it returns False.
    ''' </summary>
    Public Function AutoUpdate() As Boolean
        Dim arguments As String
        Dim delimiter As String = "&**#@!" 'im hoping this combination of characters does not occur anywhere else
        Dim path As String
        Dim found As Boolean
        Dim StrMsg As String

        StrMsg = ">Checking for updates .. "
        frmMDIForm.lstMessages.Items.Add(StrMsg)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        ' The argument string is the executable path, "|", then the delimiter. For example,
        ' C:\App\PTW9.exe produces "C:\App\PTW9.exe|" followed by the delimiter.
        arguments = Application.ExecutablePath & "|" & delimiter

        found = False

        Try
            path = Application.StartupPath & "\temp\" & ExtractName(Application.ExecutablePath)
            If System.IO.File.Exists(path) = True Then
                'If its there, run it
                Process.Start(Application.StartupPath & "\temp\autoupdate.exe", arguments)
                found = True
            End If

        Catch ex As Exception
            found = False
            MsgBox("There was a problem running the auto update." & vbCr & ex.Message, MsgBoxStyle.Critical)
        End Try

        Return found
    End Function

End Module
