' Models one mortgage. Callers set the loan terms through the properties, then call Valid to
' derive the monthly periodic rate and, for ARM loans, the month-by-month rate list. After that
' they ask for payments, interest totals or a full amortization DataSet. For ARM loans BuildRates
' fills a 1-based Collection of monthly rates, which MonthlyARMPayment,
' InterestPaymentByPeriodicRate and AmortizationSchedule index by payment number; other loan types
' use the single periodic rate. The interest totals and the schedule walk the balance month by
' month, using LastPayment to detect payoff and PrincipalPayment to split each payment, and
' AmortizationSchedule stores the running totals behind TotalPayments, TotalInterest and
' NumberOfPayments.
Imports VelvaDor.EvbeVex
Public Class Mortgage2

#Region "Properties"
    ''' <summary>
    ''' Loan amount; Valid rejects zero, and every month-by-month walk starts its balance here.
    ''' </summary>
    Private _originalPrincipalAmount As Double
    ''' <summary>
    ''' Annual rate in percent (6 means 6%); Valid turns it into _periodicRate.
    ''' </summary>
    Private _initialInterestRate As Double
    Private _loanType As LoanTypeEnum
    Private _loanTermMonths As Integer
    Private _extraPaymentAmount As Double
    Private _extraPaymentFrequency As PaymentFrequencyEnum
    ''' <summary>
    ''' When True, MonthlyPayment returns interest only and AmortizationSchedule sets each regular
    ''' payment to balance times rate, so principal falls only through extra payments.
    ''' </summary>
    Private _interestOnlyLoan As Boolean = False
    Private _loanStartDate As Date
    Private _message As String

    ''' <summary>
    ''' Monthly rate as a fraction, set by Valid from the annual percent; every non-ARM interest
    ''' calculation uses it.
    ''' </summary>
    Private _periodicRate As Double
    ''' <summary>
    ''' Count of rows written by the last AmortizationSchedule call; stored as Double but exposed as
    ''' Integer.
    ''' </summary>
    Private _numPayments As Double

    '---------Taxes
    Private _annualPropertyTax As Double
    Private _annualHazardInsurance As Double
    ''' <summary>
    ''' Already monthly, unlike the annual tax and insurance fields.
    ''' </summary>
    Private _monthlyPMI As Double

    '----Summary
    Private _totalPayments As Double
    Private _totalInterest As Double
    Private _totalPrincipal As Double

    Private _totalPaymentsWEP As Double
    Private _totalInterestWEP As Double
    Private _totalPrincipalWEP As Double

    '---ARM
    Private _rates As Collection = New Collection
    ''' <summary>
    ''' Months before the first adjustment; BuildRates compares its adjustment count against this
    ''' value divided by 12.
    ''' </summary>
    Private _initialRateTerm As Integer
    Private _monthsBetweenRateAdjustments As Integer
    Private _rateMargin As Double
    ''' <summary>
    ''' Annual caps in percent that BuildRates applies to every monthly entry after the first; with
    ''' a maximum left at 0, every one of those entries is clamped to 0.
    ''' </summary>
    Private _maxInterestRate As Double
    Private _minInterestRate As Double
    ''' <summary>
    ''' Percentage points allowed at the first adjustment; later adjustments use
    ''' _subsequentRateAdjustment.
    ''' </summary>
    Private _maxInitialRateAdjustment As Double
    Private _subsequentRateAdjustment As Double
    ''' <summary>
    ''' Leading months paid as interest only; any positive value also makes MonthlyPayment return
    ''' interest only.
    ''' </summary>
    Private _monthsInterestOnly As Integer
    Private _rateIndex As IndexType
    ''' <summary>
    ''' Monthly adds ExtraPaymentAmount to every payment; Yearly adds it only on payment numbers
    ''' divisible by 12.
    ''' </summary>
    Public Enum PaymentFrequencyEnum
        Monthly
        Yearly
    End Enum
    ''' <summary>
    ''' Only ARM builds a rate list; Fixed and Custom both use the single periodic rate.
    ''' </summary>
    Public Enum LoanTypeEnum
        ARM = 0
        Fixed = 1
        Custom = 2
    End Enum
    ''' <summary>
    ''' Chooses how BuildRates moves the rate at each adjustment. Stable never changes it and Worst
    ''' adds the full allowed step. Upward and Downward move it by a random part of the step, Random
    ''' picks the direction at random, and Volitile rises before mid-term and falls after.
    ''' </summary>
    Public Enum IndexType
        Stable
        Worst
        Upward
        Downward
        Random
        Volitile
    End Enum
    Public ReadOnly Property Message() As String
        Get
            Return _message
        End Get
    End Property
    Public Property OriginalPrincipalAmount() As Double
        Get
            Return _originalPrincipalAmount
        End Get
        Set(ByVal Value As Double)
            _originalPrincipalAmount = Value
        End Set
    End Property
    Public Property InitialInterestRate() As Double
        Get
            Return _initialInterestRate
        End Get
        Set(ByVal Value As Double)
            _initialInterestRate = Value
        End Set
    End Property
    Public Property LoanType() As LoanTypeEnum
        Get
            Return _loanType
        End Get
        Set(ByVal Value As LoanTypeEnum)
            _loanType = Value
        End Set
    End Property
    Public Property LoanTermMonths() As Integer
        Get
            Return _loanTermMonths
        End Get
        Set(ByVal Value As Integer)
            _loanTermMonths = Value
        End Set
    End Property
    Public Property ExtraPaymentAmount() As Double
        Get
            Return _extraPaymentAmount
        End Get
        Set(ByVal Value As Double)
            _extraPaymentAmount = Value
        End Set
    End Property
    ''' <summary>
    ''' Valid overwrites any value set here with the rate derived from InitialInterestRate.
    ''' </summary>
    Public Property PeriodicRate() As Double
        Get
            Return _periodicRate
        End Get
        Set(ByVal Value As Double)
            _periodicRate = Value
        End Set
    End Property

    Public Property ExtraPaymentFrequency() As PaymentFrequencyEnum
        Get
            Return _extraPaymentFrequency
        End Get
        Set(ByVal Value As PaymentFrequencyEnum)
            _extraPaymentFrequency = Value
        End Set
    End Property
    Public Property InterestOnlyLoan() As Boolean
        Get
            Return _interestOnlyLoan
        End Get
        Set(ByVal Value As Boolean)
            _interestOnlyLoan = Value
        End Set
    End Property
    Public Property LoanStartDate() As Date
        Get
            Return _loanStartDate
        End Get
        Set(ByVal Value As Date)
            _loanStartDate = Value
        End Set
    End Property
    ''' <summary>
    ''' TotalPayments, TotalInterest and NumberOfPayments hold the results of the last
    ''' AmortizationSchedule call and are zero before the first call.
    ''' </summary>
    Public ReadOnly Property TotalPayments() As Double
        Get
            Return _totalPayments
        End Get
    End Property
    Public ReadOnly Property TotalInterest() As Double
        Get
            Return _totalInterest
        End Get
    End Property
    Public ReadOnly Property NumberOfPayments() As Integer
        Get
            ' CType rounds the Double, which only ever receives whole row counts.
            Return CType(_numPayments, Integer)
        End Get
    End Property
    Public Property AnnualPropertyTax() As Double
        Get
            Return _annualPropertyTax
        End Get
        Set(ByVal Value As Double)
            _annualPropertyTax = Value
        End Set
    End Property
    Public Property AnnualHazardInsurance() As Double
        Get
            Return _annualHazardInsurance
        End Get
        Set(ByVal Value As Double)
            _annualHazardInsurance = Value
        End Set
    End Property
    Public Property MonthlyPMI() As Double
        Get
            Return _monthlyPMI
        End Get
        Set(ByVal Value As Double)
            _monthlyPMI = Value
        End Set
    End Property
    Public Property InitialRateTerm() As Integer
        Get
            Return _initialRateTerm
        End Get
        Set(ByVal Value As Integer)
            _initialRateTerm = Value
        End Set
    End Property
    Public Property MonthsBetweenRateAdjustments() As Integer
        Get
            Return _monthsBetweenRateAdjustments
        End Get
        Set(ByVal Value As Integer)
            _monthsBetweenRateAdjustments = Value
        End Set
    End Property
    Public Property RateMargin() As Double
        Get
            Return _rateMargin
        End Get
        Set(ByVal Value As Double)
            _rateMargin = Value
        End Set
    End Property
    Public Property MaxInterestRate() As Double
        Get
            Return _maxInterestRate
        End Get
        Set(ByVal Value As Double)
            _maxInterestRate = Value
        End Set
    End Property
    Public Property MinInterestRate() As Double
        Get
            Return _minInterestRate
        End Get
        Set(ByVal Value As Double)
            _minInterestRate = Value
        End Set
    End Property
    Public Property MaxInitialRateAdjustment() As Double
        Get
            Return _maxInitialRateAdjustment
        End Get
        Set(ByVal Value As Double)
            _maxInitialRateAdjustment = Value
        End Set
    End Property
    Public Property SubSequentRateAdjustment() As Double
        Get
            Return _subsequentRateAdjustment
        End Get
        Set(ByVal Value As Double)
            _subsequentRateAdjustment = Value
        End Set
    End Property
    Public Property MonthsInterestOnly() As Integer
        Get
            Return _monthsInterestOnly
        End Get
        Set(ByVal Value As Integer)
            _monthsInterestOnly = Value
        End Set
    End Property
    Public Property RateIndex() As IndexType
        Get
            Return _rateIndex
        End Get
        Set(ByVal Value As IndexType)
            _rateIndex = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the live Collection; BuildRates replaces it with a new one, so a reference taken
    ''' earlier keeps the old rates.
    ''' </summary>
    Public ReadOnly Property Rates() As Collection
        Get
            Return _rates
        End Get
    End Property


#End Region

#Region "Enumerations"

#End Region

#Region "Methods"
    ''' <summary>
    ''' Must run before any payment method. It rejects a zero principal, rate or term, or an
    ''' undefined loan type, then derives _periodicRate and, for ARM loans, rebuilds _rates;
    ''' negative values pass.
    ''' </summary>
    Public Function Valid() As Boolean
        If _originalPrincipalAmount = 0 Then
            Return False
        End If
        If _initialInterestRate = 0 Then
            Return False
        End If
        If _loanType <> LoanTypeEnum.ARM And _loanType <> LoanTypeEnum.Fixed And _loanType <> LoanTypeEnum.Custom Then
            Return False
        End If
        If _loanTermMonths = 0 Then
            Return False
        End If

        '------initial periodic rate
        _periodicRate = _initialInterestRate / 100 / 12
        ' Example: 6 percent gives 6/100/12 = 0.005 per month, which becomes entry 1 of _rates for
        ' an ARM loan.
        If _loanType = LoanTypeEnum.ARM Then
            BuildRates()
        End If
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds _rates with one entry per month after the initial one. rateChangeNumber counts
    ''' elapsed adjustment periods, and changes begin once it reaches InitialRateTerm/12. Example:
    ''' InitialRateTerm 60 with 12 months between adjustments gives a count of 5 at month 60, which
    ''' uses MaxInitialRateAdjustment, and 6 at month 72, which uses SubsequentRateAdjustment.
    ''' MonthsBetweenRateAdjustments must be nonzero for the Mod.
    ''' </summary>
    Public Function BuildRates()
        _rates = New Collection
        ' Running monthly rate that each adjustment moves and the caps then clamp.
        Dim curPayPeriodRate As Double = _periodicRate
        Dim rateChangeNumber As Integer = 0
        Dim rateStep As Double
        Dim rateRises As Boolean
        ' Seeds Rnd from the system timer, so the random index types give a different rate path on
        ' each call.
        Randomize()
        ' The loop below appends one entry per month, so _rates(i+1) holds the rate reached at
        ' loop month i.
        _rates.Add(_periodicRate)
        For i As Integer = 1 To _loanTermMonths
            ' Rates change only on months that are multiples of the adjustment interval; months in
            ' between carry the previous rate.
            If i Mod _monthsBetweenRateAdjustments = 0 Then rateChangeNumber += 1
            If rateChangeNumber >= _initialRateTerm / 12 Then
                'time for a new rate
                Select Case _rateIndex
                    Case IndexType.Stable

                    Case IndexType.Worst
                        If i Mod _monthsBetweenRateAdjustments = 0 Then
                            ' An annual percentage-point step becomes a monthly fraction through
                            ' /12/100, so a 2-point cap adds about 0.00167.
                            If rateChangeNumber = _initialRateTerm / 12 Then curPayPeriodRate += _maxInitialRateAdjustment / 12 / 100
                            If rateChangeNumber > _initialRateTerm / 12 Then curPayPeriodRate += _subsequentRateAdjustment / 12 / 100
                        End If
                    Case IndexType.Upward
                        If i Mod _monthsBetweenRateAdjustments = 0 Then
                            If rateChangeNumber = _initialRateTerm / 12 Then rateStep = Rnd() * _maxInitialRateAdjustment / 12 / 100 : curPayPeriodRate += rateStep
                            If rateChangeNumber > _initialRateTerm / 12 Then rateStep = Rnd() * _subsequentRateAdjustment / 12 / 100 : curPayPeriodRate += rateStep
                        End If
                    Case IndexType.Downward
                        If i Mod _monthsBetweenRateAdjustments = 0 Then
                            If rateChangeNumber = _initialRateTerm / 12 Then rateStep = Rnd() * _maxInitialRateAdjustment / 12 / 100 : curPayPeriodRate -= rateStep
                            If rateChangeNumber > _initialRateTerm / 12 Then rateStep = Rnd() * _subsequentRateAdjustment / 12 / 100 : curPayPeriodRate -= rateStep
                        End If
                    Case IndexType.Random
                        If i Mod _monthsBetweenRateAdjustments = 0 Then
                            ' CInt rounds a value in [0, 1) to 0 or 1, so the rate rises about
                            ' half the time.
                            rateRises = CType(CInt(Rnd() * 1), Boolean)
                            If rateChangeNumber = _initialRateTerm / 12 Then rateStep = Rnd() * _maxInitialRateAdjustment / 12 / 100 : If rateRises = True Then curPayPeriodRate += rateStep Else curPayPeriodRate -= rateStep
                            If rateChangeNumber > _initialRateTerm / 12 Then rateStep = Rnd() * _subsequentRateAdjustment / 12 / 100 : If rateRises = True Then curPayPeriodRate += rateStep Else curPayPeriodRate -= rateStep
                        End If
                    Case IndexType.Volitile
                        If i Mod _monthsBetweenRateAdjustments = 0 Then
                            ' Example: with a 360-month term, adjustments before month 180 rise
                            ' and those from month 180 on fall.
                            If i < _loanTermMonths / 2 Then rateRises = True Else rateRises = False
                            If rateChangeNumber = _initialRateTerm / 12 Then rateStep = Rnd() * _maxInitialRateAdjustment / 12 / 100 : If rateRises = True Then curPayPeriodRate += rateStep Else curPayPeriodRate -= rateStep
                            If rateChangeNumber > _initialRateTerm / 12 Then rateStep = Rnd() * _subsequentRateAdjustment / 12 / 100 : If rateRises = True Then curPayPeriodRate += rateStep Else curPayPeriodRate -= rateStep
                        End If

                End Select

            End If
            ' Clamps every month, including months before the first adjustment, so an initial rate
            ' outside the caps is pulled in from entry 2 onward. Example: MaxInterestRate 10 caps
            ' the monthly rate at 10/12/100, about 0.00833.
            If curPayPeriodRate > _maxInterestRate / 12 / 100 Then
                curPayPeriodRate = _maxInterestRate / 12 / 100
            ElseIf curPayPeriodRate < _minInterestRate / 12 / 100 Then
                curPayPeriodRate = _minInterestRate / 12 / 100
            End If
            _rates.Add(curPayPeriodRate)
        Next

    End Function
    ''' <summary>
    ''' Monthly escrow add-on: 2400 annual tax, 1200 annual insurance and 50 PMI give 200 + 100 + 50
    ''' = 350.
    ''' </summary>
    Public Function TaxInsurancePMI() As Double
        Return _annualHazardInsurance / 12 + _annualPropertyTax / 12 + _monthlyPMI
    End Function
    ''' <summary>
    ''' Level principal-and-interest payment at the initial rate, with the principal negated so Pmt
    ''' returns a positive amount. Example: 100000 at 0.005 for 360 months gives about 599.55. An
    ''' interest-only loan, or any interest-only months, gives the first month's interest instead,
    ''' 500.
    ''' </summary>
    Public Function MonthlyPayment() As Double
        If _interestOnlyLoan Or Me.MonthsInterestOnly > 0 Then
            Return InterestPayment(1)
        Else
            Return Pmt(_periodicRate, _loanTermMonths, -_originalPrincipalAmount)
        End If
    End Function
    ''' <summary>
    ''' Yearly extra payments are not folded into this figure.
    ''' </summary>
    Public Function MonthlyPaymentWEP() As Double
        If Me.ExtraPaymentFrequency = PaymentFrequencyEnum.Monthly Then
            Return Me.MonthlyPayment + ExtraPaymentAmount
        Else
            Return Me.MonthlyPayment
        End If
    End Function
    ''' <summary>
    ''' Re-amortizes the given balance at this month's rate over the months left: numPeriods is 360
    ''' at payment 1 and 1 at payment 360 of a 360-month loan. During interest-only months it
    ''' returns interest on the original principal at the initial rate.
    ''' </summary>
    Public Function MonthlyARMPayment(ByVal PaymentNumber As Integer, ByVal balance As Double) As Double
        Dim nCurrentPeriodicRate As Double = CDbl(_rates(PaymentNumber))
        Dim numPeriods As Integer = _loanTermMonths - PaymentNumber + 1
        ' The rate is read before this check, so _rates must exist even for interest-only months.
        If PaymentNumber <= Me.MonthsInterestOnly Then
            Return InterestPayment(1)
        End If
        Return Pmt(nCurrentPeriodicRate, numPeriods, -balance)
    End Function
    ''' <summary>
    ''' Walks an ARM schedule from the original balance, re-amortizing each month and lowering the
    ''' balance by the payment less that month's interest. The sum includes the final payment that
    ''' exceeds the balance; after that the balance is zero, so later payments add nothing.
    ''' </summary>
    Public Function TotalARMPayments() As Double
        'want to start with the original balance and subtrct the principal
        'get the monthly arm payment
        Dim curMonthPayment As Double
        Dim curMonthlyPayment As Double
        Dim curPrincipalPayment As Double
        Dim curBalance As Double
        curBalance = _originalPrincipalAmount

        Dim totalPayment As Double
        curMonthPayment = MonthlyARMPayment(1, curBalance)
        For a As Integer = 1 To _loanTermMonths
            'get the monthly payment, it should be the same each month, because the lenth of th loan is decreasing
            curMonthlyPayment = MonthlyARMPayment(a, curBalance)
            'now check to see if this will be the last payment
            'by checking the current balance.
            If LastPayment(curBalance, curMonthlyPayment) Then
                curMonthPayment = 0
                'the final principal payment will be all the remaining balance
                curPrincipalPayment = curBalance
                curBalance = 0
            Else
                curPrincipalPayment = Me.PrincipalPayment(curMonthlyPayment, a, InterestPaymentByPeriodicRate(curBalance, a))
                curBalance = curBalance - curPrincipalPayment
            End If
            totalPayment += curMonthlyPayment
        Next
        Return totalPayment
    End Function
    ''' <summary>
    ''' Interest over TermMonths at the level payment from MonthlyPayment, without extra payments.
    ''' When LastPayment fires, the payment is zeroed, so every later month also counts as final on
    ''' a zero balance and adds no interest. ARM interest still reads _rates while the payment stays
    ''' level.
    ''' </summary>
    Public Function TotalInterestPaidOverLifeOfLoanWOEP(ByVal TermMonths As Integer) As Double
        Dim curBalance As Double = _originalPrincipalAmount
        Dim curMonthlyPayment As Double
        'each period, get the monthly payment, subtract the monthly interest payment and the monthly principal payment
        Dim curInterestPayment As Double
        Dim curPrincipalPayment As Double
        Dim runningTotalInterestPayment As Double
        'monthly payments
        curMonthlyPayment = MonthlyPayment()
        For i As Integer = 1 To TermMonths
            'principal payment
            'this is going to change if the loan is an ARM so
            curInterestPayment = InterestPaymentByPeriodicRate(curBalance, i)
            'now check to see if this will be the last payment
            'by checking the current balance.
            If LastPayment(curBalance, curMonthlyPayment) Then
                curMonthlyPayment = 0
                'the final principal payment will be all the remaining balance
                curPrincipalPayment = curBalance
                curBalance = 0
            Else
                curPrincipalPayment = Me.PrincipalPayment(curMonthlyPayment, i, curInterestPayment)
                curBalance = curBalance - curPrincipalPayment
            End If
            'remaining balance after principal payment
            'running Interest Payment total
            runningTotalInterestPayment += curInterestPayment
        Next
        Return runningTotalInterestPayment
    End Function
    ''' <summary>
    ''' Same walk as the level-payment version, but MonthlyARMPayment re-amortizes each month's
    ''' payment. Keep TermMonths within LoanTermMonths so the period count passed to Pmt stays at
    ''' least 1.
    ''' </summary>
    Public Function TotalARMInterestPaidOverLifeOfLoanWOEP(ByVal TermMonths As Integer) As Double
        Dim curBalance As Double = _originalPrincipalAmount
        Dim curMonthlyPayment As Double
        'each period, get the monthly payment, subtract the monthly interest payment and the monthly principal payment
        Dim curInterestPayment As Double
        Dim curPrincipalPayment As Double
        Dim runningTotalInterestPayment As Double
        'monthly payments
        For i As Integer = 1 To TermMonths
            'principal payment
            'this is going to change if the loan is an ARM so
            curInterestPayment = InterestPaymentByPeriodicRate(curBalance, i)
            curMonthlyPayment = MonthlyARMPayment(i, curBalance)
            'now check to see if this will be the last payment
            'by checking the current balance.
            If LastPayment(curBalance, curMonthlyPayment) Then
                curMonthlyPayment = 0
                'the final principal payment will be all the remaining balance
                curPrincipalPayment = curBalance
                curBalance = 0
            Else
                curPrincipalPayment = Me.PrincipalPayment(curMonthlyPayment, i, curInterestPayment)
                curBalance = curBalance - curPrincipalPayment
            End If
            'remaining balance after principal payment
            'running Interest Payment total
            runningTotalInterestPayment += curInterestPayment
        Next
        Return runningTotalInterestPayment
    End Function
    ''' <summary>
    ''' PaymentNumber has no effect on the result: principal is simply the payment less the
    ''' interest.
    ''' </summary>
    Public Function PrincipalPayment(ByVal MonthlyPayment As Double, ByVal PaymentNumber As Double, ByVal Interest As Double)
        Return MonthlyPayment - Interest
    End Function
    ''' <summary>
    ''' Interest part of a given payment on the original loan's level schedule at the initial rate,
    ''' so it ignores extra payments and rate changes. Payment 0 maps to 1, and an interest-only
    ''' loan without extra payments always uses payment 1, which gives principal times rate.
    ''' </summary>
    Public Function InterestPayment(ByVal PaymentNumber As Integer) As Double
        'If you would like to return a payment beyond loan term months
        'send loan term months
        'if interest only loan pass payemnt number as 1 and loan amount as negative amount
        If PaymentNumber = 0 Then PaymentNumber = 1
        If _interestOnlyLoan And _extraPaymentAmount = 0 Then PaymentNumber = 1
        Return IPmt(_periodicRate, PaymentNumber, _loanTermMonths, -_originalPrincipalAmount)

    End Function
    ''' <summary>
    ''' ARM interest reads entry curTermMonths of _rates, which Valid fills for ARM loans only;
    ''' fixed and custom loans use _periodicRate.
    ''' </summary>
    Public Function InterestPaymentByPeriodicRate(ByVal RemainingBalance As Double, ByVal curTermMonths As Integer) As Double
        Dim curRate As Double
        If Me._loanType = LoanTypeEnum.ARM Then
            curRate = CType(_rates(curTermMonths), Double)
            Return curRate * RemainingBalance
        Else
            ' Example: a 100000 balance at 0.005 accrues 500 this month.
            Return _periodicRate * RemainingBalance
        End If
    End Function
    ''' <summary>
    ''' Payoff test that is true when the payment would exceed the balance or when no payment is
    ''' due. Example: 300 left against a 599.55 payment ends the loan.
    ''' </summary>
    Public Function LastPayment(ByVal RemainingBalance As Double, ByVal Payment As Double) As Boolean
        Return Payment > RemainingBalance Or Payment <= 0
    End Function
    ''' <summary>
    ''' Positive when extra payments lowered the interest; pass the totals from the without-extra
    ''' and with-extra walks.
    ''' </summary>
    Public Function InterestSavings(ByVal TotalInterestWOEP As Double, ByVal TotalInterestWEP As Double)
        Return TotalInterestWOEP - TotalInterestWEP
    End Function
    ''' <summary>
    ''' Builds one amortization row per month from LoanStartDate until the balance reaches zero or
    ''' the term ends, and refreshes TotalInterest, TotalPayments and NumberOfPayments. The payoff
    ''' test uses the level MonthlyPayment even for ARM loans, while ordinary ARM months pay
    ''' MonthlyARMPayment.
    ''' </summary>
    Public Function AmortizationSchedule() As DataSet
        Dim RemainingBalance As Double
        'principal Paid at period number whern extrpayment occurs
        Dim PrincipalPaidPerPeriod As Double
        Dim CumInterestPayments As Double
        Dim CumPrincipalPayments As Double
        Dim remainingTerm As Integer = Me.LoanTermMonths

        Dim curMonth As Integer
        Dim CurYear As Integer
        Dim curInterestPayment As Double
        Dim curTotalPayment As Double
        RemainingBalance = Me.OriginalPrincipalAmount

        ' Month and year only label the rows; they advance together at the end of each pass.
        curMonth = Month(_loanStartDate)
        CurYear = Year(_loanStartDate)

        'instantiate new dataset
        Dim dsAmortization As dsPropertyMortgage = New dsPropertyMortgage
        Dim dr As DataRow

        'monthly payments
        Dim curMonthlyPayment As Double = Me.MonthlyPayment
        For i As Integer = 1 To remainingTerm
            'principal payment
            'this is going to change if the loan is an ARM so
            curInterestPayment = InterestPaymentByPeriodicRate(RemainingBalance, i)

            'now check to see if this will be the last payment
            'by checking the current balance.
            If LastPayment(RemainingBalance, curMonthlyPayment) Then
                ' Zeroed so any later pass would also count as final, but the balance reaching
                ' zero ends the loop first.
                curMonthlyPayment = 0
                'the final principal payment will be all the remaining balance
                PrincipalPaidPerPeriod = RemainingBalance
                ' The final payment clears the remaining balance plus this month's interest.
                curTotalPayment = RemainingBalance + curInterestPayment

                'If extra payment then add it
                If _extraPaymentAmount <> 0 Then
                    'loan should be paid off so add the extra payment is not already included
                    If _extraPaymentFrequency = PaymentFrequencyEnum.Monthly Then
                        PrincipalPaidPerPeriod += Me.ExtraPaymentAmount
                    ElseIf i Mod 12 = 0 Then
                        PrincipalPaidPerPeriod += Me.ExtraPaymentAmount
                    End If
                End If

                ' No more principal is paid than what remains, so the balance ends at zero.
                If PrincipalPaidPerPeriod > RemainingBalance Then PrincipalPaidPerPeriod = RemainingBalance
                RemainingBalance -= PrincipalPaidPerPeriod

            Else
                If _loanType = LoanTypeEnum.ARM Then
                    curTotalPayment = MonthlyARMPayment(i, RemainingBalance)
                Else
                    curTotalPayment = curMonthlyPayment
                End If
                ' Interest only sets the payment to balance times this month's rate, the same
                ' figure charged as interest above, so principal comes only from extra payments.
                ' Example: 100000 at 0.005 pays 500 with 0 principal.
                If Me.InterestOnlyLoan Then
                    If Me.LoanType = LoanTypeEnum.ARM Then
                        curTotalPayment = RemainingBalance * _rates(i)
                    Else
                        curTotalPayment = RemainingBalance * _periodicRate
                    End If

                End If
                PrincipalPaidPerPeriod = PrincipalPayment(curTotalPayment, i, curInterestPayment)
                ' Yearly extras land on payment numbers 12, 24, 36 and so on, counted from the
                ' first payment rather than by calendar month.
                If _extraPaymentAmount <> 0 Then
                    If _extraPaymentFrequency = PaymentFrequencyEnum.Monthly Then
                        PrincipalPaidPerPeriod += Me.ExtraPaymentAmount
                    ElseIf i Mod 12 = 0 Then
                        PrincipalPaidPerPeriod += Me.ExtraPaymentAmount
                    End If
                End If

                ' Clamping keeps the balance from going negative when an extra payment exceeds
                ' what is left.
                If PrincipalPaidPerPeriod > RemainingBalance Then PrincipalPaidPerPeriod = RemainingBalance
                RemainingBalance -= PrincipalPaidPerPeriod
            End If

            CumInterestPayments += curInterestPayment
            CumPrincipalPayments += PrincipalPaidPerPeriod

            '------------stats
            _totalInterest = CumInterestPayments
            _totalPayments = CumInterestPayments + CumPrincipalPayments
            _numPayments = i

            dr = dsAmortization.Tables("amortization").NewRow
            dr.Item("MonthNumber") = i
            dr.Item("Month") = MonthName(curMonth, True) & " " & CType(CurYear, String)
            ' Annual rate as a fraction, for example 0.005 × 12 = 0.06; fixed and custom loans do
            ' not set this column.
            If _loanType = LoanTypeEnum.ARM Then dr.Item("Rate") = _rates(i) * 12
            dr.Item("Principal") = PrincipalPaidPerPeriod
            dr.Item("Interest") = curInterestPayment
            dr.Item("Balance") = RemainingBalance
            dr.Item("Payment") = curTotalPayment
            dr.Item("CumulativeInterest") = CumInterestPayments
            dr.Item("CumulativePrincipal") = CumPrincipalPayments
            ' Shows the scheduled extra amount even in a final month where the principal was
            ' clamped.
            If _extraPaymentFrequency = PaymentFrequencyEnum.Monthly Then
                dr.Item("ExtraPrincipal") = _extraPaymentAmount
            ElseIf i Mod 12 = 0 Then
                dr.Item("ExtraPrincipal") = _extraPaymentAmount
            Else
                dr.Item("ExtraPrincipal") = 0
            End If
            dsAmortization.Tables("amortization").Rows.Add(dr)
            ' Rolls December into January of the next year.
            curMonth += 1
            If curMonth > 12 Then
                CurYear += 1
                curMonth = 1
            End If

            ' Stops early once extra payments or the final payment clear the loan.
            If RemainingBalance <= 0 Then
                Exit For
            End If
        Next
        Return dsAmortization
    End Function
#End Region

End Class
