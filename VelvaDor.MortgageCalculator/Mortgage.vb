Imports VelvaDor.EvbeVex
Imports System.Data
Imports System.Data.OleDb

''' <summary>
''' Loan model for fixed and ARM rates. ARM calculations read a monthly rate for each period from
''' Rates, so BuildRates must fill it first.
''' </summary>
Public Class Mortgage
	Public Enum LoanTypeEnum
		ARM
		Fixed
		Custom
	End Enum

	Private _originalPrincipalAmount As Double
	Private _initialInterestRate As Double
	Private _loanType As LoanTypeEnum
	Private _loanTermMonths As Integer
	Private _extraPaymentAmount As Double

	Public Enum PaymentFrequencyEnum
		Monthly
		Yearly
	End Enum
	Private _extraPaymentFrequency As PaymentFrequencyEnum

	Private _interestOnlyLoan As Boolean = False

	Private _loanStartDate As Date

	Private _message As String

	Private _totalPayments As Double
	Private _totalInterest As Double
	Private _numPayments As Double


	Private _annualPropertyTax As Double
	Private _annualHazardInsurance As Double
	Private _monthlyPMI As Double

	Private _initialRateTerm As Integer
	Private _monthsBetweenRateAdjustments As Integer
	Private _rateMargin As Double
	Private _maxInterestRate As Double
	Private _minInterestRate As Double
	Private _maxInitialRateAdjustment As Double
	Private _subsequentRateAdjustment As Double

	Private _monthsInterestOnly As Integer

	Public Enum IndexType
		Stable
		Worst
		Upward
		Downward
		Random
		Volitile
	End Enum
	Private _rateIndex As IndexType

	Private _rates As New Collection


#Region " Loan Detail Properties "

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
	Public ReadOnly Property PeriodicRate() As Double
		Get
			' Monthly decimal rate from an annual percentage: 6 gives 0.005.
			Return _initialInterestRate / 100 / 12
		End Get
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
			Return _numPayments
		End Get
	End Property
#End Region

#Region " Optional Properties "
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
#End Region

	''' <summary>
	''' Measured in Months
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Property InitialRateTerm() As Integer
		Get
			Return _initialRateTerm
		End Get
		Set(ByVal Value As Integer)
			_initialRateTerm = Value
		End Set
	End Property
	''' <summary>
	''' Measured in Months
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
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


	''' <summary> The number of months the payment is interest only. This is also used for ARM payments </summary>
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
	''' <summary>This collection holds the rates for the ARM loan. the index to this
	''' collection is the Period Number. This means the rate corresponding to Payment A is Rate(A) </summary>
	Public ReadOnly Property Rates() As Collection
		Get
			Return _rates
		End Get
	End Property
	''' <summary>
	''' Validining the bare minimum
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function Valid() As Boolean
		'check to make sure all inputs are filled in
		If _originalPrincipalAmount = 0 Then Return False
		If _initialInterestRate = 0 Then Return False
		' Any of the three declared loan types passes; only a value outside the enum fails.
		If _loanType <> LoanTypeEnum.ARM And _loanType <> LoanTypeEnum.Fixed And _loanType <> LoanTypeEnum.Custom Then Return False
		If _loanTermMonths = 0 Then Return False

		Return True
	End Function

	''' <summary>
	''' Rebuilds the ARM monthly rate path. The Collection is 1-based. Index 1 holds the initial
	''' periodic rate, and iteration i adds index i + 1, so the path has LoanTermMonths + 1 entries.
	''' A change decided in month i first applies to payment i + 1.
	''' </summary>
	Public Sub BuildRates()
		_rates = Nothing
		_rates = New Collection
		Dim curRate As Double = PeriodicRate
		Dim i As Integer
		Dim adj As Double
		Dim rateYear As Integer = 0 '0-based 

		' Seeds Rnd from the system timer, so the random index types give a different path on each
		' call.
		Randomize()

		'pre load the first value
		_rates.Add(PeriodicRate)

		For i = 1 To _loanTermMonths
			' _monthsBetweenRateAdjustments must be nonzero, or the Mod throws. rateYear counts
			' completed adjustment intervals, not calendar years.
			If i Mod _monthsBetweenRateAdjustments = 0 Then rateYear += 1

			' rateYear is compared with the initial term in years. Example: with 12-month
			' intervals and InitialRateTerm 60, rateYear reaches 5 at i = 60. The first adjustment
			' then affects payment 61, and later ones follow every 12 months.
			If rateYear >= _initialRateTerm / 12 Then 'we are in the adjustment period

				' Stable leaves the rate unchanged; only the max/min clamp below can move it.
				Select Case _rateIndex
					'during ARM need to use the next month's payment
					Case IndexType.Stable
					' Every adjustment raises the rate by the full cap: MaxInitialRateAdjustment
					' first, then SubSequentRateAdjustment. Both are annual percentages converted
					' to monthly, so 2 becomes 2 / 12 / 100 ≈ 0.001667.
					Case IndexType.Worst
						If i Mod _monthsBetweenRateAdjustments = 0 Then
							'this is the worst cast scenario of rate change
							If rateYear = _initialRateTerm / 12 Then
								curRate += _maxInitialRateAdjustment / 12 / 100
							End If
							If rateYear > _initialRateTerm / 12 Then
								curRate += _subsequentRateAdjustment / 12 / 100
							End If
						End If

					' Each adjustment adds a random amount from 0 up to, but not including, the
					' cap.
					Case IndexType.Upward
						If i Mod _monthsBetweenRateAdjustments = 0 Then
							If rateYear = _initialRateTerm / 12 Then 'initial rate adjustment
								'first apply random formula here for adjustment for subsequent years
								'Rate = (Max - Min) * Rnd + Min
								'formula will adjust down for all years for those that are negative
								adj = (_maxInitialRateAdjustment * Rnd() + 0) / 12 / 100
								curRate += adj
							End If
							If rateYear > _initialRateTerm / 12 Then 'subsequent initial rate adjustment
								'first apply random formula here for adjustment for subsequent years
								'Rate = (Max - Min) * Rnd + Min
								'formula will adjust down for all years for those that are negative
								adj = (_subsequentRateAdjustment * Rnd() + 0) / 12 / 100
								curRate += adj
							End If
						End If

					' Same as Upward, but the random amount is subtracted.
					Case IndexType.Downward
						If i Mod _monthsBetweenRateAdjustments = 0 Then
							If rateYear = _initialRateTerm / 12 Then 'initial rate adjustment
								'first apply random formula here for adjustment for subsequent years
								'Rate = (Max - Min) * Rnd + Min
								'formula will adjust down for all years for those that are negative
								adj = (_maxInitialRateAdjustment * Rnd() + 0) / 12 / 100
								curRate -= adj
							End If
							If rateYear > _initialRateTerm / 12 Then 'subsequent initial rate adjustment
								'first apply random formula here for adjustment for subsequent years
								'Rate = (Max - Min) * Rnd + Min
								'formula will adjust down for all years for those that are negative
								adj = (_subsequentRateAdjustment * Rnd() + 0) / 12 / 100
								curRate -= adj
							End If
						End If

					Case IndexType.Random
						If i Mod _monthsBetweenRateAdjustments = 0 Then
							' Rnd below 0.5 rounds to 0 (False, down) and above 0.5 to 1 (True,
							' up), giving roughly even odds. One draw sets the direction for
							' whichever branch below applies.
							Dim upDown As Boolean = CInt(1 * Rnd() + 0)
							If rateYear = _initialRateTerm / 12 Then 'initial rate adjustment
								'first apply random formula here for adjustment for subsequent years
								'Rate = (Max - Min) * Rnd + Min
								'formula will adjust down for all years for those that are negative
								adj = (_maxInitialRateAdjustment * Rnd() + 0) / 12 / 100
								If upDown Then
									curRate += adj
								Else
									curRate -= adj
								End If
							End If
							If rateYear > _initialRateTerm / 12 Then 'subsequent initial rate adjustment
								'first apply random formula here for adjustment for subsequent years
								'Rate = (Max - Min) * Rnd + Min
								'formula will adjust down for all years for those that are negative
								adj = (_subsequentRateAdjustment * Rnd() + 0) / 12 / 100
								If upDown Then
									curRate += adj
								Else
									curRate -= adj
								End If
							End If
						End If
					Case IndexType.Volitile
						If i Mod _monthsBetweenRateAdjustments = 0 Then
							Dim upDown As Boolean
							'if you are past the half way point of the adjustments
							'make it likely that the adustments move back to the mean
							If i < _loanTermMonths / 2 Then
								upDown = True
							Else
								upDown = False
							End If
							If rateYear = _initialRateTerm / 12 Then 'initial rate adjustment
								'first apply random formula here for adjustment for subsequent years
								'Rate = (Max - Min) * Rnd + Min
								'formula will adjust down for all years for those that are negative
								adj = (_maxInitialRateAdjustment * Rnd() + 0) / 12 / 100
								If upDown Then
									curRate += adj
								Else
									curRate -= adj
								End If
							End If
							If rateYear > _initialRateTerm / 12 Then 'subsequent initial rate adjustment
								'first apply random formula here for adjustment for subsequent years
								'Rate = (Max - Min) * Rnd + Min
								'formula will adjust down for all years for those that are negative
								adj = (_subsequentRateAdjustment * Rnd() + 0) / 12 / 100
								If upDown Then
									curRate += adj
								Else
									curRate -= adj
								End If
							End If
						End If
				End Select
			End If

			'check for max & min rate
			If curRate > _maxInterestRate / 12 / 100 Then
				' The clamp runs every month, including the initial fixed period. A
				' MaxInterestRate below the initial rate therefore lowers the rate from payment 2
				' on. The preloaded index 1 is never clamped.
				curRate = _maxInterestRate / 12 / 100
			ElseIf curRate < _minInterestRate / 12 / 100 Then
				curRate = _minInterestRate / 12 / 100
			End If

			'the rate changes for the next month
			_rates.Add(curRate)
		Next
	End Sub

	''' <summary> 
	''' function that returns tax, PMI, and hazard
	''' insurance payment. This payment is not stored by the loan
	''' monthly payment variable
	''' </summary> 
	''' <returns>Monthly non-P&I payment number</returns> 
	Public Function TaxInsurancePMI() As Double
		' Annual tax and insurance are divided by 12; PMI is already monthly. Example: 2,400 +
		' 1,200 annual plus 50 PMI gives 350.
		Return _annualHazardInsurance / 12 + _annualPropertyTax / 12 + _monthlyPMI
	End Function

	''' <summary>
	''' Function that returns the P&I payment of a loan
	''' </summary>
	''' <returns>SAVE the return value in SomeLoan.MonthlyPayment</returns>
	Public Function MonthlyPayment() As Double
		Dim myFormat As String = "###,###,##0.00"
		' Any interest-only months switch this figure to first-period interest on the original
		' principal, for example 200,000 × 0.005 = 1,000.
		If _interestOnlyLoan Or MonthsInterestOnly > 0 Then
			Return InterestPayment(1)
		Else
			' Principal is passed as a negative value so Pmt returns a positive payment. Example:
			' 200,000 at 0.005 over 360 months gives about 1,199.10.
			Return Pmt(PeriodicRate, _loanTermMonths, -1 * _originalPrincipalAmount, 0, DueDate.EndOfPeriod)
		End If
	End Function
	''' <summary>
	''' Function that returns the P&I amount of a ARM loan
	''' </summary>
	''' <param name="PaymentNumber">The period number</param>
	''' <param name="balance">The current balance of the loan</param>
	''' <returns>A value representing the payment in question (use _originalPrincipleAmount for ARM lookup) </returns>
	Public Function MonthlyARMPayment(ByVal PaymentNumber As Integer, ByVal balance As Double) As Double
		' Requires BuildRates to have run and PaymentNumber to be within the built path; otherwise
		' the Collection lookup throws.
		Dim cur_rate As Double = CType(_rates(PaymentNumber), Double)
		Dim myFormat As String = "###,###,##0.00"
		' Counts the remaining payments including this one: term 360 at payment 61 gives 300. Each
		' rate change therefore re-amortizes the current balance over the rest of the term.
		Dim remainingPayments As Integer = _loanTermMonths - PaymentNumber + 1

		If PaymentNumber <= MonthsInterestOnly Then
			' During the first MonthsInterestOnly payments only interest on the current balance is
			' due.
			Return cur_rate * balance
		Else
			Return Pmt(cur_rate, remainingPayments, -1 * balance, 0, DueDate.EndOfPeriod)
		End If
	End Function


	''' <summary>
	''' Function to show the total ARM payments over the life of the loan
	''' </summary>
	''' <returns>Sum of the ARM payments</returns>
	Public Function TotalARMPayments() As Double
		Dim count As Integer = 0
		Dim CurPrincipal = _originalPrincipalAmount
		Dim CurPayment As Double = MonthlyARMPayment(1, CurPrincipal)
		Dim curARMPayment As Double
		Dim curPrincipalPayment As Double
		Dim totalPayment As Double

		For count = 1 To _loanTermMonths
			'check to see if this is our last payment
			curARMPayment = MonthlyARMPayment(count, CurPrincipal)
			' Once the balance reaches zero, later ARM payments compute as zero and add nothing to
			' the total.
			If LastPayment(CurPrincipal, curARMPayment) Then

				CurPayment = 0
				curPrincipalPayment = CurPrincipal
				CurPrincipal = 0
			Else
				'Calc Principal Paid on Monthly Basis
				curPrincipalPayment = PrincipalPayment(curARMPayment, count, InterestPaymentByPeriodicRate(CurPrincipal, count))
				'Determine Amount of unpaid balance
				CurPrincipal -= curPrincipalPayment
			End If

			totalPayment += curARMPayment
		Next

		Return totalPayment
	End Function

	''' <summary>
	''' Return the monthly payment with extra principal
	''' </summary>
	''' <returns></returns>
	Public Function MonthlyPaymentWEP() As Double
		If ExtraPaymentFrequency = PaymentFrequencyEnum.Monthly Then
			' A yearly extra amount is left out here because the schedule adds it only in every
			' twelfth month.
			Return MonthlyPayment() + ExtraPaymentAmount
		Else
			Return MonthlyPayment()
		End If
	End Function

	''' <summary>
	''' Function to show Total Interest over the life of the loan
	''' </summary>
	''' <returns>Save in Loan.TotalInterestPaidOverLifeOfLoanWOEP(tax,ins,pmi,term)</returns>
	Public Function TotalInterestPaidOverLifeOfLoanWOEP(ByVal TermMonths As Integer) As Double
		Dim count As Integer = 0
		Dim CurPrincipal = _originalPrincipalAmount
		Dim CurPayment As Double = MonthlyPayment()
		Dim CurInterestPayment As Double
		Dim curPrincipalPayment As Double
		Dim totalInterest As Double

		' TermMonths may be shorter than the loan. For ARM loans it must not exceed the built
		' path, since interest reads Rates(count).
		For count = 1 To TermMonths
			'Amount of interest on unpaid balance
			CurInterestPayment = InterestPaymentByPeriodicRate(CurPrincipal, count)

			'check to see if this is our last payment
			If LastPayment(CurPrincipal, CurPayment) Then

				CurPayment = 0
				curPrincipalPayment = CurPrincipal
				CurPrincipal = 0
			Else
				'Calc Principal Paid on Monthly Basis
				curPrincipalPayment = PrincipalPayment(CurPayment, count, CurInterestPayment)

				'Determine Amount of unpaid balance
				CurPrincipal -= curPrincipalPayment
			End If

			'Save Total Interest Paid Over Life of Loan with tax, Insurance, and PMI over term of 30 years
			totalInterest += CurInterestPayment
		Next

		Return totalInterest
	End Function

	''' <summary>
	''' Function to show Total Interest over the life of the loan
	''' </summary>
	''' <returns>Save in Loan.TotalInterestPaidOverLifeOfLoanWOEP(tax,ins,pmi,term)</returns>
	Public Function TotalARMInterestPaidOverLifeOfLoanWOEP(ByVal TermMonths As Integer) As Double
		Dim count As Integer = 0
		Dim CurPrincipal = _originalPrincipalAmount
		Dim CurInterestPayment As Double
		Dim CurPayment As Double
		Dim curPrincipalPayment As Double
		Dim totalInterest As Double

		For count = 1 To TermMonths
			'Amount of interest on unpaid balance
			CurInterestPayment = InterestPaymentByPeriodicRate(CurPrincipal, count)

			'check to see if this is our last payment
			CurPayment = MonthlyARMPayment(count, CurPrincipal)
			' The payment is recomputed each month from the current balance and that month's rate,
			' unlike the fixed total, which computes it once.
			If LastPayment(CurPrincipal, CurPayment) Then

				CurPayment = 0
				curPrincipalPayment = CurPrincipal
				CurPrincipal = 0
			Else
				'Calc Principal Paid on Monthly Basis
				curPrincipalPayment = PrincipalPayment(CurPayment, count, CurInterestPayment)

				'Determine Amount of unpaid balance
				CurPrincipal -= curPrincipalPayment
			End If

			'Save Total Interest Paid Over Life of Loan with tax, Insurance, and PMI over term of 30 years
			totalInterest += CurInterestPayment
		Next

		Return totalInterest
	End Function

	''' <summary>
	''' Function that calculates the amount of principal paid in a given month
	''' </summary>
	''' <param name="MonthlyPayment">The Monthly Payment (do not incluxde tax, incs, pmi) as a currency value</param>
	''' <param name="PaymentNumber">The month number (i.e. 103)</param>
	''' <param name="Interest">The monthly interest payment amount for the given month</param>
	''' <returns>Principal paid as a currency amount</returns>
	Function PrincipalPayment(ByVal MonthlyPayment As Double, ByVal PaymentNumber As Double, ByVal Interest As Double)
		Return MonthlyPayment - Interest
	End Function

	''' <summary>
	''' Function that calculates the monthly interest due on a loan
	''' </summary>
	''' <param name="PaymentNumber">The month number of interest payment</param>
	''' <returns>Amount of Monthly Interest as a currency amount</returns>
	Function InterestPayment(ByVal PaymentNumber As Integer) As Double
		If PaymentNumber = 0 Then PaymentNumber = 1
		If _interestOnlyLoan And _extraPaymentAmount = 0 Then PaymentNumber = 1
		' An interest-only loan with no extra payment always uses period 1, so the result is
		' interest on the full original principal.
		Return IPmt(PeriodicRate, PaymentNumber, _loanTermMonths, -1 * _originalPrincipalAmount, 0, DueDate.EndOfPeriod)
	End Function

	''' <summary>
	''' Function that calculates interest due on given remaining balance
	''' </summary>
	''' <Param name="RemainingBalance">Current Loan Balance</Param>
	Function InterestPaymentByPeriodicRate(ByVal RemainingBalance As Double, ByVal curTermMonths As Integer) As Double
		' ARM interest uses that month's rate from Rates, so BuildRates must run first. Fixed and
		' custom loans use the constant PeriodicRate.
		If _loanType = LoanTypeEnum.ARM Then
			Dim cur_rate = CType(_rates(curTermMonths), Double)
			Return cur_rate * RemainingBalance
		Else
			Return PeriodicRate * RemainingBalance
		End If
	End Function

	''' <summary>
	''' Boolean to return if this is the last payment of the loan
	''' </summary>
	''' <param name="RemainingBalance">Amount left on loan before this payment</param>
	''' <param name="Payment">Amount of this months payment</param>
	''' <returns>True if this is last payment</returns>
	Function LastPayment(ByVal RemainingBalance As Double, ByVal Payment As Double) As Boolean
		' A zero or negative payment also counts as the last one.
		Return (Payment > RemainingBalance Or Payment <= 0)
	End Function

	Function InterestSavings(ByVal TotalInterestWOEP As Double, ByVal TotalInterestWEP As Double)
		' Positive when the scenario with extra payments costs less interest.
		Return TotalInterestWOEP - TotalInterestWEP
	End Function

	''' <summary>
	''' Build the ammortization datasets for the given loan
	''' </summary>
	''' <returns>2 ammortization datasets for display in UI</returns>
	Public Function AmortizationSchedule() As DataSet
		Dim count As Integer
		Dim CurPrincipal, CumulativeInterest, TotalPrincipalPaid, newBalance As Double
		Dim curMonth, curYear As Integer
		Dim CurPayment, CurTotalPayment As Double
		Dim CurInterestPayment As Double
		Dim curPrincipalPayment As Double

		Dim ds As New dsPropertyMortgage
		Dim dr As DataRow
		Dim myFormat As String = "$###,###,##0.00"

		CurPrincipal = OriginalPrincipalAmount
		curMonth = Month(_loanStartDate)
		curYear = Year(_loanStartDate)
		' For ARM loans this fixed payment still drives the last-payment test, while the row
		' payment comes from MonthlyARMPayment.
		CurPayment = MonthlyPayment()

		For count = 1 To LoanTermMonths
			'Amount of interest on unpaid balance
			CurInterestPayment = InterestPaymentByPeriodicRate(CurPrincipal, count)

			'check to see if this is our last payment
			If LastPayment(CurPrincipal, CurPayment) Then
				CurPayment = 0
				' The final row pays the remaining balance plus this month's interest instead of
				' the scheduled payment.
				CurTotalPayment = CurPrincipal + CurInterestPayment
				'the last payment pays off what remains, so the balance ends at zero
				newBalance = CurPrincipal
				CurPrincipal -= newBalance
			Else

				If _loanType = LoanTypeEnum.ARM Then
					' ARM rows recompute the payment each month; fixed and custom rows reuse the
					' one from MonthlyPayment.
					CurTotalPayment = MonthlyARMPayment(count, CurPrincipal)
				Else
					CurTotalPayment = CurPayment
				End If
				If InterestOnlyLoan Then
					If LoanType = LoanTypeEnum.ARM Then
						' Interest-only payment equals this month's interest, so the principal
						' portion is zero and only extra payments lower the balance.
						CurTotalPayment = CType(CurPrincipal * _rates(count), Double)
					Else
						CurTotalPayment = CurPrincipal * PeriodicRate
					End If

				End If

				'Calc Principal Paid on Monthly Basis
				newBalance = PrincipalPayment(CurTotalPayment, count, CurInterestPayment)

				If _extraPaymentAmount <> 0 Then
					If _extraPaymentFrequency = PaymentFrequencyEnum.Monthly Then
						newBalance += ExtraPaymentAmount
					Else
						If count Mod 12 = 0 Then newBalance += ExtraPaymentAmount
					End If
				End If

				' No more principal is paid than what remains, so the balance ends at zero.
				If newBalance > CurPrincipal Then newBalance = CurPrincipal
				'Determine Amount of unpaid balance
				CurPrincipal -= newBalance
			End If

			'deterimine if there is any remaining
			CumulativeInterest += CurInterestPayment
			TotalPrincipalPaid += newBalance

			_totalInterest = CumulativeInterest
			' Totals are overwritten on every row, so after the loop they match the rows actually
			' produced.
			_totalPayments = CumulativeInterest + TotalPrincipalPaid
			_numPayments = count

			dr = ds.Tables("amortization").NewRow

			dr.Item("MonthNumber") = count
			dr.Item("Month") = MonthName(curMonth, True) & " " & CStr(curYear)

			If _loanType = LoanTypeEnum.ARM Then
				' Stored as an annual decimal, not a percent: 0.005 × 12 = 0.06.
				dr.Item("Rate") = _rates(count) * 12
			End If

			dr.Item("Principal") = newBalance
			dr.Item("Interest") = CurInterestPayment
			dr.Item("Balance") = CurPrincipal
			dr.Item("Payment") = CurTotalPayment
			dr.Item("CumulativeInterest") = CumulativeInterest
			dr.Item("CumulativePrincipal") = TotalPrincipalPaid

			If _extraPaymentFrequency = PaymentFrequencyEnum.Monthly Then
				dr.Item("ExtraPrincipal") = _extraPaymentAmount
			Else
				If count Mod 12 = 0 Then

					dr.Item("ExtraPrincipal") = _extraPaymentAmount
				Else
					dr.Item("ExtraPrincipal") = 0
				End If
			End If

			ds.Tables("amortization").Rows.Add(dr)

			'track the data for the chart control. we are tracking the same
			'data as the table above, just at two-year intervals

			If count Mod 24 = 0 Or count = 1 Then
				' Chart rows are added for month 1 and every 24th month (24, 48 and so on). Each
				' row holds cumulative totals up to that month, and Year is that month's calendar
				' year.
				dr = ds.Tables("chart").NewRow

				If count > 0 Then dr.Item("Year") = curYear

				dr.Item("Balance") = CurPrincipal
				dr.Item("Principal") = TotalPrincipalPaid
				dr.Item("Interest") = CumulativeInterest


				ds.Tables("chart").Rows.Add(dr)
			End If


			curMonth += 1
			' The month wraps from 12 to 1 and the year advances, for the next row's label.
			If curMonth > 12 Then
				curYear += 1
				curMonth = 1
			End If

			' The loop stops at payoff, so both tables can end before LoanTermMonths when extra
			' principal is paid.
			If CurPrincipal <= 0 Then Exit For

		Next

		Return ds
	End Function

End Class
