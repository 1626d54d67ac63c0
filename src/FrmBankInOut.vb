''' <summary>
''' Records bank deposits or withdrawals, chosen by the mode string given to the constructor. On
''' load, the account list is filled from bankinfo. GetDatas then loads the last 180 days of log
''' rows of the matching type into DT180days, and ShowText draws them into lvw1, so GetDatas must
''' run before ShowText. Confirming writes a log row and then moves the amount between the bank
''' account's charge and the single cash balance. Deleting a row reverses that movement and reloads
''' the list. Both paths set MainForm.ISchange.
''' </summary>
Public Class FrmBankInOut
    Private mdb As New DB_Access
    ''' <summary>
    ''' "in" selects deposit mode; any other value gives withdrawal mode for the title, query,
    ''' status text and save logic.
    ''' </summary>
    Private Opentype As String
    ''' <summary>
    ''' Rows stay in the same order as the items of lvw1, which MenuDEL_Click relies on to map a
    ''' selected item to its row.
    ''' </summary>
    Private DT180days As New DataTable
    Public Sub New(ByVal _opentype As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Opentype = _opentype

    End Sub

    Private Sub FrmBankInOut_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT As DataTable
        ' The account text added here is later used as the match key in the log insert and the
        ' bankinfo updates.
        DT = mdb.RunSelect("select * from bankinfo", "dttmp")
        If DT.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In DT.Rows
                cmbbank.Items.Add(dr("account"))
            Next
        End If
        txtname.Text = Start.CuserName
        dtdate.Value = Today
        If Opentype = "in" Then
            Me.Text = "存款登记"
        Else
            Me.Text = "取款登记"
        End If
        Call GetDatas()
        Call ShowText()
    End Sub
    Friend Sub GetDatas()
        DT180days.Clear()
        If Opentype = "in" Then
            ' The cutoff is compared with a strict greater-than, so a row dated exactly 180 days
            ' before today is not shown.
            DT180days = mdb.RunSelect("select * from bankinout_log where dates>'" & Format(Today.AddDays(-180), "yyyy-MM-dd") & "' and types='存款' order by dates desc", "dttmp")
        Else
            DT180days = mdb.RunSelect("select * from bankinout_log where dates>'" & Format(Today.AddDays(-180), "yyyy-MM-dd") & "' and types='取款' order by dates desc", "dttmp")
        End If
    End Sub
    Friend Sub ShowText()
        ' Rebuilds lvw1 from scratch so a reload never duplicates items; the status panel shows
        ' either the row count or a no-records message.
        lvw1.Items.Clear()
        If DT180days.Rows.Count > 0 Then
            Dim dr As DataRow
            Dim itemx As ListViewItem
            For Each dr In DT180days.Rows
                itemx = New ListViewItem
                itemx.Text = dr("dates")
                itemx.SubItems.Add(dr("operator"))
                itemx.SubItems.Add(dr("types"))
                itemx.SubItems.Add(dr("account"))
                itemx.SubItems.Add(dr("moneys"))
                itemx.SubItems.Add(dr("memos"))
                lvw1.Items.Add(itemx)
            Next
            sta1.Panels(0).Text = "共有" & IIf(Opentype = "in", "存", "取") & "款记录： " & DT180days.Rows.Count
        Else
            sta1.Panels(0).Text = "没有任何" & IIf(Opentype = "in", "存", "取") & "款记录！"
        End If
    End Sub

    Private Sub cmbbank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbbank.SelectedIndexChanged
        txtmoney.Focus()
        txtmoney.SelectAll()
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub

    Private Sub cmdok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdok.Click
        If cmbbank.SelectedItem Is Nothing Then
            MsgBox("请先选择一个银行帐户！", MsgBoxStyle.Exclamation)
            Return
        End If
        ' Val reads only a leading number, so "abc" gives 0 and is rejected, while "12abc" is
        ' taken as 12.
        If Val(txtmoney.Text) = 0 Then
            MsgBox("请输入要操作的金额！", MsgBoxStyle.Exclamation)
            txtmoney.Focus()
            txtmoney.SelectAll()
            Return
        End If
        If Opentype = "in" Then
            '''''''''判断原有金额是否足够，不足则退出
            If mdb.RunSelect("select * from cashcharge", "dttmp") _
                    .Rows(0).Item("moneys") < Val(txtmoney.Text) Then
                MsgBox("您的现金余额小于存款金额，该操作无法完成！", MsgBoxStyle.Exclamation)
                Return
            End If
            ' The log row is written first, and a zero affected-row count returns before any
            ' balance is touched.
            If _
                mdb.RunInsertOrDelete( _
                    "insert into bankinout_log (dates,operator,account,types,moneys,memos) values('" _
                    & dtdate.Text & "','" & txtname.Text.Trim.Replace("'", "''") & "','" & CStr(cmbbank.SelectedItem).Replace("'", "''") & "','存款'," _
                    & Val(txtmoney.Text) & ",'" & txtmemo.Text.Trim.Replace("'", "''") & "')") = 0 Then
                Return
            End If
            ' The deposit raises the bank account's charge by the amount and lowers the cash
            ' balance by the same amount.
            mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & Val(txtmoney.Text) & " where account='" & CStr(cmbbank.SelectedItem).Replace("'", "''") & "'")

            mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & Val(txtmoney.Text))

        Else
            ' No balance check is made for a withdrawal; after the log insert, the bank charge
            ' drops and cash rises by the amount.
            If _
                mdb.RunInsertOrDelete( _
                    "insert into bankinout_log (dates,operator,account,types,moneys,memos) values('" _
                    & dtdate.Text & "','" & txtname.Text.Trim.Replace("'", "''") & "','" & CStr(cmbbank.SelectedItem).Replace("'", "''") & "','取款'," _
                    & Val(txtmoney.Text) & ",'" & txtmemo.Text.Trim.Replace("'", "''") & "')") = 0 Then
                Return
            End If
            mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & Val(txtmoney.Text) _
                    & " where account='" & CStr(cmbbank.SelectedItem).Replace("'", "''") & "'")

            mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & Val(txtmoney.Text))
        End If
        ' Flags the main form that balances changed, then closes without reloading this form's
        ' list.
        MainForm.ISchange = True
        Me.Close()
    End Sub

    Private Sub MenuDEL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuDEL.Click
        If lvw1.SelectedItems.Count = 0 Then
            Return
        Else
            Dim dr As DataRow
            ' The list view has no sorting and ShowText adds one item per row in table order, so
            ' the selected item's index is also its row index in DT180days.
            dr = DT180days.Rows.Item(lvw1.SelectedItems.Item(0).Index)
            ' Deletion undoes the original movement: a deposit takes the amount back out of the
            ' bank and returns it to cash, and a withdrawal does the reverse. Rows of any other
            ' type are neither deleted nor adjusted.
            If dr("types") = "存款" Then
                If mdb.RunInsertOrDelete("delete from bankinout_log where autoid=" & dr("autoid")) = 0 Then
                    Return
                End If
                mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & dr("moneys") & " where account='" & CStr(dr("account")).Replace("'", "''") & "'")
                mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & dr("moneys"))
            ElseIf dr("types") = "取款" Then
                If mdb.RunInsertOrDelete("delete from bankinout_log where autoid=" & dr("autoid")) = 0 Then
                    Return
                End If
                mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & dr("moneys") & " where account='" & CStr(dr("account")).Replace("'", "''") & "'")
                mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & dr("moneys"))
            End If

            ' Reloading after the change keeps DT180days and the lvw1 item indexes aligned for the
            ' next deletion.
            Call GetDatas()
            Call ShowText()
            MainForm.ISchange = True
        End If
    End Sub
End Class
