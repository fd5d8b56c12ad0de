Imports System.Data.SqlClient
''' <summary>
''' Data access for the service screens: the engineer list, the completed-work report and the
''' pending-complaint list. Each call takes a new connection from connectionclass.
''' </summary>
Public Class serviceworkreportclass
    Dim con As New connectionclass

    ''' <summary>
    ''' Distinct names of active engineers. The callers add "ALL" in front.
    ''' </summary>
    Function loadengineer() As ArrayList
        Dim list As New ArrayList
        Dim cmd As New SqlCommand("SELECT   distinct(empname) FROM service_engineer_details where status=0", con.sqlcon)
        If cmd.Connection.State = ConnectionState.Closed Then
            cmd.Connection.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            list.Add(dr(0))
        End While
        dr.Close()
        cmd.Connection.Close()
        Return list
    End Function

    ''' <summary>
    ''' Completed work between the dates, machine-wise: No., customer, address, phone, make, model,
    ''' meslno, spares replaced, spare cost, service charge, total, service type, verification fee,
    ''' receipt no and incentive. The same join as serviceworkreport.GetCompleteReport.
    ''' </summary>
    Function loadreportbyall(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Return loadreport(fromdate, todate, "", False)
    End Function

    ''' <summary>
    ''' loadreportbyall for one engineer.
    ''' </summary>
    Function loadreportbyname(ByVal fromdate As Date, ByVal todate As Date, ByVal engname As String) As DataTable
        Return loadreport(fromdate, todate, engname, True)
    End Function

    Private Function loadreport(ByVal fromdate As Date, ByVal todate As Date, ByVal engname As String, ByVal byname As Boolean) As DataTable
        Dim dt As New DataTable
        Dim sql As String = "SELECt s.receiptno, c.custname,c.custaddress,c.custphone,c.company,c.model,c.meslno,s.sparesreplaced,s.sparecost,s.servicecharge,s.totamt,s.servicetype,s.verificationfee,s.receiptno,sm.incentive from complaint_records c,service_details s inner join servicemaster sm on sm.receiptno=s.receiptno where c.cno=s.cno and s.completed=@com and (s.servicedate between @fromdate and @todate) and s.status=0 and c.status=0"
        If byname Then
            sql = sql & " and s.engname=@engname"
        End If
        sql = sql & " group by s.receiptno, c.custname,c.custaddress,c.custphone,c.company,c.model,c.meslno,s.sparesreplaced,s.sparecost,s.servicecharge,s.totamt,s.servicetype,s.verificationfee,sm.incentive"
        Dim sa As New SqlDataAdapter(sql, con.sqlcon)
        sa.SelectCommand.Parameters.Add("@com", SqlDbType.VarChar, 500).Value = "yes"
        sa.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        sa.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        If byname Then
            sa.SelectCommand.Parameters.Add("@engname", SqlDbType.VarChar, 500).Value = engname
        End If
        sa.Fill(dt)
        sa.SelectCommand.Connection.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Open complaints (state "No", status 0): customer, address, place, phone, make, model,
    ''' meslno, complaint and complaint number.
    ''' </summary>
    Function load_pending_reportbyall() As DataTable
        Dim dt As New DataTable
        Dim sa As New SqlDataAdapter("select c.custname,c.custaddress,c.custplace,c.custphone,c.company,c.model,c.meslno,c.complaint,c.cno from complaint_records c where c.status=0 and c.state=@state order by c.slno", con.sqlcon)
        sa.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 300).Value = "No"
        sa.Fill(dt)
        sa.SelectCommand.Connection.Close()
        Return dt
    End Function

    ''' <summary>
    ''' The open complaints assigned to one engineer (his service_details rows not yet completed).
    ''' </summary>
    Function load_pending_reportbyname(ByVal engname As String) As DataTable
        Dim dt As New DataTable
        Dim sa As New SqlDataAdapter("select c.custname,c.custaddress,c.custplace,c.custphone,c.company,c.model,c.meslno,c.complaint,c.cno from complaint_records c,service_details s where c.cno=s.cno and s.engname=@engname and s.completed=@com and s.status=0 and c.status=0 and c.state=@state order by c.slno", con.sqlcon)
        sa.SelectCommand.Parameters.Add("@engname", SqlDbType.VarChar, 500).Value = engname
        sa.SelectCommand.Parameters.Add("@com", SqlDbType.VarChar, 500).Value = "no"
        sa.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 300).Value = "No"
        sa.Fill(dt)
        sa.SelectCommand.Connection.Close()
        Return dt
    End Function
End Class
