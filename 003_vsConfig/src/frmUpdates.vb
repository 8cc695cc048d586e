' Lists update files that are newer than the installed copies and lets the user choose which to
' keep. On load, each of nine fixed file names is looked for in the temp subfolder and passed to
' AddFileInfo, which adds a list row for a newer temp copy and deletes an older or equally dated
' one. Each row's Tag holds the bare file name, which OK and Cancel join to the temp folder path
' to delete copies. OK removes only unchecked rows' files, Cancel removes every listed file, and
' OK is enabled only while at least one row is checked.
Option Strict Off
Option Explicit On

Public Class frmUpdates
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row most recently added by AddFileInfo; reused for each file that qualifies.
    ''' </summary>
    Dim mItem As System.Windows.Forms.ListViewItem
    Dim fName As String
    Dim fVersion As String
    Dim fDescription As String
    Dim fDate As Date


    Private Sub frmUpdates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim newfile As String

        lblCopyright.Text = "Copyright " & Chr(169) & " 2018 ELVENO Technology Inc. All rights reserved."
        lblUser.Text = Softwarekey.m_License.Customer.FirstName & " " & Softwarekey.m_License.Customer.LastName
        lblWarning.Text = "Warning :  This computer program is protected by copyright law and international treaties. Unauthorized reproduction or distribution of this program, or any portion of it, may result in severe civil and criminal penalties and will be procecuted to the maximum extent possible under law."

        lvwModules.Items.Clear()

        ' Each pair is a temp copy and the installed copy it would replace; when the temp copy is
        ' absent, no row is added for that name.
        newfile = "C:\Power to Win 9.0\temp\vsEditor.exe"
        If FileExists(newfile) Then
            AddFileInfo(newfile, "C:\Power to Win 9.0\vsEditor.exe")
        End If

        newfile = "C:\Power to Win 9.0\temp\calbeRa.exe"
        If FileExists(newfile) Then
            AddFileInfo(newfile, "C:\Power to Win 9.0\calbeRa.exe")
        End If

        newfile = "C:\Power to Win 9.0\temp\vsConfig.exe"
        If FileExists(newfile) Then
            AddFileInfo(newfile, "C:\Power to Win 9.0\vsConfig.exe")
        End If

        newfile = "C:\Power to Win 9.0\temp\vsTelem.exe"
        If FileExists(newfile) Then
            AddFileInfo(newfile, "C:\Power to Win 9.0\vsTelem.exe")
        End If

        newfile = "C:\Power to Win 9.0\temp\Telemsrv2.exe"
        If FileExists(newfile) Then
            AddFileInfo(newfile, "C:\Power to Win 9.0\Telemsrv2.exe")
        End If

        newfile = "C:\Power to Win 9.0\temp\ElveNoLink.dll"
        If FileExists(newfile) Then
            AddFileInfo(newfile, "C:\Power to Win 9.0\ElveNoLink.dll")
        End If

        newfile = "C:\Power to Win 9.0\temp\DataLogger.dll"
        If FileExists(newfile) Then
            AddFileInfo(newfile, "C:\Power to Win 9.0\DataLogger.dll")
        End If

        newfile = "C:\Power to Win 9.0\temp\PTW9.chm"
        If FileExists(newfile) Then
            AddFileInfo(newfile, "C:\Power to Win 9.0\PTW9.chm")
        End If

        newfile = "C:\Power to Win 9.0\temp\PlusManaged.dll"
        If FileExists(newfile) Then
            AddFileInfo(newfile, "C:\Power to Win 9.0\PlusManaged.dll")
        End If

    End Sub
    ''' <summary>
    ''' Compares last-modified times only, never version numbers. For example, a temp copy dated
    ''' later than its installed copy gets a row, while an equal or earlier time deletes the temp
    ''' copy. When no installed copy exists, the temp copy is neither listed nor deleted, so it
    ''' stays in the temp folder.
    ''' </summary>
    Sub AddFileInfo(ByVal filename1 As String, ByVal filename2 As String)

        Dim fvi As FileVersionInfo

        fvi = FileVersionInfo.GetVersionInfo(filename1)

        If (FileExists(filename2)) Then
            If FileDateTime(filename1) > FileDateTime(filename2) Then

                mItem = lvwModules.Items.Add("")

                mItem.Text = ExtractName(fvi.FileName)
                ' Tag must hold the bare file name, because both button handlers append it to the
                ' temp folder path to find the file to delete.
                mItem.Tag = mItem.Text
                mItem.SubItems.Add(fvi.FileVersion)
                mItem.SubItems.Add(FileDateTime(filename1))
                mItem.SubItems.Add(fvi.FileDescription)
            Else
                Kill(filename1)
            End If
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Temp copies of checked rows are kept; those of unchecked rows are deleted before the form
    ''' closes.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        Dim mIndex As Short
        Dim filename As String

        For mIndex = 0 To lvwModules.Items.Count - 1
            If lvwModules.Items(mIndex).Checked = False Then
                filename = "C:\Power to Win 9.0\temp\" & lvwModules.Items(mIndex).Tag
                Kill(filename)
            End If
        Next mIndex

        Me.Close()
    End Sub
    ''' <summary>
    ''' Deletes the temp copy of every listed row whether checked or not; temp files that were never
    ''' listed are left in place.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Dim filename As String
        Dim mIndex As Short

        For mIndex = 0 To lvwModules.Items.Count - 1
            filename = "C:\Power to Win 9.0\temp\" & lvwModules.Items(mIndex).Tag
            Kill(filename)
        Next mIndex

        Me.Close()
    End Sub

    Private Sub frmAbout_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only Escape acts, by running the Cancel handler and so deleting all listed temp copies;
        ' the other listed keys do nothing.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
        End Select
    End Sub

    Private Sub lvwModules_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvwModules.ItemChecked

        ' Any error jumps to the end, leaving OK in whatever state the loop had reached.
        On Error GoTo NoInit

        Dim x As Short

        ' Disabled first, then re-enabled if any row is checked; for example, unchecking the last
        ' checked row leaves OK disabled.
        cmdOK.Enabled = False

        For x = 0 To lvwModules.Items.Count - 1
            If lvwModules.Items(x).Checked Then
                cmdOK.Enabled = True
            End If
        Next x
NoInit:

    End Sub
End Class
