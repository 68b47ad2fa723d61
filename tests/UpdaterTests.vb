Imports VelvaDor.AppUpdate

Public Class UpdaterTests
    <Fact>
    Public Sub UpdateVersionIsGreaterComparesVersions()
        Assert.True(Updater.UpdateVersionIsGreater("1.1.0", "1.0.0"))
        Assert.False(Updater.UpdateVersionIsGreater("1.0.0", "1.0.0"))
        Assert.False(Updater.UpdateVersionIsGreater("0.9.0", "1.0.0"))
        ' Each part counts as a number, whatever the number of digits.
        Assert.True(Updater.UpdateVersionIsGreater("2.0", "1.9.9"))
        Assert.False(Updater.UpdateVersionIsGreater("1.9.9", "2.0"))
    End Sub

    <Fact>
    Public Sub CheckUpdatesOnAListThatIsNotNewer()
        ' The test configuration points UpdateFileLoc at a list naming the same version as AppVersion.
        Assert.False(Updater.CheckUpdates(""))
    End Sub
End Class
