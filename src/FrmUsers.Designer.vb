Partial Public Class FrmUsers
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

    Friend WithEvents lvw1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents sta1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents txtpassword As System.Windows.Forms.TextBox
    Friend WithEvents cmbrights As System.Windows.Forms.ComboBox
    Friend WithEvents cmdadd As System.Windows.Forms.Button
    Friend WithEvents cmdmodify As System.Windows.Forms.Button
    Friend WithEvents cmddel As System.Windows.Forms.Button
    Friend WithEvents cmdclose As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.sta1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.lvw1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.gb1 = New System.Windows.Forms.GroupBox
        Me.cmbrights = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtpassword = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtname = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdadd = New System.Windows.Forms.Button
        Me.cmdmodify = New System.Windows.Forms.Button
        Me.cmddel = New System.Windows.Forms.Button
        Me.cmdclose = New System.Windows.Forms.Button
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sta1
        '
        Me.sta1.Location = New System.Drawing.Point(0, 306)
        Me.sta1.Name = "sta1"
        Me.sta1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.sta1.ShowPanels = True
        Me.sta1.Size = New System.Drawing.Size(340, 18)
        Me.sta1.SizingGrip = False
        Me.sta1.TabIndex = 6
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Width = 340
        '
        'lvw1
        '
        Me.lvw1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvw1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lvw1.FullRowSelect = True
        Me.lvw1.GridLines = True
        Me.lvw1.HideSelection = False
        Me.lvw1.Location = New System.Drawing.Point(0, 150)
        Me.lvw1.MultiSelect = False
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(340, 156)
        Me.lvw1.TabIndex = 5
        Me.lvw1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "用户名"
        Me.ColumnHeader1.Width = 180
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "权限"
        Me.ColumnHeader2.Width = 140
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.cmbrights)
        Me.gb1.Controls.Add(Me.Label3)
        Me.gb1.Controls.Add(Me.txtpassword)
        Me.gb1.Controls.Add(Me.Label2)
        Me.gb1.Controls.Add(Me.txtname)
        Me.gb1.Controls.Add(Me.Label1)
        Me.gb1.Location = New System.Drawing.Point(4, 0)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(220, 144)
        Me.gb1.TabIndex = 0
        Me.gb1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "用户名："
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(72, 24)
        Me.txtname.MaxLength = 20
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(136, 21)
        Me.txtname.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "密  码："
        '
        'txtpassword
        '
        Me.txtpassword.Location = New System.Drawing.Point(72, 64)
        Me.txtpassword.MaxLength = 20
        Me.txtpassword.Name = "txtpassword"
        Me.txtpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpassword.Size = New System.Drawing.Size(136, 21)
        Me.txtpassword.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "权  限："
        '
        'cmbrights
        '
        Me.cmbrights.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbrights.Items.AddRange(New Object() {"普通用户", "管理员"})
        Me.cmbrights.Location = New System.Drawing.Point(72, 104)
        Me.cmbrights.Name = "cmbrights"
        Me.cmbrights.Size = New System.Drawing.Size(136, 20)
        Me.cmbrights.TabIndex = 2
        '
        'cmdadd
        '
        Me.cmdadd.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdadd.Location = New System.Drawing.Point(236, 8)
        Me.cmdadd.Name = "cmdadd"
        Me.cmdadd.Size = New System.Drawing.Size(92, 28)
        Me.cmdadd.TabIndex = 1
        Me.cmdadd.Text = "添加"
        '
        'cmdmodify
        '
        Me.cmdmodify.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdmodify.Location = New System.Drawing.Point(236, 42)
        Me.cmdmodify.Name = "cmdmodify"
        Me.cmdmodify.Size = New System.Drawing.Size(92, 28)
        Me.cmdmodify.TabIndex = 2
        Me.cmdmodify.Text = "修改"
        '
        'cmddel
        '
        Me.cmddel.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmddel.Location = New System.Drawing.Point(236, 76)
        Me.cmddel.Name = "cmddel"
        Me.cmddel.Size = New System.Drawing.Size(92, 28)
        Me.cmddel.TabIndex = 3
        Me.cmddel.Text = "删除"
        '
        'cmdclose
        '
        Me.cmdclose.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdclose.Location = New System.Drawing.Point(236, 110)
        Me.cmdclose.Name = "cmdclose"
        Me.cmdclose.Size = New System.Drawing.Size(92, 28)
        Me.cmdclose.TabIndex = 4
        Me.cmdclose.Text = "关闭"
        '
        'FrmUsers
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdclose
        Me.ClientSize = New System.Drawing.Size(340, 324)
        Me.Controls.Add(Me.cmdclose)
        Me.Controls.Add(Me.cmddel)
        Me.Controls.Add(Me.cmdmodify)
        Me.Controls.Add(Me.cmdadd)
        Me.Controls.Add(Me.gb1)
        Me.Controls.Add(Me.lvw1)
        Me.Controls.Add(Me.sta1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUsers"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "用户管理"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb1.ResumeLayout(False)
        Me.gb1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
