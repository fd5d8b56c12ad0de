' Runs parameterized SQL Server queries and updates for purchase and sales accounts, stock and
' spares stock, customers, withdrawals, receipts and company settings. Most methods come in pairs
' that send the same SQL through con.sqlcon or through con.dupcon, both taken from the single
' connectionclass instance held in the con field. A typical method opens that connection only if
' it is closed, runs one command, copies the rows into an ArrayList, DataTable,
' AutoCompleteStringCollection or scalar, and closes the connection again. Methods that take con1
' and trans instead join the caller's transaction and leave opening, committing and closing to the
' caller. Because one connection object is reused and closed at the end of most calls, calls on
' the same instance should run one at a time.
Imports System.Data.SqlClient
Public Class operations
    ''' <summary>
    ''' Created once per operations object. Most methods below reach the database through its sqlcon
    ''' or dupcon members; the transactional methods, activatesoftware and fetch_mac_uid use other
    ''' connections.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Class-level result holder written only by changedstatuslogin; every other method that needs
    ''' a count declares its own local i.
    ''' </summary>
    Dim i As Integer
    Dim dr As SqlClient.SqlDataReader

    ''' <summary>
    ''' Used only by the fetchform8…Startinvoice methods, which pass com.fetch_company() as the
    ''' company filter.
    ''' </summary>
    Dim com As companyregisteration = New companyregisteration

    ''' <summary>
    ''' Returns a two-item list for one dealer's active purchase rows: item 0 is sum(actualamt),
    ''' item 1 is sum(actualamt) minus (sum(paidamt) plus sum(camt)). For example 1000 billed, 600
    ''' paid and 100 in camt gives {1000, 300}. With no matching rows both items are DBNull, and if
    ''' any one sum is NULL the second item is DBNull too.
    ''' </summary>
    Public Function loadtotals(ByVal dealer As String) As ArrayList
        Dim arr1 As New ArrayList
        Dim cmd As New SqlCommand("select sum(actualamt),(sum(actualamt)-(sum(paidamt)+sum(camt))) from purchaseaccounts where dealer=@dealer and status=0", con.sqlcon)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        ' An aggregate query without GROUP BY always returns exactly one row, so this loop runs
        ' once and the list always ends up with two items.
        While sdr.Read
            arr1.Add(sdr(0))
            arr1.Add(sdr(1))

        End While
        sdr.Close()
        ' The connection is closed even if it was already open when the method began, so a caller
        ' that opened it beforehand finds it closed afterwards.
        con.sqlcon.Close()
        Return arr1
    End Function
    ''' <summary>
    ''' Returns {sum(actualamt), sum(paidamt)} for one bill of one dealer among active purchase
    ''' rows. Unlike loadtotals, camt is not deducted and no balance is computed; the caller gets
    ''' the raw paid total. Both items are DBNull when the bill has no active rows.
    ''' </summary>
    Public Function loadtotalsbybillno(ByVal dealer As String, ByVal billno As String) As ArrayList
        Dim arr1 As New ArrayList
        Dim cmd As New SqlCommand("select sum(actualamt),sum(paidamt) from purchaseaccounts where dealer=@dealer and status=0 and billno=@billno", con.sqlcon)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        cmd.Parameters.Add("@billno", SqlDbType.VarChar, 500).Value = billno
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            arr1.Add(sdr(0))
            arr1.Add(sdr(1))

        End While
        sdr.Close()
        con.sqlcon.Close()
        Return arr1
    End Function
    ''' <summary>
    ''' Same two sums as loadtotalsbybillno, but from salesaccounts, where the dealer argument is
    ''' matched against the customer column.
    ''' </summary>
    Public Function loadtotalsbybillnosalesaccounts(ByVal dealer As String, ByVal billno As String) As ArrayList
        Dim arr1 As New ArrayList
        Dim cmd As New SqlCommand("select sum(actualamt),sum(paidamt) from salesaccounts where customer=@dealer and status=0 and billno=@billno", con.sqlcon)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        cmd.Parameters.Add("@billno", SqlDbType.VarChar, 500).Value = billno
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            arr1.Add(sdr(0))
            arr1.Add(sdr(1))

        End While
        sdr.Close()
        con.sqlcon.Close()
        Return arr1
    End Function


    ''' <summary>
    ''' Sales-side bill totals read through con.dupcon instead of con.sqlcon; the query and the
    ''' two-item result are the same as in loadtotalsbybillnosalesaccounts.
    ''' </summary>
    Public Function loadtotalsbybillnosalesaccountsduplicate(ByVal dealer As String, ByVal billno As String) As ArrayList
        Dim arr1 As New ArrayList
        Dim cmd As New SqlCommand("select sum(actualamt),sum(paidamt) from salesaccounts where customer=@dealer and status=0 and billno=@billno", con.dupcon)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        cmd.Parameters.Add("@billno", SqlDbType.VarChar, 500).Value = billno
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            arr1.Add(sdr(0))
            arr1.Add(sdr(1))

        End While
        sdr.Close()
        con.dupcon.Close()
        Return arr1
    End Function

    ''' <summary>
    ''' Purchase-side bill totals read through con.dupcon; same query and result shape as
    ''' loadtotalsbybillno.
    ''' </summary>
    Public Function loadtotalsbybillnoduplicate(ByVal dealer As String, ByVal billno As String) As ArrayList
        Dim arr1 As New ArrayList
        Dim cmd As New SqlCommand("select sum(actualamt),sum(paidamt) from purchaseaccounts where dealer=@dealer and status=0 and billno=@billno", con.dupcon)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        cmd.Parameters.Add("@billno", SqlDbType.VarChar, 500).Value = billno
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            arr1.Add(sdr(0))
            arr1.Add(sdr(1))

        End While
        sdr.Close()
        con.dupcon.Close()
        Return arr1
    End Function
    ''' <summary>
    ''' Sales counterpart of loadtotals: item 0 is the customer's billed total and item 1 is billed
    ''' minus (paid plus camt), over active salesaccounts rows where customer equals the argument.
    ''' </summary>
    Public Function loadtotalssalesaccounts(ByVal dealer As String) As ArrayList
        Dim arr1 As New ArrayList
        Dim cmd As New SqlCommand("select sum(actualamt),(sum(actualamt)-(sum(paidamt)+sum(camt))) from salesaccounts where customer=@dealer and status=0", con.sqlcon)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            arr1.Add(sdr(0))
            arr1.Add(sdr(1))

        End While
        sdr.Close()
        con.sqlcon.Close()
        Return arr1
    End Function
    ''' <summary>
    ''' Same two sales totals as loadtotalssalesaccounts, read through con.dupcon.
    ''' </summary>
    Public Function loadtotalssalesaccountsduplicate(ByVal dealer As String) As ArrayList
        Dim arr1 As New ArrayList
        Dim cmd As New SqlCommand("select sum(actualamt),(sum(actualamt)-(sum(paidamt)+sum(camt))) from salesaccounts where customer=@dealer and status=0", con.dupcon)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            arr1.Add(sdr(0))
            arr1.Add(sdr(1))

        End While
        sdr.Close()
        con.dupcon.Close()
        Return arr1
    End Function

    ''' <summary>
    ''' Same billed total and outstanding balance as loadtotals, read through con.dupcon.
    ''' </summary>
    Public Function loadtotalsduplicate(ByVal dealer As String) As ArrayList
        Dim arr1 As New ArrayList
        Dim cmd As New SqlCommand("select sum(actualamt),(sum(actualamt)-(sum(paidamt)+sum(camt))) from purchaseaccounts where dealer=@dealer and status=0", con.dupcon)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            arr1.Add(sdr(0))
            arr1.Add(sdr(1))

        End While
        sdr.Close()
        con.dupcon.Close()
        Return arr1
    End Function

    ''' <summary>
    ''' Returns sum(extrapayamt) over every purchaseaccounts row for the dealer, read through
    ''' con.dupcon. The query has no status filter, so inactive rows count as well. The type
    ''' argument does not appear in the SQL.
    ''' </summary>
    Public Function getextrapaypurchaseaccountsduplicate(ByVal dealer As String, ByVal type As String) As Double
        Dim d As Double

        Dim cmd As New SqlCommand("select sum(extrapayamt)  from purchaseaccounts where  dealer=@dealer", con.dupcon)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 100).Value = dealer
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            ' SUM yields NULL when no row matches or every value is NULL; that case becomes 0
            ' here, because assigning DBNull to a Double would throw.
            If sdr(0) Is DBNull.Value Then
                d = 0
            Else
                d = sdr(0)
            End If

        End While
        sdr.Close()
        con.dupcon.Close()
        Return d
    End Function

    ''' <summary>
    ''' Same extra-pay total as getextrapaypurchaseaccountsduplicate, read through con.sqlcon; no
    ''' rows or all-NULL values give 0.
    ''' </summary>
    Public Function getextrapaypurchaseaccounts(ByVal dealer As String, ByVal type As String) As Double
        Dim d As Double

        Dim cmd As New SqlCommand("select sum(extrapayamt)  from purchaseaccounts where  dealer=@dealer", con.sqlcon)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 100).Value = dealer
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            If sdr(0) Is DBNull.Value Then
                d = 0
            Else
                d = sdr(0)
            End If

        End While
        sdr.Close()
        con.sqlcon.Close()
        Return d
    End Function
    ''' <summary>
    ''' Looks up company and item for an item code among active itemmaster rows. The values are
    ''' appended as flat pairs, so one match gives {company, item}, two matches give four items, and
    ''' no match gives an empty list.
    ''' </summary>
    Public Function fetchdetailsfromitemcode(ByVal itemcode As String) As ArrayList
        Dim arr As New ArrayList

        Dim cmd As New SqlCommand("select company,item from itemmaster where itemcode=@itemcode and status=0", con.sqlcon)
        cmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 500).Value = itemcode
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader

        While sdr.Read
            arr.Add(sdr(0))
            arr.Add(sdr(1))

        End While
        sdr.Close()
        con.sqlcon.Close()
        Return arr
    End Function
    ''' <summary>
    ''' Same item-code lookup as fetchdetailsfromitemcode, read through con.dupcon.
    ''' </summary>
    Public Function fetchdetailsfromitemcodeduplicate(ByVal itemcode As String) As ArrayList
        Dim arr As New ArrayList

        Dim cmd As New SqlCommand("select company,item from itemmaster where itemcode=@itemcode and status=0", con.dupcon)
        cmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 500).Value = itemcode
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader

        While sdr.Read
            arr.Add(sdr(0))
            arr.Add(sdr(1))

        End While
        sdr.Close()
        con.dupcon.Close()
        Return arr
    End Function
    ''' <summary>
    ''' Lists each distinct company that still has positive qty in active stockreport rows, read
    ''' through con.dupcon.
    ''' </summary>
    Public Function getitemcompanyduplicate1() As ArrayList
        Dim comp As New ArrayList
        comp.Clear()
        Dim cmd As New SqlCommand("select distinct(company) from stockreport  where  status=0 and qty>0", con.dupcon)
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            ' DISTINCT can still return one NULL company; this empty branch skips it so that only
            ' real names reach the list.
            If sdr(0) Is DBNull.Value Then
            Else
                comp.Add(sdr(0))
            End If
        End While
        sdr.Close()
        con.dupcon.Close()
        Return comp
    End Function
    ''' <summary>
    ''' Writes the same fixed string into the code column of every demotable row, because the UPDATE
    ''' has no WHERE clause, and returns the number of rows changed.
    ''' </summary>
    Public Function changedstatuslogin() As Integer
        Dim cmd1 As New SqlCommand("update demotable set code=@code", con.dupcon)
        cmd1.Parameters.Add("@code", SqlDbType.VarChar, 100).Value = "zenlavio@123"
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Returns {dop, paidamt, balamt} for the customer's newest active sales entry, where newest
    ''' means the highest slno. The subquery picks that slno and the outer query then fetches that
    ''' row by slno alone. When the customer has no active rows, max returns NULL, slno = NULL
    ''' matches nothing, and the list is empty.
    ''' </summary>
    Public Function selectsalesaccountdetails(ByVal customer As String) As ArrayList
        Dim det As New ArrayList
        Dim sdr As SqlDataReader
        Dim cmd As New SqlCommand("select dop,paidamt,balamt from salesaccounts where slno=(select max(slno) from salesaccounts where customer=@customer and status=0)", con.sqlcon)
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 200).Value = customer
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            det.Add(sdr(0))
            det.Add(sdr(1))
            det.Add(sdr(2))

        End While
        sdr.Close()
        con.sqlcon.Close()
        Return det
    End Function

    ''' <summary>
    ''' Returns qty plus dupqty for the active stock row matching company, item and rack; 0 when no
    ''' row matches. If several rows match, the last one read wins.
    ''' </summary>
    Public Function getmaximumqty(ByVal company As String, ByVal item As String, ByVal rack As String) As Double

        Dim dec As Double
        Dim q As New SqlCommand("select qty+dupqty from stockreport where  company=@company and item=@item and rack=@rack and status=0", con.sqlcon)
        q.Parameters.Add("@item", SqlDbType.VarChar, 100).Value = item
        q.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = company
        q.Parameters.Add("@rack", SqlDbType.VarChar, 100).Value = rack
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ' If either column is NULL the sum is NULL, and assigning DBNull to a Double throws
        ' InvalidCastException. That exception is caught here, shows the message box, and the
        ' method still returns 0 unless an earlier row had set a value.
        Try

            sdr = q.ExecuteReader
            While sdr.Read
                dec = sdr(0)
            End While
            sdr.Close()
        Catch ex As InvalidCastException
            MsgBox("No such item", MsgBoxStyle.Information, "No item")
        End Try
        ' Runs after both the normal and the caught-exception path, so the shared connection is
        ' closed either way.
        con.sqlcon.Close()

        Return dec
    End Function
    ''' <summary>
    ''' Builds an autocomplete source from custname in active customerrecords rows, read through
    ''' con.sqlcon. The collection keeps the rows in the order the reader returns them.
    ''' </summary>
    Public Function autocompletecustomername() As AutoCompleteStringCollection
        Dim aclist As New AutoCompleteStringCollection
        aclist.Clear()
        Dim cmd As New SqlCommand("select custname from  customerrecords where status=0", con.sqlcon)
        Dim sdr As SqlDataReader
        sdr = cmd.ExecuteReader
        While sdr.Read
            aclist.Add(sdr(0))
        End While
        sdr.Close()
        con.sqlcon.Close()

        Return aclist
    End Function
    ''' <summary>
    ''' Fills one autocomplete source from two queries in turn: custname from active salesmaster
    ''' rows, then customer from active salesaccounts rows. Names found in both tables, or repeated
    ''' across invoices, are added each time they appear.
    ''' </summary>
    Public Function autocompletecustomernameduplicate() As AutoCompleteStringCollection
        Dim aclist As New AutoCompleteStringCollection
        aclist.Clear()
        Dim cmd As New SqlCommand("select custname from  salesmaster where status=0", con.dupcon)
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            aclist.Add(sdr(0))
        End While
        sdr.Close()
        con.dupcon.Close()
        ' The connection was closed after the first reader, so it is reopened here before the
        ' second query runs.
        Dim cmd1 As New SqlCommand("select customer from  salesaccounts where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd1.ExecuteReader
        While sdr.Read
            aclist.Add(sdr(0))
        End While
        sdr.Close()
        con.dupcon.Close()
        Return aclist
    End Function


    ''' <summary>
    ''' con.sqlcon counterpart of autocompletecustomernameduplicate, merging salesmaster custname
    ''' values with salesaccounts customer values in that order.
    ''' </summary>
    Public Function autocompletename() As AutoCompleteStringCollection
        Dim aclist As New AutoCompleteStringCollection
        aclist.Clear()
        Dim cmd As New SqlCommand("select custname from  salesmaster where status=0", con.sqlcon)
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            aclist.Add(sdr(0))
        End While
        sdr.Close()
        con.sqlcon.Close()
        Dim cmd1 As New SqlCommand("select customer from  salesaccounts where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd1.ExecuteReader
        While sdr.Read
            aclist.Add(sdr(0))
        End While
        sdr.Close()
        con.sqlcon.Close()
        Return aclist
    End Function

    ''' <summary>
    ''' Returns {address, tin, cst} for an active customerrecords row with the given custname. Note
    ''' that this order differs from the parameter order of insertcustomerrecords. Extra matches
    ''' append further triples, and no match gives an empty list.
    ''' </summary>
    Public Function getcustomer(ByVal custname As String) As ArrayList
        Dim ar As New ArrayList
        Dim cmd As New SqlCommand("select address,tin,cst from customerrecords where  custname=@custname and status=0", con.sqlcon)
        Dim sdr As SqlDataReader
        Dim p1 As SqlParameter = cmd.Parameters.Add("@custname", SqlDbType.VarChar, 300)
        p1.Value = custname
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            ar.Add(sdr(0))
            ar.Add(sdr(1))
            ar.Add(sdr(2))
        End While
        sdr.Close()
        con.sqlcon.Close()
        Return ar
    End Function
    ''' <summary>
    ''' Overwrites the amounts and payment details of active salesaccounts rows whose customer and
    ''' invoiceno match, and returns the number of rows changed; 0 means nothing matched. The dealer
    ''' argument fills the customer condition and pno fills invoiceno.
    ''' </summary>
    Public Function updatesalesaccounts(ByVal pno As String, ByVal dealer As String, ByVal actualamt As Double, ByVal paidamt As Double, ByVal balamt As Double, ByVal camt As Double, ByVal cno As String, ByVal bank As String, ByVal mode As String, ByVal fright As Double) As Integer
        Dim cmd As New SqlCommand("update salesaccounts set actualamt=@actualamt,paidamt=@paidamt,balamt=@balamt,camt=@camt,chno=@chno,bankname=@bankname,mode=@mode,fright=@fright where customer=@dealer and invoiceno=@pno and status=0", con.sqlcon)
        Dim i As Integer
        Dim p1 As SqlParameter = cmd.Parameters.Add("@pno", SqlDbType.VarChar, 300)
        p1.Value = pno
        Dim p2 As SqlParameter = cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 300)
        p2.Value = dealer
        ' Money is a fixed-size type, so the 300 passed as size has no effect on how the amount is
        ' sent.
        Dim p3 As SqlParameter = cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300)
        p3.Value = actualamt
        Dim p4 As SqlParameter = cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300)
        p4.Value = paidamt
        Dim p5 As SqlParameter = cmd.Parameters.Add("@balamt", SqlDbType.Money, 300)
        p5.Value = balamt
        Dim p6 As SqlParameter = cmd.Parameters.Add("@camt", SqlDbType.Money, 300)
        p6.Value = camt
        Dim p7 As SqlParameter = cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500)
        p7.Value = cno
        Dim p8 As SqlParameter = cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500)
        p8.Value = bank
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@fright", SqlDbType.Money, 300).Value = fright
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Transactional form of updatesalesaccounts that also sets accno, branch and fina_year. The
    ''' command is bound to con1 and trans, so the caller must have con1 open with trans begun on
    ''' it, and must commit or roll back afterwards. The method itself never opens or closes
    ''' anything.
    ''' </summary>
    Public Function updatesalesaccountsduplicate(ByVal pno As String, ByVal dealer As String, ByVal actualamt As Double, ByVal paidamt As Double, ByVal balamt As Double, ByVal camt As Double, ByVal cno As String, ByVal bank As String, ByVal mode As String, ByVal fright As Double, ByVal accno As String, ByVal branch As String, ByVal fyear As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update salesaccounts set actualamt=@actualamt,paidamt=@paidamt,balamt=@balamt,camt=@camt,chno=@chno,bankname=@bankname,mode=@mode,fright=@fright,accno=@accno,branch=@branch,fina_year=@fina_year where customer=@dealer and invoiceno=@pno and status=0", con1, trans)
        Dim i As Integer
        Dim p1 As SqlParameter = cmd.Parameters.Add("@pno", SqlDbType.VarChar, 300)
        p1.Value = pno
        Dim p2 As SqlParameter = cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 300)
        p2.Value = dealer
        Dim p3 As SqlParameter = cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300)
        p3.Value = actualamt
        Dim p4 As SqlParameter = cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300)
        p4.Value = paidamt
        Dim p5 As SqlParameter = cmd.Parameters.Add("@balamt", SqlDbType.Money, 300)
        p5.Value = balamt
        Dim p6 As SqlParameter = cmd.Parameters.Add("@camt", SqlDbType.Money, 300)
        p6.Value = camt
        Dim p7 As SqlParameter = cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500)
        p7.Value = cno
        Dim p8 As SqlParameter = cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500)
        p8.Value = bank
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@fright", SqlDbType.Money, 300).Value = fright
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        i = cmd.ExecuteNonQuery

        Return i
    End Function
    ''' <summary>
    ''' Returns the bal of the active sundry_details entry for the dealer whose type is fixed to
    ''' Creditor. Returns 0 when no entry exists; if several match, the last one read wins.
    ''' </summary>
    Public Function fetcholdbalance(ByVal dealer As String) As Double
        Dim bal As Double
        Dim cmd As New SqlCommand("select bal from sundry_details where  name=@dealer and status=0 and type=@type", con.sqlcon)
        Dim sdr As SqlDataReader
        Dim p1 As SqlParameter = cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 300)
        p1.Value = dealer
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Creditor"
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            bal = sdr(0)
        End While
        sdr.Close()
        con.sqlcon.Close()
        Return bal
    End Function
    ''' <summary>
    ''' Same creditor balance lookup as fetcholdbalance, read through con.dupcon.
    ''' </summary>
    Public Function fetcholdbalanceduplicate(ByVal dealer As String) As Double
        Dim bal As Double
        Dim cmd As New SqlCommand("select bal from sundry_details where  name=@dealer and status=0 and type=@type", con.dupcon)
        Dim sdr As SqlDataReader
        Dim p1 As SqlParameter = cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 300)
        p1.Value = dealer
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Creditor"
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            bal = sdr(0)
        End While
        sdr.Close()
        con.dupcon.Close()
        Return bal

    End Function
    ''' <summary>
    ''' Inserts one invoice–customer link inside the caller's transaction and returns the
    ''' affected-row count, which is 1 when the insert succeeds.
    ''' </summary>
    Public Function insertcustomerinvoice(ByVal invoiceno As String, ByVal custname As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As SqlCommand
        cmd = New SqlCommand("insert into customer_invoice(invoiceno,custname)values(@invoiceno,@custname)", con1, trans)
        Dim i As Integer
        Dim p As SqlParameter = cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 50)
        p.Value = invoiceno
        Dim p1 As SqlParameter = cmd.Parameters.Add("@custname", SqlDbType.VarChar, 300)
        p1.Value = custname
        i = cmd.ExecuteNonQuery

        Return i
    End Function
    ''' <summary>
    ''' Inserts a customerrecords row inside the caller's transaction; nothing becomes permanent
    ''' until the caller commits trans.
    ''' </summary>
    Public Function insertcustomerrecords(ByVal invoiceno As String, ByVal custname As String, ByVal address As String, ByVal cst As String, ByVal tin As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As SqlCommand
        cmd = New SqlCommand("insert into customerrecords(invoiceno,custname,address,cst,tin)values(@invoiceno,@custname,@address,@cst,@tin)", con1, trans)
        Dim i As Integer
        Dim p As SqlParameter = cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 50)
        p.Value = invoiceno
        Dim p1 As SqlParameter = cmd.Parameters.Add("@custname", SqlDbType.VarChar, 300)
        p1.Value = custname
        Dim p2 As SqlParameter = cmd.Parameters.Add("@address", SqlDbType.VarChar, 1000)
        p2.Value = address
        ' tin is added before cst, the reverse of the SQL text. SqlClient binds parameters by
        ' name, so the order of the Add calls does not matter.
        Dim p3 As SqlParameter = cmd.Parameters.Add("@tin", SqlDbType.VarChar, 300)
        p3.Value = tin
        Dim p4 As SqlParameter = cmd.Parameters.Add("@cst", SqlDbType.VarChar, 300)
        p4.Value = cst

        i = cmd.ExecuteNonQuery

        Return i
    End Function

    ''' <summary>
    ''' Turns database blanks into 0. DBNull returns 0, and so does any value whose string form is
    ''' empty; Nothing also returns 0, because Convert.ToString(Nothing) gives an empty string.
    ''' Anything else comes back unchanged as an Object, so 12.5 returns 12.5 and "abc" returns
    ''' "abc".
    ''' </summary>
    Public Shared Function check_null(ByVal str)
        If IsDBNull(str) = True Then
            Return 0
        ElseIf Convert.ToString(str) = "" Then
            Return 0
        End If
        Return str
    End Function
    ''' <summary>
    ''' Returns the dealercode recorded for the dealer in dealerinfo, or the fixed code "d1" when
    ''' the dealer has no row. If several rows match, the last one read wins.
    ''' </summary>
    Public Function getdealercode(ByVal dealer As String) As String
        Dim n As String
        Dim cmd As New SqlCommand("select dealercode from dealerinfo where dealer=@dealer", con.sqlcon)
        Dim c1 As SqlParameter = cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 300)
        c1.Value = dealer
        Dim sdr As SqlDataReader = cmd.ExecuteReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        If sdr.HasRows Then
            While sdr.Read
                n = sdr(0)
            End While
        Else
            n = "d1"
        End If
        sdr.Close()
        con.sqlcon.Close()
        Return n
    End Function
    ''' <summary>
    ''' con.dupcon counterpart of getdealercode, with the same "d1" result when the dealer is
    ''' missing.
    ''' </summary>
    Public Function getdealercode_dup(ByVal dealer As String) As String
        Dim n As String
        Dim cmd As New SqlCommand("select dealercode from dealerinfo where dealer=@dealer", con.dupcon)
        Dim c1 As SqlParameter = cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 300)
        c1.Value = dealer
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        If sdr.HasRows Then
            While sdr.Read
                n = sdr(0)
            End While
        Else
            n = "d1"
        End If
        sdr.Close()
        con.dupcon.Close()
        Return n
    End Function

    ''' <summary>
    ''' Proposes the next PurchaseAccounts serial as max(Slno) + 1, or 1 when the table is empty.
    ''' For example a current maximum of 41 gives 42. The number is only computed here, not stored,
    ''' so it is reserved only once the caller inserts a row with it.
    ''' </summary>
    Public Function gen_id() As Integer
        Dim num As Integer
        Dim cmd As New SqlCommand("Select max(Slno) from PurchaseAccounts", con.sqlcon)
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            If sdr(0) Is DBNull.Value Then
                num = 1
            Else
                ' sdr(0) is an Object, so the addition is late-bound; the result is then narrowed
                ' into the Integer num.
                num = sdr(0) + 1
            End If
        End While
        sdr.Close()
        con.sqlcon.Close()
        Return num
    End Function
    ''' <summary>
    ''' Same next-serial rule as gen_id, applied to PurchaseAccounts reached through con.dupcon, so
    ''' the two connections keep separate counters.
    ''' </summary>
    Public Function gen_id_dup() As Integer
        Dim num As Integer
        Dim cmd As New SqlCommand("Select max(Slno) from PurchaseAccounts", con.dupcon)
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            If sdr(0) Is DBNull.Value Then
                num = 1
            Else
                num = sdr(0) + 1
            End If
        End While
        sdr.Close()
        con.dupcon.Close()
        Return num
    End Function
    ''' <summary>
    ''' Next serial for SalesAccounts on con.sqlcon: max(Slno) + 1, or 1 for an empty table.
    ''' </summary>
    Public Function gen_id_SA() As Integer
        Dim num As Integer
        Dim cmd As New SqlCommand("Select max(Slno) from SalesAccounts", con.sqlcon)
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            If sdr(0) Is DBNull.Value Then
                num = 1
            Else
                num = sdr(0) + 1
            End If
        End While
        sdr.Close()
        con.sqlcon.Close()
        Return num
    End Function
    ''' <summary>
    ''' Builds the next batch code from StockReport's highest slno with the prefix "B". An empty
    ''' table gives "B1".
    ''' </summary>
    Public Function gene_batchcode_org() As String
        Dim batchcode As String
        Dim cmd As New SqlCommand("Select max(slno) from StockReport", con.sqlcon)
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            If sdr(0) Is DBNull.Value Then
                batchcode = "B" & 1
            Else
                ' In VB, + binds tighter than &, so this is "B" & (max + 1); a maximum of 17
                ' therefore gives "B18", not "B171".
                batchcode = "B" & sdr(0) + 1

            End If

        End While
        sdr.Close()
        con.sqlcon.Close()

        Return batchcode
    End Function
    ''' <summary>
    ''' Same batch-code rule over StockReport on con.dupcon, but with the prefix "Bc". A maximum of
    ''' 17 gives "Bc18", and an empty table gives "Bc1".
    ''' </summary>
    Public Function gene_batchcode_dup() As String
        Dim batchcode As String
        Dim cmd As New SqlCommand("Select max(slno) from StockReport", con.dupcon)
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            If sdr(0) Is DBNull.Value Then
                batchcode = "Bc" & 1
            Else
                batchcode = "Bc" & sdr(0) + 1

            End If

        End While
        sdr.Close()
        con.dupcon.Close()

        Return batchcode
    End Function
    ''' <summary>
    ''' Returns s_price, tax and ventor for the active StockReport row matching company, item and
    ''' batch code. The values are appended as flat triples; no match gives an empty list.
    ''' </summary>
    Public Function getitemdetails_org_stock(ByVal company As String, ByVal item As String, ByVal bcode As String) As ArrayList
        Dim list As New ArrayList
        Dim cmd As New SqlCommand("select s_price,tax,ventor from StockReport where  company=@company and item=@item and status=0 and batchcode=@batchcode", con.sqlcon)
        Dim p2 As SqlParameter = cmd.Parameters.Add("@item", SqlDbType.VarChar, 300)
        p2.Value = item
        Dim p3 As SqlParameter = cmd.Parameters.Add("@company", SqlDbType.VarChar, 300)
        p3.Value = company
        Dim p1 As SqlParameter = cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 300)
        p1.Value = bcode
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            list.Add(sdr(0))
            list.Add(sdr(1))
            list.Add(sdr(2))
        End While
        sdr.Close()
        con.sqlcon.Close()
        Return list
    End Function
    ''' <summary>
    ''' con.dupcon counterpart of getitemdetails_org_stock that also returns rack, so each match
    ''' adds four items in the order s_price, tax, ventor, rack.
    ''' </summary>
    Public Function getitemdetails_dup_stock(ByVal company As String, ByVal item As String, ByVal bcode As String) As ArrayList
        Dim list As New ArrayList
        Dim cmd As New SqlCommand("select  s_price,tax,ventor,rack from StockReport where  company=@company and item=@item and status=0 and batchcode=@batchcode", con.dupcon)
        Dim p2 As SqlParameter = cmd.Parameters.Add("@item", SqlDbType.VarChar, 300)
        p2.Value = item
        Dim p3 As SqlParameter = cmd.Parameters.Add("@company", SqlDbType.VarChar, 300)
        p3.Value = company
        Dim p1 As SqlParameter = cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 300)
        p1.Value = bcode
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        ' When there are no rows, the empty Else leaves the list empty; callers can test Count = 0
        ' to detect an unknown batch.
        If sdr.HasRows Then
            While sdr.Read
                list.Add(sdr(0))
                list.Add(sdr(1))
                list.Add(sdr(2))
                list.Add(sdr(3))

            End While
        Else

        End If

        sdr.Close()
        con.dupcon.Close()
        Return list
    End Function
    ''' <summary>
    ''' Sets the code column of every demotable row to a fixed string through con.dupcon and returns
    ''' the row count, the same update as changedstatuslogin.
    ''' </summary>
    Public Function updatetextile() As Integer
        Dim cmd As New SqlCommand("update demotable set code=@code", con.dupcon)
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = "zenlavio@123"
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Sets the code column of every Textile_Table row to a fixed string and returns how many rows
    ''' changed.
    ''' </summary>
    Public Function updatetextile1() As Integer
        Dim cmd As New SqlCommand("update Textile_Table set code=@code", con.dupcon)
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = "zenlavio"
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Returns Textile_Table's code value, taken from the last row read; returns Nothing when the
    ''' table is empty.
    ''' </summary>
    Public Function checktextile() As String
        Dim c As String
        Dim cmd As New SqlCommand("select code from Textile_Table", con.dupcon)
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            c = sdr(0)
        End While
        sdr.Close()
        con.dupcon.Close()
        Return c
    End Function
    ''' <summary>
    ''' Returns demotable's status from the last row read, converted to String by VB's late-bound
    ''' conversion. activatesoftware is the method that sets this column to 1.
    ''' </summary>
    Public Function checktextilestatus() As String
        Dim c As String
        Dim cmd As New SqlCommand("select status from demotable", con.dupcon)
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            c = sdr(0)
        End While
        sdr.Close()
        con.dupcon.Close()
        Return c
    End Function
    ''' <summary>
    ''' Returns count(invoiceno) from machine_sale_details. COUNT of a column skips NULLs and always
    ''' produces one row, so an empty table gives 0.
    ''' </summary>
    Public Function getcount_purchasemaster() As Integer
        Dim count As Integer
        Dim cmd As New SqlCommand("Select count(invoiceno) from machine_sale_details ", con.dupcon)
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            count = sdr(0)
        End While
        sdr.Close()
        con.dupcon.Close()
        Return count
    End Function
    ''' <summary>
    ''' Returns a one-column DataTable of distinct incharge names on active, uncancelled withdraw
    ''' rows for the given financial year.
    ''' </summary>
    Public Function fetch_incharge(ByVal fyear As String) As DataTable
        Dim da As New SqlDataAdapter("select DISTINCT(incharge) from withdraw where status=0 and fina_year=@fina_year and cancelstate=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        Dim dt As DataTable = New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' Fill leaves an already-open connection open, which is why the explicit Close on the next
        ' line is needed.
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Returns a one-column DataTable of distinct purpose values on active, uncancelled withdraw
    ''' rows for the given financial year.
    ''' </summary>
    Public Function fetch_purpose(ByVal fyear As String) As DataTable
        Dim da As New SqlDataAdapter("select DISTINCT(purpose) from withdraw where status=0 and fina_year=@fina_year and cancelstate=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        Dim dt As DataTable = New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Searches withdraw rows matching every filter at once: year, incharge, purpose, pay mode and
    ''' a wdate range. BETWEEN includes both ends, and the DateTime parameters carry their time of
    ''' day, so a tdate at midnight leaves out later entries on that day.
    ''' </summary>
    Public Function searchpayment(ByVal fdate As Date, ByVal tdate As Date, ByVal name As String, ByVal purpose As String, ByVal fyear As String, ByVal paymode As String) As DataTable
        Dim da As New SqlDataAdapter("select id,purpose,incharge,bname,accno,mode,chno,chdate,wdate,amount,chamt,place,paymode from withdraw where status=0 and fina_year=@fina_year and cancelstate=0 and incharge=@incharge and purpose=@purpose and wdate between @fdate and @tdate and paymode=@paymode", con.dupcon)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        da.SelectCommand.Parameters.Add("@incharge", SqlDbType.VarChar, 200).Value = name
        da.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 200).Value = purpose
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 100).Value = paymode

        Dim dt As DataTable = New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Widest withdraw search: only the year, status, cancel state and the inclusive wdate range
    ''' limit the rows, and the same thirteen columns are returned.
    ''' </summary>
    Public Function searchpayment1(ByVal fyear As String, ByVal fdate As Date, ByVal tdate As Date) As DataTable
        Dim da As New SqlDataAdapter("select id,purpose,incharge,bname,accno,mode,chno,chdate,wdate,amount,chamt,place,paymode from withdraw where status=0 and fina_year=@fina_year and cancelstate=0 and  wdate between @fdate and @tdate", con.dupcon)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate


        Dim dt As DataTable = New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Withdraw search by year and date range, narrowed to one paymode.
    ''' </summary>
    Public Function searchpayment2(ByVal fyear As String, ByVal fdate As Date, ByVal tdate As Date, ByVal paymode As String) As DataTable
        Dim da As New SqlDataAdapter("select id,purpose,incharge,bname,accno,mode,chno,chdate,wdate,amount,chamt,place,paymode from withdraw where status=0 and fina_year=@fina_year and cancelstate=0 and  wdate between @fdate and @tdate and paymode=@paymode", con.dupcon)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 100).Value = paymode

        Dim dt As DataTable = New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function

    Public Function searchpayment3(ByVal fyear As String, ByVal fdate As Date, ByVal tdate As Date, ByVal name As String) As DataTable
        Dim da As New SqlDataAdapter("select id,purpose,incharge,bname,accno,mode,chno,chdate,wdate,amount,chamt,place,paymode from withdraw where status=0 and fina_year=@fina_year and cancelstate=0 and  wdate between @fdate and @tdate and incharge=@name", con.dupcon)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 100).Value = name


        Dim dt As DataTable = New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Withdraw search by year and date range, narrowed to one purpose.
    ''' </summary>
    Public Function searchpayment4(ByVal fyear As String, ByVal fdate As Date, ByVal tdate As Date, ByVal purpose As String) As DataTable
        Dim da As New SqlDataAdapter("select id,purpose,incharge,bname,accno,mode,chno,chdate,wdate,amount,chamt,place,paymode from withdraw where status=0 and fina_year=@fina_year and cancelstate=0 and  wdate between @fdate and @tdate and purpose=@purpose", con.dupcon)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose


        Dim dt As DataTable = New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Withdraw search by year, date range, purpose and incharge together. The parameters are added
    ''' in a different order from the SQL, which is fine because they bind by name.
    ''' </summary>
    Public Function searchpayment5(ByVal fyear As String, ByVal fdate As Date, ByVal tdate As Date, ByVal name As String, ByVal purpose As String) As DataTable
        Dim da As New SqlDataAdapter("select id,purpose,incharge,bname,accno,mode,chno,chdate,wdate,amount,chamt,place,paymode from withdraw where status=0 and fina_year=@fina_year and cancelstate=0 and  wdate between @fdate and @tdate and purpose=@purpose and incharge=@name", con.dupcon)
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose

        Dim dt As DataTable = New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Withdraw search by year, date range, purpose and paymode together.
    ''' </summary>
    Public Function searchpayment6(ByVal fyear As String, ByVal fdate As Date, ByVal tdate As Date, ByVal paymode As String, ByVal purpose As String) As DataTable
        Dim da As New SqlDataAdapter("select id,purpose,incharge,bname,accno,mode,chno,chdate,wdate,amount,chamt,place,paymode from withdraw where status=0 and fina_year=@fina_year and cancelstate=0 and  wdate between @fdate and @tdate and purpose=@purpose and paymode=@paymode", con.dupcon)
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = paymode
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose

        Dim dt As DataTable = New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Withdraw search by year, date range, paymode and incharge together.
    ''' </summary>
    Public Function searchpayment7(ByVal fyear As String, ByVal fdate As Date, ByVal tdate As Date, ByVal name As String, ByVal paymode As String) As DataTable
        Dim da As New SqlDataAdapter("select id,purpose,incharge,bname,accno,mode,chno,chdate,wdate,amount,chamt,place,paymode from withdraw where status=0 and fina_year=@fina_year and cancelstate=0 and  wdate between @fdate and @tdate and paymode=@paymode and incharge=@name", con.dupcon)
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = paymode

        Dim dt As DataTable = New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Searches active, uncancelled payment rows by year and pdate range. The text "All" in name or
    ''' purpose drops that filter, so the four branches cover every combination and exactly one of
    ''' them runs. purpose is matched against the stationname column and name against incharge. For
    ''' example name "All" with a real purpose filters by station only.
    ''' </summary>
    Public Function searchreceipt(ByVal fyear As String, ByVal fdate As Date, ByVal tdate As Date, ByVal name As String, ByVal purpose As String) As DataTable
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim da1 As SqlDataAdapter
        Dim da2 As SqlDataAdapter
        Dim da3 As SqlDataAdapter
        If name <> "All" And purpose <> "All" Then
            da = New SqlDataAdapter("select id,stationname,incharge,bankname,mode,chno,chdate,pdate,paidamt,camt,tobank,accno,checkstate,cashstate,place,bankstate,fina_year from payment where fina_year=@fina_year and pdate between @fdate and @tdate and stationname=@stationname and incharge=@incharge and status=0 and cancelstate=0", con.dupcon)
            da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
            da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
            da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
            da.SelectCommand.Parameters.Add("@incharge", SqlDbType.VarChar, 500).Value = name
            da.SelectCommand.Parameters.Add("@stationname", SqlDbType.VarChar, 500).Value = purpose

            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            da.Fill(dt)

            con.dupcon.Close()
        ElseIf name = "All" And purpose <> "All" Then
            da1 = New SqlDataAdapter("select id,stationname,incharge,bankname,mode,chno,chdate,pdate,paidamt,camt,tobank,accno,checkstate,cashstate,place,bankstate,fina_year from payment where fina_year=@fina_year and pdate between @fdate and @tdate and stationname=@stationname and status=0 and cancelstate=0", con.dupcon)
            da1.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
            ' This branch passes the date as short-date text instead of a Date. The time of day is
            ' therefore dropped, and the text is turned back into a DateTime when the command
            ' runs.
            da1.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate.ToShortDateString
            da1.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
            da1.SelectCommand.Parameters.Add("@stationname", SqlDbType.VarChar, 500).Value = purpose

            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            da1.Fill(dt)
            con.dupcon.Close()
        ElseIf name <> "All" And purpose = "All" Then
            da2 = New SqlDataAdapter("select id,stationname,incharge,bankname,mode,chno,chdate,pdate,paidamt,camt,tobank,accno,checkstate,cashstate,place,bankstate,fina_year from payment where fina_year=@fina_year and pdate between @fdate and @tdate and incharge=@incharge and status=0 and cancelstate=0", con.dupcon)

            da2.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
            da2.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
            da2.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
            da2.SelectCommand.Parameters.Add("@incharge", SqlDbType.VarChar, 500).Value = name
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            da2.Fill(dt)
            con.dupcon.Close()
        ElseIf name = "All" And purpose = "All" Then
            da3 = New SqlDataAdapter("select id,stationname,incharge,bankname,mode,chno,chdate,pdate,paidamt,camt,tobank,accno,checkstate,cashstate,place,bankstate,fina_year from payment where fina_year=@fina_year and pdate between @fdate and @tdate  and status=0 and cancelstate=0", con.dupcon)
            da3.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
            da3.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
            da3.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate

            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            da3.Fill(dt)
            con.dupcon.Close()
        End If
        Return dt
    End Function
    ''' <summary>
    ''' Returns the stock lines of one vendor (stored in the ventor column) for a financial year,
    ''' limited to active stockreport rows, as a DataTable.
    ''' </summary>
    Public Function searchvendor(ByVal fyear As String, ByVal vendor As String) As DataTable
        Dim da As New SqlDataAdapter("select ItemCode,company,item,qty,batchcode ,rack,category from stockreport where fina_year=@fyear and ventor=@ventor and status=0", con.dupcon)
        Dim dv As DataTable = New DataTable
        da.SelectCommand.Parameters.Add("@fyear", SqlDbType.VarChar, 500).Value = fyear
        da.SelectCommand.Parameters.Add("@ventor", SqlDbType.VarChar, 500).Value = vendor
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dv)
        con.dupcon.Close()
        Return dv
    End Function
    ''' <summary>
    ''' Returns 1 if no equals any active salesmaster invoice number, otherwise 0. All invoice
    ''' numbers are loaded and compared in VB, and the loop runs to the end even after a match.
    ''' </summary>
    Public Function invoicecheck(ByVal no As String) As Integer
        Dim i As Integer = 0
        Dim da As New SqlDataAdapter("select invoiceno from salesmaster where status=0 ", con.dupcon)
        Dim dt As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        For x As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(x).Item(0) = no Then
                i = 1
            End If
        Next

        Return i
    End Function

    ''' <summary>
    ''' Loads every row of the Activation table with its listed columns into a DataTable, read
    ''' through con.dupcon.
    ''' </summary>
    Public Function selectActivation() As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("SELECT BankCreation ,PurchaseAccount,SundryCreditor,PurchaseAccountsbyBillNo ,TaxSearch,sundrydetailstransfer ,ChequeDetailspuchase,OtherStationStock      ,ItemStockReport ,SalesAccounts,SundryDebtors   ,SalesAccountsByBillno,SearchByQuantity      ,ChequeDetails,OtherStationEntry      ,SalesTaxSearch,CashInHandEntry      ,ReceiptEntry   ,PaymentEntry  ,DepositForm      ,ChequeDetailstransaction ,BouncedChequeList      ,PassedChequeList,OtherstationReport ,BankBalanceReport  ,DepositReport,BankPassedCheque ,BankCancelledCheque ,StatusReport ,SalesReport      ,SalesSearchbyFormType  ,StockTransferReport,VendorReport  ,PaymentReport ,ReceiptEntryReport FROM  Activation", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Uses its own connectionclass instance instead of the shared con field, sets status to 1 on
    ''' every demotable row, and shows a message box when at least one row changed. There is no
    ''' Return statement, so the function returns Nothing.
    ''' </summary>
    Public Function activatesoftware()
        Dim conn As New connectionclass
        Dim cmd As New SqlCommand("update demotable set status=1", conn.dupcon)
        If conn.dupcon.State = ConnectionState.Closed Then
            conn.dupcon.Open()
        End If
        Dim i = cmd.ExecuteNonQuery
        If i > 0 Then
            MsgBox("original version activated")
        End If
    End Function

    ''' <summary>
    ''' Loads the COMPANYMASTER settings of one company. state and state_code appear twice in the
    ''' select list, and the adapter gives the second copies distinct column names, so callers
    ''' should read these columns by their first names.
    ''' </summary>
    Public Function selecttype(ByVal company As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("SELECT purchasenativeplace,salesnativeplace,form8binvoicestart,form8invoicestart,defaultformtype,PrintName,update_model,state,state_code,slno_based_print,bill_type,gst_no,state,state_code,machine,spare,Print_Without_CmpName,one_inv,start_inv FROM  COMPANYMASTER where company=@company", con.dupcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = company
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Reads form8invoicestart for the company that com.fetch_company() reports. ExecuteScalar
    ''' yields Nothing when no row matches, which converts to 0 in the Integer.
    ''' </summary>
    Public Function fetchform8Startinvoice() As Integer
        Dim cmd As New SqlCommand("select form8invoicestart from Companymaster where company=@company", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 450).Value = com.fetch_company()
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim c As Integer = cmd.ExecuteScalar
        con.dupcon.Close()
        Return c
    End Function
    ''' <summary>
    ''' Same lookup as fetchform8Startinvoice for the form8binvoicestart column; a missing company
    ''' gives 0.
    ''' </summary>
    Public Function fetchform8bStartinvoice() As Integer
        Dim cmd As New SqlCommand("select form8binvoicestart from Companymaster where company=@company", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 450).Value = com.fetch_company()
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim c As Integer = cmd.ExecuteScalar
        con.dupcon.Close()
        Return c
    End Function
    ''' <summary>
    ''' Same lookup for the form8dinvoicestart column; a missing company gives 0.
    ''' </summary>
    Public Function fetchform8dStartinvoice() As Integer
        Dim cmd As New SqlCommand("select form8dinvoicestart from Companymaster where company=@company", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 450).Value = com.fetch_company()
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim c As Integer = cmd.ExecuteScalar
        con.dupcon.Close()
        Return c
    End Function
    ''' <summary>
    ''' Same lookup for the form8hinvoicestart column; a missing company gives 0.
    ''' </summary>
    Public Function fetchform8hStartinvoice() As Integer
        Dim cmd As New SqlCommand("select form8hinvoicestart from Companymaster where company=@company", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 450).Value = com.fetch_company()
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim c As Integer = cmd.ExecuteScalar
        con.dupcon.Close()
        Return c
    End Function
    ''' <summary>
    ''' Returns the itemCode of the active sparesmaster entry matching item name, category and
    ''' subcategory. Returns Nothing when none matches; if several match, the last one read wins.
    ''' </summary>
    Public Function Fetch_ItemCode(ByVal category As String, ByVal subcategory As String, ByVal item As String) As String
        Dim cmd As New SqlCommand("Select itemCode from sparesmaster where Itemname=@Item and category=@category and subcategory=@subcategory  and status=0", con.sqlcon)
        Dim itemcode As String
        cmd.Parameters.Add("@Item", SqlDbType.VarChar, 500).Value = item
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = category
        cmd.Parameters.Add("@subcategory", SqlDbType.VarChar, 500).Value = subcategory

        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            itemcode = sdr(0)
        End While
        sdr.Close()
        con.sqlcon.Close()

        Return itemcode
    End Function
    ''' <summary>
    ''' Reports whether an active spares_stock row has this item name and item code. The result is
    ''' the text "exist" when at least one row is found and an empty string otherwise; only HasRows
    ''' is checked, so the rows themselves are never read.
    ''' </summary>
    Public Function Check_ItemCodeexiststock(ByVal item As String, ByVal itemcode As String) As String
        Dim notexist As String
        notexist = ""
        Dim cmd As New SqlCommand("Select itemCode from spares_stock where Itemname=@Item and status=0 and itemcode=@itemcode", con.sqlcon)

        cmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 500).Value = itemcode
        cmd.Parameters.Add("@Item", SqlDbType.VarChar, 500).Value = item


        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim sdr As SqlDataReader
        sdr = cmd.ExecuteReader
        If sdr.HasRows = True Then
            notexist = "exist"
        End If
        sdr.Close()
        con.sqlcon.Close()
        Return notexist
    End Function
    ''' <summary>
    ''' Loads customer_records rows for one name. DISTINCT applies to the whole selected row, not
    ''' just phone, so the same phone appears more than once if any other column differs.
    ''' </summary>
    Public Function loadCurtomeraddress(ByVal name As String) As DataTable
        Dim dt As New DataTable

        Dim cmdstring As String = "SELECT   Distinct(phone),name, address, place, tin, cst, Shipaddress, Shphone, shmobile, shemail, shplace, billmobile,billemail FROM  customer_records where name=@name"
        Dim da As New SqlDataAdapter(cmdstring, con.sqlcon)

        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If

        da.Fill(dt)

        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Subtracts quantity from spares_stock rows matching item name, batch code, category and
    ''' subcategory, and returns the number of rows changed. There is no status filter and no lower
    ''' limit, so a large quantity can leave the stored value below zero. The arguments start with
    ''' Category and Subcategory, unlike updatestock.
    ''' </summary>
    Public Function reducestock(ByVal Category As String, Subcategory As String, ByVal itemname As String, ByVal quantity As Integer, ByVal batchcode As String) As Integer
        Dim cmd As New SqlCommand("update spares_stock set quantity=(quantity-@quantity) where itemname=@itemname and batchcode=@batchcode and Category=@Category and subCategory=@subCategory ", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = batchcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory

        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = quantity

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery

        con.sqlcon.Close()

        Return i
    End Function
    ''' <summary>
    ''' Adds quantity back to matching spares_stock rows and returns the number changed. The
    ''' arguments are ordered itemname, quantity, batchcode, Category, Subcategory, so positional
    ''' calls must not be copied from reducestock.
    ''' </summary>
    Public Function updatestock(ByVal itemname As String, ByVal quantity As Integer, ByVal batchcode As String, Category As String, Subcategory As String) As Integer
        Dim cmd As New SqlCommand("update spares_stock set quantity=(quantity+@quantity) where itemname=@itemname and batchcode=@batchcode and category=@category and Subcategory=@Subcategory ", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = batchcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory

        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = quantity
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery

        con.sqlcon.Close()

        Return i
    End Function
    ''' <summary>
    ''' Performs the same addition as updatestock, but takes its arguments in reducestock's order:
    ''' Category, Subcategory, itemname, quantity, batchcode.
    ''' </summary>
    Public Function updatestockWithCategory(ByVal Category As String, Subcategory As String, ByVal itemname As String, ByVal quantity As Integer, ByVal batchcode As String) As Integer
        Dim cmd As New SqlCommand("update spares_stock set quantity=(quantity+@quantity) where itemname=@itemname and batchcode=@batchcode and category=@category and subcategory=@subcategory  ", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = batchcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory

        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = quantity
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery

        con.sqlcon.Close()

        Return i
    End Function
    ''' <summary>
    ''' Returns what would be left of an engineer's stock after taking quantity, computed as
    ''' (trn_qty − used_qty) − quantity on the matching eng_stock row. For example 10 transferred, 4
    ''' used and 8 requested gives −2; a negative result means the request exceeds what remains.
    ''' Returns 0 when no row matches, the same value as an exact fit.
    ''' </summary>
    Public Function CheckNegativeStockWithCategory(ByVal Category As String, Subcategory As String, ByVal itemname As String, ByVal quantity As Integer, ByVal batchcode As String, ByVal EngName As String) As Integer
        Dim i As Integer
        Dim cmd As New SqlCommand("select (trn_qty-used_qty)-@quantity as qty from eng_stock where itemname=@itemname and batchcode=@batchcode and category=@category and subcategory=@subcategory and EngName=@EngName", con.sqlcon)

        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = batchcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        cmd.Parameters.Add("@EngName", SqlDbType.VarChar, 500).Value = EngName

        cmd.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = quantity
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim sdr As SqlDataReader
        sdr = cmd.ExecuteReader
        While sdr.Read
            i = sdr(0)
        End While
        sdr.Close()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Lists the distinct item names that still have quantity above zero in active spares_stock
    ''' rows.
    ''' </summary>
    Public Function loaditems() As ArrayList
        Dim itmas As New ArrayList
        itmas.Clear()
        Dim cmd As New SqlCommand("select distinct(itemname) from spares_stock where  status=0 and quantity>0", con.sqlcon)
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            itmas.Add(sdr(0))
        End While
        sdr.Close()
        con.sqlcon.Close()
        Return itmas
    End Function
    ''' <summary>
    ''' AND binds tighter than OR, so the condition reads (status=0 and quantity&gt;0) or itemname
    ''' in the given transfer's items. Items already on transfer id are therefore listed even when
    ''' their stock has run out.
    ''' </summary>
    Public Function loaditemst(ByVal id As String) As ArrayList
        Dim itmas As New ArrayList
        itmas.Clear()
        Dim cmd As New SqlCommand("select distinct(itemname) from spares_stock where  status=0 and quantity>0 or itemname in (SELECT    Distinct( item) FROM   STOCKTRANSFERDETAILS where id=@id and status=0)", con.sqlcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        Dim sdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            itmas.Add(sdr(0))
        End While
        sdr.Close()
        con.sqlcon.Close()
        Return itmas
    End Function
    ''' <summary>
    ''' Returns the qty of the active transfer line that matches item, batch, category, subcategory
    ''' and transfer id, joined to the transfer master so that its typ can be tested. typ is sent as
    ''' a bit, so 0 maps to false and any other value to true. Returns 0 when nothing matches.
    ''' </summary>
    Public Function gettransferqtyduplicate(ByVal Category As String, Subcategory As String, ByVal item As String, ByVal bcode As String, ByVal id As String, ByVal typ As Integer) As Double
        Dim qty As Double
        Dim q As New SqlCommand("select qty from Stocktransferdetails inner join stocktransfermaster on Stocktransferdetails.id=stocktransfermaster.id   where   item=@item  and Stocktransferdetails.status=0 and bcode=@bcode  and Stocktransferdetails.id=@id and category=@Category and Subcategory=@Subcategory and typ=@typ ", con.dupcon)
        q.Parameters.Add("@item", SqlDbType.VarChar, 300).Value = item
        q.Parameters.Add("@id", SqlDbType.VarChar, 300).Value = id
        q.Parameters.Add("@bcode", SqlDbType.VarChar, 300).Value = bcode
        q.Parameters.Add("@Category", SqlDbType.VarChar, 300).Value = Category
        q.Parameters.Add("@Subcategory", SqlDbType.VarChar, 300).Value = Subcategory
        q.Parameters.Add("@typ", SqlDbType.Bit).Value = typ
        Dim sdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Try

            ' A NULL qty cannot be assigned to the Double and throws InvalidCastException, which
            ' the Catch below turns into a message box; the method then returns the value it had
            ' so far.
            sdr = q.ExecuteReader
            While sdr.Read
                qty = sdr(0)
            End While
            sdr.Close()
        Catch ex As InvalidCastException
            MsgBox("No such item", MsgBoxStyle.Information, "No item")
        End Try
        con.dupcon.Close()

        Return qty
    End Function

    ''' <summary>
    ''' Returns the quantity of the active spares_stock row for the given category, subcategory,
    ''' item name and batch code, or 0 when there is none; if several rows match, the last one read
    ''' wins.
    ''' </summary>
    Public Function fetchquantity(ByVal Category As String, Subcategory As String, ByVal itemname As String, ByVal bcode As String) As Double
        Dim q As Double
        Dim cmd As New SqlCommand("select quantity from SPARES_STOCK where itemname=@itemname and status=0 and batchcode=@batchcode and Category=@Category and Subcategory=@Subcategory ", con.sqlcon)

        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = bcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory


        Dim sdr As SqlDataReader

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sdr = cmd.ExecuteReader
        While sdr.Read
            q = sdr(0)
        End While
        sdr.Close()
        con.sqlcon.Close()

        Return q
    End Function

    ''' <summary>
    ''' Marks an invoice's active balance_payment rows as status 1 inside the caller's transaction,
    ''' which hides them from status=0 queries, and returns how many rows were marked.
    ''' </summary>
    Public Function Removebalancepayment(ByVal invoiceno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update  balance_payment set status=1 where invoiceno=@invoiceno and status=0", con1, trans)

        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i

    End Function

    ''' <summary>
    ''' Replaces, rather than adds to, the bal of the active sundry_details entry with this name and
    ''' type, inside the caller's transaction. Returns 0 when no entry matches, in which case
    ''' nothing is inserted.
    ''' </summary>
    Public Function modifysundrydetails(ByVal name As String, ByVal bal As Double, ByVal type As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim i As Integer
        Dim cmd As New SqlCommand("update sundry_details set bal=@bal  where name=@name and type=@type and status=0", con1, trans)

        cmd.Parameters.Add("@name", SqlDbType.VarChar, 100).Value = name
        cmd.Parameters.Add("@bal", SqlDbType.Money, 100).Value = bal
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 100).Value = type
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Marks AMC_DETAILS rows as status 1 inside the caller's transaction; the machine argument is
    ''' matched against the company column and slno against meslno.
    ''' </summary>
    Public Function remove_amcdetails(ByVal machine As String, ByVal model As String, ByVal slno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim i As Integer
        Dim cmd As New SqlCommand("update AMC_DETAILS set STATUS=1  where company=@machine and model=@model and meslno=@slno and status=0", con1, trans)

        cmd.Parameters.Add("@machine", SqlDbType.VarChar, 100).Value = machine
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 100).Value = model
        cmd.Parameters.Add("@slno", SqlDbType.VarChar, 100).Value = slno
        i = cmd.ExecuteNonQuery
        Return i
    End Function

    ''' <summary>
    ''' Computes a distributer's outstanding sales balance inside the caller's transaction as
    ''' sum(actualamt) − (sum(paidamt) + sum(camt)) over active rows. For example 5000 billed, 3000
    ''' paid and 500 in camt gives 1500. A NULL result becomes 0.
    ''' </summary>
    Public Function getbalancesalesaccounts1(ByVal dealer As String, ByVal type As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Double
        Dim d As Double

        Dim cmd As New SqlCommand("select sum(actualamt)-(sum(paidamt)+sum(camt)) as bal from salesaccounts where status=0 and distributer=@dealer", con1, trans)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 100).Value = dealer
        Dim sdr As SqlDataReader
        sdr = cmd.ExecuteReader
        While sdr.Read
            If sdr(0) Is DBNull.Value Then
                d = 0
            Else
                d = sdr(0)
            End If

        End While
        ' The reader has to be closed before the caller runs the next command on con1 within the
        ' same transaction, so it is closed here while the connection stays open.
        sdr.Close()

        Return d
    End Function
    ''' <summary>
    ''' Reads actualamt of the active salesaccounts row for an invoice inside the caller's
    ''' transaction. Returns 0 when there is no row or the value is NULL; if several rows match, the
    ''' last one read wins.
    ''' </summary>
    Public Function getActualamtsalesaccounts1(ByVal Invoiceno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Double
        Dim d As Double

        Dim cmd As New SqlCommand("select actualamt from salesaccounts where status=0 and invoiceno=@invoiceno", con1, trans)
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 100).Value = Invoiceno
        Dim sdr As SqlDataReader
        sdr = cmd.ExecuteReader
        While sdr.Read
            If sdr(0) Is DBNull.Value Then
                d = 0
            Else
                d = sdr(0)
            End If

        End While
        sdr.Close()

        Return d
    End Function
    ''' <summary>
    ''' Inserts a salesaccounts row inside the caller's transaction, putting purchase_no into
    ''' invoiceno. status is fixed at 1, so every status=0 total and balance query in this class
    ''' skips the new row.
    ''' </summary>
    Public Function insertsalesaccountforreturn(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal paidamt As Double, ByVal sid As Integer, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into salesaccounts(invoiceno,paydate,distributer,actualamt,mode,paidamt,sid,status)values(@purchase_no,@paydate,@distributer,@actualamt,@mode,@paidamt,@sid,1)", con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@sid", SqlDbType.BigInt, 300).Value = sid

        Dim i As Integer

        i = cmd.ExecuteNonQuery

        Return i

    End Function
    ''' <summary>
    ''' The local con hides the class field, and the New SqlConnection is replaced at once by
    ''' selectcom_name.cn. This query therefore runs on that connection, not on sqlcon or dupcon.
    ''' Returns the active dbpath rows for the company.
    ''' </summary>
    Public Function fetch_mac_uid(ByVal company As String) As DataTable
        Dim dt As New DataTable
        Dim con As New SqlConnection
        con = selectcom_name.cn
        Dim da As New SqlDataAdapter("SELECT   macid, uid, company FROM    dbpath  WHERE  (company = @company) and status=0", con)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company


        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        da.Fill(dt)

        Return dt
    End Function
    ''' <summary>
    ''' Returns "exist" when an active customer_records row has this company, model and serial
    ''' number, otherwise "notexist". The loop repeats the same equality tests in VB, so a row
    ''' counts only if both the database comparison and the VB comparison find the values equal.
    ''' </summary>
    Public Function checkduplicatecustomer(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim str As String = "notexist"
        Dim cmd As New SqlCommand("select company,model,meslno from customer_records where status=0 and company=@company and model=@model and meslno=@slno", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno
        Dim da As New SqlDataAdapter
        da.SelectCommand = cmd
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item(0) = company And dt.Rows(i).Item(1) = model And dt.Rows(i).Item(2) = slno Then
                str = "exist"
            End If
        Next
        Return str
    End Function



End Class
