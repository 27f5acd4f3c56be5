''' <summary>
''' Checks that a DBConnection connects with its own HostName, DataBase, Login and Senha rather than
''' with My.Settings, and that it opens a new connection after CloseConnection, so a changed
''' password counts only from then on.
''' </summary>
Public Class DBConnectionTests

    <Fact>
    Public Sub ConnectsWithItsOwnPropertiesAndOpensANewConnectionAfterClose()
        UseTestServer()
        Dim settings = mySQL_NET.My.MySettings.Default
        ' A host under .invalid can never resolve, so getting rows proves the settings were not
        ' used.
        settings.host = "nohost.invalid"
        settings.database = "Nenhum"
        settings.login = "ninguem"
        settings.pwd = "errada"
        Dim db As New mySQL_NET.DBConnection()
        db.HostName = "localhost"
        db.DataBase = "Cadastro"
        db.Login = Login
        db.Senha = Senha
        Dim count = Function() db.ExecuteDS(Sql).Tables(0).Rows.Count

        Assert.Equal(0, MessageBoxesShownBy(Sub() Assert.Equal(2, count())))

        ' The open connection is kept, so a new password takes effect only after CloseConnection.
        db.Senha = "errada"
        Assert.Equal(0, MessageBoxesShownBy(Sub() Assert.Equal(2, count())))
        db.CloseConnection()
        ' With the connection closed, the wrong password now fails and shows exactly one message
        ' box.
        Assert.Equal(1, MessageBoxesShownBy(Sub() db.ExecuteDS(Sql)))

        db.Senha = Senha
        Assert.Equal(0, MessageBoxesShownBy(Sub() Assert.Equal(2, count())))
    End Sub

End Class
