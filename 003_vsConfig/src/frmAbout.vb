Option Strict Off
Option Explicit On
Imports System.IO
Imports VB = Microsoft.VisualBasic
Friend Class frmAbout
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Reused for every row added to both list views; each Add replaces the reference.
	''' </summary>
	Dim mItem As ListViewItem
	
	''' <summary>
	''' These fields hold the output of GetFileInfo. They are only current after a True return;
	''' after a False return they still hold the previous file's values.
	''' </summary>
	Dim fName, fVersion, fDescription, fDate As String

	Private Sub cmdLicense_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLicense.Click
        ' ShowDialog blocks until the license form closes, so this About form stays inactive
        ' meanwhile.
        frmLicense.ShowDialog()
    End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Me.Close()
	End Sub


    Private Sub cmdSystem_Click(sender As System.Object, e As System.EventArgs) Handles cmdSystem.Click
        Dim sInfo As String

        ' The third argument gives "" when the value is missing. If the key itself is absent,
        ' GetValue returns Nothing, which VB string comparison also treats as equal to "", so both
        ' cases skip the launch below.
        sInfo = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Shared Tools\MSInfo", "Path", "")

        If sInfo = "" Then
        Else
            Shell(sInfo, AppWinStyle.NormalFocus)

        End If
    End Sub

	
	Private Sub frmAbout_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing KeyData by &H10000 moves the modifier flags down to small bits: Shift gives 1,
		' Control 2 and Alt 4. For example, Ctrl+Shift gives 3.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case Keys.Down, Keys.Right
			Case Keys.Up, Keys.Left
			Case Keys.Tab
			Case Keys.Escape
				' Escape goes through cmdOK, so it closes the form by the same path as the button.
				cmdOK.PerformClick()
			Case Keys.Return
		End Select
	End Sub

    Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim mCopyright As String
        Dim sFile As String
        Me.Text = "About " & My.Application.Info.Title

        mCopyright = "Copyright " & VB.Chr(169) & " 2018 ELVENO Technology Inc. All rights reserved."

        lblCopyright.Text = mCopyright
        ' m_License and m_IsEvaluation are read from outside this form, so they must be set before
        ' the dialog loads.
        lblUser.Text = m_License.Customer.FirstName + " " + m_License.Customer.LastName

        lblWarning.Text = "Warning :  This computer program is protected by copyright law and international treaties. Unauthorized reproduction or distribution of this program, or any portion of it, may result in severe civil and criminal penalties and will be procecuted to the maximum extent possible under law."

        'License Information

        lvwLicense.Items.Clear()



        ' Adds exactly one license row. Its single subitem depends on whether the copy is an
        ' evaluation.
        mItem = lvwLicense.Items.Add("")

        mItem.Text = "Power to Win 9.0 - Enterprise Edition"
        mItem.Tag = ""


        If m_IsEvaluation = True Then
            mItem.SubItems.Add("Evaluation")
        Else
            mItem.SubItems.Add("License ID: " + CStr(m_License.LicenseID))
        End If


        ' Clearing first leaves the module list holding only rows built during this load.
        lvwModules.Items.Clear()


        sFile = "C:\Power to Win 9.0\vsEditor.exe"
        ' Each block adds a row only when the file exists, so missing files leave no gap. The
        ' columns are name, version, description and date, all copied from the fields GetFileInfo
        ' has just set.
        If Me.GetFileInfo(sFile) = True Then
            mItem = lvwModules.Items.Add("")
            mItem.Text = fName
            mItem.Tag = ""
            mItem.SubItems.Add(fVersion)
            mItem.SubItems.Add(fDescription)
            mItem.SubItems.Add(fDate)

        End If

        sFile = "C:\Power to Win 9.0\vsConfig.exe"
        If Me.GetFileInfo(sFile) = True Then
            mItem = lvwModules.Items.Add("")
            mItem.Text = fName
            mItem.Tag = ""
            mItem.SubItems.Add(fVersion)
            mItem.SubItems.Add(fDescription)
            mItem.SubItems.Add(fDate)
        End If

        sFile = "C:\Power to Win 9.0\calbeRa.exe"
        If Me.GetFileInfo(sFile) = True Then
            mItem = lvwModules.Items.Add("")
            mItem.Text = fName
            mItem.Tag = ""
            mItem.SubItems.Add(fVersion)
            mItem.SubItems.Add(fDescription)
            mItem.SubItems.Add(fDate)
        End If

        sFile = "C:\Power to Win 9.0\vsTelem.exe"
        If Me.GetFileInfo(sFile) = True Then
            mItem = lvwModules.Items.Add("")
            mItem.Text = fName
            mItem.Tag = ""
            mItem.SubItems.Add(fVersion)
            mItem.SubItems.Add(fDescription)
            mItem.SubItems.Add(fDate)
        End If

        sFile = "C:\Power to Win 9.0\Telemsrv2.exe"
        If Me.GetFileInfo(sFile) = True Then
            mItem = lvwModules.Items.Add("")
            mItem.Text = fName
            mItem.Tag = ""
            mItem.SubItems.Add(fVersion)
            mItem.SubItems.Add(fDescription)
            mItem.SubItems.Add(fDate)
        End If

        sFile = "C:\Power to Win 9.0\ElveNoLink.dll"
        If Me.GetFileInfo(sFile) = True Then
            mItem = lvwModules.Items.Add("")
            mItem.Text = fName
            mItem.Tag = ""
            mItem.SubItems.Add(fVersion)
            mItem.SubItems.Add(fDescription)
            mItem.SubItems.Add(fDate)
        End If

        sFile = "C:\Power to Win 9.0\DataLogger.dll"
        If Me.GetFileInfo(sFile) = True Then
            mItem = lvwModules.Items.Add("")
            mItem.Text = fName
            mItem.Tag = ""
            mItem.SubItems.Add(fVersion)
            mItem.SubItems.Add(fDescription)
            mItem.SubItems.Add(fDate)
        End If

        sFile = "C:\Power to Win 9.0\WinBluetoothClient.dll"
        If Me.GetFileInfo(sFile) = True Then
            mItem = lvwModules.Items.Add("")
            mItem.Text = fName
            mItem.Tag = ""
            mItem.SubItems.Add(fVersion)
            mItem.SubItems.Add(fDescription)
            mItem.SubItems.Add(fDate)
        End If

        sFile = "C:\Power to Win 9.0\PLUSManaged.dll"
        If Me.GetFileInfo(sFile) = True Then
            mItem = lvwModules.Items.Add("")
            mItem.Text = fName
            mItem.Tag = ""
            mItem.SubItems.Add(fVersion)
            mItem.SubItems.Add(fDescription)
            mItem.SubItems.Add(fDate)
        End If

        sFile = "C:\Power to Win 9.0\PTW9.chm"
        If Me.GetFileInfo(sFile) = True Then
            mItem = lvwModules.Items.Add("")
            mItem.Text = fName
            mItem.Tag = ""
            mItem.SubItems.Add(fVersion)
            ' This entry shows fixed description text in place of fDescription.
            mItem.SubItems.Add("HTML Help File")
            mItem.SubItems.Add(fDate)
        End If
    End Sub

    ''' <summary>
    ''' Returns False without touching the shared fields when the file is absent. Otherwise it
    ''' refreshes all four fields and returns True.
    ''' </summary>
    Function GetFileInfo(ByVal n As String) As Boolean

        If FileExists(n) = True Then
            Dim fInfo As FileVersionInfo

            fInfo = FileVersionInfo.GetVersionInfo(n)

            fName = ExtractName(fInfo.FileName)
            ' FileVersion and FileDescription come from the file's version resource. They can be
            ' Nothing for a file that has none, which leaves that list cell empty.
            fVersion = fInfo.FileVersion
            fDescription = fInfo.FileDescription
            ' Under Option Strict Off the Date becomes a string in the current culture's format.
            ' File.GetLastWriteTime, unlike FileDateTime, also reads the fixed C:\ paths under Mono.
            fDate = IO.File.GetLastWriteTime(n)

            Return True

        Else
            Return False
        End If


    End Function
End Class
