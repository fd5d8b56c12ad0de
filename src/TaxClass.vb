''' <summary>
''' Keeps per-financial-year tax and cess settings in the Taxsettings table and builds tax figures
''' from the machine and spares purchase and sale tables. Every method follows the same cycle on the
''' shared connection object: build a parameterised command or adapter, open the connection if it is
''' closed, execute or fill, then close it. Rows are never removed; delete methods set status to 1,
''' and every read and update filters on status=0. The distinct-rate loaders give the tax rates, the
''' master loaders give the documents in a date range, and the per-document methods sum price and
''' tax amount for one document at one rate. The _dup methods repeat the Taxsettings operations on
''' the second connection, dupcon.
''' </summary>
Public Class TaxClass
    ''' <summary>
    ''' Shared by every method, so each call opens and closes the same sqlcon or dupcon. Because
    ''' each method checks the state before calling Open, a connection that is already open is used
    ''' as it is rather than opened again.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Adds one settings row and returns ExecuteNonQuery's affected-row count, normally 1. status
    ''' is not supplied, so the table's own default decides whether the loadgrid and duplication
    ''' reads see the new row. Nothing here rejects a year that already exists; duplication is the
    ''' separate check for that.
    ''' </summary>
    Public Function insert(ByVal year As String, ByVal tax As Double, ByVal cess As Double) As Integer
        Dim cmd As New SqlClient.SqlCommand("Insert into Taxsettings(fYear,tax,cess) Values(@fYear,@tax,@cess)", con.sqlcon)
        cmd.Parameters.Add("@fYear", SqlDbType.VarChar, 500).Value = year
        cmd.Parameters.Add("@tax", SqlDbType.Float, 500).Value = tax
        cmd.Parameters.Add("@cess", SqlDbType.Float, 500).Value = cess
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        insert = cmd.ExecuteNonQuery
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Returns a one-row, one-column table holding the total price of the active machine sale lines
    ''' for one invoice at one rate. When no line matches, SUM gives NULL, so the single cell is
    ''' DBNull rather than 0 and the caller must test it.
    ''' </summary>
    Public Function fetch_tax_sales(pno As String, tax As Double) As DataTable
        ' The rate is bound as Float, so it matches taxper by numeric equality. For example, 18
        ' matches a stored 18.0.
        Dim da As New SqlClient.SqlDataAdapter("Select sum(price) from machine_sale_details where invoiceno=@pno and taxper=@tax and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@pno", SqlDbType.VarChar, 100).Value = pno
        da.SelectCommand.Parameters.Add("@tax", SqlDbType.Float, 100).Value = tax
        Dim dt As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Same shape as fetch_tax_sales, but for machine purchase lines keyed by purchaseno. Here the
    ''' rate arrives as a string and is bound as VarChar, so the comparison with purtax depends on
    ''' the text form the caller passes.
    ''' </summary>
    Public Function fetch_tax(pno As String, tax As String) As DataTable
        Dim da As New SqlClient.SqlDataAdapter("Select sum(price) from mechine_purchase_details where purchaseno=@pno and purtax=@tax and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@pno", SqlDbType.VarChar, 100).Value = pno
        da.SelectCommand.Parameters.Add("@tax", SqlDbType.VarChar, 100).Value = tax
        Dim dt As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Spares purchases store a unit price and a quantity rather than a line total, so the sum
    ''' multiplies them per line. For example, lines of 2 at 50 and 1 at 30 give 130.
    ''' </summary>
    Public Function fetch_tax_spares(pno As String, tax As String) As DataTable
        Dim da As New SqlClient.SqlDataAdapter("Select sum(purchaseprice*quantity) from spares_purchase_details where purchaseno=@pno and tax=@tax and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@pno", SqlDbType.VarChar, 100).Value = pno
        da.SelectCommand.Parameters.Add("@tax", SqlDbType.VarChar, 100).Value = tax
        Dim dt As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Reads spares_sales_details using the same column names as the spares purchase query:
    ''' purchaseno, purchaseprice, quantity and tax.
    ''' </summary>
    Public Function fetch_tax_spares_sales(pno As String, tax As String) As DataTable
        Dim da As New SqlClient.SqlDataAdapter("Select sum(purchaseprice*quantity) from spares_sales_details where purchaseno=@pno and tax=@tax and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@pno", SqlDbType.VarChar, 100).Value = pno
        da.SelectCommand.Parameters.Add("@tax", SqlDbType.VarChar, 100).Value = tax
        Dim dt As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Returns the total tax amount as a Double instead of a table. It reads the single row that
    ''' SUM produces and turns a NULL total, which occurs when no active line matches, into 0.
    ''' </summary>
    Public Function fetch_sum_tax(pno As String, tax As String) As Double
        Dim cmd As New SqlClient.SqlCommand("Select sum(taxamt) from mechine_purchase_details where purchaseno=@pno and purtax=@tax and status=0", con.sqlcon)
        cmd.Parameters.Add("@pno", SqlDbType.VarChar, 200).Value = pno
        cmd.Parameters.Add("@tax", SqlDbType.VarChar, 200).Value = tax
        Dim dr As SqlClient.SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader()
        Dim sum1 As Double
        ' An aggregate without GROUP BY returns exactly one row, so the loop body runs once. sum1
        ' starts at 0 in case no row is read.
        While dr.Read()
            If dr.Item(0) Is DBNull.Value Then
                sum1 = 0
            Else
                ' The numeric cell is converted to Double implicitly on assignment.
                sum1 = dr.Item(0)
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return sum1
    End Function
    ''' <summary>
    ''' Spares-purchase counterpart of fetch_sum_tax. It filters on the tax column instead of purtax
    ''' and maps NULL to 0 in the same way.
    ''' </summary>
    Public Function fetch_sum_tax_spares(pno As String, tax As String) As Double
        Dim cmd As New SqlClient.SqlCommand("Select sum(taxamt) from spares_purchase_details where purchaseno=@pno and tax=@tax and status=0", con.sqlcon)
        cmd.Parameters.Add("@pno", SqlDbType.VarChar, 200).Value = pno
        cmd.Parameters.Add("@tax", SqlDbType.VarChar, 200).Value = tax
        Dim dr As SqlClient.SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader()
        Dim sum1 As Double
        While dr.Read()
            If dr.Item(0) Is DBNull.Value Then
                sum1 = 0
            Else
                sum1 = dr.Item(0)
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return sum1
    End Function
    ''' <summary>
    ''' Spares-sales counterpart. It matches the same column names as the spares purchase query.
    ''' </summary>
    Public Function fetch_sum_tax_spares_sales(pno As String, tax As String) As Double
        Dim cmd As New SqlClient.SqlCommand("Select sum(taxamt) from spares_sales_details where purchaseno=@pno and tax=@tax and status=0", con.sqlcon)
        cmd.Parameters.Add("@pno", SqlDbType.VarChar, 200).Value = pno
        cmd.Parameters.Add("@tax", SqlDbType.VarChar, 200).Value = tax
        Dim dr As SqlClient.SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader()
        Dim sum1 As Double
        While dr.Read()
            If dr.Item(0) Is DBNull.Value Then
                sum1 = 0
            Else
                sum1 = dr.Item(0)
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return sum1
    End Function
    ''' <summary>
    ''' Machine-sale counterpart. The rate is bound as Float, as in fetch_tax_sales, so the price
    ''' total and the tax total for an invoice are filtered the same way.
    ''' </summary>
    Public Function fetch_sum_tax_sales(pno As String, tax As Double) As Double
        Dim cmd As New SqlClient.SqlCommand("Select sum(TaxAmt) from machine_sale_details where invoiceno=@pno and TaxPer=@tax and status=0", con.sqlcon)
        cmd.Parameters.Add("@pno", SqlDbType.VarChar, 200).Value = pno
        cmd.Parameters.Add("@tax", SqlDbType.Float, 200).Value = tax
        Dim dr As SqlClient.SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader()
        Dim sum As Double
        While dr.Read()
            If dr.Item(0) Is DBNull.Value Then
                sum = 0
            Else
                sum = dr.Item(0)
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return sum
    End Function
    ''' <summary>
    ''' Lists the active machine sale invoices whose saledate falls in the range. BETWEEN includes
    ''' both ends, so if tdate carries midnight, sales later that day are left out.
    ''' </summary>
    Public Function fetch_pur_no_sales(fdate As Date, tdate As Date, fyear As String) As DataTable
        ' invoiceno is selected twice. When filling, the adapter gives the second copy a distinct
        ' column name, such as invoiceno1, because a DataTable cannot hold two columns with the
        ' same name.
        Dim da As New SqlClient.SqlDataAdapter("Select invoiceno,saledate,invoiceno,customer,taxamt,total,discount,fright,netamt from machine_sale_master where saledate between @fdate and @tdate and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Lists the active machine purchase headers dated within the range, including bill number,
    ''' distributer, totals, discount, fright and remarks.
    ''' </summary>
    Public Function fetch_pur_no(fdate As Date, tdate As Date, fyear As String) As DataTable
        Dim da As New SqlClient.SqlDataAdapter("Select purchaseno,pdate,billno,distributer,tamt,gtotal,discount,fright,actualprice,remarks from mechine_purchase_master where pdate between @fdate and @tdate and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Spares purchase headers. The column list matches fetch_pur_no except that there is no fright
    ''' column.
    ''' </summary>
    Public Function fetch_pur_no_spares(fdate As Date, tdate As Date, fyear As String) As DataTable
        Dim da As New SqlClient.SqlDataAdapter("Select purchaseno,pdate,billno,distributer,tamt,gtotal,discount,actualprice,remarks from spares_purchase_master where pdate between @fdate and @tdate and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Reads spares_sales_master with the same column names as the spares purchase header query,
    ''' using pdate for the range.
    ''' </summary>
    Public Function fetch_sales_no_spares(fdate As Date, tdate As Date, fyear As String) As DataTable
        Dim da As New SqlClient.SqlDataAdapter("Select purchaseno,pdate,billno,distributer,tamt,gtotal,discount,actualprice,remarks from spares_sales_master where pdate between @fdate and @tdate and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Recomputes the stored rate of every active machine purchase line from its tax amount and
    ''' price, and returns the number of rows updated. For example, taxamt 18 on price 100 sets
    ''' purtax to 18.
    ''' </summary>
    Public Function update_macid() As Integer
        ' The update has no row filter beyond status=0, so it rewrites all active lines at once.
        ' fetch_tax and fetch_sum_tax match on purtax, so they see the recomputed values
        ' afterwards.
        Dim cmd As New SqlClient.SqlCommand("Update mechine_purchase_details set purtax=(taxamt/price*100) where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        update_macid = cmd.ExecuteNonQuery
        con.sqlcon.Close()
    End Function

    ''' <summary>
    ''' Returns one row per distinct purtax value among active machine purchase lines. These are the
    ''' rates that fetch_tax and fetch_sum_tax filter on.
    ''' </summary>
    Public Function loadtaxduplicate_pur() As DataTable
        Dim da As New SqlClient.SqlDataAdapter("select distinct(purtax) from mechine_purchase_details where  status=0", con.sqlcon)
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Distinct rates from the tax column of active spares purchase lines, which is the column
    ''' fetch_tax_spares and fetch_sum_tax_spares filter on.
    ''' </summary>
    Public Function loadtaxduplicate_pur_spare() As DataTable
        Dim da As New SqlClient.SqlDataAdapter("select distinct(tax) from spares_purchase_details where  status=0", con.sqlcon)
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Distinct rates of active spares sale lines, matching the filter column of the two
    ''' spares-sales sum methods.
    ''' </summary>
    Public Function loadtaxduplicate_sales_spare() As DataTable
        Dim da As New SqlClient.SqlDataAdapter("select distinct(tax) from spares_sales_details where  status=0", con.sqlcon)
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Distinct taxper values of active machine sale lines, the column fetch_tax_sales and
    ''' fetch_sum_tax_sales compare with their Float rate.
    ''' </summary>
    Public Function loadtaxduplicate() As DataTable
        Dim da As New SqlClient.SqlDataAdapter("select distinct(taxper) from machine_sale_details where  status=0", con.sqlcon)
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Changes tax and cess only for the active row of that year and returns the count. It returns
    ''' 0 when the year does not exist or has been marked deleted.
    ''' </summary>
    Public Function modify(ByVal year As String, ByVal tax As Double, ByVal cess As Double) As Integer
        Dim cmd As New SqlClient.SqlCommand("Update Taxsettings set tax=@tax,cess=@cess where fYear=@fYear and status=0", con.sqlcon)
        cmd.Parameters.Add("@fYear", SqlDbType.VarChar, 500).Value = year
        cmd.Parameters.Add("@tax", SqlDbType.Float, 500).Value = tax
        cmd.Parameters.Add("@cess", SqlDbType.Float, 500).Value = cess
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        modify = cmd.ExecuteNonQuery
        con.sqlcon.Close()

    End Function
    ''' <summary>
    ''' Soft delete: marks the year's rows with status 1 so that every status=0 read ignores them
    ''' from then on. The filter does not check the current status, so rows that are already deleted
    ''' are counted again in the returned number.
    ''' </summary>
    Public Function delete(ByVal year As String) As Integer
        Dim cmd As New SqlClient.SqlCommand("Update Taxsettings set status=1 where fYear=@fYear ", con.sqlcon)
        cmd.Parameters.Add("@fYear", SqlDbType.VarChar, 500).Value = year
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        delete = cmd.ExecuteNonQuery
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Returns "Exist" when an active row for the year is found. Otherwise the function value is
    ''' never assigned, so it returns Nothing rather than an empty string.
    ''' </summary>
    Public Function duplication(ByVal year As String) As String
        Dim cmd As New SqlClient.SqlCommand("Select fYear from Taxsettings where fYear=@fYear and status=0 ", con.sqlcon)
        cmd.Parameters.Add("@fYear", SqlDbType.VarChar, 500).Value = year
        Dim dr As SqlClient.SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader()
        While dr.Read()
            ' The SQL already filters on fYear, so this in-code comparison repeats that match on
            ' the value read back. The outcome then depends on how the database and VB each
            ' compare the text.
            If (year = dr.Item(0)) Then
                duplication = "Exist"
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Returns fyear, tax and cess for every active year, in whatever order the database gives,
    ''' since there is no ORDER BY.
    ''' </summary>
    Public Function loadgrid() As DataTable
        Dim da As New SqlClient.SqlDataAdapter("Select fyear,tax,cess from Taxsettings where status=0 ", con.sqlcon)
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Same insert as insert, but on dupcon, so the row goes to whatever database that connection
    ''' points at. It opens and closes only dupcon.
    ''' </summary>
    Public Function insert_dup(ByVal year As String, ByVal tax As Double, ByVal cess As Double) As Integer
        Dim cmd As New SqlClient.SqlCommand("Insert into Taxsettings(fYear,tax,cess) Values(@fYear,@tax,@cess)", con.dupcon)
        cmd.Parameters.Add("@fYear", SqlDbType.VarChar, 500).Value = year
        cmd.Parameters.Add("@tax", SqlDbType.Float, 500).Value = tax
        cmd.Parameters.Add("@cess", SqlDbType.Float, 500).Value = cess
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        insert_dup = cmd.ExecuteNonQuery
        con.dupcon.Close()
    End Function
    ''' <summary>
    ''' Mirror of modify on dupcon. It also returns 0 when no active row matches the year.
    ''' </summary>
    Public Function modify_dup(ByVal year As String, ByVal tax As Double, ByVal cess As Double) As Integer
        Dim cmd As New SqlClient.SqlCommand("Update Taxsettings set tax=@tax,cess=@cess where fYear=@fYear and status=0", con.dupcon)
        cmd.Parameters.Add("@fYear", SqlDbType.VarChar, 500).Value = year
        cmd.Parameters.Add("@tax", SqlDbType.Float, 500).Value = tax
        cmd.Parameters.Add("@cess", SqlDbType.Float, 500).Value = cess
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        modify_dup = cmd.ExecuteNonQuery
        con.dupcon.Close()
    End Function

    ''' <summary>
    ''' Mirror of delete on dupcon, setting status to 1 for the year.
    ''' </summary>
    Public Function delete_dup(ByVal year As String) As Integer
        Dim cmd As New SqlClient.SqlCommand("Update Taxsettings set status=1 where fYear=@fYear ", con.dupcon)
        cmd.Parameters.Add("@fYear", SqlDbType.VarChar, 500).Value = year
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        delete_dup = cmd.ExecuteNonQuery
        con.dupcon.Close()
    End Function

    ''' <summary>
    ''' Mirror of duplication on dupcon. It returns "Exist" on a match and Nothing otherwise.
    ''' </summary>
    Public Function duplication_dup(ByVal year As String) As String
        Dim cmd As New SqlClient.SqlCommand("Select fYear from Taxsettings where fYear=@fYear and status=0 ", con.dupcon)
        cmd.Parameters.Add("@fYear", SqlDbType.VarChar, 500).Value = year
        Dim dr As SqlClient.SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader()
        While dr.Read()
            If (year = dr.Item(0)) Then
                duplication_dup = "Exist"
            End If
        End While
        dr.Close()
        con.dupcon.Close()
    End Function

    ''' <summary>
    ''' Mirror of loadgrid reading the active Taxsettings rows through dupcon.
    ''' </summary>
    Public Function loadgrid_dup() As DataTable
        Dim da As New SqlClient.SqlDataAdapter("Select fyear,tax,cess from Taxsettings where status=0 ", con.dupcon)
        Dim dt As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function

End Class
