''' <summary>
''' Drives the adjustable-rate form frmARMSA through CalculatorTests.Shown, so every test starts
''' from a loan of 65600 at 6. The tests check the monthly rates that ARMMortgageObject builds, the
''' grid and summary boxes, the validation of the interest-only box and the Excel export. Rates is a
''' Collection, so it is indexed from 1 by month.
''' </summary>
Public Class ARMTests
    ''' <summary>
    ''' Searches the whole control tree by name; if no control has that name, Find gives an empty
    ''' array and the (0) throws.
    ''' </summary>
    Private Shared Function Scenario(ByVal form As frmARMSA, ByVal name As String) As RadioButton
        Return CType(form.Controls.Find(name, True)(0), RadioButton)
    End Function

    <Fact>
    Public Sub WorstCaseStepsByTheCapsUpToTheCap()
        Using form As frmARMSA = CalculatorTests.Shown(Of frmARMSA)()
            Assert.True(form.CalculateResults())
            Dim rates As Collection = form.ARMMortgageObject.Rates
            ' Rates hold monthly fractions. Month 36 is the last at the initial 6%. After that,
            ' each 12 months adds two points (8% at 37, 10% at 49, 12% at 61), and the 12% cap
            ' then holds through month 360.
            Assert.Equal(0.06 / 12, CDbl(rates(36)), 10)
            Assert.Equal(0.08 / 12, CDbl(rates(37)), 10)
            Assert.Equal(0.1 / 12, CDbl(rates(49)), 10)
            Assert.Equal(0.12 / 12, CDbl(rates(61)), 10)
            Assert.Equal(0.12 / 12, CDbl(rates(360)), 10)
            Dim table As DataTable = CType(form.grdAmortizationSchedule.DataSource, DataSet).Tables("amortization")
            ' Grid rows count from 0, so row 36 is month 37, and its Rate column shows the yearly
            ' fraction 0.08 rather than the monthly 0.08/12.
            Assert.Equal(0.08, CDbl(table.Rows(36)("Rate")), 10)
        End Using
    End Sub

    <Fact>
    Public Sub StableKeepsTheRate()
        Using form As frmARMSA = CalculatorTests.Shown(Of frmARMSA)()
            CalculatorTests.Tabs(form).SelectedIndex = 1
            Assert.True(form.CalculateResults())
            Scenario(form, "rdoStable").Checked = True
            Assert.True(form.CalculateResults())
            ' With the Stable index the rate never moves off 6%, so the payment equals the
            ' fixed-rate form's 393.31 for the same loan.
            Assert.Equal(0.06 / 12, CDbl(form.ARMMortgageObject.Rates(360)), 10)
            Assert.Equal("$393.31", form.txtWOEPMonthlyPayments.Text)
            ' The second schedule shows in a grid that lies within its tab.
            Dim grid As DataGrid = form.grdAmortizationSchedule
            ' One column more than the nine the fixed-rate form's second schedule shows in
            ' CalculatorTests.
            Assert.Equal(10, grid.VisibleColumnCount)
            Assert.True(grid.Parent.Parent.ClientRectangle.Contains(grid.Bounds))
        End Using
    End Sub

    <Fact>
    Public Sub YearsInterestOnlyBlankCountsAsZeroAndTextIsRefused()
        Using form As frmARMSA = CalculatorTests.Shown(Of frmARMSA)()
            form.txtMonthsInterstOnly.Text = ""
            Assert.True(form.CalculateResults())
            ' CalculateResults writes the zero back into the blank box instead of refusing it.
            Assert.Equal("0", form.txtMonthsInterstOnly.Text)
            form.txtMonthsInterstOnly.Text = "two"
            Assert.False(form.CalculateResults())
            ' A refused value leaves its message on the form's ErrorProvider, read back through
            ' CalculatorTests.ErrorText.
            Assert.Equal("Please provide a valid month", CalculatorTests.ErrorText(form, form.txtMonthsInterstOnly))
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheYearlyRatesDownColumnR()
        Using form As frmARMSA = CalculatorTests.Shown(Of frmARMSA)("15")
            form.cmdExportToExcel.PerformClick()
            Dim book As NPOI.HSSF.UserModel.HSSFWorkbook = CalculatorTests.Newest("ARM_*.xls")
            Dim sheet As NPOI.SS.UserModel.ISheet = book.GetSheetAt(0)
            ' Month m sits on zero-based row 43+m-1, so the rows start at R44. Each block of 12
            ' rows must equal the rate of the block's last month; for example, month=12 checks
            ' rows 43 to 54 against Rates(12).
            For month As Integer = 12 To 180 Step 12
                For row As Integer = 43 + month - 12 To 43 + month - 1
                    Assert.Equal(CDbl(form.ARMMortgageObject.Rates(month)), sheet.GetRow(row).GetCell(17).NumericCellValue, 10)
                Next
            Next
            ' Row 43+180 would be month 181, past the 15-year term, so nothing is written there.
            Assert.Null(sheet.GetRow(43 + 180))
            ' Row 8, column 4 is E9, which holds the term in years as typed.
            Assert.Equal(15.0, sheet.GetRow(8).GetCell(4).NumericCellValue)
            ' The initial rate term goes in years, as typed.
            Assert.Equal(3.0, ExcelTests.Named(book, "initial_rate_term").NumericCellValue)
        End Using
    End Sub
End Class
