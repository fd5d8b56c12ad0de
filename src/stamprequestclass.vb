' Reads and changes stamping requests stored in SQL Server, using stampingrequestMaster for
' request headers and stampingrequest for the machine lines under each request. Each read method
' uses the sqlcon of this instance's connectionclass: it opens the connection if it is closed,
' fills a new DataTable through a parameterised adapter, then closes the connection. All reads and
' deletes act only on rows with status = 0. The reqid-based delete and the master update run on a
' connection and transaction supplied by the caller, so they can be committed or rolled back
' together.
Imports System.Data
Imports System.Data.SqlClient
Public Class stamprequestclass
    Dim st As RvStampingRequest
    Dim con As New connectionclass

    Public Function fetchrequestmasterdata(ByVal reqid As String) As DataTable
        Dim dt As New DataTable
        ' If no pending header has this reqid, the table comes back with columns but no rows.
        Dim da As New SqlDataAdapter("SELECT reqid, reqdate, panchayath, lmo, circle, nooftmachine, conveyance, totalamt, atsite, status,totalcollection FROM stampingrequestMaster WHERE(status = 0) AND (reqid = @reqid)", con.sqlcon)
        da.SelectCommand.Parameters.Add("@reqid", SqlDbType.VarChar, 500).Value = reqid
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt


    End Function

    Public Function fetchrequestmasterbydate(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As New DataTable
        ' BETWEEN includes both ends. Because both parameters are DateTime, a todate at midnight
        ' leaves out rows stamped later on that same day.
        Dim da As New SqlDataAdapter("SELECT reqid, reqdate, panchayath, lmo, circle, nooftmachine, conveyance, totalamt, atsite, status FROM stampingrequestMaster WHERE(status = 0) AND  reqdate between @from and @to", con.sqlcon)
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 500).Value = fromdate
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 500).Value = todate
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt


    End Function
    Public Function fetchrequestdetails(ByVal reqid As String) As DataTable
        Dim dt As New DataTable
        ' Builds one summary row per group of pno, make, model, range, sensitivity, class and
        ' reqid. For each group it gives the lowest and highest meslno as sslno and eslno, and the
        ' sums of qty, fees and collectionamt. Example: three lines in one group with meslno 5, 7
        ' and 9 and qty 1 each give sslno 5, eslno 9 and qty 3.
        Dim da As New SqlDataAdapter("SELECT MAX(make) AS make, MAX(model) AS model, MIN(meslno) AS sslno, MAX(meslno) AS eslno, reqid, minvalue, maxvalue, sensitivity, class, SUM(qty) AS qty, SUM(fees) AS fees, SUM(collectionamt) AS collectionamt,max(pno) as pno " & _
                                     " FROM stampingrequest WHERE (status = 0)  AND (reqid = @reqid)" & _
                                     " GROUP BY pno,make, model, minvalue, maxvalue, sensitivity, class, reqid ", con.sqlcon)
        da.SelectCommand.Parameters.Add("@reqid", SqlDbType.VarChar, 500).Value = reqid
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function


    Public Function fetchpno_print(ByVal reqid As String) As DataTable
        Dim dt As New DataTable
        ' Returns one pno row for each pending line, so the same pno can appear more than once.
        Dim da As New SqlDataAdapter("select pno FROM stampingrequest WHERE (status = 0)  AND (reqid = @reqid) ", con.sqlcon)

        da.SelectCommand.Parameters.Add("@reqid", SqlDbType.VarChar, 500).Value = reqid
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt


    End Function

    Public Function fetchrequestdetailsFIll(ByVal reqid As String) As DataTable
        Dim dt As New DataTable
        ' Returns the pending lines ungrouped, one row per machine, including machine_id, custid
        ' and stampstatus, which the summary query does not return.
        Dim da As New SqlDataAdapter("SELECT  make, model, meslno, minvalue, maxvalue, sensitivity, class, qty, fees, reqid, status,collectionamt,stampstatus,custid,range,pno,machine_id " & _
                                     " FROM  stampingrequest WHERE(status = 0) AND (reqid = @reqid)", con.sqlcon)

        da.SelectCommand.Parameters.Add("@reqid", SqlDbType.VarChar, 500).Value = reqid
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Deletes the pending lines for a single machine rather than for a whole request.
    ''' </summary>
    Public Function DeletestampingRequest_mid(ByVal reqid As String) As Integer
        Try
            Dim n As Integer
            ' The value bound to @reqid is compared with machine_id, not with reqid.
            Dim cmd As New SqlCommand("DELETE FROM stampingrequest WHERE  (machine_id = @reqid) AND (status = 0)", con.sqlcon)
            cmd.Parameters.Add("@reqid", SqlDbType.VarChar, 300).Value = reqid

            n = cmd.ExecuteNonQuery
            con.sqlcon.Close()
            Return n
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Runs on the caller's connection and transaction, so the caller decides to commit or roll
    ''' back. Returns the number of rows deleted. Exceptions are passed on to the caller.
    ''' </summary>
    Public Function DeletestampingRequest(ByVal reqid As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Try
            Dim n As Integer
            ' Only lines still at status 0 are removed. The command is enlisted in the caller's
            ' transaction, so the delete stays pending until that transaction commits.
            Dim cmd As New SqlCommand("DELETE FROM stampingrequest WHERE  (reqid = @reqid) AND (status = 0)", con1, trans)
            cmd.Parameters.Add("@reqid", SqlDbType.VarChar, 300).Value = reqid

            n = cmd.ExecuteNonQuery
            con.sqlcon.Close()
            Return n
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Rewrites the master row inside the caller's transaction. qty is stored as nooftmachine.
    ''' Returns the number of rows changed. Exceptions are passed on to the caller.
    ''' </summary>
    Public Function updatestampingRequestMaster(ByVal qty As Integer, ByVal panchayath As String, ByVal circle As String, ByVal lmo As String, ByVal reqdate As Date, ByVal atsite As String, ByVal conveyance As Double, ByVal totalamt As Double, ByVal reqid As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Try
            Dim n As Integer


            ' The WHERE clause filters only on reqid, so the header is rewritten whatever its
            ' status is.
            Dim cmd As New SqlCommand("UPDATE    stampingrequestMaster SET   panchayath = @panchayath, lmo = @lmo, circle = @circle, reqdate = @reqdate, nooftmachine = @nooftmachine, conveyance = @conveyance, totalamt = @totalamt, atsite = @atsite,totalcollection=@totalcollection WHERE (reqid = @reqid)", con1, trans)
            cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 300).Value = panchayath
            cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 300).Value = lmo
            cmd.Parameters.Add("@reqid", SqlDbType.VarChar, 300).Value = reqid
            cmd.Parameters.Add("@circle", SqlDbType.VarChar, 300).Value = circle
            cmd.Parameters.Add("@nooftmachine", SqlDbType.BigInt, 8).Value = qty
            ' Converting to a short date string drops the time part, so reqdate is stored at
            ' midnight.
            cmd.Parameters.Add("@reqdate", SqlDbType.DateTime, 300).Value = reqdate.ToShortDateString
            cmd.Parameters.Add("@conveyance", SqlDbType.Money, 40).Value = conveyance
            cmd.Parameters.Add("@totalamt", SqlDbType.Money, 50).Value = totalamt
            ' totalcollection is set to the same value as totalamt.
            cmd.Parameters.Add("@totalcollection", SqlDbType.Money, 50).Value = totalamt
            cmd.Parameters.Add("@atsite", SqlDbType.VarChar, 250).Value = atsite
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            n = cmd.ExecuteNonQuery
            con.sqlcon.Close()
            Return n

        Catch ex As Exception
            Throw
        End Try
    End Function



End Class
