Partial Class FrmInOutItems
    Inherits System.Windows.Forms.Form

    '窗体重写 Dispose，以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmlist As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuAdd As System.Windows.Forms.MenuItem
    Friend WithEvents MenuModify As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDelete As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents txtdai As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbtype As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvw1 As System.Windows.Forms.ListView
    Friend WithEvents cmdsave As System.Windows.Forms.Button
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents cmdexit As System.Windows.Forms.Button
    Friend WithEvents sta1 As System.Windows.Forms.StatusBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtexplan As System.Windows.Forms.TextBox
    Friend WithEvents ttp As System.Windows.Forms.ToolTip
    'NOTE: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmInOutItems))
        Me.cmlist = New System.Windows.Forms.ContextMenu()
        Me.MenuAdd = New System.Windows.Forms.MenuItem()
        Me.MenuModify = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuDelete = New System.Windows.Forms.MenuItem()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtexplan = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.txtdai = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.cmbtype = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.lvw1 = New System.Windows.Forms.ListView()
        Me.cmdsave = New System.Windows.Forms.Button()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.cmdexit = New System.Windows.Forms.Button()
        Me.sta1 = New System.Windows.Forms.StatusBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ttp = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmlist
        '
        Me.cmlist.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuAdd, Me.MenuModify, Me.MenuItem3, Me.MenuDelete})
        '
        'MenuAdd
        '
        Me.MenuAdd.Index = 0
        Me.MenuAdd.Text = "添加"
        '
        'MenuModify
        '
        Me.MenuModify.Index = 1
        Me.MenuModify.Text = "修改"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'MenuDelete
        '
        Me.MenuDelete.Index = 3
        Me.MenuDelete.Text = "刪除"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "名称"
        Me.ColumnHeader2.Width = 80
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtexplan)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtname)
        Me.GroupBox1.Controls.Add(Me.txtdai)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(224, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 141)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        '
        'txtexplan
        '
        Me.txtexplan.Location = New System.Drawing.Point(56, 97)
        Me.txtexplan.MaxLength = 20
        Me.txtexplan.Name = "txtexplan"
        Me.txtexplan.Size = New System.Drawing.Size(91, 21)
        Me.txtexplan.TabIndex = 10
        Me.txtexplan.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 15)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "说明："
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(56, 63)
        Me.txtname.MaxLength = 10
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(91, 21)
        Me.txtname.TabIndex = 8
        Me.txtname.Text = ""
        '
        'txtdai
        '
        Me.txtdai.Enabled = False
        Me.txtdai.Location = New System.Drawing.Point(56, 30)
        Me.txtdai.MaxLength = 3
        Me.txtdai.Name = "txtdai"
        Me.txtdai.Size = New System.Drawing.Size(91, 21)
        Me.txtdai.TabIndex = 7
        Me.txtdai.Text = ""
        Me.txtdai.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "名称："
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "代号："
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "说明"
        Me.ColumnHeader3.Width = 78
        '
        'cmbtype
        '
        Me.cmbtype.Items.AddRange(New Object() {"收入", "支出"})
        Me.cmbtype.Location = New System.Drawing.Point(280, 52)
        Me.cmbtype.Name = "cmbtype"
        Me.cmbtype.Size = New System.Drawing.Size(92, 20)
        Me.cmbtype.TabIndex = 22
        Me.cmbtype.Text = "请选择"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(236, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 15)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "类别："
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "代号"
        Me.ColumnHeader1.Width = 42
        '
        'lvw1
        '
        Me.lvw1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvw1.ContextMenu = Me.cmlist
        Me.lvw1.FullRowSelect = True
        Me.lvw1.GridLines = True
        Me.lvw1.Location = New System.Drawing.Point(5, 30)
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(203, 269)
        Me.lvw1.TabIndex = 20
        Me.ttp.SetToolTip(Me.lvw1, "找不到想要的按钮请试下鼠标右键")
        Me.lvw1.View = System.Windows.Forms.View.Details
        '
        'cmdsave
        '
        Me.cmdsave.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdsave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdsave.Location = New System.Drawing.Point(220, 256)
        Me.cmdsave.Name = "cmdsave"
        Me.cmdsave.Size = New System.Drawing.Size(80, 26)
        Me.cmdsave.TabIndex = 19
        Me.cmdsave.Text = "保 存"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Width = 398
        '
        'cmdexit
        '
        Me.cmdexit.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdexit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdexit.Location = New System.Drawing.Point(304, 256)
        Me.cmdexit.Name = "cmdexit"
        Me.cmdexit.Size = New System.Drawing.Size(80, 26)
        Me.cmdexit.TabIndex = 18
        Me.cmdexit.Text = "退 出"
        '
        'sta1
        '
        Me.sta1.Location = New System.Drawing.Point(0, 299)
        Me.sta1.Name = "sta1"
        Me.sta1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.sta1.ShowPanels = True
        Me.sta1.Size = New System.Drawing.Size(398, 18)
        Me.sta1.SizingGrip = False
        Me.sta1.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 15)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "项目列表："
        '
        'FrmInOutItems
        '
        Me.AcceptButton = Me.cmdsave
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdexit
        Me.ClientSize = New System.Drawing.Size(398, 317)
        Me.Controls.Add(Me.cmbtype)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lvw1)
        Me.Controls.Add(Me.cmdsave)
        Me.Controls.Add(Me.cmdexit)
        Me.Controls.Add(Me.sta1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInOutItems"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "收支项目管理"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
