' Lets the user pick a registered company and switch the application over to that company's
' database. Lookups query the dbpath table over a connection built from selectcom_name's cnstr.
' Each lookup opens the connection only if it is closed and closes it after reading. The Apply
' handler chains these lookups. It normalises the typed name, requires an active dbpath row and
' checks the stored macid against this machine. It then writes the company's connection string to
' three files in the startup folder and hands over to login.
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class SelectCompany
    Dim fc As New Finantialclass
    Dim con As New connectionclass
    Public ServerName As String
    Public package As String
    Public cnc As New selectcom_name
    ''' <summary>
    ''' The selectcom_name instance created above reads ConnectionIdentifier.txt, so this connection
    ''' targets either the local Database3.mdf or DATABASE3 on the named server.
    ''' </summary>
    Dim cn As New SqlConnection(cnc.cnstr)

    Public Sub New()
        InitializeComponent()
        ' The click is wired here because btnapply_Click has no Handles clause, so it runs once
        ' per click.
        AddHandler btnapply.Click, AddressOf btnapply_Click
    End Sub

    Private Sub SelectCompany_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Function fetch_company() As DataTable
        Dim dainward As SqlDataAdapter = New SqlDataAdapter("Select company from dbpath where status=0 ", cn)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim dtinward As New DataTable
        dainward.Fill(dtinward)
        cn.Close()
        Return dtinward
    End Function
    Function fetch_dbpath(ByVal company As String) As DataTable
        Dim dainward As SqlDataAdapter = New SqlDataAdapter("Select dbpath,company,uid from dbpath where  company=@company and  status=0 ", cn)
        dainward.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim dtinward As New DataTable
        dainward.Fill(dtinward)
        cn.Close()
        Return dtinward
    End Function
    ''' <summary>
    ''' Returns the uid of the last matching row, or Nothing when the company has no active row.
    ''' </summary>
    Function fetchuid(ByVal company As String) As String
        Dim cmd As SqlCommand = New SqlCommand("Select uid from dbpath where  company=@company and  status=0 ", cn)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim dr As SqlDataReader = cmd.ExecuteReader
        Try
            While dr.Read
                fetchuid = dr(0)

            End While
        Finally
            dr.Close()
            cn.Close()
        End Try
    End Function


    Private Sub cmbcompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbcompany.TextChanged


    End Sub

    Private Sub cmbcompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbcompany.KeyDown
        ' Enter moves focus to Apply, so a second Enter presses the focused button.
        If (e.KeyCode = Keys.Enter) Then '13 is Keycode of Enter
            btnapply.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Go: finds the company in dbpath, checks that it is bound to this machine, writes its
    ''' connection string to the three connection files and moves on to login. This form and
    ''' selectcom_name are only hidden, because Trial and Activation1 read cmbcompany later.
    ''' </summary>
    Private Sub btnapply_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The name is trimmed and upper-cased before both the lookup and the file name, so " acme"
        ' is looked up as "ACME" and opens ACME.mdf.
        Dim company As String = cmbcompany.Text.Trim.ToUpper
        If company = "" Then
            MsgBox("Please enter company name", MsgBoxStyle.Information, "Company")
            cmbcompany.Focus()
            Exit Sub
        End If
        Dim dt As DataTable = fetch_dbpath(company)
        If dt.Rows.Count = 0 Then
            MsgBox("This company is not registered. Please enter the registered company name", MsgBoxStyle.Information, "Company")
            cmbcompany.Focus()
            Exit Sub
        End If
        Dim macadd As New MacAddress
        ' Rows(0) is present because the check above already found an active dbpath row for this
        ' company. A result of 0 from CheckMacAddress means the stored macid does not match this
        ' machine.
        If macadd.CheckMacAddress(fetch_Companymacid(company).Rows(0)("macid").ToString) = 0 Then
            MsgBox("This company is not registered on this system", MsgBoxStyle.Critical, "Company")
            Exit Sub
        End If
        lbldbpath.Text = dt.Rows(0)("dbpath")
        ' The same string registration used to build the company tables (con1str): the database
        ' file is <folder>\<COMPANY>.mdf. The forms leave their connections open, so the pool is
        ' as large as DATABASE3's (selectcom_name).
        Dim constr As String = "Data Source=.\SQLEXPRESS;Integrated Security=True;Connect Timeout=30;User Instance=True;Max Pool Size=9999;AttachDbFilename=" & lbldbpath.Text & "\" & company & ".mdf"
        ' Each StreamWriter replaces its file's contents, so the three files end up holding only
        ' the new string.
        For Each file As String In New String() {"connectiond.txt", "connection.txt", "connectionduplicate.txt"}
            Dim sw As New System.IO.StreamWriter(Application.StartupPath & "\\" & file)
            sw.Write(constr)
            sw.Close()
        Next
        Me.Hide()
        selectcom_name.Hide()
        ' The login fields are cleared so a previous user's entries are not carried over to the
        ' new company.
        login.Show()
        login.Txt_pwd.Text = ""
        login.Txt_user.Text = ""
        login.Focus()
        login.Txt_user.Focus()
    End Sub
    ''' <summary>
    ''' Unlike the other dbpath lookups, this query does not filter on status.
    ''' </summary>
    Function fetch_dbtype(ByVal company As String) As DataTable
        Dim dainward As SqlDataAdapter = New SqlDataAdapter("select databasetype,datasource from dbpath where company=@company", cn)
        dainward.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim dtinward As New DataTable
        dainward.Fill(dtinward)
        cn.Close()
        Return dtinward
    End Function
    Function fetch_Companydetails() As DataTable
        ' This lookup reads company_master through connectionclass's dupcon rather than the dbpath
        ' connection.
        Dim dainward As SqlDataAdapter = New SqlDataAdapter("select * from company_master where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
        Dim dtinward As New DataTable
        dainward.Fill(dtinward)
        con.dupcon.Close()
        Return dtinward
    End Function
    Function fetch_Companymacid(ByVal company As String) As DataTable
        Dim dainward As SqlDataAdapter = New SqlDataAdapter("select macid from dbpath where company=@company", cn)
        dainward.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim dtinward As New DataTable
        dainward.Fill(dtinward)
        cn.Close()
        Return dtinward
    End Function
End Class
