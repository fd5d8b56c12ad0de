' Provides the database reads and writes behind a spare-parts purchase entry screen. It fills
' lookup lists such as categories, items and autocomplete values, loads saved purchases, and
' records purchase masters, detail lines, stock changes and payment rows. Methods that take no
' connection argument share con.sqlcon: each opens it only if it is closed, and most close it
' again after their query. Methods that take con1 and trans never open, commit or close anything.
' The caller must open that connection and begin the transaction first, and then commit or roll
' back every write in it together.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Public Class sparespurchaseentryclass
    ''' <summary>
    ''' Supplies sqlcon, which every method without a connection argument runs on, plus dupcon and
    ''' dupconstr, which are used by the engineer-stock lookups and by the field below.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Used only by insertstock, to look up an item code while it builds the stock insert.
    ''' </summary>
    Dim op As New operations
    ''' <summary>
    ''' Methods that declare a con1 parameter hide this field inside their bodies, so their commands
    ''' run on the caller's connection and not on this one.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Returns one more than the highest slno in the purchase master. For example, a maximum of 41
    ''' returns 42. MAX over an empty table yields NULL, which arrives here as DBNull, so the first
    ''' purchase gets 1.
    ''' </summary>
    Function fetchpno() As Integer
        Dim cmd As New SqlCommand("select max(slno) from   spares_purchase_master", con.sqlcon)
        Dim pno As Integer
        Dim pno1 As Object
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        pno1 = cmd.ExecuteScalar
        If pno1 Is DBNull.Value Then
            pno = 1
        Else
            ' pno1 is an Object, so the addition is late-bound and the result is converted to
            ' Integer on assignment.
            pno = pno1 + 1
        End If
        con.sqlcon.Close()
        Return pno
    End Function
    ''' <summary>
    ''' Returns "exist" when sparesmaster has a row with this name, category and subcategory, and
    ''' "No such spare" otherwise. Unlike the other item lookups, it has no status filter, so rows
    ''' with any status count.
    ''' </summary>
    Function itemcheck(ByVal Category As String, ByVal Subcategory As String, ByVal name As String) As String
        Dim ir As SqlDataReader
        Dim cmd As SqlCommand
        ' Assigning the function name sets the result up front, so no rows at all also gives "No
        ' such spare".
        itemcheck = "No such spare"
        cmd = New SqlCommand("select itemname from sparesmaster where itemname=@name and category=@category and subcategory=@subcategory ", con.sqlcon)
        cmd.Parameters.Add("@Name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ir = cmd.ExecuteReader
        While ir.Read
            ' The VB comparison checks the returned name against the argument again, and the loop
            ' stops at the first row that passes.
            If name = ir(0) Then
                itemcheck = "exist"
                Exit While
            Else
                itemcheck = "No such spare"
            End If
        End While
        ir.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Returns the item code of an active (status=0) item. If several rows match, the loop keeps
    ''' overwriting, so the last row read wins. With no match, the function returns Nothing, because
    ''' its result is never assigned.
    ''' </summary>
    Function getitemcode(ByVal itemname As String, ByVal Category As String, ByVal Subcategory As String) As String
        Dim ir As SqlDataReader
        Dim cmd As SqlCommand
        cmd = New SqlCommand("select itemcode from sparesmaster where itemname=@itemname and Category=@Category and Subcategory=@Subcategory And status=0", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ir = cmd.ExecuteReader
        While ir.Read

            getitemcode = ir(0)
        End While
        ir.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Returns the active item's purchase price. If several rows match, the last row read wins.
    ''' With no match, it returns 0, the default value of a Double function result.
    ''' </summary>
    Function fetchpurchaseprice(ByVal itemname As String, ByVal Category As String, ByVal SubCategory As String) As Double
        Dim cmd As New SqlCommand("select purchaseprice from sparesmaster where itemname=@itemname and SubCategory=@SubCategory and Category=@Category   and status=0", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 500).Value = SubCategory
        Dim rdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        rdr = cmd.ExecuteReader
        While rdr.Read
            fetchpurchaseprice = rdr(0)
        End While
        rdr.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Builds distributor suggestions from the purchaseaccounts payment rows, not from the purchase
    ''' masters. DISTINCT gives each name once.
    ''' </summary>
    Function AutocompleteDistributer() As AutoCompleteStringCollection
        AutocompleteDistributer = New AutoCompleteStringCollection()
        Dim ir As SqlDataReader
        Dim cmd As SqlCommand
        cmd = New SqlCommand("select distinct(distributer)  from  purchaseaccounts", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ir = cmd.ExecuteReader
        While ir.Read
            AutocompleteDistributer.Add(ir(0))
        End While
        ir.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Builds bank-name suggestions from bank_details, each name once.
    ''' </summary>
    Function autocompletebankname() As AutoCompleteStringCollection
        autocompletebankname = New AutoCompleteStringCollection()

        Dim cmd As SqlCommand
        Dim ir As SqlDataReader
        Dim qur As String
        qur = "select distinct(bank) from bank_details"

        cmd = New SqlCommand(qur, con.sqlcon)

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ir = cmd.ExecuteReader
        While ir.Read
            ' NULL banks leave the empty branch and are not added. Only non-null values reach Add.
            If ir(0) Is DBNull.Value Then

            Else
                autocompletebankname.Add(ir(0))
            End If
        End While
        ir.Close()
        con.sqlcon.Close()

    End Function
    ''' <summary>
    ''' Merges remarks from machine purchases and spare purchases. DISTINCT works inside each table
    ''' only, so a remark used in both tables appears twice in the collection.
    ''' </summary>
    Function AutoCompleteRemarks() As AutoCompleteStringCollection
        AutoCompleteRemarks = New AutoCompleteStringCollection()
        Dim ir As SqlDataReader
        Dim cmd As SqlCommand
        Dim ir2 As SqlDataReader
        Dim cmd2 As SqlCommand

        cmd = New SqlCommand("select distinct(remarks)  from  mechine_purchase_master", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ir = cmd.ExecuteReader
        While ir.Read
            AutoCompleteRemarks.Add(ir(0))
        End While
        ir.Close()
        con.sqlcon.Close()

        ' con.sqlcon was closed after the first query, so the state check reopens it for the
        ' second one.
        cmd2 = New SqlCommand("select distinct(remarks)  from  spares_purchase_master", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ir2 = cmd2.ExecuteReader
        While ir2.Read
            AutoCompleteRemarks.Add(ir2(0))
        End While
        ir2.Close()
        con.sqlcon.Close()
        Return AutoCompleteRemarks
    End Function
    ''' <summary>
    ''' Merges salesman names from machine and spare purchases in two separate queries. A name found
    ''' in both tables is added twice.
    ''' </summary>
    Function AutoCompleteSalesman() As AutoCompleteStringCollection
        AutoCompleteSalesman = New AutoCompleteStringCollection()
        Dim ir As SqlDataReader
        Dim cmd As SqlCommand
        Dim ir2 As SqlDataReader
        Dim cmd2 As SqlCommand
        cmd = New SqlCommand("select distinct(salesman)  from  mechine_purchase_master", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ir = cmd.ExecuteReader
        While ir.Read
            AutoCompleteSalesman.Add(ir(0))
        End While
        ir.Close()
        con.sqlcon.Close()
        cmd2 = New SqlCommand("select distinct(salesman)  from  spares_purchase_master", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ir2 = cmd2.ExecuteReader
        While ir2.Read
            AutoCompleteSalesman.Add(ir2(0))
        End While
        ir2.Close()
        con.sqlcon.Close()
        Return AutoCompleteSalesman
    End Function

    ''' <summary>
    ''' Merges places from machine and spare purchases; a place found in both tables appears twice.
    ''' NULL places are skipped, as in autocompletebankname.
    ''' </summary>
    Function AutoCompleteplace() As AutoCompleteStringCollection
        ' An InvalidCastException raised anywhere in this block is caught and ignored. The
        ' function then ends without reaching Return and yields Nothing instead of a collection.
        Try
            Dim places As New AutoCompleteStringCollection()
            Dim ir As SqlDataReader
            Dim cmd As SqlCommand
            cmd = New SqlCommand("select distinct(place) from  mechine_purchase_master", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            ir = cmd.ExecuteReader
            While ir.Read
                If ir(0) IsNot DBNull.Value Then places.Add(ir(0))
            End While
            ir.Close()
            con.sqlcon.Close()

            Dim ir2 As SqlDataReader
            Dim cmd2 As SqlCommand
            cmd2 = New SqlCommand("select distinct(place) from  spares_purchase_master", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            ir2 = cmd2.ExecuteReader
            While ir2.Read
                If ir2(0) IsNot DBNull.Value Then places.Add(ir2(0))
            End While
            ir2.Close()
            con.sqlcon.Close()
            Return places
        Catch ex As InvalidCastException

        End Try

    End Function

    ''' <summary>
    ''' Lists the distinct names of active spares across every category and subcategory.
    ''' </summary>
    Function loaditems() As ArrayList
        loaditems = New ArrayList
        loaditems.Clear()
        Dim ir As SqlDataReader
        Dim cmd As SqlCommand
        cmd = New SqlCommand("select distinct(itemname) from sparesmaster where  status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ir = cmd.ExecuteReader
        While ir.Read
            loaditems.Add(ir(0))
        End While
        ir.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Lists the distinct categories that have at least one active spare in sparesmaster.
    ''' </summary>
    Function LoadCategory() As ArrayList
        LoadCategory = New ArrayList
        LoadCategory.Clear()
        Dim ir As SqlDataReader
        Dim cmd As SqlCommand
        cmd = New SqlCommand("select distinct(category) from sparesmaster where  status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ir = cmd.ExecuteReader
        While ir.Read
            LoadCategory.Add(ir(0))
        End While
        ir.Close()
        con.sqlcon.Close()
    End Function


    ''' <summary>
    ''' Lists the categories for which the named engineer still holds stock, meaning trn_qty minus
    ''' used_qty is above zero. For example, a row with trn_qty 5 and used_qty 5 has nothing left
    ''' and is excluded, while trn_qty 5 and used_qty 3 leaves 2 and is included.
    ''' </summary>
    Function LoadCategoryByEng(ByVal EngName As String) As ArrayList

        LoadCategoryByEng = New ArrayList
        LoadCategoryByEng.Clear()
        Dim ir As SqlDataReader
        Dim cmd As SqlCommand
        ' The command runs on con.dupcon, which this method never opens, so that connection must
        ' already be open when the method is called. The engineer name is bound to the @purpose
        ' parameter.
        cmd = New SqlCommand("SELECT  distinct(category) FROM  eng_stock  where trn_qty-used_qty>0  and engname=@purpose ", con.dupcon)
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = EngName
        ir = cmd.ExecuteReader
        While (ir.Read)
            LoadCategoryByEng.Add(ir(0))
        End While
        ir.Close()

    End Function
    ''' <summary>
    ''' Lists the distinct subcategories of active spares in one category. It typically feeds the
    ''' second of the cascading category, subcategory and item pickers.
    ''' </summary>
    Function LoadSubCategory(ByVal Category As String) As ArrayList
        LoadSubCategory = New ArrayList
        LoadSubCategory.Clear()
        Dim ir As SqlDataReader
        Dim cmd As SqlCommand
        cmd = New SqlCommand("select distinct(subcategory) from sparesmaster where  status=0 and category=@category", con.sqlcon)
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 550).Value = Category
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ir = cmd.ExecuteReader
        While ir.Read
            LoadSubCategory.Add(ir(0))
        End While
        ir.Close()
        con.sqlcon.Close()
    End Function

    ''' <summary>
    ''' Same remaining-stock rule as LoadCategoryByEng, narrowed to one category. The query runs on
    ''' con.dupcon, so that connection must be open beforehand. Opening and closing con.sqlcon here
    ''' does not affect it.
    ''' </summary>
    Function LoadSubCategoryByEng(ByVal Category As String, ByVal EngName As String) As ArrayList
        LoadSubCategoryByEng = New ArrayList
        LoadSubCategoryByEng.Clear()
        Dim ir As SqlDataReader
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT  distinct(subcategory) FROM  eng_stock where trn_qty-used_qty>0 and category=@category and engname=@purpose ", con.dupcon)
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 550).Value = Category
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 550).Value = EngName
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ir = cmd.ExecuteReader
        While ir.Read
            LoadSubCategoryByEng.Add(ir(0))
        End While
        ir.Close()
        con.sqlcon.Close()
    End Function

    ''' <summary>
    ''' Lists the distinct active item names in one category and subcategory. Any exception is
    ''' swallowed, and the caller then receives Nothing instead of a list.
    ''' </summary>
    Function LoadProductSubCat_Wise(ByVal Category As String, ByVal SubCategory As String) As ArrayList
        Try
            Dim products As New ArrayList
            products.Clear()
            Dim ir As SqlDataReader
            Dim cmd As SqlCommand
            cmd = New SqlCommand("select distinct(itemname) from sparesmaster where  status=0 and category=@category and subcategory=@subcategory", con.sqlcon)

            cmd.Parameters.Add("@category", SqlDbType.VarChar, 550).Value = Category
            cmd.Parameters.Add("@subcategory", SqlDbType.VarChar, 550).Value = SubCategory
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            ir = cmd.ExecuteReader
            While ir.Read
                products.Add(ir(0))
            End While
            ir.Close()
            con.sqlcon.Close()
            Return products
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Loads the active master row for one purchase number. The table is empty when no row has that
    ''' purchaseno with status=0. It reads the cu_gst, cu_state and cu_st_code columns, which
    ''' insertpurchasemaster fills from its gst, state1 and stcode arguments.
    ''' </summary>
    Function fetchmasterdetails(ByVal pno As Integer) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select BILLNO, DISTRIBUTER,place, SALESMAN, ACTUALPRICE, PAIDAMOUNT, BALAMOUNT, REMARKS, PDATE,modeofpayment,checqueno,camt,discount,tamt,nettaxamt,gtotal,bank,oldbalance,branch,accno,checkstate,tin,freight,cu_gst,cu_state,cu_st_code,adv,sgst,cgst FROM spares_PURCHASE_MASTER where purchaseno=@pno and status=0", con.sqlcon)
        ' For a fixed-size type such as BigInt, the size argument has no effect on the value sent.
        da.SelectCommand.Parameters.Add("@pno", SqlDbType.BigInt, 100).Value = pno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Loads the active detail lines of one purchase in slno order, which is the order they were
    ''' inserted. The columns run from itemslno to the CGST and SGST amounts.
    ''' </summary>
    Function fetchdetails(ByVal purchaseno As Integer) As DataTable
        Dim dt As New DataTable
        Dim qur As String
        qur = "select  itemslno,category,subcategory,itemcode,itemname,quantity,purchaseprice,taxamt,batchcode,sprice,stax,tax,CGSTper,SGSTper,CGSTamt,SGSTamt from spares_purchase_details where purchaseno=@purchaseno and status=0 order by slno"
        Dim da As New SqlDataAdapter(qur, con.sqlcon)
        da.SelectCommand.Parameters.Add("@purchaseno", SqlDbType.BigInt, 100).Value = purchaseno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        ' When the first row's itemslno is DBNull, nothing is returned, so the caller gets
        ' Nothing. Otherwise the filled table is returned.
        If dt.Rows(0)(0) Is DBNull.Value Then
        Else
            Return dt
        End If
    End Function
    ''' <summary>
    ''' Inserts one purchase master row inside the caller's transaction and returns the number of
    ''' rows affected, which is 1 on success. Because it runs on trans, the row disappears if the
    ''' caller rolls back after a later step fails.
    ''' </summary>
    Function insertpurchasemaster(ByVal PURCHASE_NO As Integer, ByVal BILLNO As String, ByVal DISTRIBUTER As String, ByVal place As String, ByVal SALESMAN As String, _
                                  ByVal ACTUALPRICE As Double, ByVal PAIDAMOUNT As Double, ByVal BALAMOUNT As Double, ByVal REMARKS As String, ByVal PDATE As Date, _
                                  ByVal modeofpayment As String, ByVal checqueno As String, ByVal camt As Double, ByVal chdate As Date, ByVal discount As Double, _
                                  ByVal tamt As Double, ByVal nettaxamt As Double, ByVal gtotal As Double, ByVal bank As String, ByVal oldbalance As Double, _
                                  ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal TIN As String, ByVal Freight As Double, ByVal gst As String, ByVal state1 As String, _
                                   ByVal stcode As String, ByVal adv As String, ByVal cgst As Double, ByVal sgst As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("INSERT INTO spares_purchase_master(PURCHASENO, BILLNO, DISTRIBUTER,place, SALESMAN, ACTUALPRICE, PAIDAMOUNT, BALAMOUNT, REMARKS, PDATE,modeofpayment,checqueno,camt,chdate,discount,tamt,nettaxamt,gtotal,bank,oldbalance,branch,accno,checkstate,tin,freight,cu_gst, cu_state, cu_st_code,adv,cgst,sgst)VALUES(@PURCHASE_NO, @BILLNO, @DISTRIBUTER,@place, @SALESMAN, @ACTUALPRICE, @PAIDAMOUNT, @BALAMOUNT,@REMARKS,@PDATE,@modeofpayment,@checqueno,@camt,@chdate,@discount,@tamt,@nettaxamt,@gtotal,@bank,@oldbalance,@branch,@accno,@checkstate,@tin,@freight,@cu_gst, @cu_state, @cu_st_code,@adv,@cgst,@sgst)", con1, trans)
        ' ADO.NET binds parameters by name, so the order of these Add calls does not have to
        ' follow the column list.
        cmd.Parameters.Add("@purchase_no", SqlDbType.BigInt, 300).Value = PURCHASE_NO
        cmd.Parameters.Add("@billno", SqlDbType.VarChar, 300).Value = BILLNO
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = DISTRIBUTER
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 300).Value = place
        cmd.Parameters.Add("@salesman", SqlDbType.VarChar, 300).Value = SALESMAN
        cmd.Parameters.Add("@remarks", SqlDbType.VarChar, 300).Value = REMARKS
        ' Money columns keep four decimal places. For example, a Double of 12.34567 is stored as
        ' 12.3457.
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
        ' The Integer is bound to a bit column: 0 stores 0, and any other value stores 1.
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 300).Value = checkstate
        cmd.Parameters.Add("@TIN", SqlDbType.VarChar, 300).Value = TIN
        cmd.Parameters.Add("@freight", SqlDbType.Money).Value = Freight
        cmd.Parameters.Add("@cu_gst", SqlDbType.VarChar, 50).Value = gst
        cmd.Parameters.Add("@cu_state", SqlDbType.VarChar, 50).Value = state1
        cmd.Parameters.Add("@cu_st_code", SqlDbType.VarChar, 50).Value = stcode
        cmd.Parameters.Add("@adv", SqlDbType.VarChar, 50).Value = adv
        cmd.Parameters.Add("@sgst", SqlDbType.Money).Value = sgst
        cmd.Parameters.Add("@cgst", SqlDbType.Money).Value = cgst
        Dim a As Integer
        a = cmd.ExecuteNonQuery
        Return a
    End Function
    ''' <summary>
    ''' Inserts one detail line for a purchase inside the caller's transaction. itemslno numbers the
    ''' lines within that purchase. Returns the number of rows affected.
    ''' </summary>
    Function insertpurchasedetails(ByVal purchaseno As Integer, ByVal itemslno As Integer, ByVal Category As String, ByVal SubCategory As String, ByVal itemname As String, ByVal itemcode As String, ByVal quantity As Integer, ByVal purchaseprice As Double, ByVal taxamt As Double, ByVal sprice As Double, ByVal stax As Double, ByVal batchcode As String, ByVal tax As Double, ByVal pdate As Date, ByVal CGSTper As Double, ByVal SGSTper As Double, ByVal CGSTamt As Double, ByVal SGSTamt As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As SqlCommand
        Dim a As Integer
        cmd = New SqlCommand("insert into SPARES_PURCHASE_DETAILS (purchaseno,itemslno,itemname,itemcode,quantity,purchaseprice,taxamt,sprice,stax,batchcode,tax,pdate,Category,SubCategory,CGSTper,CGSTamt,SGSTper,SGSTamt) values(@purchaseno,@itemslno,@itemname,@itemcode,@quantity,@purchaseprice,@taxamt,@sprice,@stax,@batchcode,@tax,@pdate,@Category,@SubCategory,@CGSTper,@CGSTamt,@SGSTper,@SGSTamt)", con1, trans)
        cmd.Parameters.Add("@purchaseno", SqlDbType.BigInt, 300).Value = purchaseno
        cmd.Parameters.Add("@itemslno", SqlDbType.Int, 300).Value = itemslno
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 300).Value = itemname
        cmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 300).Value = itemcode
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 300).Value = batchcode
        cmd.Parameters.Add("@quantity", SqlDbType.BigInt, 300).Value = quantity
        cmd.Parameters.Add("@purchaseprice", SqlDbType.Money, 300).Value = purchaseprice
        cmd.Parameters.Add("@sprice", SqlDbType.Money, 300).Value = sprice
        cmd.Parameters.Add("@stax", SqlDbType.Float, 300).Value = stax
        cmd.Parameters.Add("@tax", SqlDbType.Float, 300).Value = tax
        cmd.Parameters.Add("@taxamt", SqlDbType.Money, 300).Value = taxamt
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 300).Value = pdate
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 300).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 300).Value = SubCategory
        ' The GST percentages are bound as Money, so they also keep four decimal places. For
        ' example, 9 is stored as 9.0000.
        cmd.Parameters.Add("@CGSTper", SqlDbType.Money).Value = CGSTper
        cmd.Parameters.Add("@SGSTper", SqlDbType.Money).Value = SGSTper
        cmd.Parameters.Add("@CGSTamt", SqlDbType.Money).Value = CGSTamt
        cmd.Parameters.Add("@SGSTamt", SqlDbType.Money).Value = SGSTamt
        a = cmd.ExecuteNonQuery
        Return a
    End Function
    ''' <summary>
    ''' Adds the purchased quantity to the existing spares_stock rows that match this item, batch,
    ''' category and subcategory. For example, 10 on hand plus 5 purchased gives 15. It returns the
    ''' number of rows changed, so 0 means no such batch row exists yet.
    ''' </summary>
    Function updatestock(ByVal Category As String, ByVal SubCategory As String, ByVal itemname As String, ByVal quantity As Integer, ByVal batchcode As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As SqlCommand
        Dim a As Integer
        cmd = New SqlCommand("update spares_stock set quantity=(quantity+@quantity) where itemname=@itemname and batchcode=@batchcode and  Category=@Category and subCategory=@subCategory ", con1, trans)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = batchcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 500).Value = SubCategory
        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = quantity
        a = cmd.ExecuteNonQuery
        Return a
    End Function
    ''' <summary>
    ''' Lowers used_qty on the engineer's stock row, which raises what the engineer has left. For
    ''' example, trn_qty 10 with used_qty 4 leaves 6. Calling this with 2 makes used_qty 2, so 8 are
    ''' left. It is the inverse of reducestockService.
    ''' </summary>
    Function updatestockService(ByVal Category As String, ByVal Subcategory As String, ByVal itemname As String, ByVal quantity As Integer, ByVal batchcode As String, ByVal EngName As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As SqlCommand
        Dim a As Integer

        cmd = New SqlCommand("update eng_stock set used_qty=(used_qty-@quantity) where itemname=@itemname and batchcode=@batchcode and category=@category and subcategory=@subcategory and engname=@engname ", con1, trans)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = batchcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        cmd.Parameters.Add("@EngName", SqlDbType.VarChar, 500).Value = EngName
        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = quantity
        a = cmd.ExecuteNonQuery
        Return a

    End Function
    ''' <summary>
    ''' Creates a new spares_stock row for a batch, inside the caller's transaction, and returns the
    ''' number of rows inserted.
    ''' </summary>
    Function insertstock(ByVal itemname As String, ByVal quantity As Integer, ByVal saletax As Double, ByVal pprice As Double, ByVal sprice As Double, ByVal bcode As String, ByVal tax As Double, ByVal Category As String, ByVal SubCategory As String, ByVal cgst As Double, ByVal sgst As Double, ByVal state As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As SqlCommand
        Dim a As Integer
        cmd = New SqlCommand("insert into spares_stock(itemname,quantity,pprice,sprice,stax,batchcode,tax,itemcode,category,subcategory,CGST,SGST,state)values(@itemname,@quantity,@pprice,@sprice,@stax,@batchcode,@tax,@itemcode,@Category,@SubCategory,@CGST,@SGST,@state)", con1, trans)
        ' The item code is fetched through op while this parameter is built, so that lookup
        ' happens before ExecuteNonQuery runs.
        cmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 500).Value = op.Fetch_ItemCode(Category, SubCategory, itemname)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = bcode
        ' Val turns the whole number into a Double of the same value, which is then bound to the
        ' int column.
        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = VB.Val(quantity)
        cmd.Parameters.Add("@stax", SqlDbType.Float, 30).Value = saletax
        cmd.Parameters.Add("@tax", SqlDbType.Float, 30).Value = saletax
        cmd.Parameters.Add("@pprice", SqlDbType.Money, 30).Value = pprice
        cmd.Parameters.Add("@sprice", SqlDbType.Money, 30).Value = sprice
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 500).Value = SubCategory
        cmd.Parameters.Add("@CGST", SqlDbType.Float, 100).Value = cgst
        cmd.Parameters.Add("@SGST", SqlDbType.Float, 100).Value = sgst
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 500).Value = state
        a = cmd.ExecuteNonQuery
        Return a
    End Function
    ''' <summary>
    ''' Inserts a stock row with only code, name and quantity. It runs directly on con.sqlcon and
    ''' outside any transaction, opening the connection if needed and closing it afterwards.
    ''' </summary>
    Function insertstockwithcode(ByVal code As String, ByVal itemname As String, ByVal quantity As Integer) As Integer
        Dim cmd As SqlCommand
        Dim a As Integer
        cmd = New SqlCommand("insert into spares_stock(code,itemname,quantity)values(@code,@itemname,@quantity)", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = code
        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = quantity
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        a = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return a
    End Function
    ''' <summary>
    ''' Subtracts quantity from the matching spares_stock batch rows. For example, 10 on hand minus
    ''' 4 leaves 6. It undoes updatestock for the same arguments and returns the number of rows
    ''' changed.
    ''' </summary>
    Function reducestock(ByVal Category As String, ByVal Subcategory As String, ByVal itemname As String, ByVal quantity As Integer, ByVal batchcode As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As SqlCommand
        Dim a As Integer
        cmd = New SqlCommand("update spares_stock set quantity=(quantity-@quantity) where itemname=@itemname and batchcode=@batchcode and category=@category and subcategory=@subcategory", con1, trans)

        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = quantity
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 30).Value = batchcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 30).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 30).Value = Subcategory

        a = cmd.ExecuteNonQuery
        Return a
    End Function

    ''' <summary>
    ''' Raises used_qty on the engineer's stock row, which lowers what the engineer has left. For
    ''' example, trn_qty 10 with used_qty 4 and a quantity of 3 gives used_qty 7, so 3 are left.
    ''' </summary>
    Function reducestockService(ByVal Category As String, ByVal Subcategory As String, ByVal itemname As String, ByVal quantity As Integer, ByVal batchcode As String, ByVal EngName As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As SqlCommand
        Dim a As Integer

        cmd = New SqlCommand("update eng_stock set used_qty=(used_qty+@quantity) where itemname=@itemname and batchcode=@batchcode and category=@category and Subcategory=@Subcategory and engname=@engname ", con1, trans)

        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = quantity
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 30).Value = batchcode
        cmd.Parameters.Add("@EngName", SqlDbType.VarChar, 500).Value = EngName

        a = cmd.ExecuteNonQuery
        Return a

    End Function

    ''' <summary>
    ''' Returns 1 when an active spares_stock row exists for this item, batch, category and
    ''' subcategory, and 0 otherwise. Because it reads inside the caller's transaction, it also sees
    ''' rows inserted earlier in that same uncommitted transaction.
    ''' </summary>
    Function itemcheckinstock(ByVal Category As String, ByVal Subcategory As String, ByVal itemname As String, ByVal bcode As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim ir As SqlDataReader
        Dim cmd As SqlCommand
        Dim a As Integer = 0
        cmd = New SqlCommand("select quantity from spares_stock where itemname=@itemname and status=0 and batchcode=@bcode and Category=@Category and subCategory=@subCategory ", con1, trans)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@bcode", SqlDbType.VarChar, 500).Value = bcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory

        ir = cmd.ExecuteReader
        ' Only whether any row exists matters here. The quantity column that is read is never
        ' used.
        If ir.HasRows = True Then
            a = 1
        Else
            a = 0
        End If
        ir.Close()
        Return a
    End Function
    ''' <summary>
    ''' Inserts the payment record for a purchase inside the caller's transaction. purchase_no is
    ''' bound as text. Because the distributor is stored here, later entries also show up in
    ''' AutocompleteDistributer.
    ''' </summary>
    Function insertpurchaseaccount(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As SqlCommand
        Dim a As Integer
        cmd = New SqlCommand("insert into purchaseaccounts(purchase_no,paydate,distributer,actualamt,mode,camt,cno,chdate,paidamt,bank,branch,accno,checkstate)values(@purchase_no,@paydate,@distributer,@actualamt,@mode,@camt,@cno,@chdate,@paidamt,@bank,@branch,@accno,@checkstate)", con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 300).Value = checkstate
        a = cmd.ExecuteNonQuery
        Return a
    End Function
    ''' <summary>
    ''' Returns the item, quantity, batch, category and subcategory of a purchase's active lines.
    ''' These fields match the arguments that reducestock takes, so the stock a purchase added can
    ''' be reversed line by line.
    ''' </summary>
    Function fetchstockfromdetails(ByVal pno As Integer) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select itemname,quantity,batchcode,category,subcategory from spares_purchase_details where status=0 and purchaseno=@pno", con.sqlcon)
        da.SelectCommand.Parameters.Add("@pno", SqlDbType.BigInt, 100).Value = pno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        ' The same first-cell check as in fetchdetails. A DBNull item name in the first row makes
        ' the function return Nothing.
        If dt.Rows(0)(0) Is DBNull.Value Then

        Else
            Return dt
        End If
    End Function
    ''' <summary>
    ''' Rewrites the active master row of one purchase inside the caller's transaction. purchaseno,
    ''' chdate and oldbalance are left unchanged. It returns 0 when the purchase has no row with
    ''' status=0.
    ''' </summary>
    Function modifypurchasemaster(ByVal PURCHASENO As Integer, ByVal BILLNO As String, ByVal DISTRIBUTER As String, ByVal place As String, ByVal SALESMAN As String, _
                                  ByVal ACTUALPRICE As Double, ByVal PAIDAMOUNT As Double, ByVal BALAMOUNT As Double, ByVal REMARKS As String, _
                                  ByVal PDATE As Date, ByVal modeofpayment As String, ByVal checqueno As String, ByVal camt As Double, ByVal discount As Double, _
                                 ByVal tamt As Double, ByVal nettaxamt As Double, ByVal gtotal As Double, ByVal bank As String, ByVal branch As String, _
                                  ByVal accno As String, ByVal checkstate As Integer, ByVal TIN As String, ByVal Freight As Double, ByVal gst As String, ByVal state1 As String, _
                                   ByVal stcode As String, ByVal adv As String, ByVal cgst As Double, ByVal sgst As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As SqlCommand
        Dim a As Integer
        cmd = New SqlCommand("update spares_PURCHASE_MASTER set  BILLNO=@BILLNO, DISTRIBUTER=@DISTRIBUTER,place=@place, SALESMAN=@SALESMAN, ACTUALPRICE=@ACTUALPRICE, PAIDAMOUNT=@PAIDAMOUNT, BALAMOUNT=@BALAMOUNT, REMARKS=@REMARKS, PDATE=@PDATE,modeofpayment=@modeofpayment,checqueno=@checqueno,camt=@camt,discount=@discount,tamt=@tamt,nettaxamt=@nettaxamt,gtotal=@gtotal,bank=@bank,branch=@branch,accno=@accno,checkstate=@checkstate, tin=@tin ,Freight=@Freight,cu_gst=@cu_gst, cu_state=@cu_state, cu_st_code=@cu_st_code,adv=@adv,cgst=@cgst,sgst=@sgst where purchaseno=@PURCHASENO and status=0", con1, trans)
        cmd.Parameters.Add("@PURCHASENO", SqlDbType.BigInt, 300).Value = PURCHASENO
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
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 300).Value = checkstate
        cmd.Parameters.Add("@TIN", SqlDbType.VarChar, 300).Value = TIN
        cmd.Parameters.Add("@Freight", SqlDbType.Money, 300).Value = Freight
        cmd.Parameters.Add("@cu_gst", SqlDbType.VarChar, 50).Value = gst
        cmd.Parameters.Add("@cu_state", SqlDbType.VarChar, 50).Value = state1
        cmd.Parameters.Add("@cu_st_code", SqlDbType.VarChar, 50).Value = stcode
        cmd.Parameters.Add("@adv", SqlDbType.VarChar, 50).Value = adv
        cmd.Parameters.Add("@sgst", SqlDbType.Money, 300).Value = sgst
        cmd.Parameters.Add("@cgst", SqlDbType.Money, 300).Value = cgst
        a = cmd.ExecuteNonQuery
        Return a
    End Function
    ''' <summary>
    ''' Marks every active detail line of a purchase with status=1 instead of deleting it.
    ''' fetchdetails and fetchstockfromdetails filter on status=0, so these lines drop out of both
    ''' once marked, and freshly inserted lines can take their place.
    ''' </summary>
    Function updatepurchasedetails(ByVal purchaseno As Integer, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As SqlCommand
        Dim a As Integer
        cmd = New SqlCommand("update spares_purchase_details set status=1 where purchaseno=@pno and status=0", con1, trans)
        cmd.Parameters.Add("@pno", SqlDbType.BigInt, 100).Value = purchaseno
        a = cmd.ExecuteNonQuery
        Return a
    End Function
    ''' <summary>
    ''' Updates the active payment row of a purchase inside the caller's transaction. branch, accno
    ''' and checkstate keep the values that insertpurchaseaccount wrote.
    ''' </summary>
    Function updatepurchaseaccount(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As SqlCommand
        Dim a As Integer
        cmd = New SqlCommand("update purchaseaccounts set paydate=@paydate,distributer=@distributer,actualamt=@actualamt,mode=@mode,camt=@camt,cno=@cno,chdate=@chdate,paidamt=@paidamt,bank=@bank where purchase_no=@purchase_no and status=0", con1, trans)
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
        a = cmd.ExecuteNonQuery
        Return a
    End Function
    ''' <summary>
    ''' Returns the distributor of an active purchase. If several rows match, the last row read
    ''' wins. With no match, it returns Nothing.
    ''' </summary>
    Function fetchname(ByVal purchaseno As Integer) As String
        Dim cmd As New SqlCommand("select distributer from spares_purchase_master where purchaseno=@purchaseno and status=0", con.sqlcon)
        cmd.Parameters.Add("@purchaseno", SqlDbType.BigInt, 100).Value = purchaseno
        Dim rdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        rdr = cmd.ExecuteReader
        While rdr.Read
            fetchname = rdr(0)
        End While
        rdr.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Returns the bal column of the active sundry_details row for this name and type. If several
    ''' rows match, the last row read wins. With no match, it returns 0.
    ''' </summary>
    Function fetcholdbalance(ByVal dealer As String, ByVal type As String) As Double
        Dim cmd As New SqlCommand("select bal from sundry_details where  name=@dealer and status=0 and type=@type", con.sqlcon)
        Dim rdr As SqlDataReader
        ' Keeping the parameter in p1 and then setting Value gives the same binding as the
        ' one-line Add(...).Value form used elsewhere.
        Dim p1 As SqlParameter = cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 300)
        p1.Value = dealer
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        rdr = cmd.ExecuteReader
        While rdr.Read
            fetcholdbalance = rdr(0)
        End While
        rdr.Close()
        con.sqlcon.Close()
    End Function
End Class
