<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmARMSA
    Inherits VelvaDor.MortgageCalculator.frmFixedSA

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents txtMonthsBetweenRateAdjustment As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lable23 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents txtInitialRateMargin As VelvaDor.UIComponents.RTextBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents txtMonthsInterstOnly As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents txtInitialRateTerm As System.Windows.Forms.TextBox
    Public WithEvents txtMaxInterestRate As VelvaDor.UIComponents.RTextBox
    Public WithEvents txtMaxSubsequentRateAdjustment As VelvaDor.UIComponents.RTextBox
    Public WithEvents txtMaxInitialRateAdjustment As VelvaDor.UIComponents.RTextBox
    Public WithEvents txtMinimumInterestRate As VelvaDor.UIComponents.RTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoStable As System.Windows.Forms.RadioButton
    Friend WithEvents rdoWorst As System.Windows.Forms.RadioButton
    Friend WithEvents rdoUpward As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDownward As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridTextBoxColumn10 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents rdoVolitile As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRandom As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmARMSA))
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtMonthsBetweenRateAdjustment = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.lable23 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtInitialRateTerm = New System.Windows.Forms.TextBox
        Me.txtInitialRateMargin = New VelvaDor.UIComponents.RTextBox(Me.components)
        Me.Label124 = New System.Windows.Forms.Label
        Me.txtMaxInterestRate = New VelvaDor.UIComponents.RTextBox(Me.components)
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtMaxSubsequentRateAdjustment = New VelvaDor.UIComponents.RTextBox(Me.components)
        Me.txtMaxInitialRateAdjustment = New VelvaDor.UIComponents.RTextBox(Me.components)
        Me.txtMinimumInterestRate = New VelvaDor.UIComponents.RTextBox(Me.components)
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtMonthsInterstOnly = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdoDownward = New System.Windows.Forms.RadioButton
        Me.rdoVolitile = New System.Windows.Forms.RadioButton
        Me.rdoRandom = New System.Windows.Forms.RadioButton
        Me.rdoUpward = New System.Windows.Forms.RadioButton
        Me.rdoStable = New System.Windows.Forms.RadioButton
        Me.rdoWorst = New System.Windows.Forms.RadioButton
        Me.DataGridTextBoxColumn10 = New System.Windows.Forms.DataGridTextBoxColumn
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockableWindow2.SuspendLayout()
        Me.DockableWindow4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlLogo.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        Me.pnlSummary.SuspendLayout()
        Me.WindowDockingArea4.SuspendLayout()
        Me.DockableWindow3.SuspendLayout()
        Me.pnlAmortization.SuspendLayout()
        CType(Me.grdAmortizationSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(184, 28)
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(4, 328)
        Me.Label13.Name = "Label13"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(0, 348)
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(0, 364)
        Me.Label22.Name = "Label22"
        '
        'txtPMI
        '
        Me.txtPMI.Location = New System.Drawing.Point(136, 368)
        Me.txtPMI.Name = "txtPMI"
        '
        'txtAnnualHazardInsurance
        '
        Me.txtAnnualHazardInsurance.Location = New System.Drawing.Point(136, 348)
        Me.txtAnnualHazardInsurance.Name = "txtAnnualHazardInsurance"
        '
        'txtAnnualPropertyTax
        '
        Me.txtAnnualPropertyTax.Location = New System.Drawing.Point(136, 328)
        Me.txtAnnualPropertyTax.Name = "txtAnnualPropertyTax"
        '
        'txtWithTaxInsurancePMI
        '
        Me.txtWithTaxInsurancePMI.Name = "txtWithTaxInsurancePMI"
        '
        'Label99
        '
        Me.Label99.Name = "Label99"
        '
        'UltraDockManager1
        '
        Me.UltraDockManager1.DefaultGroupSettings.ForceSerialization = True
        Me.UltraDockManager1.DefaultPaneSettings.ForceSerialization = True
        '
        '_Form2UnpinnedTabAreaLeft
        '
        Me._Form2UnpinnedTabAreaLeft.Name = "_Form2UnpinnedTabAreaLeft"
        Me._Form2UnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 573)
        '
        '_Form2UnpinnedTabAreaRight
        '
        Me._Form2UnpinnedTabAreaRight.Name = "_Form2UnpinnedTabAreaRight"
        Me._Form2UnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 573)
        '
        '_Form2UnpinnedTabAreaTop
        '
        Me._Form2UnpinnedTabAreaTop.Name = "_Form2UnpinnedTabAreaTop"
        '
        '_Form2UnpinnedTabAreaBottom
        '
        Me._Form2UnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 573)
        Me._Form2UnpinnedTabAreaBottom.Name = "_Form2UnpinnedTabAreaBottom"
        '
        '_Form2AutoHideControl
        '
        Me._Form2AutoHideControl.Name = "_Form2AutoHideControl"
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Location = New System.Drawing.Point(3, 3)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Size = New System.Drawing.Size(106, 98)
        '
        'WindowDockingArea2
        '
        Me.WindowDockingArea2.Location = New System.Drawing.Point(4, 4)
        Me.WindowDockingArea2.Name = "WindowDockingArea2"
        Me.WindowDockingArea2.Size = New System.Drawing.Size(491, 299)
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Size = New System.Drawing.Size(469, 522)
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Size = New System.Drawing.Size(467, 510)
        '
        'cboExtraFrequency
        '
        Me.cboExtraFrequency.Location = New System.Drawing.Point(136, 288)
        Me.cboExtraFrequency.Name = "cboExtraFrequency"
        Me.cboExtraFrequency.Size = New System.Drawing.Size(108, 21)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(4, 288)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 12)
        '
        'txtRate
        '
        Me.txtRate.Location = New System.Drawing.Point(200, 132)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(44, 20)
        '
        'checkboxInterestOnly
        '
        Me.checkboxInterestOnly.Location = New System.Drawing.Point(92, 308)
        Me.checkboxInterestOnly.Name = "checkboxInterestOnly"
        Me.checkboxInterestOnly.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(4, 272)
        Me.Label5.Name = "Label5"
        '
        'txtPrincipal
        '
        Me.txtPrincipal.Name = "txtPrincipal"
        '
        'Label9
        '
        Me.Label9.Name = "Label9"
        '
        'cmdCalculate
        '
        Me.cmdCalculate.Location = New System.Drawing.Point(8, 484)
        Me.cmdCalculate.Name = "cmdCalculate"
        '
        'txtStartDate
        '
        Me.txtStartDate.Location = New System.Drawing.Point(136, 88)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Value = New Date(2005, 12, 1, 0, 0, 0, 0)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(4, 256)
        Me.Label7.Name = "Label7"
        '
        'txtTerm
        '
        Me.txtTerm.Location = New System.Drawing.Point(136, 24)
        Me.txtTerm.Name = "txtTerm"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 92)
        Me.Label8.Name = "Label8"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Entire Term of Loan"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(188, 12)
        Me.Label3.Text = "Initial Interest Rate or Prime Rate"
        '
        'cmdExportToExcel
        '
        Me.cmdExportToExcel.Location = New System.Drawing.Point(128, 484)
        Me.cmdExportToExcel.Name = "cmdExportToExcel"
        '
        'txtExtraAmount
        '
        Me.txtExtraAmount.Location = New System.Drawing.Point(136, 268)
        Me.txtExtraAmount.Name = "txtExtraAmount"
        '
        'DockableWindow4
        '
        Me.DockableWindow4.Name = "DockableWindow4"
        Me.DockableWindow4.Size = New System.Drawing.Size(253, 530)
        '
        'GroupBox3
        '
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(224, 422)
        '
        'txtWOEPInterestSavings
        '
        Me.txtWOEPInterestSavings.Name = "txtWOEPInterestSavings"
        '
        'txtWOEPMonthlyPayments
        '
        Me.txtWOEPMonthlyPayments.Name = "txtWOEPMonthlyPayments"
        '
        'txtWOEPTotalPayments
        '
        Me.txtWOEPTotalPayments.Name = "txtWOEPTotalPayments"
        '
        'txtWOEPNumberOfPayments
        '
        Me.txtWOEPNumberOfPayments.Name = "txtWOEPNumberOfPayments"
        '
        'txtWOEPTotalInterest
        '
        Me.txtWOEPTotalInterest.Name = "txtWOEPTotalInterest"
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        '
        'Label15
        '
        Me.Label15.Name = "Label15"
        '
        'Label14
        '
        Me.Label14.Name = "Label14"
        '
        'Label11
        '
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        Me.Label10.Name = "Label10"
        '
        'GroupBox2
        '
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(224, 422)
        '
        'txtWEPInterestSavings
        '
        Me.txtWEPInterestSavings.Name = "txtWEPInterestSavings"
        '
        'txtWEPNumberOfPayments
        '
        Me.txtWEPNumberOfPayments.Name = "txtWEPNumberOfPayments"
        '
        'txtWEPTotalInterest
        '
        Me.txtWEPTotalInterest.Name = "txtWEPTotalInterest"
        '
        'txtWEPTotalPayments
        '
        Me.txtWEPTotalPayments.Name = "txtWEPTotalPayments"
        '
        'txtWEPMonthlyPayments
        '
        Me.txtWEPMonthlyPayments.Name = "txtWEPMonthlyPayments"
        '
        'Label20
        '
        Me.Label20.Name = "Label20"
        '
        'Label17
        '
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        Me.Label19.Name = "Label19"
        '
        'Label16
        '
        Me.Label16.Name = "Label16"
        '
        'LabelL
        '
        Me.LabelL.Name = "LabelL"
        '
        'WindowDockingArea3
        '
        Me.WindowDockingArea3.Location = New System.Drawing.Point(4, 4)
        Me.WindowDockingArea3.Name = "WindowDockingArea3"
        Me.WindowDockingArea3.Size = New System.Drawing.Size(724, 530)
        '
        'pnlLogo
        '
        Me.pnlLogo.Name = "pnlLogo"
        '
        'pnlInput
        '
        Me.pnlInput.Controls.Add(Me.GroupBox1)
        Me.pnlInput.Controls.Add(Me.Label30)
        Me.pnlInput.Controls.Add(Me.txtMonthsInterstOnly)
        Me.pnlInput.Controls.Add(Me.Label29)
        Me.pnlInput.Controls.Add(Me.txtMinimumInterestRate)
        Me.pnlInput.Controls.Add(Me.Label28)
        Me.pnlInput.Controls.Add(Me.txtMaxSubsequentRateAdjustment)
        Me.pnlInput.Controls.Add(Me.txtMaxInitialRateAdjustment)
        Me.pnlInput.Controls.Add(Me.Label26)
        Me.pnlInput.Controls.Add(Me.Label27)
        Me.pnlInput.Controls.Add(Me.txtMaxInterestRate)
        Me.pnlInput.Controls.Add(Me.Label25)
        Me.pnlInput.Controls.Add(Me.txtInitialRateMargin)
        Me.pnlInput.Controls.Add(Me.Label124)
        Me.pnlInput.Controls.Add(Me.Label23)
        Me.pnlInput.Controls.Add(Me.txtInitialRateTerm)
        Me.pnlInput.Controls.Add(Me.lable23)
        Me.pnlInput.Controls.Add(Me.Label33)
        Me.pnlInput.Controls.Add(Me.Label32)
        Me.pnlInput.Controls.Add(Me.txtMonthsBetweenRateAdjustment)
        Me.pnlInput.Controls.Add(Me.Label31)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(253, 512)
        Me.pnlInput.Controls.SetChildIndex(Me.txtExtraAmount, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtPrincipal, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtRate, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtAnnualHazardInsurance, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtPMI, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.checkboxInterestOnly, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label13, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label21, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label22, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label31, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtMonthsBetweenRateAdjustment, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label32, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label33, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.cmdExportToExcel, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtTerm, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label7, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtStartDate, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.cmdCalculate, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label9, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label5, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label6, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.cboExtraFrequency, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label12, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label3, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label4, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label8, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.lable23, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtInitialRateTerm, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label23, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label124, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtInitialRateMargin, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label25, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtMaxInterestRate, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label27, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label26, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtMaxInitialRateAdjustment, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtMaxSubsequentRateAdjustment, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label28, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtMinimumInterestRate, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label29, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtMonthsInterstOnly, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.Label30, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.pnlInput.Controls.SetChildIndex(Me.txtAnnualPropertyTax, 0)
        '
        'pnlSummary
        '
        Me.pnlSummary.Name = "pnlSummary"
        Me.pnlSummary.Size = New System.Drawing.Size(466, 490)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        '
        'WindowDockingArea4
        '
        Me.WindowDockingArea4.Name = "WindowDockingArea4"
        Me.WindowDockingArea4.Size = New System.Drawing.Size(724, 530)
        '
        'DockableWindow3
        '
        Me.DockableWindow3.Name = "DockableWindow3"
        Me.DockableWindow3.Size = New System.Drawing.Size(466, 510)
        '
        'PictureBox1
        '
        Me.PictureBox1.Name = "PictureBox1"
        '
        'pnlAmortization
        '
        Me.pnlAmortization.Name = "pnlAmortization"
        Me.pnlAmortization.Size = New System.Drawing.Size(467, 490)
        '
        'grdAmortizationSchedule
        '
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn10})
        Me.grdAmortizationSchedule.Name = "grdAmortizationSchedule"
        Me.grdAmortizationSchedule.Size = New System.Drawing.Size(459, 482)
        '
        'txtMonthlyPayment
        '
        Me.txtMonthlyPayment.Name = "txtMonthlyPayment"
        '
        'txtPeriodicRate
        '
        Me.txtPeriodicRate.Name = "txtPeriodicRate"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(4, 64)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(148, 28)
        Me.Label31.TabIndex = 79
        Me.Label31.Text = "Years Between Rate Adjustments"
        '
        'txtMonthsBetweenRateAdjustment
        '
        Me.txtMonthsBetweenRateAdjustment.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtMonthsBetweenRateAdjustment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMonthsBetweenRateAdjustment.Location = New System.Drawing.Point(136, 64)
        Me.txtMonthsBetweenRateAdjustment.Name = "txtMonthsBetweenRateAdjustment"
        Me.txtMonthsBetweenRateAdjustment.Size = New System.Drawing.Size(44, 20)
        Me.txtMonthsBetweenRateAdjustment.TabIndex = 80
        Me.txtMonthsBetweenRateAdjustment.Text = "1"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(184, 68)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(44, 16)
        Me.Label32.TabIndex = 81
        Me.Label32.Text = "Years"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(4, 116)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(156, 12)
        Me.Label33.TabIndex = 82
        Me.Label33.Text = "Rate Information"
        '
        'lable23
        '
        Me.lable23.Location = New System.Drawing.Point(4, 44)
        Me.lable23.Name = "lable23"
        Me.lable23.Size = New System.Drawing.Size(100, 12)
        Me.lable23.TabIndex = 83
        Me.lable23.Text = "Term of Initial Rate"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(184, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(44, 16)
        Me.Label23.TabIndex = 85
        Me.Label23.Text = "Years"
        '
        'txtInitialRateTerm
        '
        Me.txtInitialRateTerm.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtInitialRateTerm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInitialRateTerm.Location = New System.Drawing.Point(136, 44)
        Me.txtInitialRateTerm.Name = "txtInitialRateTerm"
        Me.txtInitialRateTerm.Size = New System.Drawing.Size(44, 20)
        Me.txtInitialRateTerm.TabIndex = 84
        Me.txtInitialRateTerm.Text = "3"
        '
        'txtInitialRateMargin
        '
        Me.txtInitialRateMargin.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtInitialRateMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInitialRateMargin.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Percentage_
        Me.txtInitialRateMargin.Location = New System.Drawing.Point(200, 152)
        Me.txtInitialRateMargin.Name = "txtInitialRateMargin"
        Me.txtInitialRateMargin.Save = False
        Me.txtInitialRateMargin.Size = New System.Drawing.Size(44, 20)
        Me.txtInitialRateMargin.TabIndex = 87
        Me.txtInitialRateMargin.Text = "0.00%"
        '
        'Label124
        '
        Me.Label124.Location = New System.Drawing.Point(4, 152)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(124, 16)
        Me.Label124.TabIndex = 86
        Me.Label124.Text = "Margin on Interest Rate"
        '
        'txtMaxInterestRate
        '
        Me.txtMaxInterestRate.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtMaxInterestRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxInterestRate.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Percentage_
        Me.txtMaxInterestRate.Location = New System.Drawing.Point(200, 172)
        Me.txtMaxInterestRate.Name = "txtMaxInterestRate"
        Me.txtMaxInterestRate.Save = False
        Me.txtMaxInterestRate.Size = New System.Drawing.Size(44, 20)
        Me.txtMaxInterestRate.TabIndex = 89
        Me.txtMaxInterestRate.Text = "12.00%"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(4, 172)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(128, 16)
        Me.Label25.TabIndex = 88
        Me.Label25.Text = "Max Interest Rate (Cap)"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(4, 212)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(160, 16)
        Me.Label26.TabIndex = 91
        Me.Label26.Text = "Subsequent Rate Adjustments"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(4, 192)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(160, 16)
        Me.Label27.TabIndex = 90
        Me.Label27.Text = "Max Initial Rate Adjustment"
        '
        'txtMaxSubsequentRateAdjustment
        '
        Me.txtMaxSubsequentRateAdjustment.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtMaxSubsequentRateAdjustment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxSubsequentRateAdjustment.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Percentage_
        Me.txtMaxSubsequentRateAdjustment.Location = New System.Drawing.Point(200, 212)
        Me.txtMaxSubsequentRateAdjustment.Name = "txtMaxSubsequentRateAdjustment"
        Me.txtMaxSubsequentRateAdjustment.Save = False
        Me.txtMaxSubsequentRateAdjustment.Size = New System.Drawing.Size(44, 20)
        Me.txtMaxSubsequentRateAdjustment.TabIndex = 93
        Me.txtMaxSubsequentRateAdjustment.Text = "2.00%"
        '
        'txtMaxInitialRateAdjustment
        '
        Me.txtMaxInitialRateAdjustment.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtMaxInitialRateAdjustment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxInitialRateAdjustment.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Percentage_
        Me.txtMaxInitialRateAdjustment.Location = New System.Drawing.Point(200, 192)
        Me.txtMaxInitialRateAdjustment.Name = "txtMaxInitialRateAdjustment"
        Me.txtMaxInitialRateAdjustment.Save = False
        Me.txtMaxInitialRateAdjustment.Size = New System.Drawing.Size(44, 20)
        Me.txtMaxInitialRateAdjustment.TabIndex = 92
        Me.txtMaxInitialRateAdjustment.Text = "2.00%"
        '
        'txtMinimumInterestRate
        '
        Me.txtMinimumInterestRate.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtMinimumInterestRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinimumInterestRate.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Percentage_
        Me.txtMinimumInterestRate.Location = New System.Drawing.Point(200, 232)
        Me.txtMinimumInterestRate.Name = "txtMinimumInterestRate"
        Me.txtMinimumInterestRate.Save = False
        Me.txtMinimumInterestRate.Size = New System.Drawing.Size(44, 20)
        Me.txtMinimumInterestRate.TabIndex = 95
        Me.txtMinimumInterestRate.Text = "5.25%"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(4, 232)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(160, 16)
        Me.Label28.TabIndex = 94
        Me.Label28.Text = "Minimum Interest Rate (Floor)"
        '
        'txtMonthsInterstOnly
        '
        Me.txtMonthsInterstOnly.BackColor = System.Drawing.SystemColors.Window
        Me.txtMonthsInterstOnly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMonthsInterstOnly.Location = New System.Drawing.Point(136, 308)
        Me.txtMonthsInterstOnly.Name = "txtMonthsInterstOnly"
        Me.txtMonthsInterstOnly.Size = New System.Drawing.Size(44, 20)
        Me.txtMonthsInterstOnly.TabIndex = 97
        Me.txtMonthsInterstOnly.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(4, 308)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(160, 16)
        Me.Label29.TabIndex = 96
        Me.Label29.Text = "Years Interest Only"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(184, 312)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(44, 16)
        Me.Label30.TabIndex = 98
        Me.Label30.Text = "Years"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoDownward)
        Me.GroupBox1.Controls.Add(Me.rdoVolitile)
        Me.GroupBox1.Controls.Add(Me.rdoRandom)
        Me.GroupBox1.Controls.Add(Me.rdoUpward)
        Me.GroupBox1.Controls.Add(Me.rdoStable)
        Me.GroupBox1.Controls.Add(Me.rdoWorst)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 404)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(236, 76)
        Me.GroupBox1.TabIndex = 99
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rate Index After Initial Period"
        '
        'rdoDownward
        '
        Me.rdoDownward.Location = New System.Drawing.Point(100, 32)
        Me.rdoDownward.Name = "rdoDownward"
        Me.rdoDownward.Size = New System.Drawing.Size(132, 20)
        Me.rdoDownward.TabIndex = 3
        Me.rdoDownward.Text = "Downward Movement"
        '
        'rdoVolitile
        '
        Me.rdoVolitile.Location = New System.Drawing.Point(100, 52)
        Me.rdoVolitile.Name = "rdoVolitile"
        Me.rdoVolitile.Size = New System.Drawing.Size(132, 20)
        Me.rdoVolitile.TabIndex = 5
        Me.rdoVolitile.Text = "Volitile (Rise/Decline)"
        '
        'rdoRandom
        '
        Me.rdoRandom.Location = New System.Drawing.Point(8, 48)
        Me.rdoRandom.Name = "rdoRandom"
        Me.rdoRandom.TabIndex = 4
        Me.rdoRandom.Text = "Random"
        '
        'rdoUpward
        '
        Me.rdoUpward.Location = New System.Drawing.Point(100, 12)
        Me.rdoUpward.Name = "rdoUpward"
        Me.rdoUpward.Size = New System.Drawing.Size(124, 20)
        Me.rdoUpward.TabIndex = 2
        Me.rdoUpward.Text = "Upward Movement"
        '
        'rdoStable
        '
        Me.rdoStable.Location = New System.Drawing.Point(8, 12)
        Me.rdoStable.Name = "rdoStable"
        Me.rdoStable.Size = New System.Drawing.Size(104, 20)
        Me.rdoStable.TabIndex = 1
        Me.rdoStable.Text = "Stable Rate"
        '
        'rdoWorst
        '
        Me.rdoWorst.Checked = True
        Me.rdoWorst.Location = New System.Drawing.Point(8, 28)
        Me.rdoWorst.Name = "rdoWorst"
        Me.rdoWorst.TabIndex = 0
        Me.rdoWorst.TabStop = True
        Me.rdoWorst.Text = "Worst Case"
        '
        'DataGridTextBoxColumn10
        '
        Me.DataGridTextBoxColumn10.Format = "0.00%"
        Me.DataGridTextBoxColumn10.FormatInfo = Nothing
        Me.DataGridTextBoxColumn10.HeaderText = "Rate"
        Me.DataGridTextBoxColumn10.MappingName = "Rate"
        Me.DataGridTextBoxColumn10.Width = 55
        '
        'frmARMSA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(724, 573)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmARMSA"
        Me.Text = "VelvaDor - Adjustable Rate Mortgage Calculator"
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockableWindow2.ResumeLayout(False)
        Me.DockableWindow4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.pnlLogo.ResumeLayout(False)
        Me.pnlInput.ResumeLayout(False)
        Me.pnlSummary.ResumeLayout(False)
        Me.WindowDockingArea4.ResumeLayout(False)
        Me.DockableWindow3.ResumeLayout(False)
        Me.pnlAmortization.ResumeLayout(False)
        CType(Me.grdAmortizationSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
