' Shows records from the lend table in a list and manages them. GetDatas loads unsettled rows
' (status 0) or settled ones into DTmain, and ShowText rebuilds the list and status-bar total from
' it. Toolbar and menu actions open FrmLendDetails as a modal dialog and reload the unsettled view
' if the shared HasChange flag is true afterwards. Deleting a record runs in one database
' transaction that also adjusts cashcharge when the loan is unsettled.
Option Explicit On 
Imports System.data.OleDb

Public Class FrmLend
    Inherits System.Windows.Forms.Form
    Private Mdb As New DB_Access
    ''' <summary>
    ''' ShowText adds one list item per row in row order, so the handlers use the selected item's
    ''' Index as the row index here; this holds only while the list keeps that order.
    ''' </summary>
    Private DTmain As New DataTable
    ''' <summary>
    ''' Read after every details dialog closes. Nothing here resets it, so once true, each later
    ''' dialog close reloads the list.
    ''' </summary>
    Public Shared HasChange As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub FrmLend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetDatas(0) '默认未平帐
        ShowText()
    End Sub
    ''' <summary>
    ''' A _type of 0 selects unsettled rows; any other value selects rows with a nonzero status
    ''' (history).
    ''' </summary>
    Friend Sub GetDatas(ByVal _type As Short)
        DTmain.Clear()
        If _type = 0 Then
            DTmain = Mdb.RunSelect("select * from lend where status=0", "dttmp")
        Else
            DTmain = Mdb.RunSelect("select * from lend where status<>0", "dttmp")
        End If
    End Sub
    ''' <summary>
    ''' Example: rows with moneys 100 and 50 give a count of 2 and a total of 150. Any conversion
    ''' error stops the fill and is shown in a message box, leaving the items added so far.
    ''' </summary>
    Friend Sub ShowText()
        Dim oRow As DataRow
        Dim oItem As ListViewItem
        Dim _total As Decimal
        lvw1.Items.Clear()
        Try
            If DTmain.Rows.Count > 0 Then
                For Each oRow In DTmain.Rows
                    oItem = New ListViewItem
                    oItem.Text = CStr(oRow("dates"))
                    oItem.SubItems.Add(oRow("signname"))
                    oItem.SubItems.Add(oRow("passby"))
                    oItem.SubItems.Add(oRow("moneys"))
                    oItem.SubItems.Add(oRow("paydate"))
                    oItem.SubItems.Add(oRow("paiedmoneys"))
                    oItem.SubItems.Add(oRow("memos"))
                    lvw1.Items.Add(oItem)
                    _total += oRow("moneys")
                Next
                sta1.Panels(0).Text = "共有借帐记录笔数： " & DTmain.Rows.Count & "    总金额： " & _total & " 元"
            Else
                sta1.Panels(0).Text = "没有任何借帐记录！"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub tb1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tb1.ButtonClick
        ' Dispatch matches the button captions, so renaming a caption silently disables its
        ' action.
        Select Case e.Button.Text
            Case "借进"
                LendIns()
            Case "借出"
                LendOuts()
            Case "历史"
                GetDatas(1)
                ShowText()
            Case "刷新"
                GetDatas(0)
                ShowText()
            Case "退出"
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Hides this form while the modal dialog is open. It then reloads the unsettled view, even if
    ''' the history view was showing.
    ''' </summary>
    Friend Sub LendIns()
        Dim oFrm As New FrmLendDetails("in", Nothing)
        Me.Hide()
        oFrm.ShowDialog()
        Me.Show()
        If HasChange Then
            GetDatas(0)
            ShowText()
        End If
    End Sub
    Friend Sub LendOuts()
        Dim oFrm As New FrmLendDetails("out", Nothing)
        Me.Hide()
        oFrm.ShowDialog()
        Me.Show()
        If HasChange Then
            GetDatas(0)
            ShowText()
        End If
    End Sub
    Friend Sub PayBack()
        If lvw1.SelectedItems.Count > 0 Then
            ' Passes the selected DataRow so the dialog can act on that record.
            Dim oFrm As New FrmLendDetails("payback", DTmain.Rows(lvw1.SelectedItems(0).Index))
            Me.Hide()
            oFrm.ShowDialog()
            Me.Show()
            If HasChange Then
                GetDatas(0)
                ShowText()
            End If
        End If
    End Sub

    Private Sub MenuClean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuClean.Click
        If lvw1.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim oRow As DataRow = DTmain.Rows(lvw1.SelectedItems(0).Index)
        ' A nonzero amount blocks settling. For example, moneys 200 shows the message; moneys 0
        ' sets status 1, which moves the row out of the default view.
        If oRow("moneys") <> 0 Then
            MsgBox("该笔借款记录还没有平帐，不能标记为已还清!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Mdb.RunInsertOrDelete("update lend set status=1 where autoid=" & DTmain.Rows(lvw1.SelectedItems(0).Index)("autoid"))
        GetDatas(0)
        ShowText()
    End Sub

    Private Sub MenuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDel.Click
        If lvw1.SelectedItems.Count > 0 Then
            If MsgBox("您真的要删除当前选中的记录吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            Else
                Dim Mconn As New OleDbConnection(Mdb.ConnString), Mcmd As New OleDbCommand
                Mconn.Open()
                Mcmd.Connection = Mconn
                Dim tran As OleDbTransaction = Mconn.BeginTransaction()
                Mcmd.Transaction = tran
                Dim OneRow As DataRow = DTmain.Rows(lvw1.SelectedItems(0).Index)
                Try
                    If OneRow("status") = 0 Then
                        ' If this prompt is declined, no command runs, but the empty transaction
                        ' is still committed and MainForm.ISchange is still set.
                        If MsgBox("该笔借款还未还清，您真的要删除吗？" & vbCrLf & vbCrLf & "注意：如果继续，系统将修改现金金额!", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            If OneRow("signname") = "借进" Then
                                ' This statement has no WHERE clause, so it changes moneys in
                                ' every cashcharge row.
                                Mcmd.CommandText = "update cashcharge set moneys=moneys-?"
                                Mcmd.Parameters.AddWithValue("@moneys", OneRow("moneys"))
                                Mcmd.ExecuteNonQuery()
                            ElseIf OneRow("signname") = "借出" Then
                                Mcmd.CommandText = "update cashcharge set moneys=moneys+?"
                                Mcmd.Parameters.AddWithValue("@moneys", OneRow("moneys"))
                                Mcmd.ExecuteNonQuery()
                            End If
                            ' OleDb binds ? placeholders by position, so without this the earlier
                            ' moneys value would be bound to the autoid placeholder.
                            Mcmd.Parameters.Clear()
                            Mcmd.CommandText = "delete from lend where autoid=?"
                            Mcmd.Parameters.AddWithValue("@autoid", OneRow("autoid"))
                            Mcmd.ExecuteNonQuery()
                        End If
                    Else
                        Mcmd.CommandText = "delete from lend where autoid=?"
                        Mcmd.Parameters.AddWithValue("@autoid", OneRow("autoid"))
                        Mcmd.ExecuteNonQuery()
                    End If
                    ' Committing together keeps the cash adjustment and the delete all-or-nothing.
                    ' Rollback undoes both on any error.
                    tran.Commit()
                    MainForm.ISchange = True
                Catch ex As Exception
                    tran.Rollback()
                    MsgBox(ex.Message)
                Finally
                    Mconn.Close()
                End Try
                ' Reloads the list whether the delete succeeded or failed.
                GetDatas(0)
                ShowText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The menu items reuse the toolbar routines, so both paths behave the same.
    ''' </summary>
    Private Sub LendIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LendIn.Click
        LendIns()
    End Sub

    Private Sub LendOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LendOut.Click
        LendOuts()
    End Sub

    Private Sub PayLend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PayLend.Click
        PayBack()
    End Sub
End Class
