' The rules of the Jet stand-in that the jobs rest on.
Public Class DbStandInTests
    Inherits DbTest

    <Fact>
    Public Sub JetSqlIsTranslated()
        ' Bank rows and the change to them are written through DB_Access. The test's own Scalar
        ' helper reads them back, so both must reach the same tables.
        Dim mdb As New DB_Access
        ' There is no column list here. The six values fill bankinfo's columns in their declared
        ' order.
        mdb.RunInsertOrDelete("insert into bankinfo values('b','a1','n',5,'old','admin')")
        ' The SET clause uses a table-qualified column, bankinfo.memo, which is Jet syntax. The
        ' assert below shows the new memo is applied.
        mdb.RunInsertOrDelete("update bankinfo set charge=7,bankinfo.memo='new' where account='a1'")
        Assert.Equal("new", Scalar("select memo from bankinfo"))
        ' Jet's msysobjects is queried in mixed case. It must list user tables under type 1,
        ' include InOut_Log, and list no name starting with sqlite.
        Dim tables As DataTable = mdb.RunSelect("select MSYSOBJECTS.name from msysobjects where MSysObjects.type=1", "dttmp")
        Assert.Contains(tables.Rows.Cast(Of DataRow), Function(r) r("name") = "InOut_Log")
        Assert.DoesNotContain(tables.Rows.Cast(Of DataRow), Function(r) r("name").ToString.StartsWith("sqlite"))
        ' Jet's "delete *" form, with extra spaces, must still empty the table. The expected count
        ' is 0L so that it matches a 64-bit integer count.
        mdb.RunInsertOrDelete("delete *  from bankinfo")
        Assert.Equal(0L, Scalar("select count(*) from bankinfo"))
    End Sub

    <Fact>
    Public Sub ParametersBindByPositionAndRollbackLeavesNoRow()
        ' The connection and command are made by class name through NewOleDb and driven late-bound
        ' through Object.
        Dim conn As Object = NewOleDb("OleDbConnection", New DB_Access().ConnString)
        conn.Open()
        Dim tran As Object = conn.BeginTransaction()
        ' Parameters bind by position, not by name. @other takes the second parameter added,
        ' @moneys = 12.5. The ? inside the quoted 'a?b' stays literal text, as the memos assert
        ' shows.
        Dim comm As Object = NewOleDb("OleDbCommand", "insert into lend (signname,moneys,memos) values(@signname,@other,'a?b')", conn, tran)
        comm.Parameters.Add("@signname", "借进")
        ' The parameter is added empty and its value is set afterwards by name lookup. So the
        ' value must be read when the command executes, not when the parameter is added.
        comm.Parameters.Add("@moneys", Nothing)
        comm.Parameters("@moneys").Value = 12.5
        comm.ExecuteNonQuery()
        ' After Clear, a bare ? binds to the first parameter, whatever its name. The reused
        ' command keeps its transaction, so both writes commit together.
        comm.CommandText = "update cashcharge set moneys=moneys+?"
        comm.Parameters.Clear()
        comm.Parameters.AddWithValue("@m", 3)
        comm.ExecuteNonQuery()
        tran.Commit()
        Dim row As DataRow = Query("select signname,moneys,memos from lend").Rows(0)
        Assert.Equal({"借进", "12.5", "a?b"}, {row(0), row(1).ToString, row(2)})
        Assert.Equal(3D, Query("select moneys from cashcharge").Rows(0)(0))

        ' The new transaction must be assigned to the reused command before it runs. The rollback
        ' undoes the delete, so the one lend row remains.
        tran = conn.BeginTransaction()
        comm.Transaction = tran
        comm.CommandText = "delete from lend"
        comm.ExecuteNonQuery()
        tran.Rollback()
        conn.Close()
        Assert.Equal(1L, Scalar("select count(*) from lend"))
    End Sub

    <Fact>
    Public Sub BadQueryShowsMessageAndGivesNothing()
        StartPresser()
        ' A failing select gives Nothing and a failing write gives 0 instead of throwing. Each
        ' failure adds one message, two in all, and the first names the missing table.
        Assert.Null(New DB_Access().RunSelect("select * from nosuchtable", "dttmp"))
        Assert.Equal(0, New DB_Access().RunInsertOrDelete("delete from nosuchtable"))
        Assert.Equal(2, Messages.Count)
        Assert.Contains("nosuchtable", Messages(0))
    End Sub
End Class
