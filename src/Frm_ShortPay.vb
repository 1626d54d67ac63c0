' Records temporary collections and payments and then settles them against later entries. The form
' runs in one of four modes chosen by the string passed to the constructor. "in" and "out"
' register open shortpay rows with status 0. "dealin" and "dealout" record shortdeal rows linked
' to one such shortpay row through its autoid. Every entry or deletion also moves the cashcharge
' total or the balance of one bankinfo account. GetDatas must run before ShowText, because
' ShowText rebuilds the list and Itotal from DTmain, and the OK and settle handlers then compare
' Itotal against the linked row's moneys.
Option Strict Off

Public Class Frm_ShortPay
    ''' <summary>
    ''' Every query and update in the form goes through this object's RunSelect and
    ''' RunInsertOrDelete.
    ''' </summary>
    Dim mdb As New DB_Access
    ''' <summary>
    ''' DTmain holds the rows shown in lvw1, in the same order. Opentype is "in", "out", "dealin" or
    ''' "dealout" and selects both the SQL and the sign of each balance change.
    ''' </summary>
    Dim DTmain As New DataTable, Opentype As String

    ''' <summary>
    ''' Used only in the deal modes: the shortpay row being settled. Its autoid links the shortdeal
    ''' rows, and its moneys is the target that Itotal is compared to.
    ''' </summary>
    Dim drdeal As DataRow
    ''' <summary>
    ''' The sum of moneys over DTmain. ShowText recomputes it on every call, so it is stale until
    ''' GetDatas and ShowText have run after a change.
    ''' </summary>
    Dim Itotal As Decimal
    ''' <summary>
    ''' The shortpay row argument is read only in the deal modes, so the other modes may pass any
    ''' value.
    ''' </summary>
    Public Sub New(ByVal _opentype As String, ByVal _dr As DataRow)
        MyBase.New()
        '
        '此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        Opentype = _opentype
        drdeal = _dr
        '
        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    Private Sub Frm_ShortPay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load '窗体加载
        Dim dt, dt1, dt2 As DataTable
        Dim drs, dr As DataRow
        ' "in" and "dealout" offer income items, and "out" and "dealin" offer expense items. The
        ' registration modes hide MdealOver and the deal modes hide Mdeal, so each mode sees only
        ' its own menu action.
        If Opentype = "in" Then
            Me.Text = "暂时代收登记"
            dt1 = mdb.RunSelect("select * from inout_item where belongtype='收入' order by bh", "dttmp")
            If dt1.Rows.Count > 0 Then
                For Each drs In dt1.Rows
                    Me.cmbitem.Items.Add(drs("names"))
                Next
                ' Setting the index raises cmbitem_SelectedIndexChanged, which moves focus to the
                ' amount box.
                Me.cmbitem.SelectedIndex = 0
            End If
            Me.MdealOver.Visible = False
        ElseIf Opentype = "out" Then
            Me.Text = "暂时代付登记"
            dt1 = mdb.RunSelect("select * from inout_item where belongtype='支出' order by bh", "dttmp")
            If dt1.Rows.Count > 0 Then
                For Each drs In dt1.Rows
                    Me.cmbitem.Items.Add(drs("names"))
                Next
                Me.cmbitem.SelectedIndex = 0
            End If
            Me.MdealOver.Visible = False
        ElseIf Opentype = "dealin" Then
            Me.Text = "暂收款处理"
            dt2 = mdb.RunSelect("select * from inout_item where belongtype='支出' order by bh", "dttmp")
            If dt2.Rows.Count > 0 Then
                For Each dr In dt2.Rows
                    Me.cmbitem.Items.Add(dr("names"))
                Next
                Me.cmbitem.SelectedIndex = 0
            End If
            Me.Mdeal.Visible = False
        ElseIf Opentype = "dealout" Then
            Me.Text = "暂付款处理"
            dt2 = mdb.RunSelect("select * from inout_item where belongtype='收入' order by bh", "dttmp")
            If dt2.Rows.Count > 0 Then
                For Each dr In dt2.Rows
                    Me.cmbitem.Items.Add(dr("names"))
                Next
                Me.cmbitem.SelectedIndex = 0
            End If
            Me.Mdeal.Visible = False
        End If
        ' With no bank accounts, the bank option and account list are disabled, so an entry can
        ' only be recorded as cash.
        dt = mdb.RunSelect("select * from bankinfo", "dttmp")
        If dt.Rows.Count > 0 Then
            For Each dr In dt.Rows
                Me.cmbbank.Items.Add(dr("account"))
            Next
            Me.Rbank.Enabled = True
            Me.cmbbank.Enabled = True
        Else
            Me.Rbank.Enabled = False
            Me.cmbbank.Enabled = False
        End If
        Me.txtname.Text = CuserName
        Me.dtdate.Value = Today
        ' Loads and displays the rows for the current mode, which also sets Itotal before any
        ' settle check.
        GetDatas()
        ShowText()
    End Sub
    Friend Sub GetDatas()
        ' DTmain is cleared and then replaced. If Opentype matches no branch, it stays an empty
        ' table and ShowText reports no records.
        DTmain.Clear()
        If Opentype = "in" Then
            DTmain = mdb.RunSelect("select * from shortpay where types='in' and status=0 order by dates desc", "dttmp")
        ElseIf Opentype = "out" Then
            DTmain = mdb.RunSelect("select * from shortpay where types='out' and status=0 order by dates desc", "dttmp")
        ElseIf Opentype = "dealin" Then
            ' drdeal must be set here, because its autoid is concatenated straight into the SQL.
            ' "dealin" lists the spending ('out') entries made against a temporary receipt, and
            ' "dealout" the income ('in') entries made against a temporary payment.
            DTmain = mdb.RunSelect("select * from shortdeal where id=" & drdeal("autoid") & " and types='out'", "dttmp")
        ElseIf Opentype = "dealout" Then
            DTmain = mdb.RunSelect("select * from shortdeal where id=" & drdeal("autoid") & " and types='in'", "dttmp")
        End If
    End Sub
    Friend Sub ShowText()
        Dim dr As DataRow, ITm As ListViewItem
        Try
            ' Itotal and the list are rebuilt from scratch. For example, rows of 30 and 20.5 give
            ' Itotal 50.5.
            Itotal = 0
            lvw1.Items.Clear()
            If DTmain.Rows.Count > 0 Then
                For Each dr In DTmain.Rows
                    ' Columns follow the order dates, operator, item, amount, pay type, memo.
                    ' Items are added in DTmain order, which MenuDEL, Mdeal and MorderClear rely
                    ' on when they map a list index back to a row.
                    ITm = New ListViewItem
                    ITm.Text = dr("dates")
                    ITm.SubItems.Add(dr("operator"))
                    ITm.SubItems.Add(dr("itemname"))
                    ITm.SubItems.Add(dr("moneys"))
                    ITm.SubItems.Add(dr("paytype"))
                    ITm.SubItems.Add(dr("memos"))
                    lvw1.Items.Add(ITm)
                    Itotal += dr("moneys")
                Next
                If Opentype = "in" Then
                    sta1.Panels.Item(0).Text = "共有代收记录项： " & DTmain.Rows.Count & " 总金额：" & Itotal
                ElseIf Opentype = "out" Then
                    sta1.Panels.Item(0).Text = "共有代付记录项： " & DTmain.Rows.Count & " 总金额：" & Itotal
                Else
                    sta1.Panels.Item(0).Text = "共有收支记录项： " & DTmain.Rows.Count & " 总金额：" & Itotal
                End If
            Else
                sta1.Panels.Item(0).Text = "没有任何记录！"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub txtmoney_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmoney.LostFocus
        ' Val keeps only the leading number, so "12.5abc" becomes 12.5 and "abc" becomes 0.
        Me.txtmoney.Text = Val(Me.txtmoney.Text)
    End Sub
    Private Function SqlText(ByVal value As Object) As String
        ' Concatenating with "" turns Nothing into an empty string, and each single quote is
        ' doubled before the value is placed inside a quoted SQL literal.
        Return Replace("" & value, "'", "''")
    End Function
    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click '取消
        Close()
    End Sub
    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click  '确定
        Dim cardno, paytype As String, ChangeBz As DialogResult
        ' Only an amount that parses to exactly zero is rejected here.
        If Val(Me.txtmoney.Text) = 0 Then
            MsgBox("请输入收支项目的金额！", MsgBoxStyle.Exclamation)
            Me.txtmoney.Focus() : txtmoney.SelectAll() : Exit Sub
        End If
        If Rbank.Checked Then
            If cmbbank.SelectedItem Is Nothing Then
                MsgBox("请选择银行帐号！", MsgBoxStyle.Exclamation)
                Me.cmbbank.Focus() : Exit Sub
            End If
        End If

        ' The stored paytype text must match the literal that MenuDEL compares against to choose
        ' cash or bank when it reverses a deletion.
        If Rcash.Checked Then
            paytype = "现金" : cardno = ""
        Else
            paytype = "银行卡" : cardno = cmbbank.SelectedItem
        End If
        ' The balance sign depends on the mode: "in" and "dealout" add the amount, and "out" and
        ' "dealin" subtract it. MenuDEL applies the opposite sign when it deletes a row.
        If Opentype = "in" Then
            mdb.RunInsertOrDelete("insert into shortpay (dates,operator,itemname,moneys,paytype,cardno,types,status,memos) values('" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text) & "','" & SqlText(cmbitem.SelectedItem) & "'," & Val(Me.txtmoney.Text) & ",'" & paytype & "','" & SqlText(cardno) & "','in',0,'" & Replace(Me.txtmemo.Text, "'", "''") & "')")
            If Rcash.Checked Then
                mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & Val(txtmoney.Text))
            Else
                mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & Val(txtmoney.Text) & " where account='" & SqlText(cmbbank.SelectedItem) & "'")
            End If
        ElseIf Opentype = "out" Then
            mdb.RunInsertOrDelete("insert into shortpay (dates,operator,itemname,moneys,paytype,cardno,types,status,memos) values('" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text) & "','" & SqlText(cmbitem.SelectedItem) & "'," & Val(Me.txtmoney.Text) & ",'" & paytype & "','" & SqlText(cardno) & "','out',0,'" & Replace(Me.txtmemo.Text, "'", "''") & "')")
            If Rcash.Checked Then
                mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & Val(txtmoney.Text))
            Else
                mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & Val(txtmoney.Text) & " where account='" & SqlText(cmbbank.SelectedItem) & "'")
            End If
        ElseIf Opentype = "dealin" Then
            mdb.RunInsertOrDelete("insert into shortdeal (dates,operator,itemname,moneys,paytype,cardno,types,memos,id) values('" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text) & "','" & SqlText(cmbitem.SelectedItem) & "'," & Val(Me.txtmoney.Text) & ",'" & paytype & "','" & SqlText(cardno) & "','out','" & Replace(Me.txtmemo.Text, "'", "''") & "'," & drdeal("autoid") & ")")
            If Rcash.Checked Then
                mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & Val(txtmoney.Text))
            Else
                mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & Val(txtmoney.Text) & " where account='" & SqlText(cmbbank.SelectedItem) & "'")
            End If
            ' Reloading makes Itotal include the entry just inserted. For example, a receipt of
            ' 100 with earlier entries of 60 and a new entry of 40 gives 100, which matches and
            ' triggers the settle prompt.
            GetDatas()
            ShowText()
            If Itotal = drdeal("moneys") Then
                ChangeBz = MsgBox("预收与支出刚好相等,是否结清该笔预收帐?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If ChangeBz = DialogResult.Yes Then
                    ' Status 1 drops the row from the "in" and "out" lists, because those queries
                    ' select only status 0.
                    mdb.RunInsertOrDelete("update shortpay set status=1 where autoid=" & drdeal("autoid"))
                    Me.Close()
                End If
            End If
        ElseIf Opentype = "dealout" Then
            mdb.RunInsertOrDelete("insert into shortdeal (dates,operator,itemname,moneys,paytype,cardno,types,memos,id) values('" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text) & "','" & SqlText(cmbitem.SelectedItem) & "'," & Val(Me.txtmoney.Text) & ",'" & paytype & "','" & SqlText(cardno) & "','in','" & Replace(Me.txtmemo.Text, "'", "''") & "'," & drdeal("autoid") & ")")
            If Rcash.Checked Then
                mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & Val(txtmoney.Text))
            Else
                mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & Val(txtmoney.Text) & " where account='" & SqlText(cmbbank.SelectedItem) & "'")
            End If
            GetDatas()
            ShowText()
            If Itotal = drdeal("moneys") Then
                ChangeBz = MsgBox("预付与收入刚好相等,是否结清该笔预付帐?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If ChangeBz = DialogResult.Yes Then
                    mdb.RunInsertOrDelete("update shortpay set status=1 where autoid=" & drdeal("autoid"))
                    Me.Close()
                End If
            End If
        End If
        ' This point is reached in every mode once validation passes, so the main form is always
        ' told that the ledger data changed.
        MainForm.ISchange = True '标记登帐数据是否已变动
        Me.Close()
    End Sub
    Private Sub cmbitem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbitem.SelectedIndexChanged
        txtmoney.Focus()
        txtmoney.SelectAll()
    End Sub

    Private Sub cmbbank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbbank.SelectedIndexChanged
        ' Picking an account switches the payment type to bank, so the account and the pay type
        ' cannot disagree.
        Me.Rbank.Checked = True
        txtmemo.Focus()
    End Sub

    ''' <summary>
    ''' The list index maps to a DTmain row only because ShowText adds items in DTmain order and the
    ''' list is never re-sorted.
    ''' </summary>
    Private Sub MenuDEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDEL.Click
        Dim dr As DataRow, ua As Short
        If Me.lvw1.SelectedItems.Count > 0 Then
            ' Reads the row behind the first selected item, relying on the list and DTmain sharing
            ' the same order.
            dr = DTmain.Rows(Me.lvw1.SelectedItems.Item(0).Index)
            If Opentype = "in" OrElse Opentype = "out" Then
                ua = mdb.RunInsertOrDelete("delete from shortpay where autoid=" & dr("autoid"))
                ' A result of zero means nothing was deleted, so the balances are left untouched.
                If ua = 0 Then Exit Sub
            Else
                ua = mdb.RunInsertOrDelete("delete from shortdeal where autoid=" & dr("autoid"))
                If ua = 0 Then Exit Sub
            End If
            ' Reverses the balance change made when the row was entered. The row's own paytype and
            ' cardno are used, not the current form controls.
            If Opentype = "in" OrElse Opentype = "dealout" Then
                If dr("paytype") = "现金" Then
                    mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & dr("moneys"))
                Else
                    mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & dr("moneys") & " where account='" & SqlText(dr("cardno")) & "'")
                End If
            ElseIf Opentype = "out" OrElse Opentype = "dealin" Then
                If dr("paytype") = "现金" Then
                    mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & dr("moneys"))
                Else
                    mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & dr("moneys") & " where account='" & SqlText(dr("cardno")) & "'")
                End If
            End If
        End If
        ' Runs even when nothing is selected, so the list is reloaded in every case.
        MainForm.ISchange = True '标记登帐数据是否已变动
        GetDatas()
        ShowText()
    End Sub

    ''' <summary>
    ''' Opens a new instance in the matching deal mode for the selected open row. BeginInvoke defers
    ''' this form's Close until the click handler has returned.
    ''' </summary>
    Private Sub Mdeal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mdeal.Click
        Dim frmin As Frm_ShortPay, frmout As Frm_ShortPay
        If Me.lvw1.SelectedItems.Count > 0 Then
            If Opentype = "in" Then
                frmin = New Frm_ShortPay("dealin", DTmain.Rows(Me.lvw1.SelectedItems.Item(0).Index))
                frmin.Show() : Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))

            ElseIf Opentype = "out" Then
                frmout = New Frm_ShortPay("dealout", DTmain.Rows(Me.lvw1.SelectedItems.Item(0).Index))
                frmout.Show() : Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares the settled total with the original amount. An exact match settles the row
    ''' directly. A difference opens FrmInOutLog for the gap, passing the shortpay row along.
    ''' </summary>
    Private Sub MdealOver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MdealOver.Click
        Dim ChangeBz As DialogResult, frmin As FrmInOutLog, frmout As FrmInOutLog
        If Opentype = "dealin" Then
            ' In "dealin", spending above the receipt opens an expense entry for the excess, and
            ' spending below it opens an income entry for the remainder.
            If Itotal = drdeal("moneys") Then
                ChangeBz = MsgBox("预收与支出刚好相等,是否结清该笔预收帐?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If ChangeBz = DialogResult.Yes Then
                    mdb.RunInsertOrDelete("update shortpay set status=1 where autoid=" & drdeal("autoid"))
                    Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                End If
            ElseIf Itotal > drdeal("moneys") Then
                ChangeBz = MsgBox("支出多于预收,是否记为支出帐并结清该笔预收帐?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If ChangeBz = DialogResult.Yes Then
                    frmout = New FrmInOutLog("out", drdeal)
                    ' Multiplying by 100, rounding with CInt and dividing by 100 keeps two
                    ' decimals. For example, 120.456 - 100 = 20.456 becomes 2045.6, then 2046,
                    ' then 20.46. CInt rounds halves to even, so 0.125 becomes 12.5, then 12, then
                    ' 0.12. Both Text and Tag receive the value.
                    frmout.txtmoney.Text = CInt((Itotal - drdeal("moneys")) * 100) / 100
                    frmout.txtmoney.Tag = CInt((Itotal - drdeal("moneys")) * 100) / 100
                    frmout.Show() : Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                End If
            ElseIf Itotal < drdeal("moneys") Then
                ChangeBz = MsgBox("支出少于预收,是否记为收入帐并结清访笔预收帐?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If ChangeBz = DialogResult.Yes Then
                    frmin = New FrmInOutLog("in", drdeal)
                    frmin.txtmoney.Text = CInt((drdeal("moneys") - Itotal) * 100) / 100
                    frmin.txtmoney.Tag = CInt((drdeal("moneys") - Itotal) * 100) / 100
                    frmin.Show() : Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                End If
            End If
        ElseIf Opentype = "dealout" Then
            ' "dealout" mirrors "dealin": income below the payment opens an expense entry for the
            ' shortfall, and income above it opens an income entry for the excess.
            If Itotal = drdeal("moneys") Then
                ChangeBz = MsgBox("预付与收入刚好相等,是否结清该笔预收帐?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If ChangeBz = DialogResult.Yes Then
                    mdb.RunInsertOrDelete("update shortpay set status=1 where autoid=" & drdeal("autoid"))
                    Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                End If
            ElseIf Itotal < drdeal("moneys") Then
                ChangeBz = MsgBox("收入小于预付,是否记为支出帐并结清该笔预收帐?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If ChangeBz = DialogResult.Yes Then
                    frmout = New FrmInOutLog("out", drdeal)
                    frmout.txtmoney.Text = CInt((drdeal("moneys") - Itotal) * 100) / 100
                    frmout.txtmoney.Tag = CInt((drdeal("moneys") - Itotal) * 100) / 100
                    frmout.Show() : Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                End If
            ElseIf Itotal > drdeal("moneys") Then
                ChangeBz = MsgBox("收入大于预付,是否记为收入帐并结清访笔预付帐?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If ChangeBz = DialogResult.Yes Then
                    frmin = New FrmInOutLog("in", drdeal)
                    frmin.txtmoney.Text = CInt((Itotal - drdeal("moneys")) * 100) / 100
                    frmin.txtmoney.Tag = CInt((Itotal - drdeal("moneys")) * 100) / 100
                    frmin.Show() : Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks a row as settled whatever its totals, and changes no cash or bank balance.
    ''' </summary>
    Private Sub MorderClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MorderClear.Click
        Dim autoid As Integer, ChangeBz As DialogResult
        If Me.lvw1.SelectedItems.Count > 0 Then
            ' In the registration modes the selected row is cleared. In the deal modes the linked
            ' shortpay row is cleared, although a list item must still be selected before anything
            ' happens.
            If Opentype = "in" OrElse Opentype = "out" Then
                autoid = DTmain.Rows(Me.lvw1.SelectedItems.Item(0).Index)("autoid")
            ElseIf Opentype = "dealin" OrElse Opentype = "dealout" Then
                autoid = drdeal("autoid")
            End If
            ' If Opentype matched neither branch, autoid is still 0 when it is used in the update.
            ChangeBz = MsgBox("您真的要强行清掉该笔帐款吗?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If ChangeBz = DialogResult.Yes Then
                mdb.RunInsertOrDelete("update shortpay set status=1 where autoid=" & autoid)
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            End If
        End If
    End Sub

    Private Sub txtmemo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmemo.KeyDown
        ' Pressing Enter in the memo box submits the form exactly as the OK button does, including
        ' all of its validation.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            cmdok_Click(Nothing, Nothing)
        End If
    End Sub

End Class
