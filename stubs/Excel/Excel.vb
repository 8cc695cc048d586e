' Stand-in for Excel's automation interop, Microsoft.Office.Interop.Excel: only the members that calbeRa's
' modExcelReports.vb and vsConfig's modExcelCals.vb and frmImportCals.vb call. There is no Excel here.
' A workbook keeps its cells in memory, and its file is tab-separated text with one section a sheet: a line
' with the sheet's name, then a line "row<TAB>column<TAB>value" for each cell that holds a value (in a value,
' backslash, tab and line breaks are written \\, \t, \r and \n).
Namespace Microsoft.Office.Interop.Excel

    ''' <summary>Made by CreateObject("excel.application"): Mono's run-time library finds it by its ProgId.</summary>
    <ProgId("Excel.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Version As String = "stand-in"
        Public ReadOnly Property Path As String = IO.Path.GetDirectoryName(GetType(Application).Assembly.Location)
        Public ReadOnly Property Workbooks As New Workbooks

        ''' <summary>Nothing to end: a workbook lives as long as the program holds it.</summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        ''' <summary>Opens a workbook file this stand-in saved; the other arguments are Excel's and change nothing here.</summary>
        Public Function Open(ByVal Filename As String, Optional ByVal UpdateLinks As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing,
                             Optional ByVal Format As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing,
                             Optional ByVal IgnoreReadOnlyRecommended As Object = Nothing, Optional ByVal Origin As Object = Nothing, Optional ByVal Delimiter As Object = Nothing,
                             Optional ByVal Editable As Object = Nothing, Optional ByVal Notify As Object = Nothing, Optional ByVal Converter As Object = Nothing,
                             Optional ByVal AddToMru As Object = Nothing, Optional ByVal Local As Object = Nothing, Optional ByVal CorruptLoad As Object = Nothing) As Workbook
            Dim book As New Workbook(Filename)
            Dim sheet As Worksheet = Nothing
            For Each line As String In IO.File.ReadAllLines(Filename)
                Dim fields() As String = line.Split(ControlChars.Tab)
                If fields.Length = 1 Then
                    sheet = book.Worksheets.Add(line)
                Else
                    sheet.Values(Worksheet.Key(CInt(fields(0)), CInt(fields(1)))) = Regex.Unescape(fields(2))
                End If
            Next
            Return book
        End Function

        ''' <summary>A new workbook with three empty sheets, as Excel's default was.</summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim book As New Workbook(Nothing)
            For i As Integer = 1 To 3
                book.Worksheets.Add("Sheet" & i)
            Next
            Return book
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly FileName As String

        Public ReadOnly Property Worksheets As New Sheets

        Friend Sub New(ByVal fileName As String)
            Me.FileName = fileName
        End Sub

        ''' <summary>Saves the workbook when SaveChanges is True: to Filename if given, else to the file it came from.</summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing, Optional ByVal RouteWorkbook As Object = Nothing)
            If SaveChanges Is Nothing OrElse Not CBool(SaveChanges) Then Exit Sub
            Dim text As New Text.StringBuilder
            For Each sheet As Worksheet In Worksheets.List
                text.AppendLine(sheet.Name)
                For Each cell As KeyValuePair(Of Long, Object) In sheet.Values
                    Dim value As String = CStr(cell.Value).Replace("\", "\\").Replace(vbTab, "\t").Replace(vbCr, "\r").Replace(vbLf, "\n")
                    text.Append(cell.Key >> 20).Append(vbTab).Append(cell.Key And &HFFFFF).Append(vbTab).AppendLine(value)
                Next
            Next
            IO.File.WriteAllText(If(CStr(Filename), Me.FileName), text.ToString())
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly List As New List(Of Worksheet)

        ''' <summary>A sheet by its position, counted from 1, or by its name.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return List.Find(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return List(CInt(Index) - 1)
            End Get
        End Property

        Friend Function Add(ByVal name As String) As Worksheet
            Dim sheet As New Worksheet With {.Name = name}
            List.Add(sheet)
            Return sheet
        End Function
    End Class

    Public Class Worksheet
        ''' <summary>The cells that hold a value, by Key(row, column), so that they sort by row and then column.</summary>
        Friend ReadOnly Values As New SortedDictionary(Of Long, Object)

        Public Property Name As String

        ''' <summary>All cells of the sheet.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, -1)
            End Get
        End Property

        Friend Shared Function Key(ByVal row As Integer, ByVal column As Integer) As Long
            Return (CLng(row) << 20) Or column
        End Function
    End Class

    ''' <summary>One cell, or all cells of a sheet.</summary>
    Public Class Range
        Private ReadOnly Sheet As Worksheet
        Private ReadOnly Key As Long

        Public ReadOnly Property Font As New Font

        Friend Sub New(ByVal sheet As Worksheet, ByVal key As Long)
            Me.Sheet = sheet
            Me.Key = key
        End Sub

        ''' <summary>The cell at row and column of the sheet, both counted from 1.</summary>
        Default Public ReadOnly Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
            Get
                Return New Range(Sheet, Worksheet.Key(RowIndex, ColumnIndex))
            End Get
        End Property

        ''' <summary>The cell's value; Nothing when it is empty.</summary>
        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                Sheet.Values.TryGetValue(Key, v)
                Return v
            End Get
            Set(ByVal v As Object)
                If Key < 0 Then Throw New NotSupportedException("Only a single cell takes a value.")
                If v Is Nothing Then Sheet.Values.Remove(Key) Else Sheet.Values(Key) = v
            End Set
        End Property

        Public Sub Clear()
            If Key < 0 Then Sheet.Values.Clear() Else Sheet.Values.Remove(Key)
        End Sub
    End Class

    ''' <summary>The font of a range as set; the file keeps only values.</summary>
    Public Class Font
        Public Property Bold As Object
        Public Property Color As Object
    End Class
End Namespace
