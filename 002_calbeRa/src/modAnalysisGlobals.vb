Option Strict Off
Option Explicit On

''' <summary>
''' Small globals of the analysis program that its forms share; the shared ones are in the
''' setup program's modGlobals, which this project links.
''' </summary>
Module modAnalysisGlobals

    ' Report types as stored in eData().Type (see modExcelReports.CurrentType).
    Public Enum eReport As Short
        lap = 0
        [global] = 1
        Split = 2
        events = 3
        track = 4
    End Enum

    ' Icon index of each report type in frmOpenReports.ImageList1.
    Public Enum eType As Short
        lap = 0
        [global] = 1
        Split = 2
        events = 3
        track = 4
    End Enum

    ' Sheet types of frmReportSetup, in the order of its ImageList1 icons (eData().Type 0 to 4).
    Public Enum SheetType As Short
        FastestLap = 0
        ChannelSheet = 1
        GroupWorksheet = 2
        ConstantsWorksheet = 3
        FTchart = 4
    End Enum

    ' Set False by the analysis program before it opens the calibration window.
    Public ConfigFlag As Boolean

    ' The analysis program has no logger link: USBConnected stays False, so the calibration
    ' window never reads live values from DataBuffer.
    Public USBConnected As Boolean
    Public DataBuffer(64) As Integer
    Public CurrentLCU As Integer

    ' Folder of the last *.CWP weather file imported into the setup sheet.
    Public WeatherDirectory As String = ""

    ' Logbook limits shown in the compact form.
    Public IsCompact As Boolean

    ' Long (True) or short (False) date for times converted with ConvertSystemTime.
    Public LocaleTimeFormat As Boolean = True

    ' User split distances from the lap start; the first 0 ends the list.
    Public UserSegments(7) As Single

    ' Sets the graph colours from the chosen theme: 0 white, 1 black, 2 the custom colours.
    Public Sub SetColorTheme()
        Select Case ColorTheme
            Case 1
                BackgroundColor = Color.Black
                ForegroundColor = Color.White
            Case 2
                BackgroundColor = Color.FromArgb(CustomBackground)
                ForegroundColor = Color.FromArgb(CustomForeground)
            Case Else
                BackgroundColor = Color.White
                ForegroundColor = Color.Black
        End Select
    End Sub

    ' Formats a temperature given in tenths of a degree with the given number of decimals.
    Public Function ConvertTemp(ByVal Value As Single, ByVal Decimals As Short) As String
        ConvertTemp = Format(Value / 10, "F" & Decimals)
    End Function

    Public Sub ShowMessage(ByVal Message As String, ByVal Style As MsgBoxStyle)
        MsgBox(Message, Style, My.Application.Info.Title)
    End Sub

End Module
