Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFundInOut
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents sta1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdcancel As System.Windows.Forms.Button
    Friend WithEvents txtmemo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbbank As System.Windows.Forms.ComboBox
    Friend WithEvents Rbank As System.Windows.Forms.RadioButton
    Friend WithEvents Rcash As System.Windows.Forms.RadioButton
    Friend WithEvents lbltype As System.Windows.Forms.Label
    Friend WithEvents txtmoney As System.Windows.Forms.TextBox
    Friend WithEvents cmbitem As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents cmdok As System.Windows.Forms.Button
    Friend WithEvents cm1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuDEL As System.Windows.Forms.MenuItem
    Friend WithEvents lvw1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txttotal As System.Windows.Forms.TextBox
    Friend WithEvents txtfe As System.Windows.Forms.TextBox
    Friend WithEvents dtdate As DateText.DateTxt
    Friend WithEvents ttp As System.Windows.Forms.ToolTip
    '注意: 下列过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFundInOut))
        Me.sta1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtdate = New DateText.DateTxt()
        Me.txttotal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtfe = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdcancel = New System.Windows.Forms.Button()
        Me.txtmemo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbbank = New System.Windows.Forms.ComboBox()
        Me.Rbank = New System.Windows.Forms.RadioButton()
        Me.Rcash = New System.Windows.Forms.RadioButton()
        Me.lbltype = New System.Windows.Forms.Label()
        Me.txtmoney = New System.Windows.Forms.TextBox()
        Me.cmbitem = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.cmdok = New System.Windows.Forms.Button()
        Me.cm1 = New System.Windows.Forms.ContextMenu()
        Me.MenuDEL = New System.Windows.Forms.MenuItem()
        Me.lvw1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ttp = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sta1
        '
        Me.sta1.Location = New System.Drawing.Point(0, 370)
        Me.sta1.Name = "sta1"
        Me.sta1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.sta1.ShowPanels = True
        Me.sta1.Size = New System.Drawing.Size(466, 18)
        Me.sta1.SizingGrip = False
        Me.sta1.TabIndex = 8
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 466
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtdate)
        Me.GroupBox1.Controls.Add(Me.txttotal)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtfe)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmdcancel)
        Me.GroupBox1.Controls.Add(Me.txtmemo)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbbank)
        Me.GroupBox1.Controls.Add(Me.Rbank)
        Me.GroupBox1.Controls.Add(Me.Rcash)
        Me.GroupBox1.Controls.Add(Me.lbltype)
        Me.GroupBox1.Controls.Add(Me.txtmoney)
        Me.GroupBox1.Controls.Add(Me.cmbitem)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtname)
        Me.GroupBox1.Controls.Add(Me.cmdok)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(466, 164)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'dtdate
        '
        Me.dtdate.Location = New System.Drawing.Point(72, 16)
        Me.dtdate.Name = "dtdate"
        Me.dtdate.Size = New System.Drawing.Size(88, 21)
        Me.dtdate.TabIndex = 17
        Me.dtdate.Value = "2008-09-18"
        Me.dtdate.背景色 = System.Drawing.Color.Empty
        '
        'txttotal
        '
        Me.txttotal.Location = New System.Drawing.Point(268, 75)
        Me.txttotal.MaxLength = 10
        Me.txttotal.Name = "txttotal"
        Me.txttotal.Size = New System.Drawing.Size(84, 21)
        Me.txttotal.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(212, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "总金额："
        '
        'txtfe
        '
        Me.txtfe.Location = New System.Drawing.Point(72, 75)
        Me.txtfe.MaxLength = 10
        Me.txtfe.Name = "txtfe"
        Me.txtfe.Size = New System.Drawing.Size(88, 21)
        Me.txtfe.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(28, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "份额："
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.Location = New System.Drawing.Point(368, 80)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.Size = New System.Drawing.Size(84, 30)
        Me.cmdcancel.TabIndex = 9
        Me.cmdcancel.Text = "取消"
        Me.cmdcancel.UseVisualStyleBackColor = False
        '
        'txtmemo
        '
        Me.txtmemo.Location = New System.Drawing.Point(72, 134)
        Me.txtmemo.MaxLength = 20
        Me.txtmemo.Name = "txtmemo"
        Me.txtmemo.Size = New System.Drawing.Size(280, 21)
        Me.txtmemo.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(28, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "备注："
        '
        'cmbbank
        '
        Me.cmbbank.Location = New System.Drawing.Point(196, 108)
        Me.cmbbank.Name = "cmbbank"
        Me.cmbbank.Size = New System.Drawing.Size(156, 20)
        Me.cmbbank.TabIndex = 6
        Me.cmbbank.Text = "请选择银行帐号"
        '
        'Rbank
        '
        Me.Rbank.Checked = True
        Me.Rbank.Location = New System.Drawing.Point(128, 108)
        Me.Rbank.Name = "Rbank"
        Me.Rbank.Size = New System.Drawing.Size(77, 23)
        Me.Rbank.TabIndex = 5
        Me.Rbank.TabStop = True
        Me.Rbank.Text = "银行卡"
        '
        'Rcash
        '
        Me.Rcash.Location = New System.Drawing.Point(76, 108)
        Me.Rcash.Name = "Rcash"
        Me.Rcash.Size = New System.Drawing.Size(62, 23)
        Me.Rcash.TabIndex = 4
        Me.Rcash.Text = "现金"
        '
        'lbltype
        '
        Me.lbltype.AutoSize = True
        Me.lbltype.Location = New System.Drawing.Point(4, 112)
        Me.lbltype.Name = "lbltype"
        Me.lbltype.Size = New System.Drawing.Size(65, 12)
        Me.lbltype.TabIndex = 8
        Me.lbltype.Text = "支付方式："
        '
        'txtmoney
        '
        Me.txtmoney.Location = New System.Drawing.Point(268, 45)
        Me.txtmoney.MaxLength = 10
        Me.txtmoney.Name = "txtmoney"
        Me.txtmoney.Size = New System.Drawing.Size(84, 21)
        Me.txtmoney.TabIndex = 1
        '
        'cmbitem
        '
        Me.cmbitem.Location = New System.Drawing.Point(72, 45)
        Me.cmbitem.Name = "cmbitem"
        Me.cmbitem.Size = New System.Drawing.Size(140, 20)
        Me.cmbitem.TabIndex = 0
        Me.cmbitem.Text = "请选择"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(224, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "净值："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "名称："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(212, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "操作员："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "日期："
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(268, 15)
        Me.txtname.MaxLength = 20
        Me.txtname.Name = "txtname"
        Me.txtname.ReadOnly = True
        Me.txtname.Size = New System.Drawing.Size(84, 21)
        Me.txtname.TabIndex = 0
        '
        'cmdok
        '
        Me.cmdok.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdok.Location = New System.Drawing.Point(368, 36)
        Me.cmdok.Name = "cmdok"
        Me.cmdok.Size = New System.Drawing.Size(84, 30)
        Me.cmdok.TabIndex = 8
        Me.cmdok.Text = "确定"
        Me.cmdok.UseVisualStyleBackColor = False
        '
        'cm1
        '
        Me.cm1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuDEL})
        '
        'MenuDEL
        '
        Me.MenuDEL.Index = 0
        Me.MenuDEL.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.MenuDEL.Text = "删除"
        '
        'lvw1
        '
        Me.lvw1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvw1.ContextMenu = Me.cm1
        Me.lvw1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvw1.FullRowSelect = True
        Me.lvw1.GridLines = True
        Me.lvw1.Location = New System.Drawing.Point(0, 164)
        Me.lvw1.MultiSelect = False
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(466, 206)
        Me.lvw1.TabIndex = 1
        Me.lvw1.TabStop = False
        Me.ttp.SetToolTip(Me.lvw1, "找不到想要的按钮请试下鼠标右键")
        Me.lvw1.UseCompatibleStateImageBehavior = False
        Me.lvw1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "日期"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "操作员"
        Me.ColumnHeader2.Width = 58
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "名称"
        Me.ColumnHeader3.Width = 65
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "金额"
        Me.ColumnHeader4.Width = 52
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "支付方式"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "备注"
        Me.ColumnHeader6.Width = 148
        '
        'FrmFundInOut
        '
        Me.AcceptButton = Me.cmdok
        Me.CancelButton = Me.cmdcancel
        Me.ClientSize = New System.Drawing.Size(466, 388)
        Me.Controls.Add(Me.lvw1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.sta1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFundInOut"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmFundInOut"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
