' Reads and writes installment and balance records in a SQL Server database, one query per method.
' Each method builds a command or data adapter on the one connection held in con, opens it if it
' is closed, runs a single statement and in most paths closes it again before returning. Loader
' methods return DataTables or an ArrayList for grids and pick-lists, while insert, update and
' truncate methods return the count from ExecuteNonQuery. The fields qry and i are scratch space
' overwritten by every call, so concurrent calls on one instance would overwrite each other's
' values.
Imports System.Data
Imports System.Data.SqlClient
Public Class balanceclass
    ''' <summary>
    ''' The single connection every method uses; methods open sqlcon only when it reports Closed, so
    ''' a connection that is already open is reused rather than opened again.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Holds the SQL text of the current call; each method overwrites it, and nothing reads it
    ''' across calls.
    ''' </summary>
    Dim qry As String
    ''' <summary>
    ''' Row count from the most recent ExecuteNonQuery, shared by several methods and handed back as
    ''' their result.
    ''' </summary>
    Dim i As Integer

    ''' <summary>
    ''' Adds one weekly plan row to balancepaymentdetails and returns the rows inserted, 1 on
    ''' success. Declared without a return type, so the count comes back as Object. payday is bound
    ''' as VarChar text here, whereas insertbalancedetailsmonthly binds it as DateTime.
    ''' </summary>
    Function insertbalancedetailsweekly(ByVal invoiceno As String, ByVal customer As String, ByVal totalamt As Double, ByVal noofpay As Integer, ByVal paymode As String, ByVal amt As Double, ByVal maxtime As Date, ByVal payday As String, ByVal executive As String)
        qry = "insert into balancepaymentdetails(invoiceno,customer,totalamt,noofpay,paymode,amt,maxtime,payday,executive)values(@invoiceno,@customer,@totalamt,@noofpay,@paymode,@amt,@maxtime,@payday,@executive)"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        ' SqlClient matches parameters by name, so adding them in a different order from the
        ' column list has no effect.
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        cmd.Parameters.Add("@executive", SqlDbType.VarChar, 500).Value = executive
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        cmd.Parameters.Add("@totalamt", SqlDbType.Money, 100).Value = totalamt
        cmd.Parameters.Add("@noofpay", SqlDbType.Int, 100).Value = noofpay
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = paymode
        cmd.Parameters.Add("@payday", SqlDbType.VarChar, 500).Value = payday
        cmd.Parameters.Add("@amt", SqlDbType.Money, 100).Value = amt
        cmd.Parameters.Add("@maxtime", SqlDbType.DateTime, 100).Value = maxtime
        ' Opening only when Closed avoids the InvalidOperationException that Open raises on a
        ' connection that is already open.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Empties balance_printing, the table that insertbalance_printing fills; truncate does not
    ''' report a per-row count, so the returned value is not the number of rows removed.
    ''' </summary>
    Function truncatebalanceprinting() As Integer
        Dim cmd As New SqlCommand("truncate table balance_printing", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' The same insert as the weekly version, except that payday is bound as DateTime; this method
    ''' also returns the count as Object.
    ''' </summary>
    Function insertbalancedetailsmonthly(ByVal invoiceno As String, ByVal customer As String, ByVal totalamt As Double, ByVal noofpay As Integer, ByVal paymode As String, ByVal amt As Double, ByVal maxtime As Date, ByVal payday As Date, ByVal executive As String)
        qry = "insert into balancepaymentdetails(invoiceno,customer,totalamt,noofpay,paymode,amt,maxtime,payday,executive)values(@invoiceno,@customer,@totalamt,@noofpay,@paymode,@amt,@maxtime,@payday,@executive)"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        cmd.Parameters.Add("@executive", SqlDbType.VarChar, 500).Value = executive
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        cmd.Parameters.Add("@totalamt", SqlDbType.Money, 100).Value = totalamt
        cmd.Parameters.Add("@noofpay", SqlDbType.Int, 100).Value = noofpay
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = paymode
        cmd.Parameters.Add("@payday", SqlDbType.DateTime, 100).Value = payday
        cmd.Parameters.Add("@amt", SqlDbType.Money, 100).Value = amt
        cmd.Parameters.Add("@maxtime", SqlDbType.DateTime, 100).Value = maxtime
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Lists open weekly plans that still owe money: balance_payment rows joined to sundry_details
    ''' on customer name, both with status 0 and with a sundry balance above zero.
    ''' </summary>
    Function loaddgvbyweekly() As DataTable
        Dim dt As New DataTable
        ' The b.name=s.name predicate is the join condition of this comma join, so a name that
        ' appears twice in sundry_details produces duplicate grid rows.
        qry = "select b.executive,b.name,s.bal,b.installamt,b.payday from balance_payment b,sundry_details s where b.paymode=@paymode and b.name=s.name and b.status=0  and s.status=0 and s.bal>0"
        Dim da As New SqlDataAdapter(qry, con.sqlcon)
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = "Weekly"
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' The same weekly list narrowed to one payday value, which is compared as exact text.
    ''' </summary>
    Function loaddgvbyweekday(ByVal payday As String) As DataTable
        Dim dt As New DataTable
        qry = "select b.executive,b.name,s.bal,b.installamt,b.payday from balance_payment b,sundry_details s where b.paymode=@paymode and b.payday=@payday and b.name=s.name and b.status=0  and s.status=0 and s.bal>0"
        Dim da As New SqlDataAdapter(qry, con.sqlcon)
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = "Weekly"
        da.SelectCommand.Parameters.Add("@payday", SqlDbType.VarChar, 500).Value = payday
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' The same weekly list narrowed to a single executive.
    ''' </summary>
    Function loaddgvbyweeklyexecutive(ByVal executive As String) As DataTable
        Dim dt As New DataTable
        qry = "select b.executive,b.name,s.bal,b.installamt,b.payday from balance_payment b,sundry_details s where b.paymode=@paymode and b.executive=@executive and b.name=s.name and b.status=0  and s.status=0 and s.bal>0"
        Dim da As New SqlDataAdapter(qry, con.sqlcon)
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = "Weekly"
        da.SelectCommand.Parameters.Add("@executive", SqlDbType.VarChar, 500).Value = executive
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Monthly counterpart of loaddgvbyweekly; only the paymode literal differs.
    ''' </summary>
    Function loaddgvbymonthly() As DataTable
        Dim dt As New DataTable
        qry = "select b.executive,b.name,s.bal,b.installamt,b.payday from balance_payment b,sundry_details s where b.paymode=@paymode  and b.name=s.name and b.status=0  and s.status=0 and s.bal>0"
        Dim da As New SqlDataAdapter(qry, con.sqlcon)
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = "Monthly"
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' The monthly list narrowed to a single executive.
    ''' </summary>
    Function loaddgvbymonthlyexecutive(ByVal executive As String) As DataTable
        Dim dt As New DataTable
        qry = "select b.executive,b.name,s.bal,b.installamt,b.payday from balance_payment b,sundry_details s where b.paymode=@paymode  and b.executive=@executive and b.name=s.name and b.status=0  and s.status=0 and s.bal>0"
        Dim da As New SqlDataAdapter(qry, con.sqlcon)
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = "Monthly"
        da.SelectCommand.Parameters.Add("@executive", SqlDbType.VarChar, 500).Value = executive
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Computes what is still owed per group of open salesaccounts rows, grouped by invoiceno,
    ''' executive, id, amt and payday. For example, a group with totamt 500 and 0 and paidamt 0 and
    ''' 200 shows 300. The difference column has no alias, so the DataTable gives it a generated
    ''' name.
    ''' </summary>
    Function loaddgvbyall() As DataTable
        Dim dt As New DataTable
        qry = "select invoiceno,executive,id,sum(totamt)-sum(paidamt),amt,payday from salesaccounts where status=0 group by invoiceno,executive,id,amt,payday"
        Dim da As New SqlDataAdapter(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' The same grouping, with rows filtered to one executive before they are grouped.
    ''' </summary>
    Function loaddgvbyallexecutive(ByVal executive As String) As DataTable
        Dim dt As New DataTable
        qry = "select invoiceno,executive,id,sum(totamt)-sum(paidamt),amt,payday from salesaccounts where status=0 and executive=@executive  group by invoiceno,executive,id,amt,payday"
        Dim da As New SqlDataAdapter(qry, con.sqlcon)
        da.SelectCommand.Parameters.Add("@executive", SqlDbType.VarChar, 500).Value = executive
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Weekly rows of balancepaymentdetails with status 0, showing the remaining totalamt next to
    ''' the installment amt.
    ''' </summary>
    Public Function balancefeesloadbyweekly() As DataTable
        Dim dt As New DataTable
        qry = "select invoiceno,customer,totalamt,amt,payday from balancepaymentdetails where status=0 and paymode=@paymode"
        Dim da As New SqlDataAdapter(qry, con.sqlcon)
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = "Weekly"
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Deducts a received amount from the stored total of every open row that matches both invoice
    ''' and customer. For example, a totalamt of 1200 with amt 200 becomes 1000. Returns the number
    ''' of rows changed, which is 0 when nothing matched.
    ''' </summary>
    Function setbalancepaymentdetails(ByVal invoiceno As String, ByVal customer As String, ByVal amt As Double) As Integer
        Dim dt As New DataTable
        qry = "update balancepaymentdetails set totalamt=totalamt-@amt where invoiceno=@invoiceno and customer=@customer and status=0"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@amt", SqlDbType.Money, 100).Value = amt
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Returns every open row of balancepaymentdetails whatever its paymode, because the query text
    ''' has no paymode condition.
    ''' </summary>
    Public Function balancefeesloadbymonthly() As DataTable
        Dim dt As New DataTable
        qry = "select invoiceno,customer,totalamt,amt,payday from balancepaymentdetails where status=0"
        Dim da As New SqlDataAdapter(qry, con.sqlcon)
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = "Monthly"
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Returns 1 when the first open balance_payment row for the invoice and customer has a pdate
    ''' whose text form contains the given month and year, otherwise 0.
    ''' </summary>
    Public Function balancepaymentcheck(ByVal invoiceno As String, ByVal customer As String, ByVal year As String, ByVal month As String) As Integer
        Dim chk As Integer = 0
        qry = "select pdate from balance_payment where invoiceno=@invoiceno and customer=@customer and status=0"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            ' Characters 3 to 5 of the date text are compared with month and characters 7 to 10
            ' with year. The test therefore depends on the current culture's date format, and text
            ' shorter than 11 characters throws ArgumentOutOfRangeException.
            If dr(0).ToString.Substring(3, 3) = month And dr(0).ToString.Substring(7, 4) = year Then
                chk = 1
            End If
            ' Because the method closes and returns inside the loop, only the first row is
            ' examined; with no rows the function ends without a Return and yields 0.
            dr.Close()
            con.sqlcon.Close()
            Return chk
        End While
    End Function
    ''' <summary>
    ''' Returns the pdate of the customer's single open balance_payment row. The subquery must yield
    ''' at most one slno; more than one makes SQL Server raise an error, which the empty Catch
    ''' swallows, so the function returns the default Date. No matching row also gives the default
    ''' Date.
    ''' </summary>
    Public Function getlastpayday(ByVal customer As String) As Date
        Dim pdate As Date
        Try
            qry = "select pdate from balance_payment where slno=(select slno from balance_payment where customer=@customer and status=0)"
            Dim cmd As New SqlCommand(qry, con.sqlcon)
            cmd.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
            Dim dr As SqlDataReader = cmd.ExecuteReader
            While dr.Read
                pdate = dr(0)
            End While
            dr.Close()
            con.sqlcon.Close()
            Return pdate
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Text counterpart of getlastpayday for the payday column, but without a Try, so a subquery
    ''' that returns several rows throws to the caller; when no row matches, the result is Nothing.
    ''' </summary>
    Public Function getlastpayday1(ByVal customer As String) As String
        qry = "select payday from balance_payment where slno=(select slno from balance_payment where customer=@customer and status=0)"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        Dim dr As SqlDataReader = cmd.ExecuteReader
        Dim payday As String
        While dr.Read
            payday = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return payday

    End Function
    ''' <summary>
    ''' Applies the same month and year text test as balancepaymentcheck, keyed on the customer's
    ''' single open balance_payment row, and opens the connection first. The subquery rules
    ''' described for getlastpayday apply here too.
    ''' </summary>
    Function checkmonthlypayment(ByVal customer As String, ByVal year As String, ByVal month As String) As Integer
        Dim chk As Integer = 0
        qry = "select pdate from balance_payment where slno=(select slno from balance_payment where customer=@customer and status=0)"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            ' Uses the same index-based slicing of the date text, with the same format dependence
            ' and the same length requirement.
            If dr(0).ToString.Substring(3, 3) = month And dr(0).ToString.Substring(7, 4) = year Then
                chk = 1
            End If
            ' Only the first row is checked; with no rows the function ends without a Return and
            ' yields 0.
            dr.Close()
            con.sqlcon.Close()
            Return chk
        End While
    End Function
    ''' <summary>
    ''' Records one payment row in salesaccounts, writing purchase_no into the invoiceno column;
    ''' returns the number of rows inserted.
    ''' </summary>
    Function insertsalesaccount(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String) As Integer
        Dim cmd As New SqlCommand("insert into salesaccounts(invoiceno,paydate,distributer,actualamt,mode,camt,cno,chdate,paidamt,bank)values(@purchase_no,@paydate,@distributer,@actualamt,@mode,@camt,@cno,@chdate,@paidamt,@bank)", con.sqlcon)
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
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim r As Integer = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return r
    End Function
    ''' <summary>
    ''' Adds a balance_payment row that stores the sale date as pdate. payday arrives as text but is
    ''' bound as BigInt, so SqlClient converts it when the command runs. An InvalidCastException
    ''' from that conversion is caught, and result keeps its default of 0.
    ''' </summary>
    Function insertbalance_payment(ByVal invoiceno As String, ByVal custname As String, ByVal saledate As Date, ByVal paidamt As Double, ByVal payday As String) As Integer
        Dim result As Integer
        Try
            Dim cmd As New SqlCommand("insert into balance_payment(invoiceno,customer,pdate,amt,payday)values(@invoiceno,@custname,@saledate,@paidamt,@payday)", con.sqlcon)
            cmd.Parameters.Add("@custname", SqlDbType.VarChar, 300).Value = custname
            cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
            cmd.Parameters.Add("@payday", SqlDbType.BigInt, 300).Value = payday
            cmd.Parameters.Add("@saledate", SqlDbType.DateTime, 300).Value = saledate
            cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            result = cmd.ExecuteNonQuery
            con.sqlcon.Close()
        Catch ex As InvalidCastException

        End Try
        Return result
    End Function
    ''' <summary>
    ''' Adds one row to the print table, pairing a customer's name, balance and installment with the
    ''' company's registered contact details and the customer's own contact details; returns the
    ''' number of rows inserted.
    ''' </summary>
    Function insertbalance_printing(ByVal name As String, ByVal amt As Double, ByVal installamt As Double, ByVal company As String, ByVal regaddress As String, ByVal regphone As String, ByVal regemil As String, ByVal regmobile As String, ByVal address As String, ByVal phone As String, ByVal mobile As String, ByVal email As String) As Integer
        Dim cmd As New SqlCommand("insert into balance_printing(name,amt,installamt,company, regaddress, regphone, regemil, regmobile, address, phone, mobile, email)values(@name,@amt,@installamt,@company, @regaddress, @regphone, @regemil, @regmobile, @address, @phone, @mobile, @email)", con.sqlcon)
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 300).Value = name
        cmd.Parameters.Add("@amt", SqlDbType.Money, 300).Value = amt
        cmd.Parameters.Add("@installamt", SqlDbType.Money, 300).Value = installamt
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 450).Value = company
        cmd.Parameters.Add("@regaddress", SqlDbType.VarChar, 1050).Value = regaddress
        cmd.Parameters.Add("@regphone", SqlDbType.VarChar, 50).Value = regphone
        cmd.Parameters.Add("@regemil", SqlDbType.VarChar, 50).Value = regemil
        cmd.Parameters.Add("@regmobile", SqlDbType.VarChar, 50).Value = regmobile
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 1050).Value = address
        cmd.Parameters.Add("@mobile", SqlDbType.VarChar, 50).Value = mobile
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 50).Value = phone
        cmd.Parameters.Add("@email", SqlDbType.VarChar, 150).Value = email
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim r As Integer = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return r
    End Function
    ''' <summary>
    ''' Reads the sundry balance of an active customer. If several rows match, the last one read
    ''' wins, and with no match the result is 0.
    ''' </summary>
    Function fetchbalance(ByVal customer As String) As Double
        Dim bal As Double
        Dim cmd As New SqlCommand("select bal from sundry_details where name=@customer and status=0", con.sqlcon)
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            bal = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return bal
    End Function
    ''' <summary>
    ''' Builds the executive pick-list from distinct employee names with status 0 whose designation
    ''' equals 'Sales Executive', added in the order the reader returns them.
    ''' </summary>
    Function loadexecutive() As ArrayList
        Dim list As New ArrayList
        Dim cmd As New SqlCommand("SELECT   distinct(empname) FROM service_engineer_details where status=0 and designation='Sales Executive'", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            list.Add(dr(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return list
    End Function
End Class
