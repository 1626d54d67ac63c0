' Stand-in for the 2345.com advertising window that the main window opens at every start.
' Ads are not rebuilt: this plain window only says what it stands for.
Public Class Frm_2345
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Dim lbl As New Label
        lbl.Dock = DockStyle.Fill
        lbl.TextAlign = ContentAlignment.MiddleCenter
        lbl.Text = "此处原为 2345.com 广告窗口"
        Controls.Add(lbl)
        Text = "2345.com"
        ClientSize = New Size(240, 80)
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
    End Sub
End Class
