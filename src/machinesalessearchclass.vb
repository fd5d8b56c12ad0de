Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing.Printing
''' <summary>
''' Every method here runs one parameterised query on the shared connection in con, then hands the
''' rows back as an ArrayList or DataTable. Each method opens the connection only if it is Closed,
''' and most close it before returning, so calls can follow one another on the same instance without
''' any setup.
''' </summary>
Public Class machinesalessearchclass
    ''' <summary>
    ''' The connectionclass instance whose sqlcon every method in this class uses; all queries on
    ''' one machinesalessearchclass object share this single connection.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Collects each distinct customer from master rows with status 0 and saletype "Stamped", one
    ''' ArrayList entry per reader row. If anything throws, the empty Catch lets the function end
    ''' without a Return, so the caller gets Nothing instead of an empty list.
    ''' </summary>
    Public Function LoadDistributerstamped() As ArrayList
        Try
            Dim arl As New ArrayList
            Dim str As New SqlCommand("select Distinct(customer) from machine_sale_master where status=0 and saletype=@saletype", con.sqlcon)
            str.Parameters.Add("@saletype", SqlDbType.VarChar, 500).Value = "Stamped"
            ' Opening only when the state is Closed lets this run whether or not an earlier call
            ' left the connection open.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim objdr As SqlDataReader
            objdr = str.ExecuteReader
            While objdr.Read
                arl.Add(objdr(0))
            End While
            ' The reader is closed before the connection, and the list is already complete when it
            ' is returned.
            objdr.Close()
            con.sqlcon.Close()
            Return arl
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same lookup as LoadDistributerstamped, but for saletype "Domestic". On an exception it also
    ''' ends with no Return, so the result is Nothing.
    ''' </summary>
    Public Function LoadDistributerdomestic() As ArrayList
        Try
            Dim arl As New ArrayList
            Dim str As New SqlCommand("select Distinct(customer) from machine_sale_master where status=0 and saletype=@saletype", con.sqlcon)
            str.Parameters.Add("@saletype", SqlDbType.VarChar, 500).Value = "Domestic"
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim objdr As SqlDataReader
            objdr = str.ExecuteReader
            While objdr.Read
                arl.Add(objdr(0))
            End While
            objdr.Close()
            con.sqlcon.Close()
            Return arl
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Lists each distinct name from dcqueuemaster rows with status 0. There is no sale-type filter
    ''' here, unlike the two customer lookups above.
    ''' </summary>
    Public Function loaddistributerdc() As ArrayList
        Try
            Dim arl As New ArrayList
            Dim str As New SqlCommand("select Distinct(name) from dcqueuemaster where status=0", con.sqlcon)

            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim objdr As SqlDataReader
            objdr = str.ExecuteReader
            While objdr.Read
                arl.Add(objdr(0))
            End While
            objdr.Close()
            con.sqlcon.Close()
            Return arl
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' BETWEEN includes both ends and compares full DateTime values. For example, a todate of 10
    ''' Jan 00:00 includes a sale at exactly midnight but not one at 10 Jan 15:00. The result has 21
    ''' columns, with invoiceno first.
    ''' </summary>
    Public Function loaddgvbyallsalemaster(ByVal fromdate As DateTime, ByVal todate As DateTime) As DataTable
        Try
            Dim dt As New DataTable
            Dim adp As New SqlDataAdapter("SELECT invoiceno,customer,address,phone,mobile,saledate,saletype,taxamt,cess,total,discount,netamt,granttotal,mode,bank,cno,camt,chdate,paidamt,balamt,fright from machine_sale_master where (saledate between @fromdate and @todate) and status=0", con.sqlcon)
            adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            ' Fill leaves an already-open connection open, so the explicit Close after it is what
            ' releases the connection.
            adp.Fill(dt)
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Filters by the caller's saletype, so any value can be passed, not only "Stamped". The
    ''' columns and the date rule are the same as loaddgvbyallsalemaster.
    ''' </summary>
    Public Function loaddgvstamped(ByVal fromdate As DateTime, ByVal todate As DateTime, ByVal saletype As String) As DataTable
        Try
            Dim dt As New DataTable
            Dim adp As New SqlDataAdapter("SELECT invoiceno,customer,address,phone,mobile,saledate,saletype,taxamt,cess,total,discount,netamt,granttotal,mode,bank,cno,camt,chdate,paidamt,balamt,fright from machine_sale_master where (saledate between @fromdate and @todate) and saletype=@saletype and status=0", con.sqlcon)
            adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            adp.SelectCommand.Parameters.Add("@saletype", SqlDbType.VarChar, 500).Value = saletype
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            adp.Fill(dt)
            ' The table is returned only when it has no rows or its first invoiceno is not NULL.
            ' For example, 0 rows makes the test False, so the Else returns the empty table. A
            ' first row with a NULL invoiceno falls through, and the function returns Nothing.
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then
            Else
                con.sqlcon.Close()
                Return dt
            End If

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Filters by exact customer within the date range, with no saletype condition. A customer with
    ''' both stamped and domestic sales therefore gets both kinds of row.
    ''' </summary>
    Public Function loaddgvbydistributerstamped(ByVal fromdate As DateTime, ByVal todate As DateTime, ByVal customer As String) As DataTable
        Try
            Dim dt As New DataTable
            Dim adp As New SqlDataAdapter("SELECT invoiceno,customer,address,phone,mobile,saledate,saletype,taxamt,cess,total,discount,netamt,granttotal,mode,bank,cno,camt,chdate,paidamt,balamt,fright from machine_sale_master where (saledate between @fromdate and @todate) and customer=@customer and status=0", con.sqlcon)
            adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            adp.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            adp.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then

            Else
                con.sqlcon.Close()
                Return dt
            End If

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns two more columns than the date searches (branch, accno). This method has no Try, so
    ''' a database error reaches the caller. The NULL-first-cell rule works as it does in
    ''' loaddgvstamped.
    ''' </summary>
    Public Function loaddgvbyinvoiceno(ByVal invoiceno As String) As DataTable
        Dim adp As New SqlDataAdapter("SELECT invoiceno,customer,address,phone,mobile,saledate,saletype,taxamt,cess,total,discount,netamt,granttotal,mode,bank,cno,camt,chdate,paidamt,balamt,fright,branch,accno from machine_sale_master where invoiceno=@invoiceno and status=0", con.sqlcon)
        Dim dt As New DataTable
        adp.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp.Fill(dt)
        If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then

        Else
            con.sqlcon.Close()
            Return dt
        End If
    End Function


    ''' <summary>
    ''' Reads dcqueuemaster, whose column names differ from the sale master: name, salesdate,
    ''' grtotal and bal stand where customer, saledate, granttotal and balamt stood. Callers that
    ''' read columns by name must use these names.
    ''' </summary>
    Public Function loaddgvbyalldc(ByVal fromdate As DateTime, ByVal todate As DateTime) As DataTable
        Try
            Dim dt As New DataTable
            Dim adp As New SqlDataAdapter("SELECT invoiceno,name,address,phone,mobile,salesdate,saletype,taxamt,cess,total,discount,netamt,grtotal,mode,bank,cno,camt,chdate,paidamt,bal,fright from dcqueuemaster where  (salesdate between  @fromdate and @todate)  and status=0", con.sqlcon)
            adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            adp.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then

            Else

                con.sqlcon.Close()
                Return dt
            End If

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same query as loaddgvbyalldc plus an exact name match, but fright is not selected. The table
    ''' therefore has 20 columns, one fewer than loaddgvbyalldc.
    ''' </summary>
    Public Function loaddgvbydistributerdc(ByVal fromdate As DateTime, ByVal todate As DateTime, ByVal name As String) As DataTable
        Try
            Dim dt As New DataTable
            Dim adp As New SqlDataAdapter("SELECT invoiceno,name,address,phone,mobile,salesdate,saletype,taxamt,cess,total,discount,netamt,grtotal,mode,bank,cno,camt,chdate,paidamt,bal from dcqueuemaster where  (salesdate between  @fromdate and @todate)  and name=@name and status=0", con.sqlcon)
            adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            adp.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            adp.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then

            Else
                con.sqlcon.Close()
                Return dt
            End If

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Loads the item lines of one invoice from machine_sale_details, with itemslno as the first
    ''' column checked for NULL. An empty table is returned as it is.
    ''' </summary>
    Public Function loaddgvdetailsstamped(ByVal invoiceno As String) As DataTable
        Try
            Dim dt As New DataTable
            Dim adp As New SqlDataAdapter("SELECT itemslno,company,model,meslno,price,taxper,taxamt,netvalue,warantystatus from machine_sale_details where invoiceno= @invoiceno and status=0", con.sqlcon)
            adp.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            adp.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then

            Else
                con.sqlcon.Close()
                Return dt
            End If

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Loads dcqueue lines for one invoice without a Try, so errors reach the caller. price is
    ''' selected twice, and Fill gives the second copy a generated distinct column name in the
    ''' DataTable.
    ''' </summary>
    Public Function loaddgvdetailsdc(ByVal invoiceno As String) As DataTable
        Dim adp As New SqlDataAdapter("SELECT itemslno,company,model,meslno,price,taxper,taxamt,price from dcqueue where invoiceno= @invoiceno and status=0", con.sqlcon)
        Dim dt As New DataTable
        adp.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp.Fill(dt)
        ' No Close is called on either return path here. The next method's State check then finds
        ' the connection already open and skips Open.
        If dt.Rows.Count <= 0 Then
            Return dt
        Else
            ' A NULL first itemslno falls out of the If with no Return, so the caller receives
            ' Nothing.
            If dt.Rows(0)(0) Is DBNull.Value Then

            Else

                Return dt
            End If

        End If

    End Function

    ''' <summary>
    ''' Runs the same query as loaddgvdetailsdc, but it catches errors and closes the connection
    ''' before returning the table.
    ''' </summary>
    Public Function loaddgvdetailsdc2(ByVal invoiceno As String) As DataTable
        Try
            Dim dt As New DataTable
            Dim adp As New SqlDataAdapter("SELECT itemslno,company,model,meslno,price,taxper,taxamt,price from dcqueue where invoiceno= @invoiceno and status=0", con.sqlcon)
            adp.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            adp.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then

            Else
                con.sqlcon.Close()
                Return dt
            End If

        Catch ex As Exception

        End Try
    End Function

End Class
