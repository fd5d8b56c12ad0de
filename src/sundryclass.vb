' Reads and writes ledger data in SQL Server: sundry_details holds named parties with a balance,
' credit limit and type, while purchaseaccounts and salesaccounts hold amount rows per party. Each
' caller-side method builds a parameterised SqlCommand or SqlDataAdapter on cn.sqlcon, opens it
' only if it is closed, runs one statement and closes it again. The methods that take con1 and
' trans instead run on the caller's connection inside the caller's transaction and never open,
' close, commit or roll back. This lets a save from one screen do a duplicate check, balance
' lookup and insert or update as one unit.
Imports System.Data.SqlClient
Public Class sundryclass
    ''' <summary>
    ''' Source of the connection for every method that does not receive con1 and trans.
    ''' </summary>
    Dim cn As New connectionclass
    ''' <summary>
    ''' qry and i are scratch fields that each method overwrites, so they carry no meaning from one
    ''' call to the next.
    ''' </summary>
    Dim qry As String
    Dim i As Integer

    ''' <summary>
    ''' Returns the warning text if an active sundry_details row of the given type already has this
    ''' exact name, otherwise Nothing because msg is never assigned.
    ''' </summary>
    Function Checksundrydetails(ByVal name As String, ByVal type As String) As String
        Dim msg As String
        qry = "select name from sundry_details where status=0 and type=@type"
        Dim cmd As New SqlCommand(qry, cn.sqlcon())
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        Dim rd As SqlDataReader
        ' Opening only when closed lets the call go ahead if the connection was left open
        ' elsewhere, and it is closed again after the read.
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        rd = cmd.ExecuteReader
        ' All active names of the type are fetched and compared here one by one rather than
        ' filtered in SQL, so the cost grows with the number of parties of that type.
        While rd.Read
            If name = rd.Item(0) Then
                msg = "An account with the name already exists!,Please enter another one"
            End If
        End While
        rd.Close()
        cn.sqlcon.Close()
        Return msg
    End Function

    ''' <summary>
    ''' Duplicate check against the customer column of sales_accounts, covering all types since no
    ''' type filter is applied.
    ''' </summary>
    Function Checksalesaccounts(ByVal name As String) As String
        ' If anything in the block throws, the Catch swallows it and the function ends without a
        ' Return, so the caller gets Nothing, the same as when no match is found.
        Try
            Dim msg As String
            qry = "select customer from sales_accounts where status=0"
            Dim cmd As New SqlCommand(qry, cn.sqlcon())
            Dim rd As SqlDataReader
            If (cn.sqlcon.State = ConnectionState.Closed) Then
                cn.sqlcon.Open()
            End If
            rd = cmd.ExecuteReader
            While rd.Read
                If name = rd.Item(0) Then
                    msg = "An account with the name already exists!,Please enter another one"
                End If
            End While
            rd.Close()
            cn.sqlcon.Close()
            Return msg

        Catch ex As Exception

        End Try

    End Function


    ''' <summary>
    ''' Adds one purchaseaccounts row for a dealer with sstatus fixed at 1, and returns the number
    ''' of rows inserted, normally 1.
    ''' </summary>
    Function insertpurchaseaccounts(ByVal dealer As String, ByVal balance As String, Optional ByVal typ As Integer = 0) As Integer
        qry = "insert into purchaseaccounts(distributer,actualamt,sstatus,typ) values(@dealer,@balance,1,@typ)"
        Dim cmd As New SqlCommand(qry, cn.sqlcon())
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        ' balance arrives as text and is converted to the Money type when the command runs, so
        ' text that is not a number makes ExecuteNonQuery throw.
        cmd.Parameters.Add("@balance", SqlDbType.Money, 100).Value = balance
        cmd.Parameters.Add("@typ", SqlDbType.Money, 100).Value = typ
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        cn.sqlcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Sets actualamt on every active purchaseaccounts row for the dealer, not only the latest one;
    ''' if the dealer has three such rows the return value is 3, and 0 means no row matched.
    ''' </summary>
    Function modifypurchaseaccounts(ByVal dealer As String, ByVal balance As String) As Integer
        qry = "update purchaseaccounts set actualamt=@balamt where distributer=@dealer and status=0"
        Dim cmd As New SqlCommand(qry, cn.sqlcon())
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        cmd.Parameters.Add("@balamt", SqlDbType.Money, 100).Value = balance
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        cn.sqlcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Transaction-bound twin of Checksundrydetails for use during a save; it returns an empty
    ''' string rather than Nothing when no duplicate exists, so callers should test for an empty
    ''' string.
    ''' </summary>
    Function checkduplicationsundrydetails(ByVal name As String, ByVal type As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        Dim str As String = ""
        qry = "select name from sundry_details where type=@type and status=0"
        Dim cmd As New SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        Dim rd As SqlDataReader
        rd = cmd.ExecuteReader
        While rd.Read
            ' A later matching row only reassigns the same text, so duplicates in the table do not
            ' change the result.
            If name = rd.Item(0) Then str = "The name is already entered !,Please enter another one"
        End While
        rd.Close()
        Return str
    End Function

    ''' <summary>
    ''' Outstanding amount for a dealer: total billed minus total paid and camt over the active
    ''' rows, for example actualamt 5000 and 2000, paidamt 3000, camt 500 gives 7000 - 3500 = 3500.
    ''' </summary>
    Function getbalancepurchaseaccounts(ByVal dealer As String, ByVal type As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Double
        Dim bal As Double
        Dim cmd As New SqlCommand("select sum(actualamt)-(sum(paidamt)+sum(camt)) as bal from purchaseaccounts where status=0 and distributer=@dealer", con1, trans)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        ' The aggregate query yields exactly one row, so the loop runs once; bal stays 0 only if
        ' the reader returns nothing.
        Dim rd As SqlDataReader = cmd.ExecuteReader
        While rd.Read
            bal = rd.Item(0)
        End While
        rd.Close()
        Return bal
    End Function

    ''' <summary>
    ''' Same calculation as getbalancepurchaseaccounts, run against salesaccounts, where the party
    ''' column is also named distributer.
    ''' </summary>
    Function getbalancesalesaccounts(ByVal dealer As String, ByVal type As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Double
        Dim bal As Double
        Dim cmd As New SqlCommand("select sum(actualamt)-(sum(paidamt)+sum(camt)) as bal from salesaccounts where status=0 and distributer=@dealer", con1, trans)
        cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        Dim rd As SqlDataReader = cmd.ExecuteReader
        While rd.Read
            bal = rd.Item(0)
        End While
        rd.Close()
        Return bal
    End Function

    ''' <summary>
    ''' Inserts a party inside the caller's transaction, so the row disappears if the caller rolls
    ''' back; the parameters are bound by name, so the order they are added in does not matter.
    ''' </summary>
    Function insertsundrydetails(ByVal id As String, ByVal name As String, ByVal bal As Double, ByVal type As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into sundry_details(id,name,bal,type)values(@id,@name,@bal,@type)", con1, trans)
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@bal", SqlDbType.Money, 100).Value = bal
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        i = cmd.ExecuteNonQuery
        Return i
    End Function

    ''' <summary>
    ''' Same as insertsundrydetails but also stores CustID on the new row.
    ''' </summary>
    Function insertsundrydetailsSales(ByVal id As String, ByVal name As String, ByVal bal As Double, ByVal type As String, ByVal CustID As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into sundry_details(id,name,bal,type,CustID)values(@id,@name,@bal,@type,@CustID)", con1, trans)
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@bal", SqlDbType.Money, 100).Value = bal
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        cmd.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustID
        i = cmd.ExecuteNonQuery
        Return i
    End Function

    ''' <summary>
    ''' Inserts a party with a credit limit on this class's own connection, so it is not part of any
    ''' caller transaction and is committed as soon as it runs.
    ''' </summary>
    Function insertsundrydetails1(ByVal id As String, ByVal name As String, ByVal bal As Double, ByVal type As String, ByVal creditlimit As Double) As Integer
        Dim cmd As New SqlCommand("insert into sundry_details(id,name,bal,type,creditlimit)values(@id,@name,@bal,@type,@creditlimit)", cn.sqlcon)
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@bal", SqlDbType.Money, 100).Value = bal
        cmd.Parameters.Add("@creditlimit", SqlDbType.Money, 100).Value = creditlimit
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        cn.sqlcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Finds the active row by id and type and rewrites both its balance and its name, so a rename
    ''' keeps the same id.
    ''' </summary>
    Function modifysundrydetails(ByVal id As String, ByVal name As String, ByVal bal As Double, ByVal type As String) As Integer
        Dim cmd As New SqlCommand("update sundry_details set bal=@bal,name=@name where id=@id and type=@type and status=0", cn.sqlcon)
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@bal", SqlDbType.Money, 100).Value = bal
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        cn.sqlcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Matches by slno, the value the loaddgv methods return in their third column, so a row picked
    ''' from one of those grids can have its balance and credit limit changed directly.
    ''' </summary>
    Function modify(ByVal slno As Integer, ByVal bal As Double, ByVal type As String, ByVal creditlimit As Double) As Integer
        Dim cmd As New SqlCommand("update sundry_details set bal=@bal,creditlimit=@creditlimit where slno=@slno and type=@type and status=0", cn.sqlcon)
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
        cmd.Parameters.Add("@bal", SqlDbType.Money, 100).Value = bal
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        cmd.Parameters.Add("@creditlimit", SqlDbType.Money, 500).Value = creditlimit
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        cn.sqlcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Matches on name and type rather than id, so every active row sharing that name and type
    ''' receives the new balance; it runs in the caller's transaction.
    ''' </summary>
    Function modifysundrydetailswithoutid(ByVal id As String, ByVal name As String, ByVal bal As Double, ByVal type As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update sundry_details set bal=@bal where name=@name and type=@type and status=0", con1, trans)
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@bal", SqlDbType.Money, 100).Value = bal
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        i = cmd.ExecuteNonQuery
        Return i
    End Function

    ''' <summary>
    ''' Name-matched update like modifysundrydetailswithoutid that also overwrites CustID on each
    ''' matched row.
    ''' </summary>
    Function modifysundrydetailsSales(ByVal id As String, ByVal name As String, ByVal bal As Double, ByVal type As String, ByVal CustID As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update sundry_details set bal=@bal,CustID=@CustID where name=@name and type=@type and status=0", con1, trans)
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@bal", SqlDbType.Money, 100).Value = bal
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        cmd.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustID
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Sales counterpart of insertpurchaseaccounts, also marking the new row with sstatus 1 and
    ''' returning the number of rows inserted.
    ''' </summary>
    Function insertsalesaccounts(ByVal customer As String, ByVal balance As String, Optional ByVal typ As Integer = 0) As Integer
        qry = "insert into salesaccounts(distributer,actualamt,sstatus,typ) values(@customer,@balance,1,@typ)"
        Dim cmd As New SqlCommand(qry, cn.sqlcon())
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        cmd.Parameters.Add("@balance", SqlDbType.Money, 100).Value = balance
        cmd.Parameters.Add("@typ", SqlDbType.Money, 100).Value = typ
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        cn.sqlcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Sets actualamt on every active salesaccounts row for the customer; the return value counts
    ''' how many rows changed.
    ''' </summary>
    Function modifysalesaccounts(ByVal customer As String, ByVal balance As String) As Integer
        qry = "update salesaccounts set actualamt=@balamt where distributer=@customer and status=0"
        Dim cmd As New SqlCommand(qry, cn.sqlcon())
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        cmd.Parameters.Add("@balamt", SqlDbType.Money, 100).Value = balance
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        cn.sqlcon.Close()
        Return i
    End Function

    'Pmt_Creditor
    Function modifyPmt_Creditor(ByVal customer As String, ByVal balance As String) As Integer
        ' Runs the same statement as modifypurchaseaccounts, updating every active
        ' purchaseaccounts row whose distributer equals customer.
        qry = "update purchaseaccounts set actualamt=@balamt where distributer=@customer and status=0"
        Dim cmd As New SqlCommand(qry, cn.sqlcon())
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        cmd.Parameters.Add("@balamt", SqlDbType.Money, 100).Value = balance
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        cn.sqlcon.Close()
        Return i
    End Function

    'Rct_Debtor
    Function modifyRct_Debtor(ByVal customer As String, ByVal balance As String) As Integer
        ' Runs the same statement as modifysalesaccounts on salesaccounts.
        qry = "update salesaccounts set actualamt=@balamt where distributer=@customer and status=0"
        Dim cmd As New SqlCommand(qry, cn.sqlcon())
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        cmd.Parameters.Add("@balamt", SqlDbType.Money, 100).Value = balance
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        cn.sqlcon.Close()
        Return i
    End Function


    ''' <summary>
    ''' Returns the sstatus of the dealer's newest purchaseaccounts row, or an empty string when
    ''' there is none.
    ''' </summary>
    Function fetchsstatuspurchaseaccounts(ByVal name As String) As String
        Dim sta As String = ""
        ' The subquery takes the highest slno for the dealer over all rows, and status=0 is tested
        ' only on that row, so if the newest row is not active the result is empty even when older
        ' active rows exist; e.g. slno 7 active and slno 9 inactive gives an empty string.
        qry = "select sstatus from purchaseaccounts where distributer=@name and slno=(select max(slno) from purchaseaccounts where distributer=@name) and status=0"
        Dim cmd As New SqlCommand(qry, cn.sqlcon())
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        Dim rd As SqlDataReader
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        rd = cmd.ExecuteReader
        ' The HasRows test is not needed for the loop, since Read on an empty reader is already
        ' False; sta keeps its empty default either way.
        If rd.HasRows Then
            While rd.Read
                sta = rd.Item(0)
            End While
        End If
        rd.Close()
        cn.sqlcon.Close()
        Return sta
    End Function

    ''' <summary>
    ''' Differs from the purchase version because status=0 sits inside the subquery, so it returns
    ''' the sstatus of the newest active row; with slno 7 active and slno 9 inactive it reads row 7.
    ''' </summary>
    Function fetchsstatussalesaccounts(ByVal name As String) As String
        Dim sta As String = ""
        ' The outer query does not repeat the status filter, but the slno it targets comes from an
        ' active row.
        qry = "select sstatus from salesaccounts where distributer=@name and slno=(select max(slno) from salesaccounts where distributer=@name and status=0) "
        Dim cmd As New SqlCommand(qry, cn.sqlcon())
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        Dim rd As SqlDataReader
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        rd = cmd.ExecuteReader
        If rd.HasRows Then
            While rd.Read
                sta = rd.Item(0)
            End While
        End If
        rd.Close()
        cn.sqlcon.Close()
        Return sta
    End Function

    ''' <summary>
    ''' Grid data for Creditor parties with a non-zero balance, sorted by name, in the column order
    ''' name, bal, slno, creditlimit that the modify method's slno argument relies on.
    ''' </summary>
    Function loaddgvfrompurchaseaccounts() As DataTable
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim qry = "select name,bal,slno,creditlimit from sundry_details where status=0 and  bal<>0 and type=@type order by name asc"
        da = New SqlDataAdapter(qry, cn.sqlcon)
        da.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Creditor"
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        da.Fill(dt)
        cn.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' LIKE uses the text exactly as given, so the caller must add wildcards: "ab%" lists names
    ''' starting with ab, while plain "ab" matches only the exact name.
    ''' </summary>
    Function loaddgvbyitemfrompurchaseaccounts(ByVal name As String) As DataTable
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim qry = "select name,bal,slno,creditlimit from sundry_details where status=0 and name like @name and type=@type and bal <> 0 order by name asc"
        da = New SqlDataAdapter(qry, cn.sqlcon)
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        da.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Creditor"
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        da.Fill(dt)
        cn.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Like loaddgvbyitemfrompurchaseaccounts but for type Pmt_Creditor, and it has no bal&lt;&gt;0
    ''' filter, so parties with a zero balance are listed too.
    ''' </summary>
    Function loaddgvbyitemfromPmtCreditors(ByVal name As String) As DataTable
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim qry = "select name,bal,slno,creditlimit from sundry_details where status=0 and name like @name and type=@type  order by name asc"
        da = New SqlDataAdapter(qry, cn.sqlcon)
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        da.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Pmt_Creditor"
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        da.Fill(dt)
        cn.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Debtor search by name pattern; unlike loaddgvfromsalesaccounts it keeps rows whose balance
    ''' is zero.
    ''' </summary>
    Function loaddgvbyitemfromsalesaccounts(ByVal name As String) As DataTable
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim qry = "select name,bal,slno,creditlimit from sundry_details where status=0 and name like @name and type=@type order by name asc"
        da = New SqlDataAdapter(qry, cn.sqlcon)
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        da.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Debtor"
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        da.Fill(dt)
        cn.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Same name-pattern search for type Rct_Debtor, also including zero balances.
    ''' </summary>
    Function loaddgvbyRct_Debtors(ByVal name As String) As DataTable
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim qry = "select name,bal,slno,creditlimit from sundry_details where status=0 and name like @name and type=@type order by name asc"
        da = New SqlDataAdapter(qry, cn.sqlcon)
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        da.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Rct_Debtor"
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        da.Fill(dt)
        cn.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Reads bal from purchase_accounts for one slno; if no active row matches, the loop never runs
    ''' and the result is 0.
    ''' </summary>
    Function loadlastbalancefrompurchaseaccounts(ByVal slno As Integer) As Double
        Dim bal As Double
        qry = "select bal from purchase_accounts where slno=@slno and status=0 "
        Dim cmd As New SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
        Dim rd As SqlDataReader
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        rd = cmd.ExecuteReader
        While rd.Read
            bal = rd.Item(0)
        End While
        rd.Close()
        cn.sqlcon.Close()
        Return bal
    End Function
    ''' <summary>
    ''' Full Debtor list with a non-zero balance, sorted by name, feeding the same column layout as
    ''' the Creditor grid.
    ''' </summary>
    Function loaddgvfromsalesaccounts() As DataTable
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim qry = "select name,bal,slno,creditlimit from sundry_details where status=0 and  bal<>0 and type=@type order by name asc"
        da = New SqlDataAdapter(qry, cn.sqlcon)
        da.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Debtor"
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        da.Fill(dt)
        cn.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Reads bal from sales_accounts for one slno, returning 0 when no active row matches.
    ''' </summary>
    Function loadlastbalancefromsalesaccounts(ByVal slno As Integer) As Double
        Dim bal As Double
        qry = "select bal from sales_accounts where slno=@slno and status=0 "
        Dim cmd As New SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
        Dim rd As SqlDataReader
        If (cn.sqlcon.State = ConnectionState.Closed) Then
            cn.sqlcon.Open()
        End If
        rd = cmd.ExecuteReader
        While rd.Read
            bal = rd.Item(0)
        End While
        rd.Close()
        cn.sqlcon.Close()
        Return bal
    End Function

End Class
