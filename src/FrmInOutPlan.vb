' Shows the income or expense budget plans in a list, depending on whether the constructor gets
' "in" or "out". GetDatas loads that type's rows from planmain, newest number first, into dtmain
' and works out the next plan number. ShowText then fills the list view and status bar from that
' same table, so it must run after GetDatas. Adding, modifying and setting the default all finish
' by calling GetDatas and then ShowText, so the list shows current data.
Option Explicit On 

Imports DateText

Public Class FrmInOutPlan
    Dim mdb As New DB_Access
    Dim dtmain As New DataTable

    ''' <summary>
    ''' Any value other than "in" or "out" skips every query, leaving dtmain empty and the form
    ''' showing no plans.
    ''' </summary>
    Dim PlanType As String
    Dim DefaultPlan As String
    ''' <summary>
    ''' The next free plan number, passed to the details form when a plan is added.
    ''' </summary>
    Dim MaxNO As String
    ''' <summary>
    ''' Kept across AddPlan calls and reused until disposed, so it is built with MaxNO only on first
    ''' creation.
    ''' </summary>
    Dim _indetails As FrmInOutPlan_Details
    Dim _outdetails As FrmInOutPlan_Details

    Public Sub New(ByVal _plantype As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        PlanType = _plantype
        
    End Sub
    Private Sub FrmInOutPlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetDatas()
        
        ShowText()

    End Sub

    Friend Sub GetDatas()
        '取最大预算方案号
        dtmain.Clear()

        If PlanType = "in" Then
            Me.Text = "收入预算"
            dtmain = mdb.RunSelect("select * from planmain where plantype='in' order by bh desc", "dttmp")
            If dtmain.Rows.Count = 0 Then
                MaxNO = "IP01"
            Else
                ' Uses the top row because of the descending sort: "IP07" gives substring "07",
                ' Val 7, plus 1 is 8, formatted "08", giving "IP08".
                MaxNO = "IP" & Format(Val(dtmain.Rows(0).Item("bh").substring(2)) + 1, "00")
            End If
        ElseIf PlanType = "out" Then
            Me.Text = "支出预算"
            dtmain = mdb.RunSelect("select * from planmain where plantype='out' order by bh desc", "dttmp")
            If dtmain.Rows.Count = 0 Then
                MaxNO = "OP01"
            Else
                MaxNO = "OP" & Format(Val(dtmain.Rows(0).Item("bh").substring(2)) + 1, "00")
            End If
        End If

    End Sub

    Friend Sub ShowText()

        DefaultPlan = ""
        lvw1.Items.Clear()

        If dtmain.Rows.Count > 0 Then
            For Each dtr As DataRow In dtmain.Rows
                Dim lvitem As New ListViewItem
                lvitem.Text = dtr.Item("bh")
                lvitem.SubItems.Add(dtr.Item("mc"))
                lvitem.SubItems.Add(dtr.Item("totalmoney"))
                lvitem.SubItems.Add(dtr.Item("memo"))
                lvw1.Items.Add(lvitem)

                ' If several rows are flagged, the last one listed, which has the lowest bh,
                ' becomes DefaultPlan.
                If dtr.Item("defaultplan") = 1 Then
                    DefaultPlan = dtr.Item("bh")
                End If
            Next

            sta1.Panels(0).Text = "共有预算方案数： " & dtmain.Rows.Count
            If DefaultPlan <> "" Then
                sta1.Panels(0).Text += "       当前默认预算方案是： " & DefaultPlan
            Else
                sta1.Panels(0).Text += "       没有发现默认预算，请马上指定！"
            End If
        Else
            sta1.Panels(0).Text = "没有任何预算方案！"
        End If

    End Sub

    Friend Sub AddPlan()
        ' The list stays hidden while the modal dialog runs, then reloads so the new plan appears
        ' and MaxNO moves on.
        Me.Hide()
        If PlanType = "in" Then
            If _indetails Is Nothing OrElse _indetails.IsDisposed = True Then
                _indetails = New FrmInOutPlan_Details("in", MaxNO, "add")
            End If
            _indetails.ShowDialog()

        ElseIf PlanType = "out" Then
            If _outdetails Is Nothing OrElse _outdetails.IsDisposed = True Then
                _outdetails = New FrmInOutPlan_Details("out", MaxNO, "add")
            End If
            _outdetails.ShowDialog()
        End If

        Me.Show()
        GetDatas()
        ShowText()

    End Sub

    Friend Sub ModifyPlan()
        ' These locals hide the fields, so each modify opens a fresh dialog that AddPlan never
        ' reuses.
        Dim _indetails As FrmInOutPlan_Details
        Dim _outdetails As FrmInOutPlan_Details

        ' With nothing selected the call does nothing.
        If lvw1.SelectedItems.Count = 0 Then
        Else
            Me.Hide()

            If PlanType = "in" Then
                _indetails = New FrmInOutPlan_Details("in", lvw1.SelectedItems(0).Text.Trim, "modify")
                _indetails.ShowDialog()
            ElseIf PlanType = "out" Then
                _outdetails = New FrmInOutPlan_Details("out", lvw1.SelectedItems(0).Text.Trim, "modify")
                _outdetails.ShowDialog()
            End If

            Me.Show()
            GetDatas()
            ShowText()
        End If
    End Sub

    Private Sub tb1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tb1.ButtonClick
        ' Buttons are matched by caption text, so changing a caption breaks its action.
        Select Case e.Button.Text
            Case "新方案"
                AddPlan()
            Case "修改"
                ModifyPlan()
            Case "刷新"
                GetDatas()
                ShowText()
            Case "退出"
                Me.Close()
        End Select

    End Sub

    Private Sub MenuDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDefault.Click
        If lvw1.SelectedItems.Count = 0 Then
        Else
            If PlanType = "in" Then
                ' Clearing every default of this type before setting one leaves at most one
                ' default plan per type; quotes are doubled for the SQL literal.
                mdb.RunInsertOrDelete("update planmain set defaultplan=0 where plantype='in'")
                mdb.RunInsertOrDelete("update planmain set defaultplan=1 where bh='" + lvw1.SelectedItems(0).Text.Trim.Replace("'", "''") + "'")

            ElseIf PlanType = "out" Then
                mdb.RunInsertOrDelete("update planmain set defaultplan=0 where plantype='out'")
                mdb.RunInsertOrDelete("update planmain set defaultplan=1 where bh='" + lvw1.SelectedItems(0).Text.Trim.Replace("'", "''") + "'")
            End If

            GetDatas()
            ShowText()
        End If
    End Sub
End Class
