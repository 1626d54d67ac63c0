Imports System.IO.Compression

' 流水帐 > Excel导入: rows of the first sheet recorded as cash entries.
Public Class FrmExcelInPortTests
    Inherits DbTest

    ' Writes a one-sheet .xlsx of the given rows (text as inline strings, numbers as numbers).
    Private Shared Function Sheet(ParamArray rows As Object()()) As String
        ' GetTempFileName creates an empty file. File.Create below truncates it and writes the zip
        ' into it.
        Dim file As String = IO.Path.GetTempFileName()
        ' Each row becomes a <row> element. A String value becomes an inline-string cell, and
        ' anything else is written raw inside <v>, so 12.5 becomes <v>12.5</v> and reads back as a
        ' number.
        Dim cells = rows.Select(Function(r) "<row>" & String.Concat(r.Select(Function(v) If(TypeOf v Is String, "<c t=""inlineStr""><is><t>" & v & "</t></is></c>", "<c><v>" & v & "</v></c>"))) & "</row>")
        ' Only three parts are written: the workbook naming one sheet S, the relationship pointing
        ' rId1 at worksheets/sheet1.xml, and the sheet data. The import under test reads its rows
        ' from this minimal package.
        Dim parts As New Dictionary(Of String, String) From {
            {"xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""S"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>" & String.Concat(cells) & "</sheetData></worksheet>"}}
        ' Disposing the archive writes the zip directory and closes the file stream it was given.
        ' The inner Using flushes each entry's text before the next entry is created.
        Using zip As New ZipArchive(IO.File.Create(file), ZipArchiveMode.Create)
            For Each part In parts
                Using w As New IO.StreamWriter(zip.CreateEntry(part.Key).Open())
                    w.Write(part.Value)
                End Using
            Next
        End Using
        Return file
    End Function

    <Fact>
    Public Sub GoodRowsAreRecordedAsCashAndBadOnesSkipped()
        ' An existing 餐饮 expense total of 100 for 202403 is seeded. The imported 12.5 must be
        ' added to it, giving the 112.5 asserted below.
        Exec("insert into inoutcharge values(202403,100,'餐饮','支出')")
        Dim frm = Open(New FrmExcelInPort)
        ' The first row holds headers and is not recorded. Of the three data rows, the one with
        ' amount 0 is skipped, which the status text reports as 跳过 1.
        frm.txtpath.Text = Sheet({"日期", "类型", "项目", "金额", "备注"},
                                 {"2024-03-05", "收入", "工资", 1000, "三月"},
                                 {"2024-03-06", "支出", "餐饮", 12.5, ""},
                                 {"2024-03-07", "支出", "餐饮", 0, "零"})
        frm.cmdok.PerformClick()
        ' Each log row is joined with | in column order. Imported rows get operator admin, pay
        ' type 现金 and an empty card number.
        Dim log As DataTable = Query("select dates,operator,itemname,moneys,paytype,cardno,logtype,memos from inout_log order by autoid")
        Assert.Equal({"2024-03-05|admin|工资|1000|现金||收入|三月", "2024-03-06|admin|餐饮|12.5|现金||支出|"},
                     log.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
        ' Starting from a zero balance, cash is 0 + 1000 income − 12.5 expense = 987.5.
        Assert.Equal(987.5D, Scalar("select moneys from cashcharge"))
        Assert.Equal({"202403|1000|工资|收入", "202403|112.5|餐饮|支出"},
                     Query("select * from inoutcharge order by items").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
        ' The list holds three items, though only two rows reach inout_log.
        Assert.Equal(3, frm.lvw1.Items.Count)
        Assert.Equal("共登记 2 条，跳过 1 条", frm.sta1.Panels(0).Text)
        ' A successful import also sets the shared MainForm.ISchange flag.
        Assert.True(SyvoVik.MainForm.ISchange)
        frm.Close()
    End Sub

    <Fact>
    Public Sub EmptyOrMissingPathIsRefused()
        Dim frm = Open(New FrmExcelInPort)
        ' The first click has an empty path and the second a path that does not exist. Each gives
        ' one message, and neither writes a log row.
        frm.cmdok.PerformClick()
        frm.txtpath.Text = "/nosuch/file.xlsx"
        frm.cmdok.PerformClick()
        Assert.Equal(2, Messages.Count)
        Assert.Equal(0L, Scalar("select count(*) from inout_log"))
        frm.Close()
    End Sub
End Class
