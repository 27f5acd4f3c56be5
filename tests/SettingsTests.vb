Public Class SettingsTests

    <Fact>
    Public Sub SettingsAtTheirDefaultsAreSavedAndReadBack()
        ' The test host's own user.config goes first, so that every value starts at its default.
        Dim localData = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        For Each company In System.IO.Directory.CreateDirectory(localData).GetDirectories()
            For Each folder In company.GetDirectories("mySQLNET.Tests_*")
                folder.Delete(True)
            Next
        Next
        Dim settings = mySQL_NET.My.MySettings.Default
        settings.Reload()
        ' The program reads the settings, as each DBConnection does, before it saves them.
        Dim db As New mySQL_NET.DBConnection()

        settings.Save()
        settings.Reload()

        Assert.Equal({"localhost", "Cadastro", "root", "YOUR_PASSWORD"}, {settings.host, settings.database, settings.login, settings.pwd})
    End Sub

End Class
