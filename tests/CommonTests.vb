Imports VelvaDor.Common

''' <summary>
''' Tests Helper from VelvaDor.Common: it checks that settings written to a file read back, that a
''' missing file reads as Nothing, and that processes are found and ended by name.
''' </summary>
Public Class CommonTests
    <Fact>
    Public Sub SettingsRoundTripAndMissingFile()
        Dim file As String = Path.GetTempFileName()
        Helper.SerializeAppSettings(New MortgageSerializer With {.showsplash = True}, GetType(MortgageSerializer), file)
        Assert.True(CType(Helper.DeSerializeAppSettings(New MortgageSerializer, file), MortgageSerializer).showsplash)
        ' Nothing leaves the file as it was.
        Helper.SerializeAppSettings(Nothing, GetType(MortgageSerializer), file)
        Assert.True(CType(Helper.DeSerializeAppSettings(New MortgageSerializer, file), MortgageSerializer).showsplash)
        IO.File.Delete(file)
        ' Once the file is gone, DeSerializeAppSettings gives Nothing rather than a default
        ' object.
        Assert.Null(Helper.DeSerializeAppSettings(New MortgageSerializer, file))
    End Sub

    <Fact>
    Public Sub ActivatePrevInstanceAndCloseAppInstanceFindAndEndProcessesByName()
        Assert.False(Helper.ActivatePrevInstance("no-such-process-velvador"))
        ' A copy of sleep under a name of the test's own (Linux keeps 15 characters), so only it ends.
        Dim name As String = "vds" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Dim copy As String = Path.Combine(Path.GetTempPath(), name)
        ' The test needs /bin/sleep, so it runs only where that file exists.
        IO.File.Copy("/bin/sleep", copy)
        Dim sleeper As Process = Process.Start(copy, "60")
        Assert.True(Helper.ActivatePrevInstance(name))
        Helper.CloseAppInstance(name)
        ' True only if CloseAppInstance ended the copy within five seconds.
        Assert.True(sleeper.WaitForExit(5000))
        IO.File.Delete(copy)
    End Sub
End Class
