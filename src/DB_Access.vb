' Wraps one OLE DB connection to the Access database and offers two helpers. RunSelect fills a
' DataTable and closes the connection afterwards. RunInsertOrDelete runs a non-query and returns
' the affected row count. Both get their connection from OpenDataBase, which creates it on first
' use and reopens it whenever it is closed.
Imports System.Data
Imports System.Data.OleDb
Public Class DB_Access

    Public ConnString As String
    ''' <summary>
    ''' Shared by every call on this instance and created only by OpenDataBase.
    ''' </summary>
    Private OLEConn As OleDb.OleDbConnection
    Sub New()
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;Jet OLEDB:Database Password='YOUR_DB_PASSWORD';Data Source=" & Application.StartupPath & "\account.mdb"

    End Sub

    Sub New(ByVal _ConnectionString As String)
        ConnString = _ConnectionString
    End Sub
    '打开数据库
    Friend Function OpenDataBase() As OleDbConnection
        If OLEConn Is Nothing Then
            OLEConn = New OleDbConnection
            OLEConn.ConnectionString = ConnString
            OLEConn.Open()
        Else
            ' The existing object is reused, and ConnString is applied again before reopening so a
            ' changed string takes effect.
            If OLEConn.State = ConnectionState.Closed Then
                OLEConn.ConnectionString = ConnString
                OLEConn.Open()
            End If
        End If
        Return OLEConn
    End Function
    '关闭数据库
    Public Function CloseDataBase() As Boolean
        Try
            If OLEConn.State <> ConnectionState.Closed Then
                OLEConn.Close()
                OLEConn.Dispose()
                ' If the connection was already closed, no Return runs and the function yields its
                ' default False.
                Return True '关闭成功

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    '注意信息传入参数(SQL语句)
    Public Function RunSelect(ByVal StrSQL As String, ByVal TableName As String) As DataTable
        Try
            Dim DA As New OleDbDataAdapter(StrSQL, OpenDataBase())
            Dim DS As New DataSet '实例化一个空间来存储数据
            Dim DT As DataTable
            DA.Fill(DS, TableName) '填充DS数据集
            DT = DS.Tables(TableName) 'DS中一个tables（即tableName）
            Return DT
        Catch ex As Exception
            ' On failure the error is shown and Nothing is returned. The Finally block still
            ' closes the connection.
            MsgBox(ex.Message)
        Finally
            CloseDataBase()
        End Try
    End Function

    '执行数据库的添加删除和更新函数
    Public Function RunInsertOrDelete(ByVal StrSQL As String) As Int32
        Dim p As Integer
        Dim m_olecmd As New OleDbCommand
        m_olecmd.CommandText = StrSQL
        m_olecmd.Connection = OpenDataBase()
        Try
            p = m_olecmd.ExecuteNonQuery()
            m_olecmd.Dispose()
            Return p
        Catch ex As Exception
            MsgBox(ex.Message)
            CloseDataBase()
        End Try
        ' After an error p is still 0, so the caller sees zero affected rows.
        Return p
    End Function

End Class
