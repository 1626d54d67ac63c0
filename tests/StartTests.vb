' The start, the login and the main window's figures.
Public Class StartTests
    Inherits DbTest

    <Fact>
    Public Sub LoginChecksUsersTable()
        ' The base class constructor sets the user name to "admin", so it is cleared here; that
        ' way the failed login can be shown to leave it empty.
        Start.CuserName = ""
        Dim login As FrmLogin = Open(New FrmLogin)
        login.txtname.Text = "admin"
        login.txtpassword.Text = "wrong"
        login.cmdok.PerformClick()
        ' The message box opens inside the click and is answered with OK by the presser timer.
        ' Pending window messages are then run before the recorded text is checked.
        Application.DoEvents()
        Assert.Equal({"用户名或密码错误！"}, Messages)
        Assert.Equal("", Start.CuserName)
        login.txtpassword.Text = "admin"
        login.cmdok.PerformClick()
        Assert.Equal(DialogResult.OK, login.DialogResult)
        Assert.Equal("admin", Start.CuserName)
        ' The seeded admin account is expected to log in with right 1.
        Assert.Equal(1, Start.CuserRight)
        login.Dispose()
    End Sub

    <Fact>
    Public Sub MainWindowShowsTotalsAndMonthAgainstPlan()
        Exec("update cashcharge set moneys=100")
        Exec("insert into bankinfo (account,charge) values('a1',200)")
        Exec("insert into fundinfo (dm,dwjz,fe) values('f1',1.5,100)")
        ' Outstanding loans are 1000 - 400 = 600 borrowed and 500 - 100 = 400 lent.
        Exec("insert into lend (signname,moneys,paiedmoneys) values('借进',1000,400),('借出',500,100)")
        ' Apostrophes in the item names check that the names are quoted when the window reads and
        ' shows them.
        Exec("insert into inout_item (bh,names,belongtype) values('01','工资','收入'),('02','Tom''s','收入'),('03','Bob''s','支出')")
        Exec("insert into planmain (bh,plantype,defaultplan) values('P1','in',1)")
        Exec("insert into plandetails (bh,itembh,planmoney) values('P1','01',1000)")
        ' Charges are keyed by an integer month such as yyyyMM. Using today's month makes these
        ' rows count as the current month.
        Dim month As Integer = CInt(Format(Today, "yyyyMM"))
        Exec("insert into inoutcharge values(?,800,'工资','收入'),(?,50,'Tom''s','收入'),(?,30,'Bob''s','支出')", month, month, month)
        Dim main As MainForm = Open(New MainForm)
        Try
            ' The fund is 1.5 × 100 = 150. The total is 100 + 200 + 150 - 600 borrowed + 400 lent
            ' = 250.
            Assert.Equal({"100", "200", "150", "250"}, {main.cash.Text, main.bank.Text, main.fund.Text, main.total.Text})
            Assert.Equal({"工资:", "1000", "800"}, {main.inname1.Text, main.inplan1.Text, main.inreal1.Text})
            Assert.Equal({"Tom's:", "50", "Bob's:", "30"}, {main.inname2.Text, main.inreal2.Text, main.outname1.Text, main.outreal1.Text})
            ' The plan is 1000 and real income is 800 + 50 = 850, so income falls short by 150.
            Assert.Contains("少收入：150", main.instatus.Text)
            Assert.Contains("该月总支出：30", main.outstatus.Text)
            Assert.Equal({"admin", Format(Today, "yyyy-MM-dd")}, {main.stamain.Panels(0).Text, main.stamain.Panels(1).Text})
            Assert.Equal("登录家庭财务小管家", Scalar("select texts from syslog where users='admin'"))
        Finally
            ' A Yes is queued for any message box that closing the main window shows.
            Answer(DialogResult.Yes)
            main.Close()
            ' OpenForms is copied first because disposing a form changes that collection while it
            ' is being walked.
            For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                f.Dispose()
            Next
        End Try
    End Sub
End Class
