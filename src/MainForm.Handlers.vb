' Handles the main window's events for a household finance tool. On load it wires the nine-row
' income and expense control arrays and fills both month lists with the last twelve months. It
' also shows totals, syncs the auto-start menu with the registry and may show the reminder dialog.
' Most menu items open a child form, reusing the live instance unless it was never created or has
' been disposed. Other forms set the shared ISchange flag, which the timer picks up to reload both
' month panels and the totals. Actions that touch tables send SQL through the shared mdb object.
Imports System.IO
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 to 8 maps to the numbered controls 1 to 9, so array order matches the row order
        ' on screen.
        Inname(0) = inname1
        Inname(1) = inname2
        Inname(2) = inname3
        Inname(3) = inname4
        Inname(4) = inname5
        Inname(5) = inname6
        Inname(6) = inname7
        Inname(7) = inname8
        Inname(8) = inname9

        Inplan(0) = inplan1
        Inplan(1) = inplan2
        Inplan(2) = inplan3
        Inplan(3) = inplan4
        Inplan(4) = inplan5
        Inplan(5) = inplan6
        Inplan(6) = inplan7
        Inplan(7) = inplan8
        Inplan(8) = inplan9

        Inreal(0) = inreal1
        Inreal(1) = inreal2
        Inreal(2) = inreal3
        Inreal(3) = inreal4
        Inreal(4) = inreal5
        Inreal(5) = inreal6
        Inreal(6) = inreal7
        Inreal(7) = inreal8
        Inreal(8) = inreal9

        Outname(0) = outname1
        Outname(1) = outname2
        Outname(2) = outname3
        Outname(3) = outname4
        Outname(4) = outname5
        Outname(5) = outname6
        Outname(6) = outname7
        Outname(7) = outname8
        Outname(8) = outname9

        Outplan(0) = outplan1
        Outplan(1) = outplan2
        Outplan(2) = outplan3
        Outplan(3) = outplan4
        Outplan(4) = outplan5
        Outplan(5) = outplan6
        Outplan(6) = outplan7
        Outplan(7) = outplan8
        Outplan(8) = outplan9

        Outreal(0) = outreal1
        Outreal(1) = outreal2
        Outreal(2) = outreal3
        Outreal(3) = outreal4
        Outreal(4) = outreal5
        Outreal(5) = outreal6
        Outreal(6) = outreal7
        Outreal(7) = outreal8
        Outreal(8) = outreal9
        ' The panels and totals are cleared before the month lists exist, so no stale text shows
        ' while the first month loads.
        CleanInShow()
        CleanOutShow()
        CleanTotal()
        ' l1 runs from 0 to 11, adding twelve entries newest first: index 0 is the current month
        ' and index 11 is eleven months back.
        Dim l1 As Int16 = 0
        While l1 <= 11
            Me.inmonth.Items.Add(Format(Today.AddMonths(-l1), "yyyy-MM"))
            Me.outmonth.Items.Add(Format(Today.AddMonths(-l1), "yyyy-MM"))
            l1 += 1
        End While
        GetAndShowTotal()


        ' Setting index 0 raises SelectedIndexChanged, which loads the current month's income and
        ' expense panels, so the lists must be filled first.
        Me.inmonth.SelectedIndex = 0
        Me.outmonth.SelectedIndex = 0
        Dim _reg As Registry_Operator = New Registry_Operator()
        ' Auto-start counts as on when the value under the RunPath key in the local machine hive
        ' holds any non-empty text.
        If _reg.Read(Registry_Operator.KeyType.LocalMachine, RunPath, "家庭财务小管家") <> "" Then
            Me.MenuAutoStart.Checked = True
        Else
            Me.MenuAutoStart.Checked = False
        End If
        Me.stamain.Panels.Item(0).Text = CuserName
        stamain.Panels.Item(1).Text = Format(Today, "yyyy-MM-dd")
        SysLog("登录家庭财务小管家")
        Me.Tim1.Enabled = True
        Dim dttmp As DataTable = New DataTable()
        ' Only unfinished reminders (yorn=0) are read.
        dttmp = mdb.RunSelect("select * from prompt where yorn=0", "dttmp")
        If dttmp.Rows.Count > 0 Then
            Dim thisr As DataRow
            For Each thisr In dttmp.Rows
                ' yyyy-MM-dd strings compare correctly as text, so a reminder dated the 10th
                ' triggers from the 7th onward, including any day after it has passed.
                If Format(Today, "yyyy-MM-dd") >= Format(CType(thisr("date1"), Date).AddDays(-3), "yyyy-MM-dd") Then

                    Dim _tip As Frm_Prompt = New Frm_Prompt()
                    Me.AddOwnedForm(_tip)
                    _tip.ShowDialog()

                    ' Exit For limits this to one dialog even when several reminders match. The
                    ' dialog is modal, so the rest of loading waits for it.
                    Exit For
                End If
            Next
        End If
        dttmp.Dispose()
        Dim _2345 As Frm_2345 = New Frm_2345()
        _2345.Show()

    End Sub

    Private Sub MenuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuClose.Click
        Me.Close()
    End Sub

    Private Sub MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Any close asks first. The logout is logged only when the user
        ' confirms.
        If CanClose = False Then
            If MsgBox("您真的要退出吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ' Cancelling keeps the form open. When CanClose is True the close goes ahead with
                ' no prompt and no log entry.
                e.Cancel = True
            Else
                SysLog("退出家庭财务小管家")
            End If
        End If
    End Sub

    Private Sub MenuAutoStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAutoStart.Click
        ' The check is flipped first, so the branch below acts on the new state. Checked writes
        ' the executable path under the Run key, and unchecked removes that value.
        MenuAutoStart.Checked = Not MenuAutoStart.Checked


        Dim _reg As Registry_Operator = New Registry_Operator()
        If MenuAutoStart.Checked = True Then
            _reg.Write(Registry_Operator.KeyType.LocalMachine, RunPath, "家庭财务小管家", Application.ExecutablePath)
        Else
            _reg.DeleteValue(Registry_Operator.KeyType.LocalMachine, RunPath, "家庭财务小管家")
        End If
    End Sub

    Private Sub Menuuser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menuuser.Click
        ' Users with CuserRight 0 get no response. The same guard sits on the user, item, log,
        ' bank-info, plan and reset menus.
        If CuserRight = 0 Then Exit Sub
        ' A live form is reused and rebuilt only after it has been closed and disposed.
        ' AddOwnedForm keeps it above the main window and minimizes it along with the main window.
        If _user Is Nothing OrElse _user.IsDisposed = True Then
            _user = New FrmUsers
        End If
        Me.AddOwnedForm(_user)
        _user.Show()
    End Sub

    Private Sub MenuInOutItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuInOutItem.Click
        If CuserRight = 0 Then Exit Sub
        If _inoutitem Is Nothing OrElse _inoutitem.IsDisposed = True Then
            _inoutitem = New FrmInOutItems
        End If

        Me.AddOwnedForm(_inoutitem)
        _inoutitem.Show()
    End Sub

    Private Sub MenuSysLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSysLog.Click
        If CuserRight = 0 Then Exit Sub
        If _syslog Is Nothing OrElse _syslog.IsDisposed = True Then
            _syslog = New FrmSyslog
        End If
        Me.AddOwnedForm(_syslog)
        _syslog.Show()
    End Sub

    Private Sub MenuBankInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBankInfo.Click
        If CuserRight = 0 Then Exit Sub
        If _bankinfo Is Nothing OrElse _bankinfo.IsDisposed = True Then
            _bankinfo = New FrmBankInfo
        End If
        Me.AddOwnedForm(_bankinfo)
        _bankinfo.Show()
    End Sub

    Private Sub Tim1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tim1.Tick
        ' Panel 2 shows the clock and is refreshed on every tick, whether or not data changed.
        stamain.Panels.Item(2).Text = Format(Now(), "HH:mm:ss")

        ' When another form has set ISchange, both month panels and the totals are reloaded. The
        ' timer is paused during the reload so ticks do not stack up while the queries run.
        If ISchange = True Then
            Tim1.Enabled = False
            ' Passing Nothing works because the handlers read only the combo boxes, not sender or
            ' e.
            inmonth_SelectedIndexChanged(Nothing, Nothing)
            outmonth_SelectedIndexChanged(Nothing, Nothing)
            GetAndShowTotal()
            Tim1.Enabled = True
            ' Starting from Itime = 1, the refresh runs on two ticks: the first makes Itime 2 and
            ' keeps the flag, the second makes it 3, clears the flag and resets Itime to 1.
            Itime += 1
            If Itime > 2 Then
                ISchange = False
                Itime = 1
            End If
        End If
    End Sub
#Region "计划与记录"
    Private Sub MenuInPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuInPlan.Click
        If CuserRight = 0 Then Exit Sub
        If _inplan Is Nothing OrElse _inplan.IsDisposed = True Then
            ' One form class serves both directions, selected by the "in" or "out" argument. Each
            ' direction keeps its own field, so both can be open together.
            _inplan = New FrmInOutPlan("in")
        End If
        Me.AddOwnedForm(_inplan)
        _inplan.Show()
    End Sub

    Private Sub MenuOutPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOutPlan.Click
        If CuserRight = 0 Then Exit Sub
        If _outplan Is Nothing OrElse _outplan.IsDisposed = True Then
            _outplan = New FrmInOutPlan("out")
        End If
        Me.AddOwnedForm(_outplan)
        _outplan.Show()
    End Sub
    Private Sub MenuAddIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAddIn.Click
        ' The record, fund, statistics, bank and lending menus below carry no CuserRight check.
        If _inlog Is Nothing OrElse _inlog.IsDisposed = True Then
            _inlog = New FrmInOutLog("in")
        End If
        Me.AddOwnedForm(_inlog)
        _inlog.Show()
    End Sub

    Private Sub MenuAddOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAddOut.Click
        If _outlog Is Nothing OrElse _outlog.IsDisposed = True Then
            _outlog = New FrmInOutLog("out")
        End If
        Me.AddOwnedForm(_outlog)
        _outlog.Show()
    End Sub

#End Region

#Region "基金"

    Private Sub MenuFund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFund.Click
        If _fundinfo Is Nothing OrElse _fundinfo.IsDisposed = True Then
            _fundinfo = New FrmFundInfo
        End If
        Me.AddOwnedForm(_fundinfo)
        _fundinfo.Show()
    End Sub


    Private Sub MenuFundIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFundIn.Click
        If _fundin Is Nothing OrElse _fundin.IsDisposed = True Then
            _fundin = New FrmFundInOut("in")
        End If
        Me.AddOwnedForm(_fundin)
        _fundin.Show()
    End Sub

    Private Sub MenuFundOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFundOut.Click
        If _fundout Is Nothing OrElse _fundout.IsDisposed = True Then
            _fundout = New FrmFundInOut("out")
        End If
        Me.AddOwnedForm(_fundout)
        _fundout.Show()
    End Sub
#End Region

#Region "统计"

    Private Sub MenuInAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuInAN.Click
        If _Incount Is Nothing OrElse _Incount.IsDisposed = True Then
            _Incount = New FrmInOutCount("in")
        End If
        Me.AddOwnedForm(_Incount)
        _Incount.Show()
    End Sub

    Private Sub MenuOutAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOutAN.Click
        If _outcount Is Nothing OrElse _outcount.IsDisposed = True Then
            _outcount = New FrmInOutCount("out")
        End If
        Me.AddOwnedForm(_outcount)
        _outcount.Show()
    End Sub

#End Region


    Private Sub MenuPubPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuPubPlan.Click
        If _planpub Is Nothing OrElse _planpub.IsDisposed = True Then
            _planpub = New FrmPubPlan()
        End If
        Me.AddOwnedForm(_planpub)
        _planpub.Show()
    End Sub

    Private Sub inmonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inmonth.SelectedIndexChanged
        Try
            ' SelectedIndex is -1 when nothing is selected, and then nothing is loaded.
            If Me.inmonth.SelectedIndex <> -1 Then

                Dim dttmp As DataTable
                ' A plan saved for this month in plan_month comes first, and its number column
                ' names the plan passed to Getin. Single quotes in the month text are doubled so
                ' they cannot end the SQL literal.
                dttmp = mdb.RunSelect("select * From plan_month where months='" & Replace(CStr(Me.inmonth.SelectedItem), "'", "''") & "' and types='收入预算'", "dttmp")
                If dttmp.Rows.Count > 0 Then
                    Getin(Me.inmonth.SelectedItem, dttmp.Rows(0)("number"))
                Else
                    Dim dttem As DataTable
                    ' Otherwise the default income plan is used. If there is none, the month's
                    ' items and actuals are loaded with no plan.
                    dttem = mdb.RunSelect("select * From planmain where defaultplan=1 and plantype='in'", "dttmp")
                    If dttem.Rows.Count > 0 Then
                        Getin(Me.inmonth.SelectedItem, dttem.Rows(0)("bh"))
                    Else
                        Getin(Me.inmonth.SelectedItem, "")
                    End If
                End If
                ' ShowIn runs after Getin in every branch, so it displays whichever plan was
                ' loaded.
                ShowIn()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub outmonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles outmonth.SelectedIndexChanged
        Try
            If Me.outmonth.SelectedIndex <> -1 Then

                Dim dttmp As DataTable
                ' Mirrors the income handler, using 支出预算 in plan_month and plantype 'out' for the
                ' default plan.
                dttmp = mdb.RunSelect("select * from plan_month where months='" & Replace(CStr(Me.outmonth.SelectedItem), "'", "''") & "' and types='支出预算'", "dttmp")
                If dttmp.Rows.Count > 0 Then
                    GetOut(outmonth.SelectedItem, dttmp.Rows(0)("number"))
                Else
                    Dim dttem As DataTable
                    dttem = mdb.RunSelect("select * From planmain where defaultplan=1 and plantype='out'", "dttmp")
                    If dttem.Rows.Count > 0 Then
                        GetOut(outmonth.SelectedItem, dttem.Rows(0)("bh"))
                    Else
                        GetOut(outmonth.SelectedItem, "")
                    End If
                End If
                ShowOut()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

#Region "按钮区"

    Private Sub MenuReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuReset.Click
        If CuserRight = 0 Then Exit Sub
        ' After confirmation the listed account, plan, log, lending, settlement and reminder
        ' tables are emptied.
        If MsgBox("警告：该操作将删除系统内除 [用户资料] 及 [收支项目] 外的所有数据，是否继续？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            mdb.RunInsertOrDelete("delete *  from bankinfo")
            mdb.RunInsertOrDelete("delete * from bankinout_log")
            mdb.RunInsertOrDelete("delete * from fundinfo")
            mdb.RunInsertOrDelete("delete * From fundlog")
            ' cashcharge is zeroed rather than emptied, so the cash edit's UPDATE still has a row
            ' to change.
            mdb.RunInsertOrDelete("update cashcharge set moneys=0")

            mdb.RunInsertOrDelete("delete * From inout_log")
            mdb.RunInsertOrDelete("delete * from inoutcharge")
            mdb.RunInsertOrDelete("delete * From plan_month")
            mdb.RunInsertOrDelete("delete * From plandetails")
            mdb.RunInsertOrDelete("delete * From planmain")
            mdb.RunInsertOrDelete("delete * From syslog")
            mdb.RunInsertOrDelete("delete * from BankChange")
            mdb.RunInsertOrDelete("delete * from lend")

            ' Each statement runs on its own with no transaction. A failing delete shows a message
            ' and the remaining ones still run.
            mdb.RunInsertOrDelete("delete from QingZhang")
            mdb.RunInsertOrDelete("delete from ShortDeal")
            mdb.RunInsertOrDelete("delete from ShortPay")
            mdb.RunInsertOrDelete("delete from Prompt")
            ' Setting ISchange leaves the timer to refresh the panels and totals instead of doing
            ' it here.
            ISchange = True

        End If
    End Sub

    Private Sub Menuback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menuback.Click
        Process.Start("mailto:feedback@mail.example")
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        Dim about As FrmAbout = New FrmAbout()
        about.ShowDialog()
    End Sub

    Private Sub P1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Process.Start("IEXPLORE.EXE", "http://www.pceggs.cn/REFERRAL_ID/")
    End Sub


    Private Sub Menuexplan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menuexplan.Click
        Dim str As String = Application.StartupPath + "\Help.htm"
        ' The help page is handed to the shell only if it exists beside the executable; otherwise
        ' an information box is shown.
        If File.Exists(str) Then
            Process.Start(str)
        Else
            MsgBox("幫助文件不存在！", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub Menuupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Process.Start("IEXPLORE.EXE", "http://www.2345.com/?REFERRAL_ID")
    End Sub

    Private Sub MenuExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuExcel.Click
        Dim exce As FrmExcelInPort
        exce = New FrmExcelInPort
        ' Import, backup and about windows open modally with a new instance each time, so the main
        ' window waits until they close.
        exce.ShowDialog()

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim Sbackup As FrmRe_Backup
        Sbackup = New FrmRe_Backup()
        Sbackup.ShowDialog()

    End Sub

#End Region

    Private Sub MenuLend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLend.Click
        If _lendm Is Nothing OrElse _lendm.IsDisposed = True Then
            _lendm = New FrmLend()
        End If
        Me.AddOwnedForm(_lendm)
        _lendm.Show()
    End Sub

    Private Sub MenuBankIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBankIn.Click
        If _bankin Is Nothing OrElse _bankin.IsDisposed = True Then
            _bankin = New FrmBankInOut("in")
        End If
        Me.AddOwnedForm(_bankin)
        _bankin.Show()
    End Sub

    Private Sub MenuBankOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBankOut.Click
        If _bankout Is Nothing OrElse _bankout.IsDisposed = True Then
            _bankout = New FrmBankInOut("out")
        End If
        Me.AddOwnedForm(_bankout)
        _bankout.Show()
    End Sub

    Private Sub MenuChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuChange.Click
        If _bankchange Is Nothing OrElse _bankchange.IsDisposed = True Then
            _bankchange = New FrmBankChange()
        End If
        Me.AddOwnedForm(_bankchange)
        _bankchange.Show()
    End Sub

    Private Sub MenuMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMove.Click
        ' The migration form opens only after the user confirms; the clearing the warning
        ' describes is not done in this handler.
        If MsgBox("警告：数据迁移将把旧系统中的所有资料移入当前系统中！" & vbCrLf & vbCrLf & _
               "如果当前系统已保存任何资料，都将被清除！是否继续？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If _dbmove Is Nothing OrElse _dbmove.IsDisposed = True Then
                _dbmove = New FrmDBMove()
            End If
            Me.AddOwnedForm(_dbmove)
            _dbmove.Show()
        End If
    End Sub

    Private Sub inname3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inname3.Click

    End Sub

    Private Sub NoteBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoteBook.Click

        If Stext Is Nothing OrElse Stext.IsDisposed = True Then
            Stext = New Frm_NoteBook()
        End If
        Me.AddOwnedForm(Stext)
        Stext.Show()
    End Sub

#Region "网站推荐菜单"
    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Process.Start("IEXPLORE.EXE", "http://www.pceggs.cn/REFERRAL_ID/")
    End Sub

    Private Sub lnkGet_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start("IEXPLORE.EXE", "http://wpa.qq.com/msgrd?V=1&Uin=123456789")
    End Sub

#End Region

    Private Sub Mbenifit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mbenifit.Click
        If _benifit Is Nothing OrElse _benifit.IsDisposed = True Then
            _benifit = New Frm_FundAny()
        End If
        Me.AddOwnedForm(_benifit)
        _benifit.Show()
    End Sub

    Private Sub MshortPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MshortPay.Click
        Dim tpay As Frm_ShortPay
        ' A new form is created on every click, unlike the single-instance menus, so several can
        ' be open at once; Nothing is passed as the second argument.
        tpay = New Frm_ShortPay("out", Nothing)
        Me.AddOwnedForm(tpay)
        tpay.Show()
    End Sub

    Private Sub MshortIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MshortIn.Click
        Dim tpay As Frm_ShortPay
        tpay = New Frm_ShortPay("in", Nothing)
        Me.AddOwnedForm(tpay)
        tpay.Show()
    End Sub

    ''' <summary>
    ''' Double-clicking the cash figure overlays an edit box preloaded with the current amount and
    ''' fully selected, ready for typing.
    ''' </summary>
    Private Sub cash_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cash.DoubleClick
        txtcash.Visible = True
        txtcash.Text = cash.Text
        txtcash.Focus()
        txtcash.SelectAll()

    End Sub

    Private Sub txtcash_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcash.KeyDown
        ' Escape discards the edit and hides the box without saving.
        If e.KeyCode = Keys.Escape Then
            txtcash.Text = ""
            txtcash.Visible = False
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            ' Only a positive value is saved. Zero, negative or non-numeric text (Val("abc") is 0)
            ' leaves the box open. Val reads the leading number, so "12.5元" saves 12.5.
            If Val(txtcash.Text) > 0 Then
                ' The UPDATE has no WHERE clause, so every row in cashcharge gets the new amount;
                ' the totals are then reloaded to show it.
                mdb.RunInsertOrDelete("update cashcharge set moneys=" & Val(txtcash.Text))
                txtcash.Visible = False
                GetAndShowTotal()
            End If
        End If
    End Sub

    Private Sub Mqing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mqing.Click
        Dim qing As Frm_QingZhang
        qing = New Frm_QingZhang()
        qing.ShowDialog()
    End Sub

    Private Sub Mqingok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mqingok.Click
        If MsgBox("确定要将当前现金和银行存款总额存入清帐记录表吗?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ' Today's settlement row is deleted first, so repeating the action on one day replaces
            ' that row instead of adding another.
            mdb.RunInsertOrDelete("delete from qingzhang where dates='" & Format(Today, "yyyy-MM-dd") & "'")
            ' The bank total is cut to two decimals: 1234.567 × 100 = 123456.7, CInt rounds to
            ' 123457, and dividing by 100 gives 1234.57. CInt uses banker's rounding on exact .5
            ' values.
            mdb.RunInsertOrDelete("insert into qingzhang values('" & Format(Today, "yyyy-MM-dd") & "'," & Val(cash.Text) & "," & CInt(Val(bank.Text) * 100) / 100 & ")")
        End If
    End Sub

    Private Sub Mprompt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mprompt.Click
        Dim prompt As Frm_Prompt
        prompt = New Frm_Prompt()
        Me.AddOwnedForm(prompt)
        prompt.Show()

    End Sub

    Private Sub timflash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timflash.Tick
        ' Each tick flips Myflash, so the title alternates red and brown and one full flash spans
        ' two ticks.
        Myflash = Not Myflash
        If Myflash Then
            lbltitle.ForeColor = Color.Red
        Else
            lbltitle.ForeColor = Color.Brown
        End If
    End Sub

    Private Sub lbltitle_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbltitle.LinkClicked
        Process.Start("http://www.2345.com/?REFERRAL_ID")
    End Sub

End Class
