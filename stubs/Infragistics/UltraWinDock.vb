' Stand-in for Infragistics.Win.UltraWinDock (the Infragistics docking manager). The designer code
' places the panes' controls itself; this stand-in shows each tab group as a TabControl where the
' group sits, lets a tab be closed from its context menu, and saves and loads which pane of each
' tab group is in front and which panes are closed.
Imports System.ComponentModel
Imports System.IO
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinDock
    Public Enum DockedLocation
        Floating
        DockedLeft
        DockedRight
        DockedTop
        DockedBottom
    End Enum

    Public Enum ChildPaneStyle
        HorizontalSplit
        VerticalSplit
        TabGroup
        SlidingGroup
    End Enum

    Public Enum DockAreaLayoutStyle
        [Default]
        FillContainer
    End Enum

    Public Class PaneSettings
        Public Property ShowCaption As DefaultableBoolean
        Public Property ForceSerialization As Boolean
    End Class

    Public MustInherit Class DockablePaneBase
        Private mClosed As Boolean

        Protected Sub New(ByVal id As Guid)
            Me.Id = id
        End Sub

        Public ReadOnly Property Id As Guid
        Public Property Key As String
        Public Property Text As String
        Public Property Size As Size
        Public Property MinimumSize As Size
        Public ReadOnly Property Settings As New PaneSettings
        Friend Property Group As DockableGroupPane

        Public Property Closed As Boolean
            Get
                Return mClosed
            End Get
            Set(ByVal value As Boolean)
                mClosed = value
                If Group IsNot Nothing AndAlso Group.Tabs IsNot Nothing Then
                    Group.ShowTab(Me, Not value)
                ElseIf TypeOf Me Is DockableControlPane AndAlso CType(Me, DockableControlPane).Control IsNot Nothing Then
                    CType(Me, DockableControlPane).Control.Visible = Not value
                End If
            End Set
        End Property
    End Class

    Public Class DockableControlPane
        Inherits DockablePaneBase

        ''' <summary>
        ''' The parent ids and indexes are ignored in this stub, which leaves placement to the
        ''' designer code. The real pane uses them to place itself in its docked and floating
        ''' parents.
        ''' </summary>
        Public Sub New(ByVal id As Guid, ByVal floatingParentId As Guid, ByVal floatingIndex As Integer, ByVal dockedParentId As Guid, ByVal dockedIndex As Integer)
            MyBase.New(id)
        End Sub

        Public Property Control As Control
        Public Property OriginalControlBounds As Rectangle
    End Class

    Public Class DockableGroupPane
        Inherits DockablePaneBase
        Friend Tabs As TabControl
        Private ReadOnly mPages As New Dictionary(Of DockablePaneBase, TabPage)

        Public Sub New(ByVal id As Guid, ByVal floatingParentId As Guid, ByVal floatingIndex As Integer, ByVal dockedParentId As Guid, ByVal dockedIndex As Integer)
            MyBase.New(id)
        End Sub

        Protected Sub New(ByVal id As Guid)
            MyBase.New(id)
        End Sub

        Public Property ChildPaneStyle As ChildPaneStyle
        Public ReadOnly Property Panes As New List(Of DockablePaneBase)

        ''' <summary>The pane whose tab is in front, or Nothing.</summary>
        Friend Property SelectedPane As DockablePaneBase
            Get
                If Tabs Is Nothing OrElse Tabs.SelectedTab Is Nothing Then Return Nothing
                Return CType(Tabs.SelectedTab.Tag, DockablePaneBase)
            End Get
            Set(ByVal value As DockablePaneBase)
                If value IsNot Nothing AndAlso mPages.ContainsKey(value) AndAlso Tabs.TabPages.Contains(mPages(value)) Then Tabs.SelectedTab = mPages(value)
            End Set
        End Property

        Friend Sub BuildTabs()
            For Each pane As DockablePaneBase In Panes
                pane.Group = Me
                If TypeOf pane Is DockableGroupPane Then CType(pane, DockableGroupPane).BuildTabs()
            Next
            ' Only tab groups get a TabControl here. Split and sliding groups are not laid out,
            ' unlike the real manager, which arranges their panes itself.
            If ChildPaneStyle <> ChildPaneStyle.TabGroup OrElse Tabs IsNot Nothing Then Return
            Dim host As Control = Nothing
            For Each pane As DockablePaneBase In Panes
                Dim controlPane As DockableControlPane = TryCast(pane, DockableControlPane)
                If controlPane IsNot Nothing AndAlso controlPane.Control IsNot Nothing AndAlso host Is Nothing Then host = controlPane.Control.Parent
            Next
            If host Is Nothing Then Return

            Tabs = New TabControl With {.Dock = DockStyle.Fill}
            For Each pane As DockablePaneBase In Panes
                Dim controlPane As DockableControlPane = TryCast(pane, DockableControlPane)
                If controlPane Is Nothing OrElse controlPane.Control Is Nothing Then Continue For
                Dim page As New TabPage(pane.Text) With {.Tag = pane}
                controlPane.Control.Dock = DockStyle.Fill
                controlPane.Control.Visible = True
                page.Controls.Add(controlPane.Control)
                mPages(pane) = page
                Tabs.TabPages.Add(page)
            Next
            Tabs.ContextMenu = New ContextMenu(New MenuItem() {New MenuItem("Close", Sub() If SelectedPane IsNot Nothing Then SelectedPane.Closed = True)})
            host.Controls.Add(Tabs)
        End Sub

        Friend Sub ShowTab(ByVal pane As DockablePaneBase, ByVal visible As Boolean)
            If Not mPages.ContainsKey(pane) Then Return
            Dim page As TabPage = mPages(pane)
            If Not visible Then
                Tabs.TabPages.Remove(page)
            ElseIf Not Tabs.TabPages.Contains(page) Then
                ' Back in the place that the group gives it.
                Dim index As Integer = 0
                For Each other As DockablePaneBase In Panes
                    If other Is pane Then Exit For
                    If mPages.ContainsKey(other) AndAlso Tabs.TabPages.Contains(mPages(other)) Then index += 1
                Next
                Tabs.TabPages.Insert(index, page)
            End If
        End Sub
    End Class

    Public Class DockAreaPane
        Inherits DockableGroupPane

        ''' <summary>
        ''' The docked location, like FloatingLocation and UnfilledSize, is stored but never read
        ''' here, whereas the real manager docks the area at that edge of the host.
        ''' </summary>
        Public Sub New(ByVal location As DockedLocation, ByVal id As Guid)
            MyBase.New(id)
            Me.DockedLocation = location
        End Sub

        Public ReadOnly Property DockedLocation As DockedLocation
        Public Property FloatingLocation As Point
        Public Property UnfilledSize As Size
    End Class

    Public Class UltraDockManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property DockAreas As New List(Of DockAreaPane)
        Public Property HostControl As Control
        Public Property LayoutStyle As DockAreaLayoutStyle
        Public ReadOnly Property DefaultGroupSettings As New PaneSettings
        Public ReadOnly Property DefaultPaneSettings As New PaneSettings

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' The tabs are built once the host is created, so that the panes' controls keep the sizes
        ''' that all of the designer code gives them (a derived form's too) until they fill their tabs.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If HostControl Is Nothing OrElse HostControl.IsHandleCreated Then
                BuildTabs(Me, EventArgs.Empty)
            Else
                RemoveHandler HostControl.HandleCreated, AddressOf BuildTabs
                AddHandler HostControl.HandleCreated, AddressOf BuildTabs
            End If
        End Sub

        Private Sub BuildTabs(ByVal sender As Object, ByVal e As EventArgs)
            For Each area As DockAreaPane In DockAreas
                area.BuildTabs()
            Next
        End Sub

        Private Function AllPanes() As List(Of DockablePaneBase)
            Dim result As New List(Of DockablePaneBase)
            Dim pending As New Queue(Of DockablePaneBase)(DockAreas)
            Do While pending.Count > 0
                Dim pane As DockablePaneBase = pending.Dequeue()
                result.Add(pane)
                If TypeOf pane Is DockableGroupPane Then
                    For Each child As DockablePaneBase In CType(pane, DockableGroupPane).Panes
                        pending.Enqueue(child)
                    Next
                End If
            Loop
            Return result
        End Function

        ''' <summary>Writes which panes are closed, then the pane in front of each tab group.</summary>
        Public Sub SaveAsBinary(ByVal stream As Stream)
            ' The stream holds only pane ids, closed flags and front panes in this stub's own
            ' layout, not the real manager's full saved layout, so streams are not interchangeable
            ' between the two.
            Dim writer As New BinaryWriter(stream, Text.Encoding.UTF8, True)
            Dim panes As List(Of DockablePaneBase) = AllPanes()
            writer.Write(panes.Count)
            For Each pane As DockablePaneBase In panes
                writer.Write(pane.Id.ToString())
                writer.Write(pane.Closed)
                Dim group As DockableGroupPane = TryCast(pane, DockableGroupPane)
                Dim selected As DockablePaneBase = If(group Is Nothing, Nothing, group.SelectedPane)
                writer.Write(If(selected Is Nothing, "", selected.Id.ToString()))
            Next
            writer.Flush()
        End Sub

        Public Sub LoadFromBinary(ByVal stream As Stream)
            Dim reader As New BinaryReader(stream, Text.Encoding.UTF8, True)
            Dim byId As New Dictionary(Of String, DockablePaneBase)
            For Each pane As DockablePaneBase In AllPanes()
                byId(pane.Id.ToString()) = pane
            Next
            Dim selections As New List(Of KeyValuePair(Of String, String))
            For i As Integer = 1 To reader.ReadInt32()
                Dim id As String = reader.ReadString()
                Dim closed As Boolean = reader.ReadBoolean()
                selections.Add(New KeyValuePair(Of String, String)(id, reader.ReadString()))
                If byId.ContainsKey(id) Then byId(id).Closed = closed
            Next
            For Each selection As KeyValuePair(Of String, String) In selections
                If byId.ContainsKey(selection.Key) AndAlso byId.ContainsKey(selection.Value) AndAlso TypeOf byId(selection.Key) Is DockableGroupPane Then
                    CType(byId(selection.Key), DockableGroupPane).SelectedPane = byId(selection.Value)
                End If
            Next
        End Sub

        Public Sub ShowAll()
            For Each pane As DockablePaneBase In AllPanes()
                pane.Closed = False
            Next
        End Sub
    End Class

    ''' <summary>
    ''' These windows are empty panels in this stub, while in the real library they host and lay out
    ''' docked and floating panes.
    ''' </summary>
    Public Class DockableWindow
        Inherits Panel
        Public Property Owner As UltraDockManager
    End Class

    Public Class WindowDockingArea
        Inherits Panel
        Public Property Owner As UltraDockManager
    End Class

    Public Class UnpinnedTabArea
        Inherits Control
        Public Property Owner As UltraDockManager
    End Class

    Public Class AutoHideControl
        Inherits Control
        Public Property Owner As UltraDockManager
    End Class
End Namespace
