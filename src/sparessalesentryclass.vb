' Data access for spare-parts sales entry. It numbers new sales, reads stock prices, quantities
' and tax columns, and fills autocomplete and category lists. It also writes or soft-deletes sale
' master, line, stock and account rows in SQL Server. Read methods use con.sqlcon, opening it only
' when its State is 0 (Closed) and, in most cases, closing it again before returning. Write
' methods that take con1 and trans run on the caller's open connection and transaction and never
' open, close, commit or roll back, so the caller can group master, line, stock and account
' changes into one unit. Rows count as active while status=0, and the master and line deletes set
' status=1 instead of removing rows.
Imports System.Data.SqlClient

''' <summary>
''' Instances hold no sale-specific state. Every method takes its keys as arguments and rereads the
''' tables, so each result reflects the database at the moment of the call.
''' </summary>
Public Class sparessalesentryclass
    Dim op As New operations
    ''' <summary>
    ''' con.sqlcon is the connection that every method without a con1 argument runs on. Testing
    ''' State = 0 (ConnectionState.Closed) before Open lets a call reuse a connection that is
    ''' already open instead of failing on a second Open.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Used only by fetchpno, which passes com.fetch_company to op.selecttype to get the starting
    ''' value for numbering.
    ''' </summary>
    Dim com As New companyregisteration
    ''' <summary>
    ''' Returns the next sale number: one more than the highest PURCHASENO among active sale
    ''' masters. When there are none, it returns one more than the "spare" value in the first row of
    ''' op.selecttype(com.fetch_company). Example: active numbers 12, 40 and 9 give MAX 40 and a
    ''' result of 41. With no active rows and spare = 500, the result is 501.
    ''' </summary>
    Function fetchpno() As Integer
        Dim ff As Integer = 0
        Dim dt As New DataTable
        dt = op.selecttype(com.fetch_company)
        ' dt.Rows(0) needs at least one row, so an empty table raises an exception before the
        ' sales table is queried.
        ff = dt.Rows(0)("spare")

        ' Casting to int makes the numbers compare numerically; as text, "9" would outrank "40".
        ' Masters with status 1 are left out of MAX.
        Dim cmd As New SqlCommand("select MAX(CAST(PURCHASENO AS int)) from   spares_sales_master where status=0", con.sqlcon)
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        ' ExecuteScalar yields DBNull when MAX has no rows to aggregate. Otherwise ks is an Object
        ' holding an int, and ks + 1 below is resolved by late binding.
        Dim ks As Object = cmd.ExecuteScalar
        Dim no As Integer
        If ks Is System.DBNull.Value Then
            no = 1 + ff
        Else
            no = ks + 1
        End If
        ' The connection is closed before returning, so the next read method reopens it through
        ' the State test.
        con.sqlcon.Close()
        Return no
    End Function
    ''' <summary>
    ''' Reads the distributer of the active purchase master (spares_purchase_master) with this
    ''' number. If several rows match, the last one read wins. If none match, the result is Nothing,
    ''' because name is only assigned inside the loop.
    ''' </summary>
    Function fetchname(ByVal purchaseno As Integer) As String
        Dim cmd As New SqlCommand("select distributer from spares_purchase_master where purchaseno=@purchaseno and status=0", con.sqlcon)
        cmd.Parameters.Add("@purchaseno", SqlDbType.BigInt, 100).Value = purchaseno
        If con.sqlcon.State = 0 Then con.sqlcon.Open()
        Dim ss As SqlDataReader = cmd.ExecuteReader
        Dim name As String
        While ss.Read
            name = ss(0)
        End While
        ss.Close()
        con.sqlcon.Close()
        Return name
    End Function
    ''' <summary>
    ''' Returns "exist" when an active stock row for this item and batch still has quantity above
    ''' zero. It returns Nothing when no such row exists, since pn is only set inside the loop. With
    ''' several matching rows, the last row read decides.
    ''' </summary>
    Function itemcheck(ByVal name As String, ByVal batchcode As String) As String
        Dim cmd As New SqlCommand("select itemname,batchcode from spares_stock where status=0 and quantity>0 and itemname=@item and batchcode=@batch", con.sqlcon)
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 250).Value = name
        cmd.Parameters.Add("@batch", SqlDbType.VarChar, 250).Value = batchcode
        If con.sqlcon.State = 0 Then con.sqlcon.Open()
        Dim ss As SqlDataReader = cmd.ExecuteReader
        Dim pn As String
        While ss.Read
            ' This repeats the SQL filter using VB's = comparison, which is case-sensitive under
            ' the default Option Compare Binary. So "notexist" can only come back when the server
            ' matched strings that VB treats as different, such as a case difference under a
            ' case-insensitive collation, or trailing spaces, which SQL Server's = ignores.
            If name = ss(0) And batchcode = ss(1) Then
                pn = "exist"
            Else
                pn = "notexist"
            End If
        End While
        ss.Close()
        con.sqlcon.Close()
        Return pn
    End Function
    ''' <summary>
    ''' Looks up the item code in sparesmaster by name among active entries. If a name repeats, the
    ''' last row read supplies the code; an unknown name returns Nothing.
    ''' </summary>
    Function getitemcode(ByVal itemname As String) As String
        Dim cmd As New SqlCommand("select itemcode from sparesmaster where itemname=@itemname and status=0", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        Dim itemcode As String
        While da.Read
            itemcode = da(0)
        End While
        da.Close()
        con.sqlcon.Close()
        Return itemcode
    End Function
    ''' <summary>
    ''' Item, batch, category and subcategory together identify one stock row, and all the following
    ''' stock lookups use the same four keys. Returns that row's sprice. If no active row matches,
    ''' it returns 0, because a Double starts at 0; with duplicate matches, the last row read wins.
    ''' </summary>
    Function fetchsalesprice(ByVal Category As String, ByVal Subcategory As String, ByVal itemname As String, ByVal bcode As String) As Double
        Dim cmd As New SqlCommand("select sprice from SPARES_STOCK where itemname=@itemname and status=0 and batchcode=@batchcode and category=@category and Subcategory=@Subcategory ", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = bcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        Dim price As Double
        While da.Read
            ' Conversion from the column value to Double happens on assignment, so the value
            ' returned is whatever the last row read holds.
            price = da(0)
        End While
        da.Close()
        con.sqlcon.Close()
        Return price
    End Function
    ''' <summary>
    ''' Same four-key lookup as fetchsalesprice, but returns pprice; 0 when nothing active matches.
    ''' </summary>
    Function fetchPurcahsePrice(ByVal Category As String, ByVal Subcategory As String, ByVal itemname As String, ByVal bcode As String) As Double
        Dim cmd As New SqlCommand("select pprice from SPARES_STOCK where itemname=@itemname and status=0 and batchcode=@batchcode and category=@category and Subcategory=@Subcategory ", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = bcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        Dim price As Double
        While da.Read
            price = da(0)
        End While
        da.Close()
        con.sqlcon.Close()
        Return price
    End Function
    ''' <summary>
    ''' Current stock on hand for one item, batch, category and subcategory row, or 0 if there is
    ''' none. Unlike itemcheck and loaditems, it does not require quantity &gt; 0, so a row that has
    ''' gone negative returns its real value, e.g. -3.
    ''' </summary>
    Function fetchquantity(ByVal Category As String, ByVal Subcategory As String, ByVal itemname As String, ByVal bcode As String) As Double
        Dim cmd As New SqlCommand("select quantity from SPARES_STOCK where itemname=@itemname and status=0 and batchcode=@batchcode and Subcategory=@Subcategory and category=@category ", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = bcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim ss As SqlDataReader = cmd.ExecuteReader
        Dim quantity As Double
        While ss.Read
            quantity = ss(0)
        End While
        ss.Close()
        con.sqlcon.Close()
        Return quantity
    End Function
    ''' <summary>
    ''' Quantity of one item and batch already recorded on the active lines of sale pno, or 0 when
    ''' the sale has no such line. Lines are not filtered by category here. If the same item and
    ''' batch appear on two lines, the last row read is returned, not the sum of both.
    ''' </summary>
    Function fetchsalequantity(ByVal itemname As String, ByVal bcode As String, ByVal pno As String) As Double
        Dim quantity As Double = 0
        Dim cmd As New SqlCommand("select quantity from spares_sales_details where itemname=@itemname and status=0 and batchcode=@batchcode and purchaseno=@pno", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = bcode
        cmd.Parameters.Add("@pno", SqlDbType.VarChar, 500).Value = pno
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        While da.Read
            quantity = da(0)
        End While
        da.Close()
        con.sqlcon.Close()
        Return quantity
    End Function
    ''' <summary>
    ''' Reads from the stock row a column chosen at run time by mode, so mode must be a column name
    ''' in SPARES_STOCK. A name the table lacks makes ExecuteReader raise a SqlException.
    ''' </summary>
    Function fetchtax(ByVal Category As String, ByVal Subcategory As String, ByVal itemname As String, ByVal batchcode As String, ByVal mode As String) As Double
        ' A column name cannot be passed as a parameter, so it is written into the SQL inside
        ' brackets. Each ] is doubled to keep it inside the identifier: mode "a]b" becomes [a]]b].
        Dim cmd As New SqlCommand("select [" & Replace(mode, "]", "]]") & "] from SPARES_STOCK where itemname=@itemname and status=0 and batchcode=@batchcode and category=@category and subcategory=@Subcategory ", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = batchcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        Dim price As Double
        While da.Read
            ' The selected column's value is converted to Double, so mode must name a column that
            ' holds a number.
            price = da(0)
        End While
        da.Close()
        con.sqlcon.Close()
        Return price
    End Function
    ''' <summary>
    ''' Customer names come from salesaccounts, the table insertpurchaseaccount writes. A name
    ''' therefore shows up here once a sale for it has been saved.
    ''' </summary>
    Function AutocompleteDistributer() As AutoCompleteStringCollection
        Dim col As New AutoCompleteStringCollection
        Dim cmd As New SqlCommand("select distinct(distributer)  from  salesaccounts", con.sqlcon)
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        While da.Read
            col.Add(da(0))
        End While
        da.Close()
        con.sqlcon.Close()
        Return col
    End Function

    ''' <summary>
    ''' Distinct bank names from bank_details. NULL entries fall into the empty branch below, so
    ''' only real values reach the collection.
    ''' </summary>
    Function autocompletebankname() As AutoCompleteStringCollection
        Dim col As New AutoCompleteStringCollection
        Dim str As String
        str = "select distinct(bank) from bank_details"
        Dim cmd As New SqlCommand(str, con.sqlcon)
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        While da.Read
            If da(0) Is System.DBNull.Value Then

            Else
                col.Add(da(0))
            End If
        End While
        da.Close()
        con.sqlcon.Close()
        Return col
    End Function

    ''' <summary>
    ''' Distinct remarks from sale masters. There is no status filter, so remarks of soft-deleted
    ''' sales are offered as well.
    ''' </summary>
    Function AutoCompleteRemarks() As AutoCompleteStringCollection
        Dim col As New AutoCompleteStringCollection
        Dim cmd As New SqlCommand("select distinct(remarks)  from  spares_sales_master", con.sqlcon)
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        While da.Read
            col.Add(da(0))
        End While
        da.Close()
        con.sqlcon.Close()
        Return col
    End Function
    ''' <summary>
    ''' Distinct salesman names from sale masters, including soft-deleted ones, since no status
    ''' filter is applied.
    ''' </summary>
    Function AutoCompleteSalesman() As AutoCompleteStringCollection
        Dim col As New AutoCompleteStringCollection
        Dim cmd As New SqlCommand("select distinct(salesman)  from  spares_sales_master", con.sqlcon)
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        While da.Read
            col.Add(da(0))
        End While
        da.Close()
        con.sqlcon.Close()
        Return col
    End Function

    ''' <summary>
    ''' NULL places are skipped, as in sparespurchaseentryclass.AutoCompleteplace.
    ''' </summary>
    Function AutoCompleteplace() As AutoCompleteStringCollection
        ' If an InvalidCastException is raised, the empty handler absorbs it and the function ends
        ' without a Return. The caller then receives Nothing rather than a collection.
        Try
            Dim col As New AutoCompleteStringCollection
            Dim cmd As New SqlCommand("select distinct(place) from  spares_sales_master", con.sqlcon)
            If con.sqlcon.State = 0 Then
                con.sqlcon.Open()
            End If
            Dim da As SqlDataReader = cmd.ExecuteReader
            While da.Read
                If da(0) IsNot DBNull.Value Then col.Add(da(0))
            End While
            da.Close()
            con.sqlcon.Close()
            Return col
        Catch ex As InvalidCastException

        End Try
    End Function
    ''' <summary>
    ''' Names of items that have at least one active stock row with quantity above zero. An item
    ''' whose stock reaches 0 or below through reducestock drops out of this list.
    ''' </summary>
    Function loaditems() As ArrayList
        Dim list As New ArrayList
        list.Clear()
        Dim cmd As New SqlCommand("select distinct(itemname) from spares_stock where  status=0 and quantity>0", con.sqlcon)
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        While da.Read
            list.Add(da(0))
        End While
        da.Close()
        con.sqlcon.Close()
        Return list
    End Function
    ''' <summary>
    ''' Lists items for editing sale pno. Because AND binds tighter than OR, the filter reads
    ''' (status=0 and quantity&gt;0) OR itemname in the sale's active lines. It returns items still
    ''' in stock plus items already on this sale, even when their stock is now 0. Category and
    ''' subcategory narrow only the sale-line subquery, not the in-stock half.
    ''' </summary>
    Function loaditemsmodify(ByVal pno As String, ByVal Category As String, ByVal SubCategory As String) As ArrayList
        Dim list As New ArrayList
        list.Clear()
        Dim cmd As New SqlCommand("select distinct(itemname) from spares_stock where  status=0 and quantity>0 or itemname in(select itemname from spares_sales_details where status=0 and purchaseno=@purchaseno and category=@category and SubCategory=@SubCategory )", con.sqlcon)
        cmd.Parameters.Add("@purchaseno", SqlDbType.VarChar, 500).Value = pno
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 500).Value = SubCategory
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        While da.Read
            list.Add(da(0))
        End While
        da.Close()
        con.sqlcon.Close()
        Return list
    End Function

    ''' <summary>
    ''' Loads the active master row of sale pno with the fields needed to refill the entry form.
    ''' chdate, which insertpurchasemaster stores, is not selected. Any exception is caught, and the
    ''' function then returns Nothing, so callers must check for Nothing as well as for zero rows.
    ''' </summary>
    Function fetchmasterdetails(ByVal pno As String) As DataTable
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select BILLNO, DISTRIBUTER,place, SALESMAN, ACTUALPRICE, PAIDAMOUNT, BALAMOUNT, REMARKS, PDATE,modeofpayment,checqueno,camt,discount,tamt,nettaxamt,gtotal,bank,oldbalance,type,branch,accno,checkstate,tin,freight,cgst,sgst,cu_gst, cu_state, cu_st_code,adv_settings,TCS,TDS,cess FROM spares_sales_MASTER where purchaseno=@pno and status=0", con.sqlcon)
            da.SelectCommand.Parameters.Add("@pno", SqlDbType.VarChar, 300).Value = pno
            If con.sqlcon.State = 0 Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Active line items of a sale, with every column insertpurchasedetails writes except
    ''' purchaseno and saledate. There is no ORDER BY, so row order is whatever the server returns
    ''' and is not guaranteed to follow itemslno.
    ''' </summary>
    Function fetchdetails(ByVal purchaseno As String) As DataTable
        Dim dt As New DataTable
        Dim str As String
        str = "select itemslno,category,subcategory, itemcode,itemname,quantity,purchaseprice,taxamt,tax,batchcode,CGSTper,CGSTamt,SGSTper,SGSTamt,cess from spares_sales_details where purchaseno=@purchaseno and status=0"
        Dim da As New SqlDataAdapter(str, con.sqlcon)
        da.SelectCommand.Parameters.Add("@purchaseno", SqlDbType.VarChar, 300).Value = purchaseno
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Inserts one sale master row on the caller's connection and transaction and returns
    ''' ExecuteNonQuery's row count, 1 on success. Nothing is opened, committed or closed here, so
    ''' con1 must already be open and trans must have been begun on it.
    ''' </summary>
    Function insertpurchasemaster(ByVal PURCHASE_NO As String, ByVal BILLNO As String, ByVal DISTRIBUTER As String, ByVal place As String, ByVal SALESMAN As String, ByVal ACTUALPRICE As Double, ByVal PAIDAMOUNT As Double, ByVal BALAMOUNT As Double, ByVal REMARKS As String, ByVal PDATE As DateTime, ByVal modeofpayment As String, ByVal checqueno As String, ByVal camt As Double, ByVal chdate As DateTime, ByVal discount As Double, ByVal tamt As Double, ByVal nettaxamt As Double, ByVal gtotal As Double, ByVal bank As String, ByVal oldbalance As Double, ByVal type As String, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal Tin As String, ByVal Freight As Double, ByVal cgst As Double, ByVal sgst As Double, ByVal gst As String, ByVal state As String, ByVal stcode As String, ByVal adv_settings As String, ByVal tcs As Double, ByVal tds As Double, ByVal CESS As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("INSERT INTO spares_sales_master(PURCHASENO, BILLNO, DISTRIBUTER,place, SALESMAN, ACTUALPRICE, PAIDAMOUNT, BALAMOUNT, REMARKS, PDATE,modeofpayment,checqueno,camt,chdate,discount,tamt,nettaxamt,gtotal,bank,oldbalance,type,branch,accno,checkstate,tin,Freight,cgst,sgst,cu_gst, cu_state, cu_st_code,adv_settings,TCS,TDS,cess)VALUES(@PURCHASE_NO, @BILLNO, @DISTRIBUTER,@place, @SALESMAN, @ACTUALPRICE, @PAIDAMOUNT, @BALAMOUNT,@REMARKS,@PDATE,@modeofpayment,@checqueno,@camt,@chdate,@discount,@tamt,@nettaxamt,@gtotal,@bank,@oldbalance,@type,@branch,@accno,@checkstate,@tin,@Freight,@cgst,@sgst,@cu_gst, @cu_state, @cu_st_code,@adv_settings,@TCS,@TDS,@cess)", con1, trans)
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = PURCHASE_NO
        cmd.Parameters.Add("@billno", SqlDbType.VarChar, 300).Value = BILLNO
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = DISTRIBUTER
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 1500).Value = place
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 300).Value = type
        cmd.Parameters.Add("@salesman", SqlDbType.VarChar, 300).Value = SALESMAN
        cmd.Parameters.Add("@remarks", SqlDbType.VarChar, 300).Value = REMARKS
        ' For fixed-size types such as Money, DateTime and Bit, the Size argument has no effect.
        ' It matters only for VarChar, where it limits how many characters are sent.
        cmd.Parameters.Add("@actualprice", SqlDbType.Money, 300).Value = ACTUALPRICE
        cmd.Parameters.Add("@paidamount", SqlDbType.Money, 300).Value = PAIDAMOUNT
        cmd.Parameters.Add("@discount", SqlDbType.Money, 300).Value = discount
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@oldbalance", SqlDbType.Money, 300).Value = oldbalance
        cmd.Parameters.Add("@balamount", SqlDbType.Money, 300).Value = BALAMOUNT
        cmd.Parameters.Add("@tamt", SqlDbType.Money, 300).Value = tamt
        cmd.Parameters.Add("@nettaxamt", SqlDbType.Money, 300).Value = nettaxamt
        cmd.Parameters.Add("@gtotal", SqlDbType.Money, 300).Value = gtotal
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 300).Value = PDATE
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@modeofpayment", SqlDbType.VarChar, 300).Value = modeofpayment
        cmd.Parameters.Add("@checqueno", SqlDbType.VarChar, 300).Value = checqueno
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        ' checkstate is an Integer bound as Bit: 0 stores 0, and any nonzero value stores 1.
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 10).Value = checkstate
        ' This parameter's Size of 10 limits Tin to 10 characters, so a longer value is truncated
        ' before it reaches the column.
        cmd.Parameters.Add("@Tin", SqlDbType.VarChar, 10).Value = Tin
        cmd.Parameters.Add("@Freight", SqlDbType.Money, 300).Value = Freight
        cmd.Parameters.Add("@cgst", SqlDbType.Money, 100).Value = cgst
        cmd.Parameters.Add("@sgst", SqlDbType.Money, 100).Value = sgst
        cmd.Parameters.Add("@cu_gst", SqlDbType.VarChar, 50).Value = gst
        cmd.Parameters.Add("@cu_state", SqlDbType.VarChar, 50).Value = state
        cmd.Parameters.Add("@cu_st_code", SqlDbType.VarChar, 50).Value = stcode
        cmd.Parameters.Add("@adv_settings", SqlDbType.VarChar, 50).Value = adv_settings
        cmd.Parameters.Add("@TCS", SqlDbType.Money, 200).Value = tcs
        cmd.Parameters.Add("@TDS", SqlDbType.Money, 200).Value = tds
        cmd.Parameters.Add("@cess", SqlDbType.Money, 200).Value = CESS
        ' Any SQL error, such as a duplicate key or a value too large for Money, surfaces as a
        ' SqlException to the caller, who decides whether to roll back trans.
        Dim k As Integer = cmd.ExecuteNonQuery
        Return k
    End Function
    ''' <summary>
    ''' Adds one line item to sale purchaseno within the caller's transaction. itemslno is the line
    ''' position the caller supplies. Stock is not touched here; reducestock is the separate call
    ''' that removes the sold quantity.
    ''' </summary>
    Function insertpurchasedetails(ByVal purchaseno As String, ByVal itemslno As Integer, ByVal itemname As String, ByVal itemcode As String, ByVal quantity As Integer, ByVal purchaseprice As Double, ByVal taxamt As Double, ByVal tax As Double, ByVal batchcode As String, ByVal saledate As Date, ByVal Category As String, ByVal SUbcategory As String, ByVal CGSTper As Double, ByVal CGSTamt As Double, ByVal SGSTper As Double, ByVal SGSTamt As Double, ByVal cess As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into SPARES_sales_DETAILS (purchaseno,itemslno,itemname,itemcode,quantity,purchaseprice,taxamt,tax,batchcode,saledate,Category,SubCategory,CGSTper,CGSTamt,SGSTper,SGSTamt,cess) values(@purchaseno,@itemslno,@itemname,@itemcode,@quantity,@purchaseprice,@taxamt,@tax,@batchcode,@saledate,@Category,@subCategory,@CGSTper,@CGSTamt,@SGSTper,@SGSTamt,@cess)", con1, trans)
        cmd.Parameters.Add("@purchaseno", SqlDbType.VarChar, 300).Value = purchaseno
        cmd.Parameters.Add("@itemslno", SqlDbType.Int, 300).Value = itemslno
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 300).Value = itemname
        cmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 300).Value = itemcode
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 300).Value = batchcode
        cmd.Parameters.Add("@quantity", SqlDbType.BigInt, 300).Value = quantity
        cmd.Parameters.Add("@purchaseprice", SqlDbType.Money, 300).Value = purchaseprice
        cmd.Parameters.Add("@taxamt", SqlDbType.Money, 300).Value = taxamt
        cmd.Parameters.Add("@tax", SqlDbType.Float, 30).Value = tax
        cmd.Parameters.Add("@saledate", SqlDbType.DateTime, 300).Value = saledate
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 300).Value = Category
        cmd.Parameters.Add("@SUbcategory", SqlDbType.VarChar, 300).Value = SUbcategory
        cmd.Parameters.Add("@CGSTper", SqlDbType.Money).Value = CGSTper
        cmd.Parameters.Add("@CGSTamt", SqlDbType.Money).Value = CGSTamt
        cmd.Parameters.Add("@SGSTper", SqlDbType.Money).Value = SGSTper
        cmd.Parameters.Add("@SGSTamt", SqlDbType.Money).Value = SGSTamt
        cmd.Parameters.Add("@cess", SqlDbType.Money).Value = cess
        Dim k As Integer = cmd.ExecuteNonQuery
        Return k
    End Function
    ''' <summary>
    ''' Adds quantity to the matching stock row within the caller's transaction: 10 on hand plus 3
    ''' gives 13, and a negative quantity subtracts. There is no status filter, so every row with
    ''' the four keys changes. Returns the number of rows updated, 0 if none match.
    ''' </summary>
    Function updatestock(ByVal Category As String, ByVal Subcategory As String, ByVal itemname As String, ByVal quantity As Integer, ByVal batchcode As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update spares_stock set quantity=(quantity+@quantity) where itemname=@itemname and batchcode=@batchcode and category=@category and subcategory=@subcategory ", con1, trans)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = batchcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = quantity
        Dim g As Integer = cmd.ExecuteNonQuery
        Return g
    End Function
    ''' <summary>
    ''' Creates a stock row with only itemname and quantity set, using con.sqlcon outside any
    ''' transaction, so the insert takes effect immediately. Category, subcategory and batchcode are
    ''' left to the table's defaults.
    ''' </summary>
    Function insertstock(ByVal itemname As String, ByVal quantity As Integer) As Integer
        Dim cmd As New SqlCommand("insert into spares_stock(itemname,quantity)values(@itemname,@quantity)", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = quantity
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim kty As Integer = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return kty
    End Function
    ''' <summary>
    ''' Subtracts quantity from the matching row within the caller's transaction; its argument order
    ''' puts itemname before Category and Subcategory, unlike updatestock. The update is
    ''' unconditional: 2 on hand minus 5 leaves -3, after which loaditems and itemcheck no longer
    ''' see that item, since both require quantity &gt; 0.
    ''' </summary>
    Function reducestock(ByVal itemname As String, ByVal Category As String, ByVal Subcategory As String, ByVal quantity As Integer, ByVal batchcode As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update spares_stock set quantity=(quantity-@quantity) where itemname=@itemname and batchcode=@batchcode and Subcategory=@Subcategory and category=@category ", con1, trans)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = batchcode
        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = quantity
        Dim g As Integer = cmd.ExecuteNonQuery
        Return g
    End Function
    ''' <summary>
    ''' Returns 1 when any active stock row exists for the item name, whatever its batch or
    ''' quantity, and 0 otherwise. con.sqlcon is closed afterwards.
    ''' </summary>
    Function itemcheckinstock(ByVal itemname As String) As Integer
        Dim extra As Integer = 0
        Dim cmd As New SqlCommand("select quantity from spares_stock where itemname=@itemname and status=0", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        Dim da As SqlDataReader = cmd.ExecuteReader
        If da.HasRows Then
            extra = 1
        Else
            extra = 0
        End If
        da.Close()
        con.sqlcon.Close()
        Return extra
    End Function

    ''' <summary>
    ''' Records the payment side of a sale in salesaccounts, keyed by invoiceno. updatesalesaccount
    ''' and deletesalesaccount later match on that key using the sale number. Runs within the
    ''' caller's transaction and returns the inserted row count.
    ''' </summary>
    Function insertpurchaseaccount(ByVal invoiceno As String, ByVal paydate As DateTime, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into salesaccounts(invoiceno,paydate,distributer,actualamt,mode,camt,cno,chdate,paidamt,bank)values(@invoiceno,@paydate,@distributer,@actualamt,@mode,@camt,@cno,@chdate,@paidamt,@bank)", con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        Dim mnb As Integer = cmd.ExecuteNonQuery
        Return mnb
    End Function
    ''' <summary>
    ''' Returns the item, quantity and batch of each active line of sale pno. The number is bound as
    ''' BigInt, so pno is compared numerically.
    ''' </summary>
    Function fetchstockfromdetails(ByVal pno As Integer) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select itemname,quantity,batchcode from spares_sales_details where status=0 and purchaseno=@pno", con.sqlcon)
        da.SelectCommand.Parameters.Add("@pno", SqlDbType.BigInt, 100).Value = pno
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        ' When the sale has no active lines, or the first line's itemname is NULL, the empty
        ' branch leaves the function without a Return. The caller then gets Nothing instead of an
        ' empty table.
        If dt.Rows.Count = 0 OrElse dt.Rows(0)(0) Is System.DBNull.Value Then

        Else
            Return dt
        End If
    End Function
    ''' <summary>
    ''' Overwrites the active master row of sale PURCHASE_NO within the caller's transaction. Unlike
    ''' insertpurchasemaster, it leaves chdate, oldbalance and type unchanged. Returns 0 when the
    ''' sale has no active master, for example after deletepurchasemaster.
    ''' </summary>
    Function modifypurchasemaster(ByVal PURCHASE_NO As String, ByVal BILLNO As String, ByVal DISTRIBUTER As String, ByVal place As String, ByVal SALESMAN As String, ByVal ACTUALPRICE As Double, ByVal PAIDAMOUNT As Double, ByVal BALAMOUNT As Double, ByVal REMARKS As String, ByVal PDATE As Date, ByVal modeofpayment As String, ByVal checqueno As String, ByVal camt As Double, ByVal discount As Double, ByVal tamt As Double, ByVal nettaxamt As Double, ByVal gtotal As Double, ByVal bank As String, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal Tin As String, ByVal Freight As Double, ByVal cgst As Double, ByVal sgst As Double, ByVal gst As String, ByVal state As String, ByVal stcode As String, ByVal adv_settings As String, ByVal tcs As Double, ByVal tds As Double, ByVal cess As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update spares_sales_MASTER set  BILLNO=@BILLNO, DISTRIBUTER=@DISTRIBUTER,place=@place, SALESMAN=@SALESMAN, ACTUALPRICE=@ACTUALPRICE, PAIDAMOUNT=@PAIDAMOUNT, BALAMOUNT=@BALAMOUNT, REMARKS=@REMARKS, PDATE=@PDATE,modeofpayment=@modeofpayment,checqueno=@checqueno,camt=@camt,discount=@discount,tamt=@tamt,nettaxamt=@nettaxamt,gtotal=@gtotal,bank=@bank,branch=@branch,accno=@accno,checkstate=@checkstate, tin=@tin,Freight=@Freight,cgst=@cgst,sgst=@sgst,cu_gst=@cu_gst, cu_state=@cu_state, cu_st_code=@cu_st_code,adv_settings=@adv_settings,TCS=@TCS,TDS=@TDS,cess=@cess where purchaseno=@purchase_no and status=0", con1, trans)
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = PURCHASE_NO
        cmd.Parameters.Add("@billno", SqlDbType.VarChar, 300).Value = BILLNO
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = DISTRIBUTER
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 300).Value = place
        cmd.Parameters.Add("@salesman", SqlDbType.VarChar, 300).Value = SALESMAN
        cmd.Parameters.Add("@remarks", SqlDbType.VarChar, 300).Value = REMARKS
        cmd.Parameters.Add("@actualprice", SqlDbType.Money, 300).Value = ACTUALPRICE
        cmd.Parameters.Add("@paidamount", SqlDbType.Money, 300).Value = PAIDAMOUNT
        cmd.Parameters.Add("@discount", SqlDbType.Money, 300).Value = discount
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@balamount", SqlDbType.Money, 300).Value = BALAMOUNT
        cmd.Parameters.Add("@tamt", SqlDbType.Money, 300).Value = tamt
        cmd.Parameters.Add("@nettaxamt", SqlDbType.Money, 300).Value = nettaxamt
        cmd.Parameters.Add("@gtotal", SqlDbType.Money, 300).Value = gtotal
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 300).Value = PDATE
        cmd.Parameters.Add("@modeofpayment", SqlDbType.VarChar, 300).Value = modeofpayment
        cmd.Parameters.Add("@checqueno", SqlDbType.VarChar, 300).Value = checqueno
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 10).Value = checkstate
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 100).Value = Tin
        cmd.Parameters.Add("@Freight", SqlDbType.Money, 300).Value = Freight
        cmd.Parameters.Add("@cgst", SqlDbType.Money, 100).Value = cgst
        cmd.Parameters.Add("@sgst", SqlDbType.Money, 100).Value = sgst
        cmd.Parameters.Add("@cu_gst", SqlDbType.VarChar, 50).Value = gst
        cmd.Parameters.Add("@cu_state", SqlDbType.VarChar, 50).Value = state
        cmd.Parameters.Add("@cu_st_code", SqlDbType.VarChar, 50).Value = stcode
        cmd.Parameters.Add("@adv_settings", SqlDbType.VarChar, 50).Value = adv_settings
        cmd.Parameters.Add("@TCS", SqlDbType.Money, 200).Value = tcs
        cmd.Parameters.Add("@TDS", SqlDbType.Money, 200).Value = tds
        cmd.Parameters.Add("@cess", SqlDbType.Money, 300).Value = cess
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Soft delete: setting status=1 hides the sale from every status=0 query here, fetchpno
    ''' included. With active numbers 55, 56 and 57, deleting 57 makes fetchpno return 57 again.
    ''' </summary>
    Function deletepurchasemaster(ByVal PURCHASE_NO As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update spares_sales_MASTER set  status=1 where purchaseno=@purchase_no and status=0", con1, trans)
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = PURCHASE_NO

        Dim j As Integer = cmd.ExecuteNonQuery
        Return j
    End Function
    ''' <summary>
    ''' Marks all active lines of the sale as status 1 within the caller's transaction and returns
    ''' how many lines changed. Afterwards fetchdetails, fetchsalequantity and fetchstockfromdetails
    ''' find no lines for that sale. Stock quantities are not adjusted here.
    ''' </summary>
    Function updatepurchasedetails(ByVal purchaseno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update spares_sales_details set status=1 where purchaseno=@pno and status=0", con1, trans)
        cmd.Parameters.Add("@pno", SqlDbType.VarChar, 300).Value = purchaseno
        Dim k As Integer = cmd.ExecuteNonQuery
        Return k
    End Function

    ''' <summary>
    ''' Rewrites the payment fields of the active salesaccounts row whose invoiceno equals the sale
    ''' number, within the caller's transaction. Returns 0 if no active row matches.
    ''' </summary>
    Function updatesalesaccount(ByVal purchase_no As String, ByVal paydate As DateTime, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update salesaccounts set paydate=@paydate,distributer=@distributer,actualamt=@actualamt,mode=@mode,camt=@camt,cno=@cno,chdate=@chdate,paidamt=@paidamt,bank=@bank where invoiceno=@purchase_no and status=0", con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        Dim kf As Integer = cmd.ExecuteNonQuery
        Return kf
    End Function

    ''' <summary>
    ''' Sets actualamt and paidamt to 0 on the account row for the sale but keeps the row itself.
    ''' Other fields, such as camt and cno, stay as they were.
    ''' </summary>
    Function deletesalesaccount(ByVal purchase_no As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update salesaccounts set status=0,actualamt=0,paidamt=0 where invoiceno=@purchase_no and status=0", con1, trans)
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        Dim kf As Integer = cmd.ExecuteNonQuery
        Return kf
    End Function
    ''' <summary>
    ''' Reads bal from active sundry_details rows for the given name and type. Returns 0 when none
    ''' match and the last row read when several do.
    ''' </summary>
    Function fetcholdbalance(ByVal dealer As String, ByVal type As String) As Double
        Dim cmd As New SqlCommand("select bal from sundry_details where  name=@dealer and status=0 and type=@type", con.sqlcon)
        Dim p As SqlParameter = cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 300)
        p.Value = dealer
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        Dim g As Double
        While da.Read
            ' A NULL bal would fail this conversion to Double, so each matching row needs a stored
            ' balance.
            g = da(0)
        End While
        da.Close()
        con.sqlcon.Close()
        Return g
    End Function

    ''' <summary>
    ''' Categories, then subcategories (LoadSubCategory), then items (LoadProductSubCat_Wise) come
    ''' from active sparesmaster rows and narrow step by step. Unlike loaditems, these lists ignore
    ''' stock levels.
    ''' </summary>
    Function LoadCategory() As ArrayList
        Dim list As New ArrayList
        list.Clear()
        Dim cmd As New SqlCommand("select distinct(category) from sparesmaster where  status=0", con.sqlcon)
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        While da.Read
            list.Add(da(0))
        End While
        da.Close()
        con.sqlcon.Close()
        Return list
    End Function

    ''' <summary>
    ''' Distinct subcategories of one category. An unknown category yields an empty list, not
    ''' Nothing.
    ''' </summary>
    Function LoadSubCategory(ByVal Category As String) As ArrayList
        Dim list As New ArrayList
        list.Clear()
        Dim cmd As New SqlCommand("select distinct(subcategory) from sparesmaster where  status=0 and category=@category", con.sqlcon)
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 550).Value = Category
        If con.sqlcon.State = 0 Then
            con.sqlcon.Open()
        End If
        Dim da As SqlDataReader = cmd.ExecuteReader
        While da.Read
            list.Add(da(0))
        End While
        da.Close()
        con.sqlcon.Close()
        Return list
    End Function

    ''' <summary>
    ''' Distinct item names for a category and subcategory pair. Any exception is absorbed by the
    ''' empty handler, and the function then returns Nothing instead of a list.
    ''' </summary>
    Function LoadProductSubCat_Wise(ByVal Category As String, ByVal SubCategory As String) As ArrayList
        Try
            Dim list As New ArrayList
            list.Clear()
            Dim cmd As New SqlCommand("select distinct(itemname) from sparesmaster where  status=0 and category=@category and subcategory=@subcategory", con.sqlcon)
            cmd.Parameters.Add("@category", SqlDbType.VarChar, 550).Value = Category
            cmd.Parameters.Add("@subcategory", SqlDbType.VarChar, 550).Value = SubCategory
            If con.sqlcon.State = 0 Then
                con.sqlcon.Open()
            End If
            Dim da As SqlDataReader = cmd.ExecuteReader
            While da.Read
                list.Add(da(0))
            End While
            da.Close()
            con.sqlcon.Close()
            Return list
        Catch ex As Exception

        End Try
    End Function
End Class
