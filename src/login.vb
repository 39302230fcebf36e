''' <summary>
''' Lets in only a name whose fusers row has can_useapp=1: with no such row it shows a refusal and
''' stays, otherwise it stores the name in fusername, shows main_form and hides itself.
''' </summary>
Public Class login

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sql As String = "select * from fusers where fuser=@fuser and can_useapp=1"
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@fuser", txt_user.Text)
        da.Fill(ds, "fusers")
        If Me.BindingContext(ds, "fusers").Count = 0 Then
            MsgBox("لايوجد تصريح بتشغيل البرنامج", MsgBoxStyle.Exclamation, "لايوجد تصريح")
        Else
            fusername = txt_user.Text
            main_form.Show()
            Me.Hide()
        End If
    End Sub
End Class
