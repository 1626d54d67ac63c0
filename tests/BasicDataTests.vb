' Income / expense categories, bank accounts, securities.
Public Class BasicDataTests
    Inherits DbTest

    ' Presses a key in a box as the user does, so its KeyDown handler runs.
    Private Shared Sub Press(ByVal box As Control, ByVal key As Keys)
        ' OnKeyDown is protected, so Raise reaches it by name; setting Text alone would never run
        ' the form's KeyDown handler.
        Raise(box, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    ' Clicks a list as Mono reports a click, with either button: Click, then MouseClick.
    Private Shared Sub ClickList(ByVal lvw As ListView, ByVal button As MouseButtons)
        Raise(lvw, "OnClick", EventArgs.Empty)
        Raise(lvw, "OnMouseClick", New MouseEventArgs(button, 1, 5, 5, 0))
    End Sub

    <Fact>
    Public Sub CategoriesAreNumberedSavedModifiedAndDeleted()
        Using frm = Open(New FrmInOutItems)
            frm.MenuAdd.PerformClick()
            frm.txtname.Text = "工资"
            ' Saving 工资 as the first income item gives it I01, as the row read below confirms.
            frm.cmdsave.PerformClick()
            frm.MenuAdd.PerformClick()
            ' The proposed number follows the one saved item: I01, then I02.
            Assert.Equal("I02", frm.txtdai.Text)
            frm.cmdsave.PerformClick()
            ' Single also proves the first save raised no message; the empty-name save stores
            ' nothing.
            Assert.Equal("项目名称不能为空！", Messages.Single)

            frm.lvw1.Items(0).Selected = True
            frm.MenuModify.PerformClick()
            frm.txtname.Text = "奖金"
            frm.cmdsave.PerformClick()
            Dim row As DataRow = Query("select * from inout_item").Rows.Cast(Of DataRow).Single
            ' Single shows 修改 updated I01 in place rather than adding a row; the item keeps
            ' belonguser admin and the 收入 type.
            Assert.Equal({"I01", "奖金", "admin", "收入"}, {row("bh"), row("names"), row("belonguser"), row("belongtype")})

            frm.cmbtype.SelectedIndex = 1
            ' Index 1 is the other type; the list shows only items of the chosen type, and
            ' numbering starts again at O01.
            Assert.Equal(0, frm.lvw1.Items.Count)
            frm.MenuAdd.PerformClick()
            Assert.Equal("O01", frm.txtdai.Text)

            frm.cmbtype.SelectedIndex = 0
            frm.lvw1.Items(0).Selected = True
            ' The Yes is queued before the click because the delete asks for confirmation during
            ' it.
            Answer(DialogResult.Yes)
            frm.MenuDelete.PerformClick()
            Assert.Equal(0L, Scalar("select count(*) from inout_item"))
        End Using
    End Sub

    <Fact>
    Public Sub BankAccountIsAddedListedChangedAndClosed()
        Using frm = Open(New FrmBankInfo)
            frm.menuadd.PerformClick()
            frm.txtbankname.Text = "工商银行"
            frm.txtaccount.Text = "6222"
            frm.txtname.Text = "王五"
            frm.txtcharge.Text = "100.5"
            frm.txtmemo.Text = "工资卡"
            frm.cmdsave.PerformClick()
            ' The list row shows bank, account, holder, balance and memo in that order, exactly as
            ' typed.
            Assert.Equal({"工商银行", "6222", "王五", "100.5", "工资卡"}, frm.lvw1.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
            Assert.Equal("admin", Scalar("select users from bankinfo"))
            ' A saved account also marks the main window as changed.
            Assert.True(MainForm.ISchange)

            frm.menuadd.PerformClick()
            frm.txtbankname.Text = "农业银行"
            frm.txtaccount.Text = "6222"
            frm.txtname.Text = "王五"
            frm.cmdsave.PerformClick()
            frm.txtbankname.Text = ""
            frm.cmdsave.PerformClick()
            ' Account 6222 is refused even under another bank; then the emptied bank name is
            ' refused, each refusal adding one message in order.
            Assert.Equal({"该帐户已经存在，请重新输入！", "开户行不能为空，请重新输入！"}, Messages)
            Assert.Equal(1L, Scalar("select count(*) from bankinfo"))

            frm.lvw1.Items(0).Selected = True
            frm.menumodify.PerformClick()
            frm.txtcharge.Text = "7"
            frm.txtmemo.Text = "旧卡"
            frm.cmdsave.PerformClick()
            ' Modify rewrote charge and memo on the one existing row.
            Assert.Equal({"7", "旧卡"}, {Query("select charge from bankinfo").Rows(0)(0).ToString, Scalar("select memo from bankinfo")})

            frm.lvw1.Items(0).Selected = True
            Answer(DialogResult.Yes)
            frm.menudel.PerformClick()
            Assert.Equal(0, frm.lvw1.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SecurityIsAddedRevaluedGivenSharesAndDeleted()
        Using frm = Open(New FrmFundInfo)
            frm.txtdm.Text = "000001"
            frm.txtname.Text = "华夏成长"
            frm.txtdwjz.Text = "1.25"
            frm.dtdate.Value = "2008-09-18"
            ' cmdok adds a security straight from the boxes, with no 新增 step first.
            frm.cmdok.PerformClick()
            frm.txtname.Text = "另一个"
            frm.cmdok.PerformClick()
            Assert.Equal("该代码已存在，请重新输入！", Messages.Single)
            Dim row As DataRow = Query("select * from fundinfo").Rows.Cast(Of DataRow).Single
            ' A new security starts with 0 shares and takes its date from the date box.
            Assert.Equal({"华夏成长", "1.25", "0", "2008-09-18"}, {row("mc"), row("dwjz").ToString, row("fe").ToString, row("grrq")})

            frm.lvw1.Items(0).Selected = True
            frm.MenuModify.PerformClick()
            frm.txtdwjz.Text = "1.5"
            Press(frm.txtdwjz, Keys.Enter)
            ' Enter in the unit value box saves the modification, stored as the decimal 1.5.
            Assert.Equal(1.5D, Scalar("select dwjz from fundinfo"))
            Assert.True(frm.txtdm.Enabled)

            frm.lvw1.Items(0).Selected = True
            frm.MenuFen.PerformClick()
            ' The right click that opened the menu reaches the list after 修改份额 under Mono.
            ClickList(frm.lvw1, MouseButtons.Right)
            ' pan1 is the share box; it stays open through that late right click.
            Assert.True(frm.pan1.Visible)
            ClickList(frm.lvw1, MouseButtons.Left)
            Assert.False(frm.pan1.Visible)
            frm.MenuFen.PerformClick()
            ' txtfen is still empty, so Enter only warns; that warning is the second message,
            ' after the duplicate code.
            Press(frm.txtfen, Keys.Enter)
            frm.txtfen.Text = "300"
            ' With no row selected any more, Enter closes the box and saves nothing; the Yes
            ' queued here answers the next confirmation.
            frm.lvw1.SelectedItems.Clear()
            Answer(DialogResult.Yes)
            Press(frm.txtfen, Keys.Enter)
            Assert.False(frm.pan1.Visible)
            frm.lvw1.Items(0).Selected = True
            frm.MenuFen.PerformClick()
            ' txtfen kept 300 while closed, so with a row selected this Enter saves it, answered
            ' by the Yes queued earlier.
            Press(frm.txtfen, Keys.Enter)
            Assert.Equal("请输入对应项的份额！", Messages(1))
            Assert.Equal("300", frm.lvw1.Items(0).SubItems(3).Text)

            frm.lvw1.Items(0).Selected = True
            Answer(DialogResult.Yes)
            frm.MenuDEL.PerformClick()
            Assert.Equal(0L, Scalar("select count(*) from fundinfo"))
        End Using
    End Sub
End Class
