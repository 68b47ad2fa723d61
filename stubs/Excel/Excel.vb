' Stand-in for Excel automation (namespace Excel): Excel is a host program that cannot be had
' here, so the workbook file work goes to NPOI. There is no window: Visible = True saves the
' workbook to the file it was opened from, so the user's copy then holds the values.
Imports System.Globalization
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Namespace Excel
    Public Enum XlSearchDirection
        xlNext = 1
        xlPrevious = 2
    End Enum

    Public Class AddIn
        Public Property Installed As Boolean
    End Class

    Public Class Workbooks
        Private ReadOnly mApplication As Application

        Friend Sub New(ByVal application As Application)
            mApplication = application
        End Sub

        ''' <summary>
        ''' Only the binary .xls format loads, and each Open replaces the single workbook; Excel
        ''' opens other formats, keeps several workbooks and returns the opened Workbook.
        ''' </summary>
        Public Sub Open(ByVal path As String)
            Using stream As New FileStream(path, FileMode.Open, FileAccess.Read)
                mApplication.Workbook = New HSSFWorkbook(stream)
            End Using
            mApplication.Path = path
        End Sub
    End Class

    Public Class Application
        Private ReadOnly mAddIns As New Dictionary(Of String, AddIn)(StringComparer.OrdinalIgnoreCase)
        Friend Workbook As IWorkbook
        Friend Path As String

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks As Workbooks

        ''' <summary>Sheets are numbered from 1.</summary>
        Public ReadOnly Property Worksheets(ByVal index As Integer) As Worksheet
            Get
                Return New Worksheet(Workbook.GetSheetAt(index - 1))
            End Get
        End Property

        ''' <summary>Every cell of the first sheet.</summary>
        Public ReadOnly Property Cells As Range
            Get
                ' Excel's Cells spans the active sheet's whole grid, but this lists only cells
                ' already present on the first sheet.
                Dim sheet As ISheet = Workbook.GetSheetAt(0)
                Dim all As New List(Of ICell)
                For Each row As IRow In sheet
                    all.AddRange(row.Cells)
                Next
                Return New Range(sheet, all)
            End Get
        End Property

        Public ReadOnly Property AddIns(ByVal name As String) As AddIn
            Get
                ' Any name gets a new AddIn, and Installed is only stored; Excel's collection
                ' holds only registered add-ins, and Installed loads or unloads one.
                If Not mAddIns.ContainsKey(name) Then mAddIns(name) = New AddIn
                Return mAddIns(name)
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                ' This always reads False, and setting False does nothing; Excel reports and
                ' changes whether its window shows.
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    Using stream As New FileStream(Path, FileMode.Create, FileAccess.Write)
                        Workbook.Write(stream)
                    End Using
                End If
            End Set
        End Property
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Worksheet
        Private ReadOnly mSheet As ISheet

        Friend Sub New(ByVal sheet As ISheet)
            mSheet = sheet
        End Sub

        ''' <summary>A defined name of the workbook or an A1 address; with two, the block between them.</summary>
        Public ReadOnly Property Range(ByVal cell1 As String, Optional ByVal cell2 As String = Nothing) As Range
            Get
                Dim first As AreaReference = Area(cell1)
                Dim last As AreaReference = If(cell2 Is Nothing, first, Area(cell2))
                Dim block As New AreaReference(first.FirstCell, last.LastCell, SpreadsheetVersion.EXCEL97)
                Dim cells As New List(Of ICell)
                For Each reference As CellReference In block.GetAllReferencedCells()
                    Dim row As IRow = If(mSheet.GetRow(reference.Row), mSheet.CreateRow(reference.Row))
                    cells.Add(If(row.GetCell(reference.Col), row.CreateCell(reference.Col)))
                Next
                Return New Range(mSheet, cells)
            End Get
        End Property

        Private Function Area(ByVal reference As String) As AreaReference
            Dim name As IName = mSheet.Workbook.GetName(reference)
            If name IsNot Nothing Then reference = name.RefersToFormula
            Return New AreaReference(reference, SpreadsheetVersion.EXCEL97)
        End Function
    End Class

    Public Class Range
        Private ReadOnly mSheet As ISheet
        Private ReadOnly mCells As List(Of ICell)

        Friend Sub New(ByVal sheet As ISheet, ByVal cells As List(Of ICell))
            mSheet = sheet
            mCells = cells
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>Reads the first cell; writes every cell, text that reads as a number, a
        ''' truth value or a date being stored as one, as typing it into Excel would.</summary>
        Public Property Value As Object
            Get
                ' For several cells Excel returns an array of values, not just the first.
                If mCells.Count = 0 Then Return Nothing
                Dim cell As ICell = mCells(0)
                Select Case If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
                    ' A date-formatted cell comes back as a Double, where Excel gives a Date.
                    Case CellType.Numeric : Return cell.NumericCellValue
                    Case CellType.Boolean : Return cell.BooleanCellValue
                    Case CellType.Blank : Return Nothing
                    Case Else : Return cell.StringCellValue
                End Select
            End Get
            Set(ByVal value As Object)
                For Each cell As ICell In mCells
                    Store(cell, value)
                Next
            End Set
        End Property

        Private Sub Store(ByVal cell As ICell, ByVal value As Object)
            Dim text As String = TryCast(value, String)
            Dim number As Double, truth As Boolean, day As Date
            If value Is Nothing Then
                cell.SetBlank()
            ElseIf text Is Nothing AndAlso TypeOf value Is Date Then
                StoreDate(cell, CDate(value))
            ElseIf text Is Nothing AndAlso TypeOf value Is Boolean Then
                cell.SetCellValue(CBool(value))
            ElseIf text Is Nothing Then
                cell.SetCellValue(Convert.ToDouble(value))
            ElseIf Double.TryParse(text, NumberStyles.Any, CultureInfo.CurrentCulture, number) Then
                cell.SetCellValue(number)
            ElseIf Boolean.TryParse(text, truth) Then
                cell.SetCellValue(truth)
            ElseIf Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, day) Then
                StoreDate(cell, day)
            Else
                cell.SetCellValue(text)
            End If
        End Sub

        Private Sub StoreDate(ByVal cell As ICell, ByVal day As Date)
            cell.SetCellValue(day)
            If Not DateUtil.IsCellDateFormatted(cell) Then
                Dim style As ICellStyle = mSheet.Workbook.CreateCellStyle()
                style.DataFormat = 14
                cell.CellStyle = style
            End If
        End Sub

        ''' <summary>The first cell whose text is What, or Nothing.</summary>
        Public Function Find(ByVal What As Object, Optional ByVal SearchDirection As XlSearchDirection = XlSearchDirection.xlNext) As Range
            Dim order As New List(Of ICell)(mCells)
            If SearchDirection = XlSearchDirection.xlPrevious Then order.Reverse()
            For Each cell As ICell In order
                If cell.ToString() = CStr(What) Then Return New Range(mSheet, New List(Of ICell) From {cell})
            Next
            Return Nothing
        End Function

        Public Sub Calculate()
            Dim evaluator As New HSSFFormulaEvaluator(mSheet.Workbook)
            For Each cell As ICell In mCells
                If cell.CellType = CellType.Formula Then evaluator.EvaluateFormulaCell(cell)
            Next
        End Sub
    End Class
End Namespace
