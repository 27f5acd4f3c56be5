<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FormTests

    ''' <summary>
    ''' Subclassing MyApplication gives access to the protected OnCreateMainForm, which builds the
    ''' start-up form without running the application.
    ''' </summary>
    Private Class App
        Inherits mySQL_NET.My.MyApplication

        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub StartOpensFrmMySQL()
        ' The entry point lives in MyApplication, so the program starts through the application
        ' framework and opens its main form.
        Assert.Equal(GetType(mySQL_NET.My.MyApplication), GetType(mySQL_NET.frmMySQL).Assembly.EntryPoint.DeclaringType)
        Dim form As mySQL_NET.frmMySQL = New App().CreateMainForm()

        Assert.Equal("Acessando MySQL", form.Text)
        Assert.Equal("MySQL DataSet", form.btnDS.Text)
        Assert.Equal("MySQL DataReader", form.btnDR.Text)
        Assert.Same(form.SplitContainer1.Panel1, form.DataGridView1.Parent)
        Assert.Same(form.SplitContainer1.Panel2, form.ListBox1.Parent)
    End Sub

    <Fact>
    Public Sub DataSetButtonFillsTheGrid()
        UseTestServer()
        Using form As New mySQL_NET.frmMySQL()
            form.Show()

            ' PerformClick runs the handler at once, so no message box means the query raised no
            ' error.
            Assert.Equal(0, MessageBoxesShownBy(AddressOf form.btnDS.PerformClick))

            ' The placeholder row for new entries is skipped, which leaves only the data rows.
            Dim rows = form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(row) Not row.IsNewRow)
            Assert.Equal({"1 Ana ana@exemplo.com", "2 Bruno bruno@exemplo.com"}, rows.Select(Function(row) String.Join(" ", row.Cells.Cast(Of DataGridViewCell)().Select(Function(cell) cell.Value))))
        End Using
    End Sub

    <Fact>
    Public Sub DataReaderButtonAppendsALinePerRowAtEachClick()
        UseTestServer()
        Using form As New mySQL_NET.frmMySQL()
            form.Show()

            Assert.Equal(0, MessageBoxesShownBy(Sub()
                                                    form.btnDR.PerformClick()
                                                    form.btnDR.PerformClick()
                                                End Sub))

            ' Each click appends one tab-separated line per row, so two clicks give these two
            ' lines twice, in order.
            Dim lines = {"1" & vbTab & "Ana" & vbTab & "ana@exemplo.com", "2" & vbTab & "Bruno" & vbTab & "bruno@exemplo.com"}
            Assert.Equal(lines.Concat(lines), form.ListBox1.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub AWrongPasswordShowsTheErrorAndLeavesGridAndList()
        UseTestServer()
        Using form As New mySQL_NET.frmMySQL()
            form.Show()
            form.btnDS.PerformClick()
            form.btnDR.PerformClick()
            ' The grid's data source is kept so that it can be compared by reference after the
            ' failing click.
            Dim grid = form.DataGridView1.DataSource
            mySQL_NET.My.MySettings.Default.pwd = "errada"

            Assert.Equal(1, MessageBoxesShownBy(AddressOf form.btnDS.PerformClick))
            ' The reader path is only required to show at least one message box.
            Assert.NotEqual(0, MessageBoxesShownBy(AddressOf form.btnDR.PerformClick))

            Assert.Same(grid, form.DataGridView1.DataSource)
            ' The list still holds just the two lines from the earlier successful click.
            Assert.Equal(2, form.ListBox1.Items.Count)
        End Using

        ' A new DBConnection reads the wrong password from My.Settings, and each call shows one
        ' box.
        Dim db As New mySQL_NET.DBConnection()
        Dim ds As DataSet = Nothing
        Dim dr As Object = Nothing
        Assert.Equal(2, MessageBoxesShownBy(Sub()
                                                ds = db.ExecuteDS(Sql)
                                                dr = db.ExecuteDR(Sql)
                                            End Sub))
        ' After the error, ExecuteDS returns a DataSet with no tables and ExecuteDR returns
        ' Nothing, rather than throwing.
        Assert.Empty(ds.Tables)
        Assert.Null(dr)
    End Sub

End Class
