' The test account that .ci/run creates (see the README): the tests point My.Settings at it in memory.
Friend Module TestServer

    Friend Const Login As String = "teste"
    Friend Const Senha As String = "teste"
    Friend Const Sql As String = "Select * from Clientes"

    ''' <summary>
    ''' Points My.Settings at the test account and leaves two rows, and only those, in Clientes.
    ''' </summary>
    Friend Sub UseTestServer()
        Dim settings = mySQL_NET.My.MySettings.Default
        settings.host = "localhost"
        settings.database = "Cadastro"
        settings.login = Login
        settings.pwd = Senha

        Using conexao As New MySql.Data.MySqlClient.MySqlConnection("Data Source=localhost;user id=" & Login & ";password=" & Senha & ";database=Cadastro")
            conexao.Open()
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("DELETE FROM Clientes; INSERT INTO Clientes (Codigo, Nome, Email) VALUES (1, @nome1, @email1), (2, @nome2, @email2)", conexao)
            cmd.Parameters.AddWithValue("@nome1", "Ana")
            cmd.Parameters.AddWithValue("@email1", "ana@exemplo.com")
            cmd.Parameters.AddWithValue("@nome2", "Bruno")
            cmd.Parameters.AddWithValue("@email2", "bruno@exemplo.com")
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Runs the action, closing each message box that it opens, and returns how many there were.
    ''' </summary>
    Friend Function MessageBoxesShownBy(ByVal action As Action) As Integer
        Dim shown = 0
        Using timer As New Timer() With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) Not TypeOf f Is mySQL_NET.frmMySQL).ToList()
                                           box.Close()
                                           shown += 1
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return shown
    End Function

End Module
