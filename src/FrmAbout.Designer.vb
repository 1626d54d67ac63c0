<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblname = New System.Windows.Forms.Label
        Me.cmdok = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblname
        '
        Me.lblname.Location = New System.Drawing.Point(12, 16)
        Me.lblname.Name = "lblname"
        Me.lblname.Size = New System.Drawing.Size(260, 40)
        Me.lblname.TabIndex = 0
        Me.lblname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdok
        '
        Me.cmdok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdok.Location = New System.Drawing.Point(104, 64)
        Me.cmdok.Name = "cmdok"
        Me.cmdok.Size = New System.Drawing.Size(75, 23)
        Me.cmdok.TabIndex = 1
        Me.cmdok.Text = "确定"
        '
        'FrmAbout
        '
        Me.AcceptButton = Me.cmdok
        Me.ClientSize = New System.Drawing.Size(284, 100)
        Me.Controls.Add(Me.cmdok)
        Me.Controls.Add(Me.lblname)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "关于软件"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblname As System.Windows.Forms.Label
    Friend WithEvents cmdok As System.Windows.Forms.Button
End Class
