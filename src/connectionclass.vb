' Opens SQL Server connections from connection strings kept in text files beside the executable,
' or from fixed strings for the online and web databases. sqlcon and odbcConnection read
' connectiond.txt and retry with connection.txt on a SqlException. dupcon reads
' connectionduplicate.txt, and its connection feeds getconnstr, which looks up the onlinecon
' column of COMPANYMASTER so that sqlonlinecon can open that database. onlinecon and onlineconstr
' try the server named in OnlineServer.txt and fall back to a local CineView database. Methods
' that return a connection open a new one on each call and leave closing it to the caller.
Imports System.IO
Imports System.Data.Sql
Public Class connectionclass
    Public Function sqlcon() As SqlClient.SqlConnection
        Try
            Dim strr As String
            ' The whole file is the connection string; a missing file raises an IOException, which
            ' the SqlException handler below does not catch.
            Dim sw As New StreamReader(System.Windows.Forms.Application.StartupPath & "\\connectiond.txt")
            strr = sw.ReadToEnd
            sw.Close()
            Dim strcon As New SqlClient.SqlConnection(strr)
            strcon.Open()
            Return strcon
        Catch ex As SqlClient.SqlException
            Dim strr As String
            Dim sw As New StreamReader(System.Windows.Forms.Application.StartupPath & "\\connection.txt")
            strr = sw.ReadToEnd
            sw.Close()
            Dim strcon As New SqlClient.SqlConnection(strr)
            strcon.Open()
            Return strcon
        End Try
    End Function
    Public Function getconnstr() As String
        Try
            Dim onlycont As String
            Dim dt As New DataTable
            Dim strg As String = "select onlinecon from COMPANYMASTER where status=0 "
            ' dupcon is a function, so each call of it opens and returns a separate
            ' connection; it is called once here.
            Dim con As SqlClient.SqlConnection = dupcon()
            ' dupcon returns Nothing when its file or Open fails, so the adapter is never built on
            ' a missing connection.
            If con Is Nothing Then
                Return Nothing
            End If
            Dim da As New SqlClient.SqlDataAdapter(strg, con)
            ' 0 is ConnectionState.Closed.
            If con.State = 0 Then
                con.Open()
            End If
            da.Fill(dt)
            ' With several status=0 companies, only the first row's first column is used; no rows
            ' or a DBNull leaves onlycont unset, so Nothing is returned.
            If dt.Rows.Count > 0 Then
                If Not IsDBNull(dt.Rows(0).Item(0)) Then
                    onlycont = dt.Rows(0).Item(0)
                End If
            End If
            con.Close()
            Return onlycont
        Catch ex As SqlClient.SqlException
            ' After showing the message the function falls through and returns Nothing.
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function sqlonlinecon() As SqlClient.SqlConnection
        Try
            ' A Nothing string from getconnstr makes Open throw; the catch shows the message and
            ' the function returns Nothing.
            Dim constr As String = getconnstr()
            Dim strcon As New SqlClient.SqlConnection(constr)
            strcon.Open()
            Return strcon
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Same steps and files as sqlcon; it returns a SqlClient connection, not an ODBC one.
    ''' </summary>
    Public Function odbcConnection() As SqlClient.SqlConnection
        Try
            Dim strr As String
            Dim sw As New StreamReader(System.Windows.Forms.Application.StartupPath & "\\connectiond.txt")
            strr = sw.ReadToEnd
            sw.Close()
            Dim strcon As New SqlClient.SqlConnection(strr)
            strcon.Open()
            Return strcon
        Catch ex As SqlClient.SqlException
            Dim strr As String
            Dim sw As New StreamReader(System.Windows.Forms.Application.StartupPath & "\\connection.txt")
            strr = sw.ReadToEnd
            sw.Close()
            Dim strcon As New SqlClient.SqlConnection(strr)
            strcon.Open()
            Return strcon
        End Try
    End Function
    ''' <summary>
    ''' Any exception, including a missing file, is swallowed and Nothing is returned, which
    ''' getconnstr checks for.
    ''' </summary>
    Public Function dupcon() As SqlClient.SqlConnection
        Try
            Dim str As String
            Dim sr As StreamReader = New StreamReader(System.Windows.Forms.Application.StartupPath & "\\connectionduplicate.txt")
            str = sr.ReadToEnd
            sr.Close()
            Dim con As New SqlClient.SqlConnection(str)
            ' A newly built SqlConnection starts Closed, so this always opens it.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            Return con
        Catch ex As Exception

        End Try
    End Function
    Public Function onlinecon() As SqlClient.SqlConnection
        Try
            ' A missing OnlineServer.txt and a failed Open both land in the Catch below.
            Dim conn As New SqlClient.SqlConnection("Data Source=" & onlineserver() & ";Initial Catalog=sample_Regdb;User ID=appuser;Password=<password>")
            conn.Open()
            Return conn
        Catch ex As Exception
            ' The fallback opens the local default instance's CineView database with Windows
            ' authentication; a missing onlineconnection.txt throws out of this handler.
            Dim str As String
            Dim sr As StreamReader = New StreamReader(System.Windows.Forms.Application.StartupPath & "\\onlineconnection.txt")
            str = sr.ReadToEnd
            sr.Close()
            Dim conn As New SqlClient.SqlConnection("Data Source=.;Initial Catalog=CineView;Integrated Security=True")
            conn.Open()
            Return conn
        End Try
    End Function
    ''' <summary>
    ''' Returns the raw, untrimmed text without opening anything; with no Try, a missing file throws
    ''' to the caller.
    ''' </summary>
    Public Function dupconstr() As String
        Dim str As String
        Dim sr As StreamReader = New StreamReader(System.Windows.Forms.Application.StartupPath & "\\connectionduplicate.txt")
        str = sr.ReadToEnd
        sr.Close()
        Return str
    End Function
    ''' <summary>
    ''' Address of the online registration server, read from OnlineServer.txt beside the program.
    ''' A missing file throws inside the callers' Try, so they fall back to the local CineView.
    ''' </summary>
    Function onlineserver() As String
        Dim sr As StreamReader = New StreamReader(System.Windows.Forms.Application.StartupPath & "\\OnlineServer.txt")
        ' Trim drops a trailing newline or spaces so the name splices cleanly into Data Source.
        onlineserver = sr.ReadToEnd.Trim
        sr.Close()
    End Function
    Public Function onlineconstr() As String
        Try

            ' A throwaway connection only tests whether the online server answers: success returns
            ' the online string, any failure returns the local CineView one; onlineserver reads
            ' the file again for the returned string.
            Dim conn As New SqlClient.SqlConnection("Data Source=" & onlineserver() & ";Initial Catalog=sample_Regdb;User ID=appuser;Password=<password>")
            conn.Open()
            ' After a successful Open the state is Open, so the test connection is always closed
            ' here.
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
            Return "Data Source=" & onlineserver() & ";Initial Catalog=sample_Regdb;User ID=appuser;Password=<password>"
        Catch ex As Exception
            Return "Data Source=.;Initial Catalog=CineView;Integrated Security=True"
        End Try
    End Function
    Public Function sqlconweb() As SqlClient.SqlConnection
        Try
            ' Fixed local UNIVERSAL database with pooling off, so Close ends the session itself;
            ' on a SQL error the message is shown and Nothing returned.
            Dim strcon As New SqlClient.SqlConnection("Data Source=.;Initial Catalog=UNIVERSAL;User ID=sa; pooling='false'; ;")
            strcon.Open()
            Return strcon
        Catch ex As SqlClient.SqlException
            MsgBox(ex.Message)
        End Try
    End Function
End Class
