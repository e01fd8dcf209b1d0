' Stand-in for Microsoft Excel, which is a host program that cannot run here. It holds only the
' members the program calls. Workbooks are NPOI workbooks: Open reads a real .xls file, and
' Visible = True stands for showing the workbooks made with Add: each is written as an .xls file
' into the working folder and its path printed.
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Microsoft.Office.Interop.Excel

    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks(Me)

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then Workbooks.ShowAdded()
            End Set
        End Property
        Private _visible As Boolean

        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly _application As Application
        Private ReadOnly _added As New List(Of Workbook)

        Friend Sub New(application As Application)
            _application = application
        End Sub

        Public Function Add() As Workbook
            Dim book As New Workbook(_application, New HSSFWorkbook())
            _added.Add(book)
            Return book
        End Function

        Public Function Open(Filename As Object) As Workbook
            Using stream As New FileStream(CStr(Filename), FileMode.Open, FileAccess.Read)
                Return New Workbook(_application, New HSSFWorkbook(stream))
            End Using
        End Function

        Friend Sub ShowAdded()
            For Each book In _added
                ' One past the highest number written so far, so the newest workbook has the highest.
                Dim n = 1 + Directory.GetFiles(".", "Book*.xls").Select(Function(f) CInt(Val(System.IO.Path.GetFileName(f).Substring(4)))).DefaultIfEmpty(0).Max()
                Dim path = System.IO.Path.GetFullPath("Book" & n & ".xls")
                Using stream As New FileStream(path, FileMode.Create)
                    book.Data.Write(stream)
                End Using
                Console.WriteLine(path)
            Next
            _added.Clear()
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly _application As Application
        Friend ReadOnly Data As HSSFWorkbook

        Friend Sub New(application As Application, data As HSSFWorkbook)
            _application = application
            Me.Data = data
        End Sub

        ''' <summary>A sheet by its 1-based number or its name; a new workbook gets Sheet1 on demand.</summary>
        Public ReadOnly Property Worksheets(Index As Object) As Worksheet
            Get
                Dim sheet As ISheet
                If TypeOf Index Is String Then
                    sheet = Data.GetSheet(CStr(Index))
                ElseIf Data.NumberOfSheets = 0 AndAlso CInt(Index) = 1 Then
                    sheet = Data.CreateSheet("Sheet1")
                Else
                    sheet = Data.GetSheetAt(CInt(Index) - 1)
                End If
                If sheet Is Nothing Then Throw New COMException("Worksheets(" & CStr(Index) & ") does not exist.")
                Return New Worksheet(_application, sheet)
            End Get
        End Property

        Public Sub Close(Optional SaveChanges As Object = Nothing)
        End Sub
    End Class

    Public Class Worksheet
        Friend ReadOnly Sheet As ISheet

        Friend Sub New(application As Application, sheet As ISheet)
            Me.Application = application
            Me.Sheet = sheet
        End Sub

        Public ReadOnly Property Application As Application

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Sheet, -1, -1)
            End Get
        End Property
    End Class

    ''' <summary>All the cells of a sheet (Cells), or one cell of it (Cells(row, column)).</summary>
    Public Class Range
        Private ReadOnly _sheet As ISheet
        Private ReadOnly _row As Integer
        Private ReadOnly _column As Integer

        Friend Sub New(sheet As ISheet, row As Integer, column As Integer)
            _sheet = sheet
            _row = row
            _column = column
        End Sub

        Default Public Property Item(RowIndex As Object, ColumnIndex As Object) As Object
            Get
                Return New Range(_sheet, CInt(RowIndex) - 1, CInt(ColumnIndex) - 1)
            End Get
            Set(value As Object)
                CType(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        ''' <summary>A number, a string, or Nothing for an empty cell.</summary>
        Public Property Value As Object
            Get
                Dim cell = _sheet.GetRow(_row)?.GetCell(_column)
                If cell Is Nothing Then Return Nothing
                Dim kind = If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
                Select Case kind
                    Case CellType.Numeric : Return cell.NumericCellValue
                    Case CellType.Boolean : Return cell.BooleanCellValue
                    Case CellType.String : Return If(cell.StringCellValue = "", Nothing, cell.StringCellValue)
                End Select
                Return Nothing
            End Get
            Set(value As Object)
                Dim row = If(_sheet.GetRow(_row), _sheet.CreateRow(_row))
                Dim cell = If(row.GetCell(_column), row.CreateCell(_column))
                If value Is Nothing OrElse IsDBNull(value) Then
                    cell.SetCellType(CellType.Blank)
                ElseIf TypeOf value Is String OrElse TypeOf value Is Char OrElse TypeOf value Is Date Then
                    cell.SetCellValue(CStr(value))
                ElseIf TypeOf value Is Boolean Then
                    cell.SetCellValue(CBool(value))
                Else
                    cell.SetCellValue(CDbl(value))
                End If
            End Set
        End Property
    End Class

End Namespace
