' Bank deposits and withdrawals, transfers, security trades, profit and loss, loans.
Public Class MoneyTests
    Inherits DbTest
    Private Shared Function Charge(ByVal account As String) As Decimal
        ' Scalar's result is an Object, so CDec converts it. The account binds to the ? parameter.
        Return CDec(Scalar("select charge from bankinfo where account=?", account))
    End Function

    Private Shared Sub ClickTool(ByVal tb As ToolBar, ByVal text As String)
        ' This takes the first button with the given caption and throws if none has it.
        Dim btn As ToolBarButton = tb.Buttons.Cast(Of ToolBarButton).First(Function(b) b.Text = text)
        ' A ToolBar button has no PerformClick, so OnButtonClick is raised with that button, as a
        ' click would.
        Raise(tb, "OnButtonClick", New ToolBarButtonClickEventArgs(btn))
    End Sub

    Private Shared Sub DeleteFirst(ByVal lvw As ListView, ByVal menu As MenuItem)
        ' The selection must be set before the menu click, because the menu acts on the selected
        ' item.
        lvw.Items(0).Selected = True
        menu.PerformClick()
    End Sub

    <Fact>
    Public Sub DepositMovesCashIntoTheAccount()
        Exec("update cashcharge set moneys=1000")
        Exec("insert into bankinfo (bankname,account,charge) values('工行','a1',100)")
        Using frm = Open(New FrmBankInOut("in"))
            frm.cmbbank.SelectedIndex = 0
            frm.txtmoney.Text = "300"
            frm.cmdok.PerformClick()
        End Using
        ' The deposit of 300 leaves cash at 1000 − 300 = 700 and a1 at 100 + 300 = 400, logged as
        ' 存款.
        Assert.Equal({700D, 400D}, {Cash(), Charge("a1")})
        Assert.Equal("存款", Scalar("select types from bankinout_log where moneys=300 and account='a1'"))
    End Sub

    <Fact>
    Public Sub TransferMovesMoneyBetweenAccounts()
        Exec("insert into bankinfo (account,charge) values('a1',100),('a2',0)")
        Using frm = Open(New FrmBankChange())
            frm.cmbbank.SelectedIndex = 0
            frm.cmbbank2.SelectedIndex = 1
            frm.txtmoney.Text = "40"
            ' Yes answers the transfer's question. a1 becomes 100 − 40 = 60 and a2 becomes 0 + 40
            ' = 40, and SubItems(3) shows the receiving account.
            Answer(DialogResult.Yes)
            frm.cmdok.PerformClick()
            Assert.Equal("a2", frm.lvw1.Items(0).SubItems(3).Text)
        End Using
        Assert.Equal({60D, 40D}, {Charge("a1"), Charge("a2")})
    End Sub

    <Fact>
    Public Sub BuyingWithCashAddsShares()
        Exec("update cashcharge set moneys=2000")
        Exec("insert into fundinfo (dm,mc,dwjz,fe) values('000001','成长',1.5,0)")
        Using frm = Open(New FrmFundInOut("in"))
            frm.cmbitem.SelectedIndex = 0
            frm.Rcash.Checked = True
            frm.txtfe.Text = "1000"
            frm.txttotal.Text = "1500"
            ' 1000 shares are bought for the entered total of 1500 in cash. Cash becomes 2000 −
            ' 1500 = 500 and fe becomes 0 + 1000.
            frm.cmdok.PerformClick()
            Assert.Equal("成长", frm.lvw1.Items(0).SubItems(2).Text)
        End Using
        Assert.Equal({500D, 1000D}, {Cash(), CDec(Scalar("select fe from fundinfo"))})
    End Sub

    <Fact>
    Public Sub ProfitIsMarketValueLessNetInput()
        Exec("insert into fundinfo (dm,mc,dwjz,fe) values('000001','成长',1.5,1000)")
        Exec("insert into fundlog (dm,zje,fe,rq,czlx) values('000001',1500,1100,'2024-01-02','买入'),('000001',300,100,'2024-02-03','卖出')")
        Using frm = Open(New Frm_FundAny())
            ' Market value is 1000 × 1.5 = 1500. Net input is 1500 bought − 300 sold = 1200.
            ' Profit is 1500 − 1200 = 300, and 300 / 1200 = 25.00%.
            Assert.Equal({"1200", "300", "25.00%"}, {frm.txttotalmoney.Text, frm.txtbenifit.Text, frm.txtpercent.Text})
            Assert.Equal(2, frm.lvw1.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub BorrowingAddsCashAndListsTheLoan()
        Using frm = Open(New FrmLend())
            ' The handler fills the loan dialog that 借进 opens. Borrowing 500 adds 500 to cash.
            OnDialog(Of FrmLendDetails)(Sub(d)
                                             d.txtoutman.Text = "张三"
                                             d.txtmoney.Text = "500"
                                             d.cmdok.PerformClick()
                                         End Sub)
            ClickTool(frm.tb1, "借进")
            Assert.Equal({"借进", "张三", "500"}, {frm.lvw1.Items(0).SubItems(1).Text, frm.lvw1.Items(0).SubItems(2).Text, frm.lvw1.Items(0).SubItems(3).Text})
        End Using
        Assert.Equal(500D, Cash())
    End Sub

    ' Withdrawing moves money out of the bank into cash; deleting a deposit, a withdrawal or a
    ' transfer moves the amounts back.
    <Fact>
    Public Sub BankRecordsMoveBalancesAndDeletingMovesThemBack()
        Exec("update cashcharge set moneys=1000")
        Exec("insert into bankinfo (account,charge) values('a1',500),('a2',0)")
        Using frm = Open(New FrmBankInOut("out"))
            frm.cmbbank.SelectedIndex = 0
            frm.txtmoney.Text = "30"
            frm.cmdok.PerformClick()
        End Using
        ' The withdrawal of 30 gives cash 1000 + 30 = 1030 and a1 500 − 30 = 470. Deleting it
        ' restores 1000 and 500.
        Assert.Equal({1030D, 470D}, {Cash(), Charge("a1")})
        Using frm = Open(New FrmBankInOut("out"))
            DeleteFirst(frm.lvw1, frm.MenuDEL)
        End Using
        Assert.Equal({1000D, 500D}, {Cash(), Charge("a1")})

        ' This deposit row is inserted directly, with no balance change. Deleting it still moves
        ' the 200 back: cash 1000 + 200 = 1200 and a1 500 − 200 = 300.
        Exec("insert into bankinout_log (dates,account,types,moneys) values(?,'a1','存款',200)", Format(Today, "yyyy-MM-dd"))
        Using frm = Open(New FrmBankInOut("in"))
            DeleteFirst(frm.lvw1, frm.MenuDEL)
        End Using
        Assert.Equal({1200D, 300D}, {Cash(), Charge("a1")})

        ' Deleting this inserted transfer moves 40 back from a2 to a1, giving 300 + 40 = 340 and 0
        ' − 40 = −40.
        Exec("insert into bankchange (dates,outaccount,inaccount,moneys) values('2024-01-01','a1','a2',40)")
        Using frm = Open(New FrmBankChange())
            DeleteFirst(frm.lvw1, frm.MenuDEL)
        End Using
        Assert.Equal({340D, -40D}, {Charge("a1"), Charge("a2")})
        Assert.Equal(0L, Scalar("select (select count(*) from bankinout_log)+(select count(*) from bankchange)"))
    End Sub

    ' Selling through a bank card pays into the account chosen; deleting a trade gives back the
    ' cash or bank money and the shares.
    <Fact>
    Public Sub TradesMoveMoneyAndSharesAndDeletingMovesThemBack()
        Exec("insert into bankinfo (account,charge) values('a1',0)")
        Exec("insert into fundinfo (dm,mc,dwjz,fe) values('000001','成长',1.5,1000)")
        Using frm = Open(New FrmFundInOut("out"))
            frm.cmbitem.SelectedIndex = 0
            frm.cmbbank.SelectedIndex = 0
            frm.txttotal.Text = "1600"
            ' No share count is entered. The 1600 sale is paid into a1, and fe falls from 1000 to
            ' 0.
            frm.cmdok.PerformClick()
        End Using
        Assert.Equal({1600D, 0D}, {Charge("a1"), CDec(Scalar("select fe from fundinfo"))})
        Using frm = Open(New FrmFundInOut("out"))
            Answer(DialogResult.Yes)
            ' After Yes, deleting the sale takes the 1600 back from a1 and restores the 1000
            ' shares.
            DeleteFirst(frm.lvw1, frm.MenuDEL)
        End Using
        Assert.Equal({0D, 1000D}, {Charge("a1"), CDec(Scalar("select fe from fundinfo"))})

        ' Of two equal buys and a sell with the same figures, only the buy chosen goes.
        Exec("insert into fundlog values('000001','成长',1.5,200,300,'2024-01-02','admin','买入','现金',''),('000001','成长',1.5,200,300,'2024-01-02','admin','买入','现金',''),('000001','成长',1.5,200,300,'2024-01-02','admin','卖出','现金','')")
        Using frm = Open(New FrmFundInOut("in"))
            Answer(DialogResult.Yes)
            ' Deleting the first buy returns its 300 to cash, 0 + 300. It takes back 200 shares,
            ' so 1000 − 200 = 800.
            DeleteFirst(frm.lvw1, frm.MenuDEL)
        End Using
        Assert.Equal({300D, 800D}, {Cash(), CDec(Scalar("select fe from fundinfo"))})
        ' czlx='买入' gives 1 or 0 for each row, so each sum counts rows. One buy and the sell
        ' remain.
        Assert.Equal("1,1", Scalar("select sum(czlx='买入')||','||sum(czlx='卖出') from fundlog"))
    End Sub

    ' Lending takes cash, collecting it back returns it and logs the repayment; only a paid-off
    ' loan can be settled, and it then shows in the history; deleting an open loan undoes its cash.
    <Fact>
    Public Sub LoansRepaySettleHistoryAndDelete()
        Using frm = Open(New FrmLend())
            OnDialog(Of FrmLendDetails)(Sub(d)
                                             d.txtoutman.Text = "李四"
                                             d.txtmoney.Text = "300"
                                             d.cmdok.PerformClick()
                                         End Sub)
            ClickTool(frm.tb1, "借出")
            ' Lending 300 through 借出 leaves cash at 0 − 300 = −300.
            Assert.Equal(-300D, Cash())

            ' The loan is still unpaid, so MenuClean leaves its status at 0.
            DeleteFirst(frm.lvw1, frm.MenuClean)
            Assert.Equal(0L, Scalar("select status from lend"))

            OnDialog(Of FrmLendDetails)(Sub(d)
                                             ' The first OK asks for 400 against 300 owed and is
                                             ' refused with the message checked below. The handler
                                             ' then enters 300 and clicks OK again.
                                             d.txtpaiedmoney.Text = "400"
                                             d.cmdok.PerformClick()
                                             d.txtpaiedmoney.Text = "300"
                                             d.cmdok.PerformClick()
                                         End Sub)
            ' Repaying 300 brings cash back to 0 and leaves 0 owed on the 借出 row. It also logs a
            ' 还款 row of 300 with status 1.
            DeleteFirst(frm.lvw1, frm.PayLend)
            Assert.Equal("还款金额必须大于零且不能超过未还金额！", Messages.Last)
            Assert.Equal(0D, Cash())
            Assert.Equal(0D, CDec(Scalar("select moneys from lend where signname='借出'")))
            Assert.Equal(300D, CDec(Scalar("select paiedmoneys from lend where signname='还款' and status=1")))

            ' The settled loan leaves the open list, and 历史 then lists both of its rows.
            DeleteFirst(frm.lvw1, frm.MenuClean)
            Assert.Equal(0, frm.lvw1.Items.Count)
            ClickTool(frm.tb1, "历史")
            Assert.Equal(2, frm.lvw1.Items.Count)

            Exec("insert into lend (dates,signname,passby,moneys,status) values('2024-01-01','借进','王五',500,0)")
            ClickTool(frm.tb1, "刷新")
            Answer(DialogResult.Yes, DialogResult.Yes)
            ' The 借进 row was inserted with no cash change. Deleting it after two Yes answers takes
            ' 500 out, so cash is 0 − 500 = −500.
            DeleteFirst(frm.lvw1, frm.MenuDel)
        End Using
        Assert.Equal(-500D, Cash())
        Assert.Equal(0L, Scalar("select count(*) from lend where signname='借进'"))
    End Sub

    ' Each job refuses a plain mistake with a message and writes nothing.
    <Fact>
    Public Sub MistakesAreRefusedAndWriteNothing()
        Exec("update cashcharge set moneys=100")
        Exec("insert into bankinfo (account,charge) values('a1',0)")
        Using frm = Open(New FrmBankInOut("in"))
            frm.cmbbank.SelectedIndex = 0
            ' The five refusals come in order: no amount; a 500 deposit with only 100 cash; the
            ' same account on both sides; no security chosen; no 经手人.
            frm.cmdok.PerformClick()
            frm.txtmoney.Text = "500"
            frm.cmdok.PerformClick()
        End Using
        Using frm = Open(New FrmBankChange())
            frm.cmbbank.SelectedIndex = 0
            frm.cmbbank2.SelectedIndex = 0
            frm.txtmoney.Text = "10"
            frm.cmdok.PerformClick()
        End Using
        Using frm = Open(New FrmFundInOut("in"))
            frm.cmdok.PerformClick()
        End Using
        Using frm = Open(New FrmLend())
            OnDialog(Of FrmLendDetails)(Sub(d)
                                             d.txtmoney.Text = "5"
                                             d.cmdok.PerformClick()
                                         End Sub)
            ClickTool(frm.tb1, "借进")
        End Using
        Assert.Equal({"请输入要操作的金额！", "您的现金余额小于存款金额，该操作无法完成！", "转出帐号和转入帐号不能相同，请重新选择！",
                      "请先选择证券名称！", "经手人不能为空！"}, Messages)
        ' Cash stays at 100, and the four tables together hold no rows.
        Assert.Equal(100D, Cash())
        Assert.Equal(0L, Scalar("select (select count(*) from bankinout_log)+(select count(*) from bankchange)+(select count(*) from fundlog)+(select count(*) from lend)"))
    End Sub
End Class
