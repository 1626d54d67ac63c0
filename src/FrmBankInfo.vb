' Keeps the bankinfo table's bank accounts in a list view, with a group box for editing them. On
' load, all rows are read into dt and drawn into lvw1. The add and modify menus set SaveType and
' enable the edit fields. The delete menu and the save button write through mdb, then re-read and
' redraw the list and set MainForm.ISchange. The account number acts as the key: the duplicate
' check, the delete and the update all match on it.
Partial Public Class FrmBankInfo

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Dim mdb As New DB_Access
    Dim dt As New DataTable
    ''' <summary>
    ''' Holds "add" or "modify", set by the menu handlers. If save runs with any other value, such
    ''' as Nothing before a menu is used, nothing is written, but the list still reloads.
    ''' </summary>
    Dim SaveType As String
    Private Sub FrmBankInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetDatas()
        ShowText()
    End Sub

    Friend Sub GetDatas()
        dt.Clear()
        ' RunSelect returns a new table that replaces dt, so the Clear above only empties the
        ' previous table.
        dt = mdb.RunSelect("select * from bankinfo", "dttmp")
    End Sub

    Friend Sub ShowText()
        lvw1.Items.Clear()
        If dt.Rows.Count > 0 Then
            Dim dr As DataRow
            Dim lvwit As ListViewItem
            For Each dr In dt.Rows
                lvwit = New ListViewItem
                lvwit.Text = dr("bankname")
                ' Subitems are account, startname, charge, then memo at indexes 1 to 4. menumodify
                ' and menudel read them back by these positions.
                lvwit.SubItems.Add(dr("account"))
                lvwit.SubItems.Add(dr("startname"))
                lvwit.SubItems.Add(Val(dr("charge")))
                lvwit.SubItems.Add(dr("memo"))
                lvw1.Items.Add(lvwit)
            Next
            sta1.Panels(0).Text = "共有银行帐户数： " & CStr(dt.Rows.Count)
        Else
            sta1.Panels(0).Text = "没有任何银行帐户！"
        End If
    End Sub

    Friend Sub CleanTxt()
        txtbankname.Text = ""
        txtaccount.Text = ""
        txtname.Text = ""
        txtcharge.Text = ""
        txtmemo.Text = ""
    End Sub

    Private Function SqlText(ByVal value As String) As String
        ' Doubles single quotes so text can sit inside a quoted SQL literal, for example O'Neil
        ' becomes O''Neil.
        Return value.Replace("'", "''")
    End Function

    Private Sub cmdclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub

    Private Sub menuadd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuadd.Click
        SaveType = "add"
        CleanTxt()
        cmdsave.Enabled = True
        gb1.Enabled = True
        ' The account stays editable when adding. In modify mode it is locked, because the update
        ' finds the row by account.
        txtaccount.Enabled = True
        txtbankname.Focus()
    End Sub

    Private Sub txtcharge_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcharge.LostFocus
        ' Val keeps only a leading number, so "12abc" becomes 12 and "abc" becomes 0.
        txtcharge.Text = Val(txtcharge.Text)
    End Sub

    Private Sub menumodify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menumodify.Click
        If lvw1.SelectedItems.Count = 0 Then Exit Sub
        SaveType = "modify"
        gb1.Enabled = True
        cmdsave.Enabled = True
        With lvw1.SelectedItems(0)
            txtbankname.Text = .Text
            txtaccount.Text = .SubItems(1).Text
            txtname.Text = .SubItems(2).Text
            txtcharge.Text = .SubItems(3).Text
            txtmemo.Text = .SubItems(4).Text
        End With
        txtaccount.Enabled = False
        txtbankname.Focus()
        txtbankname.SelectAll()
    End Sub

    Private Sub menudel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menudel.Click
        If lvw1.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("您真的要撤消当前选中的帐户吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' Deletes by the trimmed account taken from the selected row's subitem 1.
            mdb.RunInsertOrDelete("delete from bankinfo where account='" & SqlText(lvw1.SelectedItems(0).SubItems(1).Text.Trim) & "'")
            GetDatas()
            ShowText()
            ' Sets a flag on the main form to show that account data has changed.
            MainForm.ISchange = True
        End If
    End Sub

    Private Sub cmdsave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        If txtbankname.Text.Trim.Length = 0 Then
            MsgBox("开户行不能为空，请重新输入！", MsgBoxStyle.Information)
            txtbankname.Focus()
            txtbankname.SelectAll()
            Exit Sub
        End If
        If txtaccount.Text.Trim.Length = 0 Then
            MsgBox("帐号不能为空，请重新输入！", MsgBoxStyle.Information)
            txtaccount.Focus()
            Exit Sub
        End If
        If txtname.Text.Trim.Length = 0 Then
            MsgBox("户名不能为空，请重新输入！", MsgBoxStyle.Information)
            txtname.Focus()
            Exit Sub
        End If
        Select Case SaveType
            Case "add"
                ' Rejects a new account whose number already exists, which keeps account unique
                ' across the table.
                If mdb.RunSelect("select * from bankinfo where account='" & SqlText(txtaccount.Text.Trim) & "'", "dttmp").Rows.Count > 0 Then
                    MsgBox("该帐户已经存在，请重新输入！", MsgBoxStyle.Information)
                    txtaccount.Focus()
                    txtaccount.SelectAll()
                    Exit Sub
                End If
                ' Values go in by position, so their order must match the table's column order.
                ' Charge goes in unquoted as a number from Val, and the last value is
                ' Start.CuserName.
                mdb.RunInsertOrDelete("insert into bankinfo values('" & SqlText(txtbankname.Text.Trim) & "','" & SqlText(txtaccount.Text.Trim) & "','" & SqlText(txtname.Text.Trim) & "'," & CStr(Val(txtcharge.Text)) & ",'" & SqlText(txtmemo.Text.Trim) & "','" & SqlText(Start.CuserName) & "')")
                gb1.Enabled = False
                cmdsave.Enabled = False
            Case "modify"
                ' The account is never changed here; it only picks which row to update.
                mdb.RunInsertOrDelete("update bankinfo set bankname='" & SqlText(txtbankname.Text.Trim) & "',startname='" & SqlText(txtname.Text.Trim) & "',charge=" & CStr(Val(txtcharge.Text)) & ",bankinfo.memo='" & SqlText(txtmemo.Text.Trim) & "' where account='" & SqlText(txtaccount.Text.Trim) & "'")
                gb1.Enabled = False
                cmdsave.Enabled = False
        End Select
        GetDatas()
        ShowText()
        MainForm.ISchange = True
    End Sub

End Class
