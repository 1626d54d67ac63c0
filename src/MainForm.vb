' Declares the main window's state: a field for each child management window, numbered label slots
' for income and expense figures, and DataViews over loaded records. Getin and GetOut are a
' matched pair. Each empties its three tables, then reloads the item list for its direction,
' optionally the details of one plan, and the charges of one month. It then rebuilds the views
' over those results. Both call mdb.RunSelect with the same result name "dttmp" and differ only in
' the direction literal and the variables they fill. Both cut the month argument at fixed
' positions, so its format matters to every caller.
Imports System.Windows.Forms
Imports DateText
Imports System.Data.OleDb.OleDbCommand
Imports System.Threading

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared, so a single reference is reachable through MainForm._main from any class without a
    ''' MainForm instance, and every instance sees the same value.
    ''' </summary>
    Public Shared _main As System.Windows.Forms.Form
    ''' <summary>
    ''' The labels follow one pattern: inname/inplan/inreal and outname/outplan/outreal, each
    ''' numbered 1 to 9. That gives nine numbered name, plan and actual slots per direction. The
    ''' numbered declarations are spread out of order through this list.
    ''' </summary>
    Friend WithEvents inreal9 As System.Windows.Forms.Label
    Friend WithEvents inplan9 As System.Windows.Forms.Label
    Friend WithEvents inname9 As System.Windows.Forms.Label
    Friend WithEvents outreal9 As System.Windows.Forms.Label
    Friend WithEvents outplan9 As System.Windows.Forms.Label
    Friend WithEvents outname9 As System.Windows.Forms.Label
    Friend WithEvents lbltitle As System.Windows.Forms.LinkLabel
    Friend WithEvents timflash As System.Windows.Forms.Timer
    Private _user As FrmUsers                        '用户管理窗口
    Private _inoutitem As FrmInOutItems              '收支科目管理窗口
    Private _syslog As FrmSyslog                     '系统日志
    Private _bankinfo As FrmBankInfo                 '银行管理窗口
    Private _inplan As FrmInOutPlan                  '收入计划管理窗口
    ''' <summary>
    ''' _inplan and _outplan share the FrmInOutPlan type, and the log, bank in/out and fund in/out
    ''' pairs below work the same way. Keeping two fields lets an income instance and an expense
    ''' instance exist side by side without one replacing the other.
    ''' </summary>
    Private _outplan As FrmInOutPlan                 '支出计划管理窗口
    Private _inlog As FrmInOutLog                    '收入记录窗口
    Private _outlog As FrmInOutLog                   '支出记录窗口
    Private _bankin As FrmBankInOut                  '银行存入
    Private _bankout As FrmBankInOut                 '银行存出
    Private _bankchange As FrmBankChange             '银行转帐
    Private _fundinfo As FrmFundInfo                 '基金管理
    Private _fundin As FrmFundInOut                  '基金增加
    Private _fundout As FrmFundInOut                 '基金变动
    ''' <summary>
    ''' Two fields declared on one line, both of type FrmInOutCount, one for each direction.
    ''' </summary>
    Private _Incount, _outcount As FrmInOutCount     '收支统计
    Private _planpub As FrmPubPlan                   '全家财务计划公布
    Private _lendm As FrmLend                        '借出借入管理窗口
    Private _dbmove As FrmDBMove                     '数据库搬迁
    Private _benifit As Frm_FundAny                  '防止收益重复登记
    Dim DVinname, DVinplan, DVinreal As DataView     '收入科目、收入计划、收入实际的数据视图
    Dim DVoutname, DVoutplan, DVoutreal As DataView  '支出科目，支出计划、支出实际的数据视图
    ''' <summary>
    ''' Shared, so one flag is seen by all instances and can be set or read by other classes as
    ''' MainForm.ISchange.
    ''' </summary>
    Public Shared ISchange As Boolean                '收支数据是否变更
    Dim Stext As Frm_NoteBook
    Private Myflash As Boolean     'True时当轮到动画运行中的 timflash_Tick事件执行时,窗口闪烁，False时停止闪烁
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MM As System.Windows.Forms.MainMenu
    Friend WithEvents Menuuser As System.Windows.Forms.MenuItem
    Friend WithEvents MenuInOutItem As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSysLog As System.Windows.Forms.MenuItem
    Friend WithEvents MenuClose As System.Windows.Forms.MenuItem
    Friend WithEvents MenuInPlan As System.Windows.Forms.MenuItem
    Friend WithEvents MenuOutPlan As System.Windows.Forms.MenuItem
    Friend WithEvents MenuAddIn As System.Windows.Forms.MenuItem
    Friend WithEvents MenuAddOut As System.Windows.Forms.MenuItem
    Friend WithEvents MenuInportOut As System.Windows.Forms.MenuItem
    Friend WithEvents MenuInAN As System.Windows.Forms.MenuItem
    Friend WithEvents MenuOutAN As System.Windows.Forms.MenuItem
    Friend WithEvents MenuInOutAN As System.Windows.Forms.MenuItem
    Friend WithEvents Menuexplan As System.Windows.Forms.MenuItem
    Friend WithEvents Menuback As System.Windows.Forms.MenuItem
    Friend WithEvents MenuAutoStart As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents stamain As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel4 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuBankInfo As System.Windows.Forms.MenuItem
    Friend WithEvents Tim1 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFund As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFundIn As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFundOut As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuReset As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents inplan1 As System.Windows.Forms.Label
    Friend WithEvents inplan2 As System.Windows.Forms.Label
    Friend WithEvents inplan3 As System.Windows.Forms.Label
    Friend WithEvents inplan4 As System.Windows.Forms.Label
    Friend WithEvents inplan5 As System.Windows.Forms.Label
    Friend WithEvents inplan6 As System.Windows.Forms.Label
    Friend WithEvents inplan7 As System.Windows.Forms.Label
    Friend WithEvents inreal1 As System.Windows.Forms.Label
    Friend WithEvents inreal2 As System.Windows.Forms.Label
    Friend WithEvents inreal3 As System.Windows.Forms.Label
    Friend WithEvents inreal4 As System.Windows.Forms.Label
    Friend WithEvents inreal5 As System.Windows.Forms.Label
    Friend WithEvents inreal6 As System.Windows.Forms.Label
    Friend WithEvents inreal7 As System.Windows.Forms.Label
    Friend WithEvents inname1 As System.Windows.Forms.Label
    Friend WithEvents inname2 As System.Windows.Forms.Label
    Friend WithEvents inname3 As System.Windows.Forms.Label
    Friend WithEvents inname4 As System.Windows.Forms.Label
    Friend WithEvents inname5 As System.Windows.Forms.Label
    Friend WithEvents inmonth As System.Windows.Forms.ComboBox
    Friend WithEvents instatus As System.Windows.Forms.Label
    Friend WithEvents inname6 As System.Windows.Forms.Label
    Friend WithEvents inname7 As System.Windows.Forms.Label
    Friend WithEvents outreal7 As System.Windows.Forms.Label
    Friend WithEvents outreal6 As System.Windows.Forms.Label
    Friend WithEvents outreal5 As System.Windows.Forms.Label
    Friend WithEvents outreal4 As System.Windows.Forms.Label
    Friend WithEvents outreal3 As System.Windows.Forms.Label
    Friend WithEvents outreal2 As System.Windows.Forms.Label
    Friend WithEvents outreal1 As System.Windows.Forms.Label
    Friend WithEvents outplan7 As System.Windows.Forms.Label
    Friend WithEvents outplan6 As System.Windows.Forms.Label
    Friend WithEvents outplan4 As System.Windows.Forms.Label
    Friend WithEvents outplan3 As System.Windows.Forms.Label
    Friend WithEvents outplan2 As System.Windows.Forms.Label
    Friend WithEvents outplan1 As System.Windows.Forms.Label
    Friend WithEvents outname7 As System.Windows.Forms.Label
    Friend WithEvents outname6 As System.Windows.Forms.Label
    Friend WithEvents outstatus As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents outmonth As System.Windows.Forms.ComboBox
    Friend WithEvents outname5 As System.Windows.Forms.Label
    Friend WithEvents outname4 As System.Windows.Forms.Label
    Friend WithEvents outname3 As System.Windows.Forms.Label
    Friend WithEvents outname2 As System.Windows.Forms.Label
    Friend WithEvents outname1 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents total As System.Windows.Forms.Label
    Friend WithEvents cash As System.Windows.Forms.Label
    Friend WithEvents bank As System.Windows.Forms.Label
    Friend WithEvents fund As System.Windows.Forms.Label
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuPubPlan As System.Windows.Forms.MenuItem
    Friend WithEvents outplan5 As System.Windows.Forms.Label
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuExcel As System.Windows.Forms.MenuItem
    Friend WithEvents MenuLend As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBankIn As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBankOut As System.Windows.Forms.MenuItem
    Friend WithEvents MenuChange As System.Windows.Forms.MenuItem
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuMove As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents NoteBook As System.Windows.Forms.MenuItem
    Friend WithEvents inreal8 As System.Windows.Forms.Label
    Friend WithEvents inplan8 As System.Windows.Forms.Label
    Friend WithEvents inname8 As System.Windows.Forms.Label
    Friend WithEvents outname8 As System.Windows.Forms.Label
    Friend WithEvents outplan8 As System.Windows.Forms.Label
    Friend WithEvents outreal8 As System.Windows.Forms.Label
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents Mbenifit As System.Windows.Forms.MenuItem
    Friend WithEvents MshortPay As System.Windows.Forms.MenuItem
    Friend WithEvents MshortIn As System.Windows.Forms.MenuItem
    Friend WithEvents txtcash As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents Mqing As System.Windows.Forms.MenuItem
    Friend WithEvents cm1 As System.Windows.Forms.ContextMenu
    Friend WithEvents Mqingok As System.Windows.Forms.MenuItem
    Friend WithEvents Mprompt As System.Windows.Forms.MenuItem

#Region " Windows 窗体设计器支持所必需的 "
 
    Private components As System.ComponentModel.IContainer

#End Region

#Region "初始化必要的数组和数据"
    
    ''' <summary>
    ''' 获取收入相关记录
    ''' </summary>
    ''' <param name="_month">月份</param>
    ''' <param name="_planNO">计划编号</param>
    Friend Sub Getin(ByVal _month As String, ByVal _planNO As String)
        ' Each table is emptied before its variable is pointed at a new query result. Any DataView
        ' or binding still wrapping the old table object therefore sees no rows rather than stale
        ' ones.
        DTinname.Clear()
        DTinplan.Clear()
        DTinreal.Clear()

        ' The item list is reloaded on every call, whatever the month or plan, filtered only by
        ' the income direction literal. No view is built over it here.
        DTinname = mdb.RunSelect("select * From inout_item where belongtype='收入'", "dttmp")
        ' An empty plan number skips the plan query, and DVinplan is not rebuilt. If DVinplan
        ' still wraps the table that was just cleared, it now shows no rows. If no plan was ever
        ' loaded, it stays Nothing.
        If _planNO <> "" Then
            ' Single quotes inside the plan number are doubled so the value stays within the
            ' quoted SQL literal. For example, a number containing one apostrophe is sent with
            ' two.
            DTinplan = mdb.RunSelect("select * from plandetails where bh='" & Replace(_planNO, "'", "''") & "'", "dttmp")
            DVinplan = New DataView(DTinplan)
        End If
        ' The month becomes a number by dropping the character at index 4. A seven-character value
        ' such as 1234-56 becomes 123456 and is compared unquoted with the months column. The
        ' value must have at least five characters or Substring(5) throws. Exactly five characters
        ' yields just the first four. Only the character at index 4 is removed, whatever it is.
        DTinreal = mdb.RunSelect("select * From inoutcharge where months=" + _month.Substring(0, 4) + _month.Substring(5) + " and types='收入'", "dttmp")
        ' Rebuilt on every call because the previous view still wraps the old, now emptied table.
        ' Without this, callers reading DVinreal would see no charges.
        DVinreal = New DataView(DTinreal)
    End Sub

    ''' <summary>
    ''' 获取支出相关记录
    ''' </summary>
    ''' <param name="_month">月份</param>
    ''' <param name="_planNO">计划编号</param>
    Friend Sub GetOut(ByVal _month As String, ByVal _planNO As String)
        ' Mirrors Getin for the expense direction. The same clear-then-replace order applies, so
        ' old views over these three tables go empty rather than keep stale rows.
        DToutname.Clear()
        DToutplan.Clear()
        DToutreal.Clear()

        ' Like the income list, this is reloaded on every call and filtered only by the expense
        ' direction literal; no view is built over it here.
        DToutname = mdb.RunSelect("select * from inout_item where belongtype='支出'", "dttmp") '获取支出科目
        ' As in Getin, an empty plan number leaves DToutplan as the cleared table and does not
        ' rebuild DVoutplan. That view either shows no rows or stays Nothing if no plan has been
        ' loaded before.
        If _planNO <> "" Then
            ' Quotes in the plan number are doubled in the same way as Getin, so the same plan
            ' number selects the same plandetails rows for either direction.
            DToutplan = mdb.RunSelect("select * from plandetails where bh='" & Replace(_planNO, "'", "''") & "'", "dttmp")
            DVoutplan = New DataView(DToutplan)
        End If
        ' Same month conversion as Getin, with the same five-character minimum. Here the outer
        ' joins use & and the inner one uses +. For two strings both give the same text, so
        ' 1234-56 again becomes 123456.
        DToutreal = mdb.RunSelect("select * from inoutcharge where months=" & _month.Substring(0, 4) + _month.Substring(5) & " and types='支出'", "dttmp") '获取实际发生数据  
        ' Rebuilt for the same reason as DVinreal: the previous view still wraps the emptied table
        ' and would otherwise show no expense charges.
        DVoutreal = New DataView(DToutreal)
    End Sub

#End Region

End Class
