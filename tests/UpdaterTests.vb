Imports VelvaDor.AppUpdate

Public Class UpdaterTests
    <Fact>
    Public Sub UpdateVersionIsGreaterComparesVersions()
        Assert.True(Updater.UpdateVersionIsGreater("1.1.0", "1.0.0"))
        Assert.False(Updater.UpdateVersionIsGreater("1.0.0", "1.0.0"))
        Assert.False(Updater.UpdateVersionIsGreater("0.9.0", "1.0.0"))
    End Sub

    <Fact>
    Public Sub CheckUpdatesOnAListThatIsNotNewer()
        ' The test configuration points UpdateFileLoc at a list naming the same version as AppVersion.
        Assert.False(Updater.CheckUpdates(""))
    End Sub
End Class
