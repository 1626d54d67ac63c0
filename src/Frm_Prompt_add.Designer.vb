<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Prompt_add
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

    Friend WithEvents dt1 As DateText.DateTxt
    Friend WithEvents txtcontent As System.Windows.Forms.TextBox
    Friend WithEvents cmdok As System.Windows.Forms.Button
    Friend WithEvents cmdcancel As System.Windows.Forms.Button
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_Prompt_add))
        Me.dt1 = New DateText.DateTxt
        Me.txtcontent = New System.Windows.Forms.TextBox
        Me.cmdok = New System.Windows.Forms.Button
        Me.cmdcancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'dt1
        '
        Me.dt1.Location = New System.Drawing.Point(8, 12)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(88, 21)
        Me.dt1.TabIndex = 0
        Me.dt1.Value = "2011-07-01"
        Me.dt1.背景色 = System.Drawing.Color.Empty
        '
        'txtcontent
        '
        Me.txtcontent.Location = New System.Drawing.Point(104, 12)
        Me.txtcontent.MaxLength = 30
        Me.txtcontent.Name = "txtcontent"
        Me.txtcontent.Size = New System.Drawing.Size(180, 21)
        Me.txtcontent.TabIndex = 1
        Me.txtcontent.Text = ""
        '
        'cmdok
        '
        Me.cmdok.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdok.Location = New System.Drawing.Point(34, 64)
        Me.cmdok.Name = "cmdok"
        Me.cmdok.Size = New System.Drawing.Size(96, 23)
        Me.cmdok.TabIndex = 2
        Me.cmdok.Text = "确 定"
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.Location = New System.Drawing.Point(162, 64)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.Size = New System.Drawing.Size(96, 23)
        Me.cmdcancel.TabIndex = 3
        Me.cmdcancel.Text = "取 消"
        '
        'Frm_Prompt_add
        '
        Me.AcceptButton = Me.cmdok
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdcancel
        Me.ClientSize = New System.Drawing.Size(292, 100)
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.cmdok)
        Me.Controls.Add(Me.txtcontent)
        Me.Controls.Add(Me.dt1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Prompt_add"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "新增提醒"
        Me.ResumeLayout(False)

    End Sub

End Class
