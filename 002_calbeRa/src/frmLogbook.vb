''' <summary>
''' Shows the logbook for the engine file selected by FID and CID in Folder. When the form loads,
''' DisplayData fills the header labels, eight list rows of per-channel limit statistics, and totals
''' for running time and distance. ConvertTime turns millisecond counts into "h:mm:ss.ss" text for
''' both the rows and the running-time label. Pressing Escape closes the form.
''' </summary>
Friend Class frmLogbook
    Inherits System.Windows.Forms.Form

    Public Sub DisplayData()

        ' An error at any step stops filling here, and the handler shows a message, so labels and
        ' rows set before it stay as they are.
        On Error GoTo ErrorHandler

        Dim channel As Short
        Dim I As Short
        Dim LItem As ListViewItem
        Dim myString As String

        Dim Distance As Integer

        Text = "Engine Logbook "
        lblName.Text = "Name : " & RTrim(Folder(FID).File(CID).EngineName) & "  -  Serial : " & Format(Folder(FID).File(CID).EngineNumber, "0000")
        lblStart.Text = "Start : " & modGlobals.ConvertSystemTime(Folder(FID).File(CID).HighStartTime, Folder(FID).File(CID).LowStartTime, LocaleTimeFormat)
        lblEnd.Text = "Stop : " & Folder(FID).File(CID).LongFileDate

        ' Clearing first means a repeated DisplayData call replaces the rows rather than appending
        ' a second set.
        lvwLogBook.Items.Clear()

        ' Logbook always has eight entries, 0 to 7. Each row shows the channel label, limit,
        ' maximum, longest time above the limit and total time.
        For I = 0 To 7

            'Channel info
            channel = Folder(FID).File(CID).Logbook(I).Channel

            'List item
            LItem = lvwLogBook.Items.Add("")
            ' Tag keeps the entry index, so a row still maps to its Logbook slot after sorting.
            LItem.Tag = I
            LItem.ImageIndex = 0
            LItem.Text = RTrim(ChannelDef(channel).Label)

            'Limit
            If (Folder(FID).File(CID).Logbook(I).Config And 1) > 0 Then
                'Less Than
                If IsCompact Then
                    ' Bit 0 of Config set gives a "<" limit, and clear gives ">". In compact mode
                    ' the limit is multiplied by 10 and passed to ConvertTemp. Otherwise
                    ' FormatDecimal is used, with a space after the sign.
                    myString = "<" & ConvertTemp(Folder(FID).File(CID).Logbook(I).Limit * 10, 0)
                Else
                    myString = "< " & FormatDecimal(Folder(FID).File(CID).Logbook(I).Limit)
                End If
            Else
                If IsCompact Then
                    myString = ">" & ConvertTemp(Folder(FID).File(CID).Logbook(I).Limit * 10, 0)
                Else
                    myString = "> " & FormatDecimal(Folder(FID).File(CID).Logbook(I).Limit)
                End If
            End If
            LItem.SubItems.Add(myString)

            'Maximums
            LItem.SubItems.Add(FormatDecimal(Folder(FID).File(CID).LogbookData(I).Maximums))

            'Longest
            LItem.SubItems.Add(ConvertTime(Folder(FID).File(CID).LogbookData(I).AboveLimit))

            'Total Time
            LItem.SubItems.Add(ConvertTime(Folder(FID).File(CID).LogbookData(I).TotalTime))

        Next

        'Running time
        lblTime.Text = "Engine has run for " & LTrim(ConvertTime(Folder(FID).File(CID).TotalTime * 1000)) & " minutes (" & LTrim(ConvertTime(Folder(FID).File(CID).LoadTime * 1000)) & " under full load)"

        'Totalizers
        Distance = Folder(FID).File(CID).TotalDistance + Folder(FID).File(CID).LastDistance
        ' Bit 0 of MetricUnits picks km; Distance is in metres or feet, divided by 1000 for km or
        ' 5280 for miles, so 5280 shows "1.00" miles.
        If Folder(FID).File(CID).MetricUnits And 1 Then
            lblDistance.Text = "Engine has run for " & _
            Format(Distance / 1000, "0.00") & " km, Total Revs : " & _
            Folder(FID).File(CID).TotalRevs & _
            ", Max RPM : " & Folder(FID).File(CID).MaximumRPM
        Else
            lblDistance.Text = "Engine has run for " & _
            Format(Distance / 5280, "0.00") & " miles, Total Revs : " & _
            Folder(FID).File(CID).TotalRevs & _
            ", Max RPM : " & Folder(FID).File(CID).MaximumRPM
        End If

        Exit Sub

ErrorHandler:
        MsgBox("Unable to display logbook data: " & Err.Description, MsgBoxStyle.Exclamation)

    End Sub

    ''' <summary>
    ''' Takes milliseconds. For example, 3,723,500 gives 1 hour, leaving 123,500, which gives 2
    ''' minutes, leaving 3,500, which shows as "03.50". The result is "1:02:03.50".
    ''' </summary>
    Function ConvertTime(ByVal t As Integer) As String

        On Error GoTo ErrorHandler

        Dim Hours As Short
        Dim Minutes As Short
        Dim Seconds As Integer

        ' Int rounds down before Abs, so each part is a whole count.
        Hours = System.Math.Abs(CInt(Int(t / (3600 * 1000))))
        t = System.Math.Abs(CInt(t Mod (3600 * 1000)))
        Minutes = System.Math.Abs(CInt(Int(t / (60 * 1000))))
        Seconds = System.Math.Abs(CInt(t Mod (60 * 1000)))

        ' Str puts a leading space before positive numbers, and LTrim removes it.
        ConvertTime = LTrim(Str(Hours)) & ":" & Format(Minutes, "00") & ":" & Format(Seconds / 1000, "00.00")

        Exit Function

ErrorHandler:
        ' Any error during conversion returns " --- " instead of passing the error to DisplayData.
        ConvertTime = " --- "

    End Function

    Private Sub frmLogbook_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only Escape is acted on, and it closes the form.
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub frmLogbook_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call DisplayData()
    End Sub

End Class
