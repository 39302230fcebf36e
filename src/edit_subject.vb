''' <summary>
''' Writes the edited title and body back to the forums row whose tid is in lblid, copies them onto
''' main_form, and shows main_form again whenever this form closes.
''' </summary>
Public Class edit_subject

    Private Sub edit_subject_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main_form.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim updatecm As New SqlClient.SqlCommand("update forums set title=@title,subject=@subject where tid=@tid", con)
            updatecm.Parameters.AddWithValue("@title", title.Text)
            updatecm.Parameters.AddWithValue("@subject", txtbody.Text)
            ' CInt throws on text that is not a number, such as an empty lblid; the Catch then
            ' shows that error and no row is updated.
            updatecm.Parameters.AddWithValue("@tid", CInt(lblid.Text))
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.Open()
            updatecm.ExecuteNonQuery()
            ' main_form loads forums once, so it is given the saved text as btn_edit gave it here.
            main_form.txt_title.Text = title.Text
            main_form.txt_body.Text = txtbody.Text
            MsgBox("تم الحفظ")
        Catch ex As Exception
            MsgBox(Err.Description)
        Finally
            con.Close()
        End Try
    End Sub
End Class
