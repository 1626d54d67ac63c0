''' <summary>
''' Lists the rows of the prompt table in lvw1, sorted by date1, showing either the rows with yorn=0
''' (while r1.Checked is true) or those with yorn=1. GetDatas reloads the whole table into DT and
''' wraps it in a filtered view DV, and ShowText rebuilds the list from that view. Form load and
''' every action that changes or refreshes data (finish, delete, add, refresh) call GetDatas and
''' then ShowText in that order, so the list always follows a fresh read. Each list item carries its
''' row id in Tag, and the update and delete statements use that id to pick the row.
''' </summary>
Public Class Frm_Prompt
    Dim mdb As New DB_Access
    Dim DT As New DataTable
    Dim DV As DataView
    Private Sub Frm_Prompt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetDatas()
        ShowText()
    End Sub

    Friend Sub ShowText()
        lvw1.Items.Clear()
        If Not DV Is Nothing Then
            If DV.Count > 0 Then
                ' The sort is set again on every redraw, so items appear in date1 order whatever
                ' order the table rows come back in.
                DV.Sort = "date1"
                Dim DR As DataRowView
                For Each DR In DV
                    Dim LVI As New ListViewItem
                    LVI.Text = DR("date1")
                    LVI.SubItems.Add(DR("contents"))
                    ' mfinish_Click and mdelete_Click read this id back from the selected item to
                    ' build their statements.
                    LVI.Tag = DR("id")
                    lvw1.Items.Add(LVI)
                Next
            End If
        End If
    End Sub
 

    Friend Sub GetDatas()
        DT.Clear()
        ' DT is replaced by a new table on each call, so DV is rebuilt on the next line; a view
        ' kept from before would still point at the old table.
        DT = mdb.RunSelect("select * from prompt", "dttmp")
        DV = New DataView(DT)
        If DV Is Nothing Then Exit Sub
        ' The filter follows r1's current state, so a reload keeps showing the same set of rows
        ' the user was viewing.
        If r1.Checked Then
            DV.RowFilter = "yorn=0"
        Else
            DV.RowFilter = "yorn=1"
        End If
    End Sub
    Private Sub r1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r1.CheckedChanged
        ' This handler can run before GetDatas has created DV, so it does nothing in that case.
        If DV Is Nothing Then Exit Sub
        ' Nothing happens when r1 becomes unchecked, so the list is only filtered and redrawn when
        ' r1 turns on.
        If r1.Checked Then
            DV.RowFilter = "yorn=0"
            ShowText()
        End If
    End Sub

    Private Sub r2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r2.CheckedChanged
        If DV Is Nothing Then Exit Sub
        If r2.Checked Then
            DV.RowFilter = "yorn=1"
            ShowText()
        End If
    End Sub

    Private Sub cm1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles cm1.Popup
        ' mfinish only appears while yorn=0 rows are listed, because its update sets yorn to 1.
        If r1.Checked = False Then
            mfinish.Visible = False
        Else
            mfinish.Visible = True
        End If
    End Sub

    Private Sub mfinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mfinish.Click
        If lvw1.SelectedItems.Count > 0 Then
            ' Only the first selected item is used, even when more than one is selected.
            Dim LVI As ListViewItem = lvw1.SelectedItems.Item(0)
            ' After yorn becomes 1, the reload below removes the row from the yorn=0 list.
            mdb.RunInsertOrDelete("update prompt set yorn=1 where id=" & LVI.Tag)
            GetDatas()
            ShowText()
        End If
    End Sub

    Private Sub mdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mdelete.Click
        If lvw1.SelectedItems.Count > 0 Then
            Dim LVI As ListViewItem = lvw1.SelectedItems.Item(0)
            mdb.RunInsertOrDelete("delete from prompt where id=" & LVI.Tag)
            GetDatas()
            ShowText()
        End If
    End Sub

    Private Sub madd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles madd.Click
        Dim F As New Frm_Prompt_add
        ' ShowDialog waits until the add form closes, so the reload that follows picks up any row
        ' it inserted.
        F.ShowDialog()
        GetDatas()
        ShowText()
    End Sub

    Private Sub mfresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mfresh.Click
        GetDatas()
        ShowText()
    End Sub

End Class
