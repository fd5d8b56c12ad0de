' Reads and writes AMC records in amc_details and fills autocomplete lists for entry forms from
' related tables, all through one connectionclass instance. Each method builds a parameterized
' SqlCommand or SqlDataAdapter on con.sqlcon and opens that connection only if it is closed. Most
' methods close it after reading, but insertamc and updateamc leave it open, so every later call
' depends on the open-if-closed check. Lookups return only rows with status=0, except getdate and
' fromdate, which read by slno. The five fetch methods select the same fourteen columns, so a grid
' bound to any of them sees one layout.
Imports System.Data.SqlClient
Public Class amcentryclassOld
    ''' <summary>
    ''' One connectionclass per object, shared by every method: autocompletename and
    ''' autocompleteplace use dupcon and all others use sqlcon, so calls on one object share
    ''' connection state and must not run while a reader from another call is still open.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Returns active rows whose customer matches the argument as a LIKE pattern; the caller
    ''' supplies any % wildcards, so "AB%" matches every customer starting with AB while "AB"
    ''' matches only AB itself.
    ''' </summary>
    Public Function fetchbyname(ByVal customer As String) As DataTable
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,address,custid,amcamount,slno,withspare,machine_id from amc_details where customer like @customer and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
            ' Opening only when Closed avoids the InvalidOperationException that Open raises on an
            ' already open connection, which is the state insertamc or updateamc leave behind.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            ' Fill opens and closes a closed connection by itself, but since it was opened above
            ' it stays open until the explicit Close.
            da.Fill(dt)
            ' No rows give an empty table. The function returns Nothing when the first row's
            ' customer is NULL.
            If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is DBNull.Value Then
            Else
                con.sqlcon.Close()
                fetchbyname = dt
            End If
        Catch ex As Exception
            ' Throw with no argument rethrows the original exception with its stack; the Close
            ' above is skipped, so sqlcon stays open for the next call's state check.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Builds a completion list of distinct active company names from mechine_details, queried
    ''' again on every call.
    ''' </summary>
    Public Function autocompletecompany() As AutoCompleteStringCollection
        Dim col As New AutoCompleteStringCollection
        Dim cmd As New SqlCommand("select distinct(company) from mechine_details where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            ' The Object value is converted to String on Add; a NULL company would fail that
            ' conversion with an InvalidCastException.
            col.Add(dr.Item(0))
        End While
        ' The reader is closed before the connection so the connection is free for the next
        ' command.
        dr.Close()
        con.sqlcon.Close()
        Return col
    End Function
    ''' <summary>
    ''' Reads distinct active customers from machine_sale_master over dupcon, which is neither
    ''' opened nor closed here, so dupcon must already be open or ExecuteReader throws
    ''' InvalidOperationException.
    ''' </summary>
    Public Function autocompletename() As AutoCompleteStringCollection
        Dim col As New AutoCompleteStringCollection
        Dim cmd As New SqlCommand("select distinct(customer) from machine_sale_master where status=0", con.dupcon)
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            col.Add(dr.Item(0))
        End While
        dr.Close()
        Return col
    End Function
    ''' <summary>
    ''' Same pattern as autocompletename, for place values, with the same need for dupcon to be open
    ''' beforehand.
    ''' </summary>
    Public Function autocompleteplace() As AutoCompleteStringCollection
        Dim col As New AutoCompleteStringCollection
        Dim cmd As New SqlCommand("select distinct(place) from machine_sale_master where status=0", con.dupcon)
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            col.Add(dr.Item(0))
        End While
        dr.Close()
        Return col
    End Function
    ''' <summary>
    ''' Lists distinct active models for one company by exact match (= rather than LIKE), so the
    ''' list narrows to models of the company chosen.
    ''' </summary>
    Public Function autocompletemodel(ByVal company As String) As AutoCompleteStringCollection
        Dim col As New AutoCompleteStringCollection
        Dim cmd As New SqlCommand("select distinct(model) from mechine_details where status=0 and company=@company", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = company
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            col.Add(dr.Item(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return col
    End Function
    ''' <summary>
    ''' There is no Try here, so an error throws to the caller. No rows give an empty table.
    ''' </summary>
    Public Function fetchbycompany(ByVal company As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,address,custid,amcamount,slno,withspare,machine_id from amc_details where company like @company and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is DBNull.Value Then
        Else
            con.sqlcon.Close()
            fetchbycompany = dt
        End If
    End Function
    ''' <summary>
    ''' Same as fetchbyname, matching model as a LIKE pattern.
    ''' </summary>
    Public Function fetchbymodel(ByVal model As String) As DataTable
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,address,custid,amcamount,slno,withspare,machine_id from amc_details where model like @model and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            ' No rows give an empty table, and a NULL first customer gives Nothing, as in
            ' fetchbyname.
            If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is DBNull.Value Then
            Else
                con.sqlcon.Close()
                fetchbymodel = dt
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Same as fetchbyname, matching meslno as a LIKE pattern.
    ''' </summary>
    Public Function fetchbymeslno(ByVal meslno As String) As DataTable
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,address,custid,amcamount,slno,withspare,machine_id from amc_details where meslno like @meslno and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            ' No rows give an empty table, and a NULL first customer gives Nothing, as in
            ' fetchbyname.
            If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is DBNull.Value Then
            Else
                con.sqlcon.Close()
                fetchbymeslno = dt
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Same as fetchbyname, matching CustID as a LIKE pattern.
    ''' </summary>
    Public Function fetchbyCustID(ByVal CustID As String) As DataTable
        Try
            Dim dt As New DataTable
            ' CustID is selected in this casing, so the returned DataTable column is named CustID
            ' rather than custid as in the other fetch methods.
            Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,address,CustID,amcamount,slno,withspare,machine_id from amc_details where CustID like @CustID and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustID
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            ' No rows give an empty table, and a NULL first customer gives Nothing, as in
            ' fetchbyname.
            If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is DBNull.Value Then
            Else
                con.sqlcon.Close()
                fetchbyCustID = dt
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Returns the highest slno among active rows with this exact company, model and meslno, or 0
    ''' when none match: MAX over no rows yields one row holding NULL, so the loop runs once and
    ''' takes the 0 branch. With slno values 4 and 9 matching, the result is 9.
    ''' </summary>
    Public Function getslno(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim cmd As New SqlCommand("select max(slno) from amc_details where company=@company and model=@model and meslno=@meslno and  status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            If (dr.Item(0) Is DBNull.Value) Then
                getslno = 0
            Else
                getslno = dr.Item(0)
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Runs the same query as getslno and returns the same value; 0 means no active record matches
    ''' the three keys.
    ''' </summary>
    Public Function getslnoExist(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim cmd As New SqlCommand("select max(slno) from amc_details where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            If (dr.Item(0) Is DBNull.Value) Then
                getslnoExist = 0
            Else
                getslnoExist = dr.Item(0)
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Adds one AMC record and returns ExecuteNonQuery's affected-row count, 1 for a single insert.
    ''' status and slno are not in the column list, so their values come from the table definition.
    ''' </summary>
    Public Function insertamc(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal customer As String, ByVal place As String, ByVal phone As String, ByVal fromdate As Date, ByVal amcamount As Double, ByVal withspare As String, ByVal amcstatus As String, ByVal address As String, ByVal CustID As String, ByVal MachineID As String) As Integer
        ' @fromdate+365 adds 365 days in SQL Server datetime arithmetic, so a period spanning a 29
        ' February ends one calendar day before the same date the next year.
        Dim cmd As New SqlCommand("INSERT INTO AMC_DETAILS(company,model,meslno,customer,place,phone,fromdate,todate,amcamount,withspare,amcstatus,address,CustID,Machine_ID)VALUES(@company,@model,@meslno,@customer,@place,@phone,@fromdate,@fromdate+365,@amcamount,@withspare,@amcstatus,@address,@CustID,@MachineID)", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 200).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 200).Value = customer
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = place
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 200).Value = address
        cmd.Parameters.Add("@withspare", SqlDbType.VarChar, 500).Value = withspare
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 200).Value = phone
        ' The Double amount is sent as Money; the size argument has no effect on a fixed-size
        ' type.
        cmd.Parameters.Add("@amcamount", SqlDbType.Money, 100).Value = amcamount
        cmd.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        cmd.Parameters.Add("@amcstatus", SqlDbType.VarChar, 200).Value = amcstatus
        cmd.Parameters.Add("@CustID", SqlDbType.VarChar, 200).Value = CustID
        cmd.Parameters.Add("@MachineID", SqlDbType.VarChar, 200).Value = MachineID
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ' The connection is left open after the insert; later methods detect this through their
        ' Closed check.
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Renews every active record matching company, model and meslno, resetting its period from
    ''' fromdate with the same 365-day rule as insertamc; returns the number of rows changed, 0 when
    ''' nothing matches and more than 1 when several rows share those keys.
    ''' </summary>
    Public Function updateamc(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal fromdate As Date, ByVal amcamount As Double, ByVal withspare As String, ByVal amcstatus As String) As Integer
        Dim cmd As New SqlCommand("update AMC_DETAILS set fromdate=@fromdate,todate=@fromdate+365,amcamount=@amcamount,withspare=@withspare,amcstatus=@amcstatus where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 200).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@withspare", SqlDbType.VarChar, 500).Value = withspare
        cmd.Parameters.Add("@amcamount", SqlDbType.Money, 100).Value = amcamount
        cmd.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        cmd.Parameters.Add("@amcstatus", SqlDbType.VarChar, 200).Value = amcstatus
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Returns the todate of the row with this slno, whatever its status. If no row exists the loop
    ''' never runs and the result is Date's default value; a NULL todate makes the implicit
    ''' conversion to Date throw.
    ''' </summary>
    Public Function getdate(ByVal slno As Integer) As Date
        Dim cmd As New SqlCommand("select todate from amc_details where slno=@slno", con.sqlcon)
        ' The Integer argument widens into the BigInt parameter without loss.
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 300).Value = slno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            getdate = dr.Item(0)
        End While
        dr.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Same lookup as getdate but reading fromdate, with the same no-row and NULL behaviour.
    ''' </summary>
    Public Function fromdate(ByVal slno As Integer) As Date
        Dim cmd As New SqlCommand("select fromdate from amc_details where slno=@slno", con.sqlcon)
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 300).Value = slno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            fromdate = dr.Item(0)
        End While
        dr.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Lists active With Amc records whose fromdate lies in the range; BETWEEN includes both ends,
    ''' and because the values are datetimes, a todate at midnight leaves out records later that
    ''' same day.
    ''' </summary>
    Public Function loadcustomersreport(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,fromdate,withspare,amcamount from amc_details where status=0 and (fromdate between @fromdate and @todate) and amcstatus=@amcstatus", con.sqlcon)
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        ' The status is fixed here, so the report shows only rows whose amcstatus equals this text
        ' under the column's collation.
        da.SelectCommand.Parameters.Add("@amcstatus", SqlDbType.VarChar, 500).Value = "With Amc"
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Selects Under Warranty records whose period covers the whole range: fromdate no later than
    ''' the range start and todate no earlier than the range end. For a range of days 10 to 20, a
    ''' record running from day 5 to day 25 is included; one from day 12 to day 25 is not.
    ''' </summary>
    Public Function loadwarrentycustomersreport(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,fromdate,withspare,amcamount,todate from amc_details where status=0 and (fromdate <=@fromdate and todate>=@todate) and amcstatus=@amcstatus", con.sqlcon)
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        da.SelectCommand.Parameters.Add("@amcstatus", SqlDbType.VarChar, 500).Value = "Under Warranty"
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Returns active records of any amcstatus whose todate is on or after the given date, that is,
    ''' still running at that date.
    ''' </summary>
    Public Function loadcustomerwithAmcWarrentyreport(ByVal todate As Date) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,fromdate,withspare,amcamount,todate from amc_details where status=0 and todate>=@todate", con.sqlcon)
        da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Reads customer_records instead of amc_details; its first column is name, so a consumer
    ''' expecting a customer column must use name here.
    ''' </summary>
    Public Function loadcustomerwithoutAmcWarrentyCustomerreport() As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select name,place,phone,company,model,meslno from customer_records where status=0 ", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Returns active records ending no later than ten days after sampledate; there is no lower
    ''' bound, so records that expired long before are included too. With sampledate as day 100,
    ''' todate values 95 and 110 qualify and 111 does not.
    ''' </summary>
    Public Function loadremainder(ByVal sampledate As Date) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select customer,place,phone,company,model,meslno,todate,withspare from amc_details where status=0 and todate <= @sampledate+10", con.sqlcon)
        da.SelectCommand.Parameters.Add("@sampledate", SqlDbType.DateTime, 100).Value = sampledate
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        ' An empty result is returned as an empty table.
        If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is DBNull.Value Then
        Else
            con.sqlcon.Close()
            loadremainder = dt
        End If


    End Function
    ''' <summary>
    ''' Builds a completion list of distinct active complaint texts from complaint_records.
    ''' </summary>
    Public Function autocompletecomplaint() As AutoCompleteStringCollection
        Dim col As New AutoCompleteStringCollection
        Dim cmd As New SqlCommand("select distinct(complaint) from complaint_records where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            col.Add(dr.Item(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return col
    End Function
    ''' <summary>
    ''' Returns True when an active amc_details row equals all six values exactly, otherwise False;
    ''' a differing phone alone makes the record count as new. select * puts the table's first
    ''' column in Item(0), so a NULL there gives False even when a row matches.
    ''' </summary>
    Public Function IsDupAmc(ByVal Customer As String, ByVal Place As String, ByVal Phone As String, ByVal Company As String, ByVal Model As String, ByVal MeslNo As String) As Boolean
        Dim da As New SqlDataAdapter("select * from amc_details where  customer=@customer and place=@place and phone=@phone and company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        Dim dt As New DataTable
        da.SelectCommand.Parameters.Add("@Customer", SqlDbType.VarChar, 500).Value = Customer
        da.SelectCommand.Parameters.Add("@Place", SqlDbType.VarChar, 500).Value = Place
        da.SelectCommand.Parameters.Add("@Phone", SqlDbType.VarChar, 500).Value = Phone
        da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = Company
        da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 500).Value = Model
        da.SelectCommand.Parameters.Add("@MeslNo", SqlDbType.VarChar, 500).Value = MeslNo
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) Is DBNull.Value Then
                IsDupAmc = False
            Else
                IsDupAmc = True
            End If
        Else
            IsDupAmc = False
        End If
        con.sqlcon.Close()
        IsDupAmc = IsDupAmc
    End Function
End Class
