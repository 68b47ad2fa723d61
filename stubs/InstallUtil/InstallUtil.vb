' Stand-in for the .NET Framework's installutil, the host that runs an assembly's installers (the
' Installer classes marked RunInstaller(True)). Mono's installutil hands them no install context,
' so the assembly path that an installer reads in Commit is missing: this host gives each one a
' context holding the assembly path as it is (Mono's InstallContext would lower its case), then
' installs and commits.
Imports System.Collections
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.Reflection

Module InstallUtil
    Sub Main(ByVal args() As String)
        Dim assemblyPath As String = IO.Path.GetFullPath(args(0))
        For Each type As Type In Assembly.LoadFrom(assemblyPath).GetTypes()
            Dim marks() As Object = type.GetCustomAttributes(GetType(RunInstallerAttribute), False)
            If Not type.IsSubclassOf(GetType(Installer)) OrElse marks.Length = 0 OrElse Not CType(marks(0), RunInstallerAttribute).RunInstaller Then Continue For
            Dim installer As Installer = CType(Activator.CreateInstance(type), Installer)
            installer.Context = New InstallContext()
            installer.Context.Parameters("assemblypath") = assemblyPath
            Dim state As New Hashtable
            installer.Install(state)
            installer.Commit(state)
            Console.WriteLine("Installed and committed " & type.FullName)
        Next
    End Sub
End Module
