Imports System.Data.SqlClient
''' <summary>
''' Sign-in accounts: a row of LOGIN (user name, password, role) that login checks. Delete sets
''' STATUS=1, so the account can no longer sign in.
''' </summary>
Public Class usercreation
    Dim con As New connectionclass

    Private Sub usercreation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 1 is the default role on load, and clear at 235 returns to the same item after a
        ' save or delete, so the role shown next is always that one unless the user changes it.
        cborole.SelectedIndex = 1
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtusername.Text.Trim = "" Then
            MsgBox("Please enter user name", MsgBoxStyle.Information, "User Name")
            txtusername.Focus()
        ElseIf txtpassword.Text.Trim = "" Then
            MsgBox("Please enter password", MsgBoxStyle.Information, "Password")
            txtpassword.Focus()
        ElseIf txtpassword.Text <> txtconfirm.Text Then
            MsgBox("Passwords do not match", MsgBoxStyle.Information, "Password")
            txtconfirm.Clear()
            txtconfirm.Focus()
        Else
            Try
                ' The duplicate check compares upper() of both names and counts only STATUS=0
                ' rows. Example: an active "Admin" blocks "admin", but a name whose account was
                ' deleted (STATUS=1) can be created again.
                Dim cmd As New SqlCommand("select count(*) from LOGIN where upper(USERNAME)=upper(@username) and STATUS=0", con.dupcon)
                cmd.Parameters.Add("@username", SqlDbType.VarChar, 50).Value = txtusername.Text.Trim
                ' The next line closes the connection this command used, so con.dupcon is called
                ' again for the insert; both commands need it to hand back an open connection, or
                ' ExecuteScalar and ExecuteNonQuery throw.
                Dim n As Integer = cmd.ExecuteScalar
                cmd.Connection.Close()
                If n > 0 Then
                    MsgBox("User name already exists", MsgBoxStyle.Exclamation, "Change Name")
                    txtusername.Focus()
                    Exit Sub
                End If
                cmd = New SqlCommand("insert into LOGIN(USERNAME,PASSWORD,role) values(@username,@password,@role)", con.dupcon)
                cmd.Parameters.Add("@username", SqlDbType.VarChar, 50).Value = txtusername.Text.Trim
                cmd.Parameters.Add("@password", SqlDbType.VarChar, 50).Value = txtpassword.Text.Trim
                cmd.Parameters.Add("@role", SqlDbType.VarChar, 50).Value = cborole.Text
                ' Success is shown and the inputs cleared only when exactly one row is inserted;
                ' otherwise the typed values stay.
                If cmd.ExecuteNonQuery() = 1 Then
                    MsgBox("User created successfully", MsgBoxStyle.Information, "Create User")
                    clear()
                End If
                cmd.Connection.Close()
            Catch ex As SqlException
                Me.Close()
                login.Show()
            End Try
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If txtusername.Text.Trim = "" Then
            MsgBox("Please enter user name", MsgBoxStyle.Information, "User Name")
            txtusername.Focus()
        ElseIf MsgBox("Do you want to delete the user " & txtusername.Text.Trim & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Try
                ' Unlike the duplicate check, this matches USERNAME by plain equality. Only
                ' STATUS=0 rows change, so deleting the same name twice reports "User not found"
                ' the second time.
                Dim cmd As New SqlCommand("update LOGIN set STATUS=1 where USERNAME=@username and STATUS=0", con.dupcon)
                cmd.Parameters.Add("@username", SqlDbType.VarChar, 50).Value = txtusername.Text.Trim
                If cmd.ExecuteNonQuery() > 0 Then
                    MsgBox("User deleted", MsgBoxStyle.Information, "Create User")
                    clear()
                Else
                    MsgBox("User not found", MsgBoxStyle.Information, "Create User")
                End If
                cmd.Connection.Close()
            Catch ex As SqlException
                Me.Close()
                login.Show()
            End Try
        End If
    End Sub

    Private Sub clear()
        txtusername.Clear()
        txtpassword.Clear()
        txtconfirm.Clear()
        cborole.SelectedIndex = 1
        txtusername.Focus()
    End Sub
End Class
