' 用户管理: adding, changing and deleting users in FrmUsers.
Public Class FrmUsersTests
    Inherits DbTest

    <Fact>
    Public Sub AddChangeAndDeleteUser()
        Dim frm As FrmUsers = Open(New FrmUsers)
        frm.txtname.Text = "tom"
        frm.txtpassword.Text = "p1"
        frm.cmdadd.PerformClick()
        ' A new user is stored with rights 0 and listed as 普通用户. The admin row stays first, as
        ' 管理员.
        Assert.Equal({"p1", "0"}, {Scalar("select password from users where username='tom'"), Scalar("select rights from users where username='tom'").ToString})
        Assert.Equal({"admin", "管理员", "tom", "普通用户"}, {frm.lvw1.Items(0).Text, frm.lvw1.Items(0).SubItems(1).Text, frm.lvw1.Items(1).Text, frm.lvw1.Items(1).SubItems(1).Text})

        frm.lvw1.Items(1).Selected = True
        frm.txtpassword.Text = "p2"
        ' Index 1 of the rights box stores rights 1. Only tom's row changes, and admin's password
        ' stays admin.
        frm.cmbrights.SelectedIndex = 1
        frm.cmdmodify.PerformClick()
        Assert.Equal({"p2", "1"}, {Scalar("select password from users where username='tom'"), Scalar("select rights from users where username='tom'").ToString})
        Assert.Equal("admin", Scalar("select password from users where username='admin'"))

        ' Two answers are queued for the two delete confirmations. No keeps both users, and then
        ' Yes removes tom's row and its list item.
        Answer(DialogResult.No, DialogResult.Yes)
        frm.lvw1.Items(1).Selected = True
        frm.cmddel.PerformClick()
        Assert.Equal(2L, Scalar("select count(*) from users"))
        frm.lvw1.Items(1).Selected = True
        frm.cmddel.PerformClick()
        Assert.Equal(0L, Scalar("select count(*) from users where username='tom'"))
        Assert.Single(frm.lvw1.Items)
        frm.Close()
    End Sub

    <Fact>
    Public Sub EmptyOrExistingNameIsRefused()
        Dim frm As FrmUsers = Open(New FrmUsers)
        ' A name of spaces counts as empty. An existing name is refused even with a password, and
        ' neither attempt adds a row.
        frm.txtname.Text = "  "
        frm.cmdadd.PerformClick()
        frm.txtname.Text = "admin"
        frm.txtpassword.Text = "x"
        frm.cmdadd.PerformClick()
        Assert.Equal({"用户名不能为空，请重新输入！", "该用户已经存在，请重新输入！"}, Messages.ToArray)
        Assert.Equal(1L, Scalar("select count(*) from users"))
        frm.Close()
    End Sub
End Class
