' Holds the form's designer-managed controls as WithEvents fields, so handlers in the other
' partial part of frmFixedSA can attach to them with Handles clauses. CalculateResults fills the
' WOEP text boxes from the base monthly payment on each successful run. It fills the WEP text
' boxes only when an extra payment amount is set. The data grid and its column styles show the
' amortization table bound there. The docking fields are the panes whose arrangement the File menu
' handlers save, load, restore and reset.
Option Strict Off
Option Explicit On
Imports ExcelReportFromHTML
Partial Public Class frmFixedSA
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Clicking it runs ExportToExcel, which recalculates first and stops without exporting if
	''' validation fails.
	''' </summary>
	Public WithEvents cmdExportToExcel As System.Windows.Forms.Button
    Public WithEvents txtExtraAmount As VelvaDor.UIComponents.RTextBox
	''' <summary>
	''' The dockable windows and docking areas belong to UltraDockManager1; their arrangement is
	''' what the layout files and the in-memory snapshot capture and replace.
	''' </summary>
	Public WithEvents DockableWindow4 As Infragistics.Win.UltraWinDock.DockableWindow
	Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	''' <summary>
	''' CalculateResults writes every WOEP box on each successful run, and sets interest savings to
	''' zero there.
	''' </summary>
	Public WithEvents txtWOEPInterestSavings As System.Windows.Forms.TextBox
	Public WithEvents txtWOEPMonthlyPayments As System.Windows.Forms.TextBox
	Public WithEvents txtWOEPTotalPayments As System.Windows.Forms.TextBox
	Public WithEvents txtWOEPNumberOfPayments As System.Windows.Forms.TextBox
	Public WithEvents txtWOEPTotalInterest As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	''' <summary>
	''' ClearWEPValues blanks the WEP boxes before each calculation, and they are refilled only when
	''' the extra payment amount is above zero, so they stay empty for a loan without extra
	''' payments.
	''' </summary>
	Public WithEvents txtWEPInterestSavings As System.Windows.Forms.TextBox
	Public WithEvents txtWEPNumberOfPayments As System.Windows.Forms.TextBox
	Public WithEvents txtWEPTotalInterest As System.Windows.Forms.TextBox
	Public WithEvents txtWEPTotalPayments As System.Windows.Forms.TextBox
	Public WithEvents txtWEPMonthlyPayments As System.Windows.Forms.TextBox
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents LabelL As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents WindowDockingArea3 As Infragistics.Win.UltraWinDock.WindowDockingArea
	Public WithEvents pnlLogo As System.Windows.Forms.Panel
    Public WithEvents pnlInput As System.Windows.Forms.Panel
    Public WithEvents pnlSummary As System.Windows.Forms.Panel
	Public WithEvents WindowDockingArea4 As Infragistics.Win.UltraWinDock.WindowDockingArea
	Public WithEvents DockableWindow3 As Infragistics.Win.UltraWinDock.DockableWindow
	Public WithEvents pnlAmortization As System.Windows.Forms.Panel
	''' <summary>
	''' Rebound to the dataset's amortization table on every calculation through SetDataBinding.
	''' </summary>
	Public WithEvents grdAmortizationSchedule As System.Windows.Forms.DataGrid
	Public WithEvents txtMonthlyPayment As System.Windows.Forms.TextBox
	Public WithEvents txtPeriodicRate As System.Windows.Forms.TextBox
	Public WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Public WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Public WithEvents mnuFile As System.Windows.Forms.MenuItem
	Public WithEvents mnuView As System.Windows.Forms.MenuItem
	Public WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Public WithEvents mnuSave As System.Windows.Forms.MenuItem
	Public WithEvents mnuLoad As System.Windows.Forms.MenuItem
	Public WithEvents mnuReset As System.Windows.Forms.MenuItem
	Public WithEvents mnuRestore As System.Windows.Forms.MenuItem
	''' <summary>
	''' Lets mnuLoad pick a dock layout file, starting in the application's startup folder.
	''' </summary>
	Public WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Public WithEvents mnuShowAllItems As System.Windows.Forms.MenuItem
	Public WithEvents mnuBar1 As System.Windows.Forms.MenuItem
	Public WithEvents mnuExit As System.Windows.Forms.MenuItem
	''' <summary>
	''' The table style and its nine text box columns control how the amortization columns are laid
	''' out in the grid.
	''' </summary>
	Public WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
	Public WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
	Public WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
	Public WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
	Public WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
	Public WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
	Public WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
	Public WithEvents DataGridTextBoxColumn7 As System.Windows.Forms.DataGridTextBoxColumn
	Public WithEvents DataGridTextBoxColumn8 As System.Windows.Forms.DataGridTextBoxColumn
	Public WithEvents DataGridTextBoxColumn9 As System.Windows.Forms.DataGridTextBoxColumn
	Public WithEvents Label12 As System.Windows.Forms.Label
	''' <summary>
	''' These menu items are Friend rather than Public, so only code in the same assembly can reach
	''' them; their Click handlers live in the other partial part.
	''' </summary>
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Public WithEvents mnuNew As System.Windows.Forms.MenuItem
	Friend WithEvents mnuCalculateResults As System.Windows.Forms.MenuItem
	Friend WithEvents mnuExportToExcel As System.Windows.Forms.MenuItem
	Friend WithEvents mnuFixedRateMortgage As System.Windows.Forms.MenuItem
	Friend WithEvents mnuAdjustableRateMortgage As System.Windows.Forms.MenuItem
	Friend WithEvents mnuCalculator As System.Windows.Forms.MenuItem
End Class
