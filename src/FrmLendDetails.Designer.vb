<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLendDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdok As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdcancel As System.Windows.Forms.Button
    Friend WithEvents txtoutman As System.Windows.Forms.TextBox
    Friend WithEvents txtmoney As System.Windows.Forms.TextBox
    Friend WithEvents txtmemo As System.Windows.Forms.TextBox
    Friend WithEvents dtdate As DateText.DateTxt
    Friend WithEvents dtpaydate As DateText.DateTxt
    Friend WithEvents cmbsign As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtpaiedmoney As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmLendDetails))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtname = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtoutman = New System.Windows.Forms.TextBox
        Me.txtmoney = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtmemo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdok = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtpaiedmoney = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbsign = New System.Windows.Forms.ComboBox
        Me.dtpaydate = New DateText.DateTxt
        Me.dtdate = New DateText.DateTxt
        Me.cmdcancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(192, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "操作员："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "日期："
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(248, 19)
        Me.txtname.MaxLength = 20
        Me.txtname.Name = "txtname"
        Me.txtname.ReadOnly = True
        Me.txtname.Size = New System.Drawing.Size(84, 21)
        Me.txtname.TabIndex = 1
        Me.txtname.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "标记："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(192, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "经手人："
        '
        'txtoutman
        '
        Me.txtoutman.Location = New System.Drawing.Point(248, 49)
        Me.txtoutman.MaxLength = 20
        Me.txtoutman.Name = "txtoutman"
        Me.txtoutman.Size = New System.Drawing.Size(84, 21)
        Me.txtoutman.TabIndex = 3
        Me.txtoutman.Text = ""
        '
        'txtmoney
        '
        Me.txtmoney.Location = New System.Drawing.Point(60, 76)
        Me.txtmoney.MaxLength = 20
        Me.txtmoney.Name = "txtmoney"
        Me.txtmoney.Size = New System.Drawing.Size(88, 21)
        Me.txtmoney.TabIndex = 4
        Me.txtmoney.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "金额："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(180, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 17)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "还款日期："
        '
        'txtmemo
        '
        Me.txtmemo.Location = New System.Drawing.Point(248, 108)
        Me.txtmemo.MaxLength = 20
        Me.txtmemo.Name = "txtmemo"
        Me.txtmemo.Size = New System.Drawing.Size(84, 21)
        Me.txtmemo.TabIndex = 7
        Me.txtmemo.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 17)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "已还："
        '
        'cmdok
        '
        Me.cmdok.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdok.Location = New System.Drawing.Point(45, 164)
        Me.cmdok.Name = "cmdok"
        Me.cmdok.Size = New System.Drawing.Size(116, 30)
        Me.cmdok.TabIndex = 1
        Me.cmdok.Text = "确定"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtpaiedmoney)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cmbsign)
        Me.GroupBox1.Controls.Add(Me.dtpaydate)
        Me.GroupBox1.Controls.Add(Me.dtdate)
        Me.GroupBox1.Controls.Add(Me.txtmemo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtmoney)
        Me.GroupBox1.Controls.Add(Me.txtname)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtoutman)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(346, 142)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'txtpaiedmoney
        '
        Me.txtpaiedmoney.Location = New System.Drawing.Point(60, 108)
        Me.txtpaiedmoney.MaxLength = 20
        Me.txtpaiedmoney.Name = "txtpaiedmoney"
        Me.txtpaiedmoney.Size = New System.Drawing.Size(88, 21)
        Me.txtpaiedmoney.TabIndex = 6
        Me.txtpaiedmoney.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(204, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 17)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "备注："
        '
        'cmbsign
        '
        Me.cmbsign.Items.AddRange(New Object() {"借进", "借出"})
        Me.cmbsign.Location = New System.Drawing.Point(60, 48)
        Me.cmbsign.Name = "cmbsign"
        Me.cmbsign.Size = New System.Drawing.Size(88, 20)
        Me.cmbsign.TabIndex = 2
        Me.cmbsign.Text = "借进"
        '
        'dtpaydate
        '
        Me.dtpaydate.Location = New System.Drawing.Point(248, 76)
        Me.dtpaydate.Name = "dtpaydate"
        Me.dtpaydate.Size = New System.Drawing.Size(88, 21)
        Me.dtpaydate.TabIndex = 5
        Me.dtpaydate.Value = "2008-09-18"
        Me.dtpaydate.背景色 = System.Drawing.Color.Empty
        '
        'dtdate
        '
        Me.dtdate.Location = New System.Drawing.Point(60, 20)
        Me.dtdate.Name = "dtdate"
        Me.dtdate.Size = New System.Drawing.Size(88, 21)
        Me.dtdate.TabIndex = 0
        Me.dtdate.Value = "2008-09-18"
        Me.dtdate.背景色 = System.Drawing.Color.Empty
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.Location = New System.Drawing.Point(213, 164)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.Size = New System.Drawing.Size(116, 30)
        Me.cmdcancel.TabIndex = 2
        Me.cmdcancel.Text = "取消"
        '
        'FrmLendDetails
        '
        Me.AcceptButton = Me.cmdok
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdcancel
        Me.ClientSize = New System.Drawing.Size(374, 212)
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLendDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "添加借帐记录"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
