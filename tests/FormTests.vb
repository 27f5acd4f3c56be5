<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FormTests

    Private Class App
        Inherits mySQL_NET.My.MyApplication

        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub StartOpensFrmMySQL()
        Assert.Equal(GetType(mySQL_NET.My.MyApplication), GetType(mySQL_NET.frmMySQL).Assembly.EntryPoint.DeclaringType)
        Dim form As mySQL_NET.frmMySQL = New App().CreateMainForm()

        Assert.Equal("Acessando MySQL", form.Text)
        Assert.Equal("MySQL DataSet", form.btnDS.Text)
        Assert.Equal("MySQL DataReader", form.btnDR.Text)
        Assert.Same(form.SplitContainer1.Panel1, form.DataGridView1.Parent)
        Assert.Same(form.SplitContainer1.Panel2, form.ListBox1.Parent)
    End Sub

End Class
