' Lets the user edit a 20-entry color palette shown as colored labels. On load, each label from
' lblcolor0 to lblColor19 takes its color from the shared ColorPalette array. Clicking a label
' asks frmMDIForm.GetPaletteColor for a replacement color, and that changes only the label.
' Nothing reaches ColorPalette or the registry until OK copies every label color back into the
' array and saves all 20 values with SaveSetting. Label indexes and array indexes match one to
' one, so adding a color means changing the load, click and OK code together.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmEditPalette
    Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Closes without copying the label colors back, so changes made since load are dropped and
	''' ColorPalette keeps its earlier values.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Me.Close()
	End Sub
	
	
	''' <summary>
	''' Order matters: the array is filled from the labels first, and the loop below then saves the
	''' array, so the stored values are exactly what the labels show.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' ToArgb packs alpha, red, green and blue into one signed Integer, the same form that
		' Color.FromArgb reads back in the Load handler, so saved colors come back unchanged.
		ColorPalette(0) = Me.lblcolor0.BackColor.ToArgb
		ColorPalette(1) = Me.lblColor1.BackColor.ToArgb
		ColorPalette(2) = Me.lblColor2.BackColor.ToArgb
		ColorPalette(3) = Me.lblColor3.BackColor.ToArgb
		ColorPalette(4) = Me.lblColor4.BackColor.ToArgb
		ColorPalette(5) = Me.lblColor5.BackColor.ToArgb
		ColorPalette(6) = Me.lblColor6.BackColor.ToArgb
		ColorPalette(7) = Me.lblColor7.BackColor.ToArgb
		ColorPalette(8) = Me.lblColor8.BackColor.ToArgb
		ColorPalette(9) = Me.lblColor9.BackColor.ToArgb
		ColorPalette(10) = Me.lblColor10.BackColor.ToArgb
		ColorPalette(11) = Me.lblColor11.BackColor.ToArgb
		ColorPalette(12) = Me.lblColor12.BackColor.ToArgb
		ColorPalette(13) = Me.lblColor13.BackColor.ToArgb
		ColorPalette(14) = Me.lblColor14.BackColor.ToArgb
		ColorPalette(15) = Me.lblColor15.BackColor.ToArgb
		ColorPalette(16) = Me.lblColor16.BackColor.ToArgb
		ColorPalette(17) = Me.lblColor17.BackColor.ToArgb
		ColorPalette(18) = Me.lblColor18.BackColor.ToArgb
		ColorPalette(19) = Me.lblColor19.BackColor.ToArgb
		' Each loop pass writes one value into the palette section of the application's registry
		' settings.
		Dim i As Short
		For i = 0 To 19
			' Format pads the index to two digits, so i = 7 gives the key "Color07". The value is
			' stored as text; for example, opaque red (ARGB FF FF 00 00) is saved as "-65536",
			' because the set top bit makes the Integer negative.
			VB.SaveSetting("Power to Win 9.0\Analysis", "UserOptions\Palette", "Color" & Format(i, "00"), CStr(ColorPalette(i)))
		Next i
		' The form closes only after all 20 keys are written; if SaveSetting raises an error, the
		' form stays open.
		Me.Close()
	End Sub
	
	
	Private Sub frmEditPalette_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		' KeyCode carries no modifier bits, so its value fits in a Short here.
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
				
			Case System.Windows.Forms.Keys.Right
				
			Case System.Windows.Forms.Keys.Up
				
			Case System.Windows.Forms.Keys.Down
				
			Case System.Windows.Forms.Keys.Tab
				
			Case System.Windows.Forms.Keys.Return
				
			' Escape goes through the Cancel button's click, so it acts the same as pressing that
			' button.
			Case System.Windows.Forms.Keys.Escape 'Close Window
				cmdCancel.PerformClick()
		End Select
	End Sub
	
    Private Sub frmEditPalette_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' If any line below raises an error, control jumps to LoadError and Resume L0 exits.
        ' Labels after the failing one keep their designer colors and captions, and no message is
        ' shown.
        On Error GoTo LoadError
        ' FromArgb reads the stored Integer as a full ARGB value, alpha included, which is the
        ' exact reverse of the ToArgb call in OK.
        lblcolor0.BackColor = System.Drawing.Color.FromArgb(ColorPalette(0))
        ' The captions use the same two-digit numbering as the registry keys written in OK, so
        ' caption "Color 05" matches key "Color05".
        Label0.Text = "Color 00"
        lblColor1.BackColor = System.Drawing.Color.FromArgb(ColorPalette(1))
        label1.Text = "Color 01"
        lblColor2.BackColor = System.Drawing.Color.FromArgb(ColorPalette(2))
        Label2.Text = "Color 02"
        lblColor3.BackColor = System.Drawing.Color.FromArgb(ColorPalette(3))
        Label3.Text = "Color 03"
        lblColor4.BackColor = System.Drawing.Color.FromArgb(ColorPalette(4))
        Label4.Text = "Color 04"
        lblColor5.BackColor = System.Drawing.Color.FromArgb(ColorPalette(5))
        Label5.Text = "Color 05"
        lblColor6.BackColor = System.Drawing.Color.FromArgb(ColorPalette(6))
        Label6.Text = "Color 06"
        lblColor7.BackColor = System.Drawing.Color.FromArgb(ColorPalette(7))
        Label7.Text = "Color 07"
        lblColor8.BackColor = System.Drawing.Color.FromArgb(ColorPalette(8))
        Label8.Text = "Color 08"
        lblColor9.BackColor = System.Drawing.Color.FromArgb(ColorPalette(9))
        Label9.Text = "Color 09"
        lblColor10.BackColor = System.Drawing.Color.FromArgb(ColorPalette(10))
        Label10.Text = "Color 10"
        lblColor11.BackColor = System.Drawing.Color.FromArgb(ColorPalette(11))
        Label11.Text = "Color 11"
        lblColor12.BackColor = System.Drawing.Color.FromArgb(ColorPalette(12))
        Label12.Text = "Color 12"
        lblColor13.BackColor = System.Drawing.Color.FromArgb(ColorPalette(13))
        Label13.Text = "Color 13"
        lblColor14.BackColor = System.Drawing.Color.FromArgb(ColorPalette(14))
        Label14.Text = "Color 14"
        lblColor15.BackColor = System.Drawing.Color.FromArgb(ColorPalette(15))
        Label15.Text = "Color 15"
        lblColor16.BackColor = System.Drawing.Color.FromArgb(ColorPalette(16))
        Label16.Text = "Color 16"
        lblColor17.BackColor = System.Drawing.Color.FromArgb(ColorPalette(17))
        Label17.Text = "Color 17"
        lblColor18.BackColor = System.Drawing.Color.FromArgb(ColorPalette(18))
        Label18.Text = "Color 18"
        lblColor19.BackColor = System.Drawing.Color.FromArgb(ColorPalette(19))
        Label19.Text = "Color 19"
' L0 is the single exit point for both normal completion and the error path.
L0:
        Exit Sub
LoadError: 
        Resume L0
    End Sub
	

	''' <summary>
	''' Passes the label's current color and puts whatever GetPaletteColor returns straight onto the
	''' label; the color is kept only if OK is pressed later.
	''' </summary>
	Private Sub lblcolor0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcolor0.Click
		lblcolor0.BackColor = frmMDIForm.GetPaletteColor(lblcolor0.BackColor)
	End Sub
	
	
	''' <summary>
	''' Each of these handlers works the same way for its own label. The Handles clause, not the
	''' method name, ties a handler to its label, so these lowercase names still bind to lblColorN.
	''' </summary>
	Private Sub lblcolor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor1.Click
		lblColor1.BackColor = frmMDIForm.GetPaletteColor(lblColor1.BackColor)
	End Sub
	
	
	Private Sub lblcolor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor2.Click
		lblColor2.BackColor = frmMDIForm.GetPaletteColor(lblColor2.BackColor)
	End Sub
	
	
	Private Sub lblcolor3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor3.Click
		lblColor3.BackColor = frmMDIForm.GetPaletteColor(lblColor3.BackColor)
	End Sub
	
	
	Private Sub lblcolor4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor4.Click
		lblColor4.BackColor = frmMDIForm.GetPaletteColor(lblColor4.BackColor)
	End Sub
	
	
	Private Sub lblcolor5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor5.Click
		lblColor5.BackColor = frmMDIForm.GetPaletteColor(lblColor5.BackColor)
	End Sub
	
	
	Private Sub lblcolor6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor6.Click
		lblColor6.BackColor = frmMDIForm.GetPaletteColor(lblColor6.BackColor)
	End Sub
	
	
	Private Sub lblcolor7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor7.Click
		lblColor7.BackColor = frmMDIForm.GetPaletteColor(lblColor7.BackColor)
	End Sub
	
	
	Private Sub lblcolor8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor8.Click
		lblColor8.BackColor = frmMDIForm.GetPaletteColor(lblColor8.BackColor)
	End Sub
	
	
	Private Sub lblcolor9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor9.Click
		lblColor9.BackColor = frmMDIForm.GetPaletteColor(lblColor9.BackColor)
	End Sub
	
	
	Private Sub lblcolor10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor10.Click
		lblColor10.BackColor = frmMDIForm.GetPaletteColor(lblColor10.BackColor)
	End Sub
	
	
	Private Sub lblcolor11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor11.Click
		lblColor11.BackColor = frmMDIForm.GetPaletteColor(lblColor11.BackColor)
	End Sub
	
	
	Private Sub lblcolor12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor12.Click
		lblColor12.BackColor = frmMDIForm.GetPaletteColor(lblColor12.BackColor)
	End Sub
	
	
	Private Sub lblcolor13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor13.Click
		lblColor13.BackColor = frmMDIForm.GetPaletteColor(lblColor13.BackColor)
	End Sub
	
	
	Private Sub lblcolor14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor14.Click
		lblColor14.BackColor = frmMDIForm.GetPaletteColor(lblColor14.BackColor)
	End Sub
	
	
	Private Sub lblcolor15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor15.Click
		lblColor15.BackColor = frmMDIForm.GetPaletteColor(lblColor15.BackColor)
	End Sub
	
	
	Private Sub lblcolor16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor16.Click
		lblColor16.BackColor = frmMDIForm.GetPaletteColor(lblColor16.BackColor)
	End Sub
	
	
	Private Sub lblcolor17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor17.Click
		lblColor17.BackColor = frmMDIForm.GetPaletteColor(lblColor17.BackColor)
	End Sub
	
	
	Private Sub lblcolor18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor18.Click
		lblColor18.BackColor = frmMDIForm.GetPaletteColor(lblColor18.BackColor)
	End Sub
	
	
	''' <summary>
	''' lblColor19 maps to ColorPalette(19), the highest index that OK's loop saves.
	''' </summary>
	Private Sub lblcolor19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor19.Click
		lblColor19.BackColor = frmMDIForm.GetPaletteColor(lblColor19.BackColor)
	End Sub
End Class
