' Data-access helpers for machine stamping records: they list machines waiting to be stamped, look
' up LMO and panchayath values, read sale and invoice links, and write stamping results. Read
' methods usually open con.sqlcon only if it is closed and close it when done, so the caller does
' not have to manage it. The update methods that take con1 and trans run inside the caller's
' transaction, so several writes commit or roll back together. The fields qry, dt, arr, dr1 and i
' are scratch state shared across methods and overwritten by each call that uses them.
Imports System.Data.SqlClient
Class stampingclass
    ''' <summary>
    ''' Connection holder whose sqlcon is opened and closed within each read call; loadpanchayath
    ''' uses its dupcon instead.
    ''' </summary>
    Dim con As New connectionclass
    Dim qry As String
    Dim dr As SqlDataAdapter
    ''' <summary>
    ''' Shared table reused by getstampingdetails and getdetails; each call assigns a new DataTable
    ''' before filling, so a table returned earlier keeps its rows.
    ''' </summary>
    Dim dt As New DataTable
    Dim dr1 As SqlDataReader
    Dim arr As New ArrayList
    ''' <summary>
    ''' Holds the affected-row count from the most recent ExecuteNonQuery and is returned by the
    ''' update methods.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' opt selects the filter: "slno", "company", "model", or any other value for no filter. choice
    ''' goes straight into LIKE, so the caller supplies the wildcards; for example, opt "slno" with
    ''' choice "AB%" lists serials starting with AB. Only rows with status, stampstatus and
    ''' soldstatus all 0 are returned, and any serial already on a 'Stock_Transfer' record is left
    ''' out. An empty result makes Rows(0) throw; the Catch swallows that, so the caller gets
    ''' Nothing, the same as for a DBNull first cell.
    ''' </summary>
    Function loadstampingreport(ByVal opt As String, ByVal choice As String) As DataTable
        Try
            Dim dtm As New DataTable
            Dim dtmem As New SqlDataAdapter
            If opt = "slno" Then
                ' The NOT IN subquery applies the same serial pattern, so it only looks at
                ' transfer rows that could match the outer filter.
                dtmem = New SqlDataAdapter("SELECT   company,  Model,meslno,machine_id FROM  stamping_details where status=0 and stampstatus=0 and soldstatus=0 and meslno not in( select d.meslno from stocktransfer_details d inner join StockTransfer_master h on d.transid=h.transid where h.type='Stock_Transfer' and d.meslno like @slno )  and meslno like @slno", con.sqlcon)
                dtmem.SelectCommand.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = choice
            ElseIf opt = "company" Then
                ' On the transfer side the company pattern is matched against the make column,
                ' because that table stores the company there.
                dtmem = New SqlDataAdapter("SELECT   company,  Model,meslno,machine_id FROM  stamping_details where status=0 and stampstatus=0 and soldstatus=0 and meslno not in( select d.meslno from stocktransfer_details d inner join StockTransfer_master h on d.transid=h.transid where h.type='Stock_Transfer' and d.make like @Company ) and company like @company", con.sqlcon)
                dtmem.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = choice
            ElseIf opt = "model" Then
                dtmem = New SqlDataAdapter("SELECT   company,  Model,meslno,machine_id FROM  stamping_details where status=0 and stampstatus=0 and soldstatus=0 and meslno not in( select d.meslno from stocktransfer_details d inner join StockTransfer_master h on d.transid=h.transid where h.type='Stock_Transfer' and d.model like @model) and model like @model", con.sqlcon)
                dtmem.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = choice
            Else
                ' No parameters here, so every eligible machine that has not been transferred is
                ' returned.
                dtmem = New SqlDataAdapter("SELECT   company,  Model,meslno,machine_id FROM  stamping_details where status=0 and stampstatus=0 and soldstatus=0 and meslno not in( select d.meslno from stocktransfer_details d inner join StockTransfer_master h on d.transid=h.transid where h.type='Stock_Transfer')", con.sqlcon)
            End If
            ' Opening only when closed avoids calling Open on a connection that is already open,
            ' which SqlConnection rejects.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            dtmem.Fill(dtm)
            ' When the first cell is DBNull, execution reaches the end of the function without a
            ' Return, so the result is Nothing.
            If dtm.Rows(0).Item(0) Is System.DBNull.Value Then
            Else
                con.sqlcon.Close()
                Return dtm
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same filter as the "slno" branch above, but without the stock-transfer exclusion and without
    ''' machine_id in the columns; Nothing results arise the same way.
    ''' </summary>
    Function loadstampingreportslno(ByVal choice As String) As DataTable
        Try
            Dim dtm As New DataTable
            Dim dtmem As New SqlDataAdapter
            dtmem = New SqlDataAdapter("SELECT   company,  Model,meslno FROM  stamping_details where status=0 and stampstatus=0 and soldstatus=0 and meslno like @slno", con.sqlcon)
            dtmem.SelectCommand.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = choice
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            dtmem.Fill(dtm)
            If dtm.Rows(0).Item(0) Is System.DBNull.Value Then
            Else
                con.sqlcon.Close()
                Return dtm
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the panchayath of the row flagged defaultlmo=1. If several rows carry the flag, the
    ''' last one read wins; if none do, the implicit return value Nothing comes back.
    ''' </summary>
    Function loaddefaultpanchayath() As String
        Dim com As New SqlCommand("select panchayath from lmo_details where status=0 and defaultlmo=1", con.sqlcon)
        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = com.ExecuteReader
        While dr.Read
            loaddefaultpanchayath = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Runs on con.dupcon, which this method neither opens nor closes. DISTINCT covers both
    ''' panchayath and defaultlmo, so a name with both flag values appears twice. Sorting by
    ''' defaultlmo descending puts the default panchayath first.
    ''' </summary>
    Function loadpanchayath() As ArrayList
        Dim array1 As New ArrayList
        Dim com1 As New SqlCommand("select distinct(panchayath),defaultlmo from lmo_details where status=0 order by defaultlmo desc", con.dupcon)
        Dim dr As SqlDataReader
        dr = com1.ExecuteReader
        While dr.Read
            array1.Add(dr(0))
        End While
        dr.Close()
        Return array1
    End Function
    ''' <summary>
    ''' Same as loadpanchayath, but lists lmo values on sqlcon, opening and closing it here.
    ''' </summary>
    Function loadpanchayath_stamping() As ArrayList
        Dim array1 As New ArrayList
        Dim com1 As New SqlCommand("select distinct(lmo),defaultlmo from lmo_details where status=0 order by defaultlmo desc", con.sqlcon)
        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = com1.ExecuteReader
        While dr.Read
            array1.Add(dr(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return array1
    End Function
    ''' <summary>
    ''' Returns a flat list of pairs: lmo at even indexes, lmoregion at the following odd index. For
    ''' example, two matching rows give four items, [lmo1, region1, lmo2, region2]. The panchayath
    ''' is trimmed so that stray spaces from the UI do not defeat the equality match.
    ''' </summary>
    Function loadlmodetails(ByVal panchayath As String) As ArrayList
        Dim array1 As New ArrayList
        Dim com1 As New SqlCommand("select lmo,lmoregion from lmo_details where panchayath=@panchayath and status=0", con.sqlcon)
        com1.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath.Trim
        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = com1.ExecuteReader
        While dr.Read
            array1.Add(dr(0))
            array1.Add(dr(1))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return array1
    End Function
    ''' <summary>
    ''' Looks up a machine by the company, model and meslno triple and returns its lmo and
    ''' lmoregion; no match gives an empty table.
    ''' </summary>
    Function getstampingdetails(ByVal company As String, ByVal model As String, ByVal meslno As String) As DataTable
        qry = "select lmo,lmoregion from stamping_details where company=@company and model=@model and meslno=@meslno"
        Dim dr As New SqlDataAdapter(qry, con.sqlcon)
        dr.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        dr.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        dr.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dt = New DataTable
        dr.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Sets the default flag on the matching active LMO row inside the caller's transaction. No
    ''' other row's flag is changed here, and the return value is the number of rows updated.
    ''' </summary>
    Function updatedefaultlmo(ByVal panchayath As String, ByVal lmo As String, ByVal lmoregion As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim com As New SqlCommand("update lmo_details set defaultlmo=1 where  panchayath=@panchayath and lmo=@lmo and lmoregion=@lmoregion and status=0", con1, trans)
        com.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        com.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = lmo
        com.Parameters.Add("@lmoregion", SqlDbType.VarChar, 500).Value = lmoregion
        i = com.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Marks the active row for Machine_ID as stamped (stampstatus=1) and stores the certificate,
    ''' LMO and quarter details. The command runs on con1 inside trans. The return type is
    ''' undeclared, so the row count comes back as Object.
    ''' </summary>
    Function updatestampingdetails(ByVal Machine_ID As String, ByVal stampdate As Date, ByVal panchayath As String, ByVal lmo As String, ByVal lmoregion As String, ByVal certno As String, ByVal stampquarter As String, ByVal stampingcharge As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction)
        Dim com As New SqlCommand("update stamping_details set stampdate=@stampdate,panchayath=@panchayath,lmo=@lmo,lmoregion=@lmoregion,certno=@certno,todate=@tostampdate,stampstatus=1,stampquarter=@stampquarter,stampingcharge=@stampingcharge where machine_id=@machine_id  and status=0", con1, trans)
        com.Parameters.Add("@machine_id", SqlDbType.VarChar, 500).Value = Machine_ID
        com.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        com.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = lmo
        com.Parameters.Add("@lmoregion", SqlDbType.VarChar, 500).Value = lmoregion
        com.Parameters.Add("@certno", SqlDbType.VarChar, 500).Value = certno
        com.Parameters.Add("@stampquarter", SqlDbType.VarChar, 500).Value = stampquarter
        com.Parameters.Add("@stampdate", SqlDbType.DateTime, 100).Value = stampdate
        ' todate counts 365 days per year of stampduration; for example, "2" gives stampdate plus
        ' 730 days. Val returns 0 for non-numeric text, which makes todate equal stampdate.
        com.Parameters.Add("@tostampdate", SqlDbType.DateTime, 100).Value = stampdate.AddDays(Val(Ovstamping.stampduration) * 365)
        ' The Double charge is sent as VarChar, and the server converts it to the column's type.
        com.Parameters.Add("@stampingcharge", SqlDbType.VarChar, 100).Value = stampingcharge
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = com.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Stamps by the company, model and meslno triple instead of machine_id, and also records
    ''' CustID. Runs only on the caller's connection and transaction.
    ''' </summary>
    Function updatestampingdetails1(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal stampdate As Date, ByVal panchayath As String, ByVal lmo As String, ByVal lmoregion As String, ByVal certno As String, ByVal stampquarter As String, ByVal CustID As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction)
        ' In SQL Server, adding the integer 365 to a datetime adds days, so todate is one year of
        ' 365 days after stampdate.
        Dim com As New SqlCommand("update stamping_details set stampdate=@stampdate,panchayath=@panchayath,lmo=@lmo,lmoregion=@lmoregion,certno=@certno,todate=@stampdate+365,stampstatus=1,stampquarter=@stampquarter,stampingcharge=@stampingcharge , CustID=@CustID where company=@company and model=@model and meslno=@meslno  and status=0 ", con1, trans)
        com.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        com.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        com.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        com.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        com.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = lmo
        com.Parameters.Add("@lmoregion", SqlDbType.VarChar, 500).Value = lmoregion
        com.Parameters.Add("@certno", SqlDbType.VarChar, 500).Value = certno
        com.Parameters.Add("@stampquarter", SqlDbType.VarChar, 500).Value = stampquarter
        com.Parameters.Add("@stampdate", SqlDbType.DateTime, 100).Value = stampdate
        ' The charge is always written as 0 by this method.
        com.Parameters.Add("@stampingcharge", SqlDbType.Int, 100).Value = 0
        com.Parameters.Add("@CustID", SqlDbType.VarChar, 100).Value = CustID
        i = com.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Same lookup as getstampingdetails plus panchayath, using a local table rather than the
    ''' shared dt.
    ''' </summary>
    Function getstampdetails(ByVal company As String, ByVal model As String, ByVal meslno As String) As DataTable
        Dim dr As SqlDataAdapter
        Dim dt As New DataTable
        qry = "select lmo,lmoregion,panchayath from stamping_details where company=@company and model=@model and meslno=@meslno"
        dr = New SqlDataAdapter(qry, con.sqlcon)
        dr.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        dr.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        dr.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Each row adds four items in order: customer, address, phone, saledate. More rows append
    ''' further groups of four, and an unknown invoice gives an empty list.
    ''' </summary>
    Function getmachinedetals(ByVal invoiceno As String) As ArrayList
        qry = "select customer,address,phone,saledate from machine_sale_master where invoiceno=@invoiceno"
        Dim com As New SqlCommand(qry, con.sqlcon)
        com.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        arr = New ArrayList
        dr1 = com.ExecuteReader
        While dr1.Read
            arr.Add(dr1(0))
            arr.Add(dr1(1))
            arr.Add(dr1(2))
            arr.Add(dr1(3))
        End While
        dr1.Close()
        con.sqlcon.Close()
        Return arr
    End Function
    ''' <summary>
    ''' Returns the invoice number for the machine triple. With several sales rows the last one read
    ''' wins; with none the result is Nothing.
    ''' </summary>
    Function fetchinvoice(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        qry = "select invoiceno from sales_report where company=@company and model=@model and meslno=@meslno"
        Dim com As New SqlCommand(qry, con.sqlcon)
        com.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        com.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        com.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = com.ExecuteReader
        While dr.Read
            fetchinvoice = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Uses comma joins to link sales_report to machine_sale_master by invoice and to
    ''' stamping_details by the machine triple. customer is a LIKE pattern, and any exception gives
    ''' Nothing.
    ''' </summary>
    Function getdetails(ByVal customer As String) As DataTable
        Try
            Dim adp As New SqlDataAdapter("select a.company,a.model,a.meslno ,b.stampingcode,b.stampingdate,c.invoiceno from sales_report a,stamping_details b,machine_sale_master c where a.invoiceno=c.invoiceno and c.customer like @customer and a.company=b.company and a.model=b.model and a.meslno=b.meslno", con.sqlcon)
            adp.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            dt = New DataTable
            adp.Fill(dt)
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' The connection is not opened here; Fill opens a closed connection itself and closes it
    ''' again, so the Close below finds it already closed in that case.
    ''' </summary>
    Function fetchstampcharge(ByVal company As String, ByVal model As String) As DataTable
        Dim dr As SqlDataAdapter
        Dim dt1 As New DataTable
        dr = New SqlDataAdapter("select stampingcharge,class from mechine_details where status=0 and company=@company and model=@model", con.sqlcon)
        dr.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        dr.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 250).Value = model
        dr.Fill(dt1)
        con.sqlcon.Close()
        Return dt1
    End Function
    ''' <summary>
    ''' Marks pending requests for MachineID as stamped inside the caller's transaction, returning
    ''' the affected-row count boxed as Object.
    ''' </summary>
    Function updatestampingstatus(ByVal MachineID As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Object
        Dim com As New SqlCommand("UPDATE  stampingrequest SET  stampstatus = 1 WHERE Machine_ID=@Machine_ID and status = 0", con1, trans)
        com.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        com.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        com.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        com.Parameters.Add("@Machine_ID", SqlDbType.VarChar, 500).Value = MachineID
        i = com.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Returns "exist" when an active, not-yet-stamped request already matches the make, model and
    ''' serial, and "not exist" otherwise. These exact strings are what callers compare against.
    ''' </summary>
    Function fetchrequeststatus(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        Dim status As String = "not exist"
        Dim com As New SqlCommand("select meslno from stampingrequest WHERE make = @company and model = @model and meslno = @meslno and (status = 0) and stampstatus=0", con.sqlcon)
        com.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        com.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        com.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim dr_readr As SqlDataReader
        dr_readr = com.ExecuteReader
        con.sqlcon.Close()
        If dr_readr.HasRows Then
            status = "exist"
        End If
        dr_readr.Close()
        Return status
    End Function
    ''' <summary>
    ''' Same check, but the request identified by reqid is excluded, so editing a request does not
    ''' count the request itself as a duplicate.
    ''' </summary>
    Function fetchrequeststatusmodify(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal reqid As String) As String
        Dim status As String = "not exist"
        Dim com As New SqlCommand("select meslno from stampingrequest WHERE make = @company and model = @model and meslno = @meslno and (status = 0) and stampstatus=0 and reqid<>@reqid", con.sqlcon)
        com.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        com.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        com.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        com.Parameters.Add("@reqid", SqlDbType.VarChar, 500).Value = reqid
        Dim dr_readr As SqlDataReader
        dr_readr = com.ExecuteReader
        con.sqlcon.Close()
        If dr_readr.HasRows Then
            status = "exist"
        End If
        dr_readr.Close()
        Return status
    End Function
End Class
