''' <summary>
''' Maintains the income and expense items held in table Inout_item, showing those of the category
''' picked in cmbtype. Getdatas reloads every row into Dtmain and wraps it in Dvmain, which is
''' sorted by bh and filtered by belongtype. ShowText fills lvw1 from that view and keeps the
''' highest code in Maxnumber, which MenuAdd_Click uses to propose the next code. Saving and
''' deleting write to the database and then call Getdatas and ShowText again.
''' </summary>
Public Class FrmInOutItems
    Private mdb As New DB_Access
    Private Dtmain As New DataTable
    Private Dvmain As DataView
    ''' <summary>
    ''' Highest bh seen by the last ShowText; empty when the filtered view had no rows.
    ''' </summary>
    Private Maxnumber As String = ""
    Private Status As String = "normal"

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Private Sub FrmInOutItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbtype.SelectedIndex = 0
        Getdatas()
        ShowText()
    End Sub

    Friend Sub Getdatas()
        Maxnumber = ""
        Dtmain.Clear()
        ' Dtmain is replaced by a new table, so Dvmain must be rebuilt on it below.
        Dtmain = mdb.RunSelect("select * From Inout_item", "dttmp")
        Dvmain = New DataView(Dtmain)
        Dvmain.Sort = "bh"
        Dvmain.RowFilter = "belongtype='" + cmbtype.Text.Trim + "'"
    End Sub

    Friend Sub ShowText()
        Maxnumber = ""
        lvw1.Items.Clear()
        If Dvmain.Count > 0 Then
            Dim mdrv As DataRowView
            For Each mdrv In Dvmain
                ' Because the view is sorted by bh, this string comparison ends with the last
                ' row's code, e.g. rows I01 and I07 give "I07".
                If mdrv("bh") > Maxnumber Then Maxnumber = mdrv("bh")
                Dim mlvi As New ListViewItem()
                mlvi.Text = mdrv("bh")
                mlvi.SubItems.Add(mdrv("names"))
                mlvi.SubItems.Add(mdrv("explan"))

                lvw1.Items.Add(mlvi)
            Next
        End If
        sta1.Panels(0).Text = "共有项目数：" & Dvmain.Count
    End Sub

    Private Sub MenuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAdd.Click
        Status = "add"
        If cmbtype.Text = "收入" Then
            If Maxnumber = "" Then
                Maxnumber = "I01"
            Else
                ' Example: "I07" gives Substring "07", Val 7, plus 1, formatted "08", so "I08".
                Maxnumber = "I" + Format(Val(Maxnumber.Substring(1, 2)) + 1, "00")
            End If
        ElseIf cmbtype.Text = "支出" Then
            If Maxnumber = "" Then
                Maxnumber = "O01"
            Else
                Maxnumber = "O" + Format(Val(Maxnumber.Substring(1, 2)) + 1, "00")
            End If
        End If
        ' The proposed code goes into txtdai and can still be edited before saving.
        txtdai.Text = Maxnumber
        txtname.Text = ""
        txtexplan.Text = ""
        txtname.Focus()
    End Sub

    Private Sub MenuModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuModify.Click
        If lvw1.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Status = "modify"
        ' Only the first selected item is loaded into the edit boxes.
        Dim mlvi As ListViewItem = lvw1.SelectedItems(0)
        txtdai.Text = mlvi.Text
        txtname.Text = mlvi.SubItems(1).Text
        txtexplan.Text = mlvi.SubItems(2).Text
        mlvi = Nothing
        txtname.Focus()
        txtname.SelectAll()
    End Sub

    Private Sub MenuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDelete.Click
        If lvw1.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If MsgBox("您真的要删除选中的项目吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            mdb.RunInsertOrDelete("delete from inout_item where bh='" & lvw1.SelectedItems(0).Text.Trim.Replace("'", "''") & "'")
            Getdatas()
            ShowText()
        End If

    End Sub

    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        If txtdai.Text.Trim.Length = 0 Then
            MsgBox("项目代号不能为空！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtname.Text.Trim.Length = 0 Then
            MsgBox("项目名称不能为空！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Deleting any row with this code before inserting lets one path serve both add and
        ' modify, replacing an existing item.
        mdb.RunInsertOrDelete("delete from inout_item where bh='" & txtdai.Text.Trim.Replace("'", "''") & "'")
        ' Values go in table column order: code, name, current user, category, explanation.
        mdb.RunInsertOrDelete("insert into inout_item values('" + txtdai.Text.Trim.Replace("'", "''") + "','" + txtname.Text.Trim.Replace("'", "''") + "','" + Start.CuserName + "','" & cmbtype.SelectedItem & "','" & txtexplan.Text.Replace("'", "''") & "')")

        Getdatas()
        ShowText()

    End Sub

    Private Sub cmbtype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbtype.SelectedIndexChanged
        ' On Load, setting SelectedIndex fires this before Getdatas has run, so Dvmain is still
        ' Nothing and the empty Dtmain stops the handler.
        If Dtmain.Rows.Count = 0 Then Exit Sub
        Maxnumber = ""
        ' Only refilters the loaded rows; nothing is read from the database again.
        Dvmain.Sort = "bh"
        Dvmain.RowFilter = "belongtype='" + cmbtype.Text.Trim + "'"
        ShowText()
    End Sub

    Private Sub cmdexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdexit.Click
        Me.Close()
    End Sub

End Class
