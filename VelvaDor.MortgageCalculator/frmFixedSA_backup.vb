' Windows form for a fixed-rate mortgage calculator that reads loan inputs from its controls into
' one shared Mortgage object, shows payment totals with and without extra payments, binds an
' amortization grid, and can send the inputs to an Excel report. CalculateResults is the hub: it
' clears the extra-payment fields, has GetValuesFromForm copy validated text into _fixed, then
' reads computed figures back from _fixed, so every display and export reflects the last
' successful copy. On load the designer dock layout is snapshotted to memory and written once as a
' default file, and a saved custom layout file, if present, is applied over it. Menu handlers
' later save, reload, restore or reset that layout.
Imports VelvaDor.UIComponents
Imports ExcelReportFromHTML

Public Class frmFixedSA_Backup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Not read anywhere in this form.
    ''' </summary>
    Private _mortgageID As Integer
    Private _calculatorMode As Boolean
    Private _mortgageDetailsID As Integer


    Private _loanAmount As Double
    Private _loantype As Mortgage.LoanTypeEnum

    ''' <summary>
    ''' Single Mortgage instance reused by every calculation and the export, so its properties keep
    ''' their last assigned values between runs.
    ''' </summary>
    Private _fixed As New Mortgage


    Private memoryStream As IO.MemoryStream
    ''' <summary>
    ''' Uses the runtime type name, so a subclass gets its own layout files. Read and written
    ''' relative to the working directory.
    ''' </summary>
    Private ultraDockManagerFileName As String = "RETB." + Me.GetType().ToString() + ".udm"
    ''' <summary>
    ''' Holds the user's saved layout. The Load handler applies it, and mnuSave writes it.
    ''' </summary>
    Private customUltraDockManagerFileName As String = "RETB." + Me.GetType().ToString() + ".custom.udm"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


    ''' <summary>
    ''' Specifies the foreign mortgage details ID to associate the calculator to the record.
    ''' </summary>
    ''' <value>The mortgage details ID.</value>
    Public Property MortgageDetailsID() As Integer
        Get
            Return _mortgageDetailsID
        End Get
        Set(ByVal Value As Integer)
            Me._mortgageDetailsID = Value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the foreign Mortgage ID to associate the calculator to the record.
    ''' </summary>
    Public Property MortgageID() As Integer
        Get
            Return _mortgageID
        End Get
        Set(ByVal Value As Integer)
            Me._mortgageID = Value
        End Set
    End Property

    ''' <summary>
    ''' Sets and gets the LoanAmount that will be shown when the Form is loaded.
    ''' </summary>
    Public Property LoanAmount() As Double
        Get
            Return _loanAmount
        End Get
        Set(ByVal Value As Double)
            _loanAmount = Value
            ' Also pushes the amount into the principal box, so set this after the form's controls
            ' exist. GetValuesFromForm falls back to _loanAmount when that box isn't numeric.
            txtPrincipal.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Sets and gets the LoanType that will be shown when the Form is loaded.
    ''' </summary>
    Public Property LoanType() As Mortgage.LoanTypeEnum
        Get
            Return _loantype
        End Get
        Set(ByVal Value As Mortgage.LoanTypeEnum)
            _loantype = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the Mortgage Object that was created to make the Amortization Table for the calculator.
    ''' </summary>
    Public ReadOnly Property FixedRateMortgageObject() As Mortgage
        Get
            Return Me._fixed
        End Get
    End Property

#Region "Shared file menu functions"

    Private Sub frmFixedSA_Backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Save current state of dock to UltraDockManager (object memory)
        memoryStream = New IO.MemoryStream()
        ' Snapshot of the designer layout taken before any file is loaded. mnuReset reuses this
        ' stream, so Reset needs this handler to have run first.
        Me.UltraDockManager1.SaveAsBinary(memoryStream)

        Dim fileInfo As IO.FileInfo = New IO.FileInfo(ultraDockManagerFileName)
        ' The default file is written only once. Later loads leave an existing file untouched,
        ' even if the designer layout has changed.
        If fileInfo.Exists = False Then
            '  If the file hasn't been created yet, create it based on the
            '  current UltraDockManager settings.
            DockLayoutManager.SaveLayout(ultraDockManagerFileName, UltraDockManager1)
        End If
        ' The user's saved layout, when there is one, is applied over the default.
        fileInfo = New IO.FileInfo(customUltraDockManagerFileName)

        If fileInfo.Exists = True Then
            '  If the file was already present, use it to set the layout
            '  of the UltraDockManager.
            DockLayoutManager.LoadLayout(customUltraDockManagerFileName, UltraDockManager1)
        End If

    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        ' Overwrites the custom file that the next Load applies.
        DockLayoutManager.SaveLayout(customUltraDockManagerFileName, Me.UltraDockManager1)
    End Sub

    Private Sub mnuReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReset.Click
        DockLayoutManager.ResetLayout(memoryStream, UltraDockManager1)
    End Sub

    Private Sub mnuLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoad.Click
        OpenFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
        If (Me.OpenFileDialog1.ShowDialog(Me) = DialogResult.OK) Then
            DockLayoutManager.LoadLayout(OpenFileDialog1.FileName, Me.UltraDockManager1)
        End If
    End Sub

    Private Sub mnuRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestore.Click
        ' Goes back to the default file written on first load, not to the in-memory snapshot used
        ' by Reset.
        DockLayoutManager.LoadLayout(Me.ultraDockManagerFileName, UltraDockManager1)
    End Sub

    Private Sub mnuShowAllItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowAllItems.Click
        UltraDockManager1.ShowAll()
    End Sub
#End Region

    Public Overridable Sub CalculateResults()
        Dim currencyFormat As String = "$###,###,###.00"
        Dim percentFormat As String = "#0.00%"

        ' Clears the extra-payment results first, so they don't show stale figures when input
        ' fails or no extra amount is given.
        ClearWEPValues()

        ' And evaluates both sides, so Valid is read even when GetValuesFromForm rejected the
        ' input. The results are shown only when both are true.
        If GetValuesFromForm() And Me._fixed.Valid Then
            'All good to go!
            txtPeriodicRate.Text = Format(_fixed.PeriodicRate, percentFormat)
            txtMonthlyPayment.Text = Format(_fixed.MonthlyPaymentWEP, currencyFormat)

            ''without extra pay
            txtWOEPMonthlyPayments.Text = Format$(_fixed.MonthlyPayment, currencyFormat)
            ' Total without extra pay is term times payment, e.g. 360 months × $1,000.00 =
            ' $360,000.00.
            txtWOEPTotalPayments.Text = Format$(_fixed.LoanTermMonths * _fixed.MonthlyPayment, currencyFormat)
            txtWOEPTotalInterest.Text = Format(_fixed.TotalInterestPaidOverLifeOfLoanWOEP(_fixed.LoanTermMonths), currencyFormat)
            txtWOEPNumberOfPayments.Text = _fixed.LoanTermMonths
            ' Zero by definition, since there are no extra payments to save interest against.
            txtWOEPInterestSavings.Text = 0


            ' Adds TaxInsurancePMI to the base payment, not to the payment that includes extra
            ' pay.
            txtWithTaxInsurancePMI.Text = Format(_fixed.MonthlyPayment + _fixed.TaxInsurancePMI, currencyFormat)

            ' Clearing the source first makes the grid rebind even though the same schedule object
            ' is assigned again.
            grdAmortizationSchedule.DataSource = Nothing
            grdAmortizationSchedule.DataSource = _fixed.AmortizationSchedule
            ' The grid shows the member named "amortization" of the schedule source.
            grdAmortizationSchedule.DataMember = "amortization"

            ''With extra payments
            If _fixed.ExtraPaymentAmount > 0 Then
                ' Only a monthly extra amount is added to the shown monthly payment. With yearly
                ' extra pay the base payment is shown unchanged.
                If _fixed.ExtraPaymentFrequency = Mortgage.PaymentFrequencyEnum.Monthly Then
                    txtWEPMonthlyPayments.Text = Format$(_fixed.MonthlyPayment + _fixed.ExtraPaymentAmount, currencyFormat)
                Else
                    txtWEPMonthlyPayments.Text = Format$(_fixed.MonthlyPayment, currencyFormat)
                End If
                txtWEPTotalPayments.Text = Format(_fixed.TotalPayments, currencyFormat)

                txtWEPTotalInterest.Text = Format(_fixed.TotalInterest, currencyFormat)
                txtWEPNumberOfPayments.Text = _fixed.NumberOfPayments

                ' Savings are computed from the interest without extra pay and the interest with
                ' it, both for the same term.
                txtWEPInterestSavings.Text = Format(Me._fixed.InterestSavings(Me._fixed.TotalInterestPaidOverLifeOfLoanWOEP(_fixed.LoanTermMonths), _fixed.TotalInterest), currencyFormat)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Empties only the with-extra-payment boxes. The without-extra-payment boxes are overwritten
    ''' on each valid calculation.
    ''' </summary>
    Public Function ClearWEPValues()
        txtWEPInterestSavings.Text = ""
        txtWEPMonthlyPayments.Text = ""
        txtWEPNumberOfPayments.Text = ""
        txtWEPTotalInterest.Text = ""
        txtWEPTotalPayments.Text = ""
    End Function

    Public Overridable Function GetValuesFromForm() As Boolean

        ' Non-numeric inputs are replaced in the controls themselves with defaults: the preset
        ' loan amount, 8.00%, 360 months and 0 extra. The user sees the values that were used.
        If IsNumeric(txtPrincipal.Text) = False Then
            txtPrincipal.Text = _loanAmount
        End If
        ' The rate is checked and read through getValue rather than Text, unlike the principal and
        ' term boxes.
        If IsNumeric(txtRate.getValue) = False Then
            txtRate.Text = "8.00%"
        End If
        If IsNumeric(txtTerm.Text) = False Then
            txtTerm.Text = 360
        End If
        If IsNumeric(txtExtraAmount.Text) = False Then
            txtExtraAmount.Text = 0
        End If

        ' The text is converted implicitly to the property types. The start date is taken from the
        ' picker's Text.
        _fixed.OriginalPrincipalAmount = txtPrincipal.Text
        _fixed.InitialInterestRate = txtRate.getValue
        _fixed.LoanTermMonths = txtTerm.Text
        _fixed.LoanStartDate = txtStartDate.Text
        _fixed.LoanType = Mortgage.LoanTypeEnum.Fixed
        _fixed.ExtraPaymentAmount = txtExtraAmount.Text
        _fixed.InterestOnlyLoan = checkboxInterestOnly.Checked
        _fixed.AnnualHazardInsurance = txtAnnualHazardInsurance.getValue
        _fixed.AnnualPropertyTax = txtAnnualPropertyTax.getValue
        _fixed.MonthlyPMI = txtPMI.getValue


        ' Matches the combo text exactly, so any other text counts as no frequency chosen.
        If cboExtraFrequency.Text = "Monthly" Then
            _fixed.ExtraPaymentFrequency = Mortgage.PaymentFrequencyEnum.Monthly
        ElseIf cboExtraFrequency.Text = "Yearly" Then
            _fixed.ExtraPaymentFrequency = Mortgage.PaymentFrequencyEnum.Yearly
        Else
            ' Missing frequency is an error only when an extra amount is set. With zero extra the
            ' previous frequency on _fixed is kept and True is returned.
            If _fixed.ExtraPaymentAmount <> 0 Then
                cboExtraFrequency.BackColor = Color.LightGoldenrodYellow
                cboExtraFrequency.Focus()
                MsgBox("Please choose a payment frequency such as Monthly or Yearly" + vbNewLine + "for the Extra Payment Amount of " + Format(_fixed.ExtraPaymentAmount, "$###,###,###.00") + " that you have indicated.", vbOKOnly + MsgBoxStyle.ApplicationModal, "Fixed Rate Mortgage - Invalid Field")
                Return False
            End If
        End If

        ' Resets the highlight set by an earlier failed attempt.
        cboExtraFrequency.BackColor = Color.White

        Return True
    End Function

    Private Sub InitializeLoanStartDate()
        Dim now_year As Integer = DateTime.Now.Year
        Dim now_month As Integer = DateTime.Now.Month
        ' Builds today's date with the time part dropped.
        Dim today As Date = New Date(now_year, now_month, DateTime.Now.Day)

        Dim Y As Date = today
        Dim d As Date = Y.AddDays(30)
        ' Adds 30 days, takes the 1st of that month, then adds a month. From the 15th of a month,
        ' the 30 days land in the next month, giving the 1st of the month after that. From late
        ' January, the 30 days can land in March, giving the 1st of April.
        Y = New Date(d.Year, d.Month, 1).AddMonths(1)
        d = Y

        ' Sets the first payment date shown when the form opens. CalculateResults later reads it
        ' back through GetValuesFromForm.
        txtStartDate.Value = d.Date
    End Sub

    ''' <summary>
    ''' Verifies the values on the screen.
    ''' </summary>
    ''' <remarks>If the data on the form is valid, then the calculator calculates the results.</remarks>
    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        ' Despite the menu name, this only recalculates with the current inputs.
        CalculateResults()
    End Sub

    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        CalculateResults()

    End Sub

    Private Sub mnuExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExportToExcel()
    End Sub

    Private Sub cmdExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportToExcel.Click
        ExportToExcel()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub

    Private Sub frmFixedStandAlone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A second handler on the same Load event. It only sets the start date and doesn't depend
        ' on the layout handler.
        InitializeLoanStartDate()
    End Sub

    Private Sub ExportToExcel()
        Dim excelExporter1 As ExcelReportFromHTML.ExcelExporter

        ' Recalculates so _fixed holds the current form inputs before they are copied to cells.
        CalculateResults()

        'Define which report template and which report to use
        excelExporter1 = New ExcelReportFromHTML.ExcelExporter("fixed_rate_" + Replace(Replace(DateTime.Now, "/", "_"), ":", "_") + ".xls", "tortazo_frm_calculator_v3.0.xls")

        'Fill cells by name or cell address
        excelExporter1.SetCellByCellName("interest_only", _fixed.InterestOnlyLoan.ToString())
        excelExporter1.SetCellByCellName("loan_amount", _fixed.OriginalPrincipalAmount)
        ' The rate is divided by 100 for the cell, so 8 becomes 0.08, which a percent-formatted
        ' cell can show as 8.00%.
        excelExporter1.SetCellByCellName("interest_rate", _fixed.InitialInterestRate / 100)
        excelExporter1.SetCellByCellName("term", _fixed.LoanTermMonths)
        excelExporter1.SetCellByCellName("fpdate", _fixed.LoanStartDate)
        excelExporter1.SetCellByCellName("extraPrincipal", _fixed.ExtraPaymentAmount)
        excelExporter1.SetCellByCellName("frequency", "" + _fixed.ExtraPaymentFrequency.ToString)
        excelExporter1.SetCellByCellName("annualHazardInsurance", _fixed.AnnualHazardInsurance)
        excelExporter1.SetCellByCellName("annualPropertyTax", _fixed.AnnualPropertyTax)
        excelExporter1.SetCellByCellName("monthlyPMI", _fixed.MonthlyPMI)

        ' Names a cell for the exporter to compute instead of one filled from _fixed.
        excelExporter1.fieldsToCalculate.Add("total_interest_WEP")

        excelExporter1.Show()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("http://www.product-site.example")
    End Sub

    Private Sub mnuFixedRateMortgage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFixedRateMortgage.Click
        ' Passes this form to the controller along with the fixed-rate calculator type.
        MortgageController.ShowCalculator(MortgageController.CalculatorType.Fixed, Me)
    End Sub

    Private Sub mnuAdjustableRateMortgage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdjustableRateMortgage.Click
        MortgageController.ShowCalculator(MortgageController.CalculatorType.ARM, Me)
    End Sub

    Private Sub mnuCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalculator.Click
        ' Launches the operating system's calculator program.
        Shell("calc")
    End Sub
End Class
