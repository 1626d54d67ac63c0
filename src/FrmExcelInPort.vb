Imports System.Data.OleDb
Imports ExcelDataReader
''' <summary>
''' Records income and expense read from the first sheet of an Excel file (.xls or .xlsx). The
''' first row holds headings; each row after it is 日期, 类型 (收入 or 支出), 项目, 金额, 备注 and is
''' recorded as a cash entry, as 收入登记/支出登记 records one. A row with no date, an amount of 0 or
''' no number, or another type is skipped.
''' </summary>
Public Class FrmExcelInPort
    Dim mdb As New DB_Access

    Private Sub cmdbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdbrowse.Click
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtpath.Text = OFD.FileName
        End If
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        Dim path As String = txtpath.Text.Trim
        If path = "" OrElse Not IO.File.Exists(path) Then
            MsgBox("请选择要导入的Excel文件！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The whole sheet is read first, so a file that cannot be read records nothing.
        Dim rows As New ArrayList
        Try
            Using stream As IO.Stream = IO.File.Open(path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite), reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                reader.Read()
                While reader.Read()
                    Dim cells(4) As Object, blank As Boolean = True
                    For i As Integer = 0 To Math.Min(4, reader.FieldCount - 1)
                        cells(i) = reader.GetValue(i)
                        If ("" & cells(i)).Trim <> "" Then blank = False
                    Next
                    If Not blank Then rows.Add(cells)
                End While
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        lvw1.Items.Clear()
        Dim done As Integer = 0, skipped As Integer = 0
        Dim conn As New OleDbConnection(mdb.ConnString)
        conn.Open()
        Try
            For Each cells As Object() In rows
                Dim lvi As New ListViewItem(If(IsDate(cells(0)), Format(CDate(cells(0)), "yyyy-MM-dd"), CStr("" & cells(0))))
                For i As Integer = 1 To 4
                    lvi.SubItems.Add("" & cells(i))
                Next
                lvw1.Items.Add(lvi)
                Dim logtype As String = ("" & cells(1)).Trim
                Dim money As Double = If(IsNumeric(cells(3)), CDbl(cells(3)), 0)
                If Not IsDate(cells(0)) OrElse money = 0 OrElse (logtype <> "收入" AndAlso logtype <> "支出") Then
                    skipped += 1
                    lvi.SubItems.Add("跳过")
                Else
                    Record(conn, CDate(cells(0)), logtype, ("" & cells(2)).Trim, money, "" & cells(4))
                    MainForm.ISchange = True
                    done += 1
                    lvi.SubItems.Add("已登记")
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            conn.Close()
        End Try
        sta1.Panels(0).Text = "共登记 " & done & " 条，跳过 " & skipped & " 条"
    End Sub

    ''' <summary>
    ''' One cash entry in its own transaction: the InOut_Log row, cash on hand raised for 收入 and
    ''' lowered for 支出, and the month's (yyyyMM) total of the item and type added to or made.
    ''' </summary>
    Private Sub Record(ByVal conn As OleDbConnection, ByVal dates As Date, ByVal logtype As String, ByVal item As String, ByVal money As Double, ByVal memo As String)
        Dim tran As OleDbTransaction = conn.BeginTransaction()
        Dim cmd As New OleDbCommand("", conn, tran)
        Try
            Run(cmd, "insert into inout_log (dates,operator,itemname,moneys,paytype,cardno,logtype,memos) values(?,?,?,?,'现金','',?,?)", Format(dates, "yyyy-MM-dd"), Start.CuserName, item, money, logtype, memo)
            Run(cmd, "update cashcharge set moneys=moneys+?", If(logtype = "收入", money, -money))
            Dim months As Integer = CInt(Format(dates, "yyyyMM"))
            If Run(cmd, "update inoutcharge set moneys=moneys+? where months=? and types=? and items=?", money, months, logtype, item) = 0 Then
                Run(cmd, "insert into inoutcharge values(?,?,?,?)", months, money, item, logtype)
            End If
            tran.Commit()
        Catch
            tran.Rollback()
            Throw
        End Try
    End Sub

    Private Function Run(ByVal cmd As OleDbCommand, ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        cmd.CommandText = sql
        cmd.Parameters.Clear()
        For Each v As Object In values
            cmd.Parameters.AddWithValue("@p", v)
        Next
        Return cmd.ExecuteNonQuery()
    End Function
End Class
