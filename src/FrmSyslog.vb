' Shows the syslog table in a list view, filtered by the date control and optionally by a user. On
' load it deletes entries older than 30 days and fills the user combo. After that, each filter
' change re-queries into dtmain and calls ShowText to rebuild the list. Filter values have single
' quotes doubled before they go into the SQL text.
Imports DateText

Public Class FrmSyslog
    Private mdb As New DB_Access
    Private dtmain As New DataTable
    Private dvmain As DataView

    Private Sub FrmSyslog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dr As DataRow
        ' The comparison is on text, so it removes the right rows only if rq is stored as
        ' "yyyy-MM-dd", which sorts like a date.
        Call mdb.RunInsertOrDelete("delete from syslog where rq<'" & Format(Today.AddDays(-30), "yyyy-MM-dd") & "'")

        Dim dttmp As New DataTable
        dttmp = mdb.RunSelect("select username from users", "dttmP")
        For Each dr In dttmp.Rows
            cmbuser.Items.Add(dr("username"))
        Next

        dtmain.Clear()
        ' The LIKE pattern ends in %, so every row whose rq begins with the date control's text
        ' matches.
        dtmain = mdb.RunSelect("select * from syslog where rq like '" & Replace(dtdate.Text, "'", "''") & "%'", "dttmp")

        dtdate.Value = Today
        Call ShowText()

    End Sub

    Friend Sub ShowText()
        Dim dr As DataRow
        Dim lvwitem As ListViewItem
        lvw1.Items.Clear()
        If dtmain.Rows.Count > 0 Then
            For Each dr In dtmain.Rows
                lvwitem = New ListViewItem
                ' The first column joins the date rq and the time sj with a space.
                lvwitem.Text = dr("rq") & " " & dr("sj")
                lvwitem.SubItems.Add(dr("users"))
                lvwitem.SubItems.Add(dr("texts"))

                lvw1.Items.Add(lvwitem)
            Next
        End If
    End Sub

    Private Sub cmbuser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbuser.SelectedIndexChanged
        dtmain.Clear()
        dtmain = mdb.RunSelect("select * from syslog where rq like '" & Replace(dtdate.Text, "'", "''") & "%' and users='" & Replace(Convert.ToString(cmbuser.SelectedItem), "'", "''") & "'", "dttmp")
        Call ShowText()
    End Sub

    Private Sub dtdate_XY_ChangeSelectedValue() Handles dtdate.XY_ChangeSelectedValue
        dtmain.Clear()
        ' When a user is chosen, both date and user filter the rows; otherwise only the date does.
        If cmbuser.SelectedItem Is Nothing = False Then
            dtmain = mdb.RunSelect("select * from syslog where rq like '" & Replace(dtdate.Text, "'", "''") & "%' and users='" & Replace(Convert.ToString(cmbuser.SelectedItem), "'", "''") & "'", "dttmp")
        Else
            dtmain = mdb.RunSelect("select * from syslog where rq like '" & Replace(dtdate.Text, "'", "''") & "%'", "dttmp")
        End If
        Call ShowText()
    End Sub

End Class
