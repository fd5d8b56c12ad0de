''' <summary>
''' Reads and updates a queue kept in two tables joined on invoice number: dcqueuemaster holds
''' customer and payment fields, and dcqueue holds company, model and meslno for each item. Each
''' load function runs the same fifteen-column join, filtered by a status bit on both tables; five
''' of them add a LIKE match on one field. The load functions open the class's own connection when
''' it is closed and fill a DataTable. The update functions open nothing; they run on a connection
''' and transaction the caller supplies, so several of them can be committed or rolled back
''' together, and each returns the affected-row count for the caller to check.
''' </summary>
Public Class dcqueueclass
    ''' <summary>
    ''' The load functions in this object share this connectionclass instance and its sqlcon; the
    ''' update functions ignore it and use the connection passed to them.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Returns every joined row whose master and detail status both equal the given value. The
    ''' eighth column has no name and holds paidamt plus camt. An invoice with several dcqueue rows
    ''' repeats its master fields once per item.
    ''' </summary>
    Public Function loaddcqueue(ByVal status As Integer) As DataTable
        Dim table As New DataTable
        Dim dadapter As New SqlClient.SqlDataAdapter("select c.name,c.place,c.mobile,d.company,d.model,d.meslno,c.salesdate,c.paidamt+c.camt,c.cno,c.bank,c.branch,c.accno,c.checkstate,c.invoiceno,c.grtotal from dcqueuemaster c,dcqueue d where c.invoiceno=d.invoiceno  and c.status=@status and d.status=@status", con.sqlcon)
        ' The same Bit parameter filters both tables, so a row appears only when master and detail
        ' agree. The update functions below move status from 0 to 1.
        dadapter.SelectCommand.Parameters.Add("@status", SqlDbType.Bit).Value = status
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dadapter.Fill(table)
        If table.Rows.Count = 0 OrElse table.Rows(0)(0) Is DBNull.Value Then
        Else
            con.sqlcon.Close()
            Return table
        End If
        Return table
    End Function
    ''' <summary>
    ''' The value is matched with LIKE, so the caller must supply any % or _ wildcards. For example,
    ''' "AB%" matches every meslno starting with AB, while a plain "AB" matches only an exact value.
    ''' </summary>
    Public Function loaddcqueuebymeslno(ByVal meslno As String, ByVal status As Integer) As DataTable
        Dim table As New DataTable
        Dim dadapter As New SqlClient.SqlDataAdapter("select c.name,c.place,c.mobile,d.company,d.model,d.meslno,c.salesdate,c.paidamt+c.camt,c.cno,c.bank,c.branch,c.accno,c.checkstate,c.invoiceno,c.grtotal from dcqueuemaster c,dcqueue d where c.invoiceno=d.invoiceno  and c.status=@status and d.status=@status and  d.meslno like @meslno", con.sqlcon)
        dadapter.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        dadapter.SelectCommand.Parameters.Add("@status", SqlDbType.Bit).Value = status
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dadapter.Fill(table)
        ' The connection is closed explicitly because Fill leaves a connection open if it was
        ' already open before the call.
        con.sqlcon.Close()
        Return table
    End Function
    ''' <summary>
    ''' This uses the same join as loaddcqueue, narrowed by a LIKE match on the detail table's
    ''' model, so the caller supplies any wildcards.
    ''' </summary>
    Public Function loaddcqueuebymodel(ByVal model As String, ByVal status As Integer) As DataTable
        Dim table As New DataTable
        Dim dadapter As New SqlClient.SqlDataAdapter("select c.name,c.place,c.mobile,d.company,d.model,d.meslno,c.salesdate,c.paidamt+c.camt,c.cno,c.bank,c.branch,c.accno,c.checkstate,c.invoiceno,c.grtotal from dcqueuemaster c,dcqueue d where c.invoiceno=d.invoiceno  and c.status=@status and d.status=@status  and d.model like @model", con.sqlcon)
        dadapter.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        dadapter.SelectCommand.Parameters.Add("@status", SqlDbType.Bit).Value = status
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dadapter.Fill(table)
        con.sqlcon.Close()
        Return table
    End Function
    ''' <summary>
    ''' This narrows by a LIKE match on the detail table's company column.
    ''' </summary>
    Public Function loaddcqueuebycompany(ByVal company As String, ByVal status As Integer) As DataTable
        Dim table As New DataTable
        Dim dadapter As New SqlClient.SqlDataAdapter("select c.name,c.place,c.mobile,d.company,d.model,d.meslno,c.salesdate,c.paidamt+c.camt,c.cno,c.bank,c.branch,c.accno,c.checkstate,c.invoiceno,c.grtotal from dcqueuemaster c,dcqueue d where c.invoiceno=d.invoiceno  and c.status=@status and d.status=@status and d.company like @company", con.sqlcon)
        dadapter.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        dadapter.SelectCommand.Parameters.Add("@status", SqlDbType.Bit).Value = status

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dadapter.Fill(table)
        If table.Rows.Count = 0 OrElse table.Rows(0)(0) Is DBNull.Value Then
        Else
            con.sqlcon.Close()
            Return table
        End If
        Return table
    End Function
    ''' <summary>
    ''' The filter is on the master table's name, so every item of a matching invoice comes back as
    ''' its own row.
    ''' </summary>
    Public Function loaddcqueuebyname(ByVal name As String, ByVal status As Integer) As DataTable
        Dim table As New DataTable
        Dim dadapter As New SqlClient.SqlDataAdapter("select c.name,c.place,c.mobile,d.company,d.model,d.meslno,c.salesdate,c.paidamt+c.camt,c.cno,c.bank,c.branch,c.accno,c.checkstate,c.invoiceno,c.grtotal from dcqueuemaster c,dcqueue d where c.invoiceno=d.invoiceno  and c.status=@status and d.status=@status and  c.name like @name", con.sqlcon)
        dadapter.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        dadapter.SelectCommand.Parameters.Add("@status", SqlDbType.Bit).Value = status
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dadapter.Fill(table)
        con.sqlcon.Close()
        Return table
    End Function
    ''' <summary>
    ''' This narrows by a LIKE match on the master table's place, so each item of a matching invoice
    ''' is returned.
    ''' </summary>
    Public Function loaddcqueuebyplace(ByVal place As String, ByVal status As Integer) As DataTable
        Dim table As New DataTable
        Dim dadapter As New SqlClient.SqlDataAdapter("select c.name,c.place,c.mobile,d.company,d.model,d.meslno,c.salesdate,c.paidamt+c.camt,c.cno,c.bank,c.branch,c.accno,c.checkstate,c.invoiceno,c.grtotal from dcqueuemaster c,dcqueue d where c.invoiceno=d.invoiceno  and c.status=@status and d.status=@status and c.place like @place", con.sqlcon)
        dadapter.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        dadapter.SelectCommand.Parameters.Add("@status", SqlDbType.Bit).Value = status
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dadapter.Fill(table)
        con.sqlcon.Close()
        Return table
    End Function
    ''' <summary>
    ''' Moves the dcqueue row for one item, keyed by company, model and meslno, from status 0 to 1.
    ''' Because of the status=0 condition, a second call returns 0, which lets the caller detect an
    ''' item that was already processed. con1 must be open and trans must have been begun on it, or
    ''' ExecuteNonQuery throws.
    ''' </summary>
    Public Function updatedcqueue(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim dcommand As New SqlClient.SqlCommand("update dcqueue set status=1 where company =@company and model=@model and meslno=@meslno and status=0", con1, trans)
        dcommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        dcommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        dcommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim retvalue As Integer = dcommand.ExecuteNonQuery
        Return retvalue
    End Function
    ''' <summary>
    ''' This makes the same 0-to-1 change for an invoice's master row. It can run in the same
    ''' transaction as updatedcqueue so that master and detail statuses stay matched, which the load
    ''' queries rely on.
    ''' </summary>
    Public Function updatedcqueuemaster(ByVal invoiceno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim command As SqlClient.SqlCommand
        Dim query As String
        query = "UPDATE   dcqueuemaster SET  status = 1 WHERE (Invoiceno = @invoiceno) AND (status = 0)"
        command = New SqlClient.SqlCommand
        command.CommandText = query
        command.Connection = con1
        command.Transaction = trans
        command.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        Dim retvalue As Integer = command.ExecuteNonQuery
        Return retvalue
    End Function
    ''' <summary>
    ''' This applies the same guarded 0-to-1 change to dcaccounts for one item. A return of 0 means
    ''' no row was still at status 0.
    ''' </summary>
    Public Function updatedcaccounts(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim dcommand As New SqlClient.SqlCommand("update dcaccounts set status=1 where company =@company and model=@model and meslno=@meslno and status=0", con1, trans)
        dcommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        dcommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        dcommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim retvalue As Integer = dcommand.ExecuteNonQuery
        Return retvalue
    End Function
    ''' <summary>
    ''' Resets status and soldstatus to 0 in stamping_details with no status condition, so every
    ''' matching row is counted regardless of its current state.
    ''' </summary>
    Public Function updatestamping(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim dcommand As New SqlClient.SqlCommand("update stamping_details set status=0,soldstatus=0 where company =@company and model=@model and meslno=@meslno", con1, trans)
        dcommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        dcommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        dcommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim retvalue As Integer = dcommand.ExecuteNonQuery
        ' The same reset goes to machine_stock only when no stamping_details row matched. The
        ' returned count comes from whichever table was changed, and 0 means neither table had the
        ' item. For example, an item absent from stamping_details but present once in
        ' machine_stock returns 1.
        If retvalue = 0 Then
            Dim dcommand1 As New SqlClient.SqlCommand("update machine_stock set status=0,soldstatus=0 where company =@company and model=@model and meslno=@meslno", con1, trans)
            dcommand1.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            dcommand1.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            dcommand1.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
            retvalue = dcommand1.ExecuteNonQuery
        End If
        Return retvalue
    End Function
    ''' <summary>
    ''' Only machine_stock rows whose status is already 0 are touched, so setting status=0 changes
    ''' nothing. The real effect is dcstatus becoming 1 and soldstatus becoming 0, and the return
    ''' value counts those rows.
    ''' </summary>
    Public Function updatestock(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim dcommand As New SqlClient.SqlCommand("update machine_stock set dcstatus=1,status=0,soldstatus=0 where company =@company and model=@model and meslno=@meslno and status=0", con1, trans)
        dcommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        dcommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        dcommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim retvalue As Integer = dcommand.ExecuteNonQuery
        Return retvalue
    End Function
End Class
