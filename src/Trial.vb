' Shows how far a trial period has run, using dates in a local demo-limit table, and lets the user
' continue, quit or try to purchase. On load it reads the start and expiry dates, sets the
' progress bar to the trial length, and shows either an expiry notice or the days left. Purchase
' looks up the selected company's UID and checks a status string. It then queries an online
' registration table. A DEMO entry copies the online stop date into the local table through
' insrtdatelimit, while any other software type activates the software.
Imports System.Data.SqlClient
Public Class Trial
    Dim con As New connectionclass
    Dim op As New operations
    Dim com As New companyregisteration
    Dim macadd As New MacAddress
    Dim sc As New SelectCompany
    Private Sub Trial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only rows with status 0 are read, and each row overwrites the bar and the message, so
        ' the last row read decides what is shown.
        Dim adapter As New SqlDataAdapter("SELECT limit,expdate,startdate FROM DEMOLIMIT1 where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim reader As SqlDataReader
        Dim trialdays As Integer
        Dim dct As Integer
        reader = adapter.SelectCommand.ExecuteReader()
        con.dupcon.Close()
        Try
            While reader.Read = True
                ' Column 1 is expdate and column 2 is startdate, so a trial from the 1st to the
                ' 31st gives 30 days.
                Dim ds As TimeSpan = Convert.ToDateTime(reader(1)) - Convert.ToDateTime(reader(2))
                trialdays = Convert.ToInt32(ds.Days)
                pb.Maximum = trialdays
                ' On the expiry day itself Today is not greater, so the else branch runs and shows
                ' 0 days remaining.
                If Date.Today > Convert.ToDateTime(reader(1)) Then
                    lblMsg.Text = "Your Trial Software version is expired on :" & Convert.ToDateTime(reader(1)).ToShortDateString & vbNewLine & ". Please Purchase the Original Version.."
                    dct = 1
                    pb.Value = trialdays
                Else
                    Dim dr As TimeSpan = Convert.ToDateTime(reader(1)) - Date.Today
                    ' The bar shows days used: a 30-day trial with 10 days left gives 20. If Today
                    ' is before startdate the value exceeds the maximum, the ProgressBar throws,
                    ' and the catch below asks the user to check the system date.
                    pb.Value = trialdays - dr.Days

                    lblMsg.Text = "Remaining " & (Convert.ToDateTime(reader(1)) - Date.Today).Days & " Days to Expire This Software." & vbNewLine & "Please Purchase the Original Software to Enjoy Full Features"
                End If
            End While
        Catch ex As Exception
            ' Any exception while reading hides both this form and master.
            Me.Hide()
            master.Hide()
            MsgBox("Check Your System Date")
        End Try

    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Me.Hide()
    End Sub

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        ' The trimmed, upper-cased company name from SelectCompany's combo box is the key for the
        ' UID lookup.
        Dim cmpnm As String = SelectCompany.cmbcompany.Text.Trim.ToUpper
        Dim uid As String = sc.fetchuid(cmpnm)
        Dim exist As String = op.checktextilestatus()
        ' Nothing happens unless the status check returns the exact string "False".
        If exist = "False" Then
            Try
                Dim con As New connectionclass
                Dim cmd As New SqlDataAdapter("SELECT Softtype,RecordLimit,StopDate FROM RegTable where  UID=@uid", con.onlinecon)
                cmd.SelectCommand.Parameters.Add("@uid", SqlDbType.VarChar, 150).Value = uid
                If con.onlinecon.State = ConnectionState.Closed Then
                    con.onlinecon.Open()
                End If
                Dim reader As SqlDataReader
                reader = cmd.SelectCommand.ExecuteReader
                con.onlinecon.Close()

                If reader.HasRows = True Then
                    While reader.Read = True
                        If reader.Item(0) = "DEMO" Then
                            MsgBox("Please Contact our Customer care Exicutive to Purchase the software")
                            ' A stop date equal to today already counts as expired here, unlike in
                            ' Trial_Load.
                            If Date.Today >= reader.Item(2) Then
                                MsgBox("Your Trial software expired on" & reader.Item(2) & ". Please Instal the Original Version", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Trial ")
                                System.Diagnostics.Process.Start("http://www.vendor.example")
                                master.Close()
                            Else
                                ' The UPDATE has no WHERE clause, so every local DEMOLIMIT1 row
                                ' takes the online stop date, and the next load counts days
                                ' against it.
                                insrtdatelimit(Convert.ToDateTime(reader.Item(2)))

                                MsgBox("Remaining " & (Convert.ToDateTime(reader.Item(2)) - Date.Today).Days & " Days to expire this software. Please instal the original to enjoy full features")
                                System.Diagnostics.Process.Start("http://www.vendor.example")
                            End If

                        Else
                            Me.op.activatesoftware()

                            Me.Hide()

                        End If
                    End While
                Else
                    ' A UID with no registration row closes master.
                    MsgBox("This is not a registered company")
                    master.Close()
                End If

            Catch ex As Exception
                ' Any failure in the online lookup is reported as a connection problem and closes
                ' master.
                MsgBox("Please check your Internet connection to Activate the software")
                master.Close()
            End Try
        End If

    End Sub
    Public Function insrtdatelimit(ByVal expdate As Date)
        Dim cmdc As New SqlCommand("update DEMOLIMIT1 set expdate=@expdate", con.dupcon)
        cmdc.Parameters.Add("@expdate", SqlDbType.DateTime, 45).Value = expdate
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' An UPDATE returns no result set, so ExecuteScalar gives Nothing and io becomes 0.
        Dim io As Integer = cmdc.ExecuteScalar
        con.dupcon.Close()
        Return io
    End Function
    Private Sub btnquit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnquit.Click
        ' Quit hides master as well as this form instead of closing them.
        Me.Hide()
        master.Hide()
    End Sub

End Class
