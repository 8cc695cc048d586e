' Edits ten numbered entries, each a serial number and a download folder, kept under "Power to Win
' 9.0\Setup\LCUs" with the Visual Basic GetSetting and SaveSetting calls. Load fills the twenty
' boxes from the stored settings, OK writes them back and then closes the form through the Cancel
' button, and leaving any folder box checks that the folder exists and offers to create it.
' Setting section "SerialN" belongs to boxes txtLCU(N-1) and txtPath(N-1), so the two lists must
' stay in step.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmLCUPaths
	Inherits System.Windows.Forms.Form
	
	Dim PathIndex As Short
	
	''' <summary>
	''' Starts the picker at MapDirectory and puts the chosen folder into ReturnPath; before the
	''' picker opens, ReturnPath falls back to DataDirectory, or to the program folder when
	''' DataDirectory is empty, so a cancelled picker leaves that value there.
	''' </summary>
	Private Sub cmdBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowse.Click
		
		If DataDirectory <> "" Then
			ReturnPath = DataDirectory
		Else
			ReturnPath = My.Application.Info.DirectoryPath
		End If
		
		CMDialog1.Description = "Select the directory that you want to use."
		CMDialog1.SelectedPath = MapDirectory
		CMDialog1.ShowNewFolderButton = False
		If CMDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			ReturnPath = CMDialog1.SelectedPath
			If ReturnPath <> "" Then
				
			End If
		End If
		
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        Me.Close()
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		' Val keeps only the leading number, so "12a" is saved as "12" and "abc" as "0"; Load
		' later shows them padded as "012" and "000".
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial1", "Serial", CStr(Val(txtLCU0.Text)))
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial1", "Download", txtPath0.Text)
		
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial2", "Serial", CStr(Val(txtLCU1.Text)))
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial2", "Download", txtPath1.Text)
		
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial3", "Serial", CStr(Val(txtLCU2.Text)))
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial3", "Download", txtPath2.Text)
		
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial4", "Serial", CStr(Val(txtLCU3.Text)))
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial4", "Download", txtPath3.Text)
		
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial5", "Serial", CStr(Val(txtLCU4.Text)))
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial5", "Download", txtPath4.Text)
		
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial6", "Serial", CStr(Val(txtLCU5.Text)))
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial6", "Download", txtPath5.Text)
		
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial7", "Serial", CStr(Val(txtLCU6.Text)))
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial7", "Download", txtPath6.Text)
		
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial8", "Serial", CStr(Val(txtLCU7.Text)))
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial8", "Download", txtPath7.Text)
		
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial9", "Serial", CStr(Val(txtLCU8.Text)))
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial9", "Download", txtPath8.Text)
		
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial10", "Serial", CStr(Val(txtLCU9.Text)))
		SaveSetting("Power to Win 9.0\Setup\LCUs", "Serial10", "Download", txtPath9.Text)
		
		' Reuses the Cancel handler so that OK closes the form by the same path after the settings
		' are written.
		cmdCancel.PerformClick()
		
	End Sub
	
	Private Sub frmECUPaths_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' The Shift state is taken from the high word of KeyData but is not read by any case
		' below.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		
		' Only Escape does anything; the other listed keys match a case with no statements, so
		' they are ignored here.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Escape
				Me.Close()
		End Select
	End Sub
    Private Sub frmECUPaths_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' A missing serial defaults to 0 and is shown as "000"; any stored value is padded to at
        ' least three digits.
        txtLCU0.Text = Format(Val(GetSetting("Power to Win 9.0\Setup\LCUs", "Serial1", "Serial", CStr(0))), "000")
        ' A missing download folder defaults to the current DataDirectory.
        txtPath0.Text = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial1", "Download", DataDirectory)

        txtLCU1.Text = Format(Val(GetSetting("Power to Win 9.0\Setup\LCUs", "Serial2", "Serial", CStr(0))), "000")
        txtPath1.Text = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial2", "Download", DataDirectory)

        txtLCU2.Text = Format(Val(GetSetting("Power to Win 9.0\Setup\LCUs", "Serial3", "Serial", CStr(0))), "000")
        txtPath2.Text = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial3", "Download", DataDirectory)

        txtLCU3.Text = Format(Val(GetSetting("Power to Win 9.0\Setup\LCUs", "Serial4", "Serial", CStr(0))), "000")
        txtPath3.Text = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial4", "Download", DataDirectory)

        txtLCU4.Text = Format(Val(GetSetting("Power to Win 9.0\Setup\LCUs", "Serial5", "Serial", CStr(0))), "000")
        txtPath4.Text = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial5", "Download", DataDirectory)

        txtLCU5.Text = Format(Val(GetSetting("Power to Win 9.0\Setup\LCUs", "Serial6", "Serial", CStr(0))), "000")
        txtPath5.Text = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial6", "Download", DataDirectory)

        txtLCU6.Text = Format(Val(GetSetting("Power to Win 9.0\Setup\LCUs", "Serial7", "Serial", CStr(0))), "000")
        txtPath6.Text = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial7", "Download", DataDirectory)

        txtLCU7.Text = Format(Val(GetSetting("Power to Win 9.0\Setup\LCUs", "Serial8", "Serial", CStr(0))), "000")
        txtPath7.Text = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial8", "Download", DataDirectory)

        txtLCU8.Text = Format(Val(GetSetting("Power to Win 9.0\Setup\LCUs", "Serial9", "Serial", CStr(0))), "000")
        txtPath8.Text = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial9", "Download", DataDirectory)

        txtLCU9.Text = Format(Val(GetSetting("Power to Win 9.0\Setup\LCUs", "Serial10", "Serial", CStr(0))), "000")
        txtPath9.Text = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial10", "Download", DataDirectory)

        PathIndex = 0

    End Sub
	''' <summary>
	''' One handler serves all ten folder boxes; eventSender is the box being left.
	''' </summary>
	Private Sub txtPath_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPath9.Leave, txtPath8.Leave, txtPath7.Leave, txtPath6.Leave, txtPath5.Leave, txtPath4.Leave, txtPath3.Leave, txtPath2.Leave, txtPath1.Leave, txtPath0.Leave
		' Any failure here, such as an invalid path, a missing drive or a denied MkDir, jumps to
		' Oops, which reports the error and resets the box to the fixed folder.
		On Error GoTo Oops
		
		Dim txtData As String
		Dim Response As Short
		Dim Spot As Short
		Dim NewDir As String
		
		' eventSender is typed Object, so reading and setting Text here are late-bound calls,
		' which Option Strict Off permits.
		txtData = eventSender.Text
		If (DirExists(txtData) = False) Then
			Response = MsgBox(txtData & " - Not found : OK to create", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Create")
			If (Response = MsgBoxResult.Yes) Then
				Spot = 0
				' Builds each parent prefix up to and including a backslash and creates it when
				' missing. For "D:\A\B" the prefixes are "D:\" and "D:\A\", and then InStr returns
				' 0, which ends the loop. The full path is created after the loop because it has
				' no trailing backslash for the loop to catch.
				Do 
					Spot = InStr(Spot + 1, txtData, "\", CompareMethod.Text)
					If (Spot > 0) Then
						NewDir = VB.Left(txtData, Spot)
						If (DirExists(NewDir) = False) Then
							MkDir(NewDir)
						End If
					End If
				Loop Until (Spot = 0)
				MkDir(txtData)
			Else
				' Declining the creation replaces the entry with the fixed sample folder, so the
				' box never keeps a folder that was reported missing.
				eventSender.text = "C:\Power to Win 9.0\Sample"
			End If
		End If
		
		Exit Sub
Oops: 
		MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Create")
		' After an error the box is reset to the same fixed folder as when creation is declined.
		eventSender.text = "C:\Power to Win 9.0\Sample"
		
	End Sub
End Class
