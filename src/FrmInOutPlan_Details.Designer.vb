<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInOutPlan_Details
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtbh = New System.Windows.Forms.TextBox
        Me.txtname = New System.Windows.Forms.TextBox
        Me.txtmemo = New System.Windows.Forms.TextBox
        Me.dgv1 = New System.Windows.Forms.DataGridView
        Me.colbh = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colmoney = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colmemo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbltotal = New System.Windows.Forms.Label
        Me.cmdok = New System.Windows.Forms.Button
        Me.cmdcancel = New System.Windows.Forms.Button
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.Text = "编  号："
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.Text = "名  称："
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.Text = "备  注："
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 342)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.Text = "合  计："
        '
        'txtbh
        '
        Me.txtbh.Location = New System.Drawing.Point(72, 12)
        Me.txtbh.Name = "txtbh"
        Me.txtbh.ReadOnly = True
        Me.txtbh.Size = New System.Drawing.Size(100, 21)
        Me.txtbh.TabStop = False
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(72, 42)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(300, 21)
        Me.txtname.TabIndex = 0
        '
        'txtmemo
        '
        Me.txtmemo.Location = New System.Drawing.Point(72, 72)
        Me.txtmemo.Name = "txtmemo"
        Me.txtmemo.Size = New System.Drawing.Size(300, 21)
        Me.txtmemo.TabIndex = 1
        '
        'dgv1
        '
        Me.dgv1.AllowUserToAddRows = False
        Me.dgv1.AllowUserToDeleteRows = False
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbh, Me.colname, Me.colmoney, Me.colmemo})
        Me.dgv1.Location = New System.Drawing.Point(12, 104)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.RowHeadersVisible = False
        Me.dgv1.Size = New System.Drawing.Size(360, 226)
        Me.dgv1.TabIndex = 2
        '
        'colbh
        '
        Me.colbh.HeaderText = "编号"
        Me.colbh.Name = "colbh"
        Me.colbh.ReadOnly = True
        Me.colbh.Width = 60
        '
        'colname
        '
        Me.colname.HeaderText = "项目"
        Me.colname.Name = "colname"
        Me.colname.ReadOnly = True
        Me.colname.Width = 100
        '
        'colmoney
        '
        Me.colmoney.HeaderText = "预算金额"
        Me.colmoney.Name = "colmoney"
        Me.colmoney.Width = 80
        '
        'colmemo
        '
        Me.colmemo.HeaderText = "备注"
        Me.colmemo.Name = "colmemo"
        Me.colmemo.Width = 117
        '
        'lbltotal
        '
        Me.lbltotal.Location = New System.Drawing.Point(72, 342)
        Me.lbltotal.Name = "lbltotal"
        Me.lbltotal.Size = New System.Drawing.Size(100, 16)
        Me.lbltotal.Text = "0"
        '
        'cmdok
        '
        Me.cmdok.Location = New System.Drawing.Point(216, 338)
        Me.cmdok.Name = "cmdok"
        Me.cmdok.Size = New System.Drawing.Size(75, 23)
        Me.cmdok.TabIndex = 3
        Me.cmdok.Text = "保存"
        '
        'cmdcancel
        '
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.Location = New System.Drawing.Point(297, 338)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdcancel.TabIndex = 4
        Me.cmdcancel.Text = "取消"
        '
        'FrmInOutPlan_Details
        '
        Me.CancelButton = Me.cmdcancel
        Me.ClientSize = New System.Drawing.Size(384, 373)
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.cmdok)
        Me.Controls.Add(Me.lbltotal)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.txtmemo)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.txtbh)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInOutPlan_Details"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "预算方案"
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtbh As System.Windows.Forms.TextBox
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents txtmemo As System.Windows.Forms.TextBox
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents colbh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmoney As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmemo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbltotal As System.Windows.Forms.Label
    Friend WithEvents cmdok As System.Windows.Forms.Button
    Friend WithEvents cmdcancel As System.Windows.Forms.Button
End Class
