' Reads and writes customer and machine history records in SQL Server: customer lookups by name,
' place and serial number, machine specs by company and model, and history rows tagged with a
' purpose of stamping, sales, amc or service. A row counts as active while its status is 0.
' Removal and supersede calls set status to 1, and every history read filters to status 0. Methods
' that take con1 and trans run on the caller's connection and transaction, so the caller must
' open, commit or roll back. All other methods use the class's own connectionclass and open it
' only when it is found closed.
Imports System.Data
Imports System.Data.SqlClient
Public Class customerhistoryclass
    ''' <summary>
    ''' Source of the SqlConnection used by every method that does not receive a caller-supplied
    ''' connection; each such method calls sqlcon() several times for state checks, opening and
    ''' closing.
    ''' </summary>
    Dim con As connectionclass = New connectionclass
    ''' <summary>
    ''' Shared holder for the last ExecuteNonQuery row count; several methods write it before
    ''' returning it, so its value reflects whichever of them ran last on this instance.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Returns each distinct meslno among active customer_records rows matching both name and place
    ''' exactly; the list is empty when nothing matches, and items are the raw boxed column values,
    ''' not converted strings.
    ''' </summary>
    Public Function loadmeslno(ByVal  name As String, ByVal place As String) As ArrayList
        Dim details As ArrayList = New ArrayList
        Dim cmd As SqlCommand = New SqlCommand("select distinct(meslno) from customer_records where name=@name and place=@place and status=0  ", con.sqlcon())
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        Dim reader As SqlDataReader
        ' ExecuteReader needs an open connection, so the state is checked first and an already
        ' open connection is reused rather than opened twice.
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon().Open()
        End If
        reader = cmd.ExecuteReader()
       
        While reader.Read()
            details.Add(reader(0))
        End While
        reader.Close()
        ' The reader is closed before the connection because a connection cannot be closed cleanly
        ' while a reader is still attached to it.
        con.sqlcon().Close()
        Return details
    End Function
    ''' <summary>
    ''' Flattens company and model for every active customer row with this meslno into one list of
    ''' alternating values, company at even indexes and model at odd ones.
    ''' </summary>
    Public Function fetchcompanyandmodel(ByVal meslno As String) As ArrayList
        Dim details As ArrayList = New ArrayList
        Dim cmd As SqlCommand = New SqlCommand("select company,model from customer_records where meslno=@meslno and status=0  ", con.sqlcon())
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim reader As SqlDataReader
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon().Open()
        End If
        reader = cmd.ExecuteReader()

        While reader.Read()
            ' Example: two matching rows give four items, company1, model1, company2, model2, so a
            ' caller reading items 0 and 1 gets only the first row.
            details.Add(reader(0))
            details.Add(reader(1))
        End While
        reader.Close()
        con.sqlcon().Close()
        Return details
    End Function
    ''' <summary>
    ''' Returns seven values per matching active customer row in the fixed order name, place, phone,
    ''' address, tin, cst, custid, all appended to one flat list.
    ''' </summary>
    Public Function fetchcustomerdetails(ByVal meslno As String) As ArrayList
        Dim details As ArrayList = New ArrayList
        Dim cmd As SqlCommand = New SqlCommand("select name,place,phone,address,tin,cst,custid from customer_records where meslno=@meslno and status=0 ", con.sqlcon())
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim reader As SqlDataReader
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon().Open()
        End If
        reader = cmd.ExecuteReader()

        ' Example: with one matching row the list has items 0 to 6; a second matching row would
        ' append items 7 to 13, so callers indexing by position see the first row only.
        While reader.Read()
            details.Add(reader(0))
            details.Add(reader(1))
            details.Add(reader(2))
            details.Add(reader(3))
            details.Add(reader(4))
            details.Add(reader(5))
            details.Add(reader(6))
        End While
        reader.Close()
        con.sqlcon().Close()
        Return details
    End Function
    ''' <summary>
    ''' Looks up capacity then sensitivity from mechine_details for an active company and model
    ''' pair; repeated pairs add further capacity and sensitivity pairs to the same list.
    ''' </summary>
    Public Function fetchcapacityandsensitivity(ByVal company As String, ByVal model As String) As ArrayList
        Dim details As ArrayList = New ArrayList
        Dim cmd As SqlCommand = New SqlCommand("select capacity,sensitivity from mechine_details  where company=@company and model=@model and status=0", con.sqlcon())
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        Dim reader As SqlDataReader
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon().Open()
        End If
        reader = cmd.ExecuteReader()

        While reader.Read()
            details.Add(reader(0))
            details.Add(reader(1))
        End While
        reader.Close()
        con.sqlcon().Close()
        Return details
    End Function
    ''' <summary>
    ''' Adds one history row tagged stamping, on the caller's connection and inside its transaction,
    ''' so the row appears only if the caller commits.
    ''' </summary>
    Public Function insertstampingdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal stampdate As Date, ByVal lmo As String, ByVal lmoregion As String, ByVal panchayath As String, ByVal certno As String, ByVal mhid As String, ByVal MachineID As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As SqlCommand = New SqlCommand("insert into machine_history(company,model,meslno,stampdate,lmo,lmoregion,panchayath,certno,purpose,mhid,Machine_ID)values(@company,@model,@meslno,@stampdate,@lmo,@lmoregion,@panchayath,@certno,@purpose,@mhid,@MachineID)", con1, trans)
        cmd.Parameters.Add("@stampdate", SqlDbType.DateTime, 100).Value = stampdate
        cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = lmo
        cmd.Parameters.Add("@lmoregion", SqlDbType.VarChar, 500).Value = lmoregion
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        cmd.Parameters.Add("@certno", SqlDbType.VarChar, 500).Value = certno
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        ' The purpose tag is what fetchstampdetails filters on, so it must stay exactly stamping
        ' for the row to be read back.
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "stamping"
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@mhid", SqlDbType.VarChar, 500).Value = mhid
        cmd.Parameters.Add("@MachineID", SqlDbType.VarChar, 500).Value = MachineID
        ' ExecuteNonQuery returns the rows inserted, normally 1; a database error surfaces as an
        ' exception to the caller, who can then roll back trans.
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Overwrites the stamping fields of the history row or rows carrying this mhid, inside the
    ''' caller's transaction.
    ''' </summary>
    Public Function updatemachinestampingdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal stampdate As Date, ByVal lmo As String, ByVal lmoregion As String, ByVal panchayath As String, ByVal certno As String, ByVal mhid As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        ' Because status=0 is part of the filter, a row already removed by Remove_machinehistory
        ' is left untouched and the method returns 0.
        Dim cmd As SqlCommand = New SqlCommand("UPDATE    machine_history  SET   company = @company, model = @model, meslno = @meslno, stampdate = @stampdate, lmo = @lmo, lmoregion = @lmoregion, panchayath = @panchayath,   certno = @certno where status=0 and mhid=@mhid", con1, trans)
        cmd.Parameters.Add("@stampdate", SqlDbType.DateTime, 100).Value = stampdate
        cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = lmo
        cmd.Parameters.Add("@lmoregion", SqlDbType.VarChar, 500).Value = lmoregion
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        cmd.Parameters.Add("@certno", SqlDbType.VarChar, 500).Value = certno
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "stamping"
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@mhid", SqlDbType.VarChar, 500).Value = mhid
        i = cmd.ExecuteNonQuery()
        Return i
    End Function

    ''' <summary>
    ''' Marks only the history row with the highest slno for this company, model and meslno as
    ''' status 1, whatever its purpose. Example: matching slnos 4, 9 and 12 give one update, to slno
    ''' 12, returning 1; no match returns 0.
    ''' </summary>
    Public Function updateamcdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal Con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As SqlCommand = New SqlCommand("update machine_history set status=1 where slno in (select max(slno) from machine_history where company=@company and model=@model and meslno=@meslno )", Con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon().Open()

        End If

        Dim k As Integer
        k = cmd.ExecuteNonQuery()
        con.sqlcon().Close()
        Return k
    End Function
    ''' <summary>
    ''' Adds one history row tagged sales with sale date, executive and type, on the caller's
    ''' connection and inside its transaction.
    ''' </summary>
    Public Function insertsalesdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal saledate As Date, ByVal executive As String, ByVal type As String, ByVal macid As String, ByVal uid As String, ByVal companyname As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As SqlCommand = New SqlCommand("insert into machine_history(company,model,meslno,saledate,executive,type,purpose)values(@company,@model,@meslno,@saledate,@executive,@type,@purpose)", con1, trans)
        cmd.Parameters.Add("@saledate", SqlDbType.DateTime, 100).Value = saledate
        cmd.Parameters.Add("@executive", SqlDbType.VarChar, 500).Value = executive
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "sales"
        cmd.Parameters.Add("@macid", SqlDbType.VarChar, 500).Value = macid
        cmd.Parameters.Add("@uid", SqlDbType.VarChar, 500).Value = uid
        cmd.Parameters.Add("@companyname", SqlDbType.VarChar, 1500).Value = companyname
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Sets status 1 on every sales row for this company, model and meslno, not only the newest, so
    ''' after it fetchsalesdetails returns nothing for that machine until a new sales row is
    ''' inserted.
    ''' </summary>
    Public Function updateMachinehistory(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As SqlCommand = New SqlCommand("UPDATE  machine_history  SET   status = 1   WHERE   (company = @company) AND (model = @model) AND (meslno = @meslno) AND (purpose = @purpose)", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "sales"

        i = cmd.ExecuteNonQuery()
        Return i
    End Function

    ''' <summary>
    ''' Adds one history row tagged amc using the class's own connection, outside any caller
    ''' transaction, so it is saved at once and a later rollback elsewhere does not undo it.
    ''' </summary>
    Public Function insertamcdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal amcdate As Date, ByVal withspare As String) As Integer
        Dim cmd As SqlCommand = New SqlCommand("insert into machine_history(company,model,meslno,amcdate,withspare,purpose)values(@company,@model,@meslno,@amcdate,@withspare,@purpose)", con.sqlcon())
        cmd.Parameters.Add("@amcdate", SqlDbType.DateTime, 100).Value = amcdate
        cmd.Parameters.Add("@withspare", SqlDbType.VarChar, 500).Value = withspare
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "amc"
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon().Open()

        End If

        i = cmd.ExecuteNonQuery()
        con.sqlcon().Close()

        Return i
    End Function
    ''' <summary>
    ''' Adds one history row tagged service with complaint and service data plus the mhid and
    ''' Machine_Id, inside the caller's transaction.
    ''' </summary>
    Public Function insertservicedetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal complaintdate As Date, ByVal complaint As String, ByVal engineer As String, ByVal servicedate As Date, ByVal servicecharge As Double, ByVal mhid As String, ByVal Machine_Id As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As SqlCommand = New SqlCommand("insert into machine_history(company,model,meslno,complaintdate,complaint,engineer,servicedate,purpose,servicecharge,mhid,Machine_Id)values(@company,@model,@meslno,@complaintdate,@complaint,@engineer,@servicedate,@purpose,@servicecharge,@mhid,@Machine_Id)", con1, trans)
        cmd.Parameters.Add("@complaintdate", SqlDbType.DateTime, 100).Value = complaintdate
        cmd.Parameters.Add("@complaint", SqlDbType.VarChar, 500).Value = complaint
        cmd.Parameters.Add("@engineer", SqlDbType.VarChar, 500).Value = engineer
        cmd.Parameters.Add("@servicedate", SqlDbType.DateTime, 100).Value = servicedate
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        ' The Double charge is sent as a SQL money value; the size argument has no effect on this
        ' fixed-size type.
        cmd.Parameters.Add("@servicecharge", SqlDbType.Money, 500).Value = servicecharge
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "service"
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@mhid", SqlDbType.VarChar, 500).Value = mhid
        cmd.Parameters.Add("@Machine_Id", SqlDbType.VarChar, 500).Value = Machine_Id
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Rewrites the service fields of the active row or rows with this mhid and forces purpose back
    ''' to service, so a row with another purpose under this mhid would become a service row.
    ''' </summary>
    Public Function updateservicedetails_machinehistory(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal complaintdate As Date, ByVal complaint As String, ByVal engineer As String, ByVal servicedate As Date, ByVal servicecharge As Double, ByVal mhid As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As SqlCommand = New SqlCommand("update machine_history set company=@company , model=@model , meslno=@meslno , complaintdate=@complaintdate , complaint=@complaint , engineer=@engineer , servicedate=@servicedate , purpose=@purpose , servicecharge=@servicecharge where mhid=@mhid and status=0", con1, trans)
        cmd.Parameters.Add("@complaintdate", SqlDbType.DateTime, 100).Value = complaintdate
        cmd.Parameters.Add("@complaint", SqlDbType.VarChar, 500).Value = complaint
        cmd.Parameters.Add("@engineer", SqlDbType.VarChar, 500).Value = engineer
        cmd.Parameters.Add("@servicedate", SqlDbType.DateTime, 100).Value = servicedate
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@servicecharge", SqlDbType.Money, 500).Value = servicecharge
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "service"
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@mhid", SqlDbType.VarChar, 500).Value = mhid
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Soft-removes every history row with this mhid by setting status 1, whatever its current
    ''' status or purpose; rows stay in the table but drop out of all the status-filtered reads.
    ''' </summary>
    Public Function Remove_machinehistory(ByVal mhid As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As SqlCommand = New SqlCommand("update machine_history set status=1 where mhid=@mhid   ", con1, trans)
        cmd.Parameters.Add("@mhid", SqlDbType.VarChar, 500).Value = mhid
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Returns the active stamping rows of one machine as a DataTable; no match gives an empty
    ''' table, while any exception is caught and Nothing is returned, so callers must test for
    ''' Nothing.
    ''' </summary>
    Public Function fetchstampdetails(ByVal company As String, ByVal model As String, ByVal meslno As String) As DataTable
        Try
            Dim dt As DataTable = New DataTable
            Dim da As SqlDataAdapter = New SqlDataAdapter("select stampdate,lmo,lmoregion,panchayath,certno from machine_history where company=@company and model=@model and meslno=@meslno and status=0 and purpose=@purpose", con.sqlcon())
            da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
            da.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "stamping"

            If con.sqlcon().State = ConnectionState.Closed Then
                con.sqlcon().Open()
            End If
            ' Fill runs the select on the connection opened above and loads all rows into dt.
            da.Fill(dt)
            Return dt
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns sale date, executive and type for active sales rows of one machine; as with the
    ''' other fetch methods, Nothing means an exception occurred, an empty table means no rows.
    ''' </summary>
    Public Function fetchsalesdetails(ByVal company As String, ByVal model As String, ByVal meslno As String) As DataTable
        Try
            Dim dt As DataTable = New DataTable
            Dim da As SqlDataAdapter = New SqlDataAdapter("select saledate,executive,type from machine_history where company=@company and model=@model and meslno=@meslno and status=0 and purpose=@purpose", con.sqlcon())
            da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
            da.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "sales"

            If con.sqlcon().State = ConnectionState.Closed Then
                con.sqlcon().Open()
            End If
            da.Fill(dt)
            Return dt
        Catch ex As Exception

        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Reads amc dates and the withspare flag from history rows tagged amc, the rows written by
    ''' insertamcdetails.
    ''' </summary>
    Public Function fetchamcdetails(ByVal company As String, ByVal model As String, ByVal meslno As String) As DataTable
        Try
            Dim dt As DataTable = New DataTable
            Dim da As SqlDataAdapter = New SqlDataAdapter("select amcdate,withspare from machine_history where company=@company and model=@model and meslno=@meslno and status=0 and purpose=@purpose", con.sqlcon())
            da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
            da.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "amc"

            If con.sqlcon().State = ConnectionState.Closed Then
                con.sqlcon().Open()
            End If
            da.Fill(dt)
            Return dt
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads amc periods from the amc_details table instead of machine_history, returning todate,
    ''' fromdate and withspare for active rows with no purpose filter.
    ''' </summary>
    Public Function fetchamcdetailsnew(ByVal company As String, ByVal model As String, ByVal meslno As String) As DataTable
        Try
            Dim dt As DataTable = New DataTable
            Dim da As SqlDataAdapter = New SqlDataAdapter("select todate,fromdate,withspare from amc_details where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon())
            da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno

            If con.sqlcon().State = ConnectionState.Closed Then
                con.sqlcon().Open()
            End If
            da.Fill(dt)
            Return dt
        Catch ex As Exception

        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns active service history for one machine; rows with a null complaint are excluded even
    ''' when tagged service.
    ''' </summary>
    Public Function fetchservicedetails(ByVal company As String, ByVal model As String, ByVal meslno As String) As DataTable
        Try
            Dim dt As DataTable = New DataTable
            Dim da As SqlDataAdapter = New SqlDataAdapter("select complaintdate,complaint,engineer,servicedate,servicecharge from machine_history where company=@company and model=@model and meslno=@meslno and status=0 and purpose=@purpose AND (complaint IS NOT NULL)", con.sqlcon())
            da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
            da.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "service"

            If con.sqlcon().State = ConnectionState.Closed Then
                con.sqlcon().Open()
            End If
            da.Fill(dt)
            Return dt
        Catch ex As Exception

        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Lists the active SERVICEMASTER rows under one receipt number, giving customer, address,
    ''' place, machine, model, meslno, status and receipt number; any exception yields Nothing.
    ''' </summary>
    Public Function fetchServiceMachines(ByVal receiptno As String) As DataTable
        Try
            Dim dt As DataTable = New DataTable
            Dim da As SqlDataAdapter = New SqlDataAdapter("SELECT  customer, address, place, machine, model, meslno, status, receiptno FROM    SERVICEMASTER WHERE   (status = 0) AND (receiptno = @receiptno)", con.sqlcon())
            da.SelectCommand.Parameters.Add("@receiptno", SqlDbType.VarChar, 500).Value = receiptno

            If con.sqlcon().State = ConnectionState.Closed Then
                con.sqlcon().Open()
            End If
            da.Fill(dt)
            Return dt
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

End Class
