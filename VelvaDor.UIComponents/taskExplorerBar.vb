''' <summary>
''' A task-pane user control that builds an Infragistics UltraExplorerBar (UltraExplorerBar1) in
''' code. It creates five groups (Home, Property Analysis, Forms &amp; Templates, Contact Management
''' and Tools) and fills the first three with bold section labels, separators and blue link-style
''' items whose icons come from imageList1. All layout happens once, in the constructor, through
''' InitializeExplorerBar. After that, callers pick a group with the Key enum and ShowGroup,
''' HideGroup and SelectGroup, which map each enum member to a fixed group key string.
''' ChangeGroupName can rekey and retitle a group, and every item click inside the bar is re-raised
''' to the host as the Item_Click event.
''' </summary>
Public Class taskExplorerBar

    Const MAX_EXISTING_ITEMS As Integer = 5
    Const NO_IMAGE_INDENT As Integer = 36
    ''' <summary>
    ''' Left indent given to every clickable link item, each of which carries an icon. Label items
    ''' use an indent of 0, so links sit 10 further right than the heading above them.
    ''' </summary>
    Const WITH_IMAGE_INDENT As Integer = 10

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' InitializeComponent has to run first so that UltraExplorerBar1 and imageList1, both read
        ' during setup, exist before any group or item is built.
        InitializeExplorerBar(UltraExplorerBar1)
    End Sub

    ''' <summary>
    ''' Builds the whole bar in one pass. It applies bar-wide and group-wide defaults first, then
    ''' adds each group and its items in display order, reusing the single group and item variables
    ''' for each new entry. Later item settings override the group defaults, so the order matters: a
    ''' group's ItemSettings must be set before its items are styled, or the per-item values would
    ''' not be the ones in effect.
    ''' </summary>
    Private Sub InitializeExplorerBar(ByVal explorerBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)
        Dim group As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim item As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = Nothing
        group = Nothing

        ' These bar-level appearance settings cascade to every group and item unless a lower level
        ' overrides them. For example, the link items below replace the background with
        ' Color.Transparent, so the window-colored vertical gradient shows through behind them.
        explorerBar.Appearance.FontData.Name = "Tahoma"
        ' Pixels of this exact color in any imageList1 icon are drawn transparent, so icons must
        ' use magenta for their background rather than for visible detail.
        explorerBar.ImageTransparentColor = Color.Magenta
        explorerBar.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.ExplorerBar
        explorerBar.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2003
        ' With default images turned off, items given no image of their own (the bold labels and
        ' the separators) draw no icon. Only items that set Appearance.Image show one.
        explorerBar.ItemSettings.UseDefaultImage = Infragistics.Win.DefaultableBoolean.False
        explorerBar.Appearance.BackColor = SystemColors.Window
        explorerBar.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

        ' These are defaults for every group's header: a bold caption on a control-colored
        ' vertical gradient with a 3D header button. Individual groups below do not override them.
        explorerBar.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.LargeImagesWithText
        explorerBar.GroupSettings.AppearancesSmall.HeaderAppearance.BackColor = SystemColors.Control
        explorerBar.GroupSettings.AppearancesSmall.HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        explorerBar.GroupSettings.AppearancesSmall.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        explorerBar.GroupSettings.HeaderButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D

        ' The outer margins and all item-area margins are zero, so groups run edge to edge. The
        ' only spacing comes from the inner top margin set below.
        explorerBar.Margins.Left = 0
        explorerBar.Margins.Right = 0
        explorerBar.Margins.Top = 0
        explorerBar.Margins.Bottom = 0

        explorerBar.GroupSettings.ItemAreaInnerMargins.Left = 0
        explorerBar.GroupSettings.ItemAreaInnerMargins.Right = 0
        ' This is the only non-zero margin. It leaves a gap of 5 between a group header and its
        ' first item, which in the filled groups is always a bold label.
        explorerBar.GroupSettings.ItemAreaInnerMargins.Top = 5
        explorerBar.GroupSettings.ItemAreaInnerMargins.Bottom = 0

        explorerBar.GroupSettings.ItemAreaOuterMargins.Left = 0
        explorerBar.GroupSettings.ItemAreaOuterMargins.Right = 0
        explorerBar.GroupSettings.ItemAreaOuterMargins.Top = 0
        explorerBar.GroupSettings.ItemAreaOuterMargins.Bottom = 0

        ' Home Group
        group = explorerBar.Groups.Add("Home", "Home")
        ' Group-level item defaults use no image aligned to the right. Every link item overrides
        ' both with its own icon aligned to the left, so these defaults are only seen on items
        ' that set neither value.
        group.ItemSettings.AppearancesSmall.Appearance.Image = Nothing
        group.ItemSettings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Right
        ' Hovering highlights the whole item row rather than just its text. This setting is
        ' repeated for each group because it lives on the group, not on the bar.
        group.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.HighlightEntireItem

        ' Start Here Item
        item = group.Items.Add("StartHere", "Start Here")
        ' A Label-style item serves as a section heading: bold, not indented, and not styled as a
        ' link. It is still part of the group's Items collection, so it also reaches Item_Click if
        ' the bar reports clicks on it.
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Label
        item.Settings.Indent = 0
        item.Settings.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        ' Separator Item
        item = group.Items.Add("Separator1", "")
        ' Each label is followed by a separator item with empty text. Separator keys only need to
        ' differ within one group, which is why Separator1 appears again in the Property Analysis
        ' and Forms & Templates groups without clashing.
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        ' New Property Item
        item = group.Items.Add("NewProperty", "New Property")
        ' Every link item repeats this same seven-setting block: transparent background, blue
        ' text, underline and a hand cursor on hover, a left-aligned icon, and WITH_IMAGE_INDENT.
        ' To add a link, copy the whole block, because leaving out a line falls back to the group
        ' or bar default for that setting.
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        ' The icon is fetched from imageList1 by position. The index must exist in the list, or
        ' Images.Item throws while the control is still being constructed, so reordering or
        ' trimming imageList1 changes or breaks these icons.
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(18)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        ' An indent of 10 places the link under its bold heading, which has indent 0, so links
        ' read as children of the label added before them.
        item.Settings.Indent = WITH_IMAGE_INDENT
        ' Open Property Item
        item = group.Items.Add("OpenProperty", "Open Property")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(0)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT
        ' Tutorial Item
        item = group.Items.Add("Tutorial", "Tutorial")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(28)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT
        ' Wizard Item
        item = group.Items.Add("Wizard", "Wizard")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(30)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT
        ' User Forums Item
        item = group.Items.Add("UserForums", "User Forums")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(31)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT
        ' Website Item
        item = group.Items.Add("Website", "Website")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(32)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' Property Analysis Group
        group = explorerBar.Groups.Add("PropertyAnalysis", "Property Analysis")
        ' The same three group defaults as Home are applied here. Each group needs its own copy
        ' because every Groups.Add call starts a group with library defaults.
        group.ItemSettings.AppearancesSmall.Appearance.Image = Nothing
        group.ItemSettings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Right
        group.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.HighlightEntireItem

        ' Workflow Item
        item = group.Items.Add("Workflow", "Workflow")
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Label
        ' Workflow opens the first of two sections in this group. Apart from separators, item keys
        ' are unique across all groups, so a handler can tell any link apart by its key alone.
        item.Settings.Indent = 0
        item.Settings.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        ' Separator Item
        item = group.Items.Add("Separator1", "")
        ' This Separator1 is independent of Home's Separator1 because it belongs to this group's
        ' own Items collection.
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        ' PropertyDetails Item
        item = group.Items.Add("PropertyDetails", "Property Details")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(26)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT
        ' PropertyFinancials Item
        item = group.Items.Add("PropertyFinancials", "Property Financials")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(27)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT
        ' IncomeInformation Item
        item = group.Items.Add("IncomeInformation", "Income Information")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(12)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' ExpenseInformation Item
        item = group.Items.Add("ExpenseInformation", "Expense Information")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(13)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' MortgageInformation Item
        item = group.Items.Add("MortgageInformation", "Mortgage Information")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(9)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' TaxGrowthRates Item
        item = group.Items.Add("TaxGrowthRates", "Tax & Growth Rates")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(16)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' Reports Item
        item = group.Items.Add("Reports", "Reports")
        ' A second heading in the same group begins the Reports section. Items are drawn in the
        ' order they are added, so everything after this label until the end of the group appears
        ' under Reports.
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Label
        item.Settings.Indent = 0
        item.Settings.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        ' Separator Item
        item = group.Items.Add("Separator2", "")
        ' Named Separator2 because Separator1 already exists in this group's Items collection,
        ' where keys must stay distinct.
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator

        ' 5YearInvestmentReport Item
        item = group.Items.Add("5YearInvestmentReport", "5 Year Investment Report")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        ' Three report items use the same icon index 21, and Cash Flow uses 22. Each item holds
        ' its own Appearance.Image setting, so changing one item's icon here does not affect the
        ' others.
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(21)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' 10YearInvestmentReport Item
        item = group.Items.Add("10YearInvestmentReport", "10 Year Investment Report")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(21)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' FullInvestmentReport Item
        item = group.Items.Add("FullInvestmentReport", "Full Investment Report")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(21)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' CashFlowReport Item
        item = group.Items.Add("CashFlowReport", "Cash Flow Report")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(22)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' EquityAnalysis Item
        item = group.Items.Add("EquityAnalysis", "Equity Analysis")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(23)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' RiskAssessment Item
        item = group.Items.Add("RiskAssessment", "Risk Assessment")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(24)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' Forms & Templates Group
        group = explorerBar.Groups.Add("FormsTemplates", "Forms & Templates")
        ' Forms & Templates follows the same pattern: two label-headed sections, each with a
        ' separator and a set of link items.
        group.ItemSettings.AppearancesSmall.Appearance.Image = Nothing
        group.ItemSettings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Right
        group.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.HighlightEntireItem

        ' Purchase Item
        item = group.Items.Add("Purchase", "Purchase")
        ' The Purchase heading covers the next three agreement links. Management, further down,
        ' starts the second section.
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Label
        item.Settings.Indent = 0
        item.Settings.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        ' Separator Item
        item = group.Items.Add("Separator1", "")
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        ' PurchaseAgreement Item
        item = group.Items.Add("PurchaseAgreement", "Purchase Agreement")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        ' All five form items in this group (three purchase forms, the lease and the eviction
        ' notice) share icon index 19.
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(19)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT
        ' PurchaseAgreementAddendum Item
        item = group.Items.Add("PurchaseAgreementAddendum", "Purchase Agreement Addendum")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(19)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT
        ' PurchaseAmmendment Item
        item = group.Items.Add("PurchaseAmmendment", "Ammendment To Purchase Agreement")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(19)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT
        ' Management Item
        item = group.Items.Add("Management", "Management")
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Label
        item.Settings.Indent = 0
        ' Management is bold and set to indent 0 like every other heading. Its items keep the link
        ' block and indent 10.
        item.Settings.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        ' Separator Item
        item = group.Items.Add("Separator2", "")
        ' Separator2 again, for the same reason as in Property Analysis: it must not collide with
        ' this group's Separator1.
        item.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        ' LeaseAgreement Item
        item = group.Items.Add("LeaseAgreement", "Lease Agreement")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(19)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT
        ' NoticeOfEviction Item
        item = group.Items.Add("NoticeOfEviction", "Notice Of Eviction")
        item.Settings.AppearancesSmall.Appearance.BackColor = Color.Transparent
        item.Settings.AppearancesSmall.Appearance.ForeColor = Color.Blue
        item.Settings.AppearancesSmall.HotTrackAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
        item.Settings.AppearancesSmall.HotTrackAppearance.Cursor = Cursors.Hand
        item.Settings.AppearancesSmall.Appearance.Image = imageList1.Images.Item(19)
        item.Settings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        item.Settings.Indent = WITH_IMAGE_INDENT

        ' Contact Management Group
        group = explorerBar.Groups.Add("ContactManagement", "Contact Management")
        ' Contact Management is added with no items, so it shows only a header with an empty item
        ' area unless items are added to it elsewhere.
        group.ItemSettings.AppearancesSmall.Appearance.Image = Nothing
        group.ItemSettings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Right
        group.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.HighlightEntireItem

        ' Tools Group
        group = explorerBar.Groups.Add("Tools", "Tools")
        ' Tools is also added empty. Groups appear in the order they were added, so Tools is the
        ' last header in the bar.
        group.ItemSettings.AppearancesSmall.Appearance.Image = Nothing
        group.ItemSettings.AppearancesSmall.Appearance.ImageHAlign = Infragistics.Win.HAlign.Right
        group.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.HighlightEntireItem
    End Sub

    ''' <summary>
    ''' Raised for every item click inside the bar. The sender is the inner UltraExplorerBar1, not
    ''' this control, and the ItemEventArgs is passed through unchanged, so subscribers identify the
    ''' clicked entry from its item key as given to Items.Add.
    ''' </summary>
    Public Event Item_Click(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs)

#Region "Public Routines"

    ''' <summary>
    ''' Each member stands for one group. The link to a group's string key is made only by the
    ''' Select Case branches below, not by the numeric value, so a new group needs a new member plus
    ''' a branch in each of the three routines.
    ''' </summary>
    Public Enum Key
        _Home
        _PropertyAnalysis
        _FormsTemplates
        _ContactManagement
        _Tools
    End Enum

    ''' <summary>
    ''' Makes the matching group visible again, restoring its items and settings exactly as
    ''' InitializeExplorerBar left them. Showing a group that is already visible changes nothing.
    ''' </summary>
    Public Sub ShowGroup(ByVal key As Key)
        ' A value outside the five members, such as an integer cast to Key, matches no Case, so
        ' the call does nothing and raises no error.
        Select Case key
            Case Key._ContactManagement
                UltraExplorerBar1.Groups("ContactManagement").Visible = True
            Case Key._FormsTemplates
                UltraExplorerBar1.Groups("FormsTemplates").Visible = True
            Case Key._PropertyAnalysis
                UltraExplorerBar1.Groups("PropertyAnalysis").Visible = True
            Case Key._Tools
                UltraExplorerBar1.Groups("Tools").Visible = True
            Case Key._Home
                UltraExplorerBar1.Groups("Home").Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Hiding only clears Visible. The group and its items stay in the Groups collection, so
    ''' ShowGroup with the same key brings it back.
    ''' </summary>
    Public Sub HideGroup(ByVal key As Key)
        Select Case key
            Case Key._ContactManagement
                UltraExplorerBar1.Groups("ContactManagement").Visible = False
            Case Key._FormsTemplates
                UltraExplorerBar1.Groups("FormsTemplates").Visible = False
            Case Key._PropertyAnalysis
                UltraExplorerBar1.Groups("PropertyAnalysis").Visible = False
            Case Key._Tools
                UltraExplorerBar1.Groups("Tools").Visible = False
            Case Key._Home
                UltraExplorerBar1.Groups("Home").Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Marks the group as selected through the library's Selected property. It does not touch
    ''' Visible, so selecting a hidden group does not show it; call ShowGroup first if the group may
    ''' have been hidden.
    ''' </summary>
    Public Sub SelectGroup(ByVal key As Key)
        Select Case key
            Case Key._ContactManagement
                UltraExplorerBar1.Groups("ContactManagement").Selected = True
            Case Key._FormsTemplates
                UltraExplorerBar1.Groups("FormsTemplates").Selected = True
            Case Key._PropertyAnalysis
                UltraExplorerBar1.Groups("PropertyAnalysis").Selected = True
            Case Key._Tools
                UltraExplorerBar1.Groups("Tools").Selected = True
            Case Key._Home
                UltraExplorerBar1.Groups("Home").Selected = True
        End Select
    End Sub

    ''' <summary>
    ''' Key must be a group key the bar already has, such as "Home" or "PropertyAnalysis".
    ''' ShowGroup, HideGroup and SelectGroup look groups up by those fixed strings, so once a
    ''' group's key is changed here they no longer find it under the old string; the new text is
    ''' set on the group under its new key.
    ''' </summary>
    Public Sub ChangeGroupName(ByVal Key As String, ByVal NewKey As String, ByVal NewGroupName As String)
        ' Passing the same string for NewKey and Key leaves the key unchanged, which keeps
        ' ShowGroup, HideGroup and SelectGroup working while the next line still replaces the
        ' header text.
        UltraExplorerBar1.Groups.Item(Key).Key = NewKey
        UltraExplorerBar1.Groups.Item(NewKey).Text = NewGroupName
    End Sub

#End Region

    ''' <summary>
    ''' This handler is the only place the inner bar's ItemClick is observed. Hosts subscribe to
    ''' Item_Click instead because UltraExplorerBar1 is internal to this control.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        ' Forwards the original sender and arguments without inspecting them. Filtering, for
        ' example ignoring the label or separator items, is left to the subscriber.
        RaiseEvent Item_Click(sender, e)
    End Sub

End Class
