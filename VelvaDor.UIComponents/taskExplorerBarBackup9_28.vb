' Builds a task-pane user control around an Infragistics UltraExplorerBar and forwards its item
' clicks to whoever hosts the control. The constructor first runs the designer's
' InitializeComponent, which creates UltraExplorerBar1 and imageList1, and then calls
' InitializeExplorerBar to style the bar and fill it with groups and items in code. Only the
' "Property Analysis" group gets items: bold header rows, separators and blue link-style entries,
' each with an icon from imageList1. Four more groups are created with styling but no items. A
' click on any item comes back through UltraExplorerBar1_ItemClick and is raised again as the
' public Item_Click event, so hosts never need to reach the inner bar.
Option Strict Off
Option Explicit On

''' <summary>
''' The class holds no state of its own beyond the designer-created controls and the constants
''' below; everything visible is built once, at construction time.
''' </summary>
Public Class taskExplorerBarBackup9_28

    ''' <summary>
    ''' Has the same signature as the explorer bar's ItemClick event, so the arguments can be passed
    ''' through unchanged. Handlers can tell which entry was clicked from the item in the event
    ''' args, whose key is the first argument given to group.Items.Add below, such as "NewProperty".
    ''' </summary>
    Public Event Item_Click(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs)
    Private Const MAX_EXISTING_ITEMS As Integer = 5
    Private Const NO_IMAGE_INDENT As Integer = 36
    ''' <summary>
    ''' Indent applied to every link item that carries an icon. Header rows use an indent of 0
    ''' instead, so links sit 15 units to the right of the heading they belong to.
    ''' </summary>
    Private Const WITH_IMAGE_INDENT As Integer = 15

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Call order matters here. InitializeComponent must run first because it creates
    ''' UltraExplorerBar1 and imageList1, and InitializeExplorerBar reads both. Swapping the two
    ''' calls would leave those fields as Nothing when they are first used.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        InitializeExplorerBar(UltraExplorerBar1)
    End Sub

#End Region

    ''' <summary>
    ''' Configures the bar passed in, which is UltraExplorerBar1 when called from the constructor,
    ''' and then adds groups and items in the order they should appear. Every Add call appends to
    ''' the end of its collection, so the order of the blocks below is the on-screen order. The two
    ''' locals are reused for each new group and item. Each item is configured right after it is
    ''' added, before the next Add replaces the reference.
    ''' </summary>
    Private Sub InitializeExplorerBar(ByVal explorerBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)
        Dim group As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim item As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        group = Nothing
        item = Nothing

        'Apply few property setting for the explorer bar
        explorerBar.Appearance.FontData.Name = "Tahoma"
        ' Pixels of this color in item images are drawn as transparent, so icons in imageList1
        ' that use a magenta background blend into the window-colored bar.
        explorerBar.ImageTransparentColor = System.Drawing.Color.Magenta
        explorerBar.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.ExplorerBar
        explorerBar.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.XPExplorerBar
        ' With default images turned off, items that set no image of their own show no icon.
        ' Header and separator rows therefore appear without one.
        explorerBar.ItemSettings.UseDefaultImage = Infragistics.Win.DefaultableBoolean.False
        explorerBar.Appearance.BackColor = System.Drawing.SystemColors.Window
        explorerBar.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
        ' The ListView group style lays items out as a vertical list under each group header. That
        ' is what lets header, separator and link items stack like a menu.
        explorerBar.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ListView
        ' These header settings apply to small appearances at the group level: a flat
        ' Control-colored background with no gradient and bold text. Each group header looks the
        ' same unless a group overrides it.
        explorerBar.GroupSettings.AppearancesSmall.HeaderAppearance.BackColor = System.Drawing.SystemColors.Control
        explorerBar.GroupSettings.AppearancesSmall.HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
        explorerBar.GroupSettings.AppearancesSmall.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        explorerBar.GroupSettings.HeaderButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        ' Outer margins of the bar are zeroed so groups run edge to edge inside the control.
        explorerBar.Margins.Left = 0
        explorerBar.Margins.Right = 0
        explorerBar.Margins.Top = 0
        explorerBar.Margins.Bottom = 0
        explorerBar.GroupSettings.ItemAreaInnerMargins.Left = 0
        explorerBar.GroupSettings.ItemAreaInnerMargins.Right = 0
        ' The only non-zero margin, a 5-unit top inner margin, leaves a small gap between each
        ' group header and its first item. All other item-area margins are 0.
        explorerBar.GroupSettings.ItemAreaInnerMargins.Top = 5
        explorerBar.GroupSettings.ItemAreaInnerMargins.Bottom = 0
        explorerBar.GroupSettings.ItemAreaOuterMargins.Left = 0
        explorerBar.GroupSettings.ItemAreaOuterMargins.Right = 0
        explorerBar.GroupSettings.ItemAreaOuterMargins.Top = 0
        explorerBar.GroupSettings.ItemAreaOuterMargins.Bottom = 0

        ' Create new group.
        group = explorerBar.Groups.Add("PropertyAnalysis", "Property Analysis")

        'Apply few settings to the group.
        group.ItemSettings.AppearancesSmall.Appearance.Image = Nothing
        ' These are group-level defaults for items with no image and right image alignment. Each
        ' link item below sets its own image and left alignment at the item level, which takes
        ' precedence over these defaults for that item.
        group.ItemSettings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Right
        ' When the mouse is over an item, the whole row is highlighted rather than just its text.
        group.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.HighlightEntireItem

        'Add items to the group
        'Fix For NotificationID:20404        
        item = group.Items.Add("Tasks", "Tasks")
        ' The Header item style makes this row a section caption inside the group rather than a
        ' link. An indent of 0 and bold text set it apart from the indented links that follow it.
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Header
        item.Settings.Indent = 0
        item.Settings.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        item = group.Items.Add("Separator1", "")
        ' The separator's text is empty, and its key differs from every other separator key in the
        ' group ("Separator1", "Separator3", "Separator2"), so each item in the group has its own
        ' key.
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator

        'TFS#2420
        item = group.Items.Add("NewProperty", "New Property")
        ' Every link item repeats the same six property settings: a transparent background, blue
        ' text, an underline and hand cursor while hot-tracked, a left-aligned icon and an indent
        ' of WITH_IMAGE_INDENT. A new link added to this group must repeat all of them to look
        ' like the others.
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        ' The underline and hand cursor are only in the hot-track appearance, so they appear only
        ' while the mouse is over the item. This gives the entry hyperlink behavior on top of the
        ' blue text.
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        ' Icons are picked by their position in imageList1. The highest index used in this method
        ' is 18, so the list must hold at least 19 images. A missing index fails while the control
        ' is being constructed.
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(18)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        ' The item-level indent replaces the group default for this row, putting the link 15 units
        ' to the right of the "Tasks" header, which has an indent of 0.
        item.Settings.Indent = WITH_IMAGE_INDENT

        'TFS#2420
        item = group.Items.Add("OpenProperty", "Open Property")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        ' The position in imageList1 is the only link between this item and its icon. Reordering
        ' the image list changes which picture each item shows.
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(0)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'TFS#2420
        item = group.Items.Add("SaveProperty", "Save Property")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(6)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'TFS#2420
        item = group.Items.Add("EmailProperty", "Email Property")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(3)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'TFS#2420
        item = group.Items.Add("PrintProperty", "Print Property")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(7)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'Fix For NotificationID:20404        
        item = group.Items.Add("Workflow", "Workflow")
        ' The second section caption starts a new block of links in the same group. It is styled
        ' the same way as the "Tasks" header: Header style, an indent of 0 and bold text.
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Header
        item.Settings.Indent = 0
        item.Settings.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

        ' This separator is added right after the "Workflow" header, so it sits between that
        ' header and the first workflow link, just as "Separator1" does for "Tasks".
        item = group.Items.Add("Separator3", "")
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator

        'TFS#2421
        item = group.Items.Add("PropertyDetails", "Property Details")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        ' The workflow links use indices 9, 11, 12, 13, 14 and 16, each distinct, so every entry
        ' in this section has its own icon.
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(9)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'TFS#2421
        item = group.Items.Add("PropertyFinancials", "Property Financials")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(11)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'TFS#2421
        item = group.Items.Add("IncomeInformation", "Income Information")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(12)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'TFS#2421
        item = group.Items.Add("ExpenseInformation", "Expense Information")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(13)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'TFS#2421
        item = group.Items.Add("MortgageInformation", "Mortgage Information")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(14)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'TFS#2421
        item = group.Items.Add("TaxGrowthRates", "Tax & Growth Rates")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(16)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'Fix For NotificationID:20404
        item = group.Items.Add("Reports", "Reports")
        ' The third and last caption in this group. Everything added after it, up to the next
        ' Groups.Add, belongs visually to this section.
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Header
        item.Settings.Indent = 0
        item.Settings.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        item = group.Items.Add("Separator2", "")
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator

        'TFS#2433
        item = group.Items.Add("5YearInvestmentReport", "5 Year Investment Report")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        ' Index 15 is shared by every item in the Reports section. All six report links show the
        ' same icon and differ only in their text.
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(15)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'TFS#2433
        item = group.Items.Add("10YearInvestmentReport", "10 Year Investment Report")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(15)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'TFS#2433
        item = group.Items.Add("FullInvestmentReport", "FullInvestment Report")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(15)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        'TFS# 2462
        item = group.Items.Add("CashFlowReport", "Cash Flow Report")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(15)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' The last two links follow the same six-setting pattern as the others. Since they are
        ' added last, they appear at the bottom of the Property Analysis group.
        item = group.Items.Add("EquityAnalysis", "Equity Analysis")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(15)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' This is the final item added to the first group. Once the next line runs Groups.Add, the
        ' group variable points elsewhere and nothing more is added here.
        item = group.Items.Add("RiskAssessment", "Risk Assessment")
        item.Settings.AppearancesSmall.Appearance.BackColor = System.Drawing.Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = System.Drawing.Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images(15)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT


        'Create property management group
        group = explorerBar.Groups.Add("PropertyManagement", "Property Management")
        ' This group, like the three after it, gets only item-level defaults and no items. It
        ' shows in the bar as a header with an empty item area until items are added to it.
        group.ItemSettings.AppearancesSmall.Appearance.Image = Nothing
        group.ItemSettings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Right
        group.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.HighlightEntireItem

        'Create Forms and templates group.
        group = explorerBar.Groups.Add("FormsTemplates", "Forms & Templates")
        ' The group text contains an ampersand and the key does not. Any code that looks the group
        ' up must use the key "FormsTemplates".
        group.ItemSettings.AppearancesSmall.Appearance.Image = Nothing
        group.ItemSettings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Right
        group.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.HighlightEntireItem

        'Create Contact management group.
        group = explorerBar.Groups.Add("Contact Management", "Contact Management")
        ' Unlike the other group keys, this key contains a space and is identical to the display
        ' text. A lookup by key must use "Contact Management" exactly, space included.
        group.ItemSettings.AppearancesSmall.Appearance.Image = Nothing
        group.ItemSettings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Right
        group.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.HighlightEntireItem

        'Create tools group.
        group = explorerBar.Groups.Add("Tools", "Tools")
        ' This is the last group, so it appears at the bottom of the bar. It gets the same three
        ' item defaults as the others and no items.
        group.ItemSettings.AppearancesSmall.Appearance.Image = Nothing
        group.ItemSettings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Right
        group.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.HighlightEntireItem

    End Sub

    ''' <summary>
    ''' Every item click on the inner bar, including clicks on header and separator rows, reaches
    ''' this handler. It does no filtering of its own.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        ' Passes on the original sender, which is the explorer bar and not this control, together
        ' with the unchanged event args. Handlers must read the clicked item from e, not from
        ' sender.
        RaiseEvent Item_Click(sender, e)
    End Sub


End Class
