' Keeps one text note across runs. On load it reads an XML dataset file in the program's folder
' and shows the first cell of the first table in txt. On closing it writes the trimmed text back
' into that cell and saves the file.
Imports System.IO
Partial Public Class Frm_NoteBook
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Ds As New DataSet
    Private S_file As String = Application.StartupPath & "\Text.xy"
    Private DT As DataTable
    Private Sub Frm_NoteBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        If File.Exists(S_file) Then
            Ds.ReadXml(S_file)
            ' A file that holds no table gets a new table with one string column, so DT is always
            ' set before Closing uses it.
            If Ds.Tables.Count > 0 Then
                DT = Ds.Tables(0)
                txt.Text = CStr(DT.Rows(0).Item(0))
            Else
                Ds.Tables.Add(New DataTable)
                DT = Ds.Tables(0)
                DT.Columns.Add("text", GetType(String))

            End If
        Else
            Ds.Tables.Add(New DataTable)
            DT = Ds.Tables(0)
            DT.Columns.Add("text", GetType(String))
        End If
    End Sub

    Private Sub Frm_NoteBook_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim MRow As DataRow
        ' Row 0 is reused when present, so the note stays in one row; an empty table gets its
        ' first row here.
        If DT.Rows.Count > 0 Then
            MRow = DT.Rows(0)
            MRow.BeginEdit()
            MRow(0) = txt.Text.Trim
            MRow.EndEdit()
        Else
            MRow = DT.NewRow
            MRow(0) = txt.Text.Trim
            DT.Rows.Add(MRow)
        End If
        ' WriteXml replaces the whole file with the dataset's current contents.
        Ds.WriteXml(S_file)
    End Sub

End Class
