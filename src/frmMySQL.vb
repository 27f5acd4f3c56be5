' Each of two buttons creates a new DBConnection and selects every row of Clientes. One shows the
' first table of the returned DataSet in the grid. The other reads the rows one by one into the
' list box.
Imports System.Data.Common


Public Class frmMySQL

    Private Sub btnDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDS.Click
        Dim db As New DBConnection()
        Dim ds As DataSet = Nothing

        Dim sql As String = "Select * from Clientes"

        ds = db.ExecuteDS(sql)

        ' A failed query returns an empty DataSet with no tables, which leaves the grid unchanged.
        If ds.Tables.Count > 0 Then
            Me.DataGridView1.DataSource = ds.Tables(0).DefaultView
        End If

    End Sub

    Private Sub btnDR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDR.Click
        Dim db As New DBConnection()
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader = Nothing

        Dim sql As String = "Select * from Clientes"

        dr = db.ExecuteDR(sql)

        Try
            While dr.Read
                ' Joins the first three columns with tabs, so a result with fewer columns raises
                ' an exception that is handled below.
                Me.ListBox1.Items.Add(dr(0).ToString + ControlChars.Tab + dr(1).ToString + ControlChars.Tab + dr(2).ToString)
            End While
            dr.Close()
        Catch ex As Exception
            If dr IsNot Nothing Then dr.Close()
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
