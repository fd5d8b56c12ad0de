' A form that records a company's database path against this machine's network address. On load,
' the address comes from the MacAddress helper. Search looks up the company's registered uid,
' username and distributor type and fills the fields. Submit checks the required fields, then
' replaces any status-0 dbpath row for the company with a new one inside a single transaction.
Imports System.Data.SqlClient
Public Class ModifyDatabase3
    Dim ma As New MacAddress
    Dim con As New connectionclass
    Dim trans As SqlTransaction
    ''' <summary>
    ''' This connection is a form-level field reused by each Submit click. Submit opens it, then
    ''' closes it after the commit or after an error.
    ''' </summary>
    Dim cn As New SqlConnection(selectcom_name.cnstr)
    Private Sub ModifyDatabase3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblMacid.Text = ma.getMacAddress
    End Sub

    Private Sub bntsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntsubmit.Click
        ' Fields are checked in order and only the first empty one is reported. The database is
        ' not touched until every check passes.
        If txtcompany.Text.Trim = "" Then
            MsgBox(" please Enter company", MsgBoxStyle.Information, "company")
        ElseIf txtdbpath.Text.Trim = "" Then
            MsgBox("please Enter dbpath", MsgBoxStyle.Information, "dbpath")
        ElseIf txtUid.Text.Trim = "" Then
            MsgBox("please Enter Uid", MsgBoxStyle.Information, "Uid")

        ElseIf cboDistributer.Text.Trim = "" Then
            MsgBox("please Enter Distributer", MsgBoxStyle.Information, "Distributer")
        ElseIf cboDistributer.Text.Trim = "" Then
            MsgBox("please Enter Distributer type", MsgBoxStyle.Information, "Distributer")

        Else
            Try
                cn.Open()
                trans = cn.BeginTransaction
                ' The check and the delete use the same trimmed, upper-cased company value, so the
                ' delete runs only when a matching row was found. With no match, only the insert
                ' runs.
                Dim cmdchk As New SqlCommand("Select * from dbpath where company=@company and status=0", cn, trans)
                cmdchk.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = txtcompany.Text.Trim.ToUpper
                Dim chkRead As SqlDataReader
                Dim chk As Integer = 0
                Dim delt As Integer
                chkRead = cmdchk.ExecuteReader
                If chkRead.HasRows = True Then
                    chk = 1
                Else
                    chk = 0
                End If
                ' The reader has to be closed before the delete or insert runs on this connection,
                ' because a SqlConnection allows one open reader by default.
                chkRead.Close()
                If chk = 1 Then
                    'delete
                    Dim cmddelete As New SqlCommand("delete from dbpath where company=@company and status=0", cn, trans)
                    cmddelete.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = txtcompany.Text.Trim.ToUpper
                    delt = cmddelete.ExecuteNonQuery
                End If
                'insert
                Dim count As Integer
                Dim cmdin As New SqlCommand("Insert into dbpath(dbpath,company,distributertype,exicutive,macid,uid) values(@dbpath,@company,@distributertype,@username,@macid,@uid)", cn, trans)
                ' The dbpath and uid are stored exactly as typed. The company, distributor and
                ' executive values are trimmed and upper-cased.
                cmdin.Parameters.Add("@dbpath", SqlDbType.VarChar, 1500).Value = txtdbpath.Text
                cmdin.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = txtcompany.Text.Trim.ToUpper
                cmdin.Parameters.Add("@distributertype", SqlDbType.VarChar, 500).Value = cboDistributer.Text.Trim.ToUpper
                cmdin.Parameters.Add("@username", SqlDbType.VarChar, 500).Value = cboExicutive.Text.Trim.ToUpper
                cmdin.Parameters.Add("@macid", SqlDbType.VarChar, 500).Value = lblMacid.Text
                cmdin.Parameters.Add("@uid", SqlDbType.VarChar, 500).Value = txtUid.Text
                count = cmdin.ExecuteNonQuery
                ' The commit happens only when exactly one row was inserted, so the delete and the
                ' insert take effect together.
                If count = 1 Then
                    MsgBox("Inserted successfully")
                    trans.Commit()
                    cn.Close()
                End If

            Catch ex As Exception
                ' Rollback is attempted only while the transaction still has a connection, that
                ' is, before it has been committed or rolled back.
                If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
                MsgBox(ex.Message)

                cn.Close()
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Resolves the company chosen on the SelectCompany form to a uid, then reads that uid's
    ''' status-0 registration row. If several rows match, the last one read fills the fields. If
    ''' none match, the fields keep their current text.
    ''' </summary>
    Public Sub fetchuid()
        Dim conn As New SelectCompany
        Dim company As String
        company = SelectCompany.cmbcompany.Text.Trim.ToUpper
        Dim uid As String = conn.fetchuid(company)
        Dim cmd As New SqlCommand("select uid,username,distributertype from regtable where status=0 and uid=@uid", con.onlinecon)
        cmd.Parameters.Add("@uid", SqlDbType.VarChar, 250).Value = uid
        ' onlinecon is opened only when it is closed, so a connection already open is reused. It
        ' is closed after reading.
        If con.onlinecon.State = ConnectionState.Closed Then
            con.onlinecon.Open()
        End If
        Dim RD As SqlDataReader
        RD = cmd.ExecuteReader
        Do While RD.Read
            cboDistributer.Text = RD(2)
            cboExicutive.Text = RD(1)
            txtUid.Text = RD(0)

        Loop
        RD.Close()
        con.onlinecon.Close()
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        fetchuid()
    End Sub

    Private Sub cboExicutive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExicutive.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter moves focus from company to dbpath, then from dbpath to Search. A user can type both
    ''' values and press Enter to reach the lookup.
    ''' </summary>
    Private Sub txtcompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcompany.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtdbpath.Focus()
        End If
    End Sub

    Private Sub txtdbpath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtdbpath.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSearch.Focus()
        End If
    End Sub
End Class
