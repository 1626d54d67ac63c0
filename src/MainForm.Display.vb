' Fills the main form's summary labels from database tables and implements a single-instance
' accessor for the form. GetAndShowTotal reloads the cash, bank, fund and lend tables and writes a
' net total to four labels. ShowIn and ShowOut walk the income and expense item tables, look up
' each item's plan and actual amount in filtered views, fill up to nine label rows, and set a
' status label comparing plan with actual. Each of those two calls its Clean routine first, so
' rows left from an earlier, longer list are blanked.
Imports Microsoft.Win32

Partial Public Class MainForm
  Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "
  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub

  'Windows 窗体设计器所必需的

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Components are released only on the explicit dispose path, not when called from
    ' finalization.
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  ''' <summary>
  ''' Registry subkey path of the per-user or per-machine "Run" autostart list, relative to a hive.
  ''' </summary>
  Private RunPath As String = "software\microsoft\windows\currentversion\run"
#End Region

  Dim DTinname As New DataTable   '收入项目表、收入计划表、收入实际表
  Dim DTinplan As New DataTable
  Dim DTinreal As New DataTable
  Dim DToutname As New DataTable  '支出项目表、支出计划表、支出实际表
  Dim DToutplan As New DataTable
  Dim DToutreal As New DataTable
  Dim DTcash As New DataTable     '库存现金、银行存款、基金信息、欠款债务
  Dim DTbank As New DataTable
  Dim DTfund As New DataTable
  Dim DTlend As New DataTable

  Dim mdb As New DB_Access
  ''' <summary>
  ''' Each array has upper bound 8, so nine labels at indices 0 to 8. This matches the i &lt; 9 cap
  ''' and the 0 To 8 loops, and all nine must be assigned before any Show or Clean routine runs.
  ''' </summary>
  Dim Inname(8) As Label    '收入项目名称
  Dim Inplan(8) As Label    '收入计划值
  Dim Inreal(8) As Label    '收入实际值
  Dim Outname(8) As Label   '支出项目名称
  Dim Outplan(8) As Label   '支出计划值
  Dim Outreal(8) As Label   '支出实际值

  Dim Iimage As Integer = 1   '0 display image 
  Dim Itime As Integer = 1
  Dim CanClose As Boolean = False

  ''' <summary>
  '''   此类型已实现 Singleton 模式.
  ''' </summary>
  Public Shared ReadOnly Property Instanse() As Form
    Get
      ' A new form is built when none exists or the previous one was disposed by closing. The
      ' result is typed as Form, so callers cast to reach MainForm members.
      If _main Is Nothing OrElse _main.IsDisposed Then
        _main = New MainForm
      End If
      Return _main
    End Get
  End Property

#Region "对主页上数据的实时显示"

  Friend Sub GetAndShowTotal()
    Dim BankTotal, FundTotal, LendTotal As Decimal

    DTcash.Clear()
    DTbank.Clear()
    DTfund.Clear()
    DTlend.Clear()

    ' Each query result replaces the table field, so the totals reflect the database at call time.
    DTcash = mdb.RunSelect("select * from cashcharge", "dttmp")
    DTbank = mdb.RunSelect("select * from bankinfo", "dttmp")
    DTfund = mdb.RunSelect("select * From fundinfo", "dttmp")
    DTlend = mdb.RunSelect("select * From lend", "dttmp")

    Dim CashTotal As Decimal
    If DTcash.Rows.Count > 0 Then
      ' Only the first cashcharge row counts as the cash balance.
      CashTotal = DTcash.Rows(0)("moneys")
    Else
      CashTotal = 0
    End If

    If DTbank.Rows.Count > 0 Then
      For Each lbrow As DataRow In DTbank.Rows
        BankTotal += lbrow("charge")
      Next
    Else
      BankTotal = 0
    End If

    If DTfund.Rows.Count > 0 Then
      For Each librow As DataRow In DTfund.Rows
        ' Each fund row contributes the product of its dwjz and fe columns.
        FundTotal += librow("dwjz") * librow("fe")
      Next
    Else
      FundTotal = 0
    End If

    If DTlend.Rows.Count > 0 Then
      ' Rows marked 借进 add their unpaid balance and rows marked 借出 subtract it; other signnames
      ' are ignored. Example: borrowed 1000 with 300 repaid gives +700, and lent 500 with 100
      ' repaid gives -400, so LendTotal is 300.
      For Each lerow As DataRow In DTlend.Rows
        If lerow("signname") = "借进" Then
          LendTotal = LendTotal + lerow("moneys") - lerow("paiedmoneys")
        ElseIf lerow("signname") = "借出" Then
          LendTotal = LendTotal - lerow("moneys") + lerow("paiedmoneys")
        End If
      Next
    End If

    ' "0.#" keeps at most one decimal, so 1234.56 shows as 1234.6 and 12 shows as 12.
    cash.Text = Format(CashTotal, "0.#")
    bank.Text = Format(BankTotal, "0.#")
    fund.Text = Format(FundTotal, "0.#")
    total.Text = Format(CashTotal + BankTotal + FundTotal - LendTotal, "0.#")

  End Sub

  Friend Sub ShowIn()
    Dim PlanTotal, RealTotal As Decimal
    '每列一行，便利露个数
    CleanInShow()
    If DTinname.Rows.Count > 0 Then
      Dim i As Short = 0
      For Each linrow As DataRow In DTinname.Rows
        ' Only the first nine items are displayed, but the loop continues so the totals below
        ' cover every item.
        If i < 9 Then
          Inname(i).Text = linrow("names") & ":"
          If Not DVinplan Is Nothing Then
            ' Plan rows are matched by item code and actual rows by item name, with apostrophes
            ' doubled for the filter expression; only the first match is used.
            DVinplan.RowFilter = "itembh='" & linrow("bh") & "'"
            If DVinplan.Count > 0 Then
              Inplan(i).Text = DVinplan.Item(0).Item("planmoney")
            Else
              Inplan(i).Text = 0
            End If
          Else
            Inplan(i).Text = 0
          End If

          If Not DVinreal Is Nothing Then
            DVinreal.RowFilter = "items='" & linrow("names").ToString.Replace("'", "''") & "'"
            If DVinreal.Count > 0 Then
              Inreal(i).Text = DVinreal.Item(0).Item("moneys")
            Else
              Inreal(i).Text = 0
            End If
          Else
            Inreal(i).Text = 0
          End If

          i = i + 1
        End If

        ' The filter is reapplied here because the display block above is skipped after the ninth
        ' item.
        If Not DVinplan Is Nothing Then
          DVinplan.RowFilter = "itembh='" & linrow("bh") & "'"
          If DVinplan.Count > 0 Then
            PlanTotal = PlanTotal + DVinplan.Item(0).Item("planmoney")
          End If
        End If

        If Not DVinreal Is Nothing Then
          DVinreal.RowFilter = "items='" & linrow("names").ToString.Replace("'", "''") & "'"
          If DVinreal.Count > 0 Then
            RealTotal = RealTotal + DVinreal.Item(0).Item("moneys")
          End If
        End If
      Next

      Dim lessvalue As Integer
      ' Assigning to Integer rounds the Decimal difference: plan 500 and actual 420.6 give 79.4,
      ' stored as 79.
      lessvalue = PlanTotal - RealTotal

      ' A positive value means income fell short (red); zero or negative means plan was met
      ' (green), and the surplus is shown as a positive number.
      If lessvalue > 0 Then
        instatus.BackColor = Color.Red
        instatus.Text = "该月总收入：" & RealTotal & "元， 少收入：" & lessvalue & " 元"
      Else
        instatus.BackColor = Color.FromArgb(0, 192, 0)
        instatus.Text = "该月总收入：" & RealTotal & " 元, 多收入：" & -lessvalue & " 元"
      End If
    End If

  End Sub

  ''' <summary>
  ''' Mirrors ShowIn for expenses with the colour sense reversed, so spending under plan is green.
  ''' </summary>
  Friend Sub ShowOut()
    Dim PlanTotal, RealTotal As Decimal
    '每列一行，便利露个数
    CleanOutShow()
    If DToutname.Rows.Count > 0 Then
      Dim i As Short = 0
      For Each linrow As DataRow In DToutname.Rows
        If i < 9 Then
          Outname(i).Text = linrow("names") & ":"

          If Not DVoutplan Is Nothing Then
            DVoutplan.RowFilter = "itembh='" & linrow("bh") & "'"
            If DVoutplan.Count > 0 Then
              Outplan(i).Text = DVoutplan.Item(0).Item("planmoney")
            Else
              Outplan(i).Text = 0
            End If
          Else
            Outplan(i).Text = 0
          End If

          If Not DVoutreal Is Nothing Then
            DVoutreal.RowFilter = "items='" & linrow("names").ToString.Replace("'", "''") & "'"
            If DVoutreal.Count > 0 Then
              Outreal(i).Text = DVoutreal.Item(0).Item("moneys")
            Else
              Outreal(i).Text = 0
            End If
          Else
            Outreal(i).Text = 0
          End If
          i = i + 1
        End If

        If Not DVoutplan Is Nothing Then
          DVoutplan.RowFilter = "itembh='" & linrow("bh") & "'"
          If DVoutplan.Count > 0 Then
            PlanTotal = PlanTotal + DVoutplan.Item(0).Item("planmoney")
          End If
        End If

        If Not DVoutreal Is Nothing Then
          DVoutreal.RowFilter = "items='" & linrow("names").ToString.Replace("'", "''") & "'"
          If DVoutreal.Count > 0 Then
            RealTotal = RealTotal + DVoutreal.Item(0).Item("moneys")
          End If
        End If
      Next

      Dim lessvalue As Integer
      lessvalue = PlanTotal - RealTotal
      ' A zero difference shows the on-budget message instead of amounts.
      If lessvalue >= 0 Then
        outstatus.BackColor = Color.FromArgb(0, 192, 0)
        If lessvalue > 0 Then
          outstatus.Text = "该月总支出：" & RealTotal & " 元， 少支出：" & lessvalue & " 元"
        Else
          outstatus.Text = "预算刚好合适，继续保持！"
        End If
      Else
        outstatus.BackColor = Color.Red
        outstatus.Text = "该月总支出：" & RealTotal & " 元, 多支出：" & -lessvalue & " 元"
      End If
    End If

  End Sub

  Friend Sub CleanInShow()

    For i As Short = 0 To 8
      Inname(i).Text = ""
      Inplan(i).Text = ""
      Inreal(i).Text = ""
    Next
    instatus.Text = ""

  End Sub

  Friend Sub CleanOutShow()

    For i As Short = 0 To 8
      Outname(i).Text = ""
      Outplan(i).Text = ""
      Outreal(i).Text = ""
    Next
    outstatus.Text = ""

  End Sub

  Friend Sub CleanTotal()
    ' Resets the four total labels to 0 rather than blank.
    total.Text = 0
    cash.Text = 0
    bank.Text = 0
    fund.Text = 0
  End Sub

#End Region

End Class
