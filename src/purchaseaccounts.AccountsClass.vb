' Records payments made to distributors in the purchaseaccounts table and reads them back for
' lookups, running totals and edits. The form's insert and purchaseaccountsclass's update both run
' on a connection and transaction supplied by the caller, so committing or rolling back is the
' caller's job. The other reads share one connection object, cn.sqlcon, opening it only when it is
' closed and usually closing it once the reader is done, and they reuse the qry field for their
' SQL text. Rows with status 0 are the live ones throughout, and the typ bit splits records into
' two groups; the typ 1 lookups also draw matching values from salesaccounts.
Partial Public Class purchaseaccounts
    Inherits System.Windows.Forms.Form

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub


    ''' <summary>
    ''' Enter moves focus forward to cbosuper and Escape moves it back to dtpPaydate, so the user
    ''' can step through the entry fields from the keyboard.
    ''' </summary>
    Private Sub txtGroup_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGroup.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbosuper.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            dtpPaydate.Focus()
        End If
    End Sub

    Private Sub txtGroup_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtGroup.TextChanged

    End Sub

  
    ''' <summary>
    ''' Adds one payment row and returns the affected-row count, which is 1 on success. It neither
    ''' opens nor closes con1, and the command joins trans, so the row is kept only if the caller
    ''' commits.
    ''' </summary>
    Public Function insertpurchaseaccountPMT(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal pid As String, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal GroupName As String, ByVal Typ As Boolean, ByVal Ledger As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        ' The GroupName argument is written into the paymode column, not a column named after it;
        ' autocompleteGroup reads those values back as suggestions.
        Dim cmd As New SqlClient.SqlCommand("insert into purchaseaccounts(purchase_no,paydate,distributer,actualamt,mode,camt,cno,chdate,paidamt,bank,pid,branch,accno,checkstate,typ,paymode,Ledger)values(@purchase_no,@paydate,@distributer,@actualamt,@mode,@camt,@cno,@chdate,@paidamt,@bank,@pid,@branch,@accno,@checkstate,@typ,@GroupName,@Ledger)", con1, trans)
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
        ' The integer is sent as a bit, so 0 stores false and any non-zero value stores true.
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        ' pid arrives as a string but is sent as BigInt, so it must hold a whole number or the
        ' execute fails.
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 300).Value = pid
        cmd.Parameters.Add("@GroupName", SqlDbType.VarChar, 300).Value = GroupName
        cmd.Parameters.Add("@Typ", SqlDbType.Bit).Value = Typ
        cmd.Parameters.Add("@Ledger", SqlDbType.VarChar, 500).Value = Ledger

        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function

End Class

''' <summary>
''' Read and update helpers for purchaseaccounts and the related distributor tables, backed by one
''' shared connectionclass instance.
''' </summary>
Public Class purchaseaccountsclass
    ''' <summary>
    ''' The shared connection wrapper; the methods below use its sqlcon, except autocompletename,
    ''' which uses dupcon.
    ''' </summary>
    Dim cn As New connectionclass
    Dim qry As String
    Dim i As Integer
    ''' <summary>
    ''' Returns the next serial number as the highest slno plus one; for example, a highest slno of
    ''' 41 gives 42.
    ''' </summary>
    Public Function fetchslno() As Integer
        Dim cmd2 As New SqlClient.SqlCommand("select max(slno) from   purchaseaccounts", cn.sqlcon)
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim obj As Object = cmd2.ExecuteScalar
        Dim slno As Integer
        ' MAX over an empty table returns NULL, so the first row ever gets serial number 1.
        If obj Is DBNull.Value Then
            slno = 1
        Else
            slno = obj + 1
        End If
        cn.sqlcon.Close()
        Return slno
    End Function

    ''' <summary>
    ''' Builds suggestion names from live distributors, limited to typ 0 purchase rows when typ is
    ''' 0; any other value draws typ 1 names from both purchase and sales rows.
    ''' </summary>
    Public Function autocompletename(ByVal typ As Integer) As AutoCompleteStringCollection
        Dim allids As New AutoCompleteStringCollection
        If typ = 0 Then
            qry = "select distinct(distributer) from purchaseaccounts where status=0 and typ=0"
        Else
            ' UNION ALL keeps duplicates, so a name found in both tables is added twice.
            qry = "select distinct(distributer) from purchaseaccounts where status=0 and typ=1 union all select distinct(distributer) from salesaccounts where status=0 and typ=1"
        End If

        ' dupcon is never opened here, so it must already be open when this runs.
        Dim cmd As New SqlClient.SqlCommand(qry, cn.dupcon)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        While dr.Read
            If dr(0) Is DBNull.Value Then
                ' A NULL name is skipped and reading carries on.
                Continue While
            Else
                allids.Add(dr.Item(0))
            End If
        End While
        dr.Close()
        Return allids
    End Function
    ''' <summary>
    ''' For typ 0, returns distributor names exactly as autocompletename does; otherwise it returns
    ''' the stored paymode group values from typ 1 rows in both tables.
    ''' </summary>
    Public Function autocompleteGroup(ByVal typ As Integer) As AutoCompleteStringCollection
        Dim allids As New AutoCompleteStringCollection
        If typ = 0 Then
            qry = "select distinct(distributer) from purchaseaccounts where status=0 and typ=0"
        Else
            qry = "SELECT paymode FROM  (select distinct(paymode) paymode from purchaseaccounts where status=0 and typ=1 union all select distinct(paymode) paymode from salesaccounts where status=0 and typ=1) as t"
        End If

        Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        While dr.Read
            ' NULL values are skipped, and the loop goes on to the next row.
            If dr(0) Is DBNull.Value Then

            Else
                allids.Add(dr.Item(0))
            End If
        End While
        dr.Close()

        cn.sqlcon.Close()

        Return allids
    End Function
    ''' <summary>
    ''' Suggests every distinct bank name from bank_details, skipping NULLs, for use in bank entry
    ''' fields.
    ''' </summary>
    Public Function autocompletebankname() As AutoCompleteStringCollection
        Dim allids As New AutoCompleteStringCollection

        qry = "select distinct(bank) from bank_details"
        Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        While dr.Read
            If dr(0) Is DBNull.Value Then

            Else
                allids.Add(dr.Item(0))
            End If
        End While
        dr.Close()
        cn.sqlcon.Close()

        Return allids
    End Function


    ''' <summary>
    ''' Lists the distinct live places of one superstockist whose disid also appears in live
    ''' purchase_accounts rows.
    ''' </summary>
    Public Function fetchplace(ByVal superstockist As String) As AutoCompleteStringCollection
        Dim allids As New AutoCompleteStringCollection
        qry = "select distinct(place) from superstockist_details where superstockist=@superstockist and status=0 and disid in(select disid from purchase_accounts where  status=0)"
        Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@superstockist", SqlDbType.VarChar, 500).Value = superstockist
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        While dr.Read
            ' Reading stops at the first NULL place, and the function then returns Nothing instead
            ' of the partial list.
            If dr(0) Is DBNull.Value Then
                dr.Close()
                Exit Function
            Else
                allids.Add(dr.Item(0))
            End If
        End While
        dr.Close()
        cn.sqlcon.Close()
        Return allids
    End Function
    ''' <summary>
    ''' Finds the disid for a superstockist at a given place. If no row matches, the result is
    ''' Nothing; if the value is NULL, the result is "no".
    ''' </summary>
    Public Function fetchdisid(ByVal superstockist As String, ByVal place As String) As String
        qry = "select disid from superstockist_details where superstockist=@superstockist and place=@place and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@superstockist", SqlDbType.VarChar, 500).Value = superstockist
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        Dim str As String
        ' If several rows match, each read overwrites str, so the last row's disid is returned.
        While dr.Read
            If dr(0) Is DBNull.Value Then
                str = "no"
            Else
                str = dr.Item(0)
            End If
        End While
        dr.Close()
        cn.sqlcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Returns a DataTable of one distributor's live payments dated between fromdate and todate,
    ''' inclusive at both ends as BETWEEN is.
    ''' </summary>
    Public Function fetchaccountdetails(ByVal company As String, ByVal fromdate As Date, ByVal todate As Date)
        ' When no rows match, Rows(0) throws IndexOutOfRangeException; the catch swallows it, and
        ' the function returns Nothing.
        Try
            Dim dt As New DataTable
            qry = "select purchase_no,paydate,actualamt,mode,bank,cno,camt,chdate,paidamt,slno ,pid,branch,accno,checkstate from purchaseaccounts  where distributer=@company and (paydate between @fromdate and @todate) and status=0"
            Dim da As New SqlClient.SqlDataAdapter(qry, cn.sqlcon)
            da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            If cn.sqlcon.State = ConnectionState.Closed Then
                cn.sqlcon.Open()
            End If
            da.Fill(dt)
            ' A first row whose purchase_no is NULL also makes the function return Nothing instead
            ' of the table.
            If dt.Rows(0)(0) Is DBNull.Value Then
                Exit Function
            End If
            cn.sqlcon.Close()
            Return dt
        Catch ex As IndexOutOfRangeException

        End Try

    End Function
    ''' <summary>
    ''' Writes a company, date, paid amount and balance into purchase_accounts, a different table
    ''' from purchaseaccounts, and returns the affected-row count.
    ''' </summary>
    Public Function insertaccountdetails(ByVal company As String, ByVal pdate As Date, ByVal paid As Double, ByVal bal As Double) As Integer
        qry = "insert into purchase_accounts(company,paydate,paid,bal)values(@company,@pdate,@paid,@bal)"
        Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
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
    ''' Returns the highest live slno in purchase_accounts for the given disid, or 0 when there is
    ''' none, so a non-zero result shows that the disid already has entries.
    ''' </summary>
    Public Function checksuperstockist(ByVal disid As String) As Integer
        qry = "select max(slno) from purchase_accounts where disid=@disid  and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@disid", SqlDbType.VarChar, 500).Value = disid
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        ' This local shadows the class-level i field, so the field is left unchanged.
        Dim i As Integer
        While dr.Read
            If dr(0) Is DBNull.Value Then
                i = 0
            Else
                i = dr.Item(0)
            End If
        End While
        dr.Close()
        cn.sqlcon.Close()
        Return i

    End Function

    ''' <summary>
    ''' Returns a two-item list for one distributor across both typ values: the total actual amount,
    ''' then the total paid, where paid is cash plus cheque.
    ''' </summary>
    Public Function loadtotals(ByVal distributer As String) As ArrayList
        Dim mylist As New ArrayList
        ' In SQL, adding a NULL gives NULL, so if either sum is NULL the second total is DBNull;
        ' for example, paid 500 and cheque 200 give 700.
        Dim cmd As New SqlClient.SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from purchaseaccounts where distributer=@id and status=0", cn.sqlcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        While dr.Read
            mylist.Add(dr(0))
            mylist.Add(dr(1))
        End While
        dr.Close()
        cn.sqlcon.Close()
        Return mylist
    End Function
    ''' <summary>
    ''' Like loadtotals, but limited to typ 0 purchase rows, with a fallback to salesaccounts totals
    ''' when the distributor has none.
    ''' </summary>
    Public Function loadtotalsPMT(ByVal distributer As String) As ArrayList
        Dim mylist As New ArrayList
        Dim mylist1 As New ArrayList
        Dim cmd As New SqlClient.SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from purchaseaccounts where distributer=@id and status=0 and typ=0", cn.sqlcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        ' An aggregate query with no GROUP BY always returns exactly one row, so this branch runs
        ' even when nothing matches, and the sums then come back as DBNull.
        If dr.HasRows Then
            While dr.Read
                mylist.Add(dr(0))
                mylist.Add(dr(1))
            End While
            dr.Close()
            cn.sqlcon.Close()
            ' A DBNull actual-amount total means the distributor has no live typ 0 purchase rows,
            ' so control falls through to the sales query.
            If IsDBNull(mylist(0)) Then
            Else
                Return mylist
            End If

        End If

        Try

            ' The sales totals are not filtered by typ, and any database error here is shown in a
            ' message box; the purchase list, holding DBNull values, is then returned instead.
            Dim cmd1 As New SqlClient.SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from salesaccounts where distributer=@id and status=0", cn.sqlcon)
            cmd1.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
            If cn.sqlcon.State = ConnectionState.Closed Then
                cn.sqlcon.Open()
            End If
            Dim dr1 As SqlClient.SqlDataReader = cmd1.ExecuteReader
            While dr1.Read
                mylist1.Add(dr1(0))
                mylist1.Add(dr1(1))
            End While
            dr1.Close()
            cn.sqlcon.Close()
            mylist = mylist1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return mylist
    End Function
    ''' <summary>
    ''' Edits a payment's mode, cheque, bank and date details by serial number inside the caller's
    ''' transaction; purchase_no, distributor and actual amount are left unchanged.
    ''' </summary>
    Public Function updatepurchaseaccount(ByVal slno As Integer, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal paydate As Date, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        ' Only live rows match, so an inactive or unknown slno makes the update affect 0 rows, and
        ' 0 is returned.
        Dim cmd As New SqlClient.SqlCommand("update purchaseaccounts set mode=@mode,camt=@camt,cno=@cno,chdate=@chdate,paidamt=@paidamt,bank=@bank,branch=@branch,accno=@accno,checkstate=@checkstate,paydate=@paydate where slno=@slno and status=0", con1, trans)
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 300).Value = slno
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function

End Class
