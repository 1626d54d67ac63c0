<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Prompt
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

    Friend WithEvents lvw1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents r1 As System.Windows.Forms.RadioButton
    Friend WithEvents r2 As System.Windows.Forms.RadioButton
    Friend WithEvents cm1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mfinish As System.Windows.Forms.MenuItem
    Friend WithEvents mdelete As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents madd As System.Windows.Forms.MenuItem
    Friend WithEvents mfresh As System.Windows.Forms.MenuItem
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_Prompt))
        Me.lvw1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.cm1 = New System.Windows.Forms.ContextMenu
        Me.mfinish = New System.Windows.Forms.MenuItem
        Me.mdelete = New System.Windows.Forms.MenuItem
        Me.r1 = New System.Windows.Forms.RadioButton
        Me.r2 = New System.Windows.Forms.RadioButton
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.madd = New System.Windows.Forms.MenuItem
        Me.mfresh = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'lvw1
        '
        Me.lvw1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvw1.ContextMenu = Me.cm1
        Me.lvw1.FullRowSelect = True
        Me.lvw1.Location = New System.Drawing.Point(4, 4)
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(320, 180)
        Me.lvw1.TabIndex = 0
        Me.lvw1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "日期"
        Me.ColumnHeader1.Width = 79
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "内容"
        Me.ColumnHeader2.Width = 236
        '
        'cm1
        '
        Me.cm1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mfinish, Me.mfresh, Me.mdelete, Me.MenuItem1, Me.madd})
        '
        'mfinish
        '
        Me.mfinish.Index = 0
        Me.mfinish.Text = "标为已完成"
        '
        'mdelete
        '
        Me.mdelete.Index = 2
        Me.mdelete.Text = "删除"
        '
        'r1
        '
        Me.r1.Checked = True
        Me.r1.Location = New System.Drawing.Point(72, 192)
        Me.r1.Name = "r1"
        Me.r1.TabIndex = 1
        Me.r1.TabStop = True
        Me.r1.Text = "未完成"
        '
        'r2
        '
        Me.r2.Location = New System.Drawing.Point(184, 192)
        Me.r2.Name = "r2"
        Me.r2.TabIndex = 2
        Me.r2.Text = "已完成"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "-"
        '
        'madd
        '
        Me.madd.Index = 4
        Me.madd.Text = "新增提醒"
        '
        'mfresh
        '
        Me.mfresh.Index = 1
        Me.mfresh.Text = "刷新"
        '
        'Frm_Prompt
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(328, 232)
        Me.Controls.Add(Me.r2)
        Me.Controls.Add(Me.r1)
        Me.Controls.Add(Me.lvw1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Prompt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "提醒"
        Me.ResumeLayout(False)

    End Sub

End Class
