' Finds running processes by name without regard to letter case, either reporting whether one is
' running or killing every match, and saves or loads a settings object as an XML file. A file
' written by the save method reads back when the load method is given an object of the same type,
' since each side builds an XmlSerializer for one type.
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Diagnostics
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization


Public Class Helper

    Public Shared Function ActivatePrevInstance(ByVal argStrAppToFind As String) As Boolean
        Dim objProcess As Process
        Dim objProcesses() As System.Diagnostics.Process = Process.GetProcesses()
        Dim lngWndHandle As Long

        For Each objProcess In objProcesses
            ' UCase on both sides makes "app" match "APP". The name has no ".exe" suffix.
            If UCase(objProcess.ProcessName) = UCase(argStrAppToFind) Then
                lngWndHandle = objProcess.Handle.ToInt32
                objProcess.Close()
                objProcess.Dispose()
                ' The first match ends the search: a process of that name is running.
                Return True
            End If
        Next

        ' With no match, lngWndHandle stays 0, so the function reaches its end and returns False,
        ' the Boolean default.
        If lngWndHandle Then
            Return False
        End If
    End Function

    Public Shared Sub CloseAppInstance(ByVal argStrAppToFind As String)
        Dim objProcess As Process
        Dim objProcesses() As System.Diagnostics.Process = Process.GetProcesses()
        Dim lngWndHandle As Long

        ' Unlike the search above, this loop goes on after a match, so every process with the name
        ' is killed.
        For Each objProcess In objProcesses
            If UCase(objProcess.ProcessName) = UCase(argStrAppToFind) Then
                lngWndHandle = objProcess.Handle.ToInt32
                objProcess.Kill()
                objProcess.Dispose()
            End If
        Next
    End Sub

    Declare Function OpenIcon Lib "user32" (ByVal hwnd As Long) As Long
    Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As Long) As Long

#Region "XML SERIALIZATION"
    Private Shared settingsWriter As StreamWriter

    Public Shared Sub SerializeAppSettings(ByVal obj As Object, ByVal objType As System.Type, ByVal filename As String)
        If Not obj Is Nothing Then
            Dim ser As New XmlSerializer(objType)
            ' A new StreamWriter on the same name replaces any existing file. The writer is kept
            ' in a shared field across calls.
            settingsWriter = New StreamWriter(filename) 'application settings filename
            ser.Serialize(settingsWriter, obj)
            settingsWriter.Close()
        End If
    End Sub

    Public Shared Function DeSerializeAppSettings(ByVal obj As Object, ByVal filename As String) As Object
        Dim fi As New FileInfo(filename)
        If fi.Exists Then
            Dim settings As Object
            ' The runtime type of obj picks the serializer, so obj must not be Nothing. The caller
            ' casts the returned Object back to that type.
            Dim objType As Type = obj.GetType
            Dim ser As New XmlSerializer(objType)
            Dim stream As FileStream = New FileStream(filename, FileMode.Open) 'application settings filename
            Try
                settings = ser.Deserialize(stream)
            Finally
                stream.Close()
            End Try
            Return settings
        End If
        ' A missing file gives Nothing rather than an error.
        Return Nothing
    End Function
#End Region

End Class
