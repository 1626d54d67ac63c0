' What the main window does itself, through its menus and figures.
Public Class MainFormTests
    Inherits DbTest

    ''' <summary>
    ''' This is the machine-wide Run key and value name under which the auto-start menu stores the
    ''' program path.
    ''' </summary>
    Private Const RunPath As String = "software\microsoft\windows\currentversion\run"
    Private Const RunName As String = "家庭财务小管家"

    Private Shared Function OpenMain() As MainForm
        ' The window is opened through the shared Instanse property instead of New.
        Return Open(CType(MainForm.Instanse, MainForm))
    End Function

    <Fact>
    Public Sub CashIsEditedOnTheMainWindow()
        Dim frm As MainForm = OpenMain()
        ' Raise calls the protected OnDoubleClick of the cash label, which shows the edit box
        ' holding the current cash, 0.
        Raise(frm.cash, "OnDoubleClick", EventArgs.Empty)
        Assert.True(frm.txtcash.Visible)
        Assert.Equal("0", frm.txtcash.Text)
        frm.txtcash.Text = "99"
        ' Escape hides the box without saving, so cashcharge stays 0 though the box held 99.
        Raise(frm.txtcash, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.False(frm.txtcash.Visible)
        Assert.Equal(0D, Scalar("select moneys from cashcharge"))

        Raise(frm.cash, "OnDoubleClick", EventArgs.Empty)
        frm.txtcash.Text = "250.5"
        ' Enter saves the typed value to cashcharge and shows it on the label as entered, 250.5.
        Raise(frm.txtcash, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.False(frm.txtcash.Visible)
        Assert.Equal(250.5D, Scalar("select moneys from cashcharge"))
        Assert.Equal("250.5", frm.cash.Text)
    End Sub

    <Fact>
    Public Sub AutoStartIsKeptForTheNextStart()
        Dim reg As New Registry_Operator
        Try
            Dim frm As MainForm = OpenMain()
            Assert.False(frm.MenuAutoStart.Checked)
            ' Checking the menu stores the running executable's path as the Run value.
            frm.MenuAutoStart.PerformClick()
            Assert.Equal(Application.ExecutablePath, reg.Read(Registry_Operator.KeyType.LocalMachine, RunPath, RunName))
            ' The form is disposed and opened again. Its check state must then come from the
            ' registry, since the new form starts checked.
            frm.Dispose()
            frm = OpenMain()
            Assert.True(frm.MenuAutoStart.Checked)
            frm.MenuAutoStart.PerformClick()
            ' After unchecking, Read gives an empty string. Finally deletes the value whether or
            ' not the asserts pass.
            Assert.Equal("", reg.Read(Registry_Operator.KeyType.LocalMachine, RunPath, RunName))
        Finally
            reg.DeleteValue(Registry_Operator.KeyType.LocalMachine, RunPath, RunName)
        End Try
    End Sub

    <Fact>
    Public Sub ResetKeepsOnlyUsersAndCategories()
        Exec("insert into inout_item (bh,names,belongtype) values('0101','工资','收入'),('0201','餐饮','支出')")
        Exec("insert into planmain (bh,plantype,defaultplan) values('P1','in',1),('P2','out',1)")
        Exec("insert into plandetails (bh,itembh,planmoney) values('P1','0101',5000),('P2','0201',800)")
        ' A default plan of each type and this month's totals give the window one income line and
        ' one expense line: 5000 planned against 4800, and 800 against 650.
        Exec("insert into inoutcharge values(?,4800,'工资','收入'),(?,650,'餐饮','支出')", CInt(Format(Today, "yyyyMM")), CInt(Format(Today, "yyyyMM")))
        Dim frm As MainForm = OpenMain()
        Assert.Equal({"工资:", "5000", "4800", "餐饮:", "800", "650"}, {frm.inname1.Text, frm.inplan1.Text, frm.inreal1.Text, frm.outname1.Text, frm.outplan1.Text, frm.outreal1.Text})
        ' Each listed table gets one default row, so a table that reset empties shows up as a
        ' count of 0.
        Dim tables As String() = {"bankinfo", "bankinout_log", "fundinfo", "fundlog", "inout_log", "inoutcharge", "plan_month", "plandetails", "planmain", "BankChange", "lend", "QingZhang", "ShortDeal", "ShortPay", "Prompt"}
        For Each t As String In tables
            Exec("insert into " & t & " default values")
        Next
        Exec("update cashcharge set moneys=80")

        ' With CuserRight 0, the menu neither asks nor clears. With 1 it asks, and No keeps the
        ' data, so lend still has its row.
        Start.CuserRight = 0
        frm.MenuReset.PerformClick()
        Assert.Empty(Messages)
        Start.CuserRight = 1
        Answer(DialogResult.No)
        frm.MenuReset.PerformClick()
        Assert.Equal(1L, Scalar("select count(*) from lend"))
        Answer(DialogResult.Yes)
        ' Yes empties every listed table and syslog and sets cash to 0. It keeps the single user
        ' and both categories.
        frm.MenuReset.PerformClick()

        For Each t As String In tables.Concat({"syslog"})
            Assert.True(0L = Scalar("select count(*) from " & t), t)
        Next
        Assert.Equal(0D, Scalar("select moneys from cashcharge"))
        Assert.Equal(1L, Scalar("select count(*) from users"))
        Assert.Equal(2L, Scalar("select count(*) from inout_item"))
        Assert.True(MainForm.ISchange)
        ' The refresh shows the kept categories with nothing planned and nothing recorded.
        Raise(frm.Tim1, "OnTick", EventArgs.Empty)
        Assert.Equal({"工资:", "0", "0", "餐饮:", "0", "0"}, {frm.inname1.Text, frm.inplan1.Text, frm.inreal1.Text, frm.outname1.Text, frm.outplan1.Text, frm.outreal1.Text})
    End Sub

    <Fact>
    Public Sub CloseAsksAndLogsTheLogout()
        Dim frm As MainForm = OpenMain()
        Answer(DialogResult.No)
        ' No cancels the close. The form is not disposed, and the question is the only message.
        frm.Close()
        Assert.False(frm.IsDisposed)
        Assert.Equal("您真的要退出吗？", Messages.Single)
        Answer(DialogResult.Yes)
        frm.Close()
        Assert.True(frm.IsDisposed)
        ' The login row is written when the window opens. The logout row is written only on the
        ' confirmed close.
        Assert.Equal({"登录家庭财务小管家", "退出家庭财务小管家"}, Query("select texts from syslog").Rows.Cast(Of DataRow).Select(Function(r) r(0)))

        ' 关闭系统 asks and logs the same way.
        frm = OpenMain()
        Answer(DialogResult.Yes)
        frm.MenuClose.PerformClick()
        Assert.True(frm.IsDisposed)
        ' The third message is 关闭系统's question, and a second logout row is written.
        Assert.Equal(3, Messages.Count)
        Assert.Equal(2L, Scalar("select count(*) from syslog where texts='退出家庭财务小管家'"))
    End Sub

    <Fact>
    Public Sub ClearingSavesTodayAndListsThreeMonths()
        Exec("update cashcharge set moneys=120")
        Exec("insert into bankinfo (account,charge) values('a',300),('b',50.5)")
        ' Two older clearings are added, one a day before the three-month window and one a day
        ' inside it. Only the one inside is listed.
        Exec("insert into qingzhang values(?,1,2),(?,3,4)", Format(Today.AddMonths(-3).AddDays(-1), "yyyy-MM-dd"), Format(Today.AddMonths(-3).AddDays(1), "yyyy-MM-dd"))
        Dim frm As MainForm = OpenMain()
        Answer(DialogResult.Yes)
        frm.Mqingok.PerformClick()
        Answer(DialogResult.Yes)
        ' Clearing twice on one day still leaves one row for today. It holds cash 120 and the bank
        ' total 300 + 50.5 = 350.5.
        frm.Mqingok.PerformClick()
        Dim rows As DataTable = Query("select cashs,banks from qingzhang where dates=?", Format(Today, "yyyy-MM-dd"))
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal({"120", "350.5"}, {rows.Rows(0)(0).ToString, rows.Rows(0)(1).ToString})

        Dim listed As String()() = Nothing
        ' The rows are copied while the dialog is open: date, cash and bank for each clearing,
        ' today's first.
        OnDialog(Of Frm_QingZhang)(Sub(d) listed = d.lvw1.Items.Cast(Of ListViewItem).Select(Function(i) {i.Text, i.SubItems(1).Text, i.SubItems(2).Text}).ToArray)
        frm.Mqing.PerformClick()
        Assert.Equal({Format(Today, "yyyy-MM-dd"), "120", "350.5"}, listed(0))
        Assert.Equal({Format(Today.AddMonths(-3).AddDays(1), "yyyy-MM-dd"), "3", "4"}, listed(1))
        Assert.Equal(2, listed.Length)
    End Sub

    <Fact>
    Public Sub HelpPageAndAboutBox()
        Dim frm As MainForm = OpenMain()
        Dim title As String = Nothing
        OnDialog(Of FrmAbout)(Sub(d) title = d.lblname.Text)
        ' MenuItem18 opens FrmAbout, whose name label carries the version text.
        frm.MenuItem18.PerformClick()
        Assert.Equal("家庭财务小管家  V2.7", title)

        ' The build puts the help page beside the program; the test host's own folder has none.
        Assert.Contains("使用说明", IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help.htm")))
        ' Help.htm is not yet in Application.StartupPath, so the menu only reports the missing
        ' file.
        frm.Menuexplan.PerformClick()
        Assert.Equal("幫助文件不存在！", Messages.Single)

        ' With the page beside the program, its path goes to the desktop's opener: here a recording
        ' xdg-open first on PATH.
        Dim bin As String = IO.Path.Combine(IO.Path.GetTempPath(), "syvovik-opener")
        Dim opened As String = IO.Path.Combine(bin, "opened")
        Dim page As String = IO.Path.Combine(Application.StartupPath, "Help.htm")
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        IO.Directory.CreateDirectory(bin)
        IO.File.Delete(opened)
        ' The script writes its first argument to a temporary file and renames it to opened. The
        ' poll below therefore never reads a half-written file.
        IO.File.WriteAllText(IO.Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & opened & ".tmp && mv " & opened & ".tmp " & opened & vbLf)
        ' chmod makes the script runnable, and WaitForExit makes sure this is done before PATH
        ' changes.
        Diagnostics.Process.Start("chmod", "+x " & IO.Path.Combine(bin, "xdg-open")).WaitForExit()
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help.htm"), page, True)
        Try
            ' With bin first on PATH, this script is the xdg-open that gets found.
            Environment.SetEnvironmentVariable("PATH", bin & ":" & path)
            frm.Menuexplan.PerformClick()
            ' The opener runs apart from the test, so the test waits up to 50 × 100 ms = 5 s for
            ' its file.
            For i As Integer = 1 To 50
                If IO.File.Exists(opened) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal(page, IO.File.ReadAllText(opened).Trim)
            ' The second click opened the page and added no message.
            Assert.Single(Messages)
        Finally
            ' PATH is restored and the copied page removed even if an assert fails.
            Environment.SetEnvironmentVariable("PATH", path)
            IO.File.Delete(page)
        End Try
    End Sub
End Class
