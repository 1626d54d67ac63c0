' When the form loads, lists the qingzhang records from the past three months, newest first,
' showing each one's dates, cashs and banks values as a row in lvw1.
Option Explicit On 

Public Class Frm_QingZhang
    Inherits System.Windows.Forms.Form
    Private mdb As New DB_Access
    Private DT As New DataTable
#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

#End Region
    Private Sub Frm_QingZhang_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The cutoff is today minus three months, formatted as yyyy-MM-dd text, and only rows
        ' whose dates are strictly greater are returned.
        DT = mdb.RunSelect("SELECT * From qingzhang where dates>'" & Format(Today.AddMonths(-3), "yyyy-MM-dd") & "' order by dates desc", "dtmp")
        ' With no matching rows, nothing is added and lvw1 is left unchanged.
        If DT.Rows.Count > 0 Then
            For Each row As DataRow In DT.Rows
                Dim item As New ListViewItem
                item.Text = row("dates")
                item.SubItems.Add(row("cashs"))
                item.SubItems.Add(row("banks"))
                lvw1.Items.Add(item)
            Next
        End If
    End Sub
End Class
