' Plans for a month, income and expense, money held or paid for others,
' and the statistics, each through its own form as the main window opens it.
Public Class LedgerTests
    Inherits DbTest

    ''' <summary>
    ''' ThisMonth is the yyyy-MM text that plan_month stores. Key is the yyyyMM number that
    ''' inoutcharge keys months by. Both are fixed once, when the class is first used.
    ''' </summary>
    Private Shared ReadOnly ThisMonth As String = Format(Today, "yyyy-MM")
    Private Shared ReadOnly Key As Long = CLng(Format(Today, "yyyyMM"))

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test starts with these four categories
    ''' and one bank account of 1000. In Save, itemIndex 0 picks 工资 or 餐饮, and 1 picks 奖金.
    ''' </summary>
    Public Sub New()
        Exec("insert into inout_item (bh,names,belongtype) values('0101','工资','收入'),('0102','奖金','收入'),('0201','餐饮','支出'),('0202','交通','支出')")
        Exec("insert into bankinfo (bankname,account,charge) values('工行','6222',1000)")
    End Sub

    Private Shared Function Bank() As Decimal
        ' The class seeds a single account, so this is its balance.
        Return Scalar("select charge from bankinfo")
    End Function

    Private Shared Function Total(ByVal item As String, Optional ByVal month As Long = 0) As Object
        ' A month of 0 means this month (Key). The two parameters bind in order to months and
        ' items.
        Return Scalar("select moneys from inoutcharge where months=? and items=?", If(month = 0, Key, month), item)
    End Function

    ' Saves one entry through a fresh FrmInOutLog; an empty bank means cash.
    Private Shared Sub Save(ByVal type As String, ByVal money As String, Optional ByVal bank As Boolean = False, Optional ByVal itemIndex As Integer = 0, Optional ByVal day As String = Nothing)
        ' Each call uses a fresh form, so its controls start from their defaults. The entry is
        ' cash unless a bank account is chosen.
        Dim frm As FrmInOutLog = Open(New FrmInOutLog(type))
        frm.cmbitem.SelectedIndex = itemIndex
        If bank Then frm.cmbbank.SelectedIndex = 0
        ' day is yyyy-MM-dd text, converted implicitly when assigned to the date picker's Value.
        If day IsNot Nothing Then frm.dtdate.Value = day
        frm.txtmoney.Text = money
        frm.cmdok.PerformClick()
    End Sub

    Private Shared Function Opened(Of T As Form)() As T
        ' This takes the last open form of the type. Handle and the settlement steps use it to
        ' reach forms that a menu click opened.
        Return Application.OpenForms.OfType(Of T).Last
    End Function

    ' Opens the list of money held ("in") or paid ("out") for others and 处理 its first entry.
    Private Shared Function Handle(ByVal type As String) As Frm_ShortPay
        ' Mdeal opens a second Frm_ShortPay for the selected entry. DoEvents lets it show before
        ' Opened picks it up as the last one.
        Dim frm As Frm_ShortPay = Open(New Frm_ShortPay(type, Nothing))
        frm.lvw1.Items(0).Selected = True
        frm.Mdeal.PerformClick()
        Application.DoEvents()
        Return Opened(Of Frm_ShortPay)()
    End Function

    Private Shared Sub ShortPay(ByVal frm As Frm_ShortPay, ByVal money As String, Optional ByVal bank As Boolean = False)
        If bank Then frm.cmbbank.SelectedIndex = 0
        frm.txtmoney.Text = money
        frm.cmdok.PerformClick()
    End Sub

    <Fact>
    Public Sub PlanIsAssignedToAMonth()
        ' With type in, the box first lists only IP01. After the type switches to index 1, it
        ' lists OP01 and OP02.
        Exec("insert into planmain (bh,mc,plantype) values('IP01','月薪','in'),('OP01','日常','out'),('OP02','节俭','out')")
        Dim frm As FrmPubPlan = Open(New FrmPubPlan())
        frm.cmdok.PerformClick()
        Assert.Equal("请先选择预算名称！", Messages.Single)
        frm.cmbname.SelectedIndex = 0
        frm.cmdok.PerformClick()
        frm.cmbtype.SelectedIndex = 1
        Assert.Equal({"OP01 日常", "OP02 节俭"}, frm.cmbname.Items.Cast(Of String))
        frm.cmbname.SelectedIndex = 0
        ' OP01 and then OP02 are assigned to the same month and type. Only OP02 is kept, so a
        ' later assignment replaces the earlier one.
        frm.cmdok.PerformClick()
        frm.cmbname.SelectedIndex = 1
        frm.cmdok.PerformClick()
        ' || joins the columns as text. Descending order puts 收入预算 before 支出预算, since 收 sorts
        ' after 支.
        Assert.Equal({ThisMonth & " IP01 月薪 收入预算", ThisMonth & " OP02 节俭 支出预算"},
                     Query("select months||' '||number||' '||names||' '||types from plan_month order by types desc").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        ' The list shows only the assignment of the type now selected.
        Assert.Equal("OP02", frm.lvw1.Items.Cast(Of ListViewItem).Single.SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub IncomeAndExpenseAreRecordedAndDeleted()
        ' The income goes to cash and the expense comes from the bank. Cash is 0 + 100 and the
        ' bank 1000 − 30 = 970.
        Save("in", "100")
        Save("out", "30", bank:=True)
        Assert.Equal({100D, 970D}, {Cash(), Bank()})
        Assert.Equal({100D, 30D}, {Total("工资"), Total("餐饮")})
        Dim frm As FrmInOutLog = Open(New FrmInOutLog("out"))
        ' SubItems(3) is the amount column of the expense list.
        Assert.Equal("30", frm.lvw1.Items(0).SubItems(3).Text)
        frm.lvw1.Items(0).Selected = True
        ' Deleting the bank expense puts the 30 back in the bank and brings the 餐饮 total to 0.
        ' Only the income log row is left.
        frm.MenuDEL.PerformClick()
        Assert.Equal({100D, 1000D}, {Cash(), Bank()})
        Assert.Equal(0D, Total("餐饮"))
        Assert.Equal(0, frm.lvw1.Items.Count)
        Assert.Equal(1L, Scalar("select count(*) from inout_log"))
    End Sub

    <Fact>
    Public Sub MoneyHeldForOthersIsSettled()
        ' The 500 received and held for someone else is added to cash.
        ShortPay(Open(New Frm_ShortPay("in", Nothing)), "500")
        Assert.Equal(500D, Cash())
        Dim deal As Frm_ShortPay = Handle("in")
        Assert.Equal("暂收款处理", deal.Text)
        ' Yes is queued for the question raised when the entry is closed. Paying out the full 500
        ' empties cash, sets status 1 and logs an out row in shortdeal against the shortpay
        ' autoid.
        Answer(DialogResult.Yes)
        ShortPay(deal, "500")
        Assert.Equal(0D, Cash())
        Assert.Equal(1L, Scalar("select status from shortpay"))
        Assert.Equal(500D, Scalar("select moneys from shortdeal where types='out' and id=(select autoid from shortpay)"))
    End Sub

    <Fact>
    Public Sub StatisticsByMonthAndCategory()
        Exec("insert into inout_log (dates,itemname,moneys,logtype,paytype) values(?,'餐饮',20,'支出','现金'),(?,'交通',5,'支出','现金'),(?,'工资',900,'收入','现金'),(?,'餐饮',99,'支出','现金'),(?,'餐饮',7,'支出','现金')",
             Format(Today, "yyyy-MM-dd"), Format(Today, "yyyy-MM-01"), Format(Today, "yyyy-MM-dd"), Format(Today.AddMonths(-13), "yyyy-MM-dd"), Format(Today.AddDays(-Today.Day), "yyyy-MM-dd"))
        Dim frm As FrmInOutCount = Open(New FrmInOutCount("out"))
        frm.Button1.PerformClick()
        Assert.Equal("请先选择要统计的月份！", Messages.Single)
        frm.cmbmonth.SelectedIndex = 0
        frm.Button1.PerformClick()
        Assert.Equal(2, frm.lvw1.Items.Count)
        Assert.Contains("小计金额： 25 元", frm.sta1.Panels(0).Text)
        ' The first child of the root narrows the list to one category. Its single row holds 20.
        frm.tvw1.SelectedNode = frm.tvw1.Nodes(0).Nodes(0)
        Assert.Equal("20", frm.lvw1.Items.Cast(Of ListViewItem).Single.SubItems(3).Text)
    End Sub

    <Fact>
    Public Sub BalancesAndMonthlyTotalsMoveOnSaveAndBackOnDelete()
        ' An earlier day that the list of the last 30 days still shows, in last month where it can.
        Dim prev As Date = Today.AddDays(-Math.Min(Today.Day, 30))
        ' The date steps back by min(day, 30). On the 15th, prev is the last day of last month. On
        ' the 31st it is the 1st of this month, so prevKey then equals Key.
        Dim prevKey As Long = CLng(Format(prev, "yyyyMM"))
        Save("in", "100")
        Save("in", "50")
        ' This 奖金 entry goes to the bank on prev, so the bank is 1000 + 200 = 1200. Cash is 100 +
        ' 50 − (−5) = 155, so a negative expense raises cash.
        Save("in", "200", bank:=True, itemIndex:=1, day:=Format(prev, "yyyy-MM-dd"))
        Save("out", "-5")
        Assert.Equal({155D, 1200D}, {Cash(), Bank()})
        ' The two 工资 saves in one month add into one total of 150. 奖金 under prevKey makes a third
        ' inoutcharge row.
        Assert.Equal({150D, 200D, -5D}, {Total("工资"), Total("奖金", prevKey), Total("餐饮")})
        Assert.Equal(3L, Scalar("select count(*) from inoutcharge"))

        Dim frm As FrmInOutLog = Open(New FrmInOutLog("in"))
        ' The test does not rely on which of the two 工资 entries survives these two deletes. Its
        ' amount is read back as left.
        frm.lvw1.Items(2).Selected = True
        frm.MenuDEL.PerformClick()
        frm.lvw1.Items(0).Selected = True
        frm.MenuDEL.PerformClick()
        frm = Open(New FrmInOutLog("out"))
        frm.lvw1.Items(0).Selected = True
        frm.MenuDEL.PerformClick()
        Dim left As Decimal = Scalar("select moneys from inout_log")
        ' Each delete reverses its save. Cash holds only the surviving entry, the bank is back at
        ' 1000, and the emptied totals read 0.
        Assert.Equal({left, 1000D}, {Cash(), Bank()})
        Assert.Equal({left, 0D, 0D}, {Total("工资"), Total("奖金", prevKey), Total("餐饮")})
    End Sub

    <Fact>
    Public Sub SettlementBooksTheDifferenceWithoutMovingMoneyAgain()
        ' 500 held for others in cash, 300 of it paid for them from the bank: 200 is left as income.
        ShortPay(Open(New Frm_ShortPay("in", Nothing)), "500")
        ' 300 of the held 500 is paid from the bank, so the bank is 1000 − 300 = 700.
        ShortPay(Handle("in"), "300", bank:=True)
        Answer(DialogResult.Yes)
        ' MdealOver settles the entry and opens a FrmInOutLog holding 500 − 300 = 200. Saving it
        ' books 200 as 工资 income, and cash stays at 500.
        Handle("in").MdealOver.PerformClick()
        Dim log As FrmInOutLog = Opened(Of FrmInOutLog)()
        Assert.Equal("200", log.txtmoney.Text)
        log.cmdok.PerformClick()
        Assert.Equal({500D, 700D, 200D}, {Cash(), Bank(), Total("工资")})
        Assert.Equal(1L, Scalar("select status from shortpay where types='in'"))

        ' 100 paid for others in cash; 50 back to the bank is deleted again, 60 back in cash, and
        ' the 40 not repaid is an expense.
        ShortPay(Open(New Frm_ShortPay("out", Nothing)), "100")
        ' 100 paid for others leaves cash at 400. The 50 returned to the bank is deleted again, so
        ' cash and the bank read 400 and 700.
        ShortPay(Handle("out"), "50", bank:=True)
        Dim deal As Frm_ShortPay = Handle("out")
        deal.lvw1.Items(0).Selected = True
        deal.MenuDEL.PerformClick()
        Assert.Equal({400D, 700D}, {Cash(), Bank()})
        ' 60 comes back in cash, so cash is 400 + 60 = 460. Settling books 100 − 60 = 40 as a 餐饮
        ' expense without moving cash.
        ShortPay(deal, "60")
        Answer(DialogResult.Yes)
        Handle("out").MdealOver.PerformClick()
        Opened(Of FrmInOutLog)().cmdok.PerformClick()
        Assert.Equal({460D, 700D, 40D}, {Cash(), Bank(), Total("餐饮")})
        ' Both entries are now settled, so none is left with status 0.
        Assert.Equal(0L, Scalar("select count(*) from shortpay where status=0"))
    End Sub

    <Fact>
    Public Sub StatisticsByDateRangeKeepBothEndsAndTheType()
        ' Four income rows lie around March 2026 and one expense lies inside it. With type in and
        ' 03-01 to 03-31, only the rows on the two end dates are listed, so both ends are
        ' included.
        Exec("insert into inout_log (dates,itemname,moneys,logtype) values('2026-02-28','工资',1,'收入'),('2026-03-01','工资',10,'收入'),('2026-03-31','奖金',20,'收入'),('2026-04-01','工资',40,'收入'),('2026-03-15','餐饮',80,'支出')")
        Dim frm As FrmInOutCount = Open(New FrmInOutCount("in"))
        frm.Rany.Checked = True
        frm.dtfrom.Value = "2026-03-01"
        frm.dtto.Value = "2026-03-31"
        frm.Button1.PerformClick()
        Assert.Equal({"2026-03-01", "2026-03-31"}, frm.lvw1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' The second category node has the single 20 row as its subtotal.
        frm.tvw1.SelectedNode = frm.tvw1.Nodes(0).Nodes(1)
        Assert.Contains("小计金额： 20 元", frm.sta1.Panels(0).Text)
    End Sub

    <Fact>
    Public Sub EmptyAmountOrMissingAccountSavesNothing()
        Dim frm As FrmInOutLog = Open(New FrmInOutLog("out"))
        ' The first click has no amount. The second has an amount but the bank is chosen with no
        ' account selected. The empty ShortPay amount gives the third message.
        frm.cmdok.PerformClick()
        frm.txtmoney.Text = "12"
        frm.Rbank.Checked = True
        frm.cmdok.PerformClick()
        ShortPay(Open(New Frm_ShortPay("out", Nothing)), "")
        Assert.Equal({"请输入收支项目的金额！", "请选择银行帐号！", "请输入收支项目的金额！"}, Messages)
        ' One query adds up the three table counts, so 0 means none of them was written.
        Assert.Equal(0L, Scalar("select (select count(*) from inout_log)+(select count(*) from shortpay)+(select count(*) from inoutcharge)"))
        Assert.Equal({0D, 1000D}, {Cash(), Bank()})
    End Sub
End Class
