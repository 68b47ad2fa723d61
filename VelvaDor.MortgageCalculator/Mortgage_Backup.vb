Imports VelvaDor.EvbeVex
Imports System.Data
Imports System.Data.OleDb

''' <summary>
''' Single-rate loan model. Every period uses one periodic rate, which Valid derives from
''' InitialInterestRate or which is set through PeriodicRate.
''' </summary>
Public Class Mortgage_Backup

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
	Private _periodicRate As Double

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

	'upward and worst act the same since this is a fixed rate loan
	Public Enum IndexType
		Stable
		Worst
		Upward
		Downward
	End Enum
	Private _rateIndex As IndexType
	Private _curRate As Double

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
	''' Validining the bare minimum
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function Valid() As Boolean
		'check to make sure all inputs are filled in
		If _originalPrincipalAmount = 0 Or _initialInterestRate = 0 Or _loanType = LoanTypeEnum.ARM Or _loanTermMonths = 0 Then Return False

		' Zero principal, rate or term fails, and so does an ARM loan type. On success this is the
		' only place the periodic rate is derived from the annual percentage: 6 gives 6 / 100 / 12
		' = 0.005. Run it, or set PeriodicRate, before MonthlyPayment or the schedule.
		_periodicRate = _initialInterestRate / 100 / 12

		Return True
	End Function

	''' <summary> 
	''' function that returns tax, PMI, and hazard
	''' insurance payment. This payment is not stored by the loan
	''' monthly payment variable
	''' </summary> 
	''' <returns>Monthly non-P&I payment number</returns> 
	Public Function TaxInsurancePMI() As Double
		' Annual tax and insurance are divided by 12; PMI is already monthly. Example: tax 2,400,
		' insurance 1,200 and PMI 50 give 200 + 100 + 50 = 350.
		Return _annualHazardInsurance / 12 + _annualPropertyTax / 12 + _monthlyPMI
	End Function

	''' <summary>
	''' Function that returns the P&I payment of a loan
	''' </summary>
	''' <returns>SAVE the return value in SomeLoan.MonthlyPayment</returns>
	Public Function MonthlyPayment() As Double
		Dim myFormat As String = "###,###,##0.00"
		If _interestOnlyLoan Then
			' The interest-only payment is first-period interest on the original principal, for
			' example 200,000 × 0.005 = 1,000. It does not shrink as the balance falls.
			Return InterestPayment(1)
		Else
			' Principal is passed as a negative value so Pmt returns a positive payment. Example:
			' 200,000 over 360 months at 0.005 gives about 1,199.10.
			Return Pmt(_periodicRate, _loanTermMonths, -1 * _originalPrincipalAmount, 0, DueDate.EndOfPeriod)
		End If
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
	Public Function TotalInterestPaidOverLifeOfLoanWOEP(ByVal Term As Integer) As Double
		Dim count As Integer = 0
		Dim CurPrincipal = _originalPrincipalAmount
		Dim CurPayment As Double = MonthlyPayment()
		Dim CurInterestPayment As Double
		Dim curPrincipalPayment As Double
		Dim totalInterest As Double

		' Term may differ from LoanTermMonths, while the payment is still based on the full loan
		' term. After the payoff branch zeroes both balance and payment, LastPayment stays true,
		' so the remaining months add zero interest.
		For count = 1 To Term
			'Amount of interest on unpaid balance
			CurInterestPayment = InterestPaymentByPeriodicRate(CurPrincipal)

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
		' An interest-only loan with no extra payment always uses period 1, so the result is
		' interest on the full original principal.
		If _interestOnlyLoan And _extraPaymentAmount = 0 Then PaymentNumber = 1
		' The rate is derived here from _initialInterestRate, not _periodicRate, so this result
		' does not depend on Valid having run.
		Return IPmt(_initialInterestRate / 100 / 12, PaymentNumber, _loanTermMonths, -1 * _originalPrincipalAmount, 0, DueDate.EndOfPeriod)
	End Function

	''' <summary>
	''' Function that calculates interest due on given remaining balance
	''' </summary>
	''' <Param name="RemainingBalance">Current Loan Balance</Param>
	Function InterestPaymentByPeriodicRate(ByVal RemainingBalance As Double) As Double
		Return _periodicRate * RemainingBalance
	End Function
	''' <summary>
	''' Boolean to return if this is the last payment of the loan 
	''' </summary>
	''' <param name="RemainingBalance">Amount left on loan before this payment</param>
	''' <param name="Payment">Amount of this months payment</param>
	''' <returns>True if this is last payment</returns>
	Function LastPayment(ByVal RemainingBalance As Double, ByVal Payment As Double) As Boolean
		' A zero or negative payment also counts as the last one. Callers then take the remaining
		' balance as the principal paid.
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
		' This payment is computed once from the full term and reused for every row. Interest-only
		' rows replace it.
		CurPayment = MonthlyPayment()

		For count = 1 To LoanTermMonths
			'Amount of interest on unpaid balance
			CurInterestPayment = InterestPaymentByPeriodicRate(CurPrincipal)

			'check to see if this is our last payment
			If LastPayment(CurPrincipal, CurPayment) Then
				CurPayment = 0
				' The final row pays the remaining balance plus this month's interest instead of
				' the scheduled payment.
				CurTotalPayment = CurPrincipal + CurInterestPayment
				newBalance = CurPrincipal
				'make sure you add the last payment to reduce balance to zero
				If _extraPaymentAmount <> 0 Then
					If _extraPaymentFrequency = PaymentFrequencyEnum.Monthly Then
						newBalance += ExtraPaymentAmount
					Else
						' A yearly extra payment lands in months 12, 24, 36 and so on, counted
						' from the loan start, not in calendar December.
						If count Mod 12 = 0 Then newBalance += ExtraPaymentAmount
					End If
				End If
				' No more principal is paid than what remains, so the balance ends at zero.
				If newBalance > CurPrincipal Then newBalance = CurPrincipal
				CurPrincipal -= newBalance
			Else
				CurTotalPayment = CurPayment

				If InterestOnlyLoan Then
					' Interest-only payment equals this month's interest on the current balance.
					' The principal portion is therefore zero, and only extra payments lower the
					' balance.
					CurTotalPayment = CurPrincipal * _periodicRate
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
			dr.Item("Principal") = newBalance
			dr.Item("Interest") = CurInterestPayment
			dr.Item("Balance") = CurPrincipal
			dr.Item("Payment") = CurTotalPayment
			dr.Item("CumulativeInterest") = CumulativeInterest
			dr.Item("CumulativePrincipal") = TotalPrincipalPaid

			' The ExtraPrincipal column shows the scheduled extra amount even when it is zero.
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

			curMonth += 1
			' The month wraps from 12 to 1 and the year advances, for the label on the next row.
			If curMonth > 12 Then
				curYear += 1
				curMonth = 1
			End If

			' The loop stops at payoff, so the table can have fewer than LoanTermMonths rows when
			' extra principal is paid.
			If CurPrincipal <= 0 Then Exit For

		Next

		Return ds
	End Function

End Class
