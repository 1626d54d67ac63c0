Imports Mono.Data.Sqlite

' System log, reminders, data migration, backup and restore, notebook.
Public Class SystemTests
    Inherits DbTest

    <Fact>
    Public Sub SysLogShowsTodayByDateAndUser()
        ' The helper turns a day offset into the yyyy-MM-dd text the log rows are stored with; for
        ' example, -1 gives yesterday.
        Dim day As Func(Of Integer, String) = Function(n) Format(Today.AddDays(n), "yyyy-MM-dd")
        Exec("insert into users values('bob','b',0)")
        ' Two rows are from today, one is bob's from yesterday, and one is 40 days old.
        Exec("insert into syslog values(?,'08:00:00','admin','a today'),(?,'09:00:00','bob','b today'),(?,'10:00:00','bob','b yesterday'),(?,'11:00:00','admin','too old')", day(0), day(0), day(-1), day(-40))
        Using frm = Open(New FrmSyslog)
            ' The third sub-item of each list row holds the log text.
            Dim texts As Func(Of String()) = Function() frm.lvw1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray
            ' With no filter chosen, the list shows today's rows for every user.
            Assert.Equal({"a today", "b today"}, texts())
            frm.cmbuser.SelectedItem = "bob"
            Assert.Equal({"b today"}, texts())
            frm.dtdate.Value = day(-1)
            Assert.Equal({"b yesterday"}, texts())
            ' Once the form has been opened, the 40-day-old row is gone from the table itself.
            Assert.Equal(0L, Scalar("select count(*) from syslog where texts='too old'"))
        End Using
    End Sub

    <Fact>
    Public Sub RemindersAreAddedDoneAndDeleted()
        Exec("insert into prompt (date1,contents,yorn) values('2030-01-02','later',0)")
        Using frm = Open(New Frm_Prompt)
            ' The action is registered before the add menu is clicked, because the add dialog is
            ' shown modally and the click does not return until it closes.
            OnDialog(Of Frm_Prompt_add)(
                Sub(dlg)
                    ' With no content entered, OK must leave the dialog open.
                    dlg.cmdok.PerformClick()
                    Assert.True(dlg.Visible)
                    dlg.dt1.Value = "2030-01-01"
                    dlg.txtcontent.Text = "交房租"
                    dlg.cmdok.PerformClick()
                End Sub)
            frm.madd.PerformClick()
            ' Rows come out in date order, so the new reminder on the 1st comes before the
            ' existing one on the 2nd.
            Assert.Equal({"2030-01-01", "2030-01-02"}, frm.lvw1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.Equal(1L, Scalar("select count(*) from prompt where contents='交房租' and yorn=0"))

            frm.lvw1.Items(0).Selected = True
            ' Finishing the reminder moves it out of the default view, which leaves only the
            ' unfinished "later" row. The r2 option then shows the finished one.
            frm.mfinish.PerformClick()
            Assert.Equal("later", frm.lvw1.Items.Cast(Of ListViewItem).Single.SubItems(1).Text)
            frm.r2.Checked = True
            Assert.Equal("交房租", frm.lvw1.Items.Cast(Of ListViewItem).Single.SubItems(1).Text)
            frm.lvw1.Items(0).Selected = True
            frm.mdelete.PerformClick()
            Assert.Equal(0, frm.lvw1.Items.Count)
            ' Only the finished reminder was deleted, so the unfinished one is still in the table.
            Assert.Equal(1L, Scalar("select count(*) from prompt"))
        End Using
    End Sub

    <Fact>
    Public Sub BackupIsListedAndRestored()
        ' The backup folder is removed first so the listed backups come only from this run.
        Dim bakdir As String = IO.Path.Combine(Application.StartupPath, "Backup")
        If IO.Directory.Exists(bakdir) Then IO.Directory.Delete(bakdir, True)
        Try
            Dim frm As New FrmRe_Backup()
            OnDialog(Of FrmRe_Backup)(
                Sub(dlg)
                    ' The answers go in turn to: confirm backup, backup done, the one-minute
                    ' interval warning, and confirm restore. The fifth box, restore success, gets
                    ' the default OK.
                    Answer(DialogResult.Yes, DialogResult.OK, DialogResult.OK, DialogResult.Yes)
                    dlg.cmdbackup.PerformClick()
                    ' A second backup within a minute is refused with the interval warning.
                    dlg.cmdbackup.PerformClick()
                    ' This user is written after the backup, so the restore must remove it; that
                    ' is checked after the dialog closes.
                    Exec("insert into users values('later','x',0)")
                    ' The second tab lists the backups, and the first one is selected for restore.
                    dlg.TC1.SelectedIndex = 1
                    dlg.lvw1.Items(0).Selected = True
                    dlg.MenuRestore.PerformClick()
                End Sub)
            frm.ShowDialog()
            frm.Dispose()
            Assert.Equal({"您确定要备份吗？", "备份完成！", "备份最低间隔时间为一分钟，请稍后再试！", "您真的要将数据文件还原到当前选择的状态吗？", "还原成功！"}, Messages)
            Assert.Equal(0L, Scalar("select count(*) from users where username='later'"))
        Finally
            IO.Directory.Delete(bakdir, True)
        End Try
    End Sub

    <Fact>
    Public Sub NoteBookIsKeptBetweenRuns()
        Dim file As String = IO.Path.Combine(Application.StartupPath, "Text.xy")
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Try
            Using frm = Open(New Frm_NoteBook)
                ' The trailing space shows that the saved text comes back trimmed.
                frm.txt.Text = "买牛奶 "
                frm.Close()
            End Using
            Using frm = Open(New Frm_NoteBook)
                Assert.Equal("买牛奶", frm.txt.Text)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' These are the tables that MakeOldDb fills with one row each and that the copy test compares
    ''' one by one.
    ''' </summary>
    Private Shared ReadOnly Known As String() = {"users", "InOut_Item", "InOut_Log", "Syslog", "BankInfo", "PlanMain", "PlanDetails", "InOutCharge", "Lend", "CashCharge", "Bankinout_log", "FundInfo", "FundLog", "Plan_Month", "BankChange"}

    ' An older database file: today's tables, but Lend with inman/outman and InOut_Log with "memo",
    ' and one more row in every table: text "column's", amounts by column position, flags 1; then
    ' the given SQL.
    Private Shared Function MakeOldDb(Optional ByVal more As String = "") As String
        ' The temporary file becomes an SQLite database once the connection opens it.
        Dim path As String = IO.Path.GetTempFileName()
        Using conn As New SqliteConnection("Data Source=" & path)
            conn.Open()
            Dim run = Function(sql As String) New SqliteCommand(sql, conn).ExecuteNonQuery()
            ' The schema is built from account.sql, then Lend and InOut_Log are rebuilt in their
            ' old shapes, and finally the caller's extra SQL runs.
            run(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "account.sql")) &
                "DROP TABLE Lend; CREATE TABLE Lend(autoid INTEGER PRIMARY KEY AUTOINCREMENT, dates TEXT, operator TEXT, inman TEXT, outman TEXT, moneys CURRENCY, paydate TEXT, status INTEGER, memos TEXT);" &
                "DROP TABLE InOut_Log; CREATE TABLE InOut_Log(autoid INTEGER PRIMARY KEY AUTOINCREMENT, dates TEXT, operator TEXT, itemname TEXT, moneys CURRENCY, paytype TEXT, logtype TEXT, memo TEXT);" & more)
            For Each t As String In Known
                Dim cols = OldRows(conn, "pragma table_info(" & t & ")").Where(Function(c) c("name") <> "autoid").ToList
                ' TEXT columns get their own name plus 's (for example, username gets username's).
                ' CURRENCY columns get their position plus .5 (for example, cid 4 gets 4.5). All
                ' other columns get 1.
                run("insert into " & t & "(" & String.Join(",", cols.Select(Function(c) c("name"))) & ") values(" & String.Join(",", cols.Select(
                    Function(c) If(c("type") = "TEXT", "'" & c("name") & "''s'", If(c("type") = "CURRENCY", c("cid") & ".5", "1")))) & ")")
            Next
        End Using
        Return path
    End Function

    Private Shared Function OldRows(ByVal conn As SqliteConnection, ByVal sql As String) As List(Of DataRow)
        Dim dt As New DataTable
        dt.Load(New SqliteCommand(sql, conn).ExecuteReader())
        Return dt.Rows.Cast(Of DataRow).ToList
    End Function

    <Fact>
    Public Sub MigrationAsksThenReplacesData()
        ' The extra InOut_Log row has a null amount, to check how migration handles it.
        Dim old As String = MakeOldDb("insert into InOut_Log (dates,moneys) values('empty',null);")
        Using frm = Open(New FrmDBMove)
            ' A path that does not exist gives the path error and no confirmation.
            frm.txtpath.Text = old & "x"
            frm.cmdstart.PerformClick()
            frm.txtpath.Text = old
            ' After answering No, the current users table is left as it was, with one row.
            Answer(DialogResult.No)
            frm.cmdstart.PerformClick()
            Assert.Equal({"旧数据库文件路径不正确，请重新输入！", "迁移操作无法回退，您确定要开始迁移吗？"}, Messages)
            Assert.Equal(1L, Scalar("select count(*) from users"))

            Answer(DialogResult.Yes)
            frm.cmdstart.PerformClick()
            ' The Yes run adds exactly one more message box.
            Assert.Equal(3, Messages.Count)
            Assert.Equal("旧数据库分析成功，开始迁移数据...", frm.lst1.Items(1))
            ' The progress list ends up with its last line selected.
            Assert.Equal(frm.lst1.Items.Count - 1, frm.lst1.SelectedIndex)
            ' The admin row is replaced by the migrated user, whose rights flag is 1 and whose
            ' password is "password's".
            Assert.Equal("username's", Scalar("select username from users where rights=1 and password='password''s'"))
            ' The null amount arrives as 0.
            Assert.Equal(0D, CDec(Scalar("select moneys from inout_log where dates='empty'")))
            ' The flag is reset to False before every test, so True here comes from this
            ' migration.
            Assert.True(MainForm.ISchange)
        End Using
        IO.File.Delete(old)
    End Sub

    <Fact>
    Public Sub MigrationCopiesEveryKnownTable()
        Dim old As String = MakeOldDb()
        ' Prompt is not among the migrated tables, so its row must survive the migration.
        Exec("insert into prompt (contents) values('kept')")
        Using frm = Open(New FrmDBMove)
            frm.txtpath.Text = old
            Answer(DialogResult.Yes)
            frm.cmdstart.PerformClick()
        End Using
        Using conn As New SqliteConnection("Data Source=" & old)
            conn.Open()
            For Each t As String In Known
                Dim was = OldRows(conn, "select * from " & t)
                Dim now = Query("select * from " & t).Rows.Cast(Of DataRow).ToList
                ' Rows are compared by position, so each table must keep both its row count and
                ' its row order.
                Assert.Equal(was.Count, now.Count)
                For i As Integer = 0 To was.Count - 1
                    For Each c As DataColumn In was(i).Table.Columns
                        ' Autoid is skipped. The old memo column of InOut_Log is compared with
                        ' memos. The table and column names are added to each value so that a
                        ' failure names the field.
                        If c.ColumnName <> "autoid" Then Assert.Equal(t & "." & c.ColumnName & "=" & was(i)(c).ToString, t & "." & c.ColumnName & "=" & now(i)(If(c.ColumnName = "memo" AndAlso t = "InOut_Log", "memos", c.ColumnName)).ToString)
                    Next
                Next
            Next
        End Using
        Assert.Equal("kept", Scalar("select contents from prompt"))
        IO.File.Delete(old)
    End Sub
End Class
