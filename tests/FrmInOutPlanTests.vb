' Budget plans: made and changed in FrmInOutPlan_Details from FrmInOutPlan, the default one
' read by the main window.
Public Class FrmInOutPlanTests
    Inherits DbTest

    <Fact>
    Public Sub DefaultPlanIsComparedWithTheMonthsSpending()
        Exec("insert into inout_item values('Z01','吃饭','admin','支出',''),('Z02','交通','admin','支出',''),('S01','工资','admin','收入','')")
        ' The month key is today's yyyyMM as an Integer, so the 200 spent on 吃饭 counts as this
        ' month's spending in the main window below.
        Exec("insert into inoutcharge values(?,200,'吃饭','支出')", CInt(Format(Today, "yyyyMM")))
        Dim frm As FrmInOutPlan = Open(New FrmInOutPlan("out"))
        ' The handler is registered before AddPlan opens the details dialog. It fills grid rows 0
        ' and 1, which are Z01 吃饭 and Z02 交通, as the plandetails check shows.
        OnDialog(Of FrmInOutPlan_Details)(Sub(d)
                     d.txtname.Text = "日常"
                     d.txtmemo.Text = "每月"
                     d.dgv1.Rows(0).Cells(2).Value = "500"
                     d.dgv1.Rows(1).Cells(2).Value = "300"
                     d.cmdok.PerformClick()
                 End Sub)
        frm.AddPlan()
        OnDialog(Of FrmInOutPlan_Details)(Sub(d)
                     d.txtname.Text = "节省"
                     d.cmdok.PerformClick()
                 End Sub)
        frm.AddPlan()
        ' Plans are numbered OP01 then OP02, and the list shows the newer first. The 800 is 500 +
        ' 300, and the second plan has no amounts.
        Assert.Equal({"OP02", "OP01"}, frm.lvw1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Assert.Equal("800", frm.lvw1.Items(1).SubItems(2).Text)

        frm.lvw1.Items(1).Selected = True
        ' This marks the selected OP01 as the default. planmain.defaultplan becomes 1, which is
        ' checked below.
        frm.MenuDefault.PerformClick()
        Assert.Contains("当前默认预算方案是： OP01", frm.sta1.Panels(0).Text)
        Dim shown As String() = Nothing
        ' The values are captured before OK so the test can check what ModifyPlan loaded: name,
        ' memo, first amount and the 800 total.
        OnDialog(Of FrmInOutPlan_Details)(Sub(d)
                     shown = {d.txtname.Text, d.txtmemo.Text, d.dgv1.Rows(0).Cells(2).Value.ToString, d.lbltotal.Text}
                     d.cmdok.PerformClick()
                 End Sub)
        frm.lvw1.Items(1).Selected = True
        frm.ModifyPlan()
        Assert.Equal({"日常", "每月", "500", "800"}, shown)
        Assert.Equal(1L, Scalar("select defaultplan from planmain where bh='OP01'"))
        Dim rows As DataTable = Query("select * from plandetails where bh='OP01' order by itembh")
        Assert.Equal("Z02 交通 300", rows.Rows(1)("itembh") & " " & rows.Rows(1)("names") & " " & rows.Rows(1)("planmoney"))

        ' The main window reads the default plan, with 500 and 300 planned. Total planned is 800,
        ' and 800 − 200 spent gives the 600 less spent.
        Dim main As MainForm = Open(New MainForm)
        Assert.Equal({"500", "300"}, {main.outplan1.Text, main.outplan2.Text})
        Assert.Equal("该月总支出：200 元， 少支出：600 元", main.outstatus.Text)
    End Sub

    <Fact>
    Public Sub EmptyNameIsRefusedAndCancelWritesNothing()
        ' The dialog is opened directly in add mode for income plan IP01, without the list form.
        Dim d As FrmInOutPlan_Details = Open(New FrmInOutPlan_Details("in", "IP01", "add"))
        d.cmdok.PerformClick()
        Assert.Equal({"请输入预算名称！"}, Messages)
        d.txtname.Text = "x"
        ' Cancel after a valid name must still leave planmain empty.
        d.cmdcancel.PerformClick()
        Assert.Equal(0L, Scalar("select count(*) from planmain"))
    End Sub
End Class
