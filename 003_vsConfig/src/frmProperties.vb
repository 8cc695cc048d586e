Friend Class frmProperties
	Inherits System.Windows.Forms.Form

	' LCU configuration of the connected logger, as UsbDevice reads it from the logger memory.
	Private Sub frmProperties_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim dev As DataLogger.UsbDevice = DataLogger.UsbDevice.Instance
		lblValues.Text = Format(dev.LcuNumber, "000") & vbCrLf & _
			dev.FirmwareVersion & vbCrLf & _
			Hex(dev.Checksum) & "H" & vbCrLf & _
			Format(dev.MemoryUsed, "00.00") & " KB" & vbCrLf & _
			dev.TotalMemory & " KB" & vbCrLf & _
			dev.LcuClock.ToString() & vbCrLf & _
			dev.Stbc & vbCrLf & _
			dev.ConfigurationId & vbCrLf & _
			dev.Version
	End Sub
End Class
