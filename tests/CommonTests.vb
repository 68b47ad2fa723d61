Imports VelvaDor.Common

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
        Assert.Null(Helper.DeSerializeAppSettings(New MortgageSerializer, file))
    End Sub

    <Fact>
    Public Sub ActivatePrevInstanceAndCloseAppInstanceFindAndEndProcessesByName()
        Assert.False(Helper.ActivatePrevInstance("no-such-process-velvador"))
        Dim sleeper As Process = Process.Start("sleep", "60")
        Assert.True(Helper.ActivatePrevInstance("sleep"))
        Helper.CloseAppInstance("sleep")
        Assert.True(sleeper.WaitForExit(5000))
    End Sub
End Class
