<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDBMove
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtpath As System.Windows.Forms.TextBox
    Friend WithEvents cmdstart As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lst1 As System.Windows.Forms.ListBox
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmDBMove))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.cmdstart = New System.Windows.Forms.Button
        Me.cmdbrowse = New System.Windows.Forms.Button
        Me.txtpath = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lst1 = New System.Windows.Forms.ListBox
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.cmdstart)
        Me.GroupBox1.Controls.Add(Me.cmdbrowse)
        Me.GroupBox1.Controls.Add(Me.txtpath)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(393, 101)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Button2.Location = New System.Drawing.Point(230, 63)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(101, 27)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "退出"
        '
        'cmdstart
        '
        Me.cmdstart.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdstart.Location = New System.Drawing.Point(58, 63)
        Me.cmdstart.Name = "cmdstart"
        Me.cmdstart.Size = New System.Drawing.Size(100, 27)
        Me.cmdstart.TabIndex = 3
        Me.cmdstart.Text = "开始迁移"
        '
        'cmdbrowse
        '
        Me.cmdbrowse.Location = New System.Drawing.Point(341, 19)
        Me.cmdbrowse.Name = "cmdbrowse"
        Me.cmdbrowse.Size = New System.Drawing.Size(48, 21)
        Me.cmdbrowse.TabIndex = 2
        Me.cmdbrowse.Text = "浏览"
        Me.cmdbrowse.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtpath
        '
        Me.txtpath.Location = New System.Drawing.Point(110, 19)
        Me.txtpath.MaxLength = 150
        Me.txtpath.Name = "txtpath"
        Me.txtpath.Size = New System.Drawing.Size(231, 21)
        Me.txtpath.TabIndex = 1
        Me.txtpath.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "选择旧数据库："
        '
        'lst1
        '
        Me.lst1.ItemHeight = 12
        Me.lst1.Location = New System.Drawing.Point(5, 108)
        Me.lst1.Name = "lst1"
        Me.lst1.Size = New System.Drawing.Size(393, 160)
        Me.lst1.TabIndex = 1
        '
        'OFD
        '
        Me.OFD.FileName = "account.mdb"
        Me.OFD.Filter = "Access文件|*.mdb"
        Me.OFD.Title = "请选择旧数据库文件"
        '
        'FrmDBMove
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(405, 272)
        Me.Controls.Add(Me.lst1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDBMove"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "数据库资料迁移"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdbrowse As System.Windows.Forms.Button

End Class
