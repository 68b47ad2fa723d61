Imports VelvaDor.Common

Public Class CommonTests
    Public Class Settings
        Public showsplash As Boolean
    End Class

    <Fact>
    Public Sub SettingsRoundTripAndMissingFile()
        Dim file As String = Path.GetTempFileName()
        Helper.SerializeAppSettings(New Settings With {.showsplash = True}, GetType(Settings), file)
        Assert.True(CType(Helper.DeSerializeAppSettings(New Settings, file), Settings).showsplash)
        ' Nothing leaves the file as it was.
        Helper.SerializeAppSettings(Nothing, GetType(Settings), file)
        Assert.True(CType(Helper.DeSerializeAppSettings(New Settings, file), Settings).showsplash)
        IO.File.Delete(file)
        Assert.Null(Helper.DeSerializeAppSettings(New Settings, file))
    End Sub
End Class
