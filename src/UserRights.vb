Imports System.Data.SqlClient
''' <summary>
''' Users and their rights (User Status > Create User). A user is a USERS row holding the master and
''' transaction rights, the admin flag and the shortcut flag, and a USER_ROLES row for each menu the
''' user may see; master1 and master2 show only those menus. The sign-in row in LOGIN is kept under
''' the same name and password, so the user can sign in; a new one gets the role Staff, or Super
''' Administrator when Admin is ticked.
''' </summary>
Public Class UserRights
    Dim con As New connectionclass
    ''' <summary>
    ''' 0 while a new user is entered; the USERS id of the user picked from the list otherwise. New
    ''' ids start at 1, so 0 never names a user.
    ''' </summary>
    Dim UserID As Integer
    Dim OldName As String = ""

    Private Sub UserRights_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadUsers()
            LoadMenus()
            clear()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub LoadUsers()
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select userid,username from users order by userid", con.dupcon)
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        dgvUsers.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            dgvUsers.Rows.Add(dt.Rows(i)(0), dt.Rows(i)(1))
        Next
    End Sub

    ''' <summary>
    ''' The menus of the current package (package=0, as companyregisteration.SelectMenus picks them),
    ''' machine menus (master_form 1) first, then spares menus (2).
    ''' </summary>
    Private Sub LoadMenus()
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select menu_id,description,master_form from user_menus where package=0 order by master_form,menu_id", con.dupcon)
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        dgvMenus.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            dgvMenus.Rows.Add(False, dt.Rows(i)(0), dt.Rows(i)(1), IIf(dt.Rows(i)(2) = 1, "Machine", "Spares"))
        Next
    End Sub

    Public Sub clear()
        UserID = 0
        OldName = ""
        txtUserName.Text = ""
        txtPassword.Text = ""
        For Each chk As CheckBox In GroupBox1.Controls
            chk.Checked = False
        Next
        For Each row As DataGridViewRow In dgvMenus.Rows
            row.Cells(0).Value = False
        Next
        dgvUsers.ClearSelection()
        txtUserName.Focus()
    End Sub

    ''' <summary>
    ''' Picking a user loads the rights through clsUserRights and ticks the menus of the user's roles.
    ''' </summary>
    Private Sub dgvUsers_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUsers.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Try
            Dim rights As New clsUserRights
            UserID = dgvUsers.Rows(e.RowIndex).Cells(0).Value
            OldName = dgvUsers.Rows(e.RowIndex).Cells(1).Value.ToString
            rights.SetUserRights(OldName)
            txtUserName.Text = OldName
            txtPassword.Text = rights.UserPassword
            chkMstAdd.Checked = rights.Right_To_Add_Mst
            chkMstMod.Checked = rights.Right_To_Mod_Mst
            chkMstDel.Checked = rights.Right_To_Del_Mst
            chkTrnAdd.Checked = rights.Right_To_Add_Trn
            chkTrnMod.Checked = rights.Right_To_Mod_Trn
            chkTrnDel.Checked = rights.Right_To_Del_Trn
            chkAdmin.Checked = rights.Right_To_Admin
            chkShortcut.Checked = rights.Right_View_ShortCuts
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select menu_id from user_roles where user_id=@user_id", con.dupcon)
            da.SelectCommand.Parameters.Add("@user_id", SqlDbType.Int).Value = UserID
            da.Fill(dt)
            da.SelectCommand.Connection.Close()
            For Each row As DataGridViewRow In dgvMenus.Rows
                row.Cells(0).Value = dt.Select("menu_id=" & Val(row.Cells(1).Value)).Length > 0
            Next
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the user, its roles and its sign-in row in one transaction: a name another user holds
    ''' is refused, and the roles are replaced by the ticked menus.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtUserName.Text.Trim = "" Then
            MsgBox("Please enter user name", MsgBoxStyle.Information, "User Name")
            txtUserName.Focus()
            Exit Sub
        End If
        If txtPassword.Text.Trim = "" Then
            MsgBox("Please enter password", MsgBoxStyle.Information, "Password")
            txtPassword.Focus()
            Exit Sub
        End If
        Dim con1 As New SqlConnection(con.dupconstr)
        Dim trans As SqlTransaction
        Try
            con1.Open()
            trans = con1.BeginTransaction
            Dim cmd As New SqlCommand("select count(*) from users where upper(username)=upper(@username) and userid<>@userid", con1, trans)
            cmd.Parameters.Add("@username", SqlDbType.VarChar, 550).Value = txtUserName.Text.Trim
            cmd.Parameters.Add("@userid", SqlDbType.Int).Value = UserID
            If cmd.ExecuteScalar > 0 Then
                trans.Rollback()
                con1.Close()
                MsgBox("User name already exists", MsgBoxStyle.Exclamation, "Change Name")
                txtUserName.Focus()
                Exit Sub
            End If
            If UserID = 0 Then
                cmd = New SqlCommand("select isnull(max(userid),0)+1 from users where userid>0", con1, trans)
                Dim id As Integer = cmd.ExecuteScalar
                cmd = New SqlCommand("insert into users(userid,username,password,RIGHT_MST_ADD,RIGHT_MST_MOD,RIGHT_MST_DEL,RIGHT_TRN_ADD,RIGHT_TRN_MOD,RIGHT_TRN_DEL,ADMIN,View_shortCut) values(@userid,@username,@password,@mst_add,@mst_mod,@mst_del,@trn_add,@trn_mod,@trn_del,@admin,@shortcut)", con1, trans)
                cmd.Parameters.Add("@userid", SqlDbType.Int).Value = id
                UserID = id
            Else
                cmd = New SqlCommand("update users set username=@username,password=@password,RIGHT_MST_ADD=@mst_add,RIGHT_MST_MOD=@mst_mod,RIGHT_MST_DEL=@mst_del,RIGHT_TRN_ADD=@trn_add,RIGHT_TRN_MOD=@trn_mod,RIGHT_TRN_DEL=@trn_del,ADMIN=@admin,View_shortCut=@shortcut where userid=@userid", con1, trans)
                cmd.Parameters.Add("@userid", SqlDbType.Int).Value = UserID
            End If
            cmd.Parameters.Add("@username", SqlDbType.VarChar, 550).Value = txtUserName.Text.Trim
            cmd.Parameters.Add("@password", SqlDbType.VarChar, 550).Value = txtPassword.Text.Trim
            cmd.Parameters.Add("@mst_add", SqlDbType.Bit).Value = chkMstAdd.Checked
            cmd.Parameters.Add("@mst_mod", SqlDbType.Bit).Value = chkMstMod.Checked
            cmd.Parameters.Add("@mst_del", SqlDbType.Bit).Value = chkMstDel.Checked
            cmd.Parameters.Add("@trn_add", SqlDbType.Bit).Value = chkTrnAdd.Checked
            cmd.Parameters.Add("@trn_mod", SqlDbType.Bit).Value = chkTrnMod.Checked
            cmd.Parameters.Add("@trn_del", SqlDbType.Bit).Value = chkTrnDel.Checked
            cmd.Parameters.Add("@admin", SqlDbType.Bit).Value = chkAdmin.Checked
            cmd.Parameters.Add("@shortcut", SqlDbType.Bit).Value = chkShortcut.Checked
            cmd.ExecuteNonQuery()

            cmd = New SqlCommand("delete from user_roles where user_id=@user_id", con1, trans)
            cmd.Parameters.Add("@user_id", SqlDbType.Int).Value = UserID
            cmd.ExecuteNonQuery()
            For Each row As DataGridViewRow In dgvMenus.Rows
                If row.Cells(0).Value = True Then
                    cmd = New SqlCommand("insert into user_roles(user_id,menu_id) values(@user_id,@menu_id)", con1, trans)
                    cmd.Parameters.Add("@user_id", SqlDbType.Int).Value = UserID
                    cmd.Parameters.Add("@menu_id", SqlDbType.Int).Value = row.Cells(1).Value
                    cmd.ExecuteNonQuery()
                End If
            Next

            ' The sign-in row follows the name and password; its role is set only when it is made.
            cmd = New SqlCommand("update LOGIN set USERNAME=@username,PASSWORD=@password where USERNAME=@oldname and STATUS=0", con1, trans)
            cmd.Parameters.Add("@username", SqlDbType.VarChar, 50).Value = txtUserName.Text.Trim
            cmd.Parameters.Add("@password", SqlDbType.VarChar, 50).Value = txtPassword.Text.Trim
            cmd.Parameters.Add("@oldname", SqlDbType.VarChar, 50).Value = IIf(OldName = "", txtUserName.Text.Trim, OldName)
            If cmd.ExecuteNonQuery() = 0 Then
                cmd = New SqlCommand("insert into LOGIN(USERNAME,PASSWORD,role) values(@username,@password,@role)", con1, trans)
                cmd.Parameters.Add("@username", SqlDbType.VarChar, 50).Value = txtUserName.Text.Trim
                cmd.Parameters.Add("@password", SqlDbType.VarChar, 50).Value = txtPassword.Text.Trim
                cmd.Parameters.Add("@role", SqlDbType.VarChar, 50).Value = IIf(chkAdmin.Checked, "Super Administrator", "Staff")
                cmd.ExecuteNonQuery()
            End If
            trans.Commit()
            con1.Close()
            MsgBox("User saved successfully", MsgBoxStyle.Information, "User Rights")
            LoadUsers()
            clear()
        Catch ex As SqlException
            If UserID > 0 And OldName = "" Then UserID = 0
            trans.Rollback()
            con1.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        clear()
    End Sub
End Class
