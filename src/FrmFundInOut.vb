Imports System.Data.OleDb
Public Class FrmFundInOut
    ''' <summary>
    ''' mdb does every query and update in this form, and FrmFundInOut builds the SQL text for each
    ''' one.
    ''' </summary>
    Private mdb As New DB_Access
    ''' <summary>
    ''' The rows stay in the same order as the items added to cmbitem, so cmbitem.SelectedIndex can
    ''' be used directly as a row index into DTfund.Rows.
    ''' </summary>
    Private DTfund As New DataTable
    Private Dtbank As New DataTable
    ''' <summary>
    ''' Holds the fundlog rows of the current operation type, newest first; ShowText adds one lvw1
    ''' item per row in this order, which MenuDEL_Click relies on to map a selected item back to its
    ''' row.
    ''' </summary>
    Private DTmain As New DataTable
    Public Sub New(ByVal _opentype As String)
        '创建窗体上的组件
        InitializeComponent()
        ' Opentype is expected to be "in" or "out"; it picks the title, which fundlog rows are
        ' listed, the czlx label written, and whether balances go down or up. Any other value
        ' leaves DTmain empty and makes cmdok_Click write nothing.
        Opentype = _opentype
    End Sub
    Private Opentype As String

    Private Sub FrmFundInOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DTfund = mdb.RunSelect("select * from fundinfo", "dttmp")
        Dtbank = mdb.RunSelect("select * from bankinfo", "dttmp")
        If Not DTfund Is Nothing Then
            For Each dr As DataRow In DTfund.Rows
                ' Each entry is dm, a space, then mc; cmbitem_SelectedIndexChanged takes the first
                ' six characters of this text back out as the dm.
                cmbitem.Items.Add(dr("dm") & " " & dr("mc"))
            Next
        End If
        If Not Dtbank Is Nothing Then
            For Each dr As DataRow In Dtbank.Rows
                cmbbank.Items.Add(dr("account"))
            Next
        End If
        dtdate.Value = Today
        txtname.Text = Start.CuserName
        If Opentype = "in" Then
            Me.Text = "证券买入"
        ElseIf Opentype = "out" Then
            Me.Text = "证券卖出"
        End If
        ' GetDatas must run before ShowText, because ShowText only reads DTmain.
        GetDatas()
        ShowText()
    End Sub
    Friend Sub GetDatas()
        If Opentype = "in" Then
            ' With neither "in" nor "out", DTmain is left as it was, so ShowText shows the empty
            ' table loaded at construction.
            DTmain.Clear()
            DTmain = mdb.RunSelect("select * from fundlog where czlx='买入' order by rq desc", "dttmp")
        ElseIf Opentype = "out" Then
            DTmain.Clear()
            DTmain = mdb.RunSelect("select * from fundlog where czlx='卖出' order by rq desc", "dttmp")
        End If
    End Sub
    Friend Sub ShowText()
        lvw1.Items.Clear()
        Try
            ' If a field cannot be converted partway through, the items added so far stay in lvw1
            ' and the Catch shows the message.
            If DTmain.Rows.Count > 0 Then
                Dim dr As DataRow
                Dim lvw As ListViewItem
                For Each dr In DTmain.Rows
                    lvw = New ListViewItem
                    lvw.Text = dr("rq")
                    lvw.SubItems.Add(dr("czy"))
                    lvw.SubItems.Add(dr("mc"))
                    lvw.SubItems.Add(dr("zje"))
                    lvw.SubItems.Add(dr("zffs"))
                    lvw.SubItems.Add(dr("bz"))
                    lvw1.Items.Add(lvw)
                Next
                sta1.Panels(0).Text = "共有交易记录数： " & DTmain.Rows.Count
            Else
                sta1.Panels(0).Text = "没有任何交易记录！"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        ' Both checks exit before anything is written, so a missing security or bank account
        ' leaves every table unchanged.
        If cmbitem.SelectedIndex = -1 Then
            MsgBox("请先选择证券名称！", MsgBoxStyle.Exclamation)
            cmbitem.Focus()
            Exit Sub
        End If
        If Rbank.Checked = True Then
            If cmbbank.SelectedIndex = -1 Then
                MsgBox("请先选择交易所用的银行帐户！", MsgBoxStyle.Exclamation)
                cmbbank.Focus()
                Exit Sub
            End If
        End If

        ' If neither radio button is checked, nothing is written, but the list is still refreshed
        ' and OK is still disabled below.
        If Rcash.Checked = True Then
            If Opentype = "in" Then
                ' Values are inserted by position: dm, mc, Val of txtmoney, Val of txtfe, Val of
                ' txttotal, date text, operator, the '买入' label, the payment label, memo. Val
                ' stops at the first non-numeric character, so "12.5x" gives 12.5 and "abc" gives
                ' 0.
                mdb.RunInsertOrDelete("insert into fundlog values('" & DTfund.Rows(cmbitem.SelectedIndex)("dm") & "','" & DTfund.Rows(cmbitem.SelectedIndex)("mc").ToString.Replace("'", "''") & "'," & Val(txtmoney.Text) & "," & Val(txtfe.Text) & "," & Val(txttotal.Text) & ",'" & dtdate.Text & "','" & txtname.Text.Trim.Replace("'", "''") & "','买入','现金','" & txtmemo.Text.Trim.Replace("'", "''") & "')")
                ' This UPDATE has no WHERE, so every cashcharge row is changed; a buy with a total
                ' of 1000 lowers moneys by 1000.
                mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & Val(txttotal.Text))
                mdb.RunInsertOrDelete("update fundinfo set fe=fe+" & Val(txtfe.Text) & " where dm='" & DTfund.Rows(cmbitem.SelectedIndex)("dm") & "'")
            ElseIf Opentype = "out" Then
                mdb.RunInsertOrDelete("insert into fundlog values('" & DTfund.Rows(cmbitem.SelectedIndex)("dm") & "','" & DTfund.Rows(cmbitem.SelectedIndex)("mc").ToString.Replace("'", "''") & "'," & Val(txtmoney.Text) & "," & Val(txtfe.Text) & "," & Val(txttotal.Text) & ",'" & dtdate.Text & "','" & txtname.Text.Trim.Replace("'", "''") & "','卖出','现金','" & txtmemo.Text.Trim.Replace("'", "''") & "')")
                ' A sale mirrors the buy: cash rises by the total and the security's fe falls by
                ' txtfe.
                mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & Val(txttotal.Text))
                mdb.RunInsertOrDelete("update fundinfo set fe=fe-" & Val(txtfe.Text) & " where dm='" & DTfund.Rows(cmbitem.SelectedIndex)("dm") & "'")
            End If
        ElseIf Rbank.Checked = True Then
            If Opentype = "in" Then
                mdb.RunInsertOrDelete("insert into fundlog values('" & DTfund.Rows(cmbitem.SelectedIndex)("dm") & "','" & DTfund.Rows(cmbitem.SelectedIndex)("mc").ToString.Replace("'", "''") & "'," & Val(txtmoney.Text) & "," & Val(txtfe.Text) & "," & Val(txttotal.Text) & ",'" & dtdate.Text & "','" & txtname.Text.Trim.Replace("'", "''") & "','买入','银行卡','" & txtmemo.Text.Trim.Replace("'", "''") & "')")
                ' In bank mode txtmemo holds the selected account text (see Rbank_CheckedChanged),
                ' so the memo field is the key that picks the bankinfo row.
                mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & Val(txttotal.Text) & " where account='" & txtmemo.Text.Trim.Replace("'", "''") & "'")
                mdb.RunInsertOrDelete("update fundinfo set fe=fe+" & Val(txtfe.Text) & " where dm='" & DTfund.Rows(cmbitem.SelectedIndex)("dm") & "'")
            ElseIf Opentype = "out" Then
                mdb.RunInsertOrDelete("insert into fundlog values('" & DTfund.Rows(cmbitem.SelectedIndex)("dm") & "','" & DTfund.Rows(cmbitem.SelectedIndex)("mc").ToString.Replace("'", "''") & "'," & Val(txtmoney.Text) & "," & Val(txtfe.Text) & "," & Val(txttotal.Text) & ",'" & dtdate.Text & "','" & txtname.Text.Trim.Replace("'", "''") & "','卖出','银行卡','" & txtmemo.Text.Trim.Replace("'", "''") & "')")
                mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & Val(txttotal.Text) & " where account='" & txtmemo.Text.Trim.Replace("'", "''") & "'")
                mdb.RunInsertOrDelete("update fundinfo set fe=fe-" & Val(txtfe.Text) & " where dm='" & DTfund.Rows(cmbitem.SelectedIndex)("dm") & "'")
            End If
        End If
        GetDatas()
        ShowText()
        MainForm.ISchange = True
        ' Disabling OK stops a second click from saving the same entry again; editing txtmoney,
        ' txtfe or txttotal, or choosing another security, turns it back on.
        Me.cmdok.Enabled = False
    End Sub

    Private Sub Rbank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rbank.CheckedChanged
        If Rbank.Checked = True Then
            txtmemo.Enabled = False
            ' The memo box is locked to the account text so that the account written to bz matches
            ' the account whose charge is changed.
            txtmemo.Text = cmbbank.SelectedItem
        End If
    End Sub

    Private Sub cmbbank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbbank.SelectedIndexChanged
        txtmemo.Text = cmbbank.SelectedItem
        ' Choosing an account switches the payment to bank; if Rbank was not already checked, this
        ' raises Rbank_CheckedChanged as well.
        Rbank.Checked = True
    End Sub

    Private Sub Rcash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rcash.CheckedChanged
        If Rcash.Checked = True Then
            txtmemo.Enabled = True
            ' Switching to cash wipes the account text so it is not saved as a cash memo.
            txtmemo.Text = ""
        End If
    End Sub

    Private Sub cmbitem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbitem.SelectedIndexChanged
        ' The first six characters of the entry are taken as dm, so a match needs dm to be exactly
        ' six characters; with no match or several matches, the fields keep their old values.
        Dim dr() As DataRow = DTfund.Select("dm='" & cmbitem.SelectedItem.substring(0, 6) & "'")
        If dr.Length = 1 Then
            If Opentype = "out" Then
                ' For a sale, txtfe is prefilled with the full fe held, so selling everything
                ' needs no typing.
                txtfe.Text = dr(0)("fe")
                txtmoney.Text = dr(0)("dwjz")
            Else
                txtmoney.Text = dr(0)("dwjz")
            End If
        End If
        txtmoney.Focus()
        txtmoney.SelectAll()
        cmdok.Enabled = True
    End Sub

    Private Sub MenuDEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDEL.Click
        If lvw1.SelectedItems.Count > 0 Then
            If MsgBox("您真的要删除当前选中的记录吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The selected item's position equals its DTmain row index only while lvw1 has not
                ' been re-sorted since ShowText filled it.
                Dim dr As DataRow = DTmain.Rows(lvw1.SelectedItems(0).Index)
                If Opentype = "in" Then
                    ' The reversal swaps the signs of the matching cmdok_Click branch; a row with
                    ' any other zffs value changes no balance but is still deleted below.
                    If dr("zffs") = "现金" Then
                        mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & dr("zje"))
                        mdb.RunInsertOrDelete("update fundinfo set fe=fe-" & dr("fe") & " where dm='" & dr("dm") & "'")
                    ElseIf dr("zffs") = "银行卡" Then
                        mdb.RunInsertOrDelete("update fundinfo set fe=fe-" & dr("fe") & " where dm='" & dr("dm") & "'")
                        mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & dr("zje") & " where account='" & dr("bz").ToString.Replace("'", "''") & "'")
                    End If
                ElseIf Opentype = "out" Then
                    If dr("zffs") = "现金" Then
                        mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & dr("zje"))
                        mdb.RunInsertOrDelete("update fundinfo set fe=fe+" & dr("fe") & " where dm='" & dr("dm") & "'")
                    ElseIf dr("zffs") = "银行卡" Then
                        mdb.RunInsertOrDelete("update fundinfo set fe=fe+" & dr("fe") & " where dm='" & dr("dm") & "'")
                        mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & dr("zje") & " where account='" & dr("bz").ToString.Replace("'", "''") & "'")
                    End If
                End If
                ' fundlog has no key, so every row equal to this one in all ten columns is removed
                ' together, and all but one of them are written back.
                Dim removed As Integer = mdb.RunInsertOrDelete("delete from fundlog where dm='" & dr("dm") & "' and mc='" & dr("mc").ToString.Replace("'", "''") & "' and dwjz=" & dr("dwjz") & " and zje=" & dr("zje") & " and rq='" & dr("rq") & "' and czy='" & dr("czy").ToString.Replace("'", "''") & "' and fe=" & dr("fe") & " and czlx='" & dr("czlx") & "' and zffs='" & dr("zffs") & "' and bz='" & dr("bz").ToString.Replace("'", "''") & "'")
                ' OleDb binds ? placeholders by order, not by name, so adding every value under
                ' the same name still matches the ten columns in row order.
                Dim comm As New OleDbCommand("insert into fundlog values(?,?,?,?,?,?,?,?,?,?)", mdb.OpenDataBase(), Nothing)
                For Each value As Object In dr.ItemArray
                    comm.Parameters.AddWithValue("@value", value)
                Next
                ' With removed = 3, the loop runs for i = 2 and 3 and writes two copies back; with
                ' 1 or 0 it does not run at all.
                For i As Integer = 2 To removed
                    comm.ExecuteNonQuery()
                Next
                mdb.CloseDataBase()
                ' Reloading from the database keeps DTmain and lvw1 in step after the delete, so
                ' later selections map to the right rows.
                GetDatas()
                ShowText()
                MainForm.ISchange = True
            End If
        End If
    End Sub
    Private Sub txtmoney_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtmoney.TextChanged
        ' Any edit to the amount fields allows one more save after the previous one disabled OK.
        cmdok.Enabled = True
    End Sub

    Private Sub txtfe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfe.TextChanged
        cmdok.Enabled = True
    End Sub

    Private Sub txttotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttotal.TextChanged
        cmdok.Enabled = True
    End Sub
End Class
