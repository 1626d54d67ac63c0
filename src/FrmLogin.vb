Imports System.Data.OleDb

Public Class FrmLogin
    Private mdb As New DB_Access

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        ' Name (trimmed) and password (as typed) must match in the same row. ExecuteScalar returns
        ' Nothing when no row matches, which is what the failure check below relies on.
        Dim comm As New OleDbCommand("select rights from users where username=? and password=?", mdb.OpenDataBase(), Nothing)
        comm.Parameters.AddWithValue("@username", txtname.Text.Trim)
        comm.Parameters.AddWithValue("@password", txtpassword.Text)
        Dim rights As Object = comm.ExecuteScalar()
        mdb.CloseDataBase()
        If rights Is Nothing Then
            MsgBox("用户名或密码错误！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        CuserName = txtname.Text.Trim
        CuserRight = rights
        ' When the form is shown with ShowDialog, setting DialogResult closes it and reports
        ' success to the caller.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
