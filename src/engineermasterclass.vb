' Reads and writes the service_engineer_details table through the one connection held in con. Each
' method opens that connection only if it is closed, runs a single command and closes it again, so
' calls are made one after another rather than sharing an open connection. Deletion is soft: a row
' gets status=1, and the name check and both fetch queries see only status=0 rows. getcode
' proposes the next serial number from the table's highest SLNO.
Imports System.Data
Imports System.Data.SqlClient
Public Class engineermasterclass
    Private con As New connectionclass
    Private qry As String
    Private i As Integer
    ''' <summary>
    ''' Returns 1 if some active row has both this name and this designation, otherwise 0. The
    ''' matching is done in code, row by row, not in the SQL.
    ''' </summary>
    Public Function nameCheck(ByVal name As String, ByVal designation As String) As Integer
        Dim cmdNameCheck As New SqlClient.SqlCommand("select empname,designation from service_engineer_details where status=0 ", con.sqlcon)
        Dim returnInt As Integer = 0
        If (con.sqlcon.State = ConnectionState.Closed) Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader
        dr = cmdNameCheck.ExecuteReader
        While dr.Read
            If name = dr.Item(0) And designation = dr.Item(1) Then
                returnInt = 1
                ' The first match is enough, so reading stops before the reader is closed.
                Exit While
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return returnInt
    End Function
    ''' <summary>
    ''' Returns max(SLNO)+1, or 1 when the table has no rows. For example, a highest SLNO of 41
    ''' gives 42. The Integer is turned into the String return type.
    ''' </summary>
    Public Function getcode() As String
        Dim cmd As New SqlClient.SqlCommand("select max(SLNO) from SERVICE_ENGINEER_DETAILS", con.sqlcon)
        Dim id As Integer
        Dim getvalue As Object
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        getvalue = cmd.ExecuteScalar
        ' MAX over an empty table yields NULL, which arrives as DBNull rather than Nothing.
        If getvalue Is DBNull.Value Then
            id = 1
        Else
            id = getvalue + 1
        End If
        con.sqlcon.Close()
        Return id
    End Function
    ''' <summary>
    ''' Inserts one engineer and returns the number of rows affected by ExecuteNonQuery. Values go
    ''' in as parameters, so they never become part of the SQL text.
    ''' </summary>
    Public Function sqlinsert(ByVal empcode As String, ByVal doj As Date, ByVal name As String, ByVal address As String, ByVal phone As String, ByVal mobile As String, ByVal desig As String) As Integer
        Dim cmd As New SqlClient.SqlCommand("insert into SERVICE_ENGINEER_DETAILS(EmpCode,Dateofjoining,EmpName,Address,Phone,Mob,Designation) values(@empcode,@doj,@name,@address,@phone,@mobile,@desig)", con.sqlcon)
        cmd.Parameters.Add("@empcode", SqlDbType.Char, 100).Value = empcode
        cmd.Parameters.Add("@doj", SqlDbType.DateTime, 100).Value = doj
        cmd.Parameters.Add("@name", SqlDbType.Char, 400).Value = name
        cmd.Parameters.Add("@address", SqlDbType.Char, 400).Value = address
        cmd.Parameters.Add("@phone", SqlDbType.Char, 400).Value = phone
        cmd.Parameters.Add("@mobile", SqlDbType.Char, 150).Value = mobile
        cmd.Parameters.Add("@desig", SqlDbType.Char, 200).Value = desig
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i

    End Function

    ''' <summary>
    ''' Marks every row with this EmpCode as deleted by setting status=1 instead of removing it.
    ''' Returns the count of rows changed, which is 0 when no row has that code.
    ''' </summary>
    Public Function sqldelete(ByVal code As String) As Integer

        Dim cmd As New SqlClient.SqlCommand("update SERVICE_ENGINEER_DETAILS set status=1 where EmpCode=@code", con.sqlcon)
        Dim parmDesc As SqlClient.SqlParameter = cmd.Parameters.Add("@code", _
                                         SqlDbType.Char, 300)
        parmDesc.Value = code

        ' This local i hides the class field i, so this method leaves the field unchanged.
        Dim i As Integer
        i = 0
        If (con.sqlcon.State = ConnectionState.Closed) Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery


        con.sqlcon.Close()
        Return i
    End Function
    'Modify
    Public Function sqlmodify(ByVal empcode As String, ByVal doj As Date, ByVal name As String, ByVal address As String, ByVal phone As String, ByVal mobile As String, ByVal desig As String) As Integer
        Dim cmd As New SqlClient.SqlCommand("update SERVICE_ENGINEER_DETAILS set EmpName=@name,Dateofjoining=@doj,Address=@address,Phone=@phone,Mob=@mobile,Designation=@desig where EmpCode=@empcode", con.sqlcon)
        cmd.Parameters.Add("@empcode", SqlDbType.Char, 100).Value = empcode
        cmd.Parameters.Add("@doj", SqlDbType.DateTime, 100).Value = doj
        cmd.Parameters.Add("@name", SqlDbType.Char, 400).Value = name
        cmd.Parameters.Add("@address", SqlDbType.Char, 400).Value = address
        cmd.Parameters.Add("@phone", SqlDbType.Char, 400).Value = phone
        cmd.Parameters.Add("@mobile", SqlDbType.Char, 150).Value = mobile
        cmd.Parameters.Add("@desig", SqlDbType.Char, 200).Value = desig
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i

    End Function
    ''' <summary>
    ''' Loads all active engineers for the grid. Any exception is swallowed, and the table is
    ''' returned as filled so far.
    ''' </summary>
    Public Function fetchdetailsengineerforloadgrid() As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlClient.SqlDataAdapter
        Try
            dt.Clear()
            qry = "select empcode,empname,dateofjoining,address,mob,designation from service_engineer_details where status=0"
            cmd = New SqlClient.SqlDataAdapter(qry, con.sqlcon)

            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            cmd.Fill(dt)
            ' OrElse keeps Rows(0) from being read when the result is empty, so the message also
            ' covers having no engineers.
            If dt.Rows.Count = 0 OrElse dt.Rows(0)(0) Is DBNull.Value Then
                MsgBox("No Engineers entered", MsgBoxStyle.Information, "No Entry")
            End If
            con.sqlcon.Close()
        Catch ex As Exception
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' empname is used as a LIKE pattern, so the caller supplies the wildcards. For example, "Ra%"
    ''' matches every active name starting with Ra.
    ''' </summary>
    Public Function fetchdetailsengineer(ByVal empname As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlClient.SqlDataAdapter
        Try
            qry = "select empcode,empname,dateofjoining,address,mob,designation from service_engineer_details where empname like @empname and  status=0"
            cmd = New SqlClient.SqlDataAdapter(qry, con.sqlcon)
            cmd.SelectCommand.Parameters.Add("@empname", SqlDbType.VarChar, 2000).Value = empname
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            cmd.Fill(dt)
            If dt.Rows(0)(0) Is DBNull.Value Then
                MsgBox("Invalid Operation", MsgBoxStyle.Information, "Invalid")
            End If
            con.sqlcon.Close()
        Catch ex As Exception
        End Try
        ' Returns an empty table when nothing matches or when an exception was caught above.
        Return dt
    End Function
End Class
