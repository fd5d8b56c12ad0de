''' <summary>
''' Reads and writes machine purchase records: the purchase master and its detail lines, supplier
''' payment rows, machine stock, stamping rows, dealer balances, autocomplete lists and duplicate
''' checks for the purchase entry screen. Methods with no connection argument use the shared
''' con.sqlcon, open it when closed and close it before returning. Methods that take con1 and trans
''' only build and run a command, so the caller must open the connection, begin the transaction, and
''' commit or roll back. That lets the master, details, stock, stamping and account writes for one
''' purchase succeed or fail together. Most queries treat status=0 as the live row and status=1 as
''' removed or sold. The fields qry and i are overwritten by each method that uses them, so they
''' carry no meaning between calls.
''' </summary>
Public Class machinepurchaseentryclass
    ''' <summary>
    ''' Supplies sqlcon, dupcon and the dupconstr connection string used throughout; several methods
    ''' share this one instance's connections.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' A separate connection built from dupconstr, declared at class level; the transactional
    ''' methods below use their own con1 parameter, which hides this field inside them.
    ''' </summary>
    Dim con1 As New SqlClient.SqlConnection(con.dupconstr)
    Dim trans As SqlClient.SqlTransaction
    Dim ps As New NewConnectionDialog
    ''' <summary>
    ''' Scratch query text, reassigned by each method that builds a statement in it.
    ''' </summary>
    Dim qry As String
    ''' <summary>
    ''' Scratch row count, reassigned by several write methods before they return it.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Next purchase number, computed as the highest stored purchaseno plus one, across all
    ''' statuses. With an empty table MAX returns NULL, so the result is 1; with a highest of 41 it
    ''' is 42. Two callers reading at the same time can get the same number, because nothing
    ''' reserves it.
    ''' </summary>
    Function fetchpno() As Integer
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand("select max(purchaseno) from   mechine_purchase_master", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()

        Dim pno As Integer
        Dim obj As Object = cmd.ExecuteScalar
        ' ExecuteScalar returns DBNull when MAX finds no rows, and that case starts numbering at
        ' 1.
        If obj Is DBNull.Value Then
            pno = 1
        Else
            ' obj holds a numeric MAX value here, and late binding adds 1 to it before it is
            ' stored as an Integer.
            pno = obj + 1
        End If
        con.sqlcon.Close()
        Return pno
    End Function
    ''' <summary>
    ''' Same next-number rule as the overload above, run on a new connection built from the given
    ''' connection string rather than the shared con.sqlcon. The parameter con hides the class field
    ''' inside this method.
    ''' </summary>
    Function fetchpno(ByVal con As String) As Integer
        Dim con1 As New SqlClient.SqlConnection(con)
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand("select max(purchaseno) from   mechine_purchase_master", con1)
        If con1.State = ConnectionState.Closed Then con1.Open()

        Dim pno As Integer
        Dim obj As Object = cmd.ExecuteScalar
        If obj Is DBNull.Value Then
            pno = 1
        Else
            pno = obj + 1
        End If
        con1.Close()
        Return pno
    End Function
    ''' <summary>
    ''' Total number of machine purchase master rows, live and removed, since the COUNT has no
    ''' status filter. COUNT always returns one row, so the loop runs once.
    ''' </summary>
    Function getcountpurchasemastermachine() As Integer
        Dim cnt As Integer
        Dim cmd As New SqlClient.SqlCommand("select count(slno) from mechine_purchase_master", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            cnt = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return cnt
    End Function
    ''' <summary>
    ''' Total number of rows in machine_stock in any status, so sold items are counted too.
    ''' </summary>
    Function getcountstockmachine() As Integer
        Dim cnt As Integer
        Dim cmd As New SqlClient.SqlCommand("select count(slno) from machine_stock", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            cnt = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return cnt
    End Function
    ''' <summary>
    ''' Total spare quantity held, as SUM(quantity) over spares_stock. On an empty table SUM gives
    ''' NULL, the cast into the Integer throws, the Catch swallows it, and the function returns its
    ''' default 0.
    ''' </summary>
    Function getcountstockspares() As Integer
        Try
            Dim cnt As Integer = 0
            Dim cmd As New SqlClient.SqlCommand("select sum(quantity) from spares_stock", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader
            While dr.Read
                cnt = dr(0)
            End While
            dr.Close()
            con.sqlcon.Close()
            Return cnt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Total number of spares purchase master rows in any status.
    ''' </summary>
    Function getcountpurchasemasterspares() As Integer
        Dim cnt As Integer
        Dim cmd As New SqlClient.SqlCommand("select count(slno) from spares_purchase_master", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            cnt = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return cnt
    End Function
    ''' <summary>
    ''' Writes one fixed code string into the code column of every row of demotable and returns how
    ''' many rows changed.
    ''' </summary>
    Function changedstatuslogin() As Integer
        Dim cmd As New SqlClient.SqlCommand("update demotable set code=@code", con.sqlcon)
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 100).Value = "ACTIVATION_CODE_PLACEHOLDER"
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Builds an autocomplete list of distinct distributor names from purchaseaccounts rows with
    ''' typ=0. Rows written by insertpurchaseaccountPMT carry typ=1, so those are left out of this
    ''' list.
    ''' </summary>
    Function AutocompleteDistributer(ByVal typ As Integer) As AutoCompleteStringCollection
        Dim cmd As SqlClient.SqlCommand
        Dim autodist As New AutoCompleteStringCollection
        cmd = New SqlClient.SqlCommand("select distinct(distributer)  from  purchaseaccounts where typ=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            autodist.Add(dr(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return autodist
    End Function
    ''' <summary>
    ''' Builds an autocomplete list of distinct bank names from bank_details. A NULL bank value is
    ''' skipped, because the collection takes strings only.
    ''' </summary>
    Public Function autocompletebankname() As AutoCompleteStringCollection
        Dim cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim autobank As New AutoCompleteStringCollection
        qry = "select distinct(bank) from bank_details"
        cmd = New SqlClient.SqlCommand(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = cmd.ExecuteReader
        While dr.Read
            ' An empty branch leaves DBNull rows out of the list.
            If dr(0) Is DBNull.Value Then
            Else
                autobank.Add(dr(0))
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return autobank
    End Function
    ''' <summary>
    ''' Builds an autocomplete list of distinct remarks from machine purchase masters of any status.
    ''' </summary>
    Function AutoCompleteRemarks() As AutoCompleteStringCollection
        Dim cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim autoremarks As New AutoCompleteStringCollection

        cmd = New SqlClient.SqlCommand("select distinct(remarks)  from  mechine_purchase_master", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = cmd.ExecuteReader
        While dr.Read
            autoremarks.Add(dr(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return autoremarks
    End Function
    ''' <summary>
    ''' Builds an autocomplete list of distinct salesman names from machine purchase masters of any
    ''' status.
    ''' </summary>
    Function AutoCompleteSalesman() As AutoCompleteStringCollection
        Dim cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim autosalesman As New AutoCompleteStringCollection

        cmd = New SqlClient.SqlCommand("select distinct(salesman)  from  mechine_purchase_master", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = cmd.ExecuteReader
        While dr.Read
            autosalesman.Add(dr(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return autosalesman
    End Function
    ''' <summary>
    ''' Merges distinct places from the machine and spares purchase masters into one list. DISTINCT
    ''' works per query, so a place found in both tables is added twice. Any error makes the Catch
    ''' swallow it, and the function returns Nothing.
    ''' </summary>
    Function AutoCompleteplace() As AutoCompleteStringCollection
        Try
            Dim cmd1, cmd2 As SqlClient.SqlCommand
            Dim dr1, dr2 As SqlClient.SqlDataReader
            Dim autoplace As New AutoCompleteStringCollection
            cmd1 = New SqlClient.SqlCommand("select distinct(place) from  mechine_purchase_master", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            dr1 = cmd1.ExecuteReader
            While dr1.Read
                autoplace.Add(dr1(0))
            End While
            dr1.Close()
            ' Closes the connection between the two reads; the If before the second query then
            ' opens it again.
            con.sqlcon.Close()
            cmd2 = New SqlClient.SqlCommand("select distinct(place) from  spares_purchase_master", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            dr2 = cmd2.ExecuteReader
            While dr2.Read
                autoplace.Add(dr2(0))
            End While
            dr2.Close()
            con.sqlcon.Close()
            Return autoplace
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Lists distinct manufacturers of live catalogue machines as an ArrayList. It runs on
    ''' con.dupcon without opening it, so that connection must already be open, or ExecuteReader
    ''' throws.
    ''' </summary>
    Function Autocompletecompany() As ArrayList
        Dim auto As New ArrayList
        Dim com As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        com = New SqlClient.SqlCommand("SELECT    distinct(company) FROM   mechine_details where status=0 ", con.dupcon)
        dr = com.ExecuteReader
        While dr.Read
            auto.Add(dr(0))
        End While
        dr.Close()

        Return auto
    End Function
    Function Autocompletecompanymodify(ByVal id As String) As ArrayList
        Dim auto As New ArrayList
        Dim com As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        com = New SqlClient.SqlCommand("SELECT distinct(company) FROM   mechine_details where status=0 or company in (SELECT  make FROM STOCKTRANSFER_DETAILS where status=0)", con.sqlcon)
        com.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = com.ExecuteReader
        While dr.Read
            auto.Add(dr(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return auto
    End Function
    ''' <summary>
    ''' Lists distinct models of the given manufacturer among live catalogue rows. Like
    ''' Autocompletecompany, it needs con.dupcon to be open already.
    ''' </summary>
    Function Autocompletemodel(ByVal company As String) As ArrayList
        Dim auto As New ArrayList
        Dim com As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        com = New SqlClient.SqlCommand("SELECT    distinct(model) FROM   mechine_details where company=@company and status=0 ", con.dupcon)
        com.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        dr = com.ExecuteReader
        While dr.Read
            auto.Add(dr(0))
        End While
        dr.Close()

        Return auto
    End Function
    ''' <summary>
    ''' Lists models of the given manufacturer from the catalogue, plus models on live stock
    ''' transfer lines of that make.
    ''' </summary>
    Function Autocompletemodelmodify(ByVal company As String, ByVal id As String) As ArrayList
        Dim auto As New ArrayList
        Dim com As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        ' AND binds tighter than OR, so this reads as (company match and status=0) or (model found
        ' on a live transfer line of that make).
        com = New SqlClient.SqlCommand("SELECT    distinct(model) FROM   mechine_details where company=@company and status=0 or model in(SELECT  model  FROM  STOCKTRANSFER_DETAILS  WHERE  (status = 0) and make=@company)", con.sqlcon)
        com.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        com.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = com.ExecuteReader
        While dr.Read
            auto.Add(dr(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return auto
    End Function
    ''' <summary>
    ''' Reports whether the manufacturer, model and serial triple already sits on any live purchase
    ''' detail line. The function returns the warning text on a match and Nothing otherwise. Every
    ''' live row is streamed to the client and compared in code, not filtered in SQL.
    ''' </summary>
    Function Company_ModelAndMeslnoCheck(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        Dim resultstr As String
        Dim com As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        com = New SqlClient.SqlCommand("select company,model,meslno from mechine_Purchase_details where status=0 ", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = com.ExecuteReader
        While dr.Read
            ' VB's And evaluates all three comparisons on each row. One match is enough, because
            ' resultstr is never reset to Nothing afterward.
            If company = dr(0) And model = dr(1) And meslno = dr(2) Then
                resultstr = "The manufacturar with the model already entered !,Please try another model"
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return resultstr
    End Function
    ''' <summary>
    ''' Duplicate check for editing a purchase. It first finds whether the triple is on any live
    ''' purchase line. If so, it then checks whether that same triple is on purchase Pno itself, and
    ''' if it is, it clears the flag to "notexist". This keeps a bill's own existing machines from
    ''' blocking its resave. The result is the warning text, "notexist", or Nothing when no match
    ''' was found.
    ''' </summary>
    Function Company_ModelAndMeslnoCheckModify(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal Pno As String) As String
        Dim resultstr As String
        Dim com As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        com = New SqlClient.SqlCommand("select company,model,meslno from mechine_Purchase_details where status=0 ", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = com.ExecuteReader
        While dr.Read
            If company = dr(0) And model = dr(1) And meslno = dr(2) Then
                resultstr = "The manufacturar with the model already entered !,Please try another model"
            End If
        End While
        ' Only a hit from the first pass starts the second check against the purchase being
        ' edited.
        If resultstr = "The manufacturar with the model already entered !,Please try another model" Then
            Dim dta As SqlClient.SqlDataAdapter
            Dim dt As New DataTable
            dta = New SqlClient.SqlDataAdapter("select company,model,meslno from mechine_purchase_details where status=0 and purchaseno=@pno", con.sqlcon)
            dta.SelectCommand.Parameters.Add("@pno", SqlDbType.VarChar, 500).Value = Pno
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            dta.Fill(dt)
            con.sqlcon.Close()
            For i As Integer = 0 To dt.Rows.Count - 1
                ' UCase on both sides makes this second comparison ignore letter case. For
                ' example, "abc" on the bill matches "ABC" as typed.
                If UCase(dt.Rows(i)(0)) = UCase(company) And UCase(dt.Rows(i)(1)) = UCase(model) And UCase(dt.Rows(i)(2)) = UCase(meslno) Then
                    resultstr = "notexist"
                End If
            Next
        End If
        dr.Close()
        con.sqlcon.Close()
        Return resultstr
    End Function
    ''' <summary>
    ''' Confirms that the manufacturer and model exist in the live catalogue. A matching row leaves
    ''' through Exit Function, so the function's own return value stays Nothing. If rows were read
    ''' and none matched, the "does not exist" message is returned. If there are no live rows,
    ''' resultstr is never set and Nothing is returned. Callers therefore read Nothing as "found".
    ''' </summary>
    Function Company_ModelAndMeslnoCheck1(ByVal company As String, ByVal model As String) As String
        Dim resultstr As String
        Dim com As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        com = New SqlClient.SqlCommand("select company,model from mechine_details where status=0 ", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = com.ExecuteReader
        While dr.Read
            If company = dr(0) And model = dr(1) Then
                ' Exit Function skips the Close calls below, so the reader and connection are
                ' still open when it returns.
                Exit Function
            Else
                resultstr = "The Machine does not exist!,Please try another model"
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return resultstr
    End Function
    ''' <summary>
    ''' Purchase price of the live catalogue entry for the manufacturer and model. It returns the
    ''' last row read if several match, and 0 if none do.
    ''' </summary>
    Function FetchPrice(ByVal company As String, ByVal model As String) As Double
        Dim com As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim price As Double
        com = New SqlClient.SqlCommand("select pprice from mechine_details where status=0 and company=@company and model=@model", con.sqlcon)
        com.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        com.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = com.ExecuteReader
        While dr.Read
            price = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return price
    End Function
    ''' <summary>
    ''' Inserts one machine purchase master row inside the caller's transaction and returns the rows
    ''' affected, normally 1. The status column is not written, so its value comes from the table.
    ''' </summary>
    Function insertpurchasemaster(ByVal PURCHASE_NO As Integer, ByVal BILLNO As String, ByVal DISTRIBUTER As String, ByVal place As String, ByVal SALESMAN As String, ByVal ACTUALPRICE As Double, ByVal PAIDAMOUNT As Double, ByVal BALAMOUNT As Double, ByVal REMARKS As String, ByVal PDATE As DateTime, ByVal modeofpayment As String, ByVal checqueno As String, ByVal camt As Double, ByVal chdate As Date, ByVal discount As Double, ByVal tamt As Double, ByVal nettaxamt As Double, ByVal gtotal As Double, ByVal bank As String, ByVal oldbalance As Double, ByVal fright As Double, ByVal s_choice As String, ByVal state As String, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal TIN As String, ByVal gst As String, ByVal state1 As String, ByVal stcode As String, ByVal adv As String, ByVal sgst As Double, ByVal cgst As Double, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer

        Dim cmd As New SqlClient.SqlCommand("INSERT INTO MECHINE_PURCHASE_MASTER(PURCHASENO, BILLNO, DISTRIBUTER,place, SALESMAN, ACTUALPRICE, PAIDAMOUNT, BALAMOUNT, REMARKS, PDATE,modeofpayment,checqueno,camt,chdate,discount,tamt,nettaxamt,gtotal,bank,oldbalance,fright,s_choice,state,branch,accno,checkstate,tin,cu_gst, cu_state, cu_st_code,adv,cgst,sgst)VALUES(@PURCHASE_NO, @BILLNO, @DISTRIBUTER,@place, @SALESMAN, @ACTUALPRICE, @PAIDAMOUNT, @BALAMOUNT,@REMARKS,@PDATE,@modeofpayment,@checqueno,@camt,@chdate,@discount,@tamt,@nettaxamt,@gtotal,@bank,@oldbalance,@fright,@s_choice,@state,@branch,@accno,@checkstate,@TIN,@cu_gst, @cu_state, @cu_st_code,@adv,@cgst,@sgst)", con1, trans)
        ' SqlClient matches parameter names regardless of letter case, so @purchase_no binds to
        ' @PURCHASE_NO in the SQL. The size argument has no effect on fixed-size types such as
        ' BigInt, Money, Bit and DateTime.
        cmd.Parameters.Add("@purchase_no", SqlDbType.BigInt, 300).Value = PURCHASE_NO
        cmd.Parameters.Add("@billno", SqlDbType.VarChar, 300).Value = BILLNO
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = DISTRIBUTER
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 300).Value = place
        cmd.Parameters.Add("@salesman", SqlDbType.VarChar, 300).Value = SALESMAN
        cmd.Parameters.Add("@remarks", SqlDbType.VarChar, 300).Value = REMARKS
        cmd.Parameters.Add("@actualprice", SqlDbType.Money, 300).Value = ACTUALPRICE
        cmd.Parameters.Add("@paidamount", SqlDbType.Money, 300).Value = PAIDAMOUNT
        cmd.Parameters.Add("@discount", SqlDbType.Money, 300).Value = discount
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@oldbalance", SqlDbType.Money, 300).Value = oldbalance
        cmd.Parameters.Add("@balamount", SqlDbType.Money, 300).Value = BALAMOUNT
        cmd.Parameters.Add("@tamt", SqlDbType.Money, 300).Value = tamt
        cmd.Parameters.Add("@nettaxamt", SqlDbType.Money, 300).Value = nettaxamt
        cmd.Parameters.Add("@gtotal", SqlDbType.Money, 300).Value = gtotal
        cmd.Parameters.Add("@fright", SqlDbType.Money, 300).Value = fright
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 300).Value = PDATE
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@modeofpayment", SqlDbType.VarChar, 300).Value = modeofpayment
        cmd.Parameters.Add("@checqueno", SqlDbType.VarChar, 300).Value = checqueno
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@s_choice", SqlDbType.VarChar, 300).Value = s_choice
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 300).Value = state
        ' An Integer bound to a Bit parameter stores 0 as false and any nonzero value as true.
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        cmd.Parameters.Add("@TIN", SqlDbType.VarChar, 200).Value = TIN
        cmd.Parameters.Add("@cu_gst", SqlDbType.VarChar, 50).Value = gst
        ' cu_state is filled from the same state argument as the state column above.
        cmd.Parameters.Add("@cu_state", SqlDbType.VarChar, 50).Value = state
        cmd.Parameters.Add("@cu_st_code", SqlDbType.VarChar, 50).Value = stcode
        cmd.Parameters.Add("@adv", SqlDbType.VarChar, 50).Value = adv
        cmd.Parameters.Add("@cgst", SqlDbType.Money, 300).Value = cgst
        cmd.Parameters.Add("@sgst", SqlDbType.Money, 300).Value = sgst
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Rewrites the editable columns of the live master row for PURCHASE_NO inside the caller's
    ''' transaction and returns 1, or 0 when no live row has that number. These columns keep the
    ''' values stored at insert: purchaseno, oldbalance, chdate, s_choice, state and adv.
    ''' </summary>
    Function modifypurchasemaster(ByVal PURCHASE_NO As Integer, ByVal BILLNO As String, ByVal DISTRIBUTER As String, ByVal place As String, ByVal SALESMAN As String, ByVal ACTUALPRICE As Double, ByVal PAIDAMOUNT As Double, ByVal BALAMOUNT As Double, ByVal REMARKS As String, ByVal PDATE As DateTime, ByVal modeofpayment As String, ByVal checqueno As String, ByVal camt As Double, ByVal discount As Double, ByVal tamt As Double, ByVal nettaxamt As Double, ByVal gtotal As Double, ByVal bank As String, ByVal fright As Double, ByVal checkstate As Integer, ByVal branch As String, ByVal accno As String, ByVal TIN As String, ByVal gst As String, ByVal state1 As String, ByVal stcode As String, ByVal CGST As Double, ByVal SGST As Double, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update MECHINE_PURCHASE_MASTER set  BILLNO=@BILLNO, DISTRIBUTER=@DISTRIBUTER,place=@place, SALESMAN=@SALESMAN, ACTUALPRICE=@ACTUALPRICE, PAIDAMOUNT=@PAIDAMOUNT, BALAMOUNT=@BALAMOUNT, REMARKS=@REMARKS, PDATE=@PDATE,modeofpayment=@modeofpayment,checqueno=@checqueno,camt=@camt,discount=@discount,tamt=@tamt,nettaxamt=@nettaxamt,gtotal=@gtotal,bank=@bank,fright=@fright,checkstate=@checkstate,branch=@branch,accno=@accno , tin=@tin,cu_gst=@cu_gst, cu_state=@cu_state, cu_st_code=@cu_st_code,CGST=@CGST,SGST=@SGST where purchaseno=@purchase_no and status=0", con1, trans)
        cmd.Parameters.Add("@purchase_no", SqlDbType.BigInt, 300).Value = PURCHASE_NO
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
        cmd.Parameters.Add("@fright", SqlDbType.Money, 300).Value = fright
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 300).Value = TIN
        cmd.Parameters.Add("@cu_gst", SqlDbType.VarChar, 50).Value = gst
        ' Here cu_state comes from state1, while the insert takes it from state.
        cmd.Parameters.Add("@cu_state", SqlDbType.VarChar, 50).Value = state1
        cmd.Parameters.Add("@cu_st_code", SqlDbType.VarChar, 50).Value = stcode
        cmd.Parameters.Add("@cgst", SqlDbType.Money, 300).Value = CGST
        cmd.Parameters.Add("@sgst", SqlDbType.Money, 300).Value = SGST
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Hard-deletes every live detail line of a purchase inside the caller's transaction and
    ''' returns how many were removed. Lines already at status=1 stay.
    ''' </summary>
    Function Deletepurchasedetails(ByVal purchaseno As Integer, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("Delete from mechine_purchase_details  where purchaseno=@pno and status=0", con1, trans)
        cmd.Parameters.Add("@pno", SqlDbType.BigInt, 100).Value = purchaseno
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Inserts one supplier payment row inside the caller's transaction. No typ or paymode is
    ''' written, so both take the table's values for an insert that omits them.
    ''' </summary>
    Function insertpurchaseaccount(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal pid As String, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("insert into purchaseaccounts(purchase_no,paydate,distributer,actualamt,mode,camt,cno,chdate,paidamt,bank,pid,branch,accno,checkstate)values(@purchase_no,@paydate,@distributer,@actualamt,@mode,@camt,@cno,@chdate,@paidamt,@bank,@pid,@branch,@accno,@checkstate)", con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        ' pid comes in as a string but is sent as BigInt, so it must hold digits; the conversion
        ' happens when the command runs.
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 300).Value = pid
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Inserts a payment row like insertpurchaseaccount, but with typ fixed at 1 and GroupName
    ''' stored in paymode. Because of typ=1, AutocompleteDistributer leaves this row out.
    ''' </summary>
    Function insertpurchaseaccountPMT(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal pid As String, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal GroupName As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("insert into purchaseaccounts(purchase_no,paydate,distributer,actualamt,mode,camt,cno,chdate,paidamt,bank,pid,branch,accno,checkstate,typ,paymode)values(@purchase_no,@paydate,@distributer,@actualamt,@mode,@camt,@cno,@chdate,@paidamt,@bank,@pid,@branch,@accno,@checkstate,1,@GroupName)", con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 300).Value = pid
        cmd.Parameters.Add("@GroupName", SqlDbType.VarChar, 300).Value = GroupName
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Updates every live purchaseaccounts row carrying this purchase_no, within the caller's
    ''' transaction. The WHERE has no typ filter, so rows from both insert methods for the same
    ''' number change together. It returns the number of rows changed.
    ''' </summary>
    Function updatepurchaseaccount(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update purchaseaccounts set paydate=@paydate,distributer=@distributer,actualamt=@actualamt,mode=@mode,camt=@camt,cno=@cno,chdate=@chdate,paidamt=@paidamt,bank=@bank,branch=@branch,accno=@accno,checkstate=@checkstate  where purchase_no=@purchase_no and status=0", con1, trans)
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
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Reads stampstatus for the manufacturer, model and serial inside the caller's transaction. It
    ''' returns the last row's value, or 0 when there is no stamping row. A NULL value would fail
    ''' the cast into the Integer.
    ''' </summary>
    Function checkstampstatus(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("select stampstatus from stamping_details where company=@company and model=@model and meslno=@meslno", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim dr As SqlClient.SqlDataReader
        Dim sts As Integer
        dr = cmd.ExecuteReader
        While dr.Read
            sts = dr(0)
        End While
        dr.Close()
        Return sts
    End Function
    ''' <summary>
    ''' Reads the machine_stock status for the triple on the shared connection. It returns 0 both
    ''' for a live row and for no row, and 1 once reducestock has marked the item; with several
    ''' rows, the last one read wins.
    ''' </summary>
    Function checksoldstatus(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim cmd As New SqlClient.SqlCommand("select status from machine_stock where company=@company and model=@model and meslno=@meslno", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim dr As SqlClient.SqlDataReader
        Dim sts As Integer
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = cmd.ExecuteReader
        While dr.Read
            sts = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return sts
    End Function
    ''' <summary>
    ''' Sets stampstatus back to 0 for the triple on the shared connection, outside any transaction,
    ''' and returns the rows changed.
    ''' </summary>
    Function unstampmachine(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim cmd As New SqlClient.SqlCommand("update stamping_details set stampstatus=0 where company=@company and model=@model and meslno=@meslno", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Inserts one purchase detail line inside the caller's transaction. The machine id is stored
    ''' with an "M" prefix, so 17 becomes "M17", matching the prefix insertstock writes.
    ''' </summary>
    Function insertpurchaseentrydetails(ByVal pno As Integer, ByVal item As String, ByVal model As String, ByVal meslno As String, ByVal taxamt As Double, ByVal price As Double, ByVal choice As String, ByVal state As String, ByVal pdate As Date, ByVal S_price As Double, ByVal stax As Double, ByVal MachineID As Integer, ByVal CGSTper As Double, ByVal SGSTper As Double, ByVal CGSTperp As Double, ByVal CGSTamtp As Double, ByVal SGSTperp As Double, ByVal SGSTamtp As Double, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO mechine_purchase_details(purchaseno, company, model, meslno,taxamt,price,s_choice,state,pdate,S_price,stax,Machine_ID,CGSTper,SGSTper,CGSTamt,SGSTamt,CGSTperp,SGSTperp)VALUES(@pno, @item, @model, @meslno,@taxamt,@price,@s_choice,@state,@pdate,@S_price,@stax,@MachineID,@CGSTper,@SGSTper,@CGSTamt,@SGSTamt,@CGSTperp,@SGSTperp)", con1, trans)
        cmd.Parameters.Add("@pno", SqlDbType.BigInt, 300).Value = pno
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 300).Value = item
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmd.Parameters.Add("@taxamt", SqlDbType.Money, 300).Value = taxamt
        cmd.Parameters.Add("@price", SqlDbType.Money, 100).Value = price
        cmd.Parameters.Add("@S_price", SqlDbType.Money, 100).Value = S_price
        cmd.Parameters.Add("@s_choice", SqlDbType.VarChar, 500).Value = choice
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 500).Value = state
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 500).Value = pdate
        ' The SQL names this @stax; SqlClient matches it to @Stax regardless of case.
        cmd.Parameters.Add("@Stax", SqlDbType.Float, 10).Value = stax
        cmd.Parameters.Add("@MachineID", SqlDbType.VarChar, 500).Value = "M" & MachineID
        cmd.Parameters.Add("@CGSTper", SqlDbType.Money).Value = CGSTper
        cmd.Parameters.Add("@SGSTper", SqlDbType.Money).Value = SGSTper
        cmd.Parameters.Add("@CGSTperp", SqlDbType.Money).Value = CGSTperp
        ' The argument names end in p where the columns do not: CGSTamtp fills CGSTamt and
        ' SGSTamtp fills SGSTamt, while CGSTperp and SGSTperp fill the matching columns.
        cmd.Parameters.Add("@CGSTamt", SqlDbType.Money).Value = CGSTamtp
        cmd.Parameters.Add("@SGSTperp", SqlDbType.Money).Value = SGSTperp
        cmd.Parameters.Add("@SGSTamt", SqlDbType.Money).Value = SGSTamtp
        i = cmd.ExecuteNonQuery

        Return i
    End Function
    ''' <summary>
    ''' Distributor name on the live master for the purchase number, or Nothing when there is none.
    ''' </summary>
    Function fetchname(ByVal purchaseno As Integer) As String
        Dim cmd As New SqlClient.SqlCommand("select distributer from mechine_purchase_master where purchaseno=@purchaseno and status=0", con.sqlcon)
        cmd.Parameters.Add("@purchaseno", SqlDbType.BigInt, 100).Value = purchaseno
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim str As String
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            str = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Adds one item to machine_stock inside the caller's transaction, with the machine id stored
    ''' as "M" followed by the number. Status is not written, so its value comes from the table.
    ''' </summary>
    Function insertstock(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal pdate As Date, ByVal p_price As Double, ByVal s_price As Double, ByVal tax As Double, ByVal taxper As Double, ByVal MachineId As Integer, ByVal cgst As Double, ByVal sgst As Double, ByVal state As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "insert into machine_stock(company,model,meslno,pdate,tax,p_price,s_price,TAXper,machine_id,CGST,SGST,state) values(@company,@model,@meslno,@pdate,@tax,@p_price,@s_price,@taxper,@machine_id,@CGST,@SGST,@state)"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 50).Value = pdate
        cmd.Parameters.Add("@p_price", SqlDbType.Money, 50).Value = p_price
        cmd.Parameters.Add("@s_price", SqlDbType.Money, 50).Value = s_price
        cmd.Parameters.Add("@tax", SqlDbType.Float, 50).Value = tax
        cmd.Parameters.Add("@taxper", SqlDbType.Float, 50).Value = taxper
        cmd.Parameters.Add("@machine_id", SqlDbType.VarChar, 500).Value = "M" & MachineId
        cmd.Parameters.Add("@CGST", SqlDbType.Float, 100).Value = cgst
        cmd.Parameters.Add("@SGST", SqlDbType.Float, 100).Value = sgst
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 500).Value = state
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Same as insertstock, but it also stores code, macid, uid and companyname, for stock entries
    ''' that carry a catalogue code.
    ''' </summary>
    Function insertstockwithcode(ByVal code As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal pdate As Date, ByVal p_price As Double, ByVal s_price As Double, ByVal tax As Double, ByVal taxper As Double, ByVal macid As String, ByVal uid As String, ByVal companyname As String, ByVal MachineId As Integer, ByVal cgst As Double, ByVal sgst As Double, ByVal state As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "insert into machine_stock(code,company,model,meslno,pdate,tax,p_price,s_price,TAXper,macid,uid,companyname,Machine_Id,CGST,SGST,state) values(@code,@company,@model,@meslno,@pdate,@tax,@p_price,@s_price,@taxper,@macid,@uid,@companyname,@MachineId,@CGST,@SGST,@state)"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = code
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 50).Value = pdate
        cmd.Parameters.Add("@p_price", SqlDbType.Money, 50).Value = p_price
        cmd.Parameters.Add("@s_price", SqlDbType.Money, 50).Value = s_price
        cmd.Parameters.Add("@tax", SqlDbType.Float, 50).Value = tax
        cmd.Parameters.Add("@taxper", SqlDbType.Float, 50).Value = taxper
        cmd.Parameters.Add("@macid", SqlDbType.VarChar, 500).Value = macid
        cmd.Parameters.Add("@uid", SqlDbType.VarChar, 500).Value = uid
        cmd.Parameters.Add("@companyname", SqlDbType.VarChar, 1500).Value = companyname
        cmd.Parameters.Add("@MachineId", SqlDbType.VarChar, 500).Value = "M" & MachineId
        cmd.Parameters.Add("@CGST", SqlDbType.Float, 100).Value = cgst
        cmd.Parameters.Add("@SGST", SqlDbType.Float, 100).Value = sgst
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 500).Value = state
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Adds a stamping row inside the caller's transaction. The "M" prefix is added whatever
    ''' MachineId holds, so "M5" would be stored as "MM5". insertstampingwithcode checks for this
    ''' case.
    ''' </summary>
    Function insertstamping(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal capacity As String, ByVal MachineId As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "insert into stamping_details(company,model,meslno,capacity,Machine_Id) values(@company,@model,@meslno,@capacity,@MachineId)"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 500).Value = capacity
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@MachineId", SqlDbType.VarChar, 500).Value = "M" & MachineId
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Catalogue code for a live manufacturer and model, or Nothing if there is none. The command
    ''' runs on con.dupcon, which must already be open; the con1 and trans passed in are not
    ''' attached to it.
    ''' </summary>
    Function getcode(ByVal company As String, ByVal model As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        qry = "select mecode from mechine_details where company=@company and model=@model and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        Dim p As String
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            p = dr(0)
        End While
        dr.Close()
        Return p
    End Function
    ''' <summary>
    ''' Returns 1 when any live stock row has the code, otherwise 0. It does not open con.sqlcon
    ''' first, so the connection must already be open, yet it closes the connection before
    ''' returning.
    ''' </summary>
    Function machinecheckinstock(ByVal code As String) As Integer
        Dim cmd As SqlClient.SqlCommand
        Dim rc As Integer = 0
        cmd = New SqlClient.SqlCommand("select * from machine_stock where code=@code and status=0", con.sqlcon)
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = code
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        If dr.HasRows Then
            rc = 1
        Else
            rc = 0
        End If
        dr.Close()
        con.sqlcon.Close()
        Return rc
    End Function
    ''' <summary>
    ''' Returns 1 when any live stamping row has the code, otherwise 0. Like machinecheckinstock, it
    ''' needs con.sqlcon already open and closes it afterward.
    ''' </summary>
    Function machinecheckinstamping(ByVal code As String) As Integer
        Dim cmd As SqlClient.SqlCommand
        Dim rc As Integer = 0
        cmd = New SqlClient.SqlCommand("select * from stamping_details where code=@code and status=0", con.sqlcon)
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = code
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        If dr.HasRows Then
            rc = 1
        Else
            rc = 0
        End If
        dr.Close()
        con.sqlcon.Close()
        Return rc
    End Function
    ''' <summary>
    ''' Renames the manufacturer and model on the live stock row with this code, outside any
    ''' transaction, and returns the rows changed.
    ''' </summary>
    Function updatemachinestock(ByVal code As String, ByVal company As String, ByVal model As String) As Integer
        qry = "update machine_stock set company=@company ,model=@model where code=@code and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = code
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Marks the live stock row with this code as removed (status=1), matching on code alone. It
    ''' returns 0 if none was live.
    ''' </summary>
    Function removefrommachinestock(ByVal code As String, ByVal company As String, ByVal model As String) As Integer
        qry = "update machine_stock set status=1 where  code=@code and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = code
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Renames the manufacturer and model on the live stamping row with this code and returns the
    ''' rows changed.
    ''' </summary>
    Function updatemachinestamping(ByVal code As String, ByVal company As String, ByVal model As String) As Integer
        qry = "update stamping_details set company=@company ,model=@model where code=@code and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = code
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Sets status=1 on every stamping row with this code, whatever its current status.
    ''' </summary>
    Function removefrommachinestamping(ByVal code As String, ByVal company As String, ByVal model As String) As Integer
        qry = "update stamping_details set status=1 where code=@code"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = code
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Adds a stamping row that carries a catalogue code. The id prefix is added only to numeric
    ''' input: "25" becomes "M25", while "M25" stays "M25" because it is not numeric.
    ''' </summary>
    Function insertstampingwithcode(ByVal code As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal capacity As String, ByVal Machine_ID As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "insert into stamping_details(code,company,model,meslno,capacity,Machine_ID) values(@code,@company,@model,@meslno,@capacity,@Machine_ID)"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = code
        cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 500).Value = capacity
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@Machine_ID", SqlDbType.VarChar, 500).Value = IIf(IsNumeric(Machine_ID) = False, Machine_ID, "M" & Machine_ID)
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Returns the live master row for a purchase, as a DataTable ordered by slno. With no row,
    ''' Rows(0) throws, the empty Catch swallows it, and the function returns Nothing. It also
    ''' returns Nothing when BILLNO is NULL.
    ''' </summary>
    Function fetchmasterdetails(ByVal pno As Integer) As DataTable
        Try
            Dim dta As SqlClient.SqlDataAdapter
            Dim dt As New DataTable
            dta = New SqlClient.SqlDataAdapter("select BILLNO, DISTRIBUTER,place, SALESMAN, ACTUALPRICE, PAIDAMOUNT, BALAMOUNT, REMARKS, PDATE,modeofpayment,checqueno,camt,discount,tamt,nettaxamt,gtotal,bank,oldbalance,chdate,fright,branch,accno,checkstate,tin,s_choice,state,cu_gst,cu_state,cu_st_code,CGST,SGST FROM MECHINE_PURCHASE_MASTER where purchaseno=@pno and status=0 order by slno", con.sqlcon)
            dta.SelectCommand.Parameters.Add("@pno", SqlDbType.BigInt, 100).Value = pno
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            dta.Fill(dt)
            If dt.Rows(0)(0) Is DBNull.Value Then
            Else
                con.sqlcon.Close()
                Return dt
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns the live detail lines of a purchase, including the tax split columns. It returns
    ''' Nothing when there are none, through the swallowed Rows(0) error, or when the first line's
    ''' company is NULL.
    ''' </summary>
    Function fetchdetails(ByVal pno As Integer) As DataTable
        Try
            Dim dta As SqlClient.SqlDataAdapter
            Dim dt As New DataTable
            dta = New SqlClient.SqlDataAdapter("select company,model,meslno,price,taxamt,s_choice,state,s_price ,stax,machine_id,CGSTper,SGSTper,CGSTamt,SGSTamt,CGSTperp,SGSTperp FROM MECHINE_PURCHASE_details where purchaseno=@pno and status=0", con.sqlcon)
            dta.SelectCommand.Parameters.Add("@pno", SqlDbType.BigInt, 100).Value = pno
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            dta.Fill(dt)
            If dt.Rows(0)(0) Is DBNull.Value Then
            Else
                con.sqlcon.Close()
                Return dt
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Outstanding balance of the live sundry entry with this name and type. It returns 0 when none
    ''' is found, and the last row read if several match.
    ''' </summary>
    Function fetcholdbalance(ByVal dealer As String, ByVal type As String) As Double
        Dim cmd As New SqlClient.SqlCommand("select bal from sundry_details where  name=@dealer and status=0 and type=@type", con.sqlcon)
        Dim p As SqlClient.SqlParameter = cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 300)
        p.Value = dealer
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        Dim dr As SqlClient.SqlDataReader
        Dim balance As Double
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = cmd.ExecuteReader
        While dr.Read
            balance = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return balance
    End Function
    ''' <summary>
    ''' Credit limit of the live sundry entry with this name and type, with a NULL limit read as 0.
    ''' It returns 0 when no entry matches.
    ''' </summary>
    Function fetchcreditlimit(ByVal dealer As String, ByVal type As String) As Double
        Dim cmd As New SqlClient.SqlCommand("select creditlimit from sundry_details where  name=@dealer and status=0 and type=@type", con.sqlcon)
        Dim p As SqlClient.SqlParameter = cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 300)
        p.Value = dealer
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        Dim dr As SqlClient.SqlDataReader
        Dim balance As Double
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = cmd.ExecuteReader
        While dr.Read
            If IsDBNull(dr(0)) = True Then
                balance = 0.00
            Else
                balance = dr(0)
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return balance
    End Function
    ''' <summary>
    ''' Returns the manufacturer, model and serial of each live detail line of a purchase. Fill
    ''' opens con.dupcon itself when it is closed and closes it again. There is no Try here, so a
    ''' purchase with no lines raises the Rows(0) error to the caller, and a NULL first company
    ''' returns Nothing.
    ''' </summary>
    Function fetchmachinefromdetails(ByVal pno As Integer) As DataTable
        Dim dta As SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        dta = New SqlClient.SqlDataAdapter("select company,model,meslno from mechine_purchase_details where status=0 and purchaseno=@pno", con.dupcon)
        dta.SelectCommand.Parameters.Add("@pno", SqlDbType.BigInt, 100).Value = pno

        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dta.Fill(dt)
        If dt.Rows(0)(0) Is DBNull.Value Then
        Else
            Return dt
        End If

    End Function
    ''' <summary>
    ''' Marks live stock rows of the triple as sold (status=1) inside the caller's transaction. It
    ''' returns how many changed, which is 0 if the item was already out or never stocked.
    ''' </summary>
    Function reducestock(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update machine_stock set status=1 where status=0 and company=@company and model=@model and meslno=@meslno", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Hard-deletes every stamping row of the triple, whatever its status, inside the caller's
    ''' transaction.
    ''' </summary>
    Function deletefromstamping(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("delete from stamping_details where  company=@company and model=@model and meslno=@meslno", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Capacity text for a live catalogue model, built as capacity, then a space, then the unit.
    ''' For example, 30 and kg give "30 kg". It returns Nothing if no row matches; with several
    ''' rows, the last wins.
    ''' </summary>
    Function fetchcapacity(ByVal company As String, ByVal model As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim str As String
        Dim cmd As New SqlClient.SqlCommand("select capacity,capacitymeasure from mechine_details where company=@company and model=@model and status=0", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            str = dr(0) & " " & dr(1)
        End While
        dr.Close()
        Return str
    End Function
    ''' <summary>
    ''' Returns "exist" when any live stock row has the same manufacturer, model and serial,
    ''' otherwise "notexist". The whole live stock list is loaded and scanned in memory, so the cost
    ''' grows with the table.
    ''' </summary>
    Function checkduplicate(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim dta As SqlClient.SqlDataAdapter
        Dim dt As New DataTable

        Dim resultstr As String = "notexist"
        dta = New SqlClient.SqlDataAdapter("select company,model,meslno from machine_stock where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dta.Fill(dt)
        con.sqlcon.Close()
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)(0) = company And dt.Rows(i)(1) = model And dt.Rows(i)(2) = slno Then
                resultstr = "exist"
            End If
        Next
        Return resultstr

    End Function
    ''' <summary>
    ''' Same check as checkduplicate, run against live stamping rows.
    ''' </summary>
    Function checkduplicateStampRequest(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim dta As SqlClient.SqlDataAdapter
        Dim dt As New DataTable

        Dim resultstr As String = "notexist"
        dta = New SqlClient.SqlDataAdapter("select company,model,meslno from stamping_details where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dta.Fill(dt)
        con.sqlcon.Close()
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)(0) = company And dt.Rows(i)(1) = model And dt.Rows(i)(2) = slno Then
                resultstr = "exist"
            End If
        Next
        Return resultstr

    End Function
    ''' <summary>
    ''' Counts stock rows of any status with the same triple but a different machine id. Any count
    ''' above 0 returns "exist", so a machine can keep its own serial while its details are edited.
    ''' Fill runs while con.sqlcon is already open, so the connection is left open afterward.
    ''' </summary>
    Function checkduplicate_slnochange(ByVal company As String, ByVal model As String, ByVal slno As String, ByVal id As String) As String
        Dim dta As SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        Dim dt1 As New DataTable

        Dim resultstr As String = "notexist"
        dta = New SqlClient.SqlDataAdapter("select count(company) from machine_stock where company=@company and meslno=@meslno and model=@model and machine_id<>@id ", con.sqlcon)
        dta.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        dta.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        dta.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = slno
        dta.SelectCommand.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id

        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dta.Fill(dt)
        ' COUNT always returns exactly one row, so Rows(0) is safe here.
        If dt.Rows(0)(0) > 0 Then
            resultstr = "exist"
        End If
        Return resultstr

    End Function
    ''' <summary>
    ''' Duplicate check against all stock rows, live or sold, for editing a purchase. A hit is
    ''' cleared back to "notexist" when purchase PNo itself carries the triple, compared ignoring
    ''' case. A PNo such as "" or "new" fails IsNumeric, so the hit stays "exist".
    ''' </summary>
    Function checkduplicatemodify(ByVal company As String, ByVal model As String, ByVal slno As String, ByVal PNo As String) As String
        Dim dta As SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        Dim resultstr As String = "notexist"
        dta = New SqlClient.SqlDataAdapter("select company,model,meslno from machine_stock ", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dta.Fill(dt)
        con.sqlcon.Close()
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)(0) = company And dt.Rows(i)(1) = model And dt.Rows(i)(2) = slno Then
                resultstr = "exist"
            End If
        Next
        If resultstr = "exist" And IsNumeric(PNo) Then
            Dim dta1 As SqlClient.SqlDataAdapter
            dta1 = New SqlClient.SqlDataAdapter("select company,model,meslno from mechine_purchase_details where status=0 and purchaseno=@pno", con.sqlcon)
            dta1.SelectCommand.Parameters.Add("@pno", SqlDbType.VarChar, 500).Value = PNo
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            dta1.Fill(dt1)
            con.sqlcon.Close()
            For i As Integer = 0 To dt1.Rows.Count - 1
                If UCase(dt1.Rows(i)(0)) = UCase(company) And UCase(dt1.Rows(i)(1)) = UCase(model) And UCase(dt1.Rows(i)(2)) = UCase(slno) Then
                    resultstr = "notexist"
                End If
            Next
        End If
        Return resultstr

    End Function
    ''' <summary>
    ''' Returns "exist" when any stock transfer line, in any status, has this make, model and
    ''' serial.
    ''' </summary>
    Function checkduplicatemodifyST(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim dta As SqlClient.SqlDataAdapter
        Dim dt As New DataTable

        Dim resultstr As String = "notexist"
        dta = New SqlClient.SqlDataAdapter("select make,model,meslno from STOCKTRANSFER_DETAILS ", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dta.Fill(dt)
        con.sqlcon.Close()
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)(0) = company And dt.Rows(i)(1) = model And dt.Rows(i)(2) = slno Then
                resultstr = "exist"
            End If
        Next
        Return resultstr

    End Function

    ''' <summary>
    ''' Sets pstate=1 on the live catalogue entry for the manufacturer and model inside the caller's
    ''' transaction, and returns the rows changed.
    ''' </summary>
    Function updatestockstatuspur(ByVal company As String, ByVal model As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As SqlClient.SqlCommand
        Dim s As Integer
        Dim sql As String = "update mechine_details set pstate=1 where model=@model and company=@company and status=0"
        cmd = New SqlClient.SqlCommand(sql, con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        s = cmd.ExecuteNonQuery
        Return s
    End Function
    ''' <summary>
    ''' Returns "exist" when a live customer record has the same manufacturer, model and serial,
    ''' otherwise "notexist". Any error returns Nothing through the empty Catch.
    ''' </summary>
    Function checkduplicateCustomer(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Try
            Dim dta As SqlClient.SqlDataAdapter
            Dim dt As New DataTable

            Dim resultstr As String = "notexist"
            dta = New SqlClient.SqlDataAdapter("select company,model,meslno from customer_records where status=0", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            dta.Fill(dt)
            con.sqlcon.Close()
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i)(0) = company And dt.Rows(i)(1) = model And dt.Rows(i)(2) = slno Then
                    resultstr = "exist"
                End If
            Next
            Return resultstr
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Customer-record duplicate check with the same self-exemption as checkduplicatemodify: a
    ''' triple on purchase Pno's own live lines is reported as "notexist". Unlike that method, there
    ''' is no IsNumeric guard on Pno before the second query runs. Errors return Nothing.
    ''' </summary>
    Function checkduplicateCustomerModify(ByVal company As String, ByVal model As String, ByVal slno As String, ByVal Pno As String) As String
        Try
            Dim dta As SqlClient.SqlDataAdapter
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            Dim resultstr As String = "notexist"
            dta = New SqlClient.SqlDataAdapter("select company,model,meslno from customer_records where status=0", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            dta.Fill(dt)
            con.sqlcon.Close()
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i)(0) = company And dt.Rows(i)(1) = model And dt.Rows(i)(2) = slno Then
                    resultstr = "exist"
                End If
            Next
            If resultstr = "exist" Then
                Dim dta1 As SqlClient.SqlDataAdapter
                dta1 = New SqlClient.SqlDataAdapter("select company,model,meslno from mechine_purchase_details where status=0 and purchaseno=@pno", con.sqlcon)
                dta1.SelectCommand.Parameters.Add("@pno", SqlDbType.VarChar, 500).Value = Pno
                If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
                dta1.Fill(dt1)
                con.sqlcon.Close()
                For i As Integer = 0 To dt1.Rows.Count - 1
                    If UCase(dt1.Rows(i)(0)) = UCase(company) And UCase(dt1.Rows(i)(1)) = UCase(model) And UCase(dt1.Rows(i)(2)) = UCase(slno) Then
                        resultstr = "notexist"
                    End If
                Next
            End If
            Return resultstr
        Catch ex As Exception

        End Try
    End Function

End Class
