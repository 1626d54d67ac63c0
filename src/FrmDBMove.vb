' Copies the data of an older Jet database file, picked by the user, into the program's current
' database, one table at a time. The browse button fills txtpath. The start button then opens that
' file through a second DB_Access and reads the old file's table names from the Jet system
' catalog. For each name it recognises, it empties the matching current table and inserts the old
' rows one SQL statement at a time. Values are spliced into the SQL text through SqlText or
' SqlNumber, progress is written to lst1, and a run that completes sets MainForm.ISchange.
Imports System.Data.OleDb

Public Class FrmDBMove
    ''' <summary>
    ''' Target of every delete and insert; it is created once with the form and reused by every
    ''' start click.
    ''' </summary>
    Private mdbnew As New DB_Access
    ''' <summary>
    ''' Source of the migration and only ever read from; each start click replaces it with a
    ''' connection to the path in txtpath.
    ''' </summary>
    Private mdbold As DB_Access


    Private Sub FrmDBMove_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdbrowse.Click
        ' Only an OK result copies the chosen file name, so cancelling the dialog leaves any path
        ' already typed unchanged.
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtpath.Text = OFD.FileName
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns any value into the body of a quoted SQL string by doubling each single quote, so
    ''' O'Neil becomes O''Neil and the statement is not cut short. Every caller adds the surrounding
    ''' quotes itself.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return CStr("" & value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Gives a numeric value as a SQL literal in invariant culture, so the decimal point is always
    ''' "." whatever the user's locale. For example, 1234.5 stays "1234.5" even where the local
    ''' format would write "1234,5". Nothing and DBNull give "0", as SqlText gives them "".
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return "0"
        ' The "R" format round-trips a floating value, so a stored 0.1 is written as 0.1 and not
        ' as a longer or rounded form.
        If TypeOf value Is Double OrElse TypeOf value Is Single Then
            Return CDbl(value).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
        End If
        ' Integers and Decimals go through CDec, so 42 gives "42" and a Decimal 3.50 keeps its
        ' scale as "3.50".
        Return CDec(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Runs the whole migration. Tables are processed in the order the catalog returns them, and
    ''' each recognised table follows the same pattern: read all old rows, delete all current rows,
    ''' then insert the old rows one by one.
    ''' </summary>
    Private Sub cmdstart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdstart.Click
        Dim dt As DataTable

        ' A blank path is ignored silently. The existence check below uses the trimmed path.
        If txtpath.Text.Trim.Length = 0 Then Exit Sub

        If IO.File.Exists(txtpath.Text.Trim) = False Then
            MsgBox("旧数据库文件路径不正确，请重新输入！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        mdbold = Nothing
        ' Opens the chosen file through the Jet 4.0 OLE DB provider as the Admin user with a
        ' database password. The untrimmed text of txtpath is used as the data source.
        mdbold = New DB_Access("Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;" & _
              "Jet OLEDB:Database Password='YOUR_DB_PASSWORD';Data Source=" & txtpath.Text)


        ' The confirmation comes before any query or delete is run, so answering anything but Yes
        ' leaves both databases as they were.
        If MsgBox("迁移操作无法回退，您确定要开始迁移吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub

        Try
            lst1.Items.Add("开始分析旧数据库...")
            ' In the Jet catalog, type 1 rows in MSysObjects are tables. This list decides which
            ' tables are migrated: a table whose name is absent from the old file never reaches
            ' its Case, so its current rows are kept.
            dt = mdbold.RunSelect("select MSYSOBJECTS.name from msysobjects where MSysObjects.type=1", "dttmp")

            ' When the catalog cannot be read, no table is cleared or copied, but
            ' MainForm.ISchange below is still set.
            If dt Is Nothing Then
                lst1.Items.Add("分析旧数库库失败,迁移中止！")
            Else
                lst1.Items.Add("旧数据库分析成功，开始迁移数据...")

                Dim dtd As DataTable
                Dim dr As DataRow
                Dim drd As DataRow

                For Each dr In dt.Rows
                    ' Only the names listed in the Cases are handled. Any other table in the old
                    ' file is skipped without a message.
                    Select Case dr("name")
                        Case "users"
                            dtd = mdbold.RunSelect("select * from users", "dttmp")
                            lst1.Items.Add("清除当前用户...")
                            ' The current table is emptied even when the old table's read above
                            ' gave Nothing. In that case the table stays empty, although the
                            ' success message is still added.
                            mdbnew.RunInsertOrDelete("delete from users")

                            lst1.Items.Add("迁移用户数据...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' This insert has no column list, so the three values must
                                    ' match the current users table's column order: username,
                                    ' password, then rights as a number.
                                    mdbnew.RunInsertOrDelete("insert into users values('" & SqlText(drd("username")) & "','" & SqlText(drd("password")) & "'," & SqlNumber(drd("rights")) & ")")
                                Next
                            End If
                            lst1.Items.Add("迁移用户数据成功！")

                        Case "InOut_Item"
                            dtd = mdbold.RunSelect("select * from inout_item", "dttmp")
                            lst1.Items.Add("清除当前收支项目...")
                            mdbnew.RunInsertOrDelete("delete from inout_item")

                            lst1.Items.Add("迁移收支项目...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' This is a positional insert of five text values, so the
                                    ' current inout_item column order must match bh, names,
                                    ' belonguser, belongtype, explan.
                                    mdbnew.RunInsertOrDelete("insert into inout_item values('" & SqlText(drd("bh")) & "','" & SqlText(drd("names")) & "','" & SqlText(drd("belonguser")) & "','" & SqlText(drd("belongtype")) & "','" & SqlText(drd("explan")) & "')")
                                Next
                            End If
                            lst1.Items.Add("迁移收支项目成功！")

                        Case "InOut_Log"
                            dtd = mdbold.RunSelect("select * from inout_log", "dttmp")
                            lst1.Items.Add("清除当前收支登记记录...")
                            mdbnew.RunInsertOrDelete("delete from inout_log")

                            lst1.Items.Add("迁移收支登记记录...")
                            If dtd IsNot Nothing Then
                                ' The old inout_log may call its note column memo or memos; the
                                ' flag records which one this file has.
                                Dim hasmemo As Boolean
                                Dim dcol As DataColumn

                                ' A column's Caption defaults to its ColumnName, so this finds a
                                ' column named memo. When neither memo nor memos exists, reading
                                ' the row throws and the Catch ends the run.
                                For Each dcol In dtd.Columns
                                    If dcol.Caption = "memo" Then
                                        hasmemo = True
                                        Exit For
                                    End If
                                Next

                                ' Both branches write to the current memos column and differ only
                                ' in which old column they read.
                                If hasmemo = True Then
                                    For Each drd In dtd.Rows
                                        ' A Date read from dates becomes text through string
                                        ' concatenation, so its written form follows the current
                                        ' culture's date format. The amount in moneys is the only
                                        ' unquoted value.
                                        mdbnew.RunInsertOrDelete("insert into inout_log (dates,operator,itemname,moneys,paytype,logtype,memos) values('" & SqlText(drd("dates")) & "','" & SqlText(drd("operator")) & "','" & SqlText(drd("itemname")) & "'," & SqlNumber(drd("moneys")) & ",'" & SqlText(drd("paytype")) & "','" & SqlText(drd("logtype")) & "','" & SqlText(drd("memo")) & "')")
                                    Next
                                Else
                                    For Each drd In dtd.Rows
                                        mdbnew.RunInsertOrDelete("insert into inout_log (dates,operator,itemname,moneys,paytype,logtype,memos) values('" & SqlText(drd("dates")) & "','" & SqlText(drd("operator")) & "','" & SqlText(drd("itemname")) & "'," & SqlNumber(drd("moneys")) & ",'" & SqlText(drd("paytype")) & "','" & SqlText(drd("logtype")) & "','" & SqlText(drd("memos")) & "')")
                                    Next
                                End If
                            End If
                            lst1.Items.Add("迁移收支登记记录成功！")

                        Case "Syslog"
                            dtd = mdbold.RunSelect("select * from syslog", "dttmp")
                            lst1.Items.Add("清除当前日志...")
                            mdbnew.RunInsertOrDelete("delete from syslog")

                            lst1.Items.Add("迁移日志...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' Only the four named syslog columns are filled, all as quoted
                                    ' text; any other current columns get their defaults.
                                    mdbnew.RunInsertOrDelete("insert into syslog (rq,sj,users,texts) values('" & SqlText(drd("rq")) & "','" & SqlText(drd("sj")) & "','" & SqlText(drd("users")) & "','" & SqlText(drd("texts")) & "')")
                                Next
                            End If
                            lst1.Items.Add("迁移日志成功!")

                        Case "BankInfo"
                            dtd = mdbold.RunSelect("select * From bankinfo", "dttmp")
                            lst1.Items.Add("清除当前银行资料...")
                            mdbnew.RunInsertOrDelete("delete from bankinfo")

                            lst1.Items.Add("迁移银行资料...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' This is a positional insert of six values, with charge as
                                    ' the only number, so the current bankinfo column order must
                                    ' match.
                                    mdbnew.RunInsertOrDelete("insert into bankinfo values('" & SqlText(drd("bankname")) & "','" & SqlText(drd("account")) & "','" & SqlText(drd("startname")) & "'," & SqlNumber(drd("charge")) & ",'" & SqlText(drd("memo")) & "','" & SqlText(drd("users")) & "')")
                                Next
                            End If
                            lst1.Items.Add("迁移银行资料成功！")

                        Case "PlanMain"
                            dtd = mdbold.RunSelect("select * from planmain", "dttmp")
                            lst1.Items.Add("清除当前收支预算主表...")
                            mdbnew.RunInsertOrDelete("delete from planmain")

                            lst1.Items.Add("迁移收支预算主表...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' This is a positional insert in which totalmoney and
                                    ' defaultplan are written as numbers and the rest as text. A
                                    ' DBNull in either numeric field is written as 0.
                                    mdbnew.RunInsertOrDelete("insert into planmain values('" & SqlText(drd("bh")) & "','" & SqlText(drd("mc")) & "'," & SqlNumber(drd("totalmoney")) & ",'" & SqlText(drd("memo")) & "','" & SqlText(drd("plantype")) & "'," & SqlNumber(drd("defaultplan")) & ")")
                                Next
                            End If
                            lst1.Items.Add("迁移收支预算主表成功！")

                        Case "PlanDetails"
                            dtd = mdbold.RunSelect("select * From plandetails", "dttmp")
                            lst1.Items.Add("清除当前收支预算明细表...")
                            mdbnew.RunInsertOrDelete("delete from plandetails")

                            lst1.Items.Add("迁移收支预算明细表...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' This is a positional insert of five values with planmoney as
                                    ' the only number; the column order must match the current
                                    ' plandetails table.
                                    mdbnew.RunInsertOrDelete("insert into plandetails values('" & SqlText(drd("bh")) & "','" & SqlText(drd("itembh")) & "','" & SqlText(drd("names")) & "'," & SqlNumber(drd("planmoney")) & ",'" & SqlText(drd("memo")) & "')")
                                Next
                            End If
                            lst1.Items.Add("迁移收支预算明细表成功！")

                        Case "InOutCharge"
                            dtd = mdbold.RunSelect("select * from inoutcharge", "dttmp")
                            lst1.Items.Add("清除当前月收支小计表...")
                            mdbnew.RunInsertOrDelete("delete from inoutcharge")

                            lst1.Items.Add("迁移月收支小计表...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' Both months and moneys are unquoted numbers here, so a month
                                    ' value in the old table must convert through CDec or the run
                                    ' stops in the Catch.
                                    mdbnew.RunInsertOrDelete("insert into inoutcharge (months,moneys,items,types) values(" & SqlNumber(drd("months")) & "," & SqlNumber(drd("moneys")) & ",'" & SqlText(drd("items")) & "','" & SqlText(drd("types")) & "')")
                                Next
                            End If
                            lst1.Items.Add("迁移月收支小计表成功！")

                        Case "Lend"
                            dtd = mdbold.RunSelect("select * from lend", "dttmp")
                            lst1.Items.Add("清除当前借款表...")
                            mdbnew.RunInsertOrDelete("delete from lend")

                            lst1.Items.Add("迁移借款表...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' Boolean.GetHashCode gives 1 for True and 0 for False, so
                                    ' status is written as a bare 1 or 0. A DBNull status makes
                                    ' CBool throw, which ends the run.
                                    mdbnew.RunInsertOrDelete("insert into lend (dates,operator,inman,outman,moneys,paydate,status,memos) values('" & SqlText(drd("dates")) & "','" & SqlText(drd("operator")) & "','" & SqlText(drd("inman")) & "','" & SqlText(drd("outman")) & "'," & SqlNumber(drd("moneys")) & ",'" & SqlText(drd("paydate")) & "'," & CBool(drd("status")).GetHashCode & ",'" & SqlText(drd("memos")) & "')")
                                Next
                            End If
                            lst1.Items.Add("迁移借款表成功！")

                        Case "CashCharge"
                            dtd = mdbold.RunSelect("select * from cashcharge", "dttmp")
                            lst1.Items.Add("清除当前现金余额表...")
                            mdbnew.RunInsertOrDelete("delete from cashcharge")

                            lst1.Items.Add("迁移现金余额表...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' The table has a single value per row, written by position.
                                    mdbnew.RunInsertOrDelete("insert into cashcharge values(" & SqlNumber(drd("moneys")) & ")")
                                Next
                            End If
                            lst1.Items.Add("迁移现金余额表成功！")

                        Case "Bankinout_log"
                            dtd = mdbold.RunSelect("select * from bankinout_log", "dttmp")
                            lst1.Items.Add("清除当前银行存取款明细表...")
                            mdbnew.RunInsertOrDelete("delete from bankinout_log")

                            lst1.Items.Add("迁移银行存取款明细表...")
                            If dtd IsNot Nothing Then
                                ' This makes the same memo-or-memos choice as for InOut_Log. Both
                                ' branches below write to the current memos column.
                                Dim hasmemo As Boolean
                                Dim dcol As DataColumn

                                For Each dcol In dtd.Columns
                                    If dcol.Caption = "memo" Then
                                        hasmemo = True
                                        Exit For
                                    End If
                                Next

                                If hasmemo = True Then
                                    For Each drd In dtd.Rows
                                        mdbnew.RunInsertOrDelete("insert into bankinout_log (dates,operator,account,types,moneys,memos) values('" & SqlText(drd("dates")) & "','" & SqlText(drd("operator")) & "','" & SqlText(drd("account")) & "','" & SqlText(drd("types")) & "'," & SqlNumber(drd("moneys")) & ",'" & SqlText(drd("memo")) & "')")
                                    Next
                                Else
                                    For Each drd In dtd.Rows
                                        mdbnew.RunInsertOrDelete("insert into bankinout_log (dates,operator,account,types,moneys,memos) values('" & SqlText(drd("dates")) & "','" & SqlText(drd("operator")) & "','" & SqlText(drd("account")) & "','" & SqlText(drd("types")) & "'," & SqlNumber(drd("moneys")) & ",'" & SqlText(drd("memos")) & "')")
                                    Next
                                End If
                            End If
                            lst1.Items.Add("迁移银行存取款明细表成功！")

                        Case "FundInfo"
                            dtd = mdbold.RunSelect("select * from fundinfo", "dttmp")
                            lst1.Items.Add("清除当前证券资料...")
                            mdbnew.RunInsertOrDelete("delete from fundinfo")

                            lst1.Items.Add("迁移证券资料...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' dwjz and fe are written as numbers; the code, name, date and
                                    ' remark fields are written as quoted text.
                                    mdbnew.RunInsertOrDelete("insert into fundinfo (dm,mc,dwjz,fe,grrq,bz) values('" & SqlText(drd("dm")) & "','" & SqlText(drd("mc")) & "'," & SqlNumber(drd("dwjz")) & "," & SqlNumber(drd("fe")) & ",'" & SqlText(drd("grrq")) & "','" & SqlText(drd("bz")) & "')")
                                Next
                            End If
                            lst1.Items.Add("迁移证券资料成功！")

                        Case "FundLog"
                            dtd = mdbold.RunSelect("select * from fundlog", "dttmp")
                            lst1.Items.Add("清除当前证券交易记录...")
                            mdbnew.RunInsertOrDelete("delete from fundlog")

                            lst1.Items.Add("迁移证券交易记录...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' Columns are read by position, so the old table's first ten
                                    ' columns must be in the same order as the current fundlog
                                    ' columns. Positions 2 to 4 are written as numbers and the
                                    ' rest as text.
                                    mdbnew.RunInsertOrDelete("insert into fundlog values('" & SqlText(drd(0)) & "','" & SqlText(drd(1)) & "'," & SqlNumber(drd(2)) & "," & SqlNumber(drd(3)) & "," & SqlNumber(drd(4)) & ",'" & SqlText(drd(5)) & "','" & SqlText(drd(6)) & "','" & SqlText(drd(7)) & "','" & SqlText(drd(8)) & "','" & SqlText(drd(9)) & "')")
                                Next
                            End If
                            lst1.Items.Add("迁移证券交易记录成功！")

                        Case "Plan_Month"
                            dtd = mdbold.RunSelect("select * from plan_month", "dttmp")
                            lst1.Items.Add("清除当前预算分配表...")
                            mdbnew.RunInsertOrDelete("delete from plan_month")

                            lst1.Items.Add("迁移预算分配表...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' The four columns are read by position and all written as
                                    ' text, so both tables must share this column order.
                                    mdbnew.RunInsertOrDelete("insert into plan_month values('" & SqlText(drd(0)) & "','" & SqlText(drd(1)) & "','" & SqlText(drd(2)) & "','" & SqlText(drd(3)) & "')")
                                Next
                            End If
                            lst1.Items.Add("迁移预算分配表成功！")

                        Case "BankChange"
                            dtd = mdbold.RunSelect("select * From bankchange", "dttmp")
                            lst1.Items.Add("清除当前银行转帐记录...")
                            mdbnew.RunInsertOrDelete("delete from bankchange")

                            lst1.Items.Add("迁移银行转帐记录...")
                            If dtd IsNot Nothing Then
                                For Each drd In dtd.Rows
                                    ' This uses an explicit column list, so the insert holds even
                                    ' if the current bankchange table has extra columns that have
                                    ' defaults.
                                    mdbnew.RunInsertOrDelete("insert into bankchange (dates,operator,outaccount,inaccount,moneys,memos) values('" & SqlText(drd("dates")) & "','" & SqlText(drd("operator")) & "','" & SqlText(drd("outaccount")) & "','" & SqlText(drd("inaccount")) & "'," & SqlNumber(drd("moneys")) & ",'" & SqlText(drd("memos")) & "')")
                                Next
                            End If
                            lst1.Items.Add("迁移银行转帐记录成功！")

                    End Select
                Next

            End If

            ' This is reached whether any table matched or not, but it is skipped when an
            ' exception jumps to the Catch.
            MainForm.ISchange = True
            ' Selecting the last entry scrolls lst1 down to the final message.
            lst1.SelectedIndex = lst1.Items.Count - 1
        Catch ex As Exception
            ' Nothing in this method rolls back statements that have already run. Tables finished
            ' before the failure keep their copied rows, the failing table may be partly filled,
            ' and the remaining tables are not touched.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
