''' <summary>One test a job of the program, through its own forms and buttons, against db1 in the stand-in.</summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class JobTests

    <Test> Public Sub SignInOpensMainFormAsThatUser()
        ' SignIn returns Nothing when no message box appeared, so a null answer means ali got in
        ' without a refusal.
        Assert.IsNull(SignIn("ali"))
        Assert.IsTrue(My.Forms.main_form.Visible)
        Assert.IsFalse(My.Forms.login.Visible)
        Assert.AreEqual("ali", fusername)
    End Sub

    <Test> Public Sub MainFormShowsTheFirstTopic()
        SignIn("ali")
        Dim main = My.Forms.main_form
        ' With no order by, the first row is whichever the database returns first; main_form is
        ' expected to show that same row.
        Dim first = Row("select * from forums where tid>@v", 0)
        ' lbl_id holds text, so tid is compared as its string.
        Assert.AreEqual({first("tid").ToString(), first("title"), first("subject"), first("typer")},
                        {main.lbl_id.Text, main.txt_title.Text, main.txt_body.Text, main.typer.Text})
    End Sub

    <Test> Public Sub AdminOpensPerAdminAndClosingItShowsMainForm()
        Dim admin = OpenPerAdmin()
        Assert.IsTrue(admin.Visible)
        ' per_admin opens in place of main_form, and closing it must bring main_form back.
        Assert.IsFalse(My.Forms.main_form.Visible)
        admin.Close()
        Assert.IsTrue(My.Forms.main_form.Visible)
    End Sub

    <Test> Public Sub PerAdminListsUsersTicksAUsersRightsAndSavesThem()
        Dim admin = OpenPerAdmin()
        ' db1 is expected to hold four users, and the box starts on one whose rights are already
        ' ticked.
        Assert.AreEqual(4, admin.cmb_users.Items.Count)
        Assert.AreEqual(Rights(admin.cmb_users.SelectedValue), Boxes(admin))
        For Each user In {"sara", "omar"}
            admin.cmb_users.SelectedValue = user
            Assert.AreEqual(Rights(user), Boxes(admin))
        Next
        ' The loop leaves omar selected, so this save writes omar's boxes, which Rights must then
        ' return.
        admin.chk_add.Checked = False
        Assert.AreEqual("تم الحفظ", Answer(AddressOf admin.Button1.PerformClick))
        Assert.AreEqual(Boxes(admin), Rights("omar"))
        admin.Close()
    End Sub

    <Test> Public Sub AddSavesATopicWrittenByTheSignedInUser()
        SignIn("ali")
        ' A null answer means ali's add right let the form open without a refusal.
        Assert.IsNull(Answer(AddressOf My.Forms.main_form.btn_add.PerformClick))
        Dim add = My.Forms.add_subject
        Assert.IsTrue(add.Visible)
        add.txt_title.Text = "موضوع جديد"
        add.txt_body.Text = "نص الموضوع الجديد"
        Assert.AreEqual("تم الحفظ", Answer(AddressOf add.Button1.PerformClick))
        Dim saved = Row("select * from forums where title=@v", "موضوع جديد")
        Assert.AreEqual({"نص الموضوع الجديد", "ali"}, {saved("subject"), saved("typer")})
        add.Close()
        Assert.IsTrue(My.Forms.main_form.Visible)
    End Sub

    <Test> Public Sub EditSavesTheShownTopic()
        SignIn("sara")
        Dim main = My.Forms.main_form
        Assert.IsNull(Answer(AddressOf main.btn_edit.PerformClick))
        Dim edit = My.Forms.edit_subject
        ' edit_subject must arrive holding main_form's shown id, title and body.
        Assert.AreEqual({main.lbl_id.Text, main.txt_title.Text, main.txt_body.Text}, {edit.lblid.Text, edit.title.Text, edit.txtbody.Text})
        edit.title.Text = "عنوان معدل"
        edit.txtbody.Text = "نص معدل"
        Assert.AreEqual("تم الحفظ", Answer(AddressOf edit.Button1.PerformClick))
        Dim saved = Row("select * from forums where tid=@v", CInt(main.lbl_id.Text))
        Assert.AreEqual({"عنوان معدل", "نص معدل"}, {saved("title"), saved("subject")})
        edit.Close()
        Assert.IsTrue(main.Visible)
        Assert.AreEqual({"عنوان معدل", "نص معدل"}, {main.txt_title.Text, main.txt_body.Text})
    End Sub

    <Test> Public Sub DeleteCloseAndMoveAnswerYouCan()
        SignIn("admin")
        Dim main = My.Forms.main_form
        For Each button In {main.btn_del, main.btn_close, main.btn_move}
            ' Admin gets the same reply from each of the three buttons.
            Assert.AreEqual("you can", Answer(AddressOf button.PerformClick))
        Next
    End Sub

    <Test> Public Sub ClosingMainFormEndsTheProgram()
        ' Starts this test assembly under mono, whose Main in Helpers signs in as admin and closes
        ' main_form; the process must end within 30 seconds, otherwise it is killed and the test
        ' fails.
        Dim program = Process.Start(New ProcessStartInfo("mono", """" & GetType(JobTests).Assembly.Location & """") With {.UseShellExecute = False})
        Dim ended = program.WaitForExit(30000)
        If Not ended Then program.Kill()
        Assert.IsTrue(ended)
    End Sub
End Class
