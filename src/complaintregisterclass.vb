''' <summary>
''' Reads and writes complaint registration data in SQL Server through one shared connectionclass
''' instance. It issues the next complaint serial number and searches customer_records and
''' amc_details one field at a time. It inserts complaint rows into the local database or, through a
''' second online connection, into the online one, where it can also delete a newcomplaint row. Most
''' searches follow the same path: bind the search text as a LIKE parameter, open sqlcon if it is
''' closed, fill a fresh DataTable, then return that table or Nothing. The fields qry and i are
''' reused across calls, so each method overwrites whatever the previous call left in them.
''' </summary>
Public Class complaintregisterclass
    ''' <summary>
    ''' Supplies sqlcon, dupcon and sqlonlinecon; the methods here open them on demand and share
    ''' them, so one open connection can carry several calls.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' SQL text rewritten by fetchcno and by the insert and delete methods before each command is
    ''' built; in methods whose own parameter is named qry or Qry, that parameter hides this field.
    ''' </summary>
    Dim qry As String
    ''' <summary>
    ''' Holds the last computed serial or affected-row count; fetchcno and the write methods
    ''' overwrite it, so its value only means something right after the call that set it.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Returns the serial number the next complaint should get, derived from the largest slno among
    ''' complaint_records rows with status 0.
    ''' </summary>
    Public Function fetchcno() As Integer
        ' MAX over no matching rows yields one row holding NULL rather than no rows, so
        ' ExecuteScalar comes back as DBNull, which the branch below handles.
        qry = "select max(slno) from complaint_records where status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        Dim val As Object
        ' Opening only when closed lets this run whether or not an earlier call left sqlcon open;
        ' the Close at the end shuts it either way.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        val = cmd.ExecuteScalar
        ' With no status-0 rows yet, numbering starts at 1.
        If val Is DBNull.Value Then
            i = 1
        Else
            ' Example: if the highest slno with status 0 is 41, the method returns 42.
            i = val + 1
        End If
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Looks up customers whose name matches the caller's LIKE pattern; the optional Qry argument
    ''' works only as a switch, and its text is never executed.
    ''' </summary>
    Public Function getallCustomers(ByVal customer As String, Optional ByVal Qry As String = "") As DataTable
        Dim sql As String
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            ' Any non-empty Qry selects the grouped query: one row per distinct name, place,
            ' phone, address and custid, with company, model and slno returned as empty strings
            ' and tin, cst and machine_id reduced with MAX, so a customer with three machines
            ' appears once.
            If Not Qry = "" Then
                sql = "select name,place,phone,address,'' as company,'' as model,'' as slno,  custid,max(tin),max(cst),max(machine_id) from customer_records c where name like @customer and status=0  group by name,place,phone,address,custid "
            Else
                ' Without Qry each machine record is its own row, carrying its company, model,
                ' meslno and machine_id.
                sql = "select name,place,phone,address,company, model,meslno, custid,machine_id from customer_records c where name like @customer and status=0 "
            End If
            ' Runs on dupcon and does not open it; Fill opens a closed connection for the duration
            ' of the fill and closes it again afterward.
            Dim da As New SqlClient.SqlDataAdapter(sql, con.dupcon)
            ' No wildcards are added here, so the caller must supply % or _; a plain value matches
            ' only names equal to it.
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
            da.Fill(dt)
            ' A NULL first cell (the name) makes the function return Nothing; an empty result
            ' makes Rows.Item(0) throw, the empty Catch absorbs that, and the caller again gets
            ' Nothing rather than an empty table.
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same lookup shape as the ungrouped getallCustomers, filtered on place and run on sqlcon; the
    ''' column order differs, with address after meslno.
    ''' </summary>
    Public Function getallCustomers_byplace(ByVal place As String) As DataTable
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            ' The parameter is named @customer although it carries the place; the name only has to
            ' match the one bound on the next line.
            Dim da As New SqlClient.SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid from customer_records where place like @customer and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = place
            ' Opened explicitly because this method closes sqlcon itself after the fill; Fill
            ' alone leaves an already open connection open.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            ' Returning here or through the Catch skips the Close below, so sqlcon can stay open;
            ' the next call's Closed check copes with either state.
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as getallCustomers_byplace, matching company instead; an empty result likewise
    ''' comes back as Nothing.
    ''' </summary>
    Public Function getallCustomers_bybrand(ByVal brand As String) As DataTable
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            Dim da As New SqlClient.SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid from customer_records where company like @customer and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = brand
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same pattern, matching the meslno column.
    ''' </summary>
    Public Function getallCustomers_bybrandmeslno(ByVal meslno As String) As DataTable
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            Dim da As New SqlClient.SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid from customer_records where meslno like @customer and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = meslno
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    Public Function getallCustomers_byAmcCustID(ByVal custid As String) As DataTable
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            Dim da As New SqlClient.SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid from customer_records where custid like @custid and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@custid", SqlDbType.VarChar, 500).Value = custid
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same customer_records lookup as getallCustomers_byAmcCustID, with an added custid is not
    ''' null condition in the filter.
    ''' </summary>
    Public Function getallCustomers_byCustID(ByVal CustID As String) As DataTable
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            Dim da As New SqlClient.SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid from customer_records where custid is not null and CUstID like @CUstID and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@CUstID", SqlDbType.VarChar, 500).Value = CustID
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same pattern, matching the model column.
    ''' </summary>
    Public Function getallCustomers_bybrandmodel(ByVal model As String) As DataTable
        Dim dt As New DataTable
        Try
            dt.Rows.Clear()
            Dim da As New SqlClient.SqlDataAdapter("select name,place,phone,company,model,meslno,address,custid from customer_records where model like @customer and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = model
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Searches amc_details for contracts of customers matching a name pattern that run on or after
    ''' todate; as in getallCustomers, a non-empty qry switches to a per-customer grouped view.
    ''' </summary>
    Public Function fetchbyname(ByVal customer As String, ByVal todate As Date, Optional ByVal qry As String = "") As DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Try
            dt = New DataTable
            ' The qry parameter hides the class field and is then overwritten with the SQL text,
            ' so the caller's string only decides which branch runs.
            If Not qry = "" Then
                ' The grouped view blanks every contract-specific column, so a customer with
                ' several contracts still yields one row per name, place, phone, address and
                ' custid.
                qry = "select customer,place,phone,'' as company,'' as model,'' as meslno,'' as amcstatus, '' as todate,'' as withspare,'' as servicestatus,address, custid from amc_details where customer like @customer and status=0 and todate>=@todate group by customer,place,phone,address,custid "
            Else
                qry = "select customer,place,phone,company,model,meslno,amcstatus,todate,withspare,servicestatus,address,custid from amc_details where customer like @customer and status=0 and todate>=@todate"
            End If
            da = New SqlClient.SqlDataAdapter(qry, con.sqlcon)
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
            ' Keeps contracts whose todate is on or after the given value; since this is a
            ' DateTime parameter, the time of day counts too: a contract stored as ending today at
            ' midnight is dropped if todate carries this afternoon's time.
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            ' As in the customer lookups, an empty or NULL-led result returns Nothing and skips
            ' the Close.
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same amc_details search and todate cutoff as the ungrouped form of fetchbyname, matching
    ''' place.
    ''' </summary>
    Public Function fetchbyplace(ByVal place As String, ByVal todate As Date) As DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Try
            dt = New DataTable
            da = New SqlClient.SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,withspare,servicestatus,address,custid from amc_details where place like @place and status=0 and todate>=@todate", con.sqlcon)
            da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same search and cutoff, matching company.
    ''' </summary>
    Public Function fetchbycompany(ByVal company As String, ByVal todate As Date) As DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Try
            dt = New DataTable
            da = New SqlClient.SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,withspare,servicestatus,address,custid from amc_details where company like @company and status=0 and todate>=@todate", con.sqlcon)
            da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same search and cutoff, matching model.
    ''' </summary>
    Public Function fetchbymodel(ByVal model As String, ByVal todate As Date) As DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Try
            dt = New DataTable
            da = New SqlClient.SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,withspare,servicestatus,address,custid from amc_details where model like @model and status=0 and todate>=@todate", con.sqlcon)
            da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same search and cutoff, matching meslno.
    ''' </summary>
    Public Function fetchbymeslno(ByVal meslno As String, ByVal todate As Date) As DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Try
            dt = New DataTable
            da = New SqlClient.SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,withspare,servicestatus,address,custid from amc_details where meslno like @meslno and status=0 and todate>=@todate", con.sqlcon)
            da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same search and cutoff, matching CustID.
    ''' </summary>
    Public Function fetchbyCustID(ByVal CustID As String, ByVal todate As Date) As DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Try
            dt = New DataTable
            da = New SqlClient.SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,withspare,servicestatus,address,custID from amc_details where CustID like @CustID and status=0 and todate>=@todate", con.sqlcon)
            da.SelectCommand.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustID
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows.Item(0).Item(0) Is DBNull.Value Then Exit Function
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Inserts one complaint into complaint_records over sqlcon and returns the ExecuteNonQuery row
    ''' count, 1 for a successful single insert; with no Try here, SQL errors reach the caller.
    ''' </summary>
    Public Function insertcomplaintrecords(ByVal cno As String, ByVal cdate1 As Date, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal custname As String, ByVal custaddress As String, ByVal custplace As String, ByVal custphone As String, ByVal complaint As String, ByVal amctodate As String, ByVal withspare As String, ByVal servicestatus As String, ByVal type As String, ByVal receiptno As String, ByVal custid As String) As Object
        ' slno and status are not written here; a number from fetchcno reaches the row only if the
        ' caller passes it in as cno.
        qry = "insert into complaint_records(cno,cdate,company,model,meslno,custname,custaddress,custplace,custphone,complaint,amctodate,withspare,servicestatus,type,state,receiptno,custid)values(@cno,@cdate,@company,@model,@meslno,@custname,@custaddress,@custplace,@custphone,@complaint,@amctodate,@withspare,@servicestatus,@type,@state,@receiptno,@custid)"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        ' SqlClient binds these by name, so their order need not follow the column list.
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmd.Parameters.Add("@cdate", SqlDbType.DateTime, 300).Value = cdate1
        cmd.Parameters.Add("@custname", SqlDbType.VarChar, 300).Value = custname
        cmd.Parameters.Add("@custplace", SqlDbType.VarChar, 300).Value = custplace
        cmd.Parameters.Add("@custaddress", SqlDbType.VarChar, 300).Value = custaddress
        cmd.Parameters.Add("@custphone", SqlDbType.VarChar, 300).Value = custphone
        cmd.Parameters.Add("@complaint", SqlDbType.VarChar, 300).Value = complaint
        ' amctodate goes in as text while cdate is a DateTime parameter, so the caller decides how
        ' the AMC end date is formatted.
        cmd.Parameters.Add("@amctodate", SqlDbType.VarChar, 300).Value = amctodate
        cmd.Parameters.Add("@withspare", SqlDbType.VarChar, 300).Value = withspare
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 300).Value = type
        cmd.Parameters.Add("@servicestatus", SqlDbType.VarChar, 300).Value = servicestatus
        ' Every new complaint starts with state "No" whatever the caller passes; no argument
        ' controls it.
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 500).Value = "No"
        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 300).Value = receiptno
        cmd.Parameters.Add("@custid", SqlDbType.VarChar, 300).Value = custid
        ' sqlcon is opened if needed and not closed afterward, so it stays open for the next call.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Mirrors insertcomplaintrecords parameter for parameter but runs on sqlonlinecon, writing to
    ''' the online database; it also returns the affected-row count and has no Try.
    ''' </summary>
    Public Function insertcomplaintrecords_online(ByVal cno As String, ByVal cdate1 As Date, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal custname As String, ByVal custaddress As String, ByVal custplace As String, ByVal custphone As String, ByVal complaint As String, ByVal amctodate As String, ByVal withspare As String, ByVal servicestatus As String, ByVal type As String, ByVal receiptno As String, ByVal custid As String) As Object
        qry = "insert into complaint_records(cno,cdate,company,model,meslno,custname,custadress,custplace,custphone,complaint,amctodate,withspare,servicestatus,type,state,receiptno,custid)values(@cno,@cdate,@company,@model,@meslno,@custname,@custaddress,@custplace,@custphone,@complaint,@amctodate,@withspare,@servicestatus,@type,@state,@receiptno,@custid)"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlonlinecon)
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmd.Parameters.Add("@cdate", SqlDbType.DateTime, 300).Value = cdate1
        cmd.Parameters.Add("@custname", SqlDbType.VarChar, 300).Value = custname
        cmd.Parameters.Add("@custplace", SqlDbType.VarChar, 300).Value = custplace
        cmd.Parameters.Add("@custaddress", SqlDbType.VarChar, 300).Value = custaddress
        cmd.Parameters.Add("@custphone", SqlDbType.VarChar, 300).Value = custphone
        cmd.Parameters.Add("@complaint", SqlDbType.VarChar, 300).Value = complaint
        cmd.Parameters.Add("@amctodate", SqlDbType.VarChar, 300).Value = amctodate
        cmd.Parameters.Add("@withspare", SqlDbType.VarChar, 300).Value = withspare
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 300).Value = type
        cmd.Parameters.Add("@servicestatus", SqlDbType.VarChar, 300).Value = servicestatus
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 500).Value = "No"
        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 300).Value = receiptno
        cmd.Parameters.Add("@custid", SqlDbType.VarChar, 300).Value = custid
        ' The online connection is opened independently of sqlcon and likewise stays open after
        ' the call.
        If con.sqlonlinecon.State = ConnectionState.Closed Then
            con.sqlonlinecon.Open()
        End If
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Removes the newcomplaint row with the given slno over the online connection and returns how
    ''' many rows were deleted, 0 when none matches.
    ''' </summary>
    Public Function deletecomplaint_online(ByVal slno As String) As Object
        qry = "DELETE FROM newcomplaint where slno=@slno"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlonlinecon)
        ' The string slno is bound to an Int parameter, so it is converted when the command
        ' executes; text that is not a whole number raises an error there.
        cmd.Parameters.Add("@slno", SqlDbType.Int, 300).Value = slno
        If con.sqlonlinecon.State = ConnectionState.Closed Then
            con.sqlonlinecon.Open()
        End If
        i = cmd.ExecuteNonQuery
        Return i
    End Function
End Class
