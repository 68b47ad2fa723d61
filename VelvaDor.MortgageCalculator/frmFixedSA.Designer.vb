Partial Class frmFixedSA
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Public WithEvents _Form2UnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Public WithEvents _Form2UnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Public WithEvents _Form2UnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Public WithEvents _Form2UnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Public WithEvents _Form2AutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Public WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Public WithEvents WindowDockingArea2 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Public WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Public WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents cmdCalculate As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFixedSA))
        Dim DockAreaPane2 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(CType(4, Infragistics.Win.UltraWinDock.DockedLocation), New System.Guid("a6c1d444-6968-44cf-b031-794045bb38f1"))
        Dim DockableControlPane9 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("daf41a1a-6a6e-43b3-960b-d97d12e755ff"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("a6c1d444-6968-44cf-b031-794045bb38f1"), -1)
        Dim DockAreaPane3 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(CType(3, Infragistics.Win.UltraWinDock.DockedLocation), New System.Guid("c04d149c-3dc6-4734-b2af-aed1112709cf"))
        Dim DockableControlPane11 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("222792a8-22de-47f4-bce6-02462ec20c73"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("c04d149c-3dc6-4734-b2af-aed1112709cf"), -1)
        Dim DockableGroupPane3 As Infragistics.Win.UltraWinDock.DockableGroupPane = New Infragistics.Win.UltraWinDock.DockableGroupPane(New System.Guid("2de88d87-1ad8-4888-8054-a674a31b0268"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("c04d149c-3dc6-4734-b2af-aed1112709cf"), -1)
        Dim DockableControlPane13 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("409cd2e8-f019-4253-ae7d-310b4ea13e44"), New System.Guid("c10e0a43-5e15-47e3-b730-35e1c280690f"), 0, New System.Guid("2de88d87-1ad8-4888-8054-a674a31b0268"), 0)
        Dim DockableControlPane14 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("8b78bc27-faa7-44bf-a799-4bcc08e3cea4"), New System.Guid("16489ac7-9696-48f2-897e-6eedaf108bc7"), -1, New System.Guid("2de88d87-1ad8-4888-8054-a674a31b0268"), -1)
        Dim DockableControlPane12 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("b2a1279f-ca60-4ba6-803e-ae2baa8a3093"), New System.Guid("93ab4cf9-fba2-4539-a35e-2c20c1fd4953"), -1, New System.Guid("2de88d87-1ad8-4888-8054-a674a31b0268"), -1)
        Dim DockAreaPane4 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.Floating, New System.Guid("c10e0a43-5e15-47e3-b730-35e1c280690f"))
        Dim DockAreaPane5 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.Floating, New System.Guid("16489ac7-9696-48f2-897e-6eedaf108bc7"))
        Dim DockAreaPane6 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.Floating, New System.Guid("93ab4cf9-fba2-4539-a35e-2c20c1fd4953"))
        Me.pnlLogo = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pnlInput = New System.Windows.Forms.Panel
        Me.txtPMI = New VelvaDor.UIComponents.RTextBox(Me.components)
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtAnnualPropertyTax = New VelvaDor.UIComponents.RTextBox(Me.components)
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboExtraFrequency = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtRate = New VelvaDor.UIComponents.RTextBox(Me.components)
        Me.checkboxInterestOnly = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPrincipal = New VelvaDor.UIComponents.RTextBox(Me.components)
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmdCalculate = New System.Windows.Forms.Button
        Me.txtStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTerm = New System.Windows.Forms.TextBox
        Me.cmdExportToExcel = New System.Windows.Forms.Button
        Me.txtExtraAmount = New VelvaDor.UIComponents.RTextBox(Me.components)
        Me.txtAnnualHazardInsurance = New VelvaDor.UIComponents.RTextBox(Me.components)
        Me.pnlSummary = New System.Windows.Forms.Panel
        Me.txtWithTaxInsurancePMI = New System.Windows.Forms.TextBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.txtMonthlyPayment = New System.Windows.Forms.TextBox
        Me.txtPeriodicRate = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtWOEPInterestSavings = New System.Windows.Forms.TextBox
        Me.txtWOEPMonthlyPayments = New System.Windows.Forms.TextBox
        Me.txtWOEPTotalPayments = New System.Windows.Forms.TextBox
        Me.txtWOEPNumberOfPayments = New System.Windows.Forms.TextBox
        Me.txtWOEPTotalInterest = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtWEPInterestSavings = New System.Windows.Forms.TextBox
        Me.txtWEPNumberOfPayments = New System.Windows.Forms.TextBox
        Me.txtWEPTotalInterest = New System.Windows.Forms.TextBox
        Me.txtWEPTotalPayments = New System.Windows.Forms.TextBox
        Me.txtWEPMonthlyPayments = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.LabelL = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlAmortization = New System.Windows.Forms.Panel
        Me.grdAmortizationSchedule = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn9 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn7 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn8 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chartMortgage = New Infragistics.Win.UltraWinChart.UltraChart
        Me.UltraDockManager1 = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._Form2UnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._Form2UnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._Form2UnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._Form2UnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._Form2AutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.WindowDockingArea2 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow3 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.DockableWindow4 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.WindowDockingArea3 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow5 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.WindowDockingArea4 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.mnuBar1 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuFixedRateMortgage = New System.Windows.Forms.MenuItem
        Me.mnuAdjustableRateMortgage = New System.Windows.Forms.MenuItem
        Me.mnuCalculator = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuCalculateResults = New System.Windows.Forms.MenuItem
        Me.mnuExportToExcel = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuSave = New System.Windows.Forms.MenuItem
        Me.mnuLoad = New System.Windows.Forms.MenuItem
        Me.mnuReset = New System.Windows.Forms.MenuItem
        Me.mnuRestore = New System.Windows.Forms.MenuItem
        Me.mnuShowAllItems = New System.Windows.Forms.MenuItem
        Me.mnuAlwaysOnTop = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuCheckForUpdates = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.mnuOpenHelp = New System.Windows.Forms.MenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.frmFixedSAErrorProvider = New System.Windows.Forms.ErrorProvider
        Me.WindowDockingArea5 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.pnlLogo.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        Me.pnlSummary.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlAmortization.SuspendLayout()
        CType(Me.grdAmortizationSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.chartMortgage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockableWindow1.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        Me.DockableWindow3.SuspendLayout()
        Me.DockableWindow4.SuspendLayout()
        Me.DockableWindow5.SuspendLayout()
        Me.WindowDockingArea4.SuspendLayout()
        Me.WindowDockingArea5.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLogo
        '
        Me.pnlLogo.Controls.Add(Me.PictureBox1)
        Me.pnlLogo.Location = New System.Drawing.Point(0, 0)
        Me.pnlLogo.Name = "pnlLogo"
        Me.pnlLogo.Size = New System.Drawing.Size(724, 38)
        Me.pnlLogo.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-4, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(864, 45)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'pnlInput
        '
        Me.pnlInput.Controls.Add(Me.txtPMI)
        Me.pnlInput.Controls.Add(Me.Label22)
        Me.pnlInput.Controls.Add(Me.Label21)
        Me.pnlInput.Controls.Add(Me.Label13)
        Me.pnlInput.Controls.Add(Me.txtAnnualPropertyTax)
        Me.pnlInput.Controls.Add(Me.Label8)
        Me.pnlInput.Controls.Add(Me.Label4)
        Me.pnlInput.Controls.Add(Me.Label3)
        Me.pnlInput.Controls.Add(Me.Label12)
        Me.pnlInput.Controls.Add(Me.cboExtraFrequency)
        Me.pnlInput.Controls.Add(Me.Label6)
        Me.pnlInput.Controls.Add(Me.txtRate)
        Me.pnlInput.Controls.Add(Me.checkboxInterestOnly)
        Me.pnlInput.Controls.Add(Me.Label5)
        Me.pnlInput.Controls.Add(Me.txtPrincipal)
        Me.pnlInput.Controls.Add(Me.Label9)
        Me.pnlInput.Controls.Add(Me.cmdCalculate)
        Me.pnlInput.Controls.Add(Me.txtStartDate)
        Me.pnlInput.Controls.Add(Me.Label7)
        Me.pnlInput.Controls.Add(Me.txtTerm)
        Me.pnlInput.Controls.Add(Me.cmdExportToExcel)
        Me.pnlInput.Controls.Add(Me.txtExtraAmount)
        Me.pnlInput.Controls.Add(Me.txtAnnualHazardInsurance)
        Me.pnlInput.Location = New System.Drawing.Point(0, 18)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(253, 288)
        Me.pnlInput.TabIndex = 0
        Me.pnlInput.Text = "Input"
        '
        'txtPMI
        '
        Me.txtPMI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPMI.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Currency_
        Me.txtPMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMI.Location = New System.Drawing.Point(136, 204)
        Me.txtPMI.Name = "txtPMI"
        Me.txtPMI.Save = False
        Me.txtPMI.Size = New System.Drawing.Size(108, 20)
        Me.txtPMI.TabIndex = 83
        Me.txtPMI.Text = ""
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(4, 200)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(136, 32)
        Me.Label22.TabIndex = 84
        Me.Label22.Text = "Monthly Premium Mortgage Insurance (PMI)"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(4, 180)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(132, 23)
        Me.Label21.TabIndex = 82
        Me.Label21.Text = "Annual Hazard Insurance"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 160)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 23)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "Annual Property Tax"
        '
        'txtAnnualPropertyTax
        '
        Me.txtAnnualPropertyTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnnualPropertyTax.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Currency_
        Me.txtAnnualPropertyTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnualPropertyTax.Location = New System.Drawing.Point(136, 156)
        Me.txtAnnualPropertyTax.Name = "txtAnnualPropertyTax"
        Me.txtAnnualPropertyTax.Save = False
        Me.txtAnnualPropertyTax.Size = New System.Drawing.Size(108, 20)
        Me.txtAnnualPropertyTax.TabIndex = 79
        Me.txtAnnualPropertyTax.Text = ""
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 16)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = "FirstPaymentDate"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 23)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "Term of Loan"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 23)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "Annual Interest Rate"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(184, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 12)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "Years"
        '
        'cboExtraFrequency
        '
        Me.cboExtraFrequency.DisplayMember = "Monthly"
        Me.cboExtraFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExtraFrequency.ItemHeight = 13
        Me.cboExtraFrequency.Items.AddRange(New Object() {"Monthly", "Yearly"})
        Me.cboExtraFrequency.Location = New System.Drawing.Point(136, 116)
        Me.cboExtraFrequency.Name = "cboExtraFrequency"
        Me.cboExtraFrequency.Size = New System.Drawing.Size(108, 21)
        Me.cboExtraFrequency.TabIndex = 5
        Me.cboExtraFrequency.Text = "Monthly"
        Me.cboExtraFrequency.ValueMember = "Monthly"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 20)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Additional Payments Made"
        '
        'txtRate
        '
        Me.txtRate.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRate.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Integer_
        Me.txtRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRate.Location = New System.Drawing.Point(136, 24)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Save = False
        Me.txtRate.Size = New System.Drawing.Size(108, 20)
        Me.txtRate.TabIndex = 1
        Me.txtRate.Text = "6"
        '
        'checkboxInterestOnly
        '
        Me.checkboxInterestOnly.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.checkboxInterestOnly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkboxInterestOnly.Location = New System.Drawing.Point(80, 132)
        Me.checkboxInterestOnly.Name = "checkboxInterestOnly"
        Me.checkboxInterestOnly.Size = New System.Drawing.Size(164, 24)
        Me.checkboxInterestOnly.TabIndex = 6
        Me.checkboxInterestOnly.Text = "This is an Interest Only Loan"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 23)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "Additional Payments"
        '
        'txtPrincipal
        '
        Me.txtPrincipal.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtPrincipal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrincipal.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Currency_
        Me.txtPrincipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrincipal.Location = New System.Drawing.Point(136, 4)
        Me.txtPrincipal.Name = "txtPrincipal"
        Me.txtPrincipal.Save = False
        Me.txtPrincipal.Size = New System.Drawing.Size(108, 20)
        Me.txtPrincipal.TabIndex = 0
        Me.txtPrincipal.Text = "65600"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 23)
        Me.Label9.TabIndex = 76
        Me.Label9.Text = "Original Loan Amount"
        '
        'cmdCalculate
        '
        Me.cmdCalculate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCalculate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalculate.Image = CType(resources.GetObject("cmdCalculate.Image"), System.Drawing.Image)
        Me.cmdCalculate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCalculate.Location = New System.Drawing.Point(4, 240)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.Size = New System.Drawing.Size(112, 24)
        Me.cmdCalculate.TabIndex = 7
        Me.cmdCalculate.Text = "Calculate Results"
        Me.cmdCalculate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStartDate
        '
        Me.txtStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtStartDate.Location = New System.Drawing.Point(136, 64)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Size = New System.Drawing.Size(108, 20)
        Me.txtStartDate.TabIndex = 3
        Me.txtStartDate.Value = New Date(2005, 8, 23, 16, 19, 15, 572)
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 23)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "Optional Parameters"
        '
        'txtTerm
        '
        Me.txtTerm.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtTerm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTerm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTerm.Location = New System.Drawing.Point(136, 44)
        Me.txtTerm.MaxLength = 3
        Me.txtTerm.Name = "txtTerm"
        Me.txtTerm.Size = New System.Drawing.Size(44, 20)
        Me.txtTerm.TabIndex = 2
        Me.txtTerm.Text = "30"
        '
        'cmdExportToExcel
        '
        Me.cmdExportToExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExportToExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExportToExcel.Image = CType(resources.GetObject("cmdExportToExcel.Image"), System.Drawing.Image)
        Me.cmdExportToExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdExportToExcel.Location = New System.Drawing.Point(124, 240)
        Me.cmdExportToExcel.Name = "cmdExportToExcel"
        Me.cmdExportToExcel.Size = New System.Drawing.Size(116, 23)
        Me.cmdExportToExcel.TabIndex = 8
        Me.cmdExportToExcel.Text = "Export To Excel"
        Me.cmdExportToExcel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExtraAmount
        '
        Me.txtExtraAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExtraAmount.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Currency_
        Me.txtExtraAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtraAmount.Location = New System.Drawing.Point(136, 96)
        Me.txtExtraAmount.Name = "txtExtraAmount"
        Me.txtExtraAmount.Save = False
        Me.txtExtraAmount.Size = New System.Drawing.Size(108, 20)
        Me.txtExtraAmount.TabIndex = 4
        Me.txtExtraAmount.Text = ""
        '
        'txtAnnualHazardInsurance
        '
        Me.txtAnnualHazardInsurance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnnualHazardInsurance.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Currency_
        Me.txtAnnualHazardInsurance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnualHazardInsurance.Location = New System.Drawing.Point(136, 176)
        Me.txtAnnualHazardInsurance.Name = "txtAnnualHazardInsurance"
        Me.txtAnnualHazardInsurance.Save = False
        Me.txtAnnualHazardInsurance.Size = New System.Drawing.Size(108, 20)
        Me.txtAnnualHazardInsurance.TabIndex = 81
        Me.txtAnnualHazardInsurance.Text = ""
        '
        'pnlSummary
        '
        Me.pnlSummary.Controls.Add(Me.txtWithTaxInsurancePMI)
        Me.pnlSummary.Controls.Add(Me.Label99)
        Me.pnlSummary.Controls.Add(Me.txtMonthlyPayment)
        Me.pnlSummary.Controls.Add(Me.txtPeriodicRate)
        Me.pnlSummary.Controls.Add(Me.GroupBox3)
        Me.pnlSummary.Controls.Add(Me.GroupBox2)
        Me.pnlSummary.Controls.Add(Me.LabelL)
        Me.pnlSummary.Controls.Add(Me.Label1)
        Me.pnlSummary.Location = New System.Drawing.Point(0, 18)
        Me.pnlSummary.Name = "pnlSummary"
        Me.pnlSummary.Size = New System.Drawing.Size(466, 266)
        Me.pnlSummary.TabIndex = 1
        Me.pnlSummary.Text = "Summary"
        '
        'txtWithTaxInsurancePMI
        '
        Me.txtWithTaxInsurancePMI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtWithTaxInsurancePMI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWithTaxInsurancePMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWithTaxInsurancePMI.Location = New System.Drawing.Point(196, 48)
        Me.txtWithTaxInsurancePMI.Name = "txtWithTaxInsurancePMI"
        Me.txtWithTaxInsurancePMI.Size = New System.Drawing.Size(96, 13)
        Me.txtWithTaxInsurancePMI.TabIndex = 34
        Me.txtWithTaxInsurancePMI.Text = ""
        Me.txtWithTaxInsurancePMI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(8, 48)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(196, 16)
        Me.Label99.TabIndex = 33
        Me.Label99.Text = "Monthly Payment (With Tax, Ins, PMI)"
        '
        'txtMonthlyPayment
        '
        Me.txtMonthlyPayment.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtMonthlyPayment.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMonthlyPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonthlyPayment.Location = New System.Drawing.Point(196, 32)
        Me.txtMonthlyPayment.Name = "txtMonthlyPayment"
        Me.txtMonthlyPayment.Size = New System.Drawing.Size(96, 13)
        Me.txtMonthlyPayment.TabIndex = 32
        Me.txtMonthlyPayment.Text = ""
        Me.txtMonthlyPayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPeriodicRate
        '
        Me.txtPeriodicRate.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtPeriodicRate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPeriodicRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeriodicRate.Location = New System.Drawing.Point(196, 16)
        Me.txtPeriodicRate.Name = "txtPeriodicRate"
        Me.txtPeriodicRate.Size = New System.Drawing.Size(96, 13)
        Me.txtPeriodicRate.TabIndex = 31
        Me.txtPeriodicRate.Text = ""
        Me.txtPeriodicRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox3.Controls.Add(Me.txtWOEPInterestSavings)
        Me.GroupBox3.Controls.Add(Me.txtWOEPMonthlyPayments)
        Me.GroupBox3.Controls.Add(Me.txtWOEPTotalPayments)
        Me.GroupBox3.Controls.Add(Me.txtWOEPNumberOfPayments)
        Me.GroupBox3.Controls.Add(Me.txtWOEPTotalInterest)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 76)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(224, 176)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Without Extra Payments"
        '
        'txtWOEPInterestSavings
        '
        Me.txtWOEPInterestSavings.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtWOEPInterestSavings.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWOEPInterestSavings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWOEPInterestSavings.Location = New System.Drawing.Point(120, 100)
        Me.txtWOEPInterestSavings.Name = "txtWOEPInterestSavings"
        Me.txtWOEPInterestSavings.Size = New System.Drawing.Size(96, 13)
        Me.txtWOEPInterestSavings.TabIndex = 26
        Me.txtWOEPInterestSavings.Text = ""
        Me.txtWOEPInterestSavings.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWOEPMonthlyPayments
        '
        Me.txtWOEPMonthlyPayments.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtWOEPMonthlyPayments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWOEPMonthlyPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWOEPMonthlyPayments.Location = New System.Drawing.Point(120, 20)
        Me.txtWOEPMonthlyPayments.Name = "txtWOEPMonthlyPayments"
        Me.txtWOEPMonthlyPayments.Size = New System.Drawing.Size(96, 13)
        Me.txtWOEPMonthlyPayments.TabIndex = 7
        Me.txtWOEPMonthlyPayments.Text = ""
        Me.txtWOEPMonthlyPayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWOEPTotalPayments
        '
        Me.txtWOEPTotalPayments.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtWOEPTotalPayments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWOEPTotalPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWOEPTotalPayments.Location = New System.Drawing.Point(120, 40)
        Me.txtWOEPTotalPayments.Name = "txtWOEPTotalPayments"
        Me.txtWOEPTotalPayments.Size = New System.Drawing.Size(96, 13)
        Me.txtWOEPTotalPayments.TabIndex = 8
        Me.txtWOEPTotalPayments.Text = ""
        Me.txtWOEPTotalPayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWOEPNumberOfPayments
        '
        Me.txtWOEPNumberOfPayments.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtWOEPNumberOfPayments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWOEPNumberOfPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWOEPNumberOfPayments.Location = New System.Drawing.Point(120, 80)
        Me.txtWOEPNumberOfPayments.Name = "txtWOEPNumberOfPayments"
        Me.txtWOEPNumberOfPayments.Size = New System.Drawing.Size(96, 13)
        Me.txtWOEPNumberOfPayments.TabIndex = 14
        Me.txtWOEPNumberOfPayments.Text = ""
        Me.txtWOEPNumberOfPayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWOEPTotalInterest
        '
        Me.txtWOEPTotalInterest.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtWOEPTotalInterest.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWOEPTotalInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWOEPTotalInterest.Location = New System.Drawing.Point(120, 60)
        Me.txtWOEPTotalInterest.Name = "txtWOEPTotalInterest"
        Me.txtWOEPTotalInterest.Size = New System.Drawing.Size(96, 13)
        Me.txtWOEPTotalInterest.TabIndex = 12
        Me.txtWOEPTotalInterest.Text = ""
        Me.txtWOEPTotalInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Interest Savings"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 16)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Number of Payments"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 16)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Total Interest"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 16)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Total Payments"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 16)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Monthly Payment"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtWEPInterestSavings)
        Me.GroupBox2.Controls.Add(Me.txtWEPNumberOfPayments)
        Me.GroupBox2.Controls.Add(Me.txtWEPTotalInterest)
        Me.GroupBox2.Controls.Add(Me.txtWEPTotalPayments)
        Me.GroupBox2.Controls.Add(Me.txtWEPMonthlyPayments)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Location = New System.Drawing.Point(236, 76)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(224, 176)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "With Extra Payments"
        '
        'txtWEPInterestSavings
        '
        Me.txtWEPInterestSavings.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtWEPInterestSavings.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWEPInterestSavings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWEPInterestSavings.Location = New System.Drawing.Point(124, 100)
        Me.txtWEPInterestSavings.Name = "txtWEPInterestSavings"
        Me.txtWEPInterestSavings.Size = New System.Drawing.Size(96, 13)
        Me.txtWEPInterestSavings.TabIndex = 24
        Me.txtWEPInterestSavings.Text = ""
        Me.txtWEPInterestSavings.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWEPNumberOfPayments
        '
        Me.txtWEPNumberOfPayments.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtWEPNumberOfPayments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWEPNumberOfPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWEPNumberOfPayments.Location = New System.Drawing.Point(124, 80)
        Me.txtWEPNumberOfPayments.Name = "txtWEPNumberOfPayments"
        Me.txtWEPNumberOfPayments.Size = New System.Drawing.Size(96, 13)
        Me.txtWEPNumberOfPayments.TabIndex = 22
        Me.txtWEPNumberOfPayments.Text = ""
        Me.txtWEPNumberOfPayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWEPTotalInterest
        '
        Me.txtWEPTotalInterest.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtWEPTotalInterest.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWEPTotalInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWEPTotalInterest.Location = New System.Drawing.Point(124, 60)
        Me.txtWEPTotalInterest.Name = "txtWEPTotalInterest"
        Me.txtWEPTotalInterest.Size = New System.Drawing.Size(96, 13)
        Me.txtWEPTotalInterest.TabIndex = 20
        Me.txtWEPTotalInterest.Text = ""
        Me.txtWEPTotalInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWEPTotalPayments
        '
        Me.txtWEPTotalPayments.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtWEPTotalPayments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWEPTotalPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWEPTotalPayments.Location = New System.Drawing.Point(124, 40)
        Me.txtWEPTotalPayments.Name = "txtWEPTotalPayments"
        Me.txtWEPTotalPayments.Size = New System.Drawing.Size(96, 13)
        Me.txtWEPTotalPayments.TabIndex = 18
        Me.txtWEPTotalPayments.Text = ""
        Me.txtWEPTotalPayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWEPMonthlyPayments
        '
        Me.txtWEPMonthlyPayments.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtWEPMonthlyPayments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWEPMonthlyPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWEPMonthlyPayments.Location = New System.Drawing.Point(124, 20)
        Me.txtWEPMonthlyPayments.Name = "txtWEPMonthlyPayments"
        Me.txtWEPMonthlyPayments.Size = New System.Drawing.Size(96, 13)
        Me.txtWEPMonthlyPayments.TabIndex = 17
        Me.txtWEPMonthlyPayments.Text = ""
        Me.txtWEPMonthlyPayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 100)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 16)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "Interest Savings"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 16)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Total Interest"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 16)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Total Payments"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 16)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "Monthly Payment"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(112, 16)
        Me.Label16.TabIndex = 21
        Me.Label16.Text = "Number of Payments"
        '
        'LabelL
        '
        Me.LabelL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL.Location = New System.Drawing.Point(8, 30)
        Me.LabelL.Name = "LabelL"
        Me.LabelL.Size = New System.Drawing.Size(144, 14)
        Me.LabelL.TabIndex = 28
        Me.LabelL.Text = "Monthly Payment"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 14)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Periodic Rate"
        '
        'pnlAmortization
        '
        Me.pnlAmortization.Controls.Add(Me.grdAmortizationSchedule)
        Me.pnlAmortization.Location = New System.Drawing.Point(0, 18)
        Me.pnlAmortization.Name = "pnlAmortization"
        Me.pnlAmortization.Size = New System.Drawing.Size(471, 266)
        Me.pnlAmortization.TabIndex = 31
        '
        'grdAmortizationSchedule
        '
        Me.grdAmortizationSchedule.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAmortizationSchedule.CaptionBackColor = System.Drawing.Color.Crimson
        Me.grdAmortizationSchedule.CaptionText = "Amortization Schedule"
        Me.grdAmortizationSchedule.CaptionVisible = False
        Me.grdAmortizationSchedule.DataMember = ""
        Me.grdAmortizationSchedule.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdAmortizationSchedule.Location = New System.Drawing.Point(4, 4)
        Me.grdAmortizationSchedule.Name = "grdAmortizationSchedule"
        Me.grdAmortizationSchedule.Size = New System.Drawing.Size(465, 260)
        Me.grdAmortizationSchedule.TabIndex = 5
        Me.grdAmortizationSchedule.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.grdAmortizationSchedule
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn9, Me.DataGridTextBoxColumn4, Me.DataGridTextBoxColumn7, Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn8, Me.DataGridTextBoxColumn6})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "amortization"
        Me.DataGridTableStyle1.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "#"
        Me.DataGridTextBoxColumn1.MappingName = "MonthNumber"
        Me.DataGridTextBoxColumn1.Width = 30
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Due Date"
        Me.DataGridTextBoxColumn2.MappingName = "Month"
        Me.DataGridTextBoxColumn2.Width = 65
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = "$###,###,##0.00"
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Payment"
        Me.DataGridTextBoxColumn3.MappingName = "Payment"
        Me.DataGridTextBoxColumn3.Width = 60
        '
        'DataGridTextBoxColumn9
        '
        Me.DataGridTextBoxColumn9.Format = "$###,###,##0.00"
        Me.DataGridTextBoxColumn9.FormatInfo = Nothing
        Me.DataGridTextBoxColumn9.HeaderText = "Additional Principal"
        Me.DataGridTextBoxColumn9.MappingName = "ExtraPrincipal"
        Me.DataGridTextBoxColumn9.Width = 75
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = "$###,###,##0.00"
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Interest"
        Me.DataGridTextBoxColumn4.MappingName = "Interest"
        Me.DataGridTextBoxColumn4.Width = 60
        '
        'DataGridTextBoxColumn7
        '
        Me.DataGridTextBoxColumn7.Format = "$###,###,##0.00"
        Me.DataGridTextBoxColumn7.FormatInfo = Nothing
        Me.DataGridTextBoxColumn7.HeaderText = "Cumulative Interest"
        Me.DataGridTextBoxColumn7.MappingName = "CumulativeInterest"
        Me.DataGridTextBoxColumn7.Width = 75
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = "$###,###,##0.00"
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "Principal"
        Me.DataGridTextBoxColumn5.MappingName = "Principal"
        Me.DataGridTextBoxColumn5.Width = 60
        '
        'DataGridTextBoxColumn8
        '
        Me.DataGridTextBoxColumn8.Format = "$###,###,##0.00"
        Me.DataGridTextBoxColumn8.FormatInfo = Nothing
        Me.DataGridTextBoxColumn8.HeaderText = "Cumulative Principal"
        Me.DataGridTextBoxColumn8.MappingName = "CumulativePrincipal"
        Me.DataGridTextBoxColumn8.Width = 75
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Format = "$###,###,##0.00"
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Balance"
        Me.DataGridTextBoxColumn6.MappingName = "Balance"
        Me.DataGridTextBoxColumn6.Width = 75
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chartMortgage)
        Me.Panel1.Location = New System.Drawing.Point(0, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(470, 266)
        Me.Panel1.TabIndex = 6
        '
        'chartMortgage
        '
        Me.chartMortgage.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.LineChart
        Me.chartMortgage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.chartMortgage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.chartMortgage.Axis.X.Extent = 35
        Me.chartMortgage.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chartMortgage.Axis.X.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.ItemLabel
        Me.chartMortgage.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chartMortgage.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chartMortgage.Axis.X.Labels.SeriesFormatString = ""
        Me.chartMortgage.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartMortgage.Axis.X.RangeMax = 30
        Me.chartMortgage.Axis.X.RangeMin = 1
        Me.chartMortgage.Axis.X.ScrollScale.Height = 10
        Me.chartMortgage.Axis.X.ScrollScale.Visible = False
        Me.chartMortgage.Axis.X.ScrollScale.Width = 15
        Me.chartMortgage.Axis.X.TickmarkInterval = 10
        Me.chartMortgage.Axis.X.TickmarkStyle = CType(0, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.chartMortgage.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chartMortgage.Axis.X2.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.ItemLabel
        Me.chartMortgage.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chartMortgage.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chartMortgage.Axis.X2.Labels.SeriesFormatString = ""
        Me.chartMortgage.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartMortgage.Axis.X2.ScrollScale.Height = 10
        Me.chartMortgage.Axis.X2.ScrollScale.Visible = False
        Me.chartMortgage.Axis.X2.ScrollScale.Width = 15
        Me.chartMortgage.Axis.X2.TickmarkInterval = 0
        Me.chartMortgage.Axis.Y.Extent = 60
        Me.chartMortgage.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chartMortgage.Axis.Y.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.DataValue
        Me.chartMortgage.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:$#,###,##0.00>"
        Me.chartMortgage.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chartMortgage.Axis.Y.Labels.SeriesFormatString = ""
        Me.chartMortgage.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartMortgage.Axis.Y.ScrollScale.Height = 10
        Me.chartMortgage.Axis.Y.ScrollScale.Visible = False
        Me.chartMortgage.Axis.Y.ScrollScale.Width = 15
        Me.chartMortgage.Axis.Y.TickmarkInterval = 0
        Me.chartMortgage.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chartMortgage.Axis.Y2.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.DataValue
        Me.chartMortgage.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.00>"
        Me.chartMortgage.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chartMortgage.Axis.Y2.Labels.SeriesFormatString = ""
        Me.chartMortgage.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartMortgage.Axis.Y2.ScrollScale.Height = 10
        Me.chartMortgage.Axis.Y2.ScrollScale.Visible = False
        Me.chartMortgage.Axis.Y2.ScrollScale.Width = 15
        Me.chartMortgage.Axis.Y2.TickmarkInterval = 0
        Me.chartMortgage.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chartMortgage.Axis.Z.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.None
        Me.chartMortgage.Axis.Z.Labels.ItemFormatString = ""
        Me.chartMortgage.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chartMortgage.Axis.Z.Labels.SeriesFormatString = ""
        Me.chartMortgage.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartMortgage.Axis.Z.ScrollScale.Height = 10
        Me.chartMortgage.Axis.Z.ScrollScale.Visible = False
        Me.chartMortgage.Axis.Z.ScrollScale.Width = 15
        Me.chartMortgage.Axis.Z.TickmarkInterval = 0
        Me.chartMortgage.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chartMortgage.Axis.Z2.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.None
        Me.chartMortgage.Axis.Z2.Labels.ItemFormatString = ""
        Me.chartMortgage.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chartMortgage.Axis.Z2.Labels.SeriesFormatString = ""
        Me.chartMortgage.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartMortgage.Axis.Z2.ScrollScale.Height = 10
        Me.chartMortgage.Axis.Z2.ScrollScale.Visible = False
        Me.chartMortgage.Axis.Z2.ScrollScale.Width = 15
        Me.chartMortgage.Axis.Z2.TickmarkInterval = 0
        Me.chartMortgage.ColorModel.ColorBegin = System.Drawing.Color.DimGray
        Me.chartMortgage.ColorModel.ColorEnd = System.Drawing.Color.Indigo
        Me.chartMortgage.ColorModel.Scaling = CType(2, Infragistics.UltraChart.Shared.Styles.ColorScaling)
        Me.chartMortgage.Data.SwapRowsAndColumns = True
        Me.chartMortgage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chartMortgage.EmptyChartText = "Line Graph not available, please [Calculate Results]"
        Me.chartMortgage.Legend.Location = CType(0, Infragistics.UltraChart.Shared.Styles.LegendLocation)
        Me.chartMortgage.Legend.SpanPercentage = 15
        Me.chartMortgage.Legend.Visible = True
        Me.chartMortgage.Location = New System.Drawing.Point(0, 0)
        Me.chartMortgage.Name = "chartMortgage"
        Me.chartMortgage.ScrollBarImage = Nothing
        Me.chartMortgage.Size = New System.Drawing.Size(470, 266)
        Me.chartMortgage.TabIndex = 0
        Me.chartMortgage.TitleBottom.Text = "Copyright Contoso Ltd."
        Me.chartMortgage.TitleTop.Text = "www.contoso.example<TODAY_DATE:MM/dd/yy>"
        Me.chartMortgage.TitleTop.Visible = False
        Me.chartMortgage.UserLayerIndex = Nothing
        '
        'UltraDockManager1
        '
        DockableControlPane9.Control = Me.pnlLogo
        DockableControlPane9.OriginalControlBounds = New System.Drawing.Rectangle(220, 36, 200, 100)
        DockableControlPane9.Settings.ShowCaption = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane9.Size = New System.Drawing.Size(508, 109)
        DockableControlPane9.Text = "Panel1"
        DockAreaPane2.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane9})
        DockAreaPane2.Size = New System.Drawing.Size(724, 38)
        DockAreaPane3.ChildPaneStyle = Infragistics.Win.UltraWinDock.ChildPaneStyle.HorizontalSplit
        DockableControlPane11.Control = Me.pnlInput
        DockableControlPane11.MinimumSize = New System.Drawing.Size(253, 240)
        DockableControlPane11.OriginalControlBounds = New System.Drawing.Rectangle(16, 56, 200, 100)
        DockableControlPane11.Size = New System.Drawing.Size(252, 306)
        DockableControlPane11.Text = "Input"
        DockableGroupPane3.ChildPaneStyle = Infragistics.Win.UltraWinDock.ChildPaneStyle.TabGroup
        DockableControlPane13.Control = Me.pnlSummary
        DockableControlPane13.MinimumSize = New System.Drawing.Size(466, 218)
        DockableControlPane13.OriginalControlBounds = New System.Drawing.Rectangle(236, 60, 200, 100)
        DockableControlPane13.Size = New System.Drawing.Size(466, 286)
        DockableControlPane13.Text = "Summary"
        DockableControlPane14.Control = Me.pnlAmortization
        DockableControlPane14.Key = "1"
        DockableControlPane14.MinimumSize = New System.Drawing.Size(466, 218)
        DockableControlPane14.OriginalControlBounds = New System.Drawing.Rectangle(140, 28, 200, 100)
        DockableControlPane14.Size = New System.Drawing.Size(466, 286)
        DockableControlPane14.Text = "Amortization Table"
        DockableControlPane12.Control = Me.Panel1
        DockableControlPane12.Key = "2"
        DockableControlPane12.MinimumSize = New System.Drawing.Size(466, 218)
        DockableControlPane12.OriginalControlBounds = New System.Drawing.Rectangle(40, 196, 200, 100)
        DockableControlPane12.Size = New System.Drawing.Size(466, 286)
        DockableControlPane12.Text = "Graph"
        DockableGroupPane3.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane13, DockableControlPane14, DockableControlPane12})
        DockableGroupPane3.Size = New System.Drawing.Size(466, 306)
        DockAreaPane3.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane11, DockableGroupPane3})
        DockAreaPane3.Size = New System.Drawing.Size(724, 306)
        DockAreaPane3.UnfilledSize = New System.Drawing.Size(724, 286)
        DockAreaPane4.ChildPaneStyle = Infragistics.Win.UltraWinDock.ChildPaneStyle.TabGroup
        DockAreaPane4.Size = New System.Drawing.Size(485, 274)
        DockAreaPane5.ChildPaneStyle = Infragistics.Win.UltraWinDock.ChildPaneStyle.TabGroup
        DockAreaPane5.Size = New System.Drawing.Size(100, 73)
        DockAreaPane6.FloatingLocation = New System.Drawing.Point(-1, 34)
        DockAreaPane6.Size = New System.Drawing.Size(100, 65)
        Me.UltraDockManager1.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane2, DockAreaPane3, DockAreaPane4, DockAreaPane5, DockAreaPane6})
        Me.UltraDockManager1.HostControl = Me
        Me.UltraDockManager1.LayoutStyle = Infragistics.Win.UltraWinDock.DockAreaLayoutStyle.FillContainer
        '
        '_Form2UnpinnedTabAreaLeft
        '
        Me._Form2UnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._Form2UnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form2UnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 0)
        Me._Form2UnpinnedTabAreaLeft.Name = "_Form2UnpinnedTabAreaLeft"
        Me._Form2UnpinnedTabAreaLeft.Owner = Me.UltraDockManager1
        Me._Form2UnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 349)
        Me._Form2UnpinnedTabAreaLeft.TabIndex = 1
        '
        '_Form2UnpinnedTabAreaRight
        '
        Me._Form2UnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._Form2UnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form2UnpinnedTabAreaRight.Location = New System.Drawing.Point(724, 0)
        Me._Form2UnpinnedTabAreaRight.Name = "_Form2UnpinnedTabAreaRight"
        Me._Form2UnpinnedTabAreaRight.Owner = Me.UltraDockManager1
        Me._Form2UnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 349)
        Me._Form2UnpinnedTabAreaRight.TabIndex = 2
        '
        '_Form2UnpinnedTabAreaTop
        '
        Me._Form2UnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._Form2UnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form2UnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 0)
        Me._Form2UnpinnedTabAreaTop.Name = "_Form2UnpinnedTabAreaTop"
        Me._Form2UnpinnedTabAreaTop.Owner = Me.UltraDockManager1
        Me._Form2UnpinnedTabAreaTop.Size = New System.Drawing.Size(724, 0)
        Me._Form2UnpinnedTabAreaTop.TabIndex = 3
        '
        '_Form2UnpinnedTabAreaBottom
        '
        Me._Form2UnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._Form2UnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form2UnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 349)
        Me._Form2UnpinnedTabAreaBottom.Name = "_Form2UnpinnedTabAreaBottom"
        Me._Form2UnpinnedTabAreaBottom.Owner = Me.UltraDockManager1
        Me._Form2UnpinnedTabAreaBottom.Size = New System.Drawing.Size(724, 0)
        Me._Form2UnpinnedTabAreaBottom.TabIndex = 4
        '
        '_Form2AutoHideControl
        '
        Me._Form2AutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form2AutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._Form2AutoHideControl.Name = "_Form2AutoHideControl"
        Me._Form2AutoHideControl.Owner = Me.UltraDockManager1
        Me._Form2AutoHideControl.TabIndex = 5
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(4, 4)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.UltraDockManager1
        Me.WindowDockingArea1.Size = New System.Drawing.Size(100, 65)
        Me.WindowDockingArea1.TabIndex = 6
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.Panel1)
        Me.DockableWindow1.Location = New System.Drawing.Point(-10000, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.UltraDockManager1
        Me.DockableWindow1.Size = New System.Drawing.Size(470, 286)
        Me.DockableWindow1.TabIndex = 0
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Controls.Add(Me.pnlAmortization)
        Me.DockableWindow2.Location = New System.Drawing.Point(-10000, 0)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.UltraDockManager1
        Me.DockableWindow2.Size = New System.Drawing.Size(471, 286)
        Me.DockableWindow2.TabIndex = 1
        '
        'WindowDockingArea2
        '
        Me.WindowDockingArea2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowDockingArea2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea2.Location = New System.Drawing.Point(0, 61)
        Me.WindowDockingArea2.Name = "WindowDockingArea2"
        Me.WindowDockingArea2.Owner = Me.UltraDockManager1
        Me.WindowDockingArea2.Size = New System.Drawing.Size(100, 73)
        Me.WindowDockingArea2.TabIndex = 7
        '
        'DockableWindow3
        '
        Me.DockableWindow3.Controls.Add(Me.pnlSummary)
        Me.DockableWindow3.Location = New System.Drawing.Point(258, 0)
        Me.DockableWindow3.Name = "DockableWindow3"
        Me.DockableWindow3.Owner = Me.UltraDockManager1
        Me.DockableWindow3.Size = New System.Drawing.Size(466, 286)
        Me.DockableWindow3.TabIndex = 0
        '
        'DockableWindow4
        '
        Me.DockableWindow4.Controls.Add(Me.pnlInput)
        Me.DockableWindow4.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow4.Name = "DockableWindow4"
        Me.DockableWindow4.Owner = Me.UltraDockManager1
        Me.DockableWindow4.Size = New System.Drawing.Size(253, 306)
        Me.DockableWindow4.TabIndex = 0
        '
        'WindowDockingArea3
        '
        Me.WindowDockingArea3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowDockingArea3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea3.Location = New System.Drawing.Point(0, 43)
        Me.WindowDockingArea3.Name = "WindowDockingArea3"
        Me.WindowDockingArea3.Owner = Me.UltraDockManager1
        Me.WindowDockingArea3.Size = New System.Drawing.Size(485, 274)
        Me.WindowDockingArea3.TabIndex = 0
        '
        'DockableWindow5
        '
        Me.DockableWindow5.Controls.Add(Me.pnlLogo)
        Me.DockableWindow5.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow5.Name = "DockableWindow5"
        Me.DockableWindow5.Owner = Me.UltraDockManager1
        Me.DockableWindow5.Size = New System.Drawing.Size(724, 38)
        Me.DockableWindow5.TabIndex = 0
        '
        'WindowDockingArea4
        '
        Me.WindowDockingArea4.Controls.Add(Me.DockableWindow4)
        Me.WindowDockingArea4.Controls.Add(Me.DockableWindow3)
        Me.WindowDockingArea4.Controls.Add(Me.DockableWindow2)
        Me.WindowDockingArea4.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowDockingArea4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea4.Location = New System.Drawing.Point(0, 43)
        Me.WindowDockingArea4.Name = "WindowDockingArea4"
        Me.WindowDockingArea4.Owner = Me.UltraDockManager1
        Me.WindowDockingArea4.Size = New System.Drawing.Size(724, 306)
        Me.WindowDockingArea4.TabIndex = 0
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.MenuItem1, Me.mnuView, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuBar1, Me.mnuExit})
        Me.mnuFile.Text = "File"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.Text = "New Calculator"
        '
        'mnuBar1
        '
        Me.mnuBar1.Index = 1
        Me.mnuBar1.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 2
        Me.mnuExit.Text = "Exit"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFixedRateMortgage, Me.mnuAdjustableRateMortgage, Me.mnuCalculator, Me.MenuItem5, Me.mnuCalculateResults, Me.mnuExportToExcel})
        Me.MenuItem1.Text = "Calculator"
        '
        'mnuFixedRateMortgage
        '
        Me.mnuFixedRateMortgage.Index = 0
        Me.mnuFixedRateMortgage.Text = "Fixed Rate Mortgage"
        '
        'mnuAdjustableRateMortgage
        '
        Me.mnuAdjustableRateMortgage.Index = 1
        Me.mnuAdjustableRateMortgage.Text = "Adjustable Rate Mortgage"
        '
        'mnuCalculator
        '
        Me.mnuCalculator.Index = 2
        Me.mnuCalculator.Text = "Calculator"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'mnuCalculateResults
        '
        Me.mnuCalculateResults.Index = 4
        Me.mnuCalculateResults.Text = "Calculate Results"
        '
        'mnuExportToExcel
        '
        Me.mnuExportToExcel.Index = 5
        Me.mnuExportToExcel.Text = "Export to Excel"
        '
        'mnuView
        '
        Me.mnuView.Index = 2
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.mnuShowAllItems, Me.mnuAlwaysOnTop})
        Me.mnuView.Text = "View"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.MdiList = True
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSave, Me.mnuLoad, Me.mnuReset, Me.mnuRestore})
        Me.MenuItem2.Text = "Layout"
        '
        'mnuSave
        '
        Me.mnuSave.Index = 0
        Me.mnuSave.Text = "Save Layout"
        '
        'mnuLoad
        '
        Me.mnuLoad.Index = 1
        Me.mnuLoad.Text = "Load Layout"
        '
        'mnuReset
        '
        Me.mnuReset.Index = 2
        Me.mnuReset.Text = "Reset Layout"
        '
        'mnuRestore
        '
        Me.mnuRestore.Index = 3
        Me.mnuRestore.Text = "Restore Default Layout"
        '
        'mnuShowAllItems
        '
        Me.mnuShowAllItems.Index = 1
        Me.mnuShowAllItems.Text = "Show All Hidden"
        '
        'mnuAlwaysOnTop
        '
        Me.mnuAlwaysOnTop.Index = 2
        Me.mnuAlwaysOnTop.Text = "Always On Top"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 3
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCheckForUpdates, Me.mnuAbout, Me.mnuOpenHelp})
        Me.mnuHelp.Text = "Help"
        '
        'mnuCheckForUpdates
        '
        Me.mnuCheckForUpdates.Index = 0
        Me.mnuCheckForUpdates.Text = "Check for Updates"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 1
        Me.mnuAbout.Text = "About Mortgage Calculator"
        '
        'mnuOpenHelp
        '
        Me.mnuOpenHelp.Index = 2
        Me.mnuOpenHelp.Text = "Help (Coming Soon)"
        Me.mnuOpenHelp.Visible = False
        '
        'frmFixedSAErrorProvider
        '
        Me.frmFixedSAErrorProvider.ContainerControl = Me
        '
        'WindowDockingArea5
        '
        Me.WindowDockingArea5.Controls.Add(Me.DockableWindow5)
        Me.WindowDockingArea5.Dock = System.Windows.Forms.DockStyle.Top
        Me.WindowDockingArea5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea5.Location = New System.Drawing.Point(0, 0)
        Me.WindowDockingArea5.Name = "WindowDockingArea5"
        Me.WindowDockingArea5.Owner = Me.UltraDockManager1
        Me.WindowDockingArea5.Size = New System.Drawing.Size(724, 43)
        Me.WindowDockingArea5.TabIndex = 0
        '
        'frmFixedSA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(724, 349)
        Me.Controls.Add(Me._Form2AutoHideControl)
        Me.Controls.Add(Me.WindowDockingArea4)
        Me.Controls.Add(Me.WindowDockingArea5)
        Me.Controls.Add(Me._Form2UnpinnedTabAreaTop)
        Me.Controls.Add(Me._Form2UnpinnedTabAreaBottom)
        Me.Controls.Add(Me._Form2UnpinnedTabAreaLeft)
        Me.Controls.Add(Me._Form2UnpinnedTabAreaRight)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(732, 376)
        Me.Name = "frmFixedSA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VelvaDor - Fixed Rate Mortgage Calculator"
        Me.pnlLogo.ResumeLayout(False)
        Me.pnlInput.ResumeLayout(False)
        Me.pnlSummary.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.pnlAmortization.ResumeLayout(False)
        CType(Me.grdAmortizationSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.chartMortgage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockableWindow1.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        Me.DockableWindow3.ResumeLayout(False)
        Me.DockableWindow4.ResumeLayout(False)
        Me.DockableWindow5.ResumeLayout(False)
        Me.WindowDockingArea4.ResumeLayout(False)
        Me.WindowDockingArea5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
