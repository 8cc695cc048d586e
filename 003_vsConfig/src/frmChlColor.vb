' Shows a dialog of twenty colour swatches filled from the shared ColorPalette array and reports
' the choice through the shared ReturnIndex: the selected swatch index on OK, or -1 on Cancel or
' Escape. Clicking a swatch records its index from the swatch's Tag and moves a "<<" marker beside
' it. The Default checkbox is enabled only when NumericFlag is set.
Option Strict Off
Option Explicit On
Friend Class frmChlColor
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Index of the selected swatch; Load resets it to 0, so OK without any click returns 0.
	''' </summary>
	Dim CurrentColor As Short
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		' -1 tells the caller that nothing was chosen.
		ReturnIndex = - 1
		Me.Close()
		
	End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        ReturnIndex = CurrentColor
        Me.Close()

    End Sub

    Private Sub frmChlColor_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 shifts the modifier bits down, so Shift+Esc gives 1; the
        ' value is not used afterwards.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Only Escape does anything, by routing through Cancel; the other listed keys have empty
        ' cases.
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

    Private Sub frmChlColor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' set color palette buttons to current colors
        picColor0.BackColor = System.Drawing.Color.FromArgb(ColorPalette(0))
        ' FromArgb with one integer reads the entry as a packed ARGB value, so an entry whose
        ' alpha byte is zero shows as transparent.
        picColor1.BackColor = System.Drawing.Color.FromArgb(ColorPalette(1))
        picColor2.BackColor = System.Drawing.Color.FromArgb(ColorPalette(2))
        picColor3.BackColor = System.Drawing.Color.FromArgb(ColorPalette(3))
        picColor4.BackColor = System.Drawing.Color.FromArgb(ColorPalette(4))
        picColor5.BackColor = System.Drawing.Color.FromArgb(ColorPalette(5))
        picColor6.BackColor = System.Drawing.Color.FromArgb(ColorPalette(6))
        picColor7.BackColor = System.Drawing.Color.FromArgb(ColorPalette(7))
        picColor8.BackColor = System.Drawing.Color.FromArgb(ColorPalette(8))
        picColor9.BackColor = System.Drawing.Color.FromArgb(ColorPalette(9))
        picColor10.BackColor = System.Drawing.Color.FromArgb(ColorPalette(10))
        picColor11.BackColor = System.Drawing.Color.FromArgb(ColorPalette(11))
        picColor12.BackColor = System.Drawing.Color.FromArgb(ColorPalette(12))
        picColor13.BackColor = System.Drawing.Color.FromArgb(ColorPalette(13))
        picColor14.BackColor = System.Drawing.Color.FromArgb(ColorPalette(14))
        picColor15.BackColor = System.Drawing.Color.FromArgb(ColorPalette(15))
        picColor16.BackColor = System.Drawing.Color.FromArgb(ColorPalette(16))
        picColor17.BackColor = System.Drawing.Color.FromArgb(ColorPalette(17))
        picColor18.BackColor = System.Drawing.Color.FromArgb(ColorPalette(18))
        picColor19.BackColor = System.Drawing.Color.FromArgb(ColorPalette(19))

        CurrentColor = 0

        If NumericFlag = True Then
            chkDefault.Enabled = True
        Else
            chkDefault.Enabled = False
        End If

        ' The marker stays hidden until a swatch is clicked, which sets Visible.
        Label1.Text = "<<"

    End Sub


    Private Sub picColor0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picColor15.Click, picColor14.Click, picColor13.Click, picColor12.Click, picColor11.Click, picColor10.Click, picColor9.Click, picColor8.Click, picColor7.Click, picColor6.Click, picColor5.Click, picColor4.Click, picColor3.Click, picColor2.Click, picColor19.Click, picColor18.Click, picColor17.Click, picColor16.Click, picColor1.Click, picColor0.Click

        ' Relies on each swatch's Tag holding its palette index; Option Strict Off allows the
        ' late-bound read and the conversion to Short.
        CurrentColor = sender.tag

        Dim pic As PictureBox = sender
        ' The marker sits 8 pixels right of the swatch: Left 40 and width 24 give 72. Frame1.Top
        ' is added because the swatches are positioned inside Frame1.
        Label1.Left = pic.Left + pic.Size.Width + 8
        Label1.Top = pic.Top + Frame1.Top
        Label1.Visible = True

    End Sub


End Class
