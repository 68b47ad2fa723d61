''' <summary>
''' Tests the Mortgage loan model on a fixed loan of 65600 at 6% over 360 months. The tests cover
''' the payment, the last-payment rule, the schedule totals of Mortgage and its two older models,
''' and how cap and floor clamp the rates.
''' </summary>
Public Class MortgageTests
    ''' <summary>
    ''' The rate is given in percent and the term in months.
    ''' </summary>
    Private Shared Function Loan() As Mortgage
        Return New Mortgage With {.OriginalPrincipalAmount = 65600, .InitialInterestRate = 6, .LoanTermMonths = 360,
            .LoanStartDate = #1/1/2027#, .LoanType = Mortgage.LoanTypeEnum.Fixed}
    End Function

    <Fact>
    Public Sub PaymentAndInterestOnly()
        Dim fixedLoan As Mortgage = Loan()
        Assert.Equal(393.31, fixedLoan.MonthlyPayment(), 2)
        fixedLoan.InterestOnlyLoan = True
        ' Interest only pays 65600 × 0.06 / 12 = 328 a month.
        Assert.Equal(328.0, fixedLoan.MonthlyPayment(), 6)
    End Sub

    <Fact>
    Public Sub LastPaymentWhenThePaymentCoversTheBalanceOrIsNone()
        Dim fixedLoan As Mortgage = Loan()
        ' The balance comes first: 100 is covered by a 393.31 payment and 1000 is not, while a
        ' zero payment always counts as last.
        Assert.True(fixedLoan.LastPayment(100, 393.31))
        Assert.True(fixedLoan.LastPayment(1000, 0))
        Assert.False(fixedLoan.LastPayment(1000, 393.31))
    End Sub

    ''' <summary>Mortgage, and the earlier loan models kept beside it, on the same fixed loan.</summary>
    <Theory>
    <InlineData("Mortgage", 65600, 0)>
    <InlineData("Mortgage", 65600, 100)>
    <InlineData("Mortgage", 80000, 100)>
    <InlineData("Mortgage2", 65600, 100)>
    <InlineData("Mortgage2", 80000, 100)>
    <InlineData("Mortgage_Backup", 65600, 100)>
    <InlineData("Mortgage_Backup", 80000, 100)>
    Public Sub ScheduleTotalsMatchItsRowsAndEndAtZero(ByVal model As String, ByVal amount As Double, ByVal extra As Double)
        ' Declared As Object, so the properties below are bound by name at run time on whichever
        ' model is named; an unknown name makes GetType return Nothing and CreateInstance throw.
        Dim fixedLoan As Object = Activator.CreateInstance(GetType(Mortgage).Assembly.GetType("VelvaDor.MortgageCalculator." & model))
        fixedLoan.OriginalPrincipalAmount = amount
        fixedLoan.InitialInterestRate = 6
        fixedLoan.LoanTermMonths = 360
        fixedLoan.LoanStartDate = #1/1/2027#
        fixedLoan.LoanType = CInt(Mortgage.LoanTypeEnum.Fixed)
        fixedLoan.ExtraPaymentAmount = extra
        Assert.True(fixedLoan.Valid())
        Dim table As DataTable = fixedLoan.AmortizationSchedule().Tables("amortization")
        Dim principal As Double = 0, interest As Double = 0
        For Each row As DataRow In table.Rows
            principal += CDbl(row("Principal"))
            interest += CDbl(row("Interest"))
        Next
        ' These hold even when the extra payment ends the schedule early: principal sums to the
        ' loan, interest and total payments match the model's totals, there is one row per
        ' payment, and the balance ends at zero.
        Assert.Equal(amount, principal, 6)
        Assert.Equal(interest, fixedLoan.TotalInterest, 6)
        Assert.Equal(amount + interest, fixedLoan.TotalPayments, 6)
        Assert.Equal(table.Rows.Count, fixedLoan.NumberOfPayments)
        Assert.Equal(0.0, CDbl(table.Rows(table.Rows.Count - 1)("Balance")), 6)
    End Sub

    <Fact>
    Public Sub RatesAreClampedByCapAndFloor()
        Dim arm As New Mortgage With {.InitialInterestRate = 14, .LoanTermMonths = 24, .InitialRateTerm = 12, .MonthsBetweenRateAdjustments = 12,
            .MaxInterestRate = 12, .MinInterestRate = 5, .RateIndex = Mortgage.IndexType.Stable}
        arm.BuildRates()
        ' An initial 14% is cut to the 12% cap even in month 2, which falls inside the 12-month
        ' initial term.
        Assert.Equal(0.12 / 12, CDbl(arm.Rates(2)), 10)
        arm.InitialInterestRate = 3
        arm.BuildRates()
        ' An initial 3% is raised to the 5% floor.
        Assert.Equal(0.05 / 12, CDbl(arm.Rates(25)), 10)
    End Sub
End Class
