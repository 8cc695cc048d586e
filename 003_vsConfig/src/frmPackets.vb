Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D

Friend Class frmPackets
	Inherits System.Windows.Forms.Form
	
    Public Sub ShowPackets()
        Dim j As Short
        Dim i As Short

        Dim x As Integer
        Dim y As Integer
        Dim offset As Integer
        Dim yOffset As Integer

        offset = 0
        yOffset = 0
        ' Thirty-two columns 400 apart give a final offset of 12800.
        For i = 0 To 31
            offset = offset + 400
        Next

        y = 400
        x = 0
        For i = 0 To 31
            ' Sixteen rows, 250 apart, starting at 400.
            For j = 0 To 15
                y = y + 250
            Next
            ' Resetting y to 400 after each column makes every column start its rows at the same
            ' height; without it, y would keep growing past 4400 (400 + 16 × 250).
            y = 400
            ' The x step of 400 matches the offset spacing, so after 32 columns x is 12800.
            x = x + 400
        Next

    End Sub
	
	Private Sub frmPackets_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Runs the layout pass once, when the form first loads.
        ShowPackets()
	End Sub
End Class
