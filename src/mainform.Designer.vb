Partial Class MainForm
	Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。 
	'不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MM = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Menuuser = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuInOutItem = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuBankInfo = New System.Windows.Forms.MenuItem
        Me.MenuFund = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuSysLog = New System.Windows.Forms.MenuItem
        Me.MenuAutoStart = New System.Windows.Forms.MenuItem
        Me.Mprompt = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuReset = New System.Windows.Forms.MenuItem
        Me.MenuMove = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuClose = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuInPlan = New System.Windows.Forms.MenuItem
        Me.MenuOutPlan = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuPubPlan = New System.Windows.Forms.MenuItem
        Me.NoteBook = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuAddIn = New System.Windows.Forms.MenuItem
        Me.MshortIn = New System.Windows.Forms.MenuItem
        Me.MenuAddOut = New System.Windows.Forms.MenuItem
        Me.MshortPay = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuInportOut = New System.Windows.Forms.MenuItem
        Me.MenuBankIn = New System.Windows.Forms.MenuItem
        Me.MenuBankOut = New System.Windows.Forms.MenuItem
        Me.MenuChange = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuFundIn = New System.Windows.Forms.MenuItem
        Me.MenuFundOut = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.Mbenifit = New System.Windows.Forms.MenuItem
        Me.MenuLend = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuExcel = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuInAN = New System.Windows.Forms.MenuItem
        Me.MenuOutAN = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuInOutAN = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.Mqing = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.Menuexplan = New System.Windows.Forms.MenuItem
        Me.Menuback = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.stamain = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel
        Me.Tim1 = New System.Windows.Forms.Timer(Me.components)
        Me.gb1 = New System.Windows.Forms.GroupBox
        Me.cm1 = New System.Windows.Forms.ContextMenu
        Me.Mqingok = New System.Windows.Forms.MenuItem
        Me.inreal9 = New System.Windows.Forms.Label
        Me.inplan9 = New System.Windows.Forms.Label
        Me.inname9 = New System.Windows.Forms.Label
        Me.inreal8 = New System.Windows.Forms.Label
        Me.inplan8 = New System.Windows.Forms.Label
        Me.inname8 = New System.Windows.Forms.Label
        Me.inreal7 = New System.Windows.Forms.Label
        Me.inreal6 = New System.Windows.Forms.Label
        Me.inreal5 = New System.Windows.Forms.Label
        Me.inreal4 = New System.Windows.Forms.Label
        Me.inreal3 = New System.Windows.Forms.Label
        Me.inreal2 = New System.Windows.Forms.Label
        Me.inreal1 = New System.Windows.Forms.Label
        Me.inplan7 = New System.Windows.Forms.Label
        Me.inplan6 = New System.Windows.Forms.Label
        Me.inplan5 = New System.Windows.Forms.Label
        Me.inplan4 = New System.Windows.Forms.Label
        Me.inplan3 = New System.Windows.Forms.Label
        Me.inplan2 = New System.Windows.Forms.Label
        Me.inplan1 = New System.Windows.Forms.Label
        Me.inname7 = New System.Windows.Forms.Label
        Me.inname6 = New System.Windows.Forms.Label
        Me.instatus = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.inmonth = New System.Windows.Forms.ComboBox
        Me.inname5 = New System.Windows.Forms.Label
        Me.inname4 = New System.Windows.Forms.Label
        Me.inname3 = New System.Windows.Forms.Label
        Me.inname2 = New System.Windows.Forms.Label
        Me.inname1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.fund = New System.Windows.Forms.Label
        Me.txtcash = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.bank = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cash = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.total = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.gb2 = New System.Windows.Forms.GroupBox
        Me.outreal9 = New System.Windows.Forms.Label
        Me.outplan9 = New System.Windows.Forms.Label
        Me.outname9 = New System.Windows.Forms.Label
        Me.outreal8 = New System.Windows.Forms.Label
        Me.outplan8 = New System.Windows.Forms.Label
        Me.outname8 = New System.Windows.Forms.Label
        Me.outreal7 = New System.Windows.Forms.Label
        Me.outreal6 = New System.Windows.Forms.Label
        Me.outreal5 = New System.Windows.Forms.Label
        Me.outreal4 = New System.Windows.Forms.Label
        Me.outreal3 = New System.Windows.Forms.Label
        Me.outreal2 = New System.Windows.Forms.Label
        Me.outreal1 = New System.Windows.Forms.Label
        Me.outplan7 = New System.Windows.Forms.Label
        Me.outplan6 = New System.Windows.Forms.Label
        Me.outplan5 = New System.Windows.Forms.Label
        Me.outplan4 = New System.Windows.Forms.Label
        Me.outplan3 = New System.Windows.Forms.Label
        Me.outplan2 = New System.Windows.Forms.Label
        Me.outplan1 = New System.Windows.Forms.Label
        Me.outname7 = New System.Windows.Forms.Label
        Me.outname6 = New System.Windows.Forms.Label
        Me.outstatus = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.outmonth = New System.Windows.Forms.ComboBox
        Me.outname5 = New System.Windows.Forms.Label
        Me.outname4 = New System.Windows.Forms.Label
        Me.outname3 = New System.Windows.Forms.Label
        Me.outname2 = New System.Windows.Forms.Label
        Me.outname1 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.lbltitle = New System.Windows.Forms.LinkLabel
        Me.timflash = New System.Windows.Forms.Timer(Me.components)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gb2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MM
        '
        Me.MM.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menuuser, Me.MenuItem14, Me.MenuItem13, Me.MenuSysLog, Me.MenuAutoStart, Me.Mprompt, Me.MenuItem6, Me.MenuItem10, Me.MenuItem7, Me.MenuItem11, Me.MenuClose})
        Me.MenuItem1.Text = "系统管理(&S)"
        '
        'Menuuser
        '
        Me.Menuuser.Index = 0
        Me.Menuuser.Text = "用户管理"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 1
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuInOutItem, Me.MenuItem20, Me.MenuItem17, Me.MenuBankInfo, Me.MenuFund})
        Me.MenuItem14.Text = "基本資料"
        '
        'MenuInOutItem
        '
        Me.MenuInOutItem.Index = 0
        Me.MenuInOutItem.Text = "收支项目"
        '
        'MenuItem20
        '
        Me.MenuItem20.Enabled = False
        Me.MenuItem20.Index = 1
        Me.MenuItem20.Text = "汇率管理"
        Me.MenuItem20.Visible = False
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 2
        Me.MenuItem17.Text = "-"
        '
        'MenuBankInfo
        '
        Me.MenuBankInfo.Index = 3
        Me.MenuBankInfo.Text = "银行帐户"
        '
        'MenuFund
        '
        Me.MenuFund.Index = 4
        Me.MenuFund.Text = "证券资料"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 2
        Me.MenuItem13.Text = "-"
        '
        'MenuSysLog
        '
        Me.MenuSysLog.Index = 3
        Me.MenuSysLog.Text = "系统日志"
        '
        'MenuAutoStart
        '
        Me.MenuAutoStart.Index = 4
        Me.MenuAutoStart.Text = "开机启动"
        '
        'Mprompt
        '
        Me.Mprompt.Index = 5
        Me.Mprompt.Text = "提醒设置"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 6
        Me.MenuItem6.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 7
        Me.MenuItem10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuReset, Me.MenuMove})
        Me.MenuItem10.Text = "数据操作"
        '
        'MenuReset
        '
        Me.MenuReset.Index = 0
        Me.MenuReset.Text = "数据重置"
        '
        'MenuMove
        '
        Me.MenuMove.Index = 1
        Me.MenuMove.Text = "数据迁移"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 8
        Me.MenuItem7.Text = "备份恢复"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 9
        Me.MenuItem11.Text = "-"
        '
        'MenuClose
        '
        Me.MenuClose.Index = 10
        Me.MenuClose.Text = "关闭系统"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuInPlan, Me.MenuOutPlan, Me.MenuItem15, Me.MenuPubPlan, Me.NoteBook})
        Me.MenuItem2.Text = "财务计划(&P)"
        '
        'MenuInPlan
        '
        Me.MenuInPlan.Index = 0
        Me.MenuInPlan.Text = "收入预算"
        '
        'MenuOutPlan
        '
        Me.MenuOutPlan.Index = 1
        Me.MenuOutPlan.Text = "支出预算"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 2
        Me.MenuItem15.Text = "-"
        '
        'MenuPubPlan
        '
        Me.MenuPubPlan.Index = 3
        Me.MenuPubPlan.Text = "预算分配"
        '
        'NoteBook
        '
        Me.NoteBook.Index = 4
        Me.NoteBook.Shortcut = System.Windows.Forms.Shortcut.F12
        Me.NoteBook.Text = "小记事本"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuAddIn, Me.MshortIn, Me.MenuAddOut, Me.MshortPay, Me.MenuItem16, Me.MenuInportOut, Me.MenuItem12, Me.MenuLend, Me.MenuItem9, Me.MenuExcel})
        Me.MenuItem3.Text = "流水帐(&L)"
        '
        'MenuAddIn
        '
        Me.MenuAddIn.Index = 0
        Me.MenuAddIn.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.MenuAddIn.Text = "收入登记"
        '
        'MshortIn
        '
        Me.MshortIn.Index = 1
        Me.MshortIn.Text = "暂时代收"
        '
        'MenuAddOut
        '
        Me.MenuAddOut.Index = 2
        Me.MenuAddOut.Shortcut = System.Windows.Forms.Shortcut.F4
        Me.MenuAddOut.Text = "支出登记"
        '
        'MshortPay
        '
        Me.MshortPay.Index = 3
        Me.MshortPay.Text = "暂时代付"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 4
        Me.MenuItem16.Text = "-"
        '
        'MenuInportOut
        '
        Me.MenuInportOut.Index = 5
        Me.MenuInportOut.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuBankIn, Me.MenuBankOut, Me.MenuChange})
        Me.MenuInportOut.Text = "银行帐户"
        '
        'MenuBankIn
        '
        Me.MenuBankIn.Index = 0
        Me.MenuBankIn.Text = "存款"
        '
        'MenuBankOut
        '
        Me.MenuBankOut.Index = 1
        Me.MenuBankOut.Text = "取款"
        '
        'MenuChange
        '
        Me.MenuChange.Index = 2
        Me.MenuChange.Text = "转帐"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 6
        Me.MenuItem12.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFundIn, Me.MenuFundOut, Me.MenuItem22, Me.Mbenifit})
        Me.MenuItem12.Text = "证券交易"
        '
        'MenuFundIn
        '
        Me.MenuFundIn.Index = 0
        Me.MenuFundIn.Text = "买入"
        '
        'MenuFundOut
        '
        Me.MenuFundOut.Index = 1
        Me.MenuFundOut.Text = "卖出"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 2
        Me.MenuItem22.Text = "-"
        '
        'Mbenifit
        '
        Me.Mbenifit.Index = 3
        Me.Mbenifit.Text = "盈亏分析"
        '
        'MenuLend
        '
        Me.MenuLend.Index = 7
        Me.MenuLend.Text = "借帐管理"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 8
        Me.MenuItem9.Text = "-"
        '
        'MenuExcel
        '
        Me.MenuExcel.Index = 9
        Me.MenuExcel.Text = "Excel导入"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuInAN, Me.MenuOutAN, Me.MenuItem21, Me.MenuInOutAN, Me.MenuItem8, Me.MenuItem23, Me.Mqing})
        Me.MenuItem4.Text = "财务汇总(&T)"
        '
        'MenuInAN
        '
        Me.MenuInAN.Index = 0
        Me.MenuInAN.Text = "收入统计"
        '
        'MenuOutAN
        '
        Me.MenuOutAN.Index = 1
        Me.MenuOutAN.Text = "支出统计"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 2
        Me.MenuItem21.Text = "-"
        Me.MenuItem21.Visible = False
        '
        'MenuInOutAN
        '
        Me.MenuInOutAN.Index = 3
        Me.MenuInOutAN.Text = "收入分析"
        Me.MenuInOutAN.Visible = False
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 4
        Me.MenuItem8.Text = "支出分析"
        Me.MenuItem8.Visible = False
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 5
        Me.MenuItem23.Text = "-"
        '
        'Mqing
        '
        Me.Mqing.Index = 6
        Me.Mqing.Text = "清帐记录"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menuexplan, Me.Menuback, Me.MenuItem19, Me.MenuItem18})
        Me.MenuItem5.Text = "帮助(&H)"
        '
        'Menuexplan
        '
        Me.Menuexplan.Index = 0
        Me.Menuexplan.Text = "使用说明"
        '
        'Menuback
        '
        Me.Menuback.Index = 1
        Me.Menuback.Text = "意见反馈"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 2
        Me.MenuItem19.Text = "-"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 3
        Me.MenuItem18.Text = "关于软件"
        '
        'stamain
        '
        Me.stamain.Location = New System.Drawing.Point(0, 571)
        Me.stamain.Name = "stamain"
        Me.stamain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel3, Me.StatusBarPanel4})
        Me.stamain.ShowPanels = True
        Me.stamain.Size = New System.Drawing.Size(678, 20)
        Me.stamain.SizingGrip = False
        Me.stamain.TabIndex = 0
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Text = "当前用户"
        Me.StatusBarPanel1.Width = 70
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        Me.StatusBarPanel2.Text = "日期"
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel3.Name = "StatusBarPanel3"
        Me.StatusBarPanel3.Text = "时间"
        Me.StatusBarPanel3.Width = 91
        '
        'StatusBarPanel4
        '
        Me.StatusBarPanel4.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel4.Name = "StatusBarPanel4"
        Me.StatusBarPanel4.Text = "版权所有，示例开发组！   免费软件，欢迎传播！"
        Me.StatusBarPanel4.Width = 417
        '
        'Tim1
        '
        Me.Tim1.Interval = 1000
        '
        'gb1
        '
        Me.gb1.ContextMenu = Me.cm1
        Me.gb1.Controls.Add(Me.inreal9)
        Me.gb1.Controls.Add(Me.inplan9)
        Me.gb1.Controls.Add(Me.inname9)
        Me.gb1.Controls.Add(Me.inreal8)
        Me.gb1.Controls.Add(Me.inplan8)
        Me.gb1.Controls.Add(Me.inname8)
        Me.gb1.Controls.Add(Me.inreal7)
        Me.gb1.Controls.Add(Me.inreal6)
        Me.gb1.Controls.Add(Me.inreal5)
        Me.gb1.Controls.Add(Me.inreal4)
        Me.gb1.Controls.Add(Me.inreal3)
        Me.gb1.Controls.Add(Me.inreal2)
        Me.gb1.Controls.Add(Me.inreal1)
        Me.gb1.Controls.Add(Me.inplan7)
        Me.gb1.Controls.Add(Me.inplan6)
        Me.gb1.Controls.Add(Me.inplan5)
        Me.gb1.Controls.Add(Me.inplan4)
        Me.gb1.Controls.Add(Me.inplan3)
        Me.gb1.Controls.Add(Me.inplan2)
        Me.gb1.Controls.Add(Me.inplan1)
        Me.gb1.Controls.Add(Me.inname7)
        Me.gb1.Controls.Add(Me.inname6)
        Me.gb1.Controls.Add(Me.instatus)
        Me.gb1.Controls.Add(Me.Label11)
        Me.gb1.Controls.Add(Me.Label10)
        Me.gb1.Controls.Add(Me.inmonth)
        Me.gb1.Controls.Add(Me.inname5)
        Me.gb1.Controls.Add(Me.inname4)
        Me.gb1.Controls.Add(Me.inname3)
        Me.gb1.Controls.Add(Me.inname2)
        Me.gb1.Controls.Add(Me.inname1)
        Me.gb1.Controls.Add(Me.Label4)
        Me.gb1.Controls.Add(Me.Label3)
        Me.gb1.Controls.Add(Me.Label2)
        Me.gb1.Controls.Add(Me.Label1)
        Me.gb1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.gb1.Location = New System.Drawing.Point(11, 48)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(322, 424)
        Me.gb1.TabIndex = 2
        Me.gb1.TabStop = False
        Me.gb1.Text = "收入部分"
        '
        'cm1
        '
        Me.cm1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Mqingok})
        '
        'Mqingok
        '
        Me.Mqingok.Index = 0
        Me.Mqingok.Text = "清帐OK"
        '
        'inreal9
        '
        Me.inreal9.BackColor = System.Drawing.SystemColors.Control
        Me.inreal9.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal9.Location = New System.Drawing.Point(228, 310)
        Me.inreal9.Name = "inreal9"
        Me.inreal9.Size = New System.Drawing.Size(67, 19)
        Me.inreal9.TabIndex = 35
        Me.inreal9.Text = "200"
        Me.inreal9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan9
        '
        Me.inplan9.BackColor = System.Drawing.SystemColors.Control
        Me.inplan9.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan9.Location = New System.Drawing.Point(148, 310)
        Me.inplan9.Name = "inplan9"
        Me.inplan9.Size = New System.Drawing.Size(67, 19)
        Me.inplan9.TabIndex = 34
        Me.inplan9.Text = "200"
        Me.inplan9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inname9
        '
        Me.inname9.BackColor = System.Drawing.SystemColors.Control
        Me.inname9.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname9.Location = New System.Drawing.Point(12, 310)
        Me.inname9.Name = "inname9"
        Me.inname9.Size = New System.Drawing.Size(116, 19)
        Me.inname9.TabIndex = 33
        Me.inname9.Text = "工资收入："
        Me.inname9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inreal8
        '
        Me.inreal8.BackColor = System.Drawing.SystemColors.Control
        Me.inreal8.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal8.Location = New System.Drawing.Point(228, 280)
        Me.inreal8.Name = "inreal8"
        Me.inreal8.Size = New System.Drawing.Size(67, 19)
        Me.inreal8.TabIndex = 32
        Me.inreal8.Text = "200"
        Me.inreal8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan8
        '
        Me.inplan8.BackColor = System.Drawing.SystemColors.Control
        Me.inplan8.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan8.Location = New System.Drawing.Point(148, 280)
        Me.inplan8.Name = "inplan8"
        Me.inplan8.Size = New System.Drawing.Size(67, 19)
        Me.inplan8.TabIndex = 31
        Me.inplan8.Text = "200"
        Me.inplan8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inname8
        '
        Me.inname8.BackColor = System.Drawing.SystemColors.Control
        Me.inname8.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname8.Location = New System.Drawing.Point(12, 280)
        Me.inname8.Name = "inname8"
        Me.inname8.Size = New System.Drawing.Size(116, 19)
        Me.inname8.TabIndex = 30
        Me.inname8.Text = "工资收入："
        Me.inname8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inreal7
        '
        Me.inreal7.BackColor = System.Drawing.SystemColors.Control
        Me.inreal7.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal7.Location = New System.Drawing.Point(228, 250)
        Me.inreal7.Name = "inreal7"
        Me.inreal7.Size = New System.Drawing.Size(67, 19)
        Me.inreal7.TabIndex = 29
        Me.inreal7.Text = "200"
        Me.inreal7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inreal6
        '
        Me.inreal6.BackColor = System.Drawing.SystemColors.Control
        Me.inreal6.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal6.Location = New System.Drawing.Point(228, 220)
        Me.inreal6.Name = "inreal6"
        Me.inreal6.Size = New System.Drawing.Size(67, 19)
        Me.inreal6.TabIndex = 28
        Me.inreal6.Text = "200"
        Me.inreal6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inreal5
        '
        Me.inreal5.BackColor = System.Drawing.SystemColors.Control
        Me.inreal5.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal5.Location = New System.Drawing.Point(228, 190)
        Me.inreal5.Name = "inreal5"
        Me.inreal5.Size = New System.Drawing.Size(67, 19)
        Me.inreal5.TabIndex = 27
        Me.inreal5.Text = "200"
        Me.inreal5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inreal4
        '
        Me.inreal4.BackColor = System.Drawing.SystemColors.Control
        Me.inreal4.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal4.Location = New System.Drawing.Point(228, 160)
        Me.inreal4.Name = "inreal4"
        Me.inreal4.Size = New System.Drawing.Size(67, 19)
        Me.inreal4.TabIndex = 26
        Me.inreal4.Text = "200"
        Me.inreal4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inreal3
        '
        Me.inreal3.BackColor = System.Drawing.SystemColors.Control
        Me.inreal3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal3.Location = New System.Drawing.Point(228, 130)
        Me.inreal3.Name = "inreal3"
        Me.inreal3.Size = New System.Drawing.Size(67, 19)
        Me.inreal3.TabIndex = 25
        Me.inreal3.Text = "200"
        Me.inreal3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inreal2
        '
        Me.inreal2.BackColor = System.Drawing.SystemColors.Control
        Me.inreal2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal2.Location = New System.Drawing.Point(228, 100)
        Me.inreal2.Name = "inreal2"
        Me.inreal2.Size = New System.Drawing.Size(67, 18)
        Me.inreal2.TabIndex = 24
        Me.inreal2.Text = "200"
        Me.inreal2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inreal1
        '
        Me.inreal1.BackColor = System.Drawing.SystemColors.Control
        Me.inreal1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal1.Location = New System.Drawing.Point(228, 70)
        Me.inreal1.Name = "inreal1"
        Me.inreal1.Size = New System.Drawing.Size(67, 18)
        Me.inreal1.TabIndex = 23
        Me.inreal1.Text = "500"
        Me.inreal1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan7
        '
        Me.inplan7.BackColor = System.Drawing.SystemColors.Control
        Me.inplan7.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan7.Location = New System.Drawing.Point(148, 250)
        Me.inplan7.Name = "inplan7"
        Me.inplan7.Size = New System.Drawing.Size(67, 19)
        Me.inplan7.TabIndex = 22
        Me.inplan7.Text = "200"
        Me.inplan7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan6
        '
        Me.inplan6.BackColor = System.Drawing.SystemColors.Control
        Me.inplan6.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan6.Location = New System.Drawing.Point(148, 220)
        Me.inplan6.Name = "inplan6"
        Me.inplan6.Size = New System.Drawing.Size(67, 19)
        Me.inplan6.TabIndex = 21
        Me.inplan6.Text = "200"
        Me.inplan6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan5
        '
        Me.inplan5.BackColor = System.Drawing.SystemColors.Control
        Me.inplan5.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan5.Location = New System.Drawing.Point(148, 190)
        Me.inplan5.Name = "inplan5"
        Me.inplan5.Size = New System.Drawing.Size(67, 19)
        Me.inplan5.TabIndex = 20
        Me.inplan5.Text = "200"
        Me.inplan5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan4
        '
        Me.inplan4.BackColor = System.Drawing.SystemColors.Control
        Me.inplan4.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan4.Location = New System.Drawing.Point(148, 160)
        Me.inplan4.Name = "inplan4"
        Me.inplan4.Size = New System.Drawing.Size(67, 19)
        Me.inplan4.TabIndex = 19
        Me.inplan4.Text = "200"
        Me.inplan4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan3
        '
        Me.inplan3.BackColor = System.Drawing.SystemColors.Control
        Me.inplan3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan3.Location = New System.Drawing.Point(148, 130)
        Me.inplan3.Name = "inplan3"
        Me.inplan3.Size = New System.Drawing.Size(67, 19)
        Me.inplan3.TabIndex = 18
        Me.inplan3.Text = "200"
        Me.inplan3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan2
        '
        Me.inplan2.BackColor = System.Drawing.SystemColors.Control
        Me.inplan2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan2.Location = New System.Drawing.Point(148, 100)
        Me.inplan2.Name = "inplan2"
        Me.inplan2.Size = New System.Drawing.Size(67, 18)
        Me.inplan2.TabIndex = 17
        Me.inplan2.Text = "200"
        Me.inplan2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan1
        '
        Me.inplan1.BackColor = System.Drawing.SystemColors.Control
        Me.inplan1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan1.Location = New System.Drawing.Point(148, 70)
        Me.inplan1.Name = "inplan1"
        Me.inplan1.Size = New System.Drawing.Size(67, 18)
        Me.inplan1.TabIndex = 16
        Me.inplan1.Text = "300"
        Me.inplan1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inname7
        '
        Me.inname7.BackColor = System.Drawing.SystemColors.Control
        Me.inname7.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname7.Location = New System.Drawing.Point(12, 250)
        Me.inname7.Name = "inname7"
        Me.inname7.Size = New System.Drawing.Size(116, 19)
        Me.inname7.TabIndex = 15
        Me.inname7.Text = "工资收入："
        Me.inname7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inname6
        '
        Me.inname6.BackColor = System.Drawing.SystemColors.Control
        Me.inname6.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname6.Location = New System.Drawing.Point(12, 220)
        Me.inname6.Name = "inname6"
        Me.inname6.Size = New System.Drawing.Size(116, 19)
        Me.inname6.TabIndex = 14
        Me.inname6.Text = "工资收入："
        Me.inname6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'instatus
        '
        Me.instatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.instatus.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.instatus.ForeColor = System.Drawing.Color.White
        Me.instatus.Location = New System.Drawing.Point(0, 356)
        Me.instatus.Name = "instatus"
        Me.instatus.Size = New System.Drawing.Size(320, 23)
        Me.instatus.TabIndex = 13
        Me.instatus.Text = "总收入：33333元，超出预算4443元"
        Me.instatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(12, 348)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(300, 2)
        Me.Label11.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(63, 394)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 15)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "月份："
        '
        'inmonth
        '
        Me.inmonth.Location = New System.Drawing.Point(130, 390)
        Me.inmonth.Name = "inmonth"
        Me.inmonth.Size = New System.Drawing.Size(130, 23)
        Me.inmonth.TabIndex = 10
        Me.inmonth.TabStop = False
        '
        'inname5
        '
        Me.inname5.BackColor = System.Drawing.SystemColors.Control
        Me.inname5.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname5.Location = New System.Drawing.Point(12, 190)
        Me.inname5.Name = "inname5"
        Me.inname5.Size = New System.Drawing.Size(116, 19)
        Me.inname5.TabIndex = 9
        Me.inname5.Text = "工资收入："
        Me.inname5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inname4
        '
        Me.inname4.BackColor = System.Drawing.SystemColors.Control
        Me.inname4.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname4.Location = New System.Drawing.Point(12, 160)
        Me.inname4.Name = "inname4"
        Me.inname4.Size = New System.Drawing.Size(116, 19)
        Me.inname4.TabIndex = 8
        Me.inname4.Text = "工资收入："
        Me.inname4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inname3
        '
        Me.inname3.BackColor = System.Drawing.SystemColors.Control
        Me.inname3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname3.Location = New System.Drawing.Point(12, 130)
        Me.inname3.Name = "inname3"
        Me.inname3.Size = New System.Drawing.Size(116, 19)
        Me.inname3.TabIndex = 7
        Me.inname3.Text = "工资收入："
        Me.inname3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inname2
        '
        Me.inname2.BackColor = System.Drawing.SystemColors.Control
        Me.inname2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname2.Location = New System.Drawing.Point(12, 100)
        Me.inname2.Name = "inname2"
        Me.inname2.Size = New System.Drawing.Size(116, 19)
        Me.inname2.TabIndex = 6
        Me.inname2.Text = "工资收入："
        Me.inname2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inname1
        '
        Me.inname1.BackColor = System.Drawing.SystemColors.Control
        Me.inname1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname1.Location = New System.Drawing.Point(12, 70)
        Me.inname1.Name = "inname1"
        Me.inname1.Size = New System.Drawing.Size(116, 19)
        Me.inname1.TabIndex = 5
        Me.inname1.Text = "工资收入："
        Me.inname1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(11, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(300, 2)
        Me.Label4.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(248, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "实际"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(168, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "预算"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(51, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "项目名称"
        '
        'GroupBox3
        '
        Me.GroupBox3.ContextMenu = Me.cm1
        Me.GroupBox3.Controls.Add(Me.fund)
        Me.GroupBox3.Controls.Add(Me.txtcash)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.bank)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.cash)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.total)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 488)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(654, 68)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "资产状况      单位：元人民币"
        '
        'fund
        '
        Me.fund.BackColor = System.Drawing.SystemColors.Control
        Me.fund.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.fund.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fund.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.fund.Location = New System.Drawing.Point(576, 30)
        Me.fund.Name = "fund"
        Me.fund.Size = New System.Drawing.Size(74, 27)
        Me.fund.TabIndex = 6
        Me.fund.Text = "30000001"
        Me.fund.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtcash
        '
        Me.txtcash.Location = New System.Drawing.Point(256, 30)
        Me.txtcash.MaxLength = 8
        Me.txtcash.Name = "txtcash"
        Me.txtcash.Size = New System.Drawing.Size(76, 25)
        Me.txtcash.TabIndex = 3
        Me.txtcash.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(484, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 16)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "保险/证券："
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bank
        '
        Me.bank.BackColor = System.Drawing.SystemColors.Control
        Me.bank.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.bank.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bank.Location = New System.Drawing.Point(398, 30)
        Me.bank.Name = "bank"
        Me.bank.Size = New System.Drawing.Size(77, 27)
        Me.bank.TabIndex = 4
        Me.bank.Text = "30000001"
        Me.bank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(344, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 16)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "存款："
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cash
        '
        Me.cash.BackColor = System.Drawing.SystemColors.Control
        Me.cash.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cash.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cash.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cash.Location = New System.Drawing.Point(256, 30)
        Me.cash.Name = "cash"
        Me.cash.Size = New System.Drawing.Size(76, 27)
        Me.cash.TabIndex = 2
        Me.cash.Text = "30000001"
        Me.cash.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(201, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "现金："
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'total
        '
        Me.total.BackColor = System.Drawing.SystemColors.Control
        Me.total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.total.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.total.ForeColor = System.Drawing.Color.Red
        Me.total.Location = New System.Drawing.Point(90, 30)
        Me.total.Name = "total"
        Me.total.Size = New System.Drawing.Size(98, 27)
        Me.total.TabIndex = 0
        Me.total.Text = "30000001"
        Me.total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("PMingLiU", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(5, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 19)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "总资产："
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gb2
        '
        Me.gb2.ContextMenu = Me.cm1
        Me.gb2.Controls.Add(Me.outreal9)
        Me.gb2.Controls.Add(Me.outplan9)
        Me.gb2.Controls.Add(Me.outname9)
        Me.gb2.Controls.Add(Me.outreal8)
        Me.gb2.Controls.Add(Me.outplan8)
        Me.gb2.Controls.Add(Me.outname8)
        Me.gb2.Controls.Add(Me.outreal7)
        Me.gb2.Controls.Add(Me.outreal6)
        Me.gb2.Controls.Add(Me.outreal5)
        Me.gb2.Controls.Add(Me.outreal4)
        Me.gb2.Controls.Add(Me.outreal3)
        Me.gb2.Controls.Add(Me.outreal2)
        Me.gb2.Controls.Add(Me.outreal1)
        Me.gb2.Controls.Add(Me.outplan7)
        Me.gb2.Controls.Add(Me.outplan6)
        Me.gb2.Controls.Add(Me.outplan5)
        Me.gb2.Controls.Add(Me.outplan4)
        Me.gb2.Controls.Add(Me.outplan3)
        Me.gb2.Controls.Add(Me.outplan2)
        Me.gb2.Controls.Add(Me.outplan1)
        Me.gb2.Controls.Add(Me.outname7)
        Me.gb2.Controls.Add(Me.outname6)
        Me.gb2.Controls.Add(Me.outstatus)
        Me.gb2.Controls.Add(Me.Label25)
        Me.gb2.Controls.Add(Me.Label26)
        Me.gb2.Controls.Add(Me.outmonth)
        Me.gb2.Controls.Add(Me.outname5)
        Me.gb2.Controls.Add(Me.outname4)
        Me.gb2.Controls.Add(Me.outname3)
        Me.gb2.Controls.Add(Me.outname2)
        Me.gb2.Controls.Add(Me.outname1)
        Me.gb2.Controls.Add(Me.Label32)
        Me.gb2.Controls.Add(Me.Label33)
        Me.gb2.Controls.Add(Me.Label34)
        Me.gb2.Controls.Add(Me.Label35)
        Me.gb2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.gb2.Location = New System.Drawing.Point(344, 48)
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(322, 424)
        Me.gb2.TabIndex = 5
        Me.gb2.TabStop = False
        Me.gb2.Text = "支出部分"
        '
        'outreal9
        '
        Me.outreal9.BackColor = System.Drawing.SystemColors.Control
        Me.outreal9.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal9.ForeColor = System.Drawing.Color.Blue
        Me.outreal9.Location = New System.Drawing.Point(236, 310)
        Me.outreal9.Name = "outreal9"
        Me.outreal9.Size = New System.Drawing.Size(67, 19)
        Me.outreal9.TabIndex = 35
        Me.outreal9.Text = "200"
        Me.outreal9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan9
        '
        Me.outplan9.BackColor = System.Drawing.SystemColors.Control
        Me.outplan9.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan9.ForeColor = System.Drawing.Color.Blue
        Me.outplan9.Location = New System.Drawing.Point(160, 310)
        Me.outplan9.Name = "outplan9"
        Me.outplan9.Size = New System.Drawing.Size(67, 19)
        Me.outplan9.TabIndex = 34
        Me.outplan9.Text = "200"
        Me.outplan9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outname9
        '
        Me.outname9.BackColor = System.Drawing.SystemColors.Control
        Me.outname9.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname9.ForeColor = System.Drawing.Color.Blue
        Me.outname9.Location = New System.Drawing.Point(13, 310)
        Me.outname9.Name = "outname9"
        Me.outname9.Size = New System.Drawing.Size(116, 19)
        Me.outname9.TabIndex = 33
        Me.outname9.Text = "工资收入："
        Me.outname9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outreal8
        '
        Me.outreal8.BackColor = System.Drawing.SystemColors.Control
        Me.outreal8.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal8.ForeColor = System.Drawing.Color.Blue
        Me.outreal8.Location = New System.Drawing.Point(236, 280)
        Me.outreal8.Name = "outreal8"
        Me.outreal8.Size = New System.Drawing.Size(67, 19)
        Me.outreal8.TabIndex = 32
        Me.outreal8.Text = "200"
        Me.outreal8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan8
        '
        Me.outplan8.BackColor = System.Drawing.SystemColors.Control
        Me.outplan8.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan8.ForeColor = System.Drawing.Color.Blue
        Me.outplan8.Location = New System.Drawing.Point(160, 280)
        Me.outplan8.Name = "outplan8"
        Me.outplan8.Size = New System.Drawing.Size(67, 19)
        Me.outplan8.TabIndex = 31
        Me.outplan8.Text = "200"
        Me.outplan8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outname8
        '
        Me.outname8.BackColor = System.Drawing.SystemColors.Control
        Me.outname8.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname8.ForeColor = System.Drawing.Color.Blue
        Me.outname8.Location = New System.Drawing.Point(13, 280)
        Me.outname8.Name = "outname8"
        Me.outname8.Size = New System.Drawing.Size(116, 19)
        Me.outname8.TabIndex = 30
        Me.outname8.Text = "工资收入："
        Me.outname8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outreal7
        '
        Me.outreal7.BackColor = System.Drawing.SystemColors.Control
        Me.outreal7.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal7.ForeColor = System.Drawing.Color.Blue
        Me.outreal7.Location = New System.Drawing.Point(236, 250)
        Me.outreal7.Name = "outreal7"
        Me.outreal7.Size = New System.Drawing.Size(67, 19)
        Me.outreal7.TabIndex = 29
        Me.outreal7.Text = "200"
        Me.outreal7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outreal6
        '
        Me.outreal6.BackColor = System.Drawing.SystemColors.Control
        Me.outreal6.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal6.ForeColor = System.Drawing.Color.Blue
        Me.outreal6.Location = New System.Drawing.Point(236, 220)
        Me.outreal6.Name = "outreal6"
        Me.outreal6.Size = New System.Drawing.Size(67, 19)
        Me.outreal6.TabIndex = 28
        Me.outreal6.Text = "200"
        Me.outreal6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outreal5
        '
        Me.outreal5.BackColor = System.Drawing.SystemColors.Control
        Me.outreal5.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal5.ForeColor = System.Drawing.Color.Blue
        Me.outreal5.Location = New System.Drawing.Point(236, 190)
        Me.outreal5.Name = "outreal5"
        Me.outreal5.Size = New System.Drawing.Size(67, 19)
        Me.outreal5.TabIndex = 27
        Me.outreal5.Text = "200"
        Me.outreal5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outreal4
        '
        Me.outreal4.BackColor = System.Drawing.SystemColors.Control
        Me.outreal4.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal4.ForeColor = System.Drawing.Color.Blue
        Me.outreal4.Location = New System.Drawing.Point(236, 160)
        Me.outreal4.Name = "outreal4"
        Me.outreal4.Size = New System.Drawing.Size(67, 19)
        Me.outreal4.TabIndex = 26
        Me.outreal4.Text = "200"
        Me.outreal4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outreal3
        '
        Me.outreal3.BackColor = System.Drawing.SystemColors.Control
        Me.outreal3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal3.ForeColor = System.Drawing.Color.Blue
        Me.outreal3.Location = New System.Drawing.Point(236, 130)
        Me.outreal3.Name = "outreal3"
        Me.outreal3.Size = New System.Drawing.Size(67, 19)
        Me.outreal3.TabIndex = 25
        Me.outreal3.Text = "200"
        Me.outreal3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outreal2
        '
        Me.outreal2.BackColor = System.Drawing.SystemColors.Control
        Me.outreal2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal2.ForeColor = System.Drawing.Color.Blue
        Me.outreal2.Location = New System.Drawing.Point(236, 100)
        Me.outreal2.Name = "outreal2"
        Me.outreal2.Size = New System.Drawing.Size(67, 18)
        Me.outreal2.TabIndex = 24
        Me.outreal2.Text = "200"
        Me.outreal2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outreal1
        '
        Me.outreal1.BackColor = System.Drawing.SystemColors.Control
        Me.outreal1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal1.ForeColor = System.Drawing.Color.Blue
        Me.outreal1.Location = New System.Drawing.Point(236, 70)
        Me.outreal1.Name = "outreal1"
        Me.outreal1.Size = New System.Drawing.Size(67, 18)
        Me.outreal1.TabIndex = 23
        Me.outreal1.Text = "500"
        Me.outreal1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan7
        '
        Me.outplan7.BackColor = System.Drawing.SystemColors.Control
        Me.outplan7.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan7.ForeColor = System.Drawing.Color.Blue
        Me.outplan7.Location = New System.Drawing.Point(160, 250)
        Me.outplan7.Name = "outplan7"
        Me.outplan7.Size = New System.Drawing.Size(67, 19)
        Me.outplan7.TabIndex = 22
        Me.outplan7.Text = "200"
        Me.outplan7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan6
        '
        Me.outplan6.BackColor = System.Drawing.SystemColors.Control
        Me.outplan6.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan6.ForeColor = System.Drawing.Color.Blue
        Me.outplan6.Location = New System.Drawing.Point(160, 220)
        Me.outplan6.Name = "outplan6"
        Me.outplan6.Size = New System.Drawing.Size(67, 19)
        Me.outplan6.TabIndex = 21
        Me.outplan6.Text = "200"
        Me.outplan6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan5
        '
        Me.outplan5.BackColor = System.Drawing.SystemColors.Control
        Me.outplan5.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan5.ForeColor = System.Drawing.Color.Blue
        Me.outplan5.Location = New System.Drawing.Point(160, 190)
        Me.outplan5.Name = "outplan5"
        Me.outplan5.Size = New System.Drawing.Size(67, 19)
        Me.outplan5.TabIndex = 20
        Me.outplan5.Text = "200"
        Me.outplan5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan4
        '
        Me.outplan4.BackColor = System.Drawing.SystemColors.Control
        Me.outplan4.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan4.ForeColor = System.Drawing.Color.Blue
        Me.outplan4.Location = New System.Drawing.Point(160, 160)
        Me.outplan4.Name = "outplan4"
        Me.outplan4.Size = New System.Drawing.Size(67, 19)
        Me.outplan4.TabIndex = 19
        Me.outplan4.Text = "200"
        Me.outplan4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan3
        '
        Me.outplan3.BackColor = System.Drawing.SystemColors.Control
        Me.outplan3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan3.ForeColor = System.Drawing.Color.Blue
        Me.outplan3.Location = New System.Drawing.Point(160, 130)
        Me.outplan3.Name = "outplan3"
        Me.outplan3.Size = New System.Drawing.Size(67, 19)
        Me.outplan3.TabIndex = 18
        Me.outplan3.Text = "200"
        Me.outplan3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan2
        '
        Me.outplan2.BackColor = System.Drawing.SystemColors.Control
        Me.outplan2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan2.ForeColor = System.Drawing.Color.Blue
        Me.outplan2.Location = New System.Drawing.Point(160, 100)
        Me.outplan2.Name = "outplan2"
        Me.outplan2.Size = New System.Drawing.Size(67, 18)
        Me.outplan2.TabIndex = 17
        Me.outplan2.Text = "200"
        Me.outplan2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan1
        '
        Me.outplan1.BackColor = System.Drawing.SystemColors.Control
        Me.outplan1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan1.ForeColor = System.Drawing.Color.Blue
        Me.outplan1.Location = New System.Drawing.Point(160, 70)
        Me.outplan1.Name = "outplan1"
        Me.outplan1.Size = New System.Drawing.Size(67, 18)
        Me.outplan1.TabIndex = 16
        Me.outplan1.Text = "300"
        Me.outplan1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outname7
        '
        Me.outname7.BackColor = System.Drawing.SystemColors.Control
        Me.outname7.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname7.ForeColor = System.Drawing.Color.Blue
        Me.outname7.Location = New System.Drawing.Point(13, 250)
        Me.outname7.Name = "outname7"
        Me.outname7.Size = New System.Drawing.Size(116, 19)
        Me.outname7.TabIndex = 15
        Me.outname7.Text = "工资收入："
        Me.outname7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outname6
        '
        Me.outname6.BackColor = System.Drawing.SystemColors.Control
        Me.outname6.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname6.ForeColor = System.Drawing.Color.Blue
        Me.outname6.Location = New System.Drawing.Point(13, 220)
        Me.outname6.Name = "outname6"
        Me.outname6.Size = New System.Drawing.Size(116, 19)
        Me.outname6.TabIndex = 14
        Me.outname6.Text = "工资收入："
        Me.outname6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outstatus
        '
        Me.outstatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.outstatus.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.outstatus.ForeColor = System.Drawing.Color.White
        Me.outstatus.Location = New System.Drawing.Point(0, 356)
        Me.outstatus.Name = "outstatus"
        Me.outstatus.Size = New System.Drawing.Size(320, 23)
        Me.outstatus.TabIndex = 13
        Me.outstatus.Text = "总支出：35624元，少支出：632元"
        Me.outstatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(8, 348)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(300, 2)
        Me.Label25.TabIndex = 12
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(63, 394)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 15)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "月份："
        '
        'outmonth
        '
        Me.outmonth.Location = New System.Drawing.Point(130, 390)
        Me.outmonth.Name = "outmonth"
        Me.outmonth.Size = New System.Drawing.Size(130, 23)
        Me.outmonth.TabIndex = 10
        Me.outmonth.TabStop = False
        '
        'outname5
        '
        Me.outname5.BackColor = System.Drawing.SystemColors.Control
        Me.outname5.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname5.ForeColor = System.Drawing.Color.Blue
        Me.outname5.Location = New System.Drawing.Point(13, 190)
        Me.outname5.Name = "outname5"
        Me.outname5.Size = New System.Drawing.Size(116, 19)
        Me.outname5.TabIndex = 9
        Me.outname5.Text = "工资收入："
        Me.outname5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outname4
        '
        Me.outname4.BackColor = System.Drawing.SystemColors.Control
        Me.outname4.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname4.ForeColor = System.Drawing.Color.Blue
        Me.outname4.Location = New System.Drawing.Point(13, 160)
        Me.outname4.Name = "outname4"
        Me.outname4.Size = New System.Drawing.Size(116, 19)
        Me.outname4.TabIndex = 8
        Me.outname4.Text = "工资收入："
        Me.outname4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outname3
        '
        Me.outname3.BackColor = System.Drawing.SystemColors.Control
        Me.outname3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname3.ForeColor = System.Drawing.Color.Blue
        Me.outname3.Location = New System.Drawing.Point(13, 130)
        Me.outname3.Name = "outname3"
        Me.outname3.Size = New System.Drawing.Size(116, 19)
        Me.outname3.TabIndex = 7
        Me.outname3.Text = "工资收入："
        Me.outname3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outname2
        '
        Me.outname2.BackColor = System.Drawing.SystemColors.Control
        Me.outname2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname2.ForeColor = System.Drawing.Color.Blue
        Me.outname2.Location = New System.Drawing.Point(13, 100)
        Me.outname2.Name = "outname2"
        Me.outname2.Size = New System.Drawing.Size(116, 19)
        Me.outname2.TabIndex = 6
        Me.outname2.Text = "工资收入："
        Me.outname2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outname1
        '
        Me.outname1.BackColor = System.Drawing.SystemColors.Control
        Me.outname1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname1.ForeColor = System.Drawing.Color.Blue
        Me.outname1.Location = New System.Drawing.Point(13, 70)
        Me.outname1.Name = "outname1"
        Me.outname1.Size = New System.Drawing.Size(116, 19)
        Me.outname1.TabIndex = 5
        Me.outname1.Text = "工资收入："
        Me.outname1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(14, 52)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(300, 2)
        Me.Label32.TabIndex = 3
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label33.Location = New System.Drawing.Point(253, 34)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(39, 15)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "实际"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label34.Location = New System.Drawing.Point(176, 34)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(39, 15)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "预算"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label35.Location = New System.Drawing.Point(53, 34)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(71, 15)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "项目名称"
        '
        'lbltitle
        '
        Me.lbltitle.AutoSize = True
        Me.lbltitle.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbltitle.ForeColor = System.Drawing.Color.Brown
        Me.lbltitle.LinkArea = New System.Windows.Forms.LinkArea(32, 60)
        Me.lbltitle.LinkColor = System.Drawing.Color.Blue
        Me.lbltitle.Location = New System.Drawing.Point(14, 14)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(640, 21)
        Me.lbltitle.TabIndex = 36
        Me.lbltitle.TabStop = True
        Me.lbltitle.Text = "免费软件需要您的支持才能走得更远! 请将您的浏览器首页锁定为: http://www.2345.com" & _
            "/?YOUR_REFERRAL_ID"
        Me.lbltitle.UseCompatibleTextRendering = True
        '
        'timflash
        '
        Me.timflash.Enabled = True
        Me.timflash.Interval = 1000
        '
        'MainForm
        '
        Me.ClientSize = New System.Drawing.Size(678, 591)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.gb2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.gb1)
        Me.Controls.Add(Me.stamain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MM
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "家庭财务小管家  V2.7"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb1.ResumeLayout(False)
        Me.gb1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gb2.ResumeLayout(False)
        Me.gb2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
End Class
