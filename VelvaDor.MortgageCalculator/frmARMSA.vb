' Runs an adjustable-rate mortgage calculator form on top of the fixed-rate form it inherits,
' overriding validation, input reading, result display and spreadsheet export. Valid checks the
' base inputs plus the interest-only months. GetValues then copies the form fields into one
' Mortgage object kept for the form's lifetime. BuildRates runs before any result or amortization
' data is read from that object. ExportToExcel recomputes through CalculateResults first, so a
' workbook is written only when validation passes, and then writes the same inputs into named
' cells of a template.
Imports ExcelReportFromHTML
Imports VelvaDor.EvbeVex

''' <summary>
''' This class staisfy the UI component for obtaining needed infromation regarding 5/1 ARM (standard ARM type)
''' </summary>
''' <remarks></remarks>
Public Class frmARMSA
    Inherits frmFixedSA

    ''' <summary>
    ''' The one Mortgage instance reused by every calculation; each GetValues call overwrites its
    ''' inputs instead of creating a new object, and ARMMortgageObject hands out this same instance.
    ''' </summary>
    Private _arm As New Mortgage

    Public ReadOnly Property ARMMortgageObject() As Mortgage
        Get
            Return _arm
        End Get
    End Property

    Public Overrides Function CalculateResults() As Boolean
        Dim MoneyStr1 As String = "$###,###,###.00"
        Dim PercentStr1 As String = "#0.00%"
        Dim dsMortgage As dsPropertyMortgage
        ' Runs before validation, so the clearing happens even when Valid fails and the function
        ' returns False.
        Me.ClearWEPValues()

        If Valid() Then
            Me.GetValues()
            ' Called only after GetValues has set the loan and ARM terms, and before any payment,
            ' total or schedule is read below.
            _arm.BuildRates()
            Me.txtPeriodicRate.Text = Format(_arm.PeriodicRate, PercentStr1)
            Me.txtMonthlyPayment.Text = Format(_arm.MonthlyPaymentWEP, MoneyStr1)
            Me.txtWithTaxInsurancePMI.Text = Format(_arm.MonthlyPaymentWEP + _arm.TaxInsurancePMI, MoneyStr1)
            Me.txtWOEPMonthlyPayments.Text = Format(_arm.MonthlyPayment, MoneyStr1)
            Me.txtWOEPTotalPayments.Text = Format(_arm.TotalARMPayments, MoneyStr1)
            Me.txtWOEPTotalInterest.Text = Format(_arm.TotalARMInterestPaidOverLifeOfLoanWOEP(_arm.LoanTermMonths), MoneyStr1)
            Me.txtWOEPNumberOfPayments.Text = _arm.LoanTermMonths
            ' Without extra payments there is nothing to save, so zero is shown; the real saving
            ' is filled in the extra-payment block further down.
            Me.txtWOEPInterestSavings.Text = 0
            ' Both bindings are cleared before being pointed at the freshly built dataset.
            Me.grdAmortizationSchedule.DataSource = Nothing
            Me.chartMortgage.Data.DataSource = Nothing

            ' The returned dataset feeds two views: its "amortization" table goes to the grid and
            ' its "chart" table goes to the chart.
            dsMortgage = _arm.AmortizationSchedule()
            Me.grdAmortizationSchedule.SetDataBinding(dsMortgage, "amortization")

            Me.chartMortgage.Data.DataSource = dsMortgage.Tables("chart")
            Me.chartMortgage.Data.DataBind()

            ' The with-extra-payment fields are filled only for a positive extra amount; at zero
            ' they keep whatever ClearWEPValues left.
            If _arm.ExtraPaymentAmount > 0 Then
                ' For a monthly extra the payment shown includes it; for a yearly extra the
                ' regular MonthlyPayment is shown instead.
                If _arm.ExtraPaymentFrequency = Mortgage.PaymentFrequencyEnum.Monthly Then
                    Me.txtWEPMonthlyPayments.Text = Format(_arm.MonthlyPaymentWEP, MoneyStr1)
                Else
                    Me.txtWEPMonthlyPayments.Text = Format(_arm.MonthlyPayment, MoneyStr1)
                End If
                Me.txtWEPTotalPayments.Text = Format(_arm.TotalPayments, MoneyStr1)
                Me.txtWEPTotalInterest.Text = Format(_arm.TotalInterest, MoneyStr1)
                Me.txtWEPNumberOfPayments.Text = _arm.NumberOfPayments
                ' The saving compares lifetime interest without extras over the full term against
                ' TotalInterest with extras.
                Me.txtWEPInterestSavings.Text = Format(_arm.InterestSavings(_arm.TotalARMInterestPaidOverLifeOfLoanWOEP(_arm.LoanTermMonths), _arm.TotalInterest), MoneyStr1)
            End If

            Return True
        Else
            Return False
        End If

    End Function

    Public Overrides Function Valid() As Boolean
        If MyBase.Valid Then
            ' A blank field is written back as 0 so the later CInt in GetValues succeeds;
            ' non-numeric text instead sets an error on the field and fails validation.
            If Me.txtMonthsInterstOnly.Text = "" Then
                Me.txtMonthsInterstOnly.Text = 0
            End If
            If Not IsNumeric(Me.txtMonthsInterstOnly.Text) Then
                frmFixedSAErrorProvider.SetError(Me.txtMonthsInterstOnly, "Please provide a valid month")
                Return False
            End If
        Else
            Return False
        End If
        Return True
    End Function

    Public Overrides Sub GetValues()
        _arm.LoanType = Mortgage.LoanTypeEnum.ARM
        _arm.OriginalPrincipalAmount = CDbl(Me.txtPrincipal.Text)
        _arm.InitialInterestRate = CDbl(Me.txtRate.getValue)
        ' The term is entered in years and stored in months, e.g. 30 becomes 360.
        _arm.LoanTermMonths = CInt(Me.txtTerm.Text) * 12
        _arm.LoanStartDate = CDate(Me.txtStartDate.Text)
        _arm.ExtraPaymentAmount = CDbl(Me.txtExtraAmount.getValue)
        _arm.InterestOnlyLoan = Me.checkboxInterestOnly.Checked
        _arm.AnnualHazardInsurance = CDbl(Me.txtAnnualHazardInsurance.getValue)
        _arm.AnnualPropertyTax = CDbl(Me.txtAnnualPropertyTax.getValue)
        _arm.MonthlyPMI = CDbl(Me.txtPMI.getValue)

        ' The initial rate term and the adjustment spacing are both entered in years, e.g. 5 and 1
        ' become 60 and 12 months.
        _arm.InitialRateTerm = CInt(Me.txtInitialRateTerm.Text) * 12
        _arm.MonthsBetweenRateAdjustments = CInt(Me.txtMonthsBetweenRateAdjustment.Text) * 12
        _arm.RateMargin = Me.txtInitialRateMargin.getValue
        _arm.MaxInterestRate = Me.txtMaxInterestRate.getValue
        _arm.MinInterestRate = Me.txtMinimumInterestRate.getValue
        _arm.MaxInitialRateAdjustment = Me.txtMaxInitialRateAdjustment.getValue
        _arm.SubSequentRateAdjustment = Me.txtMaxSubsequentRateAdjustment.getValue
        _arm.MonthsInterestOnly = CInt(Me.txtMonthsInterstOnly.Text) * 12

        ' If no radio button is checked, RateIndex keeps its previous value.
        If Me.rdoStable.Checked Then
            _arm.RateIndex = Mortgage.IndexType.Stable
        ElseIf Me.rdoWorst.Checked Then
            _arm.RateIndex = Mortgage.IndexType.Worst
        ElseIf Me.rdoUpward.Checked Then
            _arm.RateIndex = Mortgage.IndexType.Upward
        ElseIf Me.rdoDownward.Checked Then
            _arm.RateIndex = Mortgage.IndexType.Downward
        ElseIf Me.rdoRandom.Checked Then
            _arm.RateIndex = Mortgage.IndexType.Random
        ElseIf Me.rdoVolitile.Checked Then
            _arm.RateIndex = Mortgage.IndexType.Volitile
        End If

        ' Any text other than "Monthly" or "Yearly" leaves the frequency unchanged.
        If Me.cboExtraFrequency.Text = "Monthly" Then
            _arm.ExtraPaymentFrequency = Mortgage.PaymentFrequencyEnum.Monthly
        ElseIf Me.cboExtraFrequency.Text = "Yearly" Then
            _arm.ExtraPaymentFrequency = Mortgage.PaymentFrequencyEnum.Yearly
        End If

        Me.cboExtraFrequency.BackColor = Color.White
    End Sub

    Public Overrides Sub ExportToExcel()
        If CalculateResults() Then
            ' The file name uses the current date and time with slashes and colons replaced by
            ' underscores; the second argument names the template workbook.
            Dim excel As New ExcelExporter("ARM_" & _
                                            Replace(Replace(Now, "/", "_"), ":", "_") & ".xls", _
                                            "tortazo_ARM_calculator_v1.0.xls")

            Me.ExportRates(excel)

            ' Month counts are turned back into years, and percentages are divided by 100 for the
            ' sheet, e.g. a 6.5 rate becomes 0.065.
            excel.SetCellByCellName("interest_only", _arm.MonthsInterestOnly / 12)
            excel.SetCellByCellName("loan_amount", _arm.OriginalPrincipalAmount)
            excel.SetCellByCellName("interest_rate", _arm.InitialInterestRate / 100)
            excel.SetCellByCellName("E9", _arm.LoanTermMonths / 12)
            excel.SetCellByCellName("fpdate", _arm.LoanStartDate)
            excel.SetCellByCellName("extraPrincipal", _arm.ExtraPaymentAmount)
            excel.SetCellByCellName("frequency", _arm.ExtraPaymentFrequency.ToString)
            excel.SetCellByCellName("annualHazardInsurance", _arm.AnnualHazardInsurance)
            excel.SetCellByCellName("annualPropertyTax", _arm.AnnualPropertyTax)
            excel.SetCellByCellName("monthlyPMI", _arm.MonthlyPMI)

            'Add changes according to new report (Jira Issue MAR-64 )
            excel.SetCellByCellName("initial_rate_term", _arm.InitialRateTerm / 12)
            excel.SetCellByCellName("years_between_rate_adj", _arm.MonthsBetweenRateAdjustments / 12)
            excel.SetCellByCellName("rate_margin", _arm.RateMargin / 100)
            excel.SetCellByCellName("max_interest_rate", _arm.MaxInterestRate / 100)
            excel.SetCellByCellName("max_initial_rate_adj", _arm.MaxInitialRateAdjustment / 100)
            excel.SetCellByCellName("subsequen_rate_adj", _arm.SubSequentRateAdjustment / 100)
            excel.SetCellByCellName("min_interest_rate", _arm.MinInterestRate / 100)

            excel.fieldsToCalculate.Add("total_interest_WEP")

            excel.Show()
        Else
            ' Reached when CalculateResults fails validation; no workbook is created.
            MsgBox("Please be sure that all required fields are entered")
        End If

    End Sub

    Private Sub ExportRates(ByVal excel As ExcelExporter)
        Dim StartingRate As Double = _arm.Rates(1)
        Dim ExcelCellRowIndex As Short = 44

        ' Writes one rate per year in blocks of 12 rows down column R, starting at row 44: month
        ' 12 fills R44 to R55, month 24 fills R56 to R67, up to the loan's last month.
        For MonthLoopIndex As Integer = 1 To _arm.LoanTermMonths
            ' Only whole years are written, so months after the last multiple of 12 are skipped. A
            ' 30-year term writes 30 blocks, the last covering R392 to R403.
            If (MonthLoopIndex Mod 12) = 0 Then
                StartingRate = _arm.Rates(MonthLoopIndex)
                excel.SetCellRanges("R" & ExcelCellRowIndex, "R" & (ExcelCellRowIndex + 11), StartingRate)
                ExcelCellRowIndex += 12
            End If
        Next
    End Sub

End Class
