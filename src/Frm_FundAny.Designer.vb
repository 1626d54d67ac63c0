<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FundAny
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents g1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lvw1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbname As System.Windows.Forms.ComboBox
    Friend WithEvents txtvalue As System.Windows.Forms.TextBox
    Friend WithEvents txttotalmoney As System.Windows.Forms.TextBox
    Friend WithEvents txttotalfen As System.Windows.Forms.TextBox
    Friend WithEvents txtpercent As System.Windows.Forms.TextBox
    Friend WithEvents txtbenifit As System.Windows.Forms.TextBox

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_FundAny))
        Me.cmbname = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtvalue = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txttotalmoney = New System.Windows.Forms.TextBox
        Me.txttotalfen = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.g1 = New System.Windows.Forms.GroupBox
        Me.txtpercent = New System.Windows.Forms.TextBox
        Me.txtbenifit = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lvw1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.g1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbname
        '
        Me.cmbname.Location = New System.Drawing.Point(88, 16)
        Me.cmbname.Name = "cmbname"
        Me.cmbname.Size = New System.Drawing.Size(152, 20)
        Me.cmbname.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "基金名称："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(268, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "当前净值："
        '
        'txtvalue
        '
        Me.txtvalue.Location = New System.Drawing.Point(336, 16)
        Me.txtvalue.Name = "txtvalue"
        Me.txtvalue.ReadOnly = True
        Me.txtvalue.Size = New System.Drawing.Size(72, 21)
        Me.txtvalue.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "总投入金额："
        '
        'txttotalmoney
        '
        Me.txttotalmoney.Location = New System.Drawing.Point(104, 24)
        Me.txttotalmoney.Name = "txttotalmoney"
        Me.txttotalmoney.ReadOnly = True
        Me.txttotalmoney.Size = New System.Drawing.Size(72, 21)
        Me.txttotalmoney.TabIndex = 5
        '
        'txttotalfen
        '
        Me.txttotalfen.Location = New System.Drawing.Point(296, 24)
        Me.txttotalfen.Name = "txttotalfen"
        Me.txttotalfen.ReadOnly = True
        Me.txttotalfen.Size = New System.Drawing.Size(72, 21)
        Me.txttotalfen.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(240, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "总份额："
        '
        'g1
        '
        Me.g1.Controls.Add(Me.txtpercent)
        Me.g1.Controls.Add(Me.txtbenifit)
        Me.g1.Controls.Add(Me.Label6)
        Me.g1.Controls.Add(Me.Label5)
        Me.g1.Controls.Add(Me.txttotalmoney)
        Me.g1.Controls.Add(Me.Label4)
        Me.g1.Controls.Add(Me.Label3)
        Me.g1.Controls.Add(Me.txttotalfen)
        Me.g1.Location = New System.Drawing.Point(8, 56)
        Me.g1.Name = "g1"
        Me.g1.Size = New System.Drawing.Size(412, 100)
        Me.g1.TabIndex = 8
        Me.g1.TabStop = False
        Me.g1.Text = "基金分析"
        '
        'txtpercent
        '
        Me.txtpercent.Location = New System.Drawing.Point(296, 60)
        Me.txtpercent.Name = "txtpercent"
        Me.txtpercent.ReadOnly = True
        Me.txtpercent.Size = New System.Drawing.Size(72, 21)
        Me.txtpercent.TabIndex = 11
        '
        'txtbenifit
        '
        Me.txtbenifit.Location = New System.Drawing.Point(104, 60)
        Me.txtbenifit.Name = "txtbenifit"
        Me.txtbenifit.ReadOnly = True
        Me.txtbenifit.Size = New System.Drawing.Size(72, 21)
        Me.txtbenifit.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(240, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "盈利率："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "总盈利金额："
        '
        'lvw1
        '
        Me.lvw1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvw1.FullRowSelect = True
        Me.lvw1.Location = New System.Drawing.Point(8, 164)
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(412, 252)
        Me.lvw1.TabIndex = 9
        Me.lvw1.UseCompatibleStateImageBehavior = False
        Me.lvw1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "日期"
        Me.ColumnHeader1.Width = 90
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "金额"
        Me.ColumnHeader2.Width = 67
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "份额"
        Me.ColumnHeader3.Width = 65
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "类型"
        Me.ColumnHeader4.Width = 77
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "操作员"
        Me.ColumnHeader5.Width = 75
        '
        'Frm_FundAny
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(426, 424)
        Me.Controls.Add(Me.lvw1)
        Me.Controls.Add(Me.g1)
        Me.Controls.Add(Me.txtvalue)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbname)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_FundAny"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "基金盈亏分析"
        Me.g1.ResumeLayout(False)
        Me.g1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
