' Stand-in for Microsoft.Office.Interop.Excel (no Excel and no COM here): the types the program
' calls. A workbook keeps its cells in memory; SaveAs writes them as tab-separated text, one row
' a line, and Workbooks.Open reads such a file back.
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' xlVAlignCenter carries the same value as xlHAlignCenter.
    ''' </summary>
    Public Enum XlVAlign
        xlVAlignCenter = -4108
    End Enum

    Public Enum XlHAlign
        xlHAlignCenter = -4108
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
    End Enum

    Public Class Application
        Public Property DisplayAlerts As Boolean = True
        Public Property UserControl As Boolean
        Public ReadOnly Property Workbooks As New Workbooks

        ' Answers like an installed Excel 2016.
        Public ReadOnly Property Version As String
            Get
                Return "16.0"
            End Get
        End Property

        ''' <summary>
        ''' Empty here, while Excel's Quit closes the application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Return New Workbook
        End Function

        Public Function Open(Filename As String) As Workbook
            Dim wb As New Workbook
            Dim sheet As Worksheet = wb.Worksheets(1)
            Dim lines As String() = File.ReadAllLines(Filename, Encoding.UTF8)
            For r As Integer = 0 To lines.Length - 1
                Dim fields As String() = lines(r).Split(ControlChars.Tab)
                For c As Integer = 0 To fields.Length - 1
                    If fields(c) <> "" Then sheet.Cells(r + 1, c + 1) = fields(c)
                Next
            Next
            Return wb
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As New Sheets

        ''' <summary>
        ''' Every argument except Filename is ignored, FileFormat included. The first sheet is
        ''' written from A1 to its last used row and column, with empty cells as empty fields. Excel
        ''' instead saves in the format asked for.
        ''' </summary>
        Public Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing,
                          Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing,
                          Optional AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange, Optional ConflictResolution As Object = Nothing,
                          Optional AddToMru As Object = Nothing, Optional TextCodepage As Object = Nothing, Optional TextVisualLayout As Object = Nothing,
                          Optional Local As Object = Nothing)
            Dim sheet As Worksheet = Worksheets(1)
            Dim text As New StringBuilder
            For r As Integer = 1 To sheet.LastRow
                Dim fields As New List(Of String)
                For c As Integer = 1 To sheet.LastColumn
                    fields.Add(sheet.CellValue(r, c))
                Next
                text.Append(String.Join(ControlChars.Tab, fields)).Append(ControlChars.CrLf)
            Next
            File.WriteAllText(CStr(Filename), text.ToString, Encoding.UTF8)
        End Sub

        ''' <summary>
        ''' Empty here; Excel's Close closes the workbook and can save it first.
        ''' </summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly _sheet As New Worksheet

        ' A new workbook has one sheet.
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                ' Index is ignored, so Worksheets(2) or any sheet name also gives this sheet,
                ' where Excel fails for a sheet that does not exist.
                Return _sheet
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly _cells As New Dictionary(Of Point, String)

        Friend ReadOnly Property LastRow As Integer
            Get
                Return If(_cells.Count = 0, 0, _cells.Keys.Max(Function(p) p.Y))
            End Get
        End Property

        Friend ReadOnly Property LastColumn As Integer
            Get
                Return If(_cells.Count = 0, 0, _cells.Keys.Max(Function(p) p.X))
            End Get
        End Property

        Friend Property CellValue(row As Integer, column As Integer) As String
            Get
                Dim v As String = Nothing
                Return If(_cells.TryGetValue(New Point(column, row), v), v, "")
            End Get
            Set(value As String)
                _cells(New Point(column, row)) = value
            End Set
        End Property

        ' A cell by its address, such as "C7".
        Default Public ReadOnly Property Item(Address As String) As Range
            Get
                Return Range(Address)
            End Get
        End Property

        Public Function Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Dim parts As String() = CStr(Cell1).Split(":"c)
            Dim first As Point = ParseAddress(parts(0))
            Dim last As Point = If(parts.Length > 1, ParseAddress(parts(1)), first)
            Return New Range(Me, first, last)
        End Function

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, New Point(1, 1), New Point(16384, 1048576))
            End Get
        End Property

        Public ReadOnly Property UsedRange As Range
            Get
                ' From the first used cell to the last, as in Excel.
                If _cells.Count = 0 Then Return New Range(Me, New Point(1, 1), New Point(1, 1))
                Return New Range(Me, New Point(_cells.Keys.Min(Function(p) p.X), _cells.Keys.Min(Function(p) p.Y)), New Point(LastColumn, LastRow))
            End Get
        End Property

        ' "AB12" gives column 28, row 12.
        Private Shared Function ParseAddress(address As String) As Point
            Dim column As Integer = 0
            Dim i As Integer = 0
            address = address.Trim.ToUpperInvariant
            While i < address.Length AndAlso Char.IsLetter(address(i))
                column = column * 26 + (AscW(address(i)) - 64)
                i += 1
            End While
            ' A "$" as in "$B$3" is not skipped, so CInt fails on it; Excel accepts absolute
            ' addresses.
            Return New Point(column, CInt(address.Substring(i)))
        End Function
    End Class

    Public Class Font
        Public Property Bold As Object
    End Class

    Public Class Range
        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _first As Point
        Private ReadOnly _last As Point
        Private ReadOnly _rowsOnly As Boolean

        Friend Sub New(sheet As Worksheet, first As Point, last As Point, Optional rowsOnly As Boolean = False)
            _sheet = sheet
            _first = first
            _last = last
            _rowsOnly = rowsOnly
        End Sub

        ''' <summary>
        ''' These are kept only on this Range object and reach no cell or file, unlike Excel, which
        ''' applies them to the cells.
        ''' </summary>
        Public ReadOnly Property Font As New Font
        Public Property NumberFormat As Object
        Public Property VerticalAlignment As Object
        Public Property HorizontalAlignment As Object
        Public Property ColumnWidth As Object

        ' Cells(row, column), counted from 1 within this range.
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Dim p As New Point(_first.X + CInt(ColumnIndex) - 1, _first.Y + CInt(RowIndex) - 1)
                Return New Range(_sheet, p, p)
            End Get
            Set(value As Object)
                _sheet.CellValue(_first.Y + CInt(RowIndex) - 1, _first.X + CInt(ColumnIndex) - 1) = If(value Is Nothing, "", value.ToString)
            End Set
        End Property

        ' An empty cell's value is Nothing, as in Excel.
        Public Property Value As Object
            Get
                Dim v As String = _sheet.CellValue(_first.Y, _first.X)
                Return If(v = "", Nothing, v)
            End Get
            Set(value As Object)
                _sheet.CellValue(_first.Y, _first.X) = If(value Is Nothing, "", value.ToString)
            End Set
        End Property

        Public ReadOnly Property Text As String
            Get
                Return _sheet.CellValue(_first.Y, _first.X)
            End Get
        End Property

        Public ReadOnly Property Row As Integer
            Get
                Return _first.Y
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(_sheet, _first, _last, True)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Dim rowCount As Integer = _last.Y - _first.Y + 1
                Return If(_rowsOnly, rowCount, rowCount * (_last.X - _first.X + 1))
            End Get
        End Property
    End Class

End Namespace
