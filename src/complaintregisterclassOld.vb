Imports System.Data.SqlClient
''' <summary>
''' All methods share one connectionclass instance and open its connection only when it is closed. A
''' call that finds it already open reuses it.
''' </summary>
Public Class complaintregisterclassOld
    ''' <summary>
    ''' Holds the connection wrapper whose sqlcon property every method uses. Its open or closed
    ''' state carries from one call to the next on the same instance.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' qry is a field, not a local, so fetchcno and insertcomplaintrecords write over each other's
    ''' SQL text. Each one assigns it just before building its command, so neither runs text left by
    ''' the other.
    ''' </summary>
    Dim qry As String
    ''' <summary>
    ''' i is shared the same way. fetchcno leaves the next number in it and insertcomplaintrecords
    ''' leaves the row count, and each returns it right after setting it.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' The server works out the next number in one scalar query. Nothing is inserted or reserved
    ''' here, so two callers running before either inserts get the same value.
    ''' </summary>
    Public Function fetchcno() As Integer
        qry = "select max(slno) from complaint_records where status=0"
        ' The command can be built on the shared connection while it is still closed. It only has
        ' to be open by the time ExecuteScalar runs.
        Dim cmdcno As New SqlCommand(qry, con.sqlcon)
        Dim obj As Object
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        ' An aggregate with no GROUP BY always returns exactly one row, so ExecuteScalar gives
        ' either the maximum or DBNull, never Nothing.
        obj = cmdcno.ExecuteScalar
        ' MAX over an empty set yields NULL rather than no row, so the first complaint gets number
        ' 1.
        If obj Is DBNull.Value Then
            i = 1
        Else
            ' Late binding adds to the stored maximum, so a largest slno of 41 gives 42. Only rows
            ' with status 0 count toward the maximum.
            i = obj + 1
        End If
        ' The connection is closed so that the next method's closed-state check opens it again.
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Finds customers by name. Its Catch rethrows and its Finally closes the connection, so errors
    ''' reach the caller.
    ''' </summary>
    Public Function getallCustomers(ByVal customer As String) As DataTable
        ' The table is new on each call, so Rows.Clear has nothing to remove and results never
        ' carry over between calls.
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            ' The pattern is passed through unchanged, so the caller adds any % or _ wildcards.
            ' Without them, LIKE matches only the exact name. Only rows with status 0 are
            ' returned.
            Dim da As New SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid,Machine_ID from customer_records c where name like @customer and status=0", con.sqlcon)
            ' The parameter size is 500, so SqlClient cuts a longer pattern to its first 500
            ' characters before it is sent.
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            ' The connection is already open, so Fill leaves it open. Closing it is left to the
            ' Finally block.
            da.Fill(dt)
            ' When no row matches, the function returns the empty table. A database error is
            ' passed to the caller.
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then Exit Try
            Return dt
        Catch ex As Exception
            Throw
        Finally
            ' Finally runs after Return, Throw and Exit Try alike, so every way out of the method
            ' closes the shared connection.
            con.sqlcon.Close()
        End Try
    End Function
    ''' <summary>
    ''' Matches on place and returns the same nine columns in the same order as getallCustomers. It
    ''' has no null-name check, so it returns every matched row.
    ''' </summary>
    Public Function getallCustomers_byplace(ByVal place As String) As DataTable
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            ' All of the customer_records lookups use this same column order, so code that reads
            ' columns by index can handle any of their results the same way.
            Dim da As New SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid,machine_ID from customer_records where place like @customer and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = place
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    Public Function getallCustomers_bybrand(ByVal brand As String) As DataTable
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            Dim da As New SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid,machine_id from customer_records where company like @customer and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = brand
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            ' This uses the same rule as getallCustomers. No match gives an empty table, but a
            ' null name in the first row leads to Nothing instead of the table.
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then Exit Try
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Matches on meslno and uses the same null-name rule and column layout as the other
    ''' customer_records lookups.
    ''' </summary>
    Public Function getallCustomers_bybrandmeslno(ByVal meslno As String) As DataTable
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            Dim da As New SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid,machine_id from customer_records where meslno like @customer and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = meslno
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then Exit Try
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Matches on custid, keeps only status 0 rows, and returns the customer_records column layout.
    ''' </summary>
    Public Function getallCustomers_byAmcCustID(ByVal custid As String) As DataTable
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            Dim da As New SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid,machine_id from customer_records where custid like @custid and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@custid", SqlDbType.VarChar, 500).Value = custid
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            If dt.Rows(0)(0) Is DBNull.Value Then Exit Try
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns every matched row. No check is made on the first cell, so an empty result comes back
    ''' as an empty table.
    ''' </summary>
    Public Function getallCustomers_byCustID(ByVal CustID As String) As DataTable
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            ' This method matches on custid exactly as getallCustomers_byAmcCustID does. Both keep
            ' only status 0 rows and return the same columns.
            Dim da As New SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid,machine_id from customer_records where custid is not null and CUstID like @CUstID and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@CUstID", SqlDbType.VarChar, 500).Value = CustID
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Matches on model and uses the same null-name rule and column layout as the lookups above.
    ''' </summary>
    Public Function getallCustomers_bybrandmodel(ByVal model As String) As DataTable
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            Dim da As New SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid,machine_id from customer_records where model like @customer and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = model
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then Exit Try
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    Public Function fetchbyname(ByVal customer As String, ByVal todate As Date) As DataTable
        Try
            Dim dt As New DataTable
            ' Contract rows name the customer column "customer" and add amcstatus, todate,
            ' withspare and servicestatus. Callers reading columns by position must use this
            ' layout, not the customer_records one.
            Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,withspare,servicestatus,address,custid,machine_id from amc_details where customer like @customer and status=0 and todate>=@todate", con.sqlcon)
            ' As with the customer lookups, any LIKE wildcards must already be in the value the
            ' caller passes.
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
            ' SqlClient ignores the size argument for fixed-length types such as DateTime.
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            ' Both parameters are bound before the connection is opened. The order does not
            ' matter, because binding does not touch the connection.
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            ' Here the first column is customer. A null customer in the first row leads to Nothing
            ' instead of the table, while no match gives an empty table.
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then Exit Try
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' This has the same contract filter and column layout as fetchbyname but matches on place. The
    ''' time part of todate counts, so passing a value with a time after midnight drops a contract
    ''' whose end is midnight of that same day.
    ''' </summary>
    Public Function fetchbyplace(ByVal place As String, ByVal todate As Date) As DataTable
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,withspare,servicestatus,address,custid,machine_id from amc_details where place like @place and status=0 and todate>=@todate", con.sqlcon)
            da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then Exit Try
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' This has the same contract filter, null-first-cell rule and column layout as fetchbyname but
    ''' matches on company.
    ''' </summary>
    Public Function fetchbycompany(ByVal company As String, ByVal todate As Date) As DataTable
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,withspare,servicestatus,address,custid,machine_id from amc_details where company like @company and status=0 and todate>=@todate", con.sqlcon)
            da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then Exit Try
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' This has the same contract filter, null-first-cell rule and column layout as fetchbyname but
    ''' matches on model.
    ''' </summary>
    Public Function fetchbymodel(ByVal model As String, ByVal todate As Date) As DataTable
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,withspare,servicestatus,address,custid,machine_id from amc_details where model like @model and status=0 and todate>=@todate", con.sqlcon)
            da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then Exit Try
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' This has the same contract filter, null-first-cell rule and column layout as fetchbyname but
    ''' matches on meslno.
    ''' </summary>
    Public Function fetchbymeslno(ByVal meslno As String, ByVal todate As Date) As DataTable
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,withspare,servicestatus,address,custid,machine_id from amc_details where meslno like @meslno and status=0 and todate>=@todate", con.sqlcon)
            da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then Exit Try
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' This has the same contract filter and layout as fetchbyname but matches on CustID, so one
    ''' customer with several running contracts returns several rows.
    ''' </summary>
    Public Function fetchbyCustID(ByVal CustID As String, ByVal todate As Date) As DataTable
        Try
            Dim dt As New DataTable
            ' Column and parameter names appear here as custID and @CustID. The parameter is added
            ' below under exactly the same spelling.
            Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,withspare,servicestatus,address,custID,machine_id from amc_details where CustID like @CustID and status=0 and todate>=@todate", con.sqlcon)
            da.SelectCommand.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustID
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then Exit Try
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' The function declares no return type, so it returns Object holding the Integer row count.
    ''' cno comes in as a String, so a number from fetchcno has to be converted by the caller.
    ''' </summary>
    Public Function insertcomplaintrecords(ByVal cno As String, ByVal cdate1 As Date, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal custname As String, ByVal custaddress As String, ByVal custplace As String, ByVal custphone As String, ByVal complaint As String, ByVal amctodate As String, ByVal withspare As String, ByVal servicestatus As String, ByVal type As String, ByVal receiptno As String, ByVal CustID As String)
        ' No space is needed before "values", because the closing parenthesis already separates
        ' the tokens.
        qry = "insert into complaint_records(cno,cdate,company,model,meslno,custname,custaddress,custplace,custphone,complaint,amctodate,withspare,servicestatus,type,state,receiptno,CustID)" &
                 "values(@cno,@cdate,@company,@model,@meslno,@custname,@custaddress,@custplace,@custphone,@complaint,@amctodate,@withspare,@servicestatus,@type,@state,@receiptno,@CustID)"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        ' SqlClient binds parameters by name, so the order of these Add calls does not have to
        ' follow the column list.
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        ' The complaint date is bound as DateTime, so its time part is stored too. The contract
        ' end date below, by contrast, stays as text.
        cmd.Parameters.Add("@cdate", SqlDbType.DateTime, 300).Value = cdate1
        cmd.Parameters.Add("@custname", SqlDbType.VarChar, 300).Value = custname
        cmd.Parameters.Add("@custplace", SqlDbType.VarChar, 300).Value = custplace
        cmd.Parameters.Add("@custaddress", SqlDbType.VarChar, 300).Value = custaddress
        cmd.Parameters.Add("@custphone", SqlDbType.VarChar, 300).Value = custphone
        cmd.Parameters.Add("@complaint", SqlDbType.VarChar, 300).Value = complaint
        ' The contract end date is stored as text, not DateTime, so its format is whatever the
        ' caller passes.
        cmd.Parameters.Add("@amctodate", SqlDbType.VarChar, 300).Value = amctodate
        cmd.Parameters.Add("@withspare", SqlDbType.VarChar, 300).Value = withspare
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 300).Value = type
        cmd.Parameters.Add("@servicestatus", SqlDbType.VarChar, 300).Value = servicestatus
        ' Every new complaint is stored with state "No" whatever the caller passes.
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 500).Value = "No"
        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 300).Value = receiptno
        ' CustID is stored as passed. Unlike the lookups, this is a plain value and not a LIKE
        ' pattern.
        cmd.Parameters.Add("@CustID", SqlDbType.VarChar, 300).Value = CustID
        ' The method reuses an open connection or opens it, and leaves it open after the insert.
        ' The next method's check then finds it open.
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        ' This returns the number of rows inserted, 1 on success. A failed insert raises an
        ' exception to the caller, because this method has no Try.
        i = cmd.ExecuteNonQuery()
        ' i is returned straight away, before any other method on this instance can write over the
        ' shared field.
        Return i
    End Function
End Class
