''' <summary>
''' Main forum screen: on load it fills a dataset from the forums table and binds the tid, subject,
''' title and typer columns to four controls, so they all show the same current row. Each action
''' button runs the same gate: it queries fusers for a row that matches the shared fusername and has
''' a given flag column set to 1. If no row matches, it shows an Arabic refusal message; otherwise
''' it continues. The admin, add and edit buttons open another form and hide this one, while closing
''' this form ends the whole application. The shared connection con must exist before any of these
''' handlers run.
''' </summary>
Public Class main_form

    Private Sub btn_admin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_admin.Click
        ' Only rows whose tid equals 1 pass this gate, whatever other flags the user has.
        Dim sql As String = "select * from fusers where fuser=@fuser and tid=1"
        Dim da As New SqlClient.SqlDataAdapter(sql, con)
        ' If fusername is Nothing, an empty string is sent instead, so the parameter always
        ' carries a value.
        da.SelectCommand.Parameters.AddWithValue("@fuser", If(fusername, ""))
        Dim ds As New DataSet
        da.Fill(ds, "fusers")
        ' The count is the number of rows Fill put into the fusers table. For example, a user with
        ' no tid=1 row gives 0 and is refused.
        If Me.BindingContext(ds, "fusers").Count = 0 Then
            MsgBox("لايوجد تصريح بدخول نموذج ادارة الصلاحيات", MsgBoxStyle.Exclamation, "لايوجد تصريح")
        Else
            per_admin.Show()
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' End stops the process outright, which also closes forms that were only hidden by Me.Hide.
    ''' </summary>
    Private Sub main_form_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    Private Sub main_form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim sql As String = "select * from forums"
            Dim ds As New DataSet
            Dim da As New SqlClient.SqlDataAdapter(sql, con)
            da.Fill(ds, "forums")
            ' All four bindings use the same dataset and table path, so they share one currency
            ' manager and move together.
            lbl_id.DataBindings.Add("text", ds, "forums.tid")
            txt_body.DataBindings.Add("text", ds, "forums.subject")
            txt_title.DataBindings.Add("text", ds, "forums.title")
            typer.DataBindings.Add("text", ds, "forums.typer")
        Catch ex As Exception
            ' Any failure in the query or the bindings is only reported, and the form stays open
            ' with whatever was bound so far.
            MsgBox(Err.Description, MsgBoxStyle.Critical, "")
        End Try
    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        Dim sql As String = "select * from fusers where fuser=@fuser and can_add=1"
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@fuser", If(fusername, ""))
        da.Fill(ds, "fusers")
        If Me.BindingContext(ds, "fusers").Count = 0 Then
            MsgBox("لايوجد تصريح بالاضافة", MsgBoxStyle.Exclamation, "لايوجد تصريح")
        Else
            add_subject.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        Dim sql As String = "select * from fusers where fuser=@fuser and can_edit=1"
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@fuser", If(fusername, ""))
        da.Fill(ds, "fusers")
        If Me.BindingContext(ds, "fusers").Count = 0 Then
            MsgBox("لايوجد تصريح بالتعديل", MsgBoxStyle.Exclamation, "لايوجد تصريح")
        Else
            ' The edit form gets the values now shown on screen, including the bound tid in lblid,
            ' rather than a reference to this form's dataset.
            edit_subject.title.Text = txt_title.Text
            edit_subject.txtbody.Text = txt_body.Text
            edit_subject.lblid.Text = lbl_id.Text
            edit_subject.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub btn_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_del.Click
        Dim sql As String = "select * from fusers where fuser=@fuser and can_del=1"
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@fuser", If(fusername, ""))
        da.Fill(ds, "fusers")
        If Me.BindingContext(ds, "fusers").Count = 0 Then
            MsgBox("لايوجد تصريح بالحذف", MsgBoxStyle.Exclamation, "لايوجد تصريح")
        Else
            MsgBox("you can")
        End If
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Dim sql As String = "select * from fusers where fuser=@fuser and can_close=1"
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@fuser", If(fusername, ""))
        da.Fill(ds, "fusers")
        If Me.BindingContext(ds, "fusers").Count = 0 Then
            MsgBox("لايوجد تصريح بالاغلاق", MsgBoxStyle.Exclamation, "لايوجد تصريح")
        Else
            MsgBox("you can")
        End If
    End Sub

    Private Sub btn_move_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_move.Click
        ' This uses the same gate pattern as the other buttons, keyed on the can_move flag.
        Dim sql As String = "select * from fusers where fuser=@fuser and can_move=1"
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@fuser", If(fusername, ""))
        da.Fill(ds, "fusers")
        If Me.BindingContext(ds, "fusers").Count = 0 Then
            MsgBox("لايوجد تصريح بالنقل", MsgBoxStyle.Exclamation, "لايوجد تصريح")
        Else
            MsgBox("you can")
        End If
    End Sub
End Class
