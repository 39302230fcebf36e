''' <summary>The rules that the jobs rest on: every refusal, and the protected user.</summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class RuleTests

    <Test> Public Sub EachRightIsRefusedWhenFalse()
        SignIn("sara")
        Dim main = My.Forms.main_form
        ' sara must be refused adding, deleting and moving, and ali below must be refused editing
        ' and closing.
        Assert.AreEqual("لايوجد تصريح بالاضافة", Answer(AddressOf main.btn_add.PerformClick))
        Assert.AreEqual("لايوجد تصريح بالحذف", Answer(AddressOf main.btn_del.PerformClick))
        Assert.AreEqual("لايوجد تصريح بالنقل", Answer(AddressOf main.btn_move.PerformClick))
        SignIn("ali")
        Assert.AreEqual("لايوجد تصريح بالتعديل", Answer(AddressOf main.btn_edit.PerformClick))
        Assert.AreEqual("لايوجد تصريح بالاغلاق", Answer(AddressOf main.btn_close.PerformClick))
        Assert.IsTrue(main.Visible)
    End Sub

    <Test> Public Sub AdminButtonIsRefusedWithoutTid1()
        SignIn("ali")
        ' ali is refused, so per_admin stays closed and main_form stays shown.
        Assert.AreEqual("لايوجد تصريح بدخول نموذج ادارة الصلاحيات", Answer(AddressOf My.Forms.main_form.btn_admin.PerformClick))
        Assert.IsTrue(My.Forms.main_form.Visible)
    End Sub

    <Test> Public Sub PerAdminRefusesToSaveTheProtectedUser()
        Dim admin = OpenPerAdmin()
        admin.cmb_users.SelectedValue = "admin"
        admin.chk_add.Checked = False
        Assert.AreEqual("هذا العضو محمي من التعديل", Answer(AddressOf admin.Button1.PerformClick))
        ' Item 0 of Rights is can_add, which must still be True after the refused save.
        Assert.AreEqual(True, Rights("admin")(0))
        admin.Close()
    End Sub

    <Test> Public Sub SignInRefusesAUserWithoutCanUseappAndAnEmptyName()
        ' An empty name matches no fusers row, so it is refused just like omar, and the sign-in
        ' form stays on screen.
        For Each name In {"omar", ""}
            Assert.AreEqual("لايوجد تصريح بتشغيل البرنامج", SignIn(name))
            Assert.IsTrue(My.Forms.login.Visible)
            ' fusername must not take a refused name.
            Assert.AreNotEqual(name, fusername)
        Next
        ' Hides the sign-in form that the refusals left shown.
        My.Forms.login.Hide()
    End Sub
End Class
