' Installer run by the setup host. Commit reads the installed assembly's folder from the
' assemblypath context parameter, precompiles the application's assemblies with ngen, then
' launches the installed executable. PrecompileApp finds the runtime directory through
' GetCORSystemDirectory, removes existing native images with ngen /delete, then generates new
' ones, one hidden ngen process at a time. Failures are only written to Trace.
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.Text
Imports System.Runtime.InteropServices
Imports VelvaDor.Common

<RunInstaller(True)>
Public Class MortgageInstaller
    Inherits System.Configuration.Install.Installer
    ''' <summary>
    ''' Context parameter holding the full path of the assembly being installed.
    ''' </summary>
    Private Const ASSEMBLYPATH_STATENAME As String = "assemblypath"
    ''' <summary>
    ''' Receives the runtime directory; its capacity is the buffer length handed to the native call.
    ''' </summary>
    Private mFramePath As New System.Text.StringBuilder(1024)
    Private mcolFileList As New Collection

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub
    'Installer overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub
    Public Overrides Sub Install(ByVal stateSaver As System.Collections.IDictionary)
        MyBase.Install(stateSaver)
    End Sub
    Public Overrides Sub Commit(ByVal savedState As System.Collections.IDictionary)
        Dim strAssemblyPath As String

        ' GetDirectoryName drops the file name, leaving the install folder.
        strAssemblyPath = IO.Path.GetDirectoryName(Me.Context.Parameters(ASSEMBLYPATH_STATENAME))

        ' The base commit finishes before precompiling and launching.
        MyBase.Commit(savedState)
        PrecompileApp()
        ' Shell starts the installed program without waiting for it.
        Shell(strAssemblyPath & "\MortgageCalculator.exe")
    End Sub
    Private Sub PrecompileApp()
        Try
            Dim ngenfilesize As Integer
            GetCORSystemDirectory(mFramePath, mFramePath.Capacity, ngenfilesize)
            ' The installed files are beside the assembly being installed, not the setup host.
            Dim strAppPath As String = IO.Path.GetDirectoryName(Me.Context.Parameters(ASSEMBLYPATH_STATENAME)) & "\"

            mcolFileList.Add(strAppPath & "EvbeVex.dll")
            mcolFileList.Add(strAppPath & "VelvaDor.Common.dll")
            mcolFileList.Add(strAppPath & "VelvaDor.UIComponents.dll")
            mcolFileList.Add(strAppPath & "ExcelReportFromHTML.dll")
            mcolFileList.Add(strAppPath & "AppUpdate.dll")
            mcolFileList.Add(strAppPath & "MortgageCalculator.exe")

            Dim strFile As String
            ' Every old native image is removed before any new one is generated.
            For Each strFile In mcolFileList
                precompile(strFile, "/delete ")
            Next strFile

            For Each strFile In mcolFileList
                precompile(strFile)
            Next strFile
        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
        End Try
    End Sub
    Private Sub precompile(ByVal strFile As String, Optional ByVal strSwitch As String = "")
        Try
            Dim ngenexe As String = mFramePath.ToString & "ngen.exe "
            ' Chr(34) wraps the path in quotes so a folder with spaces stays one argument.
            Dim ngenstartinfo As ProcessStartInfo = New ProcessStartInfo(ngenexe, strSwitch & " " & Chr(34) & strFile & Chr(34))
            ngenstartinfo.WindowStyle = ProcessWindowStyle.Hidden
            Dim proc As Process = Process.Start(ngenstartinfo)
            ' Waiting keeps ngen runs sequential.
            proc.WaitForExit()
            proc.Dispose()
        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
        End Try
    End Sub
    Protected Overrides Sub OnAfterInstall(ByVal savedState As System.Collections.IDictionary)
        MyBase.OnAfterInstall(savedState)
    End Sub

    Private Declare Function GetCORSystemDirectory Lib "mscoree.dll" (<MarshalAs(UnmanagedType.LPWStr)> ByVal Buffer As StringBuilder, _
       ByVal BufferLength As Integer, ByRef Length As Integer) As Integer
End Class
