' Keeps the fundinfo table of securities in step with a list view on this form. Loading and every
' save read all rows into DTmain through GetDatas, and ShowText then rebuilds the list from them.
' The OK button either inserts a new record or, after the Modify menu has filled and locked the
' other fields, updates only the unit value dwjz; SaveType chooses between these two paths. Delete
' and the shares panel pan1 send their SQL directly, and each of these paths sets
' MainForm.ISchange before reloading.
Imports System.Data.OleDb
Public Class FrmFundInfo
    Inherits System.Windows.Forms.Form
    Dim mdb As New DB_Access
    Dim DTmain As New DataTable
    ''' <summary>
    ''' Starts as "add"; MenuModify sets it to "modify", and the modify branch of cmdok_Click sets
    ''' it back to "add" once the update has run.
    ''' </summary>
    Dim SaveType As String = "add"
#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub


#End Region

    Private Sub FrmFundInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtdate.Value = Today

        Call GetDatas()
        Call ShowText()
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Call Me.Close()
    End Sub

    Friend Sub GetDatas()
        ' GetDatas replaces DTmain with a new table, so ShowText must run after it to show current
        ' rows.
        DTmain.Clear()
        DTmain = mdb.RunSelect("select * from fundinfo", "dttmp")
    End Sub

    Friend Sub ShowText()
        lvw1.Items.Clear()
        Try
            If DTmain.Rows.Count > 0 Then
                For Each dr As DataRow In DTmain.Rows
                    Dim lvi As New ListViewItem
                    ' The list columns must stay in this order (0 dm, 1 mc, 2 dwjz, 3 fe, 4 grrq,
                    ' 5 bz), because MenuModify and cm1_Popup read the subitems by these indexes.
                    lvi.Text = dr.Item("dm")
                    lvi.SubItems.Add(dr.Item("mc"))
                    ' Val turns the stored text into a number, so "1.50" is shown as 1.5.
                    lvi.SubItems.Add(Val(dr.Item("dwjz")))
                    lvi.SubItems.Add(Val(dr.Item("fe")))
                    lvi.SubItems.Add(dr.Item("grrq"))
                    lvi.SubItems.Add(dr.Item("bz"))
                    lvw1.Items.Add(lvi)
                Next
                sta1.Panels(0).Text = "共有证券资料条数： " & DTmain.Rows.Count
            Else
                sta1.Panels(0).Text = "没有任何证券资料！"

            End If

        Catch ee As Exception
            MsgBox(ee.Message)
        End Try
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        ' Trim makes a code or name made only of spaces count as empty.
        If txtdm.Text.Trim.Length = 0 Then
            MsgBox("代码不能为空，请重新输入！", MsgBoxStyle.Exclamation)
            txtdm.Focus()
            Exit Sub
        ElseIf txtname.Text.Trim.Length = 0 Then
            MsgBox("名称不能为空，请重新输入！", MsgBoxStyle.Exclamation)
            txtname.Focus()
            Exit Sub
        End If

        Try
            Dim cmdtext As String

            If SaveType = "add" Then
                ' Quotes are doubled so that a code such as A'B is matched as literal text in the
                ' duplicate check that runs before the insert.
                Dim dttmp As DataTable = mdb.RunSelect("select * From fundinfo where dm='" & txtdm.Text.Trim.Replace("'", "''") & "'", "dttmp")
                If dttmp.Rows.Count > 0 Then
                    MsgBox("该代码已存在，请重新输入！", MsgBoxStyle.Exclamation)
                    txtdm.Focus()
                    txtdm.SelectAll()
                    Exit Sub
                End If

                ' The values are positional, in this order: code, name, unit value, shares fixed
                ' at 0, date text and memo. Val reads "1.2x" as 1.2 and "" as 0. Because shares
                ' start at 0, the set-shares menu item is offered for the new row.
                cmdtext = "insert into fundinfo values('" & txtdm.Text.Trim.Replace("'", "''") & "','" & txtname.Text.Trim.Replace("'", "''") & "'," & Val(txtdwjz.Text) & ",0,'" & dtdate.Text & "','" & txtmemo.Text.Trim.Replace("'", "''") & "')"
                mdb.RunInsertOrDelete(cmdtext)
            ElseIf SaveType = "modify" Then
                '修改净值
                cmdtext = "update fundinfo set dwjz=" & Val(txtdwjz.Text) & " where dm='" & txtdm.Text.Trim.Replace("'", "''") & "'"
                mdb.RunInsertOrDelete(cmdtext)
                txtmemo.Text = ""
                txtmemo.Enabled = True
                dtdate.Enabled = True
                txtdwjz.Text = ""
                txtdwjz.Enabled = True
                txtname.Text = ""
                txtname.Enabled = True
                txtdm.Text = ""
                txtdm.Enabled = True
                txtdm.Focus()
                SaveType = "add"
            End If
            MainForm.ISchange = True
            Call GetDatas()
            Call ShowText()

        Catch ee As Exception
            MsgBox(ee.Message)
        End Try

    End Sub

    Private Sub MenuDEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDEL.Click
        If lvw1.SelectedItems.Count > 0 Then '删除选中项
            If MsgBox("您真的要删除当前选中的证券资料吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' The delete uses the code in the first column of the first selected item.
                Dim cmdtext As String = "delete from fundinfo where dm='" & lvw1.SelectedItems(0).Text.Trim.Replace("'", "''") & "'"
                mdb.RunInsertOrDelete(cmdtext)
                MainForm.ISchange = True
                Call GetDatas()
                Call ShowText()
            End If
        End If
    End Sub

    Private Sub MenuModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuModify.Click
        '修改
        If lvw1.SelectedItems.Count > 0 Then
            Dim mlvi As ListViewItem

            mlvi = lvw1.SelectedItems(0)
            ' The fields are filled from the list columns rather than from DTmain, so they show
            ' the text as it was displayed.
            txtdm.Text = mlvi.Text
            txtdm.Enabled = False
            txtname.Text = mlvi.SubItems(1).Text
            txtname.Enabled = False
            txtdwjz.Text = mlvi.SubItems(2).Text
            ' The date column text is converted implicitly to a Date here.
            dtdate.Value = mlvi.SubItems(4).Text
            dtdate.Enabled = False
            txtmemo.Text = mlvi.SubItems(5).Text
            txtmemo.Enabled = False
            mlvi = Nothing

            txtdwjz.Focus()
            txtdwjz.SelectAll()
            SaveType = "modify"

        End If
    End Sub

    Private Sub txtdm_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdm.GotFocus, txtname.GotFocus, txtmemo.GotFocus, txtdwjz.GotFocus
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub cm1_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cm1.Popup
        ' The menu item appears only when a row is selected and its shares column reads 0;
        ' comparing the text with 0 converts it to a number first.
        If lvw1.SelectedItems.Count = 0 OrElse lvw1.SelectedItems(0).SubItems(3).Text <> 0 Then
            MenuFen.Visible = False
        Else
            MenuFen.Visible = True
        End If
    End Sub

    Private Sub MenuFen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFen.Click
        pan1.Visible = True
        txtfen.Focus()
    End Sub

    Private Sub txtfen_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfen.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter with "", "abc" or "0" gives a shares value of 0, which is rejected while the
            ' panel stays open.
            If Val(txtfen.Text) = 0 Then
                MsgBox("请输入对应项的份额！", MsgBoxStyle.Information)
                Exit Sub
            End If
            If lvw1.SelectedItems.Count > 0 AndAlso MsgBox("您真的要将选中项的份额修改为: " & Val(txtfen.Text) & " 吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = _
            MsgBoxResult.Yes Then
                ' The shares update goes to the row selected in the list; with no row still
                ' selected nothing is saved.
                mdb.RunInsertOrDelete("update fundinfo set fe=" & Val(txtfen.Text) & " where dm='" & lvw1.SelectedItems(0).Text.Trim.Replace("'", "''") & "'")
            End If
            ' The panel is closed and the list reloaded even when the user answers No.
            pan1.Visible = False
            '刷新
            MainForm.ISchange = True
            Call GetDatas()
            Call ShowText()

        ElseIf e.KeyCode = Keys.Escape Then
            pan1.Visible = False
            Exit Sub
        End If
    End Sub

    Private Sub lvw1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvw1.MouseClick
        ' A left click in the list closes an open shares panel without saving.
        If pan1.Visible AndAlso e.Button = MouseButtons.Left Then pan1.Visible = False
    End Sub

    Private Sub txtdwjz_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtdwjz.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter saves only when the value is above 0. cmdok_Click ignores its arguments, so
            ' passing Nothing is acceptable.
            If Val(txtdwjz.Text) > 0 Then
                Call cmdok_Click(Nothing, Nothing)
            End If
        End If
    End Sub
End Class
