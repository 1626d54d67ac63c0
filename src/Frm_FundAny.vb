''' <summary>
''' Loads every fundinfo and fundlog row once into two shared DataViews and fills the combo box with
''' each fund's dm and mc joined by an underscore. Each selection filters both views by the entry's
''' first six characters, shows that fund's dwjz and fe, lists its log rows newest first and derives
''' net input, profit and rate. Selection handling relies on Load having filled the views.
''' </summary>
Public Class Frm_FundAny
    Private mdb As New DB_Access

    Dim DVfund As DataView
    Dim DVfundlog As DataView
    Private Sub Frm_FundAny_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DVfund = mdb.RunSelect("select * from fundinfo", "dttmp").DefaultView
        DVfundlog = mdb.RunSelect("select * From fundlog", "dttmp").DefaultView
        If DVfund.Count > 0 Then
            Dim tmprowview As DataRowView
            For Each tmprowview In DVfund
                cmbname.Items.Add(tmprowview("dm") & "_" & tmprowview("mc"))
            Next
            ' Setting the index raises SelectedIndexChanged, so the first fund shows at once.
            cmbname.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmbname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbname.SelectedIndexChanged
        Try
            ' Assumes dm fills the first six characters; shorter text throws into the Catch.
            DVfundlog.RowFilter = "dm='" & cmbname.Text.Substring(0, 6) & "'"
            DVfundlog.Sort = "rq desc"
            DVfund.RowFilter = "dm='" & cmbname.Text.Substring(0, 6) & "'"
            txtvalue.Text = DVfund(0)("dwjz")
            txttotalfen.Text = DVfund(0)("fe")

            Dim Totalmoney As Decimal = 0, profit As Integer = 0

            lvw1.Items.Clear()
            If DVfundlog.Count > 0 Then
                For Each Rowview As DataRowView In DVfundlog
                    ' Rows with any other czlx are listed but leave the total unchanged.
                    If Rowview("czlx") = "买入" Then
                        Totalmoney += Rowview("zje")
                    ElseIf Rowview("czlx") = "卖出" Then
                        Totalmoney += -Rowview("zje")
                    End If
                    Dim litem As New ListViewItem
                    litem.Text = Rowview("rq")
                    litem.SubItems.Add(Rowview("zje"))
                    litem.SubItems.Add(Rowview("fe"))
                    litem.SubItems.Add(Rowview("czlx"))
                    litem.SubItems.Add(Rowview("czy"))
                    lvw1.Items.Add(litem)
                Next
            End If
            txttotalmoney.Text = Totalmoney
            ' Int floors: dwjz 1.5, fe 1000, net input 1200 gives 300; a result of -0.5 gives -1.
            profit = Int((Val(txtvalue.Text) * Val(txttotalfen.Text) - Totalmoney))
            txtbenifit.Text = profit
            ' The rate is relative to net input: 300 / 1200 shows 25.00%; with no net input it is
            ' left blank.
            txtpercent.Text = If(Totalmoney = 0, "", Format(profit / Totalmoney, "0.00%"))
        Catch ex As Exception

        End Try

    End Sub
End Class
