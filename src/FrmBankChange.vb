''' <summary>
''' Records money transfers between two bank accounts, lists past transfers and lets one be deleted
''' with its balance change reversed. On load it fills both account pickers from bankinfo, then
''' GetDatas loads bankchange rows newest first into DTmain, and ShowText copies DTmain into lvw1
''' one item per row. Saving or deleting writes through mdb, adjusts the charge of both accounts,
''' then calls GetDatas and ShowText again, so list positions keep matching DTmain row positions.
''' </summary>
Public Class FrmBankChange
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private mdb As New DB_Access
    ''' <summary>
    ''' Holds the rows shown in lvw1, in the same order; MenuDEL_Click relies on this to find a row
    ''' by its list index.
    ''' </summary>
    Private DTmain As New DataTable
    Private Sub FrmBankChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable = mdb.RunSelect("select * from bankinfo", "dttmp")
        Dim mdr As DataRow
        If dt.Rows.Count > 0 Then
            For Each mdr In dt.Rows
                Me.cmbbank.Items.Add(mdr("account"))
                Me.cmbbank2.Items.Add(mdr("account"))
            Next
        End If
        Me.dtdate.Value = Today
        Me.txtname.Text = CuserName
        ' GetDatas must run before ShowText, because ShowText only reads DTmain.
        GetDatas()
        ShowText()
    End Sub
    Friend Sub GetDatas()
        DTmain.Clear()
        DTmain = mdb.RunSelect("select * From bankchange order by dates desc", "dttmp")
    End Sub
    Friend Sub ShowText()
        Dim mdr As DataRow
        Dim ltmp As ListViewItem
        Try
            Me.lvw1.Items.Clear()
            If DTmain.Rows.Count > 0 Then
                For Each mdr In DTmain.Rows
                    ltmp = New ListViewItem
                    ' The item text is the date, and the sub-items follow in column order:
                    ' operator, outgoing account, incoming account, amount, memo.
                    ltmp.Text = mdr("dates")
                    ltmp.SubItems.Add(mdr("operator"))
                    ltmp.SubItems.Add(mdr("outaccount"))
                    ltmp.SubItems.Add(mdr("inaccount"))
                    ltmp.SubItems.Add(mdr("moneys"))
                    ltmp.SubItems.Add(mdr("memos"))
                    Me.lvw1.Items.Add(ltmp)
                Next
                sta1.Panels(0).Text = "共有银行转帐记录数： " & DTmain.Rows.Count
            Else
                sta1.Panels(0).Text = "没有任何转帐记录!"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click

        If Me.cmbbank.SelectedIndex < 0 Then
            MsgBox("请选择一个转出帐号！", MsgBoxStyle.Exclamation)
            Me.cmbbank.Focus()
            Exit Sub
        End If
        If Me.cmbbank2.SelectedIndex < 0 Then
            MsgBox("请选择一个转入帐号！", MsgBoxStyle.Exclamation)
            Me.cmbbank2.Focus()
            Exit Sub
        End If
        ' Both combo boxes are filled from the same account values, so equal selections mean the
        ' same account.
        If Me.cmbbank.SelectedItem = Me.cmbbank2.SelectedItem Then
            MsgBox("转出帐号和转入帐号不能相同，请重新选择！", MsgBoxStyle.Exclamation)
            Me.cmbbank.Focus()
            Exit Sub
        End If
        ' Val reads only the leading number, so empty or non-numeric text gives 0 and is rejected,
        ' while "12.5abc" gives 12.5.
        If Val(Me.txtmoney.Text) = 0 Then
            MsgBox("请输入转帐金额！", MsgBoxStyle.Exclamation)
            Me.txtmoney.Focus()
            Me.txtmoney.SelectAll()
            Exit Sub
        End If
        If MsgBox("转出帐号： " & Me.cmbbank.SelectedItem & vbCrLf & vbCrLf & _
        "转入帐号： " & Me.cmbbank2.SelectedItem & vbCrLf & vbCrLf & _
        "转帐金额：" & Val(Me.txtmoney.Text) & vbCrLf & vbCrLf & _
        "您确定要转帐吗？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' Stores the transfer, then adds the amount to the incoming account's charge and subtracts
        ' it from the outgoing one; a transfer of 500 gives the incoming account +500 and the
        ' outgoing account -500.
        mdb.RunInsertOrDelete("insert into bankchange (dates,operator,outaccount,inaccount,moneys,memos) values('" & SqlText(Me.dtdate.Text) & "','" & SqlText(Me.txtname.Text) & "','" & SqlText(Me.cmbbank.SelectedItem) & "','" & SqlText(Me.cmbbank2.SelectedItem) & "'," & Val(Me.txtmoney.Text) & ",'" & Me.txtmemo.Text.Trim.Replace("'", "''") & "')")
        mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & Val(Me.txtmoney.Text) & " where account='" & SqlText(Me.cmbbank2.SelectedItem) & "'")
        mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & Val(Me.txtmoney.Text) & " where account='" & SqlText(Me.cmbbank.SelectedItem) & "'")
        GetDatas()
        ShowText()
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub

    Private Sub MenuDEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDEL.Click
        Dim dr As DataRow
        If Me.lvw1.SelectedItems.Count > 0 Then
            Try
                ' The selected item's index is used as the DTmain row index, which holds because
                ' ShowText added items in DTmain row order.
                dr = Me.DTmain.Rows(Me.lvw1.SelectedItems(0).Index)
                mdb.RunInsertOrDelete("delete from bankchange where autoid=" & Val(Convert.ToString(dr("autoid"))))
                ' Reverses the stored transfer: the outgoing account gets the amount back and the
                ' incoming account loses it.
                mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & Val(Convert.ToString(dr("moneys"))) & " where account='" & SqlText(dr("outaccount")) & "'")
                mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & Val(Convert.ToString(dr("moneys"))) & " where account='" & SqlText(dr("inaccount")) & "'")
                GetDatas()
                ShowText()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    Private Sub cmbbank2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbbank2.SelectedIndexChanged
        ' After the incoming account is picked, focus moves to the amount so it can be typed over
        ' at once.
        Me.txtmoney.Focus()
        Me.txtmoney.SelectAll()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
End Class
