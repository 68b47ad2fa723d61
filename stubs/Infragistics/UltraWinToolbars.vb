' Stand-in for Infragistics.Win.UltraWinToolbars (the Infragistics toolbars manager): builds a
' menu bar for the toolbar marked IsMainMenuBar and a toolbar for the others, each tool shown by
' its SharedProps.Caption and a popup menu tool with its own tools under it.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinToolbars
    ''' <summary>
    ''' Only EndInit acts; the rest holds values. With DockWithinContainer set, it adds one
    ''' top-docked strip per bar. Each tool takes its caption, image and child tools from the
    ''' manager's Tools entry of the same key, or else from itself, with the key as the caption when
    ''' none is set. Popup tools become menu items on a menu bar and drop-down buttons elsewhere,
    ''' and their children are always menu items. Other tools become buttons or menu items, and
    ''' IsFirstInGroup adds a separator before a tool.
    ''' </summary>
    Public Enum DockedPosition
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum DropDownArrowStyle
        [Default]
        Standard
        Segmented
        None
    End Enum

    Public Enum StateButtonMenuDisplayStyle
        [Default]
        DisplayCheckmark
        DisplayToolImage
    End Enum

    Public Enum ToolDisplayStyle
        [Default]
        ImageOnlyOnToolbars
        TextOnlyAlways
        ImageAndText
    End Enum

    Public Class AppearancesSmall
        Public Property Appearance As Appearance
    End Class

    Public Class SharedProps
        Public Property Caption As String
        Public ReadOnly Property AppearancesSmall As New AppearancesSmall
        Public Property Shortcut As Shortcut
        Public Property MergeOrder As Integer
        Public Property DisplayStyle As ToolDisplayStyle
        Public Property Tag As Object
    End Class

    Public Class InstanceProps
        Public Property IsFirstInGroup As Boolean
    End Class

    Public MustInherit Class ToolBase
        Protected Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String
        Public ReadOnly Property SharedProps As New SharedProps
        Public ReadOnly Property InstanceProps As New InstanceProps
    End Class

    Public Class ButtonTool
        Inherits ToolBase
        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class ListTool
        Inherits ToolBase
        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
        Public Property DisplayCheckmark As Boolean = True
        Public Property MaxItemsToDisplay As Integer
    End Class

    Public Class MdiWindowListTool
        Inherits ToolBase
        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class StateButtonTool
        Inherits ToolBase
        Public Sub New(ByVal key As String, ByVal optionSetKey As String)
            ' The optionSetKey is dropped here; in Infragistics it puts the button in that option
            ' set.
            MyBase.New(key)
        End Sub
        Public Property Checked As Boolean
        Public Property MenuDisplayStyle As StateButtonMenuDisplayStyle
    End Class

    Public Class PopupMenuTool
        Inherits ToolBase
        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
        Public ReadOnly Property Tools As New List(Of ToolBase)
        Public Property DropDownArrowStyle As DropDownArrowStyle
    End Class

    Public Class OptionSet
        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub
        Public ReadOnly Property Key As String
    End Class

    Public Class UltraToolbar
        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub
        Public ReadOnly Property Key As String
        Public Property DockedColumn As Integer
        Public Property DockedRow As Integer
        Public Property IsMainMenuBar As Boolean
        Public Property Text As String
        Public ReadOnly Property Tools As New List(Of ToolBase)
    End Class

    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property DockWithinContainer As Control
        Public Property ImageTransparentColor As Color
        Public ReadOnly Property OptionSets As New List(Of OptionSet)
        Public Property ShowFullMenusDelay As Integer
        Public ReadOnly Property Toolbars As New List(Of UltraToolbar)
        Public ReadOnly Property Tools As New List(Of ToolBase)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>Docks the bars at the top of DockWithinContainer, the first row outermost.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If DockWithinContainer Is Nothing Then Return
            Dim bars As New List(Of UltraToolbar)(Toolbars)
            bars.Sort(Function(a, b) b.DockedRow.CompareTo(a.DockedRow))
            For Each bar As UltraToolbar In bars
                Dim strip As ToolStrip = If(bar.IsMainMenuBar, New MenuStrip, New ToolStrip)
                strip.Text = bar.Text
                strip.Dock = DockStyle.Top
                For Each tool As ToolBase In bar.Tools
                    If tool.InstanceProps.IsFirstInGroup Then strip.Items.Add(New ToolStripSeparator)
                    strip.Items.Add(ToolItem(tool, bar.IsMainMenuBar))
                Next
                DockWithinContainer.Controls.Add(strip)
            Next
        End Sub

        ''' <summary>A tool placed on a bar takes its caption and its tools from the manager's tool of that key.</summary>
        Private Function Definition(ByVal tool As ToolBase) As ToolBase
            Dim sharedTool As ToolBase = Tools.Find(Function(t) t.Key = tool.Key)
            Return If(sharedTool, tool)
        End Function

        Private Function ToolItem(ByVal tool As ToolBase, ByVal asMenu As Boolean) As ToolStripItem
            Dim def As ToolBase = Definition(tool)
            Dim caption As String = If(def.SharedProps.Caption, def.Key)
            Dim image As Image = Nothing
            If def.SharedProps.AppearancesSmall.Appearance IsNot Nothing Then image = TryCast(def.SharedProps.AppearancesSmall.Appearance.Image, Image)
            Dim popup As PopupMenuTool = TryCast(def, PopupMenuTool)
            Dim item As ToolStripDropDownItem
            If asMenu OrElse popup Is Nothing Then
                item = New ToolStripMenuItem(caption, image)
            Else
                item = New ToolStripDropDownButton(caption, image)
            End If
            If popup IsNot Nothing Then
                For Each child As ToolBase In popup.Tools
                    If child.InstanceProps.IsFirstInGroup Then item.DropDownItems.Add(New ToolStripSeparator)
                    item.DropDownItems.Add(ToolItem(child, True))
                Next
            ElseIf Not asMenu Then
                Return New ToolStripButton(caption, image)
            End If
            Return item
        End Function
    End Class

    ''' <summary>The bars dock in the container itself, so the area stays hidden.</summary>
    Public Class UltraToolbarsDockArea
        Inherits Control
        Public Sub New()
            Visible = False
        End Sub
        Public Property DockedPosition As DockedPosition
        Public Property ToolbarsManager As UltraToolbarsManager
    End Class
End Namespace
