''' <summary>
''' Adds a forums row from the title and body boxes, naming the signed-in fusername as its typer,
''' and shows main_form again whenever this form closes.
''' </summary>
Public Class add_subject

    Private Sub add_subject_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main_form.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim insertcm As New SqlClient.SqlCommand("insert into forums (title,subject,typer) values (@title,@subject,@typer)", con)
            insertcm.Parameters.AddWithValue("@title", txt_title.Text)
            insertcm.Parameters.AddWithValue("@subject", txt_body.Text)
            insertcm.Parameters.AddWithValue("@typer", fusername)
            ' Open throws on a connection that is already open, so a con left open elsewhere is
            ' closed first; Finally closes it again after success or failure.
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.Open()
            insertcm.ExecuteNonQuery()
            MsgBox("تم الحفظ")
        Catch ex As Exception
            MsgBox(Err.Description)
        Finally
            con.Close()
        End Try
    End Sub
End Class
