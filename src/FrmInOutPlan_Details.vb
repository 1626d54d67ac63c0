Imports System.Data.OleDb

''' <summary>
''' Edits one budget plan as a grid with one row per income or spending item, and saves the header
''' to planmain and the amounts to plandetails.
''' </summary>
Public Class FrmInOutPlan_Details
    Dim mdb As New DB_Access
    ''' <summary>
    ''' Set only by the constructor. PlanType picks the 收入 or 支出 items, PlanNO is the bh written to
    ''' both tables, and an OpenType of "modify" loads and updates instead of inserting.
    ''' </summary>
    Dim PlanType, PlanNO, OpenType As String

    ''' <summary>
    ''' _plantype is "in" or "out", _planno the plan's bh, _opentype "add" or "modify".
    ''' </summary>
    Public Sub New(ByVal _plantype As String, ByVal _planno As String, ByVal _opentype As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        PlanType = _plantype
        PlanNO = _planno
        OpenType = _opentype
    End Sub

    Private Sub FrmInOutPlan_Details_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = IIf(PlanType = "in", "收入预算方案", "支出预算方案")
        txtbh.Text = PlanNO

        '列出该类型的全部收支项目
        For Each dr As DataRow In Query("select bh,names from inout_item where belongtype=? order by bh", IIf(PlanType = "in", "收入", "支出")).Rows
            ' The columns are item bh, name, plan amount and memo. Every item starts at 0, so a
            ' new plan has a row for each item of its type.
            dgv1.Rows.Add(dr("bh"), dr("names"), 0, "")
        Next

        ' In modify mode, stored amounts replace the zeros wherever a detail's itembh equals
        ' column 0. An item with no stored detail keeps 0. A stored detail for an item no longer
        ' listed is not shown, and saving removes it through the delete.
        If OpenType = "modify" Then
            Dim dtmain As DataTable = Query("select mc,memo from planmain where bh=?", PlanNO)
            If dtmain.Rows.Count > 0 Then
                txtname.Text = dtmain.Rows(0)("mc")
                txtmemo.Text = dtmain.Rows(0)("memo")
            End If
            Dim dtdetails As DataTable = Query("select itembh,planmoney,memo from plandetails where bh=?", PlanNO)
            For Each row As DataGridViewRow In dgv1.Rows
                For Each dr As DataRow In dtdetails.Rows
                    If dr("itembh") = row.Cells(0).Value Then
                        row.Cells(2).Value = dr("planmoney")
                        row.Cells(3).Value = dr("memo")
                    End If
                Next
            Next
        End If
        ' Shows the total once the grid is filled and any stored amounts are in place.
        ShowTotal()
    End Sub

    '带参数查询，返回结果表
    Private Function Query(ByVal sql As String, ByVal value As String) As DataTable
        ' On an error, a message is shown and this table is returned empty, so callers simply find
        ' no rows. The connection is closed either way.
        Dim dt As New DataTable
        Try
            Dim comm As New OleDbCommand(sql, mdb.OpenDataBase(), Nothing)
            comm.Parameters.AddWithValue("@value", value)
            Dim reader As IDataReader = comm.ExecuteReader()
            dt.Load(reader)
            reader.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            mdb.CloseDataBase()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Sums the amount column through Val, so blank or non-numeric cells count as 0 and "12abc"
    ''' counts as 12. For example, 100, a blank and 50.5 give 150.5. The function's own return
    ''' variable starts at 0 and accumulates.
    ''' </summary>
    Private Function Total() As Decimal
        For Each row As DataGridViewRow In dgv1.Rows
            Total += CDec(Val(row.Cells(2).Value & ""))
        Next
    End Function

    Private Sub ShowTotal()
        lbltotal.Text = Total()
    End Sub

    ''' <summary>
    ''' Keeps the total label current whenever a cell value is committed.
    ''' </summary>
    Private Sub dgv1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellValueChanged
        ShowTotal()
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        If txtname.Text.Trim = "" Then
            MsgBox("请输入预算名称！", MsgBoxStyle.Exclamation)
            txtname.Focus()
            Exit Sub
        End If
        ' Commits a cell that is still being typed in, so Total and the saved rows both see its
        ' value.
        dgv1.EndEdit()

        ' The header and the details are written in one transaction, so any failure rolls back
        ' everything and leaves the form open to try again.
        Dim conn As OleDbConnection = mdb.OpenDataBase()
        Dim tran As OleDbTransaction = conn.BeginTransaction()
        Dim comm As New OleDbCommand("", conn, tran)
        Try
            If OpenType = "modify" Then
                '修改时保留原来的默认预算标记
                comm.CommandText = "update planmain set mc=?,totalmoney=?,memo=? where bh=?"
                comm.Parameters.AddWithValue("@mc", txtname.Text.Trim)
                comm.Parameters.AddWithValue("@totalmoney", Total())
                comm.Parameters.AddWithValue("@memo", txtmemo.Text)
                comm.Parameters.AddWithValue("@bh", PlanNO)
            Else
                ' A newly inserted plan is never the default, because defaultplan is written as 0.
                comm.CommandText = "insert into planmain (bh,mc,totalmoney,memo,plantype,defaultplan) values(?,?,?,?,?,0)"
                comm.Parameters.AddWithValue("@bh", PlanNO)
                comm.Parameters.AddWithValue("@mc", txtname.Text.Trim)
                comm.Parameters.AddWithValue("@totalmoney", Total())
                comm.Parameters.AddWithValue("@memo", txtmemo.Text)
                comm.Parameters.AddWithValue("@plantype", PlanType)
            End If
            comm.ExecuteNonQuery()

            ' The details are replaced wholesale: the old rows for this bh are deleted, then one
            ' row is inserted per grid row. The stored details therefore match the grid exactly,
            ' including rows left at 0.
            comm.Parameters.Clear()
            comm.CommandText = "delete from plandetails where bh=?"
            comm.Parameters.AddWithValue("@bh", PlanNO)
            comm.ExecuteNonQuery()

            ' The text is set once. Each pass clears the parameters and binds five in the order of
            ' the ? marks, because they are positional.
            comm.CommandText = "insert into plandetails (bh,itembh,names,planmoney,memo) values(?,?,?,?,?)"
            For Each row As DataGridViewRow In dgv1.Rows
                comm.Parameters.Clear()
                comm.Parameters.AddWithValue("@bh", PlanNO)
                comm.Parameters.AddWithValue("@itembh", row.Cells(0).Value)
                comm.Parameters.AddWithValue("@names", row.Cells(1).Value)
                ' The amount is converted the same way as in Total, so totalmoney equals the sum
                ' of the saved planmoney values.
                comm.Parameters.AddWithValue("@planmoney", CDec(Val(row.Cells(2).Value & "")))
                comm.Parameters.AddWithValue("@memo", row.Cells(3).Value & "")
                comm.ExecuteNonQuery()
            Next
            tran.Commit()
        Catch ex As Exception
            tran.Rollback()
            MsgBox(ex.Message)
            Exit Sub
        Finally
            mdb.CloseDataBase()
        End Try
        ' The form closes only after a successful commit.
        Me.Close()
    End Sub

    ' A closed dialog is ended, so that FrmInOutPlan makes a new one, with the next plan number,
    ' for the next 新方案.
    Private Sub FrmInOutPlan_Details_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Closes without saving, since nothing is written before cmdok.
    ''' </summary>
    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub
End Class
