Imports System.IO
Imports Infragistics.Win.UltraWinDock

''' <summary>
''' Saves a dock manager's layout to a file and loads it back, or resets it from a layout held in
''' memory.
''' </summary>
Public Class DockLayoutManager

    Public Shared Sub SaveLayout(ByVal fileName As String, ByVal dockManager As UltraDockManager)
        Using stream As New FileStream(fileName, FileMode.Create)
            dockManager.SaveAsBinary(stream)
        End Using
    End Sub

    ''' <summary>
    ''' A file that isn't there leaves the layout as it is.
    ''' </summary>
    Public Shared Sub LoadLayout(ByVal fileName As String, ByVal dockManager As UltraDockManager)
        If Not File.Exists(fileName) Then Return
        Using stream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
            dockManager.LoadFromBinary(stream)
        End Using
    End Sub

    Public Shared Sub ResetLayout(ByVal stream As MemoryStream, ByVal dockManager As UltraDockManager)
        stream.Position = 0
        dockManager.LoadFromBinary(stream)
    End Sub

End Class
