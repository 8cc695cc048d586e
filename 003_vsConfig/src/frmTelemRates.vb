' Dialog for choosing a telemetry sample rate for the channel in SelectedChannel from eleven
' option buttons, each holding its rate value in its Tag. On load, the button whose Tag equals
' TelemRate(SelectedChannel).SampleRate is checked. OK writes the checked button's Tag value into
' ReturnIndex and closes. Cancel or Escape closes without writing ReturnIndex.
Option Strict Off
Option Explicit On
Friend Class frmTelemRates
	Inherits System.Windows.Forms.Form
    Const MAXSAMPLERATES As Short = 7
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Val reads the leading number of each Tag. If no button is checked, ReturnIndex keeps its
	''' previous value, yet the form still closes.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		If optTelem0.Checked Then
			ReturnIndex = Val(optTelem0.Tag)
        ElseIf optTelem1.Checked Then
            ReturnIndex = Val(optTelem1.Tag)
        ElseIf optTelem2.Checked Then
            ReturnIndex = Val(optTelem2.Tag)
        ElseIf optTelem3.Checked Then
            ReturnIndex = Val(optTelem3.Tag)
        ElseIf optTelem4.Checked Then
            ReturnIndex = Val(optTelem4.Tag)
        ElseIf optTelem5.Checked Then
            ReturnIndex = Val(optTelem5.Tag)
        ElseIf optTelem6.Checked Then
            ReturnIndex = Val(optTelem6.Tag)
        ElseIf optTelem7.Checked Then
            ReturnIndex = Val(optTelem7.Tag)
        ElseIf optTelem8.Checked Then
            ReturnIndex = Val(optTelem8.Tag)
        ElseIf optTelem9.Checked Then
            ReturnIndex = Val(optTelem9.Tag)
        ElseIf optTelem10.Checked Then
            ReturnIndex = Val(optTelem10.Tag)
        End If
        Me.close()

    End Sub

	Private Sub frmTelemRates_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Modifier flags sit above the low 16 key bits of KeyData, so integer division by &H10000
		' moves them down. For example, Shift+Escape (&H10000 + 27) gives 1, Ctrl gives 2 and Alt
		' gives 4.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
			Select Case KeyCode
                Case Keys.Escape
					' Routing Escape through cmdCancel keeps one close path, so the dialog behaves
					' the same as a Cancel click.
					cmdCancel.PerformClick()
			End Select
	
	End Sub
	
	' Form-Level procedure
    Private Sub frmTelemRates_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Tags are tested in order and the first match wins. If no Tag equals the stored rate, no
        ' button starts checked.
        If Val(optTelem0.Tag) = TelemRate(SelectedChannel).SampleRate Then
            optTelem0.Checked = True
        ElseIf Val(optTelem1.Tag) = TelemRate(SelectedChannel).SampleRate Then
            optTelem1.Checked = True
        ElseIf Val(optTelem2.Tag) = TelemRate(SelectedChannel).SampleRate Then
            optTelem2.Checked = True
        ElseIf Val(optTelem3.Tag) = TelemRate(SelectedChannel).SampleRate Then
            optTelem3.Checked = True
        ElseIf Val(optTelem4.Tag) = TelemRate(SelectedChannel).SampleRate Then
            optTelem4.Checked = True
        ElseIf Val(optTelem5.Tag) = TelemRate(SelectedChannel).SampleRate Then
            optTelem5.Checked = True
        ElseIf Val(optTelem6.Tag) = TelemRate(SelectedChannel).SampleRate Then
            optTelem6.Checked = True
        ElseIf Val(optTelem7.Tag) = TelemRate(SelectedChannel).SampleRate Then
            optTelem7.Checked = True
        ElseIf Val(optTelem8.Tag) = TelemRate(SelectedChannel).SampleRate Then
            optTelem8.Checked = True
        ElseIf Val(optTelem9.Tag) = TelemRate(SelectedChannel).SampleRate Then
            optTelem9.Checked = True
        ElseIf Val(optTelem10.Tag) = TelemRate(SelectedChannel).SampleRate Then
            optTelem10.Checked = True
        End If
    End Sub

    Private Sub optTelem_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optTelem0.CheckedChanged
        ' eventSender is typed Object, so with Option Strict Off the Checked property is resolved
        ' at run time.
        If eventSender.Checked Then
            Select Case SelectedChannel
                Case 70, 71, 96, 78
            End Select

        End If
    End Sub

End Class
