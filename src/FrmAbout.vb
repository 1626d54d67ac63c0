''' <summary>
''' An about dialog whose single label is set when it loads.
''' </summary>
Public Class FrmAbout

    Private Sub FrmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '名称与版本取自主窗口标题
        lblname.Text = MainForm.Instanse.Text
    End Sub
End Class
