' Reads and writes contract rows in amc_details and fills WinForms autocomplete lists from several
' other tables. It also answers yes/no duplicate and due-date questions about a machine identified
' by company, model and meslno. Every method goes through the shared con object. Most methods open
' con.sqlcon only when it is closed and close it after reading. The autocomplete readers use
' con.dupcon without opening it, so it must already be open when they run. insertamc and the first
' updateamc overload leave sqlcon open, and the next call on this instance reuses or closes it.
Imports System.Data.SqlTypes
Imports System.Data.SqlClient

Public Class amcentryclass

    ''' <summary>
    ''' One connection holder per instance, so every call on the same amcentryclass shares the open
    ''' or closed state of its sqlcon and dupcon.
    ''' </summary>
    Dim con As New connectionclass

    ''' <summary>
    ''' customer is matched with LIKE as given, so callers add any % wildcards themselves. A
    ''' non-empty Qry switches to a grouped query that returns one row per distinct customer, place,
    ''' phone, address and custid. That row carries blank placeholder columns in the same positions
    ''' as the detail query and an unnamed max(machine_id) column. For example, a customer with
    ''' machines 3 and 8 yields one row showing 8.
    ''' </summary>
    Function fetchbyname(ByVal customer As String, Optional ByVal Qry As String = "") As DataTable
        Try
            Dim dt As DataTable = New DataTable
            Dim Sql As String
            If Qry <> "" Then
                Sql = "select customer,place,phone,'' as company,'' as model,'' as meslno,'' amcstatus,'' as todate,address,custid,'' as amcamount,'' as slno,'' as withspare,max(machine_id)  from amc_details where customer like @customer and status=0 group by customer,place,phone,address,custid"
            Else
                Sql = "select customer,place,phone,company,model,meslno,amcstatus,todate,address,custid,amcamount,slno,withspare,machine_id from amc_details where customer like @customer and status=0"
            End If

            Dim da As SqlDataAdapter = New SqlDataAdapter(Sql, con.sqlcon)
            da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
            ' Opening only when closed lets an earlier call that left sqlcon open, such as
            ' insertamc, be reused without an InvalidOperationException.
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            ' The table is returned when it is empty or when its first cell (customer) is not
            ' NULL. If the first row's customer is NULL, execution reaches End Function, the
            ' caller receives Nothing, and sqlcon stays open.
            If dt.Rows.Count = 0 OrElse dt.Rows(0).Item(0) IsNot DBNull.Value Then
                con.sqlcon.Close()
                Return dt
            End If

        Catch ex As Exception
            ' A bare Throw rethrows with the original stack trace. The connection is not closed on
            ' this path.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Distinct companies from mechine_details (spelled as the table is named) for autocomplete.
    ''' ExecuteReader on dupcon needs that connection already open, because nothing here opens it.
    ''' </summary>
    Function autocompletecompany() As AutoCompleteStringCollection
        Dim mcoll As AutoCompleteStringCollection = New AutoCompleteStringCollection()
        Dim cmd As SqlCommand = New SqlCommand("select distinct(company) from mechine_details where status=0", con.dupcon)
        Dim rd As SqlDataReader = cmd.ExecuteReader
        Do While rd.Read
            mcoll.Add(rd(0))
        Loop
        rd.Close()
        Return mcoll
    End Function
    ''' <summary>
    ''' Customer names come from machine_sale_master rather than amc_details, so suggestions include
    ''' buyers who have no contract row.
    ''' </summary>
    Function autocompletename() As AutoCompleteStringCollection
        Dim mcoll As AutoCompleteStringCollection = New AutoCompleteStringCollection()
        Dim cmd As SqlCommand = New SqlCommand("select distinct(customer) from machine_sale_master where status=0", con.dupcon)
        Dim rd As SqlDataReader = cmd.ExecuteReader
        Do While rd.Read
            mcoll.Add(rd(0))
        Loop
        rd.Close()
        Return mcoll
    End Function

    ''' <summary>
    ''' Same source table as autocompletename, giving distinct places instead.
    ''' </summary>
    Function autocompleteplace() As AutoCompleteStringCollection
        Dim mcoll As AutoCompleteStringCollection = New AutoCompleteStringCollection()
        Dim cmd As SqlCommand = New SqlCommand("select distinct(place) from machine_sale_master where status=0", con.dupcon)
        Dim rd As SqlDataReader = cmd.ExecuteReader
        Do While rd.Read
            mcoll.Add(rd(0))
        Loop
        rd.Close()
        Return mcoll
    End Function

    ''' <summary>
    ''' Models are narrowed to one company by exact equality, unlike the LIKE searches, so the
    ''' company text must match the stored value.
    ''' </summary>
    Function autocompletemodel(ByVal company As String) As AutoCompleteStringCollection
        Dim mcoll As AutoCompleteStringCollection = New AutoCompleteStringCollection()
        Dim cmd As SqlCommand = New SqlCommand("select distinct(model) from mechine_details where status=0 and company=@company", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = company
        Dim rd As SqlDataReader = cmd.ExecuteReader
        Do While rd.Read
            mcoll.Add(rd(0))
        Loop
        rd.Close()
        Return mcoll
    End Function


    ''' <summary>
    ''' Same detail columns and return rule as fetchbyname's detail form but without machine_id.
    ''' There is no Try block here, so database errors reach the caller.
    ''' </summary>
    Function fetchbycompany(ByVal company As String) As DataTable
        Dim dt As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,address,custid,amcamount,slno,withspare from amc_details where company like @company and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        If dt.Rows.Count = 0 OrElse dt.Rows(0).Item(0) IsNot DBNull.Value Then
            con.sqlcon.Close()
            Return dt
        End If
    End Function

    ''' <summary>
    ''' The empty Catch turns any database failure into a Nothing result, the same result as the
    ''' NULL-first-customer case.
    ''' </summary>
    Function fetchbymodel(ByVal model As String) As DataTable
        Try
            Dim dt As DataTable = New DataTable
            Dim da As SqlDataAdapter = New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,address,custid,amcamount,slno,withspare from amc_details where model like @model and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            If dt.Rows.Count = 0 OrElse dt.Rows(0).Item(0) IsNot DBNull.Value Then
                con.sqlcon.Close()
                Return dt
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Searches by meslno with LIKE. It otherwise follows fetchbymodel's columns, return rule and
    ''' silent Catch.
    ''' </summary>
    Function fetchbymeslno(ByVal meslno As String) As DataTable
        Try
            Dim dt As DataTable = New DataTable
            Dim da As SqlDataAdapter = New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,address,custid,amcamount,slno,withspare from amc_details where meslno like @meslno and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            If dt.Rows.Count = 0 OrElse dt.Rows(0).Item(0) IsNot DBNull.Value Then
                con.sqlcon.Close()
                Return dt
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Searches by CustID with LIKE. It otherwise follows fetchbymodel's columns, return rule and
    ''' silent Catch.
    ''' </summary>
    Function fetchbyCustID(ByVal CustID As String) As DataTable
        Try
            Dim dt As DataTable = New DataTable
            Dim da As SqlDataAdapter = New SqlDataAdapter("select customer,place,phone,company,model,meslno,amcstatus,todate,address,CustID,amcamount,slno,withspare from amc_details where CustID like @CustID and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustID
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            If dt.Rows.Count = 0 OrElse dt.Rows(0).Item(0) IsNot DBNull.Value Then
                con.sqlcon.Close()
                Return dt
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns the highest slno among active rows for this exact machine, or 0 when there are none.
    ''' MAX without GROUP BY always yields one row, which is NULL when nothing matches, so the
    ''' DBNull branch supplies the 0. For example, slnos 4 and 9 give 9. The command runs on dupcon,
    ''' while the state check and Close act on sqlcon.
    ''' </summary>
    Function getslno(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim maxi As Integer
        Dim cmd As SqlCommand = New SqlCommand("select max(slno) from amc_details where company=@company and model=@model and meslno=@meslno and  status=0", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim rd As SqlDataReader = cmd.ExecuteReader
        Do While rd.Read
            If rd(0) Is DBNull.Value Then
                maxi = 0
            Else
                maxi = rd(0)
            End If
        Loop
        rd.Close()
        con.sqlcon.Close()
        Return maxi
    End Function

    ''' <summary>
    ''' Same query and 0-for-none rule as getslno, but executed on sqlcon, which is opened here and
    ''' closed afterwards.
    ''' </summary>
    Function getslnoExist(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim maxi As Integer
        Dim cmd As SqlCommand = New SqlCommand("select max(slno) from amc_details where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim rd As SqlDataReader = cmd.ExecuteReader
        Do While rd.Read
            If rd(0) Is DBNull.Value Then
                maxi = 0
            Else
                maxi = rd(0)
            End If
        Loop
        rd.Close()
        con.sqlcon.Close()
        Return maxi
    End Function
    Function insertamc(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal customer As String, ByVal place As String, ByVal phone As String, ByVal fromdate As Date, ByVal amcamount As Double, ByVal withspare As String, ByVal amcstatus As String, ByVal address As String, ByVal CustID As String, Optional ByVal AmcNo As String = "") As Integer
        Dim cmd As SqlCommand = New SqlCommand("INSERT INTO AMC_DETAILS(company,model,meslno,customer,place,phone,fromdate,todate,amcamount,withspare,amcstatus,address,CustID,amc_no)" & "VALUES(@company,@model,@meslno,@customer,@place,@phone,@fromdate,@fromdate+365,@amcamount,@withspare,@amcstatus,@address,@CustID,@amc_no)", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 200).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 200).Value = customer
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = place
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 200).Value = address
        cmd.Parameters.Add("@withspare", SqlDbType.VarChar, 500).Value = withspare
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 200).Value = phone
        cmd.Parameters.Add("@amcamount", SqlDbType.Money, 100).Value = amcamount
        cmd.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        cmd.Parameters.Add("@amcstatus", SqlDbType.VarChar, 200).Value = amcstatus
        cmd.Parameters.Add("@CustID", SqlDbType.VarChar, 200).Value = CustID
        cmd.Parameters.Add("@amc_no", SqlDbType.VarChar, 200).Value = AmcNo
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim msg As Integer
        msg = cmd.ExecuteNonQuery
        Return msg
    End Function


    ''' <summary>
    ''' Renews the period, amount and spare and status fields on every active row for this company,
    ''' model and meslno. If several rows match, all of them change, and the return value counts
    ''' them. todate is again fromdate plus 365 days. sqlcon is left open.
    ''' </summary>
    Function updateamc(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal fromdate As Date, ByVal amcamount As Double, ByVal withspare As String, ByVal amcstatus As String) As Integer
        Dim cmd As SqlCommand = New SqlCommand("update AMC_DETAILS set fromdate=@fromdate,todate=@fromdate+365,amcamount=@amcamount,withspare=@withspare,amcstatus=@amcstatus where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 200).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@withspare", SqlDbType.VarChar, 500).Value = withspare
        cmd.Parameters.Add("@amcamount", SqlDbType.Money, 100).Value = amcamount
        cmd.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        cmd.Parameters.Add("@amcstatus", SqlDbType.VarChar, 200).Value = amcstatus
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim msg As Integer
        msg = cmd.ExecuteNonQuery
        Return msg
    End Function

    ''' <summary>
    ''' updateamc inside the caller's connection and transaction.
    ''' </summary>
    Function updateamc(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal fromdate As Date, ByVal amcamount As Double, ByVal withspare As String, ByVal amcstatus As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' Runs on the caller's connection and transaction and does not touch con, so the caller
        ' opens, commits or rolls back. SqlCommand requires trans to belong to con1, or execution
        ' throws.
        Dim cmd As SqlCommand = New SqlCommand("update AMC_DETAILS set fromdate=@fromdate,todate=@fromdate+365,amcamount=@amcamount,withspare=@withspare,amcstatus=@amcstatus where company=@company and model=@model and meslno=@meslno and status=0", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 200).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@withspare", SqlDbType.VarChar, 500).Value = withspare
        cmd.Parameters.Add("@amcamount", SqlDbType.Money, 100).Value = amcamount
        cmd.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        cmd.Parameters.Add("@amcstatus", SqlDbType.VarChar, 200).Value = amcstatus
        Return cmd.ExecuteNonQuery
    End Function


    ''' <summary>
    ''' Looks up todate by slno with no status filter. If no row matches, the loop never assigns,
    ''' and the default Date value is returned. If several rows match, the last one read wins. The
    ''' Integer slno is sent as a BigInt parameter.
    ''' </summary>
    Function getdate(ByVal slno As Integer) As Date
        Dim dt As Date
        Dim cmd As SqlCommand = New SqlCommand("select todate from amc_details where slno=@slno", con.sqlcon)
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 300).Value = slno
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim rd As SqlDataReader = cmd.ExecuteReader
        Do While rd.Read
            dt = rd(0)
        Loop
        rd.Close()
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Mirror of getdate for the fromdate column, with the same no-row and many-row behaviour.
    ''' </summary>
    Function fromdate(ByVal slno As Integer) As Date
        Dim dt As Date
        Dim cmd As SqlCommand = New SqlCommand("select fromdate from amc_details where slno=@slno", con.sqlcon)
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 300).Value = slno
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim rd As SqlDataReader = cmd.ExecuteReader
        Do While rd.Read
            dt = rd(0)
        Loop
        rd.Close()
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Lists active rows whose amcstatus is exactly "With Amc" and whose fromdate lies within the
    ''' inclusive BETWEEN range. Because datetimes compare with their time part, a todate at
    ''' midnight excludes contracts that start later that same day.
    ''' </summary>
    Public Function loadcustomersreport(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter("select amc_no, customer,place,phone,company,model,meslno,fromdate,withspare,amcamount from amc_details where status=0 and (fromdate between @fromdate and @todate) and amcstatus=@amcstatus", con.sqlcon)
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        da.SelectCommand.Parameters.Add("@amcstatus", SqlDbType.VarChar, 500).Value = "With Amc"
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Lists "Under Warranty" rows whose period spans the whole window, meaning they start on or
    ''' before fromdate and end on or after todate. For example, a window of days 10 to 20 includes
    ''' a warranty running from day 5 to day 25 but not one running from day 12 to day 30.
    ''' </summary>
    Public Function loadwarrentycustomersreport(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter("select customer,place,phone,company,model,meslno,fromdate,withspare,amcamount,todate from amc_details where status=0 and (fromdate <=@fromdate and todate>=@todate) and amcstatus=@amcstatus", con.sqlcon)
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        da.SelectCommand.Parameters.Add("@amcstatus", SqlDbType.VarChar, 500).Value = "Under Warranty"
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Lists every active row, of any amcstatus, whose todate is on or after the given date, so
    ''' both contracts and warranties still running at that point appear.
    ''' </summary>
    Public Function loadcustomerwithAmcWarrentyreport(ByVal todate As Date) As DataTable
        Dim dt As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter("select customer,place,phone,company,model,meslno,fromdate,withspare,amcamount,todate from amc_details where status=0 and todate>=@todate", con.sqlcon)
        da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Reads customer_records instead of amc_details, and its first column is name rather than
    ''' customer.
    ''' </summary>
    Public Function loadcustomerwithoutAmcWarrentyCustomerreport() As DataTable
        Dim dt As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter("select name,place,phone,company,model,meslno from customer_records where status=0 ", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Lists active rows whose todate is at most ten days after sampledate. There is no lower
    ''' bound, so already expired rows are included. With sampledate on day D, rows ending on D-30
    ''' and D+7 appear and a row ending on D+11 does not. The return rule matches fetchbyname.
    ''' </summary>
    Public Function loadremainder(ByVal sampledate As Date) As DataTable
        Dim dt As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter("select customer,place,phone,company,model,meslno,todate,withspare from amc_details where status=0 and todate <= @sampledate+10", con.sqlcon)
        da.SelectCommand.Parameters.Add("@sampledate", SqlDbType.DateTime, 100).Value = sampledate
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        If dt.Rows.Count = 0 OrElse dt.Rows(0).Item(0) IsNot DBNull.Value Then
            con.sqlcon.Close()
            Return dt
        End If
    End Function

    ''' <summary>
    ''' Distinct complaint texts from complaint_records, read over dupcon with the same
    ''' open-connection requirement as the other autocomplete readers.
    ''' </summary>
    Function autocompletecomplaint() As AutoCompleteStringCollection
        Dim mcoll As AutoCompleteStringCollection = New AutoCompleteStringCollection()
        Dim cmd As SqlCommand = New SqlCommand("select distinct(complaint) from complaint_records where status=0", con.dupcon)
        Dim rd As SqlDataReader = cmd.ExecuteReader
        Do While rd.Read
            mcoll.Add(rd(0))
        Loop
        rd.Close()
        Return mcoll
    End Function

    Public Function IsDupAmc(ByVal Customer As String, ByVal Place As String, ByVal Phone As String, ByVal Company As String, ByVal Model As String, _
                             ByVal MeslNo As String, ByVal ToDate As Date, Optional ByVal AmcNO As String = "") As Boolean
        Dim dt As DataTable = New DataTable
        Dim SqlQry As String
        If AmcNO <> "" Then
            SqlQry = "select * from amc_details where  company=@company and model=@model and meslno=@meslno and status=0 and amc_no<>@amc_no and ToDate>=@ToDate"
        Else
            SqlQry = "select * from amc_details where  company=@company and model=@model and meslno=@meslno and status=0 and ToDate>=@ToDate "
        End If
        Dim da As SqlDataAdapter = New SqlDataAdapter(SqlQry, con.dupcon)
        da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = Company
        da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 500).Value = Model
        da.SelectCommand.Parameters.Add("@MeslNo", SqlDbType.VarChar, 500).Value = MeslNo
        da.SelectCommand.Parameters.Add("@ToDate", SqlDbType.DateTime).Value = ToDate
        da.SelectCommand.Parameters.Add("@amc_no", SqlDbType.VarChar, 200).Value = AmcNO
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            ' The NULL test looks at the first column of select *, so the outcome also depends on
            ' which column the table lists first.
            If dt.Rows(0).Item(0) Is DBNull.Value Then Return False Else Return True
        Else
            Return False
        End If
    End Function

    Public Function IsDupAmcCheck(ByVal Customer As String, ByVal Place As String, ByVal Phone As String, ByVal Company As String, ByVal Model As String, _
                             ByVal MeslNo As String, ByVal ToDate As Date, Optional ByVal AmcNo As String = "") As Boolean
        Dim dt As DataTable = New DataTable
        Dim SqlQry As String
        If AmcNo <> "" Then
            SqlQry = "select * from amc_details where  customer<>@customer and place<>@place and company=@company and model=@model and meslno=@meslno and status=0 and amc_no=@amc_no and ToDate<=@ToDate "
        Else
            SqlQry = "select * from amc_details where  customer<>@customer and place<>@place and company=@company and model=@model and meslno=@meslno and status=0  and ToDate<=@ToDate"
        End If
        Dim da As SqlDataAdapter = New SqlDataAdapter(SqlQry, con.sqlcon)

        da.SelectCommand.Parameters.Add("@Customer", SqlDbType.VarChar, 500).Value = Customer
        da.SelectCommand.Parameters.Add("@Place", SqlDbType.VarChar, 500).Value = Place
        da.SelectCommand.Parameters.Add("@Phone", SqlDbType.VarChar, 500).Value = Phone
        da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = Company
        da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 500).Value = Model
        da.SelectCommand.Parameters.Add("@MeslNo", SqlDbType.VarChar, 500).Value = MeslNo
        da.SelectCommand.Parameters.Add("@ToDate", SqlDbType.DateTime).Value = ToDate
        da.SelectCommand.Parameters.Add("@amc_no", SqlDbType.VarChar, 200).Value = AmcNo
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) Is DBNull.Value Then IsDupAmcCheck = False Else IsDupAmcCheck = True
        Else
            IsDupAmcCheck = False
        End If
        con.sqlcon.Close()
        Return IsDupAmcCheck
    End Function

    ''' <summary>
    ''' Loads every active stamping_details row and compares in memory. It returns True at the first
    ''' row with the same company, model and meslno whose name or place differs from the caller's.
    ''' Rows with a NULL name or place are skipped. And is not short-circuiting, so every comparison
    ''' in a row is evaluated. ORDER BY does not change the outcome. With no match, the implicit
    ''' False of the function variable is returned.
    ''' </summary>
    Public Function IsDupMachine(ByVal Customer As String, ByVal Place As String, ByVal Phone As String, ByVal Company As String, ByVal Model As String, _
                            ByVal MeslNo As String) As Boolean
        Dim obsdt As DataTable = New DataTable
        Dim obsdaa As SqlDataAdapter = New SqlDataAdapter("select name,place, company,model,meslno from stamping_details where " & _
                                                          " status=0 order by company ", con.dupcon)
        obsdaa.Fill(obsdt)
        For i As Integer = 0 To obsdt.Rows.Count - 1
            If Not IsDBNull(obsdt.Rows(i).Item(0)) And Not IsDBNull(obsdt.Rows(i).Item(1)) Then
                If ((Customer <> obsdt.Rows(i).Item(0)) Or (Place <> obsdt.Rows(i).Item(1))) And Company = obsdt.Rows(i).Item(2) _
                       And Model = obsdt.Rows(i).Item(3) And MeslNo = obsdt.Rows(i).Item(4) Then
                    Return True
                End If
            End If
        Next
        Return IsDupMachine
    End Function

    ''' <summary>
    ''' Same in-memory test as IsDupMachine against customer_records on sqlcon. A True result
    ''' returns from inside the loop, before the Close, so sqlcon remains open in that case.
    ''' </summary>
    Public Function IsDupMachineCustomerRecords(ByVal Customer As String, ByVal Place As String, ByVal Phone As String, ByVal Company As String, ByVal Model As String, _
                           ByVal MeslNo As String) As Boolean
        Dim obsdt As DataTable = New DataTable
        Dim obsdaa As SqlDataAdapter = New SqlDataAdapter("select name,place, company,model,meslno from customer_records where " & _
                                                          " status=0 order by company ", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        obsdaa.Fill(obsdt)
        For i As Integer = 0 To obsdt.Rows.Count - 1
            If Not IsDBNull(obsdt.Rows(i).Item(0)) And Not IsDBNull(obsdt.Rows(i).Item(1)) Then
                If ((Customer <> obsdt.Rows(i).Item(0)) Or (Place <> obsdt.Rows(i).Item(1))) And Company = obsdt.Rows(i).Item(2) _
                       And Model = obsdt.Rows(i).Item(3) And MeslNo = obsdt.Rows(i).Item(4) Then
                    Return True
                End If
            End If
        Next
        con.sqlcon.Close()
        Return IsDupMachineCustomerRecords
    End Function

    ''' <summary>
    ''' Reports True when a customer_records row matches name, place, company, model and meslno
    ''' exactly and its Amc_Duedate is on or after the given date. Phone and AMCNo are not used in
    ''' the query. Whether text comparisons ignore case depends on the database collation.
    ''' </summary>
    Public Function IsCheckAmcDueDate(ByVal Customer As String, ByVal Place As String, ByVal Phone As String, ByVal Company As String, ByVal Model As String, _
                             ByVal MeslNo As String, ByVal Amc_Duedate As Date, ByVal AMCNo As String) As Boolean
        Dim dt As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter("select * from customer_records where  name=@customer and place=@place and company=@company and model=@model and meslno=@meslno and status=0 and Amc_Duedate>=@Amc_Duedate ", con.sqlcon)
        da.SelectCommand.Parameters.Add("@Customer", SqlDbType.VarChar, 500).Value = Customer
        da.SelectCommand.Parameters.Add("@Place", SqlDbType.VarChar, 500).Value = Place
        da.SelectCommand.Parameters.Add("@Phone", SqlDbType.VarChar, 500).Value = Phone
        da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = Company
        da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 500).Value = Model
        da.SelectCommand.Parameters.Add("@MeslNo", SqlDbType.VarChar, 500).Value = MeslNo
        da.SelectCommand.Parameters.Add("@Amc_Duedate", SqlDbType.DateTime).Value = Amc_Duedate
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) Is DBNull.Value Then IsCheckAmcDueDate = False Else IsCheckAmcDueDate = True
        Else
            IsCheckAmcDueDate = False
        End If
        con.sqlcon.Close()
        Return IsCheckAmcDueDate
    End Function

    ''' <summary>
    ''' Reports True when an active stock row with soldstatus=0 exists for the machine, meaning it
    ''' is still counted as unsold. Sold or inactive rows never count.
    ''' </summary>
    Public Function IsDupStock(ByVal Company As String, ByVal Model As String, ByVal MeslNo As String) As Boolean
        Dim dt As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter("select * from machine_stock where company=@company and model=@model and meslno=@meslno and status=0 and soldstatus=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = Company
        da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 500).Value = Model
        da.SelectCommand.Parameters.Add("@MeslNo", SqlDbType.VarChar, 500).Value = MeslNo

        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) Is DBNull.Value Then IsDupStock = False Else IsDupStock = True
        Else
            IsDupStock = False
        End If
        con.sqlcon.Close()
        Return IsDupStock
    End Function

End Class
