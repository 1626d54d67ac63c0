''' <summary>
''' Collects a date and a text for a new prompt row and inserts it with yorn=0, so it appears in
''' Frm_Prompt's yorn=0 list. Single quotes are doubled so they stay inside the SQL literals.
''' Pressing Enter in txtcontent does the same as cmdok. Blank or whitespace-only text inserts
''' nothing and leaves the form open.
''' </summary>
Public Class Frm_Prompt_add
    Dim mdb As New DB_Access
    Private Sub Frm_Prompt_add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dt1.Value = Today
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        If txtcontent.Text.Trim.Length > 0 Then
            mdb.RunInsertOrDelete("insert into prompt (date1,contents,yorn) values('" & dt1.Value.Replace("'", "''") & "','" & txtcontent.Text.Trim.Replace("'", "''") & "',0)")
            Me.Close()
        End If
    End Sub

    Private Sub txtcontent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcontent.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdok_Click(Nothing, Nothing)
        End If
    End Sub
End Class
