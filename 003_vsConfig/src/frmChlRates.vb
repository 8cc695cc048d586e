''' <summary>
''' Dialog for choosing one of eleven rate option buttons for the channel in SelectedChannel. Each
''' button's Tag holds a numeric value that is used both ways. On load, the button whose Tag matches
''' SampleRate(SelectedChannel).SampleRate is checked, and for some channel ranges the higher
''' buttons are disabled. OK writes the checked button's Tag value into ReturnIndex. Cancel, or
''' Escape through it, closes the form without writing ReturnIndex.
''' </summary>
Friend Class frmChlRates
	Inherits System.Windows.Forms.Form

	'THIS FORM IS CALLED FOR:
	' 1. THERMOCOUPLERANGE Samples, from CHANGEINPUTS
	Const MAXSAMPLERATES As Short = 10

	''' <summary>
	''' ReturnIndex is left as it was before the dialog opened.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		Me.Close()

	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		' Buttons are tested from 0 to 10 and the first checked one wins. Val turns the Tag text
		' into a number, so a Tag of "5" gives 5 and non-numeric text gives 0. If no button is
		' checked, ReturnIndex is not assigned.
		If optRates0.Checked = True Then
			ReturnIndex = Val(optRates0.Tag)
		ElseIf optRates1.Checked = True Then 
			ReturnIndex = Val(optRates1.Tag)
		ElseIf optRates2.Checked = True Then 
			ReturnIndex = Val(optRates2.Tag)
		ElseIf optRates3.Checked = True Then 
			ReturnIndex = Val(optRates3.Tag)
		ElseIf optRates4.Checked = True Then 
			ReturnIndex = Val(optRates4.Tag)
		ElseIf optRates5.Checked = True Then 
			ReturnIndex = Val(optRates5.Tag)
		ElseIf optRates6.Checked = True Then 
			ReturnIndex = Val(optRates6.Tag)
		ElseIf optRates7.Checked = True Then 
			ReturnIndex = Val(optRates7.Tag)
		ElseIf optRates8.Checked = True Then 
			ReturnIndex = Val(optRates8.Tag)
		ElseIf optRates9.Checked = True Then 
			ReturnIndex = Val(optRates9.Tag)
		ElseIf optRates10.Checked = True Then 
			ReturnIndex = Val(optRates10.Tag)
		End If
		
	End Sub


    Private Sub frmChlRates_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags in Keys sit above the low 16 bits (Shift &H10000, Control &H20000, Alt
        ' &H40000). Integer division by &H10000 therefore leaves 1, 2, 4 or their sum. For
        ' example, Ctrl+Escape gives KeyData &H2001B, so Shift is 2.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only Escape has an action; the other listed keys match a case that does nothing.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left

            Case System.Windows.Forms.Keys.Right

            Case System.Windows.Forms.Keys.Up

            Case System.Windows.Forms.Keys.Down

            Case System.Windows.Forms.Keys.Tab

            Case System.Windows.Forms.Keys.Return

            Case System.Windows.Forms.Keys.Escape
                ' Escape reuses the Cancel handler, so both close the form the same way.
                cmdCancel.PerformClick()
        End Select
    End Sub

    Private Sub frmChlRates_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The chain below compares each button's Tag value with the channel's stored rate and
        ' checks the first match. If none matches, no button is checked here.
        Dim ii As Short

        'THIS WILL CHECK THE CURRENT SELECTION
        If Val(optRates0.Tag) = SampleRate(SelectedChannel).SampleRate Then
            optRates0.Checked = True
        ElseIf Val(optRates1.Tag) = SampleRate(SelectedChannel).SampleRate Then
            optRates1.Checked = True
        ElseIf Val(optRates2.Tag) = SampleRate(SelectedChannel).SampleRate Then
            optRates2.Checked = True
        ElseIf Val(optRates3.Tag) = SampleRate(SelectedChannel).SampleRate Then
            optRates3.Checked = True
        ElseIf Val(optRates4.Tag) = SampleRate(SelectedChannel).SampleRate Then
            optRates4.Checked = True
        ElseIf Val(optRates5.Tag) = SampleRate(SelectedChannel).SampleRate Then
            optRates5.Checked = True
        ElseIf Val(optRates6.Tag) = SampleRate(SelectedChannel).SampleRate Then
            optRates6.Checked = True
        ElseIf Val(optRates7.Tag) = SampleRate(SelectedChannel).SampleRate Then
            optRates7.Checked = True
        ElseIf Val(optRates8.Tag) = SampleRate(SelectedChannel).SampleRate Then
            optRates8.Checked = True
        ElseIf Val(optRates9.Tag) = SampleRate(SelectedChannel).SampleRate Then
            optRates9.Checked = True
        ElseIf Val(optRates10.Tag) = SampleRate(SelectedChannel).SampleRate Then
            optRates10.Checked = True
        End If

        ' Select Case runs only the first matching case, and only two branches change the form.
        ' Channel 200 falls in 192 To 223 and disables buttons 8 to 10. Channel 300 falls in Is >
        ' 255 and disables buttons 9 and 10. Every other channel keeps the enabled state set in
        ' the designer.
        Select Case SelectedChannel
            Case 0 To 2 'GRP-110
                For ii = 8 To MAXSAMPLERATES
                Next ii
            Case 64 To 69 'GRP-210 1-6
                'Do Nothing
            Case 83, 84 'ALL GRP-410, GRP-700
                'Do Nothing
            Case 70 'PID-113
                For ii = 0 To MAXSAMPLERATES
                Next ii
            Case 78 'GRP-300
                'Do Nothing
            Case 71 To 77, 79 To 111 'GRP-200 7-13
                For ii = 5 To MAXSAMPLERATES
                Next ii
            Case 112 To 127 'GRP-200 48
                For ii = 7 To MAXSAMPLERATES
                Next ii
            Case 128 To 191 'AI-110
                'Do Nothing
            Case 192 To 223 'GRP-500
                ' Setting Enabled to False does not clear Checked, so a button matched above stays
                ' selected.
                optRates8.Enabled = False
                optRates9.Enabled = False
                optRates10.Enabled = False
            Case 224 To 255 'AI-116
                For ii = 7 To MAXSAMPLERATES
                Next ii
            Case Is > 255 'VSTwo
                optRates9.Enabled = False
                optRates10.Enabled = False
        End Select

    End Sub


	Private Sub optRates_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRates0.CheckedChanged, optRates1.CheckedChanged, optRates2.CheckedChanged, optRates3.CheckedChanged, optRates4.CheckedChanged, optRates5.CheckedChanged, optRates6.CheckedChanged, optRates7.CheckedChanged, optRates8.CheckedChanged, optRates9.CheckedChanged, optRates10.CheckedChanged
		If eventSender.Checked Then
			Select Case SelectedChannel
				Case 70 'PID-113
			End Select
		End If
	End Sub

End Class
