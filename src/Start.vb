''' <summary>
''' Main opens the main window only if the login dialog returns OK; otherwise the program ends.
''' CuserName and CuserRight hold user state shared across the program, and SysLog records CuserName
''' as it stands at the call. SysLog adds one syslog row (date, time, user, text), its ?
''' placeholders filled in the order the parameters are added.
''' </summary>
Module Start
    Public CuserName As String = ""
    Public CuserRight As Integer

    Public Sub Main()
        Application.EnableVisualStyles()
        If New FrmLogin().ShowDialog() = DialogResult.OK Then
            Application.Run(MainForm.Instanse)
        End If
    End Sub

    '写系统日志
    Public Sub SysLog(ByVal text As String)
        Dim mdb As New DB_Access
        Dim comm As New System.Data.OleDb.OleDbCommand("insert into syslog (rq,sj,users,texts) values(?,?,?,?)", mdb.OpenDataBase(), Nothing)
        comm.Parameters.AddWithValue("@rq", Format(Now, "yyyy-MM-dd"))
        comm.Parameters.AddWithValue("@sj", Format(Now, "HH:mm:ss"))
        comm.Parameters.AddWithValue("@users", CuserName)
        comm.Parameters.AddWithValue("@texts", text)
        comm.ExecuteNonQuery()
        mdb.CloseDataBase()
    End Sub
End Module
