Imports System.IO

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
        Return "Data Source=.\SQLEXPRESS;Integrated Security=True;Connect Timeout=30;User Instance=True;AttachDbFilename=" & DbDir & "\" & company & ".mdf"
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

    ''' <summary>Fills the registration screen as a new user would and submits it.</summary>
    Public Sub Register(company As String)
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
            .opt1.Checked = True
            .bntsubmit.PerformClick()
        End With
        registered.Add(company)
    End Sub

    ''' <summary>Go on Select Company for the company, then sign in.</summary>
    Public Sub SelectAndSignIn(company As String, user As String, password As String)
        F.master1.Dispose()
        F.ContolPanel.Dispose()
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
