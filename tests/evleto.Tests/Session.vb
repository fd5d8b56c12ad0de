Imports System.IO
Imports System.Reflection

''' <summary>
''' What every job test starts from, as a user would: a company registered through the registration screen,
''' chosen on Select Company and signed in through login, with the program's default form instances.
''' </summary>
Friend Module Session
    Public ReadOnly Stamp As String = (DateTime.Now.Ticks Mod 100000000).ToString
    Public ReadOnly DbDir As String = "/tmp/evleto-tests/r" & DateTime.Now.Ticks
    Public Const Database3 As String = "Data Source=.;Initial Catalog=DATABASE3;Integrated Security=True"
    Public Const CineView As String = "Data Source=.;Initial Catalog=CineView;Integrated Security=True"
    Private ReadOnly registered As New HashSet(Of String)

    ''' <summary>The program's default form instances.</summary>
    Public ReadOnly Property F As evleto.My.MyProject.MyForms
        Get
            Return evleto.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>The connection string Select Company writes for a company of this run.</summary>
    Public Function Con(company As String) As String
        Return "Data Source=.\SQLEXPRESS;Integrated Security=True;Connect Timeout=30;User Instance=True;Max Pool Size=9999;AttachDbFilename=" & DbDir & "\" & company & ".mdf"
    End Function

    ''' <summary>The first value a query gives on the signed-in company's database (or another connection).</summary>
    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Return ScalarOn(File.ReadAllText(Application.StartupPath & "/connectiond.txt"), sql, values)
    End Function

    Public Function ScalarOn(constr As String, sql As String, ParamArray values() As Object) As Object
        Using c As New SqlConnection(constr)
            c.Open()
            Using cmd As New SqlCommand(sql, c)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Runs statements on the signed-in company's database (or another connection).</summary>
    Public Sub Exec(ParamArray sqls() As String)
        ExecOn(File.ReadAllText(Application.StartupPath & "/connectiond.txt"), sqls)
    End Sub

    Public Sub ExecOn(constr As String, ParamArray sqls() As String)
        Using c As New SqlConnection(constr)
            c.Open()
            For Each q In sqls
                Using cmd As New SqlCommand(q, c) : cmd.ExecuteNonQuery() : End Using
            Next
        End Using
    End Sub

    ''' <summary>A click on a grid cell as the grid raises it (OnCellContentClick unless named).</summary>
    Public Sub Click(grid As DataGridView, row As Integer, col As Object, Optional handler As String = "OnCellContentClick")
        Dim c As Integer = If(TypeOf col Is String, grid.Columns(CStr(col)).Index, CInt(col))
        grid.CurrentCell = grid.Rows(row).Cells(c)
        GetType(DataGridView).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(c, row)})
    End Sub

    ''' <summary>Clicks a grid cell's content (a Select, Pass or Cancel button) as the user does.</summary>
    Public Sub ClickCell(grid As DataGridView, column As String, row As Integer)
        Click(grid, row, column)
    End Sub

    ''' <summary>The cells of a grid's rows in the column, as shown.</summary>
    Public Function Shown(grid As DataGridView, column As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(column).Value & "")).ToArray()
    End Function

    ''' <summary>The signed-in company's cash in hand.</summary>
    Public Function CashInHand() As Double
        Return CDbl(Scalar("select cashinhand from cashstatus where status=0"))
    End Function

    ''' <summary>The index of the first grid row whose cell in the column shows the value, or -1.</summary>
    Public Function RowOf(grid As DataGridView, column As String, value As String) As Integer
        For Each r As DataGridViewRow In grid.Rows
            If Not r.IsNewRow AndAlso (r.Cells(column).Value & "") = value Then Return r.Index
        Next
        Return -1
    End Function

    ''' <summary>A financial year around today, as a new user enters before any job, when the signed-in company has none.</summary>
    Public Sub FinancialYear()
        If CInt(Scalar("select count(*) from Financialyearsettings where status=0 and state=1")) = 0 Then
            Exec("insert into Financialyearsettings(fyear,tyear,status,state) values('" & New Date(Today.Year - 1, 4, 1).ToString("yyyy-MM-dd") & "','" & New Date(Today.Year + 1, 3, 31).ToString("yyyy-MM-dd") & "',0,1)")
        End If
    End Sub

    ''' <summary>Fills the registration screen as a new user would and submits it (Full Pack, or Stamping).</summary>
    Public Sub Register(company As String, Optional fullPack As Boolean = True)
        Directory.CreateDirectory(DbDir)
        F.companyregistrationmaster.Dispose()
        With F.companyregistrationmaster
            .Show()
            .txtcompany.Text = company
            .txtaddress.Text = "MAIN ROAD"
            .txtphone.Text = "0471222333"
            .txtmobile.Text = "9847000000"
            .txtemail.Text = "start@example.com"
            .txtcst.Text = "CST1"
            .txttin.Text = "TIN1"
            .txtGsd_no.Text = "32AAAAA0000A1Z5"
            .txtState.Text = "KERALA"
            .txtscode.Text = "32"
            .txtdbpath.Text = DbDir
            .opt1.Checked = fullPack
            .opt2.Checked = Not fullPack
            .bntsubmit.PerformClick()
        End With
        registered.Add(company)
    End Sub

    ''' <summary>
    ''' Go on Select Company for the company, then sign in. Select Company is shown within selectcom_name,
    ''' which Go hides, as Log Out and Exit show them again.
    ''' </summary>
    Public Sub SelectAndSignIn(company As String, user As String, password As String)
        F.master1 = Nothing
        F.ContolPanel = Nothing
        F.selectcom_name.Show()
        F.SelectCompany.Show()
        F.SelectCompany.cmbcompany.Text = company
        F.SelectCompany.btnapply.PerformClick()
        F.login.Txt_user.Text = user
        F.login.Txt_pwd.Text = password
        F.login.btnlogin.PerformClick()
    End Sub

    ''' <summary>
    ''' The company of this run named <paramref name="name"/> (registered the first time), signed in as the
    ''' administrator past Trial, with master1 (Machine) or master2 (Spares) open.
    ''' </summary>
    Public Sub SignInTo(name As String, Optional spares As Boolean = False)
        Dim company = name & Stamp
        If Not registered.Contains(company) Then Register(company)
        SelectAndSignIn(company, "SuperAdmin", "1")
        F.Trial.Hide()
        If spares Then F.master.rb2.Checked = True Else F.master.rb1.Checked = True
        F.master.btngo.PerformClick()
    End Sub
End Module
