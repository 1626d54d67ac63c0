''' <summary>
''' Shows income or expense records from inout_log for a chosen month or date range, narrowed by the
''' item picked in a tree. The constructor argument picks the logtype and which item categories Load
''' puts under the tree's root. Button1_Click runs the query into DTmain and DVmain, then reselects
''' the root node so AfterSelect fires. AfterSelect sets the row filter and calls ShowText, which
''' fills the list and the status-bar total.
''' </summary>
Public Class FrmInOutCount


    ''' <summary>
    ''' Opentype "in" or "out" chooses the income or expense branch in Load and Button1_Click; any
    ''' other value leaves the tree with only its root and makes the query button load nothing.
    ''' </summary>
    Public Sub New(ByVal _opentype As String)
        MyBase.New()
        InitializeComponent()
        Opentype = _opentype
    End Sub
    Private mdb As New DB_Access
    Dim DTmain As New DataTable
    ''' <summary>
    ''' DVmain stays Nothing until Button1_Click runs a query, so selecting a tree node before that
    ''' does nothing.
    ''' </summary>
    Dim DVmain As DataView
    Dim DTitem As New DataTable
    ''' <summary>
    ''' Dvitem filters the item table by belongtype and sorts by bh, so tree children appear in bh
    ''' order.
    ''' </summary>
    Dim Dvitem As DataView
    Dim Opentype As String

    Private Sub FrmInOutCount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim n As Short
        ' Twelve entries, newest first: the current month and the eleven before it, in yyyy-MM
        ' form to match the LIKE prefix used in Button1_Click.
        For n = 0 To 11
            cmbmonth.Items.Add(Format(Today.AddMonths(-n), "yyyy-MM"))
        Next
        ' The default range runs from one month ago to today.
        dtfrom.Value = CStr(Today.AddMonths(-1))
        dtto.Value = CStr(Today)
        DTitem = mdb.RunSelect("select * from inout_item", "dttmp")
        Dvitem = New DataView(DTitem)
        Dvitem.Sort = "bh"
        If Opentype = "in" Then
            Text = "收入统计"
            Dvitem.RowFilter = "belongtype='收入'"
            If Dvitem.Count > 0 Then
                For Each rv As DataRowView In Dvitem
                    Dim tn As New TreeNode
                    tn.Text = rv!bh & " " & rv!names
                    ' Tag holds only the name, which AfterSelect compares with itemname; Text adds
                    ' bh for display.
                    tn.Tag = rv!names
                    tn.ImageIndex = 1
                    tvw1.Nodes(0).Nodes.Add(tn)
                Next
            End If
        ElseIf Opentype = "out" Then
            Text = "支出统计"
            Dvitem.RowFilter = "belongtype='支出'"
            If Dvitem.Count > 0 Then
                For Each rv As DataRowView In Dvitem
                    Dim tn As New TreeNode
                    tn.Text = rv!bh & " " & rv!names
                    tn.Tag = rv!names
                    tn.ImageIndex = 1
                    tvw1.Nodes(0).Nodes.Add(tn)
                Next
            End If
        End If
        tvw1.ExpandAll()
    End Sub

    Friend Sub ShowText()
        Dim zmoney As Decimal
        ' Clearing first keeps repeated selections from appending to earlier results.
        lvw1.Items.Clear()
        Try
            If DVmain.Count > 0 Then
                For Each rv As DataRowView In DVmain
                    Dim litem As New ListViewItem
                    litem.Text = CStr(rv!dates)
                    litem.SubItems.Add(rv!operator)
                    litem.SubItems.Add(rv!itemname)
                    litem.SubItems.Add(rv!moneys)
                    litem.SubItems.Add(rv!paytype)
                    litem.SubItems.Add(rv!memos)
                    lvw1.Items.Add(litem)
                    ' The total covers only the filtered rows, e.g. rows of 10 and 2.5 give 12.5.
                    zmoney += rv!moneys
                Next
                ' "0.##" shows at most two decimal places, so 12.34 reads 12.34 and 12.0 reads 12.
                sta1.Panels(0).Text = "共有记录数： " & DVmain.Count & " 条   小计金额： " & Format(zmoney, "0.##") & " 元"
            Else
                sta1.Panels(0).Text = "没有任何记录！"
            End If
        Catch ex As Exception
            ' Rows added before an error stay in the list; the status text is not updated.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Rmonth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rmonth.CheckedChanged
        If Rmonth.Checked Then
            cmbmonth.Enabled = True
            ' Month mode and range mode exclude each other: enabling one input disables the other.
            gb2.Enabled = False
        End If
    End Sub

    Private Sub Rany_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rany.CheckedChanged
        If Rany.Checked Then
            gb2.Enabled = True
            cmbmonth.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Rmonth.Checked Then
            If cmbmonth.SelectedIndex = -1 Then
                MsgBox("请先选择要统计的月份！", MsgBoxStyle.Exclamation)
                cmbmonth.Focus()
                Exit Sub
            Else
                If Opentype = "in" Then
                    DTmain.Clear()
                    ' The pattern yyyy-MM% matches every dates value whose text starts with that
                    ' month.
                    DTmain = mdb.RunSelect("select * from inout_log where logtype='收入' and dates like '" & cmbmonth.SelectedItem & "%' order by dates desc", "dttmp")
                    DVmain = New DataView(DTmain)
                ElseIf Opentype = "out" Then
                    DTmain.Clear()
                    DTmain = mdb.RunSelect("select * from inout_log where logtype='支出' and dates like '" & cmbmonth.SelectedItem & "%' order by dates desc", "dttmp")
                    DVmain = New DataView(DTmain)
                End If
            End If
        Else
            If Opentype = "in" Then
                DTmain.Clear()
                ' The range compares date text and includes both ends; single quotes in the picker
                ' text are doubled before insertion.
                DTmain = mdb.RunSelect("select * from inout_log where logtype='收入' and dates>='" & Replace(dtfrom.Text, "'", "''") & "' and dates<='" & Replace(dtto.Text, "'", "''") & "' order by dates desc", "dttmp")
                DVmain = New DataView(DTmain)
            ElseIf Opentype = "out" Then
                DTmain.Clear()
                DTmain = mdb.RunSelect("select * from inout_log where logtype='支出' and dates>='" & Replace(dtfrom.Text, "'", "''") & "' and dates<='" & Replace(dtto.Text, "'", "''") & "' order by dates desc", "dttmp")
                DVmain = New DataView(DTmain)
            End If
        End If
        ' Assigning the node that is already selected raises no AfterSelect, so the selection is
        ' cleared first; reselecting the root then forces a refresh showing all items.
        If tvw1.SelectedNode Is tvw1.Nodes(0) Then
            tvw1.SelectedNode = Nothing
        End If
        tvw1.SelectedNode = tvw1.Nodes(0)
    End Sub


    Private Sub tvw1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvw1.AfterSelect
        If DVmain Is Nothing Then Exit Sub
        ' Sorting by dates ascending replaces the descending order from the query.
        DVmain.Sort = "dates"
        ' The root is recognised by its text; any other node filters on the name in its Tag, with
        ' quotes doubled for the filter expression.
        If CStr(e.Node.Text) = "所有项目" Then
            DVmain.RowFilter = ""
        Else
            DVmain.RowFilter = "itemname='" & CStr(e.Node.Tag).Replace("'", "''") & "'"
        End If
        ShowText()
    End Sub

End Class
