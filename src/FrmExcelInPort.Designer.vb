<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExcelInPort
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtpath = New System.Windows.Forms.TextBox
        Me.cmdbrowse = New System.Windows.Forms.Button
        Me.cmdok = New System.Windows.Forms.Button
        Me.cmdcancel = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lvw1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.sta1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Excel文件："
        '
        'txtpath
        '
        Me.txtpath.Location = New System.Drawing.Point(84, 10)
        Me.txtpath.Name = "txtpath"
        Me.txtpath.Size = New System.Drawing.Size(250, 21)
        Me.txtpath.TabIndex = 1
        '
        'cmdbrowse
        '
        Me.cmdbrowse.Location = New System.Drawing.Point(336, 9)
        Me.cmdbrowse.Name = "cmdbrowse"
        Me.cmdbrowse.Size = New System.Drawing.Size(48, 23)
        Me.cmdbrowse.TabIndex = 2
        Me.cmdbrowse.Text = "浏览"
        '
        'cmdok
        '
        Me.cmdok.Location = New System.Drawing.Point(396, 9)
        Me.cmdok.Name = "cmdok"
        Me.cmdok.Size = New System.Drawing.Size(64, 23)
        Me.cmdok.TabIndex = 3
        Me.cmdok.Text = "导入"
        '
        'cmdcancel
        '
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.Location = New System.Drawing.Point(466, 9)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.Size = New System.Drawing.Size(64, 23)
        Me.cmdcancel.TabIndex = 4
        Me.cmdcancel.Text = "关闭"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "读第一个工作表，首行为标题，各列依次为：日期、类型(收入/支出)、项目、金额、备注"
        '
        'lvw1
        '
        Me.lvw1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvw1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvw1.FullRowSelect = True
        Me.lvw1.GridLines = True
        Me.lvw1.Location = New System.Drawing.Point(0, 62)
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(540, 240)
        Me.lvw1.TabIndex = 6
        Me.lvw1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "日期"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "类型"
        Me.ColumnHeader2.Width = 50
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "项目"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "金额"
        Me.ColumnHeader4.Width = 80
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "备注"
        Me.ColumnHeader5.Width = 150
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "结果"
        Me.ColumnHeader6.Width = 60
        '
        'sta1
        '
        Me.sta1.Location = New System.Drawing.Point(0, 302)
        Me.sta1.Name = "sta1"
        Me.sta1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.sta1.ShowPanels = True
        Me.sta1.Size = New System.Drawing.Size(540, 20)
        Me.sta1.TabIndex = 7
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Width = 540
        '
        'OFD
        '
        Me.OFD.Filter = "Excel文件|*.xls;*.xlsx"
        Me.OFD.Title = "请选择要导入的Excel文件"
        '
        'FrmExcelInPort
        '
        Me.AcceptButton = Me.cmdok
        Me.CancelButton = Me.cmdcancel
        Me.ClientSize = New System.Drawing.Size(540, 322)
        Me.Controls.Add(Me.lvw1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.cmdok)
        Me.Controls.Add(Me.cmdbrowse)
        Me.Controls.Add(Me.txtpath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sta1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmExcelInPort"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Excel导入"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtpath As System.Windows.Forms.TextBox
    Friend WithEvents cmdbrowse As System.Windows.Forms.Button
    Friend WithEvents cmdok As System.Windows.Forms.Button
    Friend WithEvents cmdcancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lvw1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents sta1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
End Class
