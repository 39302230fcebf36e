' Lets an administrator view and change six permission flags for each user in the fusers table.
' Loading fills the combo box with every user name. Each selection change reads that user's flags
' into the check boxes, and the save button writes the boxes back for the selected name. Every
' query goes through the shared connection from Module1, and a user whose row has tid=1 is refused
' before any update.
Imports System.Data.SqlClient
Public Class per_admin

    ''' <summary>
    ''' Shows the main form again when this form closes.
    ''' </summary>
    Private Sub per_admin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main_form.Show()
    End Sub

    Private Sub per_admin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim da As SqlDataAdapter

            Dim sqlstmt As String = "select * from fusers"

            Dim ds As New DataSet
            da = New SqlDataAdapter(sqlstmt, con)
            ds.Clear()
            cmb_users.DataSource = Nothing
            ' Fill opens the shared connection if it is closed and closes it again afterwards, so
            ' no explicit Open is needed here.
            da.Fill(ds, "fusers")
            cmb_users.DisplayMember = "fuser"
            ' The user name is both the text shown and the value. Every later query finds the row
            ' by fuser. It is set before DataSource, whose binding selects the first user.
            cmb_users.ValueMember = "fuser"
            cmb_users.DataSource = ds.Tables("fusers")
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

        ' This runs after the Try block, so the text is cleared even when loading failed.
        cmb_users.Text = ""
    End Sub

    Private Sub cmb_users_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_users.SelectedIndexChanged
        Try
            Dim selecteduser As String = cmb_users.SelectedValue.ToString()
            Dim da As SqlDataAdapter

            ' Only the six flags are selected, and the check boxes bind to them by column name
            ' under the table name fusers.
            Dim sqlstmt As String = "select can_add,can_edit,can_del,can_close,can_move,can_useapp from fusers where fuser=@fuser"

            Dim ds As New DataSet
            da = New SqlDataAdapter(sqlstmt, con)
            da.SelectCommand.Parameters.AddWithValue("@fuser", selecteduser)
            da.Fill(ds, "fusers")
            ' Adding each Binding copies the matching row's value into Checked.
            chk_add.DataBindings.Add(New Binding("checked", ds, "fusers.can_add"))
            chk_del.DataBindings.Add(New Binding("checked", ds, "fusers.can_del"))
            chk_edit.DataBindings.Add(New Binding("checked", ds, "fusers.can_edit"))
            chk_close.DataBindings.Add(New Binding("checked", ds, "fusers.can_close"))
            chk_move.DataBindings.Add(New Binding("checked", ds, "fusers.can_move"))
            chk_useapp.DataBindings.Add(New Binding("checked", ds, "fusers.can_useapp"))

            ' The bindings are removed right away, so the boxes keep the copied values. The next
            ' selection can then bind Checked again without putting a second binding on the same
            ' property, which Windows Forms rejects.
            chk_add.DataBindings.Clear()
            chk_del.DataBindings.Clear()
            chk_edit.DataBindings.Clear()
            chk_close.DataBindings.Clear()
            chk_move.DataBindings.Clear()
            chk_useapp.DataBindings.Clear()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' A matching row with tid=1 marks a protected user. The binding count over the filled
            ' table shows whether such a row was found, and if so the save ends after the warning.
            Dim protectedsql As String = "select * from fusers where fuser=@fuser and tid=1"
            Dim dsprotected As New DataSet
            Dim daprotected As New SqlDataAdapter(protectedsql, con)
            daprotected.SelectCommand.Parameters.AddWithValue("@fuser", cmb_users.SelectedValue.ToString())
            daprotected.Fill(dsprotected, "fusers")
            If Me.BindingContext(dsprotected, "fusers").Count > 0 Then
                MsgBox("هذا العضو محمي من التعديل", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If

            Dim str As String = "select * from fusers"
            Dim da As SqlDataAdapter
            Dim ds As DataSet
            Dim updatecm As SqlCommand


            ds = New DataSet
            da = New SqlDataAdapter(str, con)
            da.Fill(ds, "fusers")
            updatecm = New SqlCommand
            updatecm.Connection = con
            updatecm.CommandType = CommandType.Text
            updatecm.CommandText = "update fusers set can_add=@can_add,can_edit=@can_edit,can_del=@can_del,can_close=@can_close,can_move=@can_move,can_useapp=@can_useapp where fuser=@fuser"
            ' The check box states go in as Boolean flag values, and the user name in the combo
            ' box picks the row to change.
            updatecm.Parameters.AddWithValue("@can_add", chk_add.Checked)
            updatecm.Parameters.AddWithValue("@can_edit", chk_edit.Checked)
            updatecm.Parameters.AddWithValue("@can_del", chk_del.Checked)
            updatecm.Parameters.AddWithValue("@can_close", chk_close.Checked)
            updatecm.Parameters.AddWithValue("@can_move", chk_move.Checked)
            updatecm.Parameters.AddWithValue("@can_useapp", chk_useapp.Checked)
            updatecm.Parameters.AddWithValue("@fuser", cmb_users.SelectedValue.ToString())
            ' Open throws on a connection that is already open, so an open connection is closed
            ' first. Finally closes it again on both success and error.
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.Open()
            updatecm.ExecuteNonQuery()
            da.Update(ds, "fusers")
            MsgBox("تم الحفظ")
        Catch ex As Exception
            MsgBox(Err.Description)
        Finally
            con.Close()
        End Try
    End Sub
End Class
