''' <summary>
''' Runs text SQL against one MySQL connection whose host, database, user and password are read from
''' application settings when the object is constructed. ExecuteDS and ExecuteDR both call
''' OpenConnection first, then point the one shared command object at that connection and run the
''' query. Exceptions in either method are shown in a message box instead of being thrown, so
''' callers get back an empty DataSet or Nothing. CloseConnection disposes the connection and clears
''' the field.
''' </summary>
Public Class DBConnection

    Private mSqlTransacao As MySql.Data.MySqlClient.MySqlTransaction
    Private mSqlConexao As MySql.Data.MySqlClient.MySqlConnection
    Private mSqlServerHost As String = String.Empty

    ''' <summary>
    ''' Shared by ExecuteDS and ExecuteDR; each call overwrites its text, type and connection before
    ''' using it.
    ''' </summary>
    Private cmd As New MySql.Data.MySqlClient.MySqlCommand()


    Private mSqlDataBase As String = ""
    Private mSqlLogin As String = ""
    Private mSqlSenha As String = ""

    Public Property Login() As String
        Get
            Return mSqlLogin
        End Get
        Set(ByVal value As String)
            mSqlLogin = value
        End Set
    End Property

    Public Property Senha() As String
        Get
            Return mSqlSenha
        End Get
        Set(ByVal value As String)
            mSqlSenha = value
        End Set
    End Property

    Public Property DataBase() As String
        Get
            Return mSqlDataBase
        End Get
        Set(ByVal value As String)
            mSqlDataBase = value
        End Set
    End Property

    Public Property HostName() As String

        Get
            Return mSqlServerHost
        End Get

        Set(ByVal Value As String)
            mSqlServerHost = Value
        End Set

    End Property


    Public Sub New()

        mSqlConexao = New MySql.Data.MySqlClient.MySqlConnection()

        Me.HostName = My.Settings.host
        Me.DataBase = My.Settings.database
        Me.Login = My.Settings.login
        Me.Senha = My.Settings.pwd

    End Sub


    Public Sub OpenConnection()

        Dim OConnString As String
        ' Built from the current property values on every call, but it is only applied when a new
        ' connection is created below.
        OConnString = "Data Source=" + Me.HostName + ";" + _
                            "user id=" + Me.Login + ";" + _
                            "password=" + Me.Senha + "; " + _
                            "database=" + Me.DataBase

        ' An open connection is reused as is, so property changes made after it was opened take
        ' effect only once it is closed or broken.
        If (mSqlConexao Is Nothing) OrElse _
            mSqlConexao.State = ConnectionState.Broken OrElse _
            mSqlConexao.State = ConnectionState.Closed Then
            mSqlConexao = New MySql.Data.MySqlClient.MySqlConnection()
            mSqlConexao.ConnectionString = OConnString
            mSqlConexao.Open()
        End If

    End Sub

    Public Sub CloseConnection()
        ' Does nothing unless the connection is open; clearing the field makes the next
        ' OpenConnection create a fresh object.
        If mSqlConexao IsNot Nothing AndAlso mSqlConexao.State = ConnectionState.Open Then
            mSqlConexao.Close()

            mSqlConexao.Dispose()
            mSqlConexao = Nothing

        End If

    End Sub

    Public Function ExecuteDS(ByVal sql As String) As System.Data.DataSet

        Dim dataset As New System.Data.DataSet()
        Dim adp As New MySql.Data.MySqlClient.MySqlDataAdapter()

        Try
            Call OpenConnection()

            cmd.CommandType = CommandType.Text
            cmd.CommandText = sql
            cmd.Connection = mSqlConexao

            adp.SelectCommand = Me.cmd

            adp.Fill(dataset)
            adp.Dispose()

            Return dataset
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Reached only after an exception, returning whatever the fill left in the dataset.
        Return dataset


    End Function

    Public Function ExecuteDR(ByVal sql As String) As MySql.Data.MySqlClient.MySqlDataReader
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader = Nothing
        Try

            Call OpenConnection()

            cmd.CommandType = CommandType.Text
            cmd.CommandText = sql
            cmd.Connection = mSqlConexao

            ' The reader is returned while the connection stays open, so the caller has to read it
            ' and then close it.
            dr = cmd.ExecuteReader()
            cmd.Dispose()

            Return dr
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

        ' Still Nothing if opening the connection or executing the command failed.
        Return dr

    End Function


End Class
