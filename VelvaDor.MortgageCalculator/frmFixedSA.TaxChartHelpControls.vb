' Declares the controls this part of the form uses: three RTextBox input fields, a plain TextBox,
' labels, an ErrorProvider, Infragistics docking and chart controls, and menu items. Each is
' declared WithEvents, so methods of the class can bind to their events through Handles clauses.
Option Strict Off
Option Explicit On 

Imports System
Imports System.Drawing.Printing
Imports Microsoft.Win32


Partial Public Class frmFixedSA
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' The three RTextBox fields share a custom type from VelvaDor.UIComponents.
    ''' </summary>
    Public WithEvents txtPMI As VelvaDor.UIComponents.RTextBox
    Public WithEvents txtAnnualHazardInsurance As VelvaDor.UIComponents.RTextBox
    Public WithEvents txtAnnualPropertyTax As VelvaDor.UIComponents.RTextBox
    ''' <summary>
    ''' Unlike the three fields above, this one is a standard TextBox.
    ''' </summary>
    Public WithEvents txtWithTaxInsurancePMI As System.Windows.Forms.TextBox
    Public WithEvents Label99 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls from here on are Friend rather than Public, so they are reachable only inside this
    ''' assembly.
    ''' </summary>
    Friend WithEvents frmFixedSAErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents WindowDockingArea5 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow5 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents chartMortgage As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents mnuAlwaysOnTop As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCheckForUpdates As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenHelp As System.Windows.Forms.MenuItem

#End Region
End Class
