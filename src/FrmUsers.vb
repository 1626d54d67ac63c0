Imports System.Data.OleDb

Partial Public Class FrmUsers

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' dt holds the latest snapshot of users. GetDatas replaces it and ShowText redraws the list
    ''' from it, so every change calls both, in that order.
    ''' </summary>
    Dim mdb As New DB_Access
    Dim dt As New DataTable

    Private Sub FrmUsers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts the rights list at 普通用户 before any row is selected.
        cmbrights.SelectedIndex = 0
        GetDatas()
        ShowText()
    End Sub

    Friend Sub GetDatas()
        dt = mdb.RunSelect("select * from users", "dttmp")
    End Sub

    Friend Sub ShowText()
        lvw1.Items.Clear()
        Dim dr As DataRow
        Dim lvwit As ListViewItem
        For Each dr In dt.Rows
            lvwit = New ListViewItem
            lvwit.Text = dr("username")
            ' Rights 0 is an ordinary user, anything else an administrator.
            If Val(dr("rights")) <> 0 Then
                lvwit.SubItems.Add("管理员")
            Else
                lvwit.SubItems.Add("普通用户")
            End If
            ' The password is kept in Tag so that selecting a row can fill the password box.
            lvwit.Tag = dr("password")
            lvw1.Items.Add(lvwit)
        Next
        sta1.Panels(0).Text = "共有用户数： " & CStr(dt.Rows.Count)
    End Sub

    ' Runs one statement with the values bound to its ? placeholders in order.
    Private Function RunSql(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim comm As New OleDbCommand(sql, mdb.OpenDataBase(), Nothing)
        For i As Integer = 0 To values.Length - 1
            comm.Parameters.AddWithValue("@p" & i, values(i))
        Next
        ' For the count query this is the first column of the first row. For insert, update and
        ' delete, ExecuteScalar returns Nothing and callers ignore it.
        RunSql = comm.ExecuteScalar()
        mdb.CloseDataBase()
    End Function

    ''' <summary>
    ''' The event also fires when the selection is cleared, hence the count check. Rights are
    ''' restored from the shown text, so 管理员 selects index 1.
    ''' </summary>
    Private Sub lvw1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvw1.SelectedIndexChanged
        If lvw1.SelectedItems.Count = 0 Then Exit Sub
        With lvw1.SelectedItems(0)
            txtname.Text = .Text
            txtpassword.Text = .Tag
            If .SubItems(1).Text = "管理员" Then cmbrights.SelectedIndex = 1 Else cmbrights.SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Adding needs a non-empty name that is not already used; the password may be left empty.
    ''' </summary>
    Private Sub cmdadd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdadd.Click
        If txtname.Text.Trim.Length = 0 Then
            MsgBox("用户名不能为空，请重新输入！", MsgBoxStyle.Information)
            txtname.Focus()
            Exit Sub
        End If
        ' The duplicate check uses the trimmed name, the same form that is inserted.
        If RunSql("select count(*) from users where username=?", txtname.Text.Trim) > 0 Then
            MsgBox("该用户已经存在，请重新输入！", MsgBoxStyle.Information)
            txtname.Focus()
            txtname.SelectAll()
            Exit Sub
        End If
        ' Rights is the list's index: 0 普通用户, 1 管理员.
        RunSql("insert into users (username,password,rights) values(?,?,?)", txtname.Text.Trim, txtpassword.Text, cmbrights.SelectedIndex)
        GetDatas()
        ShowText()
    End Sub

    Private Sub cmdmodify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdmodify.Click
        If lvw1.SelectedItems.Count = 0 Then Exit Sub
        ' The name stays the selected user's; only password and rights change.
        RunSql("update users set password=?,rights=? where username=?", txtpassword.Text, cmbrights.SelectedIndex, lvw1.SelectedItems(0).Text)
        GetDatas()
        ShowText()
    End Sub

    Private Sub cmddel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmddel.Click
        If lvw1.SelectedItems.Count = 0 Then Exit Sub
        ' Asks before deleting; the row is matched by the name shown in the list.
        If MsgBox("您真的要删除选中的用户吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            RunSql("delete from users where username=?", lvw1.SelectedItems(0).Text)
            GetDatas()
            ShowText()
        End If
    End Sub

    Private Sub cmdclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub

End Class
