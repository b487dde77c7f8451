' Stand-in for Microsoft.Office.Interop.Excel: Excel is a host program that can't be had here.
' It keeps the values and formulas the program writes into its cells and SaveAs writes them into
' an .xlsx through DocumentFormat.OpenXml. The formatting calls (bold, colours, borders, merge,
' alignment, autofit) are taken and do nothing. Only the members JalviNex calls.
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Spreadsheet
Imports System.Text.RegularExpressions

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlLineStyle
        xlContinuous = 1
    End Enum

    Public Enum XlFileFormat
        xlOpenXMLWorkbook = 51
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
    End Enum

    Public Enum XlSaveConflictResolution
        xlLocalSessionChanges = 2
    End Enum

    Public NotInheritable Class Constants
        Public Const xlCenter As Integer = -4108
    End Class

    Public Class Application
        Public Property SheetsInNewWorkbook As Integer = 1
        Public Property DisplayAlerts As Boolean = True
        Public ReadOnly Property Workbooks As New Workbooks(Me)

        ''' <summary>
        ''' Quit does nothing here, unlike Excel, which closes the application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly _app As Application

        Friend Sub New(ByVal app As Application)
            _app = app
        End Sub

        Public Function Add() As Workbook
            Return New Workbook(_app.SheetsInNewWorkbook)
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly _sheets As New List(Of Worksheet)

        Friend Sub New(ByVal sheets As Integer)
            For i = 1 To sheets
                _sheets.Add(New Worksheet With {.Name = "Hoja" & i})
            Next
        End Sub

        ''' <summary>Sheet index, from 1.</summary>
        Public ReadOnly Property Worksheets(ByVal index As Integer) As Worksheet
            Get
                ' Only a 1-based number is accepted here; Excel also takes a sheet name.
                Return _sheets(index - 1)
            End Get
        End Property

        ''' <summary>
        ''' Every argument after filename is ignored: the file is always an .xlsx with no password.
        ''' </summary>
        Public Sub SaveAs(ByVal filename As String, Optional ByVal fileFormat As Object = Nothing, Optional ByVal password As Object = Nothing,
                          Optional ByVal writeResPassword As Object = Nothing, Optional ByVal readOnlyRecommended As Object = Nothing,
                          Optional ByVal createBackup As Object = Nothing, Optional ByVal accessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange,
                          Optional ByVal conflictResolution As Object = Nothing)
            Dim path = filename.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Using doc = SpreadsheetDocument.Create(path, SpreadsheetDocumentType.Workbook)
                Dim wbPart = doc.AddWorkbookPart()
                wbPart.Workbook = New DocumentFormat.OpenXml.Spreadsheet.Workbook()
                Dim sheets = wbPart.Workbook.AppendChild(New Sheets())
                For i = 0 To _sheets.Count - 1
                    Dim wsPart = wbPart.AddNewPart(Of WorksheetPart)()
                    wsPart.Worksheet = New DocumentFormat.OpenXml.Spreadsheet.Worksheet(_sheets(i).ToSheetData())
                    sheets.Append(New Sheet With {.Id = wbPart.GetIdOfPart(wsPart), .SheetId = CUInt(i + 1), .Name = _sheets(i).Name})
                Next
                wbPart.Workbook.Save()
            End Using
        End Sub

        ''' <summary>
        ''' Close does nothing here, unlike Excel, which closes the workbook.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class Worksheet
        Public Property Name As String
        ''' <summary>Each written cell: row, column, and its value or "=formula".</summary>
        Friend ReadOnly Written As New SortedDictionary(Of System.Tuple(Of Integer, Integer), CellEntry)

        Public ReadOnly Property Cells As Range
            Get
                ' Cells is a one-cell range at A1 here. Indexing it reaches the same cell as
                ' Excel's Cells(row, column), but setting its Value writes only A1, where Excel
                ' fills the whole sheet.
                Return New Range(Me, 1, 1, 1, 1)
            End Get
        End Property

        ''' <summary>"A1", "A1:N5", or the two corners.</summary>
        Public ReadOnly Property Range(ByVal cell1 As Object, Optional ByVal cell2 As Object = Nothing) As Range
            Get
                Dim a = CStr(cell1).Split(":"c)
                Dim first = ParseRef(a(0))
                Dim last = ParseRef(If(cell2 IsNot Nothing, CStr(cell2), a(a.Length - 1)))
                Return New Range(Me, first.Item1, first.Item2, last.Item1, last.Item2)
            End Get
        End Property

        Private Shared Function ParseRef(ByVal ref As String) As System.Tuple(Of Integer, Integer)
            Dim m = Regex.Match(ref.Trim().ToUpperInvariant(), "^([A-Z]+)(\d+)$")
            Dim col = 0
            For Each ch In m.Groups(1).Value
                col = col * 26 + (AscW(ch) - 64)
            Next
            Return System.Tuple.Create(CInt(m.Groups(2).Value), col)
        End Function

        Friend Shared Function ColumnName(ByVal col As Integer) As String
            Dim s = ""
            While col > 0
                s = ChrW(65 + (col - 1) Mod 26) & s
                col = (col - 1) \ 26
            End While
            Return s
        End Function

        Friend Function ToSheetData() As SheetData
            Dim data As New SheetData()
            For Each rowCells In Written.GroupBy(Function(c) c.Key.Item1)
                Dim row As New Row With {.RowIndex = CUInt(rowCells.Key)}
                For Each c In rowCells
                    Dim ref = ColumnName(c.Key.Item2) & c.Key.Item1
                    Dim cell As New Cell With {.CellReference = ref}
                    If c.Value.IsFormula Then
                        cell.CellFormula = New CellFormula(CStr(c.Value.Value).Substring(1))
                    ElseIf TypeOf c.Value.Value Is String OrElse TypeOf c.Value.Value Is Date Then
                        cell.DataType = CellValues.InlineString
                        ' Dates are written as text in this stub, unlike Excel, which stores them
                        ' as numbers.
                        Dim text = If(TypeOf c.Value.Value Is Date, CDate(c.Value.Value).ToString("yyyy-MM-dd HH:mm:ss"), CStr(c.Value.Value))
                        cell.InlineString = New InlineString(New Text(text))
                    ElseIf c.Value.Value IsNot Nothing AndAlso Not IsDBNull(c.Value.Value) Then
                        cell.CellValue = New CellValue(Convert.ToDouble(c.Value.Value).ToString(Globalization.CultureInfo.InvariantCulture))
                    End If
                    row.Append(cell)
                Next
                data.Append(row)
            Next
            Return data
        End Function
    End Class

    Friend Class CellEntry
        Public Value As Object
        Public IsFormula As Boolean
    End Class

    Public Class Range
        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _r1, _c1, _r2, _c2 As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            _sheet = sheet : _r1 = r1 : _c1 = c1 : _r2 = r2 : _c2 = c2
        End Sub

        ''' <summary>The cell at row and column, counted from this range's first cell.</summary>
        Default Public Property Item(ByVal row As Object, ByVal column As Object) As Object
            Get
                Return New Range(_sheet, _r1 + CInt(row) - 1, _c1 + CInt(column) - 1, _r1 + CInt(row) - 1, _c1 + CInt(column) - 1)
            End Get
            Set(ByVal value As Object)
                Dim cell = New Range(_sheet, _r1 + CInt(row) - 1, _c1 + CInt(column) - 1, _r1 + CInt(row) - 1, _c1 + CInt(column) - 1)
                cell.Value = If(TypeOf value Is Range, DirectCast(value, Range).Value, value)
            End Set
        End Property

        Public Property Value As Object
            Get
                Dim e As CellEntry = Nothing
                ' Only the first cell's value is returned, even for a larger range, unlike Excel,
                ' which gives an array of values for a multi-cell range.
                Return If(_sheet.Written.TryGetValue(System.Tuple.Create(_r1, _c1), e), e.Value, Nothing)
            End Get
            Set(ByVal v As Object)
                SetAll(v, TypeOf v Is String AndAlso CStr(v).StartsWith("="))
            End Set
        End Property

        Public Property Formula As Object
            Get
                Return Value
            End Get
            Set(ByVal v As Object)
                SetAll(v, CStr(v).StartsWith("="))
            End Set
        End Property

        Private Sub SetAll(ByVal v As Object, ByVal isFormula As Boolean)
            For r = _r1 To _r2
                For c = _c1 To _c2
                    _sheet.Written(System.Tuple.Create(r, c)) = New CellEntry With {.Value = v, .IsFormula = isFormula}
                Next
            Next
        End Sub

        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Interior As New Interior
        Public ReadOnly Property Borders As New Borders
        Public Property HorizontalAlignment As Object

        Public ReadOnly Property Columns As Range
            Get
                ' Columns returns the same range here, not a collection of its columns as in
                ' Excel.
                Return Me
            End Get
        End Property

        Public Function Merge(Optional ByVal across As Object = Nothing) As Object
            Return Nothing
        End Function

        Public Function AutoFit() As Object
            Return Nothing
        End Function
    End Class

    Public Class Font
        Public Property Bold As Object
    End Class

    Public Class Interior
        Public Property Color As Object
    End Class

    Public Class Borders
        Public Property LineStyle As Object
    End Class
End Namespace
