' Shows the company's current package, compares it with the package in the online registration
' table, and lets the user upgrade the package and save a GST setting. Local data comes from
' company_master and COMPANYMASTER through con.dupcon, and online data comes from regtable through
' con.onlinecon. The regtable queries use the value sc.fetchuid gives for the company chosen in
' SelectCompany. On load the form shows the activation button only when the two packages differ
' and the local one is STAMPING, and it enables the GST combo only when the online gst column is
' YES. Most queries open the shared connection only if it is closed and close it when they finish.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Friend Class Activation1
    Dim con As New connectionclass
    Dim fy As New Finantialclass
    Dim com As New companyregisteration
    Dim macadd As New MacAddress
    Dim sc As New SelectCompany

    ''' <summary>
    ''' Returns the package of the last matching row, or Nothing when no row matches.
    ''' </summary>
    Public Function selectpackage() As String
        Dim company As String
        Dim cmd1 As SqlCommand
        cmd1 = New SqlCommand("Select package from company_master where company=@company ", con.dupcon)
        cmd1.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = com.fetch_company
        Dim dr As SqlDataReader
        If con.dupcon().State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd1.ExecuteReader
        If dr.HasRows = True Then
            While dr.Read
                company = dr.Item(0)
            End While
            dr.Close()

        Else
        End If
        con.dupcon.Close()
        Return company

    End Function
    ''' <summary>
    ''' Returns the number of rows updated, which is 0 when no company_master row has this company
    ''' name.
    ''' </summary>
    Public Function UpdatePackage(ByVal package As String) As Integer
        Dim cmd As New SqlCommand("update company_master set package=@package where company=@company", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = com.fetch_company
        cmd.Parameters.Add("@package", SqlDbType.VarChar, 250).Value = "FULL PACK"

        If con.dupcon().State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    Private Sub Activation1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblMsg.Text = selectpackage()

        ' Maps the stored value to a display name: for example, STAMPING shows as SERVICE PACK,
        ' and any other value, including an empty one, shows as FULLPACK.
        lblMsg.Text = IIf(lblMsg.Text = "STAMPING", "SERVICE PACK", "FULLPACK")

        lblMsg.Text = "Your Current Package is " + lblMsg.Text

        ' In VB a Nothing string compares equal to "", so both a missing package and an empty
        ' package lead to the message.
        If OnlineStatus() <> Nothing Then
            If OnlineStatus() <> selectpackage() Then
                If UCase(selectpackage()) = "STAMPING" Then
                    btnActivatepackage.Visible = True
                End If

            End If
        Else
            MsgBox("Can't Find the Online Status. Please Check The Internet Connection ", MsgBoxStyle.Critical)

        End If
        Cbogst.SelectedIndex = 0
        ' An empty result (no regtable row, or a failed query) is not YES, so the combo keeps its
        ' designer-set Enabled state.
        Dim a As String = loadgst_online()
        If a.ToUpper = "YES" Then
            Cbogst.Enabled = True
        Else
        End If
        ' Must run after the Enabled decision above, because loadexistingsettings branches on
        ' Cbogst.Enabled.
        loadexistingsettings()
    End Sub
    Function fetchsettings() As System.Data.DataTable
        Dim dt As New System.Data.DataTable
        Dim da As New SqlDataAdapter("select gst_status from COMPANYMASTER WHERE (Company = @company)", con.dupcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = com.fetch_company
        If con.dupcon().State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' The result is YES only when the combo is enabled and the stored value is exactly YES; NULL,
    ''' any other value, or a disabled combo all give NO. It expects fetchsettings to return at
    ''' least one row.
    ''' </summary>
    Function loadexistingsettings()
        Dim dt As New DataTable
        dt = fetchsettings()
        If Cbogst.Enabled Then
            If IsDBNull(dt.Rows(0).Item(0)) = True Then
                Cbogst.Text = "NO"
            Else
                If dt.Rows(0).Item(0) <> "YES" Then
                    Cbogst.Text = "NO"
                Else
                    Cbogst.Text = "YES"
                End If
            End If
        Else
            Cbogst.Text = "NO"
        End If
        Return 0
    End Function
    ''' <summary>
    ''' A NULL gst becomes "NO", a missing row leaves "", and if the query throws, a message is
    ''' shown and the current value is returned.
    ''' </summary>
    Public Function loadgst_online() As String
        Dim namee As String = ""
        Dim company As String = SelectCompany.cmbcompany.Text.Trim.ToUpper
        Try
            Dim da As SqlDataAdapter
            da = New SqlDataAdapter("select gst from regtable where uid=@uid ", con.onlinecon)
            da.SelectCommand.Parameters.Add("@uid", SqlDbType.VarChar, 500).Value = sc.fetchuid(company)
            If con.onlinecon().State = ConnectionState.Closed Then
                con.onlinecon.Open()
            End If
            Dim dt As DataTable
            dt = New DataTable
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                If IsDBNull(dt.Rows(0).Item(0)) = False Then
                    namee = dt.Rows(0).Item(0)
                Else
                    namee = "NO"
                End If
            End If

            con.onlinecon.Close()
        Catch ex As Exception
            MsgBox("check internet connection")
        End Try
        Return namee
    End Function

    ''' <summary>
    ''' The last row read wins; the result is Nothing when no row matches or the query throws.
    ''' </summary>
    Public Function OnlineStatus() As String
        Dim package As String
        Try
            Dim cmddwn As SqlCommand
            Dim dr As SqlDataReader
            Dim company = SelectCompany.cmbcompany.Text.Trim.ToUpper
            Dim uid As String = sc.fetchuid(company)
            cmddwn = New SqlCommand("select package from regtable where  UID=@UID ", con.onlinecon)
            cmddwn.Parameters.Add("@UID", SqlDbType.VarChar, 150).Value = uid
            If con.onlinecon().State = ConnectionState.Closed Then
                con.onlinecon.Open()
            End If
            dr = cmddwn.ExecuteReader
            If dr.HasRows = True Then
                While dr.Read
                    package = dr.Item(0)
                End While
            End If
            dr.Close()

        Catch ex As Exception
            MsgBox("check internet connection")
        End Try
        Return package
    End Function
    ''' <summary>
    ''' Sets package to 0 for every menu outside ids 1–10, then sets view_shortcut for user -1.
    ''' </summary>
    Public Function Update_Admin_Menus_By_Package() As Integer
        Dim i As Integer = 0
        Try
            Dim cmd As New SqlCommand("UPDATE USER_MENUS SET package = 0 WHERE   (menu_id not IN (1,2,3,4,5,6,7,8,9,10 ))", con.dupcon)
            Dim cmd1 As New SqlCommand("UPDATE USERs SET view_shortcut=1 WHERE userid=-1", con.dupcon)
            If con.dupcon().State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            i = cmd.ExecuteNonQuery
            ' i is overwritten, so the returned count comes from the USERs update only; it is 0
            ' unless a row with userid -1 exists.
            i = cmd1.ExecuteNonQuery() ' user under admin has default shortcut view
            con.dupcon.Close()
            Return i
        Catch ex As Exception
            con.dupcon.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            ' Exit Function returns the function's default value, 0, so the caller reports a
            ' failure.
            Exit Function
        End Try
       
    End Function
    Private Sub btnActivatepackage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivatepackage.Click
        ' The form closes only after the package row was updated; if no row changed, nothing is
        ' shown and the form stays open.
        If UpdatePackage("FULL PACK") > 0 Then

            If Update_Admin_Menus_By_Package() > 0 Then
                MsgBox("Package Updated Successfully", MsgBoxStyle.Information)
            Else
                MsgBox("An Error Occured Please Try again After some Time", MsgBoxStyle.Critical, "Sorry")
            End If
            Me.Close()
        End If
    End Sub
    Private Sub btnupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnupdate.Click
        Dim cmd As SqlCommand
        
        cmd = New SqlCommand("UPDATE  COMPANYMASTER SET gst_status=@gst_status WHERE (Company = @company)", con.dupcon)
        ' The text is trimmed and uppercased so that loadexistingsettings, which tests for exactly
        ' YES, recognises it.
        cmd.Parameters.Add("@gst_status", SqlDbType.VarChar, 100).Value = Cbogst.Text.Trim.ToUpper
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = com.fetch_company

        If con.dupcon().State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery
        ' Success is reported only when exactly one company row changed.
        If i = 1 Then
            MsgBox("The Tax settings Updated successfully")
        End If
        
    End Sub
End Class
