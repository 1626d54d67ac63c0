' Records income or expense entries and keeps the related balances and monthly item totals in
' step. The opentype string picks the mode: "in" means income and "out" means expense, and the
' mode sets the item category, the log type and which way balances move. On load the form fills
' the item and bank account lists and defaults the operator and date. GetDatas then loads the last
' 30 days of matching log rows into DT30days, and ShowText lists them. Confirming writes a log
' row, adjusts the cash or bank balance and adds to the month's item total; the context-menu
' delete reverses those adjustments for a listed row.
Option Explicit On
Imports System.Data.OleDb
Public Class FrmInOutLog
    ''' <summary>
    ''' Every query and update in the form goes through this one helper.
    ''' </summary>
    Dim mdb As New DB_Access
    ''' <summary>
    ''' Only "in" and "out" are handled; with any other value the load, query and save branches all
    ''' skip their work.
    ''' </summary>
    Dim Opentype As String
    ''' <summary>
    ''' Holds the rows shown in lvw1 in the same order, so a list index maps straight to a row here.
    ''' </summary>
    Dim DT30days As New DataTable
    ''' <summary>
    ''' Only the second constructor sets this. cmdok_Click reads its autoid when txtmoney.Tag is
    ''' positive, so that path needs the form built with a row.
    ''' </summary>
    Dim drdeal As DataRow
    Public Sub New(ByVal _opentype As String)
        MyBase.New()
        Me.InitializeComponent()
        Opentype = _opentype
    End Sub
    Public Sub New(ByVal _opentype As String, ByVal _dr As DataRow)
        MyBase.New()
        Me.InitializeComponent()
        Opentype = _opentype
        drdeal = _dr
    End Sub

#Region "Reader"
    ''' <summary>
    ''' Fills the item list with the income (收入) or expense (支出) items for the mode and the bank
    ''' list with every account number. When no account exists, the bank payment option is disabled.
    ''' </summary>
    Private Sub FrmInOutLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        If Opentype = "in" Then
            Me.Text = "收入登记"
            dt = mdb.RunSelect("select * from inout_item where belongtype='收入' order by bh", "dttmp")
        ElseIf Opentype = "out" Then
            Me.Text = "支出登记"
            dt = mdb.RunSelect("select * from inout_item where belongtype='支出' order by bh", "dttmp")
        End If
        If dt.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In dt.Rows
                cmbitem.Items.Add(dr("names"))
            Next
            ' Selecting the first item raises cmbitem_SelectedIndexChanged, which moves focus to
            ' the amount box.
            cmbitem.SelectedIndex = 0
        End If
        '加载银行列表
        Dim drt As DataTable = mdb.RunSelect("select * from bankinfo", "dttmp")
        If drt.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In drt.Rows
                cmbbank.Items.Add(dr("account"))
            Next
            Rbank.Enabled = True
            cmbbank.Enabled = True
        Else
            Rbank.Enabled = False
            cmbbank.Enabled = False
        End If
        txtname.Text = Start.CuserName
        dtdate.Value = Today
        ' ShowText only reads DT30days, so GetDatas has to run first.
        GetDatas()
        ShowText()
    End Sub
    Friend Sub GetDatas()
        ' The window counts back 30 days from the date in the picker, not from the current day.
        ' The cutoff is written as yyyy-MM-dd text and compared with the stored dates.
        DT30days.Clear()
        If Opentype = "in" Then
            DT30days = mdb.RunSelect("select * from inout_log where logtype='收入' and dates>='" & Format(CDate(dtdate.Value).AddDays(-30), "yyyy-MM-dd") & "' order by dates desc", "dttmp")
        ElseIf Opentype = "out" Then
            DT30days = mdb.RunSelect("select * from inout_log where logtype='支出' and dates>='" & Format(CDate(dtdate.Value).AddDays(-30), "yyyy-MM-dd") & "' order by dates desc", "dttmp")
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the list from DT30days with the columns date, operator, item, amount, pay type and
    ''' memo. The status bar shows the row count or a no-records message, and any error is shown in
    ''' a message box.
    ''' </summary>
    Friend Sub ShowText()
        Try
            lvw1.Items.Clear()
            If DT30days.Rows.Count > 0 Then
                For Each dr As DataRow In DT30days.Rows
                    Dim lvi As New ListViewItem
                    lvi.Text = dr("dates")
                    lvi.SubItems.Add(dr("operator"))
                    lvi.SubItems.Add(dr("itemname"))
                    lvi.SubItems.Add(dr("moneys"))
                    lvi.SubItems.Add(dr("paytype"))
                    lvi.SubItems.Add(dr("memos"))
                    lvw1.Items.Add(lvi)
                Next
                sta1.Panels(0).Text = "近30日共有收支记录项： " & DT30days.Rows.Count
            Else
                sta1.Panels(0).Text = "近30日没有任何收支记录！"
            End If
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal by doubling each quote, so it's becomes
    ''' it''s. Nothing and DBNull become an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function
#End Region

#Region "Text"
    Private Sub txtmoney_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmoney.LostFocus
        ' Val keeps only the leading number, so "12.5abc" becomes 12.5 and "abc" becomes 0.
        txtmoney.Text = Val(txtmoney.Text)
    End Sub
#End Region

#Region "Button"
    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub
    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        ' An empty, zero or non-numeric amount stops the save here.
        If Val(txtmoney.Text) = 0 Then
            MsgBox("请输入收支项目的金额！", MsgBoxStyle.Exclamation)
            txtmoney.Focus()
            txtmoney.SelectAll()
            Exit Sub
        End If
        If Rbank.Checked = True Then
            If cmbbank.SelectedItem Is Nothing Then
                MsgBox("请选择银行帐号！", MsgBoxStyle.Exclamation)
                cmbbank.Focus()
                Exit Sub
            End If
        End If
        ' A nonzero Tag holds a preset calculated amount. When the typed amount differs from it,
        ' the user must confirm before saving.
        If Val(txtmoney.Tag) <> 0 Then
            If Val(txtmoney.Text) <> Val(txtmoney.Tag) Then
                If MsgBox("当前金额与自动计算金额不符,是否继续?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
            End If
        End If

        ' Year and month as six digits, used unquoted as the numeric month key of inoutcharge.
        Dim s_date As String = Format(CDate(dtdate.Value), "yyyyMM")
        Dim paytype As String, cardno As String
        ' Cash stores 现金 with an empty card number; bank stores 银行卡 with the selected account.
        If Rcash.Checked Then
            paytype = "现金" : cardno = ""
        Else
            paytype = "银行卡" : cardno = cmbbank.SelectedItem
        End If
        If Opentype = "in" Then
            ' The date goes in as the picker's display text, and the amount as the Val number
            ' without quotes.
            mdb.RunInsertOrDelete("insert into inout_log (dates,operator,itemname,moneys,paytype,cardno,logtype,memos) values('" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text) & "','" & SqlText(cmbitem.SelectedItem) & "'," & Val(txtmoney.Text) & ",'" & paytype & "','" & SqlText(cardno) & "','收入','" & SqlText(txtmemo.Text) & "')")
            If Rcash.Checked Then
                ' With a nonzero Tag the cash or bank balance is left unchanged, but the log row
                ' and the month total are still written.
                If Val(txtmoney.Tag) = 0 Then '未来自定时扣款
                    mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & Val(txtmoney.Text))
                End If
                ' Either adds to the month's existing total for this item and type or starts one.
                ' The insert gives values by position: month, amount, item, type.
                If mdb.RunSelect("select * from inoutcharge where months=" & s_date & " and items='" & SqlText(cmbitem.SelectedItem) & "' and types='收入'", "dttmp").Rows.Count > 0 Then
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys+" & Val(txtmoney.Text) & " where months=" & s_date & " and types='收入' and items='" & SqlText(cmbitem.SelectedItem) & "'")
                Else
                    mdb.RunInsertOrDelete("insert into inoutcharge values(" & s_date & "," & Val(txtmoney.Text) & ",'" & SqlText(cmbitem.SelectedItem) & "','收入')")
                End If
            Else
                If Val(txtmoney.Tag) = 0 Then '未来自定时扣款
                    mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & Val(txtmoney.Text) & " where account='" & SqlText(cmbbank.SelectedItem) & "'")
                End If
                If mdb.RunSelect("select * from inoutcharge where months=" & s_date & " and items='" & SqlText(cmbitem.SelectedItem) & "' and types='收入'", "dttmp").Rows.Count > 0 Then
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys+" & Val(txtmoney.Text) & " where months=" & s_date & " and types='收入' and items='" & SqlText(cmbitem.SelectedItem) & "'")
                Else
                    mdb.RunInsertOrDelete("insert into inoutcharge values(" & s_date & "," & Val(txtmoney.Text) & ",'" & SqlText(cmbitem.SelectedItem) & "','收入')")
                End If
            End If
        ElseIf Opentype = "out" Then
            mdb.RunInsertOrDelete("insert into inout_log (dates,operator,itemname,moneys,paytype,cardno,logtype,memos) values('" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text) & "','" & SqlText(cmbitem.SelectedItem) & "'," & Val(txtmoney.Text) & ",'" & paytype & "','" & SqlText(cardno) & "','支出','" & SqlText(txtmemo.Text) & "')")
            If Rcash.Checked Then
                If Val(txtmoney.Tag) = 0 Then '未来自定时扣款
                    ' Expenses lower the cash or bank balance. The month total still grows,
                    ' because totals are kept apart by type.
                    mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & Val(txtmoney.Text))
                End If
                If mdb.RunSelect("select * from inoutcharge where months=" & s_date & " and items='" & SqlText(cmbitem.SelectedItem) & "' and types='支出'", "dttmp").Rows.Count > 0 Then
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys+" & Val(txtmoney.Text) & " where months=" & s_date & " and types='支出' and items='" & SqlText(cmbitem.SelectedItem) & "'")
                Else
                    mdb.RunInsertOrDelete("insert into inoutcharge values(" & s_date & "," & Val(txtmoney.Text) & ",'" & SqlText(cmbitem.SelectedItem) & "','支出')")
                End If
            Else
                If Val(txtmoney.Tag) = 0 Then '未来自定时扣款
                    mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & Val(txtmoney.Text) & " where account='" & SqlText(cmbbank.SelectedItem) & "'")
                End If
                If mdb.RunSelect("select * from inoutcharge where months=" & s_date & " and items='" & SqlText(cmbitem.SelectedItem) & "' and types='支出'", "dttmp").Rows.Count > 0 Then
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys+" & Val(txtmoney.Text) & " where months=" & s_date & " and types='支出' and items='" & SqlText(cmbitem.SelectedItem) & "'")
                Else
                    mdb.RunInsertOrDelete("insert into inoutcharge values(" & s_date & "," & Val(txtmoney.Text) & ",'" & SqlText(cmbitem.SelectedItem) & "','支出')")
                End If
            End If
        End If

        ' A positive Tag marks the shortpay row from drdeal as settled (status 1). A negative Tag
        ' passes the checks above but skips this step.
        If Val(txtmoney.Tag) > 0 Then
            mdb.RunInsertOrDelete("update shortpay set status=1 where autoid=" & drdeal("autoid"))
        End If

        ' Signals the main form that stored data changed.
        MainForm.ISchange = True
        Me.Close()
    End Sub
    Private Sub cmbitem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbitem.SelectedIndexChanged
        txtmoney.Focus()
        txtmoney.SelectAll()
    End Sub
    Private Sub cmbbank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbbank.SelectedIndexChanged
        ' Picking an account also switches the payment option to bank.
        Rbank.Checked = True
        txtmemo.Focus()
    End Sub
#End Region

#Region "ContextMenu"
    ''' <summary>
    ''' Deletes the selected log row and undoes its effects: the cash or bank balance moves back and
    ''' the amount comes off that row's month total.
    ''' </summary>
    Private Sub MenuDEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDEL.Click
        If lvw1.SelectedItems.Count > 0 Then
            ' The list rows are added in DT30days order and the list allows only one selection, so
            ' the item index picks the same table row. Sorting or filtering the list view would
            ' make this delete a different entry.
            Dim dr As DataRow = DT30days.Rows(lvw1.SelectedItems(0).Index)
            ' When nothing was deleted, the method returns before any balance or total is touched.
            If mdb.RunInsertOrDelete("delete from inout_log where autoid=" & dr("autoid")) = 0 Then Exit Sub
            If Opentype = "in" Then
                ' For income the balance goes down by the row's amount; the expense branch below
                ' adds it back.
                If dr("paytype") = "现金" Then
                    mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & dr("moneys"))
                    ' The month key comes from the row's stored date, not the picker, so the total
                    ' for the right month is reduced.
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys-" & dr("moneys") & " where months=" & Format(CDate(dr("dates")), "yyyyMM") & " and types='收入' and items='" & SqlText(dr("itemname")) & "'")
                Else
                    ' The bank adjustment uses the account number saved on the log row.
                    mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & dr("moneys") & " where account='" & SqlText(dr("cardno")) & "'")
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys-" & dr("moneys") & " where months=" & Format(CDate(dr("dates")), "yyyyMM") & " and types='收入' and items='" & SqlText(dr("itemname")) & "'")
                End If
            ElseIf Opentype = "out" Then
                If dr("paytype") = "现金" Then
                    mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & dr("moneys"))
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys-" & dr("moneys") & " where months=" & Format(CDate(dr("dates")), "yyyyMM") & " and types='支出' and items='" & SqlText(dr("itemname")) & "'")
                Else
                    mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & dr("moneys") & " where account='" & SqlText(dr("cardno")) & "'")
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys-" & dr("moneys") & " where months=" & Format(CDate(dr("dates")), "yyyyMM") & " and types='支出' and items='" & SqlText(dr("itemname")) & "'")
                End If
            End If
            MainForm.ISchange = True
            ' Reloads from the database so the list and DT30days stay in the same order after the
            ' delete.
            GetDatas()
            ShowText()
        End If
    End Sub
#End Region

End Class
