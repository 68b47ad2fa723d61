' Stand-in for Infragistics.Win.UltraWinExplorerBar (the Infragistics explorer bar): shows each
' visible group's header with its items under it (labels, separators, link items with their
' image), brings a selected group into view and raises ItemClick when a link item is clicked.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinExplorerBar
    Public Enum UltraExplorerBarStyle
        ExplorerBar
        Listbar
        OutlookNavigationPane
    End Enum

    Public Enum UltraExplorerBarViewStyle
        [Default]
        Office2003
        XPExplorerBar
    End Enum

    Public Enum GroupStyle
        [Default]
        LargeImagesWithText
        ListView
    End Enum

    Public Enum ItemHotTrackStyle
        [Default]
        HighlightEntireItem
    End Enum

    Public Enum ItemStyle
        [Default]
        Label
        Separator
        Header
    End Enum

    Public Class AppearancesSmall
        Public ReadOnly Property Appearance As New Appearance
        Public ReadOnly Property HotTrackAppearance As New Appearance
        Public ReadOnly Property HeaderAppearance As New Appearance
    End Class

    Public Class ItemSettings
        Public ReadOnly Property AppearancesSmall As New AppearancesSmall
        Public Property Style As ItemStyle
        Public Property Indent As Integer
        Public Property HotTrackStyle As ItemHotTrackStyle
        Public Property UseDefaultImage As DefaultableBoolean
    End Class

    Public Class GroupSettings
        Public Property Style As GroupStyle
        Public ReadOnly Property AppearancesSmall As New AppearancesSmall
        Public Property HeaderButtonStyle As UIElementButtonStyle
        Public ReadOnly Property ItemAreaInnerMargins As New Margins
        Public ReadOnly Property ItemAreaOuterMargins As New Margins
    End Class

    Public Class UltraExplorerBarItem
        Public Sub New(ByVal key As String, ByVal text As String)
            Me.Key = key
            Me.Text = text
        End Sub

        Public Property Key As String
        ''' <summary>
        ''' Changing Text or Settings of an item already shown does not lay the bar out again here,
        ''' unlike the real control. The new values appear only at the next relayout.
        ''' </summary>
        Public Property Text As String
        Public ReadOnly Property Settings As New ItemSettings
    End Class

    Public Class UltraExplorerBarItemsCollection
        Inherits List(Of UltraExplorerBarItem)
        Private ReadOnly mBar As UltraExplorerBar

        Friend Sub New(ByVal bar As UltraExplorerBar)
            mBar = bar
        End Sub

        ''' <summary>A key is held once in a group, as in any keyed collection.</summary>
        Public Overloads Function Add(ByVal key As String, ByVal text As String) As UltraExplorerBarItem
            If Exists(Function(other) other.Key = key) Then Throw New ArgumentException("Key already exists: " & key)
            Dim item As New UltraExplorerBarItem(key, text)
            MyBase.Add(item)
            mBar.Changed()
            Return item
        End Function
    End Class

    Public Class UltraExplorerBarGroup
        Private ReadOnly mBar As UltraExplorerBar
        Private mText As String
        Private mVisible As Boolean = True
        Private mSelected As Boolean

        Friend Sub New(ByVal bar As UltraExplorerBar, ByVal key As String, ByVal text As String)
            mBar = bar
            Me.Key = key
            mText = text
            Items = New UltraExplorerBarItemsCollection(bar)
        End Sub

        Public Property Key As String
        Public ReadOnly Property Items As UltraExplorerBarItemsCollection
        Public ReadOnly Property ItemSettings As New ItemSettings
        Friend Header As Control

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = value
                mBar.Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                mBar.Changed()
            End Set
        End Property

        ''' <summary>Selecting a group unselects the others and scrolls its header into view.</summary>
        Public Property Selected As Boolean
            Get
                Return mSelected
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    For Each group As UltraExplorerBarGroup In mBar.Groups
                        group.mSelected = False
                    Next
                End If
                mSelected = value
                If value AndAlso Header IsNot Nothing Then mBar.ScrollControlIntoView(Header)
            End Set
        End Property
    End Class

    Public Class UltraExplorerBarGroupsCollection
        Inherits List(Of UltraExplorerBarGroup)
        Private ReadOnly mBar As UltraExplorerBar

        Friend Sub New(ByVal bar As UltraExplorerBar)
            mBar = bar
        End Sub

        ''' <summary>
        ''' Unlike Items.Add, this stub accepts a key that another group already holds, where the
        ''' real keyed collection throws.
        ''' </summary>
        Public Overloads Function Add(ByVal key As String, ByVal text As String) As UltraExplorerBarGroup
            Dim group As New UltraExplorerBarGroup(mBar, key, text)
            MyBase.Add(group)
            mBar.Changed()
            Return group
        End Function

        ''' <summary>The group with this key, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraExplorerBarGroup
            Get
                Return Find(Function(group) group.Key = key)
            End Get
        End Property
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As UltraExplorerBarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As UltraExplorerBarItem
    End Class

    Public Class UltraExplorerBar
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            Groups = New UltraExplorerBarGroupsCollection(Me)
            AutoScroll = True
        End Sub

        Public ReadOnly Property Appearance As New Appearance
        Public Property ImageTransparentColor As Color
        ''' <summary>
        ''' Style and ViewStyle are never read, so every style draws all visible groups as one
        ''' stacked list. The real Listbar and OutlookNavigationPane styles show one group's items
        ''' at a time.
        ''' </summary>
        Public Property Style As UltraExplorerBarStyle
        Public Property ViewStyle As UltraExplorerBarViewStyle
        Public ReadOnly Property ItemSettings As New ItemSettings
        Public ReadOnly Property GroupSettings As New GroupSettings
        Public ReadOnly Property Margins As New Margins
        Public ReadOnly Property Groups As UltraExplorerBarGroupsCollection

        Public Event ItemClick(ByVal sender As Object, ByVal e As ItemEventArgs)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            Changed()
        End Sub

        ''' <summary>Lays the visible groups and their items out again, once there is a window.</summary>
        Friend Sub Changed()
            If Not IsHandleCreated Then Return
            SuspendLayout()
            Do While Controls.Count > 0
                Controls(0).Dispose()
            Loop
            If Appearance.BackColor <> Color.Empty Then BackColor = Appearance.BackColor
            Dim width As Integer = ClientSize.Width - SystemInformation.VerticalScrollBarWidth
            Dim y As Integer = Margins.Top
            For Each group As UltraExplorerBarGroup In Groups
                group.Header = Nothing
                If Not group.Visible Then Continue For
                Dim headerLook As Appearance = GroupSettings.AppearancesSmall.HeaderAppearance
                ' Headers are plain labels here and cannot collapse their group, unlike the real
                ' explorer bar, whose group headers expand and collapse.
                group.Header = New Label With {.Text = group.Text, .Location = New Point(0, y), .Size = New Size(width, 22), .TextAlign = ContentAlignment.MiddleLeft, .UseMnemonic = False,
                    .BackColor = If(headerLook.BackColor = Color.Empty, SystemColors.Control, headerLook.BackColor), .BorderStyle = BorderStyle.FixedSingle,
                    .Font = New Font(Font, If(headerLook.FontData.Bold = DefaultableBoolean.True, FontStyle.Bold, FontStyle.Regular))}
                Controls.Add(group.Header)
                y += 22 + GroupSettings.ItemAreaInnerMargins.Top
                For Each item As UltraExplorerBarItem In group.Items
                    AddItem(item, y, width)
                    y += If(item.Settings.Style = ItemStyle.Separator, 6, 20)
                Next
                y += 8
            Next
            ResumeLayout()
        End Sub

        Private Sub AddItem(ByVal item As UltraExplorerBarItem, ByVal y As Integer, ByVal width As Integer)
            ' Only the item's own Settings are read. The group's and the bar's ItemSettings, which
            ' the real control falls back on, are ignored here, as is HotTrackAppearance.
            Dim look As Appearance = item.Settings.AppearancesSmall.Appearance
            Dim indent As Integer = item.Settings.Indent
            Select Case item.Settings.Style
                Case ItemStyle.Separator
                    Controls.Add(New Label With {.Location = New Point(indent, y + 2), .Size = New Size(width - indent, 1), .BackColor = SystemColors.ControlDark})
                    Return
                Case ItemStyle.Label, ItemStyle.Header
                    Controls.Add(New Label With {.Text = item.Text, .Location = New Point(indent, y), .Size = New Size(width - indent, 18), .UseMnemonic = False,
                        .Font = New Font(Font, If(look.FontData.Bold = DefaultableBoolean.True, FontStyle.Bold, FontStyle.Regular))})
                    Return
            End Select
            Dim image As Image = TryCast(look.Image, Image)
            If image IsNot Nothing Then
                Controls.Add(New PictureBox With {.Image = image, .Location = New Point(indent, y + 1), .Size = image.Size})
                indent += image.Width + 4
            End If
            Dim link As New LinkLabel With {.Text = item.Text, .Location = New Point(indent, y), .Size = New Size(width - indent, 18), .UseMnemonic = False,
                .LinkBehavior = LinkBehavior.HoverUnderline, .BackColor = Color.Transparent}
            If look.ForeColor <> Color.Empty Then link.LinkColor = look.ForeColor
            AddHandler link.Click, Sub(sender As Object, e As EventArgs) RaiseEvent ItemClick(Me, New ItemEventArgs(item))
            Controls.Add(link)
        End Sub
    End Class
End Namespace
