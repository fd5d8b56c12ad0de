Imports System.Data.SqlClient
''' <summary>
''' Sign-in for the selected company. The name and password are checked against LOGIN; the
''' role goes to user and to the privilage fields, the name to the lblUser labels that the menus
''' read their rights from. Trial opens over master while the copy is not activated.
''' </summary>
Public Class login
    Dim con As New connectionclass
    Dim op As New operations
    Public user As String

    Private Sub btnlogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlogin.Click
        If Txt_user.Text.Trim = "" Then
            MsgBox("Please enter user name", MsgBoxStyle.Information, "Login")
            Txt_user.Focus()
            Exit Sub
        End If
        Dim dt As New DataTable
        Try
            Dim cn As SqlConnection = con.dupcon
            Dim da As New SqlDataAdapter("select role from LOGIN where USERNAME=@username and PASSWORD=@password and STATUS=0", cn)
            da.SelectCommand.Parameters.Add("@username", SqlDbType.VarChar, 50).Value = Txt_user.Text.Trim
            da.SelectCommand.Parameters.Add("@password", SqlDbType.VarChar, 50).Value = Txt_pwd.Text
            da.Fill(dt)
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If dt.Rows.Count = 0 Then
            MsgBox("Invalid user name or password", MsgBoxStyle.Critical, "Login")
            Txt_pwd.Text = ""
            Txt_pwd.Focus()
            Exit Sub
        End If
        user = dt.Rows(0)(0).ToString
        master.lblUser.Text = Txt_user.Text.Trim
        master1.lblUser.Text = Txt_user.Text.Trim
        master2.lblUser.Text = Txt_user.Text.Trim
        master.privilage = user
        master1.privilage = user
        Me.Hide()
        master.Show()
        If op.checktextilestatus() <> "True" Then
            Trial.Show()
        End If
    End Sub

    Private Sub Txt_user_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_user.KeyDown
        If e.KeyCode = Keys.Enter Then
            Txt_pwd.Focus()
        End If
    End Sub

    Private Sub Txt_pwd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_pwd.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnlogin.PerformClick()
        End If
    End Sub
End Class
