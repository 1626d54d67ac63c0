' Collects the details of one lending record and writes them to the database in one of three
' modes, chosen by the open-type string passed to the constructor: "in", "out" or "payback". The
' load handler fills and locks the fields for that mode; for a repayment it takes them from the
' passed data row. The OK handler validates the input, then inside one transaction inserts or
' updates lend rows and shifts the cash balance in cashcharge. After a commit it sets change flags
' on FrmLend and MainForm, and after an error it rolls the whole transaction back.
Imports System.Data.OleDb
Public Class FrmLendDetails
    Dim mdb As New DB_Access
    ''' <summary>
    ''' Both the load handler and cmdok_Click branch on this mode. Any other value keeps the
    ''' defaults, commits an empty transaction and still sets the change flags.
    ''' </summary>
    Dim Opentype As String
    ''' <summary>
    ''' The existing loan row, read only in payback mode for its displayed fields and its autoid.
    ''' </summary>
    Dim DR As DataRow
    Public Sub New(ByVal _opentype As String, ByVal _dr As DataRow)
        MyBase.New()
        InitializeComponent()
        Opentype = _opentype
        DR = _dr
    End Sub

    Private Sub FrmLendDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtname.Text = CuserName
        dtdate.Value = Today
        ' This month-ahead due date lasts only when Opentype matches no case, because "in" and
        ' "out" reset it to today.
        dtpaydate.Value = Today.AddMonths(1)
        Select Case Opentype
            Case "in"
                Text = "添加借进记录"
                cmbsign.Text = "借进"
                dtpaydate.Value = Today
                txtpaiedmoney.Enabled = False
                cmbsign.Enabled = False
            Case "out"
                Text = "添加借出记录"
                cmbsign.Text = "借出"
                dtpaydate.Value = Today
                txtpaiedmoney.Enabled = False
                cmbsign.Enabled = False
            Case "payback"
                ' Payback cannot run without a source row, so the form closes at once.
                If DR Is Nothing Then
                    Close()
                    Return
                End If
                Me.Text = "还款"
                dtdate.Enabled = False
                dtdate.Text = DR("dates")
                txtname.Enabled = False
                txtname.Text = DR("operator")
                cmbsign.Enabled = False
                cmbsign.Text = DR("signname")
                txtoutman.Enabled = False
                txtoutman.Text = DR("passby")
                txtmoney.Enabled = False
                txtmoney.Text = DR("moneys")
                dtpaydate.Enabled = False
                dtpaydate.Text = DR("paydate")
                txtmemo.Text = DR("memos")
                ' Only the repayment amount and the memo stay editable here.
                txtpaiedmoney.Focus()
                txtpaiedmoney.SelectAll()
                Return
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves three text boxes, so focusing any of them selects its whole content and
    ''' typing replaces it.
    ''' </summary>
    Private Sub txtoutman_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtoutman.GotFocus, txtmoney.GotFocus, txtmemo.GotFocus
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click

        ' Checks run in order, and the first failure focuses the offending box and stops the save.
        If txtoutman.Text.Trim.Length = 0 Then
            MsgBox("经手人不能为空！", vbExclamation)
            txtoutman.Focus()
            Return
        ElseIf Val(txtmoney.Text) = 0 Then
            MsgBox("金额项不能为零！", vbExclamation)
            txtmoney.Focus()
            Return
        ElseIf Opentype = "payback" AndAlso (Val(txtpaiedmoney.Text) <= 0 OrElse Val(txtpaiedmoney.Text) > Val(txtmoney.Text)) Then
            ' A repayment is more than zero and at most the amount still owed.
            MsgBox("还款金额必须大于零且不能超过未还金额！", vbExclamation)
            txtpaiedmoney.Focus()
            Return
        End If

        ' An empty memo becomes today's date, with a two-digit year and month and day without
        ' leading zeros.
        If txtmemo.Text.Trim.Length = 0 Then
            txtmemo.Text = Format(Today, "yy.M.d")
        End If

        Dim conn As New OleDbConnection(mdb.ConnString)
        conn.Open()
        Dim comm As New OleDbCommand
        comm.Connection = conn

        ' Every statement below shares this transaction, so the lend rows and the cash balance
        ' change together or not at all.
        Dim oledbtrans As OleDbTransaction = conn.BeginTransaction
        comm.Transaction = oledbtrans

        ' OleDb binds these by position, not by name, so the Add order must match the column order
        ' in the insert statements.
        comm.Parameters.Add("@dates", dtdate.Text)
        comm.Parameters.Add("@operator", txtname.Text)
        comm.Parameters.Add("@signname", cmbsign.Text)
        comm.Parameters.Add("@passby", txtoutman.Text)
        comm.Parameters.Add("@moneys", Val(txtmoney.Text))
        comm.Parameters.Add("@paydate", dtpaydate.Text)
        comm.Parameters.Add("@paiedmoneys", OleDbType.Integer)
        comm.Parameters.Add("@status", OleDbType.Integer)
        comm.Parameters.Add("@memos", txtmemo.Text)

        ' The values are assigned again from the current fields, and the memo is stored trimmed.
        comm.Parameters("@dates").Value = dtdate.Text
        comm.Parameters("@operator").Value = txtname.Text
        comm.Parameters("@signname").Value = cmbsign.Text
        comm.Parameters("@passby").Value = txtoutman.Text
        comm.Parameters("@moneys").Value = Val(txtmoney.Text)
        comm.Parameters("@paydate").Value = dtpaydate.Text
        comm.Parameters("@paiedmoneys").Value = Val(txtpaiedmoney.Text)
        comm.Parameters("@status").Value = 0
        comm.Parameters("@memos").Value = txtmemo.Text.Trim

        Try
            Select Case Opentype
                Case "in"
                    comm.CommandText = "insert into lend (dates,operator,signname,passby,moneys,paydate,paiedmoneys,status,memos) values(@dates,@operator,@signname,@passby,@moneys,@paydate,@paiedmoney,@status,@memos)"
                    comm.ExecuteNonQuery()
                    ' Borrowing in raises the cash balance by the amount, and lending out below
                    ' lowers it.
                    comm.CommandText = "update cashcharge set moneys=moneys+" & Val(txtmoney.Text)
                    comm.ExecuteNonQuery()
                Case "out"
                    comm.CommandText = "insert into lend (dates,operator,signname,passby,moneys,paydate,paiedmoneys,status,memos) values(@dates,@operator,@signname,@passby,@moneys,@paydate,@paiedmoney,@status,@memos)"
                    comm.ExecuteNonQuery()
                    comm.CommandText = "update cashcharge set moneys=moneys-" & Val(txtmoney.Text)
                    comm.ExecuteNonQuery()
                Case "payback"
                    ' A repayment lowers the loan's remaining amount, and cash moves opposite to
                    ' the original loan: for example, 300 repaid on 1000 borrowed in leaves 700
                    ' and cuts cash by 300. If the sign is neither value, no update runs.
                    If cmbsign.Text = "借进" Then
                        Dim updcomm As New OleDbCommand("update lend set moneys=moneys-" & Val(txtpaiedmoney.Text) & ",memos=? where autoid=" & DR("autoid"), conn, oledbtrans)
                        updcomm.Parameters.AddWithValue("@memos", txtmemo.Text)
                        updcomm.ExecuteNonQuery()
                        comm.CommandText = "update cashcharge set moneys=moneys-" & Val(txtpaiedmoney.Text)
                        comm.ExecuteNonQuery()
                    ElseIf cmbsign.Text = "借出" Then
                        Dim updcomm As New OleDbCommand("update lend set moneys=moneys-" & Val(txtpaiedmoney.Text) & ",memos=? where autoid=" & DR("autoid"), conn, oledbtrans)
                        updcomm.Parameters.AddWithValue("@memos", txtmemo.Text)
                        updcomm.ExecuteNonQuery()
                        comm.CommandText = "update cashcharge set moneys=moneys+" & Val(txtpaiedmoney.Text)
                        comm.ExecuteNonQuery()
                    End If
                    ' A history row follows, with the repayment sign, status 1 and today's date.
                    ' Its moneys holds the amount before this payment, and paiedmoneys holds the
                    ' sum paid.
                    comm.Parameters("@signname").Value = "还款"
                    comm.Parameters("@status").Value = 1
                    comm.Parameters("@dates").Value = Format(Today, "yyyy-MM-dd")
                    comm.CommandText = "insert into lend (dates,operator,signname,passby,moneys,paydate,paiedmoneys,status,memos) values(@dates,@operator,@signname,@passby,@moneys,@paydate,@paiedmoney,@status,@memos)"
                    comm.ExecuteNonQuery()
            End Select
            ' The change flags are raised only after a successful commit.
            oledbtrans.Commit()
            FrmLend.HasChange = True
            MainForm.ISchange = True
        Catch ex As Exception
            ' The rollback undoes every statement, the error is shown, and the form still closes
            ' below without saving.
            oledbtrans.Rollback()
            MsgBox(ex.Message)
        Finally
            conn.Close()
        End Try

        Close()
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Close()
    End Sub

End Class
