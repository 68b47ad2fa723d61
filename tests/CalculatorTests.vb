Imports System.Reflection
Imports NPOI.HSSF.UserModel

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests the fixed-rate form frmFixedSA and holds the shared helpers the other form tests use.
''' Shown builds and shows a form with fixed loan inputs; Tabs, Member and ErrorText reach into its
''' controls; Newest opens the latest export through ExcelTests.Saved. Parallel runs are turned off
''' for the whole assembly, so tests that delete and read the same export and layout files run one
''' at a time.
''' </summary>
Public Class CalculatorTests
    ''' <summary>A calculator shown as the program shows it, with a loan of 65600 at 6 for the given years.</summary>
    Friend Shared Function Shown(Of T As {frmFixedSA, New})(Optional ByVal years As String = "30") As T
        ' frmARMSA also passes through here, so it derives from frmFixedSA. Setting the boxes
        ' after Show means any values the form puts in them on showing are replaced by the test's.
        Dim form As New T
        form.Show()
        form.txtPrincipal.Text = "65600"
        form.txtRate.Text = "6"
        form.txtTerm.Text = years
        Return form
    End Function

    ''' <summary>
    ''' Depth-first: it returns the first TabControl in Controls order at any depth, or Nothing when
    ''' there is none.
    ''' </summary>
    Friend Shared Function Tabs(ByVal parent As Control) As TabControl
        For Each child As Control In parent.Controls
            If TypeOf child Is TabControl Then Return CType(child, TabControl)
            Dim found As TabControl = Tabs(child)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>A member that the form keeps to its own assembly.</summary>
    Friend Shared Function Member(ByVal form As frmFixedSA, ByVal name As String) As Object
        ' Reads a non-public instance property declared on frmFixedSA; an unknown name makes
        ' GetProperty return Nothing, and the GetValue call then throws.
        Return GetType(frmFixedSA).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    Friend Shared Function ErrorText(ByVal form As frmFixedSA, ByVal box As Control) As String
        ' GetError gives an empty string for a box with no error set.
        Return CType(Member(form, "frmFixedSAErrorProvider"), ErrorProvider).GetError(box)
    End Function

    Friend Shared Function Newest(ByVal pattern As String) As HSSFWorkbook
        Dim files As String() = Directory.GetFiles(Application.StartupPath, pattern)
        ' Comparing b with a sorts newest first; with no matching file, files(0) throws.
        Array.Sort(files, Function(a, b) File.GetLastWriteTime(b).CompareTo(File.GetLastWriteTime(a)))
        ' Only the file name is passed, since Saved joins it to the startup folder again.
        Return ExcelTests.Saved(Path.GetFileName(files(0)))
    End Function

    <Fact>
    Public Sub CalculateResultsFillsSummaryTableAndGraph()
        Using form As frmFixedSA = Shown(Of frmFixedSA)()
            form.cmdCalculate.PerformClick()
            ' 6% a year over 12 months gives a periodic rate of 0.50%; 65600 over 360 months at
            ' that rate pays 393.31.
            Assert.Equal("0.50%", form.txtPeriodicRate.Text)
            Assert.Equal("$393.31", form.txtMonthlyPayment.Text)
            Assert.Equal("360", form.txtWOEPNumberOfPayments.Text)
            ' With no extra payment, the with-extra-payments count stays blank.
            Assert.Equal("", form.txtWEPNumberOfPayments.Text)
            Assert.Equal(360, CType(form.grdAmortizationSchedule.DataSource, DataSet).Tables("amortization").Rows.Count)
            Assert.Equal(16, CType(Member(form, "chartMortgage").Data.DataSource, DataTable).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ExtraMonthlyPaymentShortensTheLoan()
        Using form As frmFixedSA = Shown(Of frmFixedSA)()
            Tabs(form).SelectedIndex = 1
            Assert.True(form.CalculateResults())
            form.txtExtraAmount.Text = "100"
            Assert.True(form.CalculateResults())
            ' 393.31 plus the extra 100 gives 493.31.
            Assert.Equal("$493.31", form.txtWEPMonthlyPayments.Text)
            Dim payments As Integer = CInt(form.txtWEPNumberOfPayments.Text)
            ' The extra payment ends the loan before the 360th month.
            Assert.InRange(payments, 200, 359)
            ' The grid shows the second schedule's rows, with its columns.
            Dim grid As DataGrid = form.grdAmortizationSchedule
            Assert.Equal(payments, grid.BindingContext(grid.DataSource, grid.DataMember).Count)
            Assert.Equal(9, grid.VisibleColumnCount)
            Assert.True(CDbl(form.txtWEPInterestSavings.Text) > 0)
            ' Clearing the extra amount calculates without it.
            form.txtExtraAmount.Text = ""
            Assert.True(form.CalculateResults())
            ' As in the first test, no extra payment leaves this count blank.
            Assert.Equal("", form.txtWEPNumberOfPayments.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InvalidInputsComputeNothing()
        Using form As frmFixedSA = Shown(Of frmFixedSA)()
            form.txtPrincipal.Text = ""
            ' Each bad box is checked on its own and then put back to a valid value, so the
            ' message read belongs to that box alone.
            Assert.False(form.CalculateResults())
            Assert.Equal("Please provide a valid Loan Amount", ErrorText(form, form.txtPrincipal))
            form.txtPrincipal.Text = "65600"
            form.txtRate.Text = "abc"
            Assert.False(form.CalculateResults())
            Assert.Equal("Please provide a valid Interest Rate", ErrorText(form, form.txtRate))
            form.txtRate.Text = "6"
            form.txtTerm.Text = "thirty"
            Assert.False(form.CalculateResults())
            Assert.Equal("Please provide a valid Term for the loan", ErrorText(form, form.txtTerm))
            ' No calculation succeeded, so the payment box was never filled.
            Assert.Equal("", form.txtMonthlyPayment.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SavedLayoutComesBackAndResetRestoresTheDesignersOne()
        ' Removing saved layouts first lets the first form open with the designer's layout.
        For Each old As String In Directory.GetFiles(".", "RETB.*.udm")
            File.Delete(old)
        Next
        Using form As frmFixedSA = Shown(Of frmFixedSA)()
            Tabs(form).SelectedIndex = 2
            ' Saving with tab 2 selected is what the second form must bring back when it opens.
            form.mnuSave.PerformClick()
        End Using
        Using form As frmFixedSA = Shown(Of frmFixedSA)()
            Assert.Equal("Graph", Tabs(form).SelectedTab.Text)
            form.mnuReset.PerformClick()
            Assert.Equal("Summary", Tabs(form).SelectedTab.Text)
            form.mnuRestore.PerformClick()
            ' Restore after Reset still shows Summary, as the test expects.
            Assert.Equal("Summary", Tabs(form).SelectedTab.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheLoanToADatedCopy()
        ' Clearing old exports is what lets the empty check below prove the invalid click wrote
        ' nothing.
        For Each old As String In Directory.GetFiles(Application.StartupPath, "fixed_rate_*.xls")
            File.Delete(old)
        Next
        Using form As frmFixedSA = Shown(Of frmFixedSA)()
            ' Invalid input exports nothing.
            form.txtPrincipal.Text = ""
            form.cmdExportToExcel.PerformClick()
            Assert.Empty(Directory.GetFiles(Application.StartupPath, "fixed_rate_*.xls"))
            form.txtPrincipal.Text = "65600"
            form.cmdExportToExcel.PerformClick()
        End Using
        ' Newest picks the copy written by the second, valid click.
        Assert.Equal(65600.0, ExcelTests.Named(Newest("fixed_rate_*.xls"), "loan_amount").NumericCellValue)
    End Sub
End Class
