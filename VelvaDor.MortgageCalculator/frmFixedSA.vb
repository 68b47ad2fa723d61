' Reads loan inputs from the form, checks them, copies them into one reused Mortgage object, and
' displays that object's payment figures, amortization grid and chart. The calculate button and
' several menu items all go through CalculateResults, which runs ClearWEPValues, Valid and
' GetValues in that order before reading any results. ExportToExcel calls CalculateResults first
' and exports only when it returns True, so exported cells always come from freshly validated
' inputs. Load takes an in-memory snapshot of the dock layout and manages two layout files, which
' the File menu handlers later save, load, restore or reset. A separate Load handler seeds the
' start date picker.
Imports ExcelReportFromHTML
Imports System.IO
Imports System.Threading
Imports VelvaDor.Common

Partial Public Class frmFixedSA
    Inherits System.Windows.Forms.Form

    Dim _mortgageID As Integer
    Dim _mortgageDetailsID As Integer
    Dim _loanAmount As Double
    Dim _loantype As Mortgage.LoanTypeEnum
    ''' <summary>
    ''' The single Mortgage reused by every calculation: GetValues overwrites its inputs each time,
    ''' and FixedRateMortgageObject hands out this same instance, so callers see the latest run.
    ''' </summary>
    Private _fixed As New Mortgage
    ''' <summary>
    ''' Holds the dock layout captured at load, before any custom layout is applied; mnuReset
    ''' restores from it.
    ''' </summary>
    Dim memoryStream As MemoryStream
    ''' <summary>
    ''' GetType gives the runtime type's full name, so a form derived from this one gets its own
    ''' layout files; the names carry no folder, so FileInfo resolves them against the current
    ''' directory.
    ''' </summary>
    Private ultraDockManagerFileName As String = "RETB." + Me.GetType().ToString() + ".udm"
    Private customUltraDockManagerFileName As String = "RETB." + Me.GetType().ToString() + ".custom.udm"
    Dim mSerializer As New MortgageSerializer

    Public WithEvents UltraDockManager1 As Infragistics.Win.UltraWinDock.UltraDockManager
    Public WithEvents cboExtraFrequency As System.Windows.Forms.ComboBox
    Public WithEvents txtRate As VelvaDor.UIComponents.RTextBox
    Public WithEvents checkboxInterestOnly As System.Windows.Forms.CheckBox
    Public WithEvents txtPrincipal As VelvaDor.UIComponents.RTextBox
    Public WithEvents txtStartDate As System.Windows.Forms.DateTimePicker
    Public WithEvents txtTerm As System.Windows.Forms.TextBox

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Accessors"

    Public Property MortgageDetailsID() As Integer
        Get
            Return _mortgageDetailsID
        End Get
        Set(ByVal Value As Integer)
            _mortgageDetailsID = Value
        End Set
    End Property

    Public Property MortgageID() As Integer
        Get
            Return _mortgageID
        End Get
        Set(ByVal Value As Integer)
            _mortgageID = Value
        End Set
    End Property

    Public Property LoanAmount() As Double
        Get
            Return _loanAmount
        End Get
        Set(ByVal Value As Double)
            _loanAmount = Value
            ' Setting LoanAmount also fills txtPrincipal, which is where GetValues reads the
            ' principal, so the value feeds the next calculation.
            Me.txtPrincipal.Text = Value
        End Set
    End Property

    Public Property LoanType() As Mortgage.LoanTypeEnum
        Get
            Return _loantype
        End Get
        Set(ByVal Value As Mortgage.LoanTypeEnum)
            _loantype = Value
        End Set
    End Property

    Public ReadOnly Property FixedRateMortgageObject() As Mortgage
        Get
            Return _fixed
        End Get
    End Property


#End Region

    Private Sub frmFixedSA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The snapshot is taken before the custom layout file is applied below, so it keeps the
        ' designer arrangement rather than the user's saved one.
        memoryStream = New MemoryStream
        'save default settiings
        Me.UltraDockManager1.SaveAsBinary(memoryStream)

        'create custom docking style
        Dim fi As New FileInfo(ultraDockManagerFileName)
        If Not fi.Exists Then
            ' The first run writes the current layout to ultraDockManagerFileName, which mnuRestore
            ' later reads back.
            DockLayoutManager.SaveLayout(ultraDockManagerFileName, UltraDockManager1)
        End If

        'load custom docking settings
        Dim fi1 As New FileInfo(customUltraDockManagerFileName)
        ' mnuSave writes this file; when it is absent, the designer layout stays in place.
        If fi1.Exists Then
            DockLayoutManager.LoadLayout(customUltraDockManagerFileName, UltraDockManager1)
        End If


        'Initialize serialized object
        Helper.DeSerializeAppSettings(mSerializer, AppConstants._APP_MORTGAGECALC_SERIALIZED_FILENAME)

    End Sub

#Region "MainMenu" 'File | Save | Load | Restore | Reset Menu
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click

        ' Writes to the custom file that Load applies on the next start.
        DockLayoutManager.SaveLayout(customUltraDockManagerFileName, UltraDockManager1)

    End Sub

    Private Sub mnuReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReset.Click
        ' Returns to the snapshot taken in Load, rather than to either layout file.
        DockLayoutManager.ResetLayout(memoryStream, UltraDockManager1)
    End Sub

    Private Sub mnuLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoad.Click
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            DockLayoutManager.LoadLayout(OpenFileDialog1.FileName, UltraDockManager1)
        End If
    End Sub

    Private Sub mnuRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestore.Click
        ' Reads back the file written on the first run, which may differ from the Reset snapshot
        ' if a custom layout was loaded before it.
        DockLayoutManager.LoadLayout(ultraDockManagerFileName, UltraDockManager1)
    End Sub

    Private Sub mnuShowAllItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowAllItems.Click
        UltraDockManager1.ShowAll()
    End Sub

#End Region


    ''' <summary>
    ''' Returns False without touching results when Valid fails; the WEP boxes are already blank by
    ''' then. On success it fills the summary boxes, rebinds the grid and chart, and fills the WEP
    ''' boxes only for a positive extra amount. The Boolean result is what ExportToExcel checks
    ''' before exporting.
    ''' </summary>
    Public Overridable Function CalculateResults() As Boolean

        Dim textFormatter As String = "$###,###,###.00"
        Dim ratePercentFormatter As String = "#0.00%"

        Dim ds As EvbeVex.dsPropertyMortgage

        Call ClearWEPValues()

        'enforce this rule exception
        If Valid() Then

            GetValues()

            'Update Mortgage Chart
            chartMortgage.Visible = True

            ' The percent format multiplies by 100, so a rate of 0.005 shows as 0.50%.
            txtPeriodicRate.Text = Format(_fixed.PeriodicRate, ratePercentFormatter)
            txtMonthlyPayment.Text = Format(_fixed.MonthlyPaymentWEP, textFormatter)

            'Set WOEP Values
            txtWOEPMonthlyPayments.Text = Format((_fixed.MonthlyPayment), textFormatter)
            ' Total without extras is term times base payment, for example 360 months at 1,000.00
            ' gives $360,000.00.
            txtWOEPTotalPayments.Text = Format((_fixed.LoanTermMonths * _fixed.MonthlyPayment), textFormatter)
            txtWOEPTotalInterest.Text = Format((_fixed.TotalInterestPaidOverLifeOfLoanWOEP(_fixed.LoanTermMonths)), textFormatter)
            txtWOEPNumberOfPayments.Text = CStr(_fixed.LoanTermMonths)
            txtWOEPInterestSavings.Text = CStr(0)

            ' Adds the tax, insurance and PMI amount to the base payment, not to the payment with
            ' extras.
            txtWithTaxInsurancePMI.Text = Format(_fixed.MonthlyPayment + _fixed.TaxInsurancePMI, textFormatter)

            'CRITICAL!! - reset datagrid datasource otherwise it will throw null database exceptions due to schema changes
            grdAmortizationSchedule.DataSource = Nothing
            chartMortgage.Data.DataSource = Nothing

            ' The typed dataset carries both the amortization table for the grid and the chart
            ' table for the chart.
            ds = CType(_fixed.AmortizationSchedule, EvbeVex.dsPropertyMortgage)

            grdAmortizationSchedule.SetDataBinding(ds, "amortization")
            chartMortgage.Data.DataSource = ds.Tables("chart")
            chartMortgage.Data.DataBind()

            'Don't spit out WEP garbage unless has something to offer
            'WEP settings and GUI display logic
            If _fixed.ExtraPaymentAmount > 0 Then

                ' A monthly extra is added to each payment, for example 1,000.00 plus 200.00 shows
                ' $1,200.00; a yearly extra does not fall in every month, so the base payment is
                ' shown instead.
                If _fixed.ExtraPaymentFrequency = Mortgage.PaymentFrequencyEnum.Monthly Then
                    txtWEPMonthlyPayments.Text = Format(_fixed.MonthlyPayment + _fixed.ExtraPaymentAmount, textFormatter)
                Else
                    txtWEPMonthlyPayments.Text = Format(_fixed.MonthlyPayment, textFormatter)
                End If

                txtWEPTotalPayments.Text = Format(_fixed.TotalPayments, textFormatter)
                txtWEPTotalInterest.Text = Format(_fixed.TotalInterest, textFormatter)
                txtWEPNumberOfPayments.Text = CStr(_fixed.NumberOfPayments)
                ' Savings compare the lifetime interest without extras against the interest with
                ' extras.
                txtWEPInterestSavings.Text = Format(_fixed.InterestSavings(_fixed.TotalInterestPaidOverLifeOfLoanWOEP(_fixed.LoanTermMonths), _fixed.TotalInterest), textFormatter)
            End If
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Blanks the five WEP boxes so results from an earlier run do not linger when the next run
    ''' fails validation or has no extra payment.
    ''' </summary>
    Public Function ClearWEPValues()
        txtWEPInterestSavings.Text = ""
        txtWEPMonthlyPayments.Text = ""
        txtWEPNumberOfPayments.Text = ""
        txtWEPTotalInterest.Text = ""
        txtWEPTotalPayments.Text = ""
    End Function

    'Assertion Valid user inputs
    Public Overridable Function Valid() As Boolean

        'Basic Error Handling
        If Not IsNumeric(txtPrincipal.Text) Or txtPrincipal.TextLength = 0 Then
            ' Checks run in order and return at the first failure, so only that control gets an
            ' error message.
            frmFixedSAErrorProvider.SetError(txtPrincipal, "Please provide a valid Loan Amount")
            Return False
        End If

        ' The rate is tested through getValue rather than Text, while its length is still taken
        ' from the raw text.
        If Not IsNumeric(txtRate.getValue) Or txtRate.TextLength = 0 Then
            frmFixedSAErrorProvider.SetError(txtRate, "Please provide a valid Interest Rate")
            Return False
        End If

        If Not IsNumeric(txtTerm.Text) Or txtTerm.TextLength = 0 Then
            frmFixedSAErrorProvider.SetError(txtTerm, "Please provide a valid Term for the loan")
            Return False
        End If

        ' The term is in years, since GetValues multiplies it by 12: 30 passes, 500 or more is
        ' rejected.
        If CInt(txtTerm.Text) >= 500 Then
            frmFixedSAErrorProvider.SetError(txtTerm, "Please provide a valid term for the loan")
            Return False
        End If

        ' An empty extra amount is allowed; non-numeric text is rejected; a numeric amount other
        ' than zero needs the frequency text to be exactly "Monthly" or "Yearly".
        If IsNumeric(txtExtraAmount.Text) = False Then
            'Check if text has been submitted which might need a valid WEP frequency to be chosen
            If Not txtExtraAmount.TextLength = 0 Then
                frmFixedSAErrorProvider.SetError(txtExtraAmount, "Please provide a valid Extra Amount")
                Return False
            End If
        Else
            'Check if there are extra payments then force them to set the Frequency else throw an error
            If CDbl(txtExtraAmount.getValue) <> 0 And cboExtraFrequency.Text <> "Monthly" And cboExtraFrequency.Text <> "Yearly" Then

                'Change the background color just to make it noticable for the user
                cboExtraFrequency.BackColor = Color.LightGoldenrodYellow
                ' The highlight set here stays until a later GetValues resets the color.
                cboExtraFrequency.Focus()
                frmFixedSAErrorProvider.SetError(cboExtraFrequency, "Please choose a payment frequency")
                MsgBox("Please choose a payment frequency such as Monthly or Yearly" & ControlChars.NewLine & "for the Extra Payment Amount of " & Format(txtExtraAmount.getValue, "$###,###,###.00") & " that you have indicated.", , "Fixed Rate Mortgage - Invalid Field")
                Return False
            End If
        End If

        Return True

    End Function
    ''' <summary>
    ''' Assumes Valid has just returned True; CDbl, CInt and CDate would throw on the unchecked text
    ''' otherwise.
    ''' </summary>
    Public Overridable Sub GetValues()

        'Start GetValues ////////////
        _fixed.OriginalPrincipalAmount = CDbl(txtPrincipal.Text)
        _fixed.InitialInterestRate = txtRate.getValue
        ' Years become months, for example 30 becomes 360.
        _fixed.LoanTermMonths = CInt(txtTerm.Text) * 12
        _fixed.LoanStartDate = CDate(txtStartDate.Text)
        _fixed.LoanType = Mortgage.LoanTypeEnum.Fixed
        _fixed.ExtraPaymentAmount = txtExtraAmount.getValue
        _fixed.InterestOnlyLoan = checkboxInterestOnly.Checked

        'After deprecating WEP property labels, These properties went static! think about it.
        _fixed.AnnualHazardInsurance = txtAnnualHazardInsurance.getValue
        _fixed.AnnualPropertyTax = txtAnnualPropertyTax.getValue
        _fixed.MonthlyPMI = txtPMI.getValue

        ' If neither text matches, ExtraPaymentFrequency keeps whatever an earlier run stored in
        ' _fixed.
        If cboExtraFrequency.Text = "Monthly" Then
            _fixed.ExtraPaymentFrequency = Mortgage.PaymentFrequencyEnum.Monthly
        ElseIf cboExtraFrequency.Text = "Yearly" Then
            _fixed.ExtraPaymentFrequency = Mortgage.PaymentFrequencyEnum.Yearly
        End If

        'Fix background only when valid
        cboExtraFrequency.BackColor = Color.White

    End Sub

    ''' <summary>
    ''' Adds 30 days to today and takes the first of the following month. For example, the 15th of
    ''' January gives the 14th of February, so the first of March. A result in December jumps to
    ''' January 1 of next year.
    ''' </summary>
    Public Sub InitializeLoanStartDate()
        'date loan is available, add one month and round to first of the month
        Dim newDate As Date
        Dim firstOfMonth As Date
        Dim dateInMonth As Date = New DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day)
        firstOfMonth = dateInMonth
        newDate = firstOfMonth.AddDays(30)

        ' December is handled apart because Month + 1 would give 13, which the DateTime
        ' constructor rejects.
        If newDate.Month = 12 Then
            'Increase calendar year by adding month to date and set day to 1
            firstOfMonth = New DateTime(DateTime.Now.Year + 1, 1, 1)
            newDate = firstOfMonth
        Else
            'assign new month and set day to 1
            firstOfMonth = New DateTime(newDate.Year, newDate.Month + 1, 1)
            newDate = firstOfMonth
        End If

        txtStartDate.Value = newDate.Date

    End Sub

    'Recalculate and redraw GUI related to cmdCalculate.Click() event
    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click

        ' Recalculates from the current inputs rather than clearing them.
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
        Dispose()
    End Sub

    ''' <summary>
    ''' This is a second Load handler; it and frmFixedSA_Load both run on each load.
    ''' </summary>
    Private Sub frmFixedStandAlone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Default fixed rate mortgage date
        InitializeLoanStartDate()
    End Sub

    ''' <summary>
    ''' Recalculating first makes the export use the same validated values just shown on screen.
    ''' </summary>
    Public Overridable Sub ExportToExcel()
        'Gatekeeper assertion for calculate
        If Not CalculateResults() Then Exit Sub
        Dim cleanFileName As String
        ' Slashes and colons in the current time text become underscores, so the text is usable in
        ' a file name.
        cleanFileName = Replace(Replace(CStr(Date.Now), "/", "_"), ":", "_")
        Dim myExcelExporter As ExcelExporter = New ExcelExporter("fixed_rate_" & cleanFileName & ".xls", "tortazo_frm_calculator_v3.0.xls")

        ' Values come from _fixed after calculation, not straight from the text boxes.
        myExcelExporter.SetCellByCellName("interest_only", _fixed.InterestOnlyLoan.ToString())
        myExcelExporter.SetCellByCellName("loan_amount", _fixed.OriginalPrincipalAmount)
        ' The rate is divided by 100, so 6.5 becomes 0.065.
        myExcelExporter.SetCellByCellName("interest_rate", _fixed.InitialInterestRate / 100)
        myExcelExporter.SetCellByCellName("term", _fixed.LoanTermMonths)
        myExcelExporter.SetCellByCellName("fpdate", _fixed.LoanStartDate)
        myExcelExporter.SetCellByCellName("extraPrincipal", _fixed.ExtraPaymentAmount)
        myExcelExporter.SetCellByCellName("frequency", _fixed.ExtraPaymentFrequency.ToString())

        myExcelExporter.SetCellByCellName("annualHazardInsurance", _fixed.AnnualHazardInsurance)
        myExcelExporter.SetCellByCellName("annualPropertyTax", _fixed.AnnualPropertyTax)
        myExcelExporter.SetCellByCellName("monthlyPMI", _fixed.MonthlyPMI)

        ' The field is registered for calculation before Show is called.
        myExcelExporter.fieldsToCalculate.Add("total_interest_WEP", Nothing, Nothing, Nothing)
        myExcelExporter.Show()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("http://www.calcsuite.example")
    End Sub

    Private Sub mnuFixedRateMortgage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFixedRateMortgage.Click
        ' Passes this form so the controller can act relative to it.
        MortgageController.ShowCalculator(MortgageController.CalculatorType.Fixed, Me)
    End Sub

    Private Sub mnuAdjustableRateMortgage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdjustableRateMortgage.Click
        MortgageController.ShowCalculator(MortgageController.CalculatorType.ARM, Me)
    End Sub

    Private Sub mnuCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalculator.Click
        ' Starts the system calculator minimized with focus and does not wait for it to exit.
        Shell("calc", AppWinStyle.MinimizedFocus, False)
    End Sub

    Private Sub mnuAlwaysOnTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlwaysOnTop.Click
        ' Toggles the topmost state and keeps the menu check mark in step with it.
        TopMost = Not TopMost
        mnuAlwaysOnTop.Checked = TopMost
    End Sub

    Private Sub mnuCalculateResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalculateResults.Click
        CalculateResults()
    End Sub

    Private Sub mnuExportToExcel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportToExcel.Click
        ExportToExcel()
    End Sub

    Private Sub mnuCheckForUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckForUpdates.Click
        ' The update check runs on its own thread, so the form stays responsive while it works.
        Dim updateThread As New System.Threading.Thread(New ThreadStart(AddressOf UpdateApp))
        updateThread.Start()
    End Sub

    ''' <summary>
    ''' Shared, so it reads no form state from the background thread, only the startup path.
    ''' </summary>
    Private Shared Sub UpdateApp()
        'when a thread enters this function, it runs the updater.
        AppUpdate.Updater.CheckUpdates(Application.StartupPath)
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frmAbout As New frmAbout
        ' Shown modally, so this form waits until the dialog is closed.
        frmAbout.ShowDialog()
    End Sub

End Class
