''' <summary>What the tests share: the program's start, its message boxes, its sign-in and db1's rows.</summary>
Module Helpers

    ''' <summary>
    ''' Run as tests.exe by the quit test: the program starts as it does by itself, signs in as
    ''' admin on its sign-in form, and closes main_form once it is shown after that sign-in.
    ''' </summary>
    Sub Main(args As String())
        AddHandler My.Forms.login.Shown, Sub() My.Forms.login.Button1.PerformClick()
        AddHandler My.Forms.main_form.Shown, Sub() If fusername = "admin" Then My.Forms.main_form.Close()
        My.Forms.login.txt_user.Text = "admin"
        My.Application.Run(args)
    End Sub

    ''' <summary>Runs click and returns the text of the last message box it showed, which is closed; Nothing if none.</summary>
    Function Answer(click As Action) As String
        Dim text As String = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                    box.Close()
                Next
            End Sub
        timer.Start()
        click()
        timer.Dispose()
        Return text
    End Function

    ''' <summary>Types name into the sign-in form and presses its button; returns its message.</summary>
    Function SignIn(name As String) As String
        My.Forms.login.Show()
        My.Forms.login.txt_user.Text = name
        Return Answer(AddressOf My.Forms.login.Button1.PerformClick)
    End Function

    ''' <summary>The first row that sql finds in db1, given @v.</summary>
    Function Row(sql As String, v As Object) As DataRow
        Dim da As New SqlClient.SqlDataAdapter(sql, constr)
        da.SelectCommand.Parameters.AddWithValue("@v", v)
        Dim table As New DataTable
        da.Fill(table)
        Return table.Rows(0)
    End Function

    Function Rights(user As String) As Object()
        Return Row("select can_add,can_edit,can_del,can_close,can_move,can_useapp from fusers where fuser=@v", user).ItemArray
    End Function

    Function Boxes(form As per_admin) As Object()
        Return {form.chk_add.Checked, form.chk_edit.Checked, form.chk_del.Checked, form.chk_close.Checked, form.chk_move.Checked, form.chk_useapp.Checked}
    End Function

    ''' <summary>Signs in as admin and opens per_admin with main_form's button.</summary>
    Function OpenPerAdmin() As per_admin
        SignIn("admin")
        Assert.IsNull(Answer(AddressOf My.Forms.main_form.btn_admin.PerformClick))
        Return My.Forms.per_admin
    End Function
End Module
