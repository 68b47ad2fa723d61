Imports ExcelReportFromHTML
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

''' <summary>
''' Tests ExcelExporter and Form1.OutputExcel by reading the written files back with NPOI. Saved and
''' Named are also used by the form tests to check exported workbooks.
''' </summary>
Public Class ExcelTests
    ''' <summary>The saved workbook that an ExcelExporter copy was written to.</summary>
    Friend Shared Function Saved(ByVal fileName As String) As HSSFWorkbook
        ' HSSFWorkbook reads the stream in its constructor, so the stream can be closed as the
        ' function returns.
        Using stream As FileStream = File.OpenRead(Path.Combine(Application.StartupPath, fileName))
            Return New HSSFWorkbook(stream)
        End Using
    End Function

    Friend Shared Function Named(ByVal book As IWorkbook, ByVal name As String) As ICell
        ' The defined name's formula, such as Sheet1!$E$9, is parsed into a sheet name and
        ' zero-based row 8 and column 4.
        Dim reference As New CellReference(book.GetName(name).RefersToFormula)
        Return book.GetSheet(reference.SheetName).GetRow(reference.Row).GetCell(reference.Col)
    End Function

    <Fact>
    Public Sub ExporterFillsNamedCellsAndComputesOnShow()
        Dim exporter As New ExcelExporter("test_fixed.xls", "tortazo_frm_calculator_v3.0.xls")
        exporter.SetCellByCellName("loan_amount", "65600")
        exporter.SetCellByCellName("interest_rate", "0.06")
        exporter.SetCellByCellName("term", "360")
        ' CStr writes the date in the current culture's format.
        exporter.SetCellByCellName("fpdate", CStr(#1/1/2027#))
        exporter.SetCellByCellName("extraPrincipal", "0")
        exporter.SetCellByCellName("frequency", "Monthly")
        ' Names listed here are the ones whose cells the exporter computes on Show, so the saved
        ' file holds a value to read.
        exporter.fieldsToCalculate.Add("total_interest_WEP")
        exporter.Show()

        Dim book As HSSFWorkbook = Saved("test_fixed.xls")
        Assert.Equal(65600.0, Named(book, "loan_amount").NumericCellValue)
        Assert.Equal(0.06, Named(book, "interest_rate").NumericCellValue)
        Assert.Equal(#1/1/2027#, CDate(Named(book, "fpdate").DateCellValue))
        ' Pmt with a negative present value gives the positive payment of about 393.31; 360 of
        ' those minus 65600 is about 75,991 of interest.
        Assert.Equal(360 * Pmt(0.005, 360, -65600) - 65600, Named(book, "total_interest_WEP").NumericCellValue, 6)
    End Sub

    <Fact>
    Public Sub SetCellRangesFillsTheBlockAndFindReplacesTheMatch()
        Dim exporter As New ExcelExporter("test_new.xls", "newtemplate.xls")
        ' R44 to R46 are zero-based rows 43 to 45 in column 17, which is column R.
        exporter.SetCellRanges("R44", "R46", 0.05)
        exporter.FindAndReplaceCellValue("chk_Interest_Only", "1")
        exporter.FindAndReplaceCellValue("no such text", "2")
        exporter.Show()

        Dim sheet As ISheet = Saved("test_new.xls").GetSheetAt(0)
        For row As Integer = 43 To 45
            Assert.Equal(0.05, sheet.GetRow(row).GetCell(17).NumericCellValue)
        Next
        ' The block ends at R46, so row 46 (R47) is never created.
        Assert.Null(sheet.GetRow(46))
        ' The cell holding the text chk_Interest_Only is B1, and it now holds the number 1; the
        ' unmatched text changes nothing.
        Assert.Equal(1.0, sheet.GetRow(0).GetCell(1).NumericCellValue)
    End Sub

    <Fact>
    Public Sub OutputExcelWritesTheReport()
        Try
            ' Call lets a method on a New expression stand as a statement.
            Call New Form1().OutputExcel()
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono finds no program to show the written file; the report is written before that.
        End Try
        Dim report As String = File.ReadAllText("FredXLS.xls")
        Assert.Contains("<TD>Employe10</TD><TD>100</TD><TD>20</TD>", report)
        ' Splitting on the marker gives one more piece than there are matches, so 11 employee
        ' cells make 12 pieces.
        Assert.Equal(11, report.Split(New String() {"<TD>Employe"}, StringSplitOptions.None).Length - 1)
        Assert.Contains("Total Number of Employees are 11", report)
    End Sub
End Class
