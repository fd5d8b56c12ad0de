' Reads and writes payment ledger rows for a party (the distributer column) in the salesaccounts
' and purchaseaccounts tables, and looks up names in bank_details, sundry_details,
' superstockist_details and purchase_accounts. Each method builds its own SqlCommand or
' SqlDataAdapter on the one connection held in cn, opens it only if it is closed, and most methods
' close it again before returning. Because that connection is shared, a method should not be
' called while another still has a reader open on it. Autocomplete methods fill
' AutoCompleteStringCollection lists and skip NULL values. Total methods return two-element
' ArrayLists of actual and paid sums. The last group uses cn.dupcon and returns plain Booleans or
' Doubles.
Imports System.Data.SqlClient
Public Class salesaccountsclass
    ''' <summary>
    ''' Shared by every method here, so the open and close calls in one method decide the connection
    ''' state the next method sees.
    ''' </summary>
    Dim cn As New connectionclass
    ''' <summary>
    ''' Scratch SQL text that each method overwrites before use, so its value carries nothing from
    ''' one call to the next.
    ''' </summary>
    Dim qry As String
    Dim i As Integer

    ''' <summary>
    ''' Gives the next serial number for salesaccounts as the current maximum plus one. For example,
    ''' a maximum of 41 yields 42. It does not reserve the number, so two callers that run before
    ''' either inserts get the same value.
    ''' </summary>
    Public Function fetchslno() As Integer
        Dim cmd As New SqlCommand("select max(slno) from   salesaccounts", cn.sqlcon)
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim res = cmd.ExecuteScalar
        ' MAX over an empty table returns NULL, which arrives here as DBNull, so numbering starts
        ' at 1.
        If res Is DBNull.Value Then
            fetchslno = 1
        Else
            fetchslno = res + 1
        End If
        cn.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Lists every distinct non-NULL bank name for the bank-name autocomplete box.
    ''' </summary>
    Public Function autocompletebankname() As AutoCompleteStringCollection
        Dim str As New AutoCompleteStringCollection
        qry = "select distinct(bank) from bank_details"
        Dim cmd As New SqlCommand(qry, cn.sqlcon)
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read()
            If dr(0) Is DBNull.Value Then

            Else
                str.Add(dr(0))
            End If
        End While
        dr.Close()
        cn.sqlcon.Close()
        Return str
    End Function

    ''' <summary>
    ''' With typ 0, lists active Debtor names from sundry_details. With any other value, it lists
    ''' typ 1 distributers from both ledgers.
    ''' </summary>
    Public Function autocompletename(ByVal typ As Integer) As AutoCompleteStringCollection
        Dim str As New AutoCompleteStringCollection
        If typ = 0 Then
            qry = "select distinct(name) from sundry_details where type='Debtor' and status=0 "
        Else
            ' UNION ALL does not merge the two halves, so a name present in both purchaseaccounts
            ' and salesaccounts comes back twice.
            qry = "select distinct(distributer) from purchaseaccounts where status=0 and typ=1 union all select distinct(distributer) from salesaccounts where status=0 and typ=1"
        End If


        Dim cmd As New SqlCommand(qry, cn.sqlcon)
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read()
            If dr(0) Is DBNull.Value Then
                ' NULL names are skipped rather than added as empty entries.
                Continue While
            Else
                str.Add(dr(0))
            End If
        End While
        dr.Close()
        cn.sqlcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' With typ 0, returns active sales distributers. Otherwise it returns the payment modes used
    ''' in either ledger, with one row per table in which each mode appears.
    ''' </summary>
    Public Function autocompleteGroup(ByVal typ As Integer) As AutoCompleteStringCollection
        Dim str As New AutoCompleteStringCollection
        If typ = 0 Then
            qry = "select distinct(distributer) from salesaccounts where status=0"
        Else
            qry = "SELECT paymode FROM  (select distinct(paymode) paymode from purchaseaccounts where status=0 union all select distinct(paymode) paymode from salesaccounts where status=0 ) as t"

        End If


        Dim cmd As New SqlCommand(qry, cn.sqlcon)
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read()
            If dr(0) Is DBNull.Value Then

            Else
                str.Add(dr(0))
            End If
        End While
        dr.Close()
        cn.sqlcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Returns the places of a superstockist, limited to disid values that also occur in active
    ''' purchase_accounts rows. A superstockist with no such rows gives an empty collection.
    ''' </summary>
    Public Function fetchplace(ByVal superstockist As String) As AutoCompleteStringCollection
        Dim str As New AutoCompleteStringCollection
        qry = "select distinct(place) from superstockist_details where superstockist=@superstockist and status=0 and disid in(select disid from purchase_accounts where  status=0)"
        Dim cmd As New SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@superstockist", SqlDbType.VarChar, 500).Value = superstockist
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader

        While dr.Read()
            If dr(0) Is DBNull.Value Then
                Continue While
            Else
                str.Add(dr(0))
            End If
        End While
        dr.Close()
        cn.sqlcon.Close()
        Return str
    End Function

    ''' <summary>
    ''' The loop overwrites the result on each row, so when several active rows match, the last one
    ''' read wins. A NULL disid gives "no". When no row matches, the function returns Nothing.
    ''' </summary>
    Public Function fetchdisid(ByVal superstockist As String, ByVal place As String) As String
        qry = "select disid from superstockist_details where superstockist=@superstockist and place=@place and status=0"
        Dim cmd As New SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@superstockist", SqlDbType.VarChar, 500).Value = superstockist
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read()
            If dr(0) Is DBNull.Value Then
                fetchdisid = "no"
            Else
                fetchdisid = dr(0)
            End If
        End While
        dr.Close()
        cn.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Returns a DataTable of the party's active sales ledger rows. BETWEEN includes both dates, so
    ''' rows dated exactly fromdate or todate are included.
    ''' </summary>
    Public Function fetchaccountdetails(ByVal company As String, ByVal fromdate As Date, ByVal todate As Date)
        Dim dt As New DataTable

        qry = "select invoiceno,paydate,actualamt,mode,bank,cno,camt,chdate,paidamt,slno,sid,branch,accno,checkstate,paymode from salesaccounts  where distributer=@company and (paydate between @fromdate and @todate) and status=0"
        Dim sda As New SqlDataAdapter(qry, cn.sqlcon)
        sda.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        sda.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        sda.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        sda.Fill(dt)
        cn.sqlcon.Close()
        Return dt
    End Function


    ''' <summary>
    ''' Adds one purchase_accounts row and returns the affected-row count from ExecuteNonQuery,
    ''' normally 1.
    ''' </summary>
    Public Function insertaccountdetails(ByVal company As String, ByVal pdate As Date, ByVal paid As Double, ByVal bal As Double) As Integer
        qry = "insert into purchase_accounts(company,paydate,paid,bal)" & _
              "values(@company,@pdate,@paid,@bal)"
        Dim cmd As New SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@paid", SqlDbType.Money, 100).Value = paid
        cmd.Parameters.Add("@bal", SqlDbType.Money, 100).Value = bal
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery

        Return i

    End Function
    ''' <summary>
    ''' Returns the highest active purchase_accounts serial for the disid, or 0 when there is none.
    ''' MAX always yields one row, and that row is NULL when nothing matches.
    ''' </summary>
    Public Function checksuperstockist(ByVal disid As String) As Integer
        qry = "select max(slno) from purchase_accounts where disid=@disid  and status=0"
        Dim cmd As New SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@disid", SqlDbType.VarChar, 500).Value = disid
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read()
            If dr(0) Is DBNull.Value Then
                checksuperstockist = 0
            Else
                checksuperstockist = dr(0)
            End If
        End While
        dr.Close()
        cn.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Returns a two-item list for typ 0 sales rows: item 0 is the total actual amount, and item 1
    ''' is paidamt plus camt. Both are DBNull when the party has no such rows.
    ''' </summary>
    Public Function loadtotals(ByVal distributer As String) As ArrayList
        Dim dr As SqlDataReader
        Dim arr As New ArrayList

        ' In SQL, NULL plus a number is NULL, so if every camt or every paidamt is NULL the paid
        ' total comes back DBNull even when the other sum has a value.
        Dim cmd As New SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from salesaccounts where distributer=@id and status=0 and typ=0", cn.sqlcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader()
        While dr.Read
            arr.Add(dr(0))
            arr.Add(dr(1))

        End While
        dr.Close()
        cn.sqlcon.Close()
        Return arr
    End Function
    ''' <summary>
    ''' Tries the typ 1 sales totals first and falls back to the party's active purchaseaccounts
    ''' totals, across all typ values, when those are empty.
    ''' </summary>
    Public Function loadtotalsRCT(ByVal distributer As String) As ArrayList
        Dim dr As SqlDataReader
        Dim arr As New ArrayList
        Dim arr1 As New ArrayList

        Dim cmd As New SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from salesaccounts where distributer=@id and status=0 and typ=1", cn.sqlcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader()
        ' An aggregate query always returns one row, so this branch is normally taken. The real
        ' test is whether arr(0) is DBNull, meaning no typ 1 sales row matched.
        If dr.HasRows Then
            While dr.Read
                arr.Add(dr(0))
                arr.Add(dr(1))

            End While
            dr.Close()
            cn.sqlcon.Close()
            ' The empty If part lets a NULL actual total fall through to the purchase query below.
            If IsDBNull(arr(0)) Then
            Else
                Return arr
            End If
        End If

        Dim cmd1 As New SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from purchaseaccounts where distributer=@id and status=0", cn.sqlcon)
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr1 As SqlDataReader
        dr1 = cmd1.ExecuteReader()

        While dr1.Read
            arr1.Add(dr1(0))
            arr1.Add(dr1(1))

        End While

        dr1.Close()
        cn.sqlcon.Close()
        ' The fallback result replaces the sales result, even if the purchase totals are DBNull as
        ' well.
        arr = arr1
        Return arr
    End Function
    ''' <summary>
    ''' Mirror of loadtotalsRCT with the ledgers swapped: it tries typ 1 purchase totals first, then
    ''' falls back to active sales totals across all typ values.
    ''' </summary>
    Public Function loadtotalsPMT(ByVal distributer As String) As ArrayList
        Dim dr As SqlDataReader
        Dim arr As New ArrayList
        Dim arr1 As New ArrayList

        Dim cmd As New SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from purchaseaccounts where distributer=@id and status=0 and typ=1", cn.sqlcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader()
        If dr.HasRows Then
            While dr.Read
                arr.Add(dr(0))
                arr.Add(dr(1))

            End While
            dr.Close()
            cn.sqlcon.Close()
            If IsDBNull(arr(0)) Then
            Else
                Return arr
            End If
        End If
        ' Any failure in the fallback query is shown in a message box. The method then returns the
        ' list from the first query, which holds DBNull values in that case.
        Try
            Dim cmd1 As New SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from salesaccounts where distributer=@id and status=0", cn.sqlcon)

            cmd1.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
            If cn.sqlcon.State = ConnectionState.Closed Then
                cn.sqlcon.Open()
            End If
            Dim dr1 As SqlDataReader
            dr1 = cmd1.ExecuteReader()
            While dr1.Read
                arr1.Add(dr1(0))
                arr1.Add(dr1(1))
            End While
            dr1.Close()
            cn.sqlcon.Close()
            arr = arr1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return arr
    End Function

    ''' <summary>
    ''' Despite its name, it updates the active salesaccounts row with serial slno. It returns the
    ''' number of rows changed, which is 0 when no active row has that serial.
    ''' </summary>
    Public Function updatepurchaseaccount(ByVal slno As Integer, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal paydate As Date, ByVal paymode As String) As Integer
        Dim cmd As New SqlCommand("update salesaccounts set mode=@mode,camt=@camt,cno=@cno,chdate=@chdate,paidamt=@paidamt,bank=@bank,branch=@branch,accno=@accno,checkstate=@checkstate,paydate=@paydate,paymode=@paymode where slno=@slno and status=0", cn.sqlcon)
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 300).Value = slno
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        ' checkstate is stored in a bit column, so the Integer is sent as a true or false value.
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 300).Value = paymode
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        ' This local i hides the class field of the same name, so the field keeps whatever
        ' insertaccountdetails last stored.
        Dim i As Integer = cmd.ExecuteNonQuery
        cn.sqlcon.Close()
        Return i

    End Function


    ''' <summary>
    ''' Sales-side mirror of purchaseaccounts.IsDebtor / GetRctAmount / GetActualAmt: the same party
    ''' looked up on the other ledger, purchaseaccounts (typ 1 rows of a Pmt_Creditor).
    ''' </summary>
    Public Function IsCreditor(ByVal distributer As String) As Boolean
        ' True when the party has at least one typ 1 purchase row and a sundry_details entry of
        ' type Pmt_Creditor. The join means a name missing from sundry_details gives False.
        Dim cmd As New SqlCommand("select distributer from purchaseaccounts inner join sundry_details d on d.name=distributer where typ=1 and distributer=@distributor and d.type='Pmt_Creditor' ", cn.dupcon)
        cmd.Parameters.Add("@distributor", SqlDbType.VarChar, 550).Value = distributer
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        IsCreditor = dr.HasRows()
        dr.Close()
        cmd.Connection.Close()
    End Function
    ''' <summary>
    ''' Paid to the party, paidamt plus camt over its typ 1 purchase accounts; 0 when none.
    ''' </summary>
    Public Function GetRctAmount(ByVal distributer As String) As Double
        ' Unlike loadtotals, this query has no status filter, so inactive rows are counted too.
        Return sumpurchaseaccounts("select sum(paidamt)+sum(camt) from purchaseaccounts where distributer=@distributer and typ=1", distributer)
    End Function
    Public Function GetActualAmt(ByVal distributer As String) As Double
        Return sumpurchaseaccounts("select sum(actualamt) actamt from purchaseaccounts where distributer=@distributer and typ=1 ", distributer)
    End Function
    Private Function sumpurchaseaccounts(ByVal qry As String, ByVal distributer As String) As Double
        Dim cmd As New SqlCommand(qry, cn.dupcon)
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 550).Value = distributer
        Dim obj As Object = cmd.ExecuteScalar
        cmd.Connection.Close()
        ' A sum over no rows is NULL, so parties with no matching rows give 0 instead of an error
        ' when the result is converted to Double.
        If obj Is Nothing OrElse IsDBNull(obj) Then Return 0
        Return obj
    End Function

End Class
