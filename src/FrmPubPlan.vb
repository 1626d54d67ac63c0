' Lets the user assign one income or expense budget plan to a month and shows the existing month
' assignments of the chosen type. On load the month list is filled and the type and month are
' preset, then the plan list is loaded once into a filtered view. ChangeType, GetDatas and
' ShowText always run in that order: refill the plan names, reload the assignments, redraw the
' list. Saving replaces the row for that month and type, then refreshes the list.
Option Strict Off
Option Explicit On 
Public Class FrmPubPlan

    Private DTplan As New DataTable
    Private DVplan As DataView

    Dim mdb As New DB_Access
    Dim DTmain As New DataTable
    ''' <summary>
    ''' Set only by the two-argument constructor; when empty, Load falls back to the first combo
    ''' item.
    ''' </summary>
    Dim Opentype, SMonth As String

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub
    Public Sub New(ByVal _type As String, ByVal _month As String)
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
        Opentype = _type
        SMonth = _month
    End Sub

#Region " 装载 "
    Private Sub FrmPubPlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ii As Int16
        ' Twelve entries, newest first: the current month, then each of the eleven before it, as
        ' "yyyy-MM".
        For ii = 0 To 11
            cmbmonth.Items.Add(Format(Today.AddMonths(-ii), "yyyy-MM"))
        Next
        If Opentype <> "" Then
            cmbtype.Text = Opentype
        Else
            ' Setting the index fires cmbtype_SelectedIndexChanged before DVplan exists, which is
            ' why ChangeType checks for Nothing.
            cmbtype.SelectedIndex = 0
        End If
        If SMonth <> "" Then
            cmbmonth.Text = SMonth
        Else
            cmbmonth.SelectedIndex = 0
        End If
        ' The plan table is read once; later type changes only re-filter this view.
        DTplan = mdb.RunSelect("select * From planmain", "dttmp")
        DVplan = New DataView(DTplan)

        ChangeType()
        GetDatas()
        ShowText()
    End Sub

#End Region

#Region "改变预算名称"
    ''' <summary>
    ''' 改变预算名称
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub ChangeType()
        If DVplan Is Nothing OrElse DVplan.Table.Rows.Count = 0 Then Exit Sub
        ' The Chinese items mean income budget and expense budget; they map to plantype 'in' and
        ' 'out'.
        If cmbtype.SelectedItem = "收入预算" Then
            DVplan.RowFilter = "plantype='in'"
        ElseIf cmbtype.SelectedItem = "支出预算" Then
            DVplan.RowFilter = "plantype='out'"
        End If

        cmbname.Items.Clear()
        If DVplan.Count > 0 Then
            Dim dv As DataRowView
            For Each dv In DVplan
                ' Each name is "bh mc", which cmdok_Click later splits by position.
                cmbname.Items.Add(dv("bh") & " " & dv("mc"))
            Next
        End If

    End Sub
#End Region

#Region "获取数据"
    ''' <summary>
    ''' 获取数据
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub GetDatas()
        ' If the type matches neither budget, DTmain stays cleared and ShowText reports no
        ' records.
        DTmain.Clear()
        If cmbtype.SelectedItem = "收入预算" Then
            DTmain = mdb.RunSelect("select * From plan_month where types='收入预算'", "dttmp")
        ElseIf cmbtype.SelectedItem = "支出预算" Then
            DTmain = mdb.RunSelect("select * from plan_month where types='支出预算'", "dttmp")
        End If
    End Sub

#End Region

#Region "显示数据"
    ''' <summary>
    ''' 显示数据
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub ShowText()
        lvw1.Items.Clear()
        Dim dr As DataRow
        Try
            If DTmain.Rows.Count > 0 Then
                For Each dr In DTmain.Rows
                    Dim lvi As New ListViewItem()
                    lvi.Text = dr("months")
                    lvi.SubItems.Add(dr("number"))
                    lvi.SubItems.Add(dr("names"))
                    lvi.SubItems.Add(dr("types"))
                    lvw1.Items.Add(lvi)
                Next
                ' The status text means "total records: " followed by the row count.
                sta1.Panels(0).Text = "共有记录数： " & DTmain.Rows.Count
            Else
                sta1.Panels(0).Text = "没有任何记录！"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "改变收支类型"
    Private Sub cmbtype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbtype.SelectedIndexChanged
        ChangeType()
        GetDatas()
        ShowText()
    End Sub
#End Region

#Region "指定按钮"
    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        If cmbname.SelectedIndex = -1 Then
            MsgBox("请先选择预算名称！", MsgBoxStyle.Exclamation)
            cmbname.Focus()
            Exit Sub
        End If
        If cmbmonth.SelectedIndex = -1 Then
            MsgBox("请先选择要指定预算的月份！", MsgBoxStyle.Exclamation)
            cmbmonth.Focus()
            Exit Sub
        End If
        If cmbtype.SelectedItem = "收入预算" Then
            ' Deleting before inserting keeps at most one assignment per month and type.
            mdb.RunInsertOrDelete("delete from plan_month where months='" & cmbmonth.SelectedItem & "' and types='收入预算'")
            ' The first four characters are taken as bh and the text after the space as mc, e.g.
            ' "A001 Rent" gives "A001" and "Rent".
            mdb.RunInsertOrDelete("insert into plan_month values('" & cmbmonth.SelectedItem & "','" & Replace(cmbname.SelectedItem.substring(0, 4), "'", "''") & "','" & Replace(cmbname.SelectedItem.substring(5), "'", "''") & "','收入预算')")

        ElseIf cmbtype.SelectedItem = "支出预算" Then
            mdb.RunInsertOrDelete("delete from plan_month where months='" & cmbmonth.SelectedItem & "' and types='支出预算'")
            mdb.RunInsertOrDelete("insert into plan_month values('" & cmbmonth.SelectedItem & "','" & Replace(cmbname.SelectedItem.substring(0, 4), "'", "''") & "','" & Replace(cmbname.SelectedItem.substring(5), "'", "''") & "','支出预算')")
        End If
        ' Reloads from the database so the list shows the row just saved.
        GetDatas()
        ShowText()
    End Sub


#End Region

End Class
