Partial Public Class FrmBankInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lvw1 As System.Windows.Forms.ListView
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtbankname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdsave As System.Windows.Forms.Button
    Friend WithEvents cmdclose As System.Windows.Forms.Button
    Friend WithEvents sta1 As System.Windows.Forms.StatusBar
    Friend WithEvents CM1 As System.Windows.Forms.ContextMenu
    Friend WithEvents menuadd As System.Windows.Forms.MenuItem
    Friend WithEvents menumodify As System.Windows.Forms.MenuItem
    Friend WithEvents menudel As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtmemo As System.Windows.Forms.TextBox
    Friend WithEvents txtcharge As System.Windows.Forms.TextBox
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents txtaccount As System.Windows.Forms.TextBox
    Friend WithEvents ttp As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmBankInfo))
        Me.sta1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.lvw1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.CM1 = New System.Windows.Forms.ContextMenu
        Me.menuadd = New System.Windows.Forms.MenuItem
        Me.menumodify = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.menudel = New System.Windows.Forms.MenuItem
        Me.gb1 = New System.Windows.Forms.GroupBox
        Me.txtmemo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtcharge = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtname = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtaccount = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtbankname = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdsave = New System.Windows.Forms.Button
        Me.cmdclose = New System.Windows.Forms.Button
        Me.ttp = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sta1
        '
        Me.sta1.Location = New System.Drawing.Point(0, 386)
        Me.sta1.Name = "sta1"
        Me.sta1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.sta1.ShowPanels = True
        Me.sta1.Size = New System.Drawing.Size(490, 18)
        Me.sta1.SizingGrip = False
        Me.sta1.TabIndex = 4
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Width = 490
        '
        'lvw1
        '
        Me.lvw1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvw1.ContextMenu = Me.CM1
        Me.lvw1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lvw1.FullRowSelect = True
        Me.lvw1.GridLines = True
        Me.lvw1.Location = New System.Drawing.Point(0, 132)
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(490, 254)
        Me.lvw1.TabIndex = 3
        Me.ttp.SetToolTip(Me.lvw1, "找不到想要的按钮请试下鼠标右键")
        Me.lvw1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "开户行"
        Me.ColumnHeader1.Width = 168
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "帐号"
        Me.ColumnHeader2.Width = 130
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "户名"
        Me.ColumnHeader3.Width = 58
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "余额"
        Me.ColumnHeader4.Width = 65
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "备注"
        Me.ColumnHeader5.Width = 66
        '
        'CM1
        '
        Me.CM1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuadd, Me.menumodify, Me.MenuItem4, Me.menudel})
        '
        'menuadd
        '
        Me.menuadd.Index = 0
        Me.menuadd.Text = "新增帐户"
        '
        'menumodify
        '
        Me.menumodify.Index = 1
        Me.menumodify.Text = "修改帐户"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'menudel
        '
        Me.menudel.Index = 3
        Me.menudel.Text = "撤消帐户"
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.txtmemo)
        Me.gb1.Controls.Add(Me.Label5)
        Me.gb1.Controls.Add(Me.txtcharge)
        Me.gb1.Controls.Add(Me.Label4)
        Me.gb1.Controls.Add(Me.txtname)
        Me.gb1.Controls.Add(Me.Label3)
        Me.gb1.Controls.Add(Me.txtaccount)
        Me.gb1.Controls.Add(Me.Label2)
        Me.gb1.Controls.Add(Me.txtbankname)
        Me.gb1.Controls.Add(Me.Label1)
        Me.gb1.Dock = System.Windows.Forms.DockStyle.Left
        Me.gb1.Enabled = False
        Me.gb1.Location = New System.Drawing.Point(0, 0)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(372, 132)
        Me.gb1.TabIndex = 0
        Me.gb1.TabStop = False
        '
        'txtmemo
        '
        Me.txtmemo.Location = New System.Drawing.Point(68, 101)
        Me.txtmemo.MaxLength = 20
        Me.txtmemo.Name = "txtmemo"
        Me.txtmemo.Size = New System.Drawing.Size(296, 21)
        Me.txtmemo.TabIndex = 4
        Me.txtmemo.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(26, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "备注："
        '
        'txtcharge
        '
        Me.txtcharge.Location = New System.Drawing.Point(272, 72)
        Me.txtcharge.MaxLength = 10
        Me.txtcharge.Name = "txtcharge"
        Me.txtcharge.Size = New System.Drawing.Size(92, 21)
        Me.txtcharge.TabIndex = 3
        Me.txtcharge.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(224, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 17)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "余额："
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(68, 71)
        Me.txtname.MaxLength = 5
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(91, 21)
        Me.txtname.TabIndex = 2
        Me.txtname.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "户名："
        '
        'txtaccount
        '
        Me.txtaccount.Location = New System.Drawing.Point(68, 41)
        Me.txtaccount.MaxLength = 20
        Me.txtaccount.Name = "txtaccount"
        Me.txtaccount.Size = New System.Drawing.Size(296, 21)
        Me.txtaccount.TabIndex = 1
        Me.txtaccount.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "帐号："
        '
        'txtbankname
        '
        Me.txtbankname.Location = New System.Drawing.Point(68, 11)
        Me.txtbankname.MaxLength = 15
        Me.txtbankname.Name = "txtbankname"
        Me.txtbankname.Size = New System.Drawing.Size(296, 21)
        Me.txtbankname.TabIndex = 0
        Me.txtbankname.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "开户行："
        '
        'cmdsave
        '
        Me.cmdsave.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdsave.Enabled = False
        Me.cmdsave.Location = New System.Drawing.Point(384, 28)
        Me.cmdsave.Name = "cmdsave"
        Me.cmdsave.Size = New System.Drawing.Size(92, 28)
        Me.cmdsave.TabIndex = 1
        Me.cmdsave.Text = "保存"
        '
        'cmdclose
        '
        Me.cmdclose.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdclose.Location = New System.Drawing.Point(384, 76)
        Me.cmdclose.Name = "cmdclose"
        Me.cmdclose.Size = New System.Drawing.Size(92, 28)
        Me.cmdclose.TabIndex = 2
        Me.cmdclose.Text = "关闭"
        '
        'FrmBankInfo
        '
        Me.AcceptButton = Me.cmdsave
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdclose
        Me.ClientSize = New System.Drawing.Size(490, 404)
        Me.Controls.Add(Me.cmdclose)
        Me.Controls.Add(Me.cmdsave)
        Me.Controls.Add(Me.gb1)
        Me.Controls.Add(Me.lvw1)
        Me.Controls.Add(Me.sta1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBankInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "银行帐户资料"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
