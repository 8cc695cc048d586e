' Keeps one Excel automation session in module-level state and uses it to read and write cells of
' the first worksheet of a calibration library workbook. OpenExcelLibrary must run first: it
' starts Excel, opens the workbook, stores the application, workbook and sheet, and sets
' ExcelLoaded. WriteToExcel and ReadFromExcel then go through ws. CloseExcel quits Excel and
' clears that state.
Imports Microsoft.Office.Interop

Module modExcelCals

    Structure ExcelCalRecord
        Dim Name As String
        Dim PartNumber As String
        Dim Range As String
        Dim Units As String
        Dim Type As String
        Dim Count As Short
        ''' <summary>
        ''' With VBFixedArray(16) both arrays have upper bound 16, so 17 elements (0 to 16), but
        ''' they stay Nothing until Initialize runs.
        ''' </summary>
        <VBFixedArray(16)> Dim bv() As Short
        <VBFixedArray(16)> Dim cv() As Single
        ''' <summary>
        ''' Must be called on each new record before bv or cv is indexed, because a structure does
        ''' not run it by itself.
        ''' </summary>
        Public Sub Initialize()
            ReDim bv(16)
            ReDim cv(16)
        End Sub
    End Structure

    Structure ExcelHeader
        Dim Description As String
        Dim Version As String
        Dim FileDate As String
        Dim Count As Short
    End Structure

    Private xl As Excel.Application
    Public wb As Excel.Workbook
    Public ws As Excel.Worksheet
    Public ra As Excel.Range
    Public ExcelFileName As String
    Public ExcelLoaded As Boolean
    Public ExcelVersion As String
    Public ExcelDoNotWarn As Boolean

    Private Const AUTOMATIC As Short = &H1
    Private Const MANUAL As Short = &H2
    Private Const NONE As Short = &H0

    Private Const ExcelLibraryName As String = "QD2 Calibration Library.xls"
    ''' <summary>
    ''' The install folder, the root of the default directories (ReadDirectoryData).
    ''' </summary>
    Private path As String = "C:\" & AppPath

    Public ImportHeader As ExcelHeader
    Public ImportData() As ExcelCalRecord
    Public LibraryChannel As Short

    Public Const HEADERSTART As Short = &H2
    Public Const DATASTART As Short = &HC
    Public Const CALIBRATION As Short = &H14
    Public Const CALIBRATIONSPACING As Short = &H3

    ''' <summary>
    ''' Only 1 to 5 map to A1 through E1; any other value, including 0 or negatives, gives F1.
    ''' </summary>
    Public Function GetCol(ByVal c As Short) As String
        Select Case c
            Case 1
                Return "A1"
            Case 2
                Return "B1"
            Case 3
                Return "C1"
            Case 4
                Return "D1"
            Case 5
                Return "E1"
            Case Else
                Return "F1"
        End Select
    End Function
    ''' <summary>
    ''' Only 1 to 7 map to A1 through A7; any other value gives A8.
    ''' </summary>
    Public Function GetRow(ByVal r As Short) As String
        Select Case r
            Case 1
                Return "A1"
            Case 2
                Return "A2"
            Case 3
                Return "A3"
            Case 4
                Return "A4"
            Case 5
                Return "A5"
            Case 6
                Return "A6"
            Case 7
                Return "A7"
            Case Else
                Return "A8"
        End Select
    End Function

    Public Sub CloseExcel()
        ' Only acts on a fully opened session; a partly started instance is cleaned up by
        ' OpenExcelLibrary's error handler instead.
        If ExcelLoaded Then
            xl.Quit()
            ra = Nothing
            ws = Nothing
            wb = Nothing
            xl = Nothing
            ExcelLoaded = False
        End If
    End Sub
    Public Sub OpenExcelLibrary()
        Dim i As Short
        On Error GoTo err_handler
        ExcelFileName = path & "\Libs\" & ExcelLibraryName
        If FileExists(ExcelFileName) Then
            ' A second call while loaded does nothing, so the existing workbook is kept.
            If Not ExcelLoaded Then
                xl = CreateObject("excel.application")
                ExcelVersion = xl.Version & " - " & xl.Path
                ' ReadOnly is passed as False and IgnoreReadOnlyRecommended as True, so the
                ' workbook opens for writing.
                wb = xl.Workbooks.Open(ExcelFileName, , False, , , , True, , , , , , , , )
                ws = wb.Worksheets(1)
                ExcelLoaded = True
                System.Windows.Forms.Application.DoEvents()
            End If
        Else
            MsgBox("Error : Calibration Library not found", MsgBoxStyle.Exclamation, "Open Library")
        End If
        Exit Sub
err_handler:
        ' For error 282 the failing statement is retried up to 15 times, with DoEvents between
        ' tries; i starts at 0 on each call.
        If Err.Number = 282 And i < 15 Then
            i = i + 1
            System.Windows.Forms.Application.DoEvents()
            Resume
        End If
        ' Once the user ticks DontAsk, later open failures in this session raise no alert.
        If Not ExcelDoNotWarn Then
            Alert.Caption = "Open Excel"
            Alert.Label = "Error: " & Err.Number & " -  " & Err.Description
            frmAlert.ShowDialog()
            If Alert.DontAsk Then ExcelDoNotWarn = True
        End If
        ' An Excel instance created before the failure is quit here, so no hidden process stays
        ' behind.
        If Not ExcelLoaded AndAlso xl IsNot Nothing Then
            xl.Quit()
            ws = Nothing
            wb = Nothing
            xl = Nothing
        End If
    End Sub
    Public Function WriteToExcel(ByVal row As Short, ByVal col As Short, ByVal txt As String, ByVal fg As Boolean) As Boolean
        On Error GoTo err_handler
        ' ra is left pointing at the written cell, and the function returns False on any error,
        ' such as ws still being Nothing.
        ra = ws.Cells(row, col)
        ra.Value = txt
        ra.Font.Bold = fg
        WriteToExcel = True
        Exit Function
err_handler:
    End Function
    Public Function ReadFromExcel(ByVal row As Short, ByVal col As Short) As String
        On Error GoTo err_handler
        ' Any failure, including calling this before the library is open, gives an empty string.
        ReadFromExcel = ws.Cells(row, col).Value
        Exit Function
err_handler:
        ReadFromExcel = ""
    End Function

End Module
