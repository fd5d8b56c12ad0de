' Gathers the figures for a dealer register from SQL Server: company details, machine counts for
' stock, purchases and sales, and invoice lists for dispatches. Every method uses the single
' connection held in con. It opens that connection only if it is closed, runs one parameterised
' query, then closes it before returning, so calls on one instance must not overlap. Scalar
' methods read the single aggregate row and turn a NULL result into zero. Sales and purchases are
' split by matching s_choice against "Local" or "Other State", and stock is split by stocktype
' being NULL or "MF".
Imports System.Data.SqlClient
Public Class dealerregister
    ''' <summary>
    ''' Shared by every method; each method opens and closes con.sqlcon itself rather than keeping
    ''' it open between calls.
    ''' </summary>
    Dim con As connectionclass
    Public Sub New()
        con = New connectionclass
    End Sub
    Public Function fetchcompany() As DataTable
        ' Only rows with status 0 are returned, and callers receive the columns in the order
        ' listed here.
        Dim sql As New SqlDataAdapter("Select company,regaddress,dealershipno,issuedate,wmmlno,repairno from company_master where status=0", con.sqlcon)
        Dim dt As New DataTable
        ' The connection is opened only when closed, because opening an already open connection
        ' would throw.
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        sql.Fill(dt)
        ' The connection is closed even if it was already open before this call, so a caller
        ' cannot rely on it staying open.
        con.sqlcon.Close()
        Return dt
    End Function
    Public Function fetchstock(ByVal fdate As Date) As Double
        Dim count As Double
        Dim stock As SqlCommand
        ' Counts unsold rows whose pdate is strictly before fdate and whose stocktype is NULL. A
        ' machine with pdate equal to fdate, or with stocktype "MF", is left out.
        stock = New SqlCommand("Select count(slno) from machine_stock where status=0 and soldstatus=0 and pdate<@fdate and stocktype IS NULL ", con.sqlcon)
        ' The size argument has no effect for a DateTime parameter; only the type and value
        ' matter.
        stock.Parameters.Add("@fdate", SqlDbType.DateTime, 50).Value = fdate
        Dim sqlr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        sqlr = stock.ExecuteReader
        While sqlr.Read
            ' An aggregate query returns exactly one row, so the loop body runs once. COUNT over
            ' no matching rows yields 0 rather than NULL, so this branch is only a guard.
            If sqlr(0) Is DBNull.Value Then
                count = 0
            Else
                ' The integer count is widened to Double by implicit conversion.
                count = sqlr(0)
            End If
        End While
        sqlr.Close()
        con.sqlcon.Close()
        Return count
    End Function
    Public Function fetchstock_manufacturer(ByVal fdate As Date) As Double
        Dim count As Double
        Dim stock As SqlCommand
        ' Mirrors fetchstock with stocktype "MF" instead of NULL. Adding the two results gives the
        ' unsold count over both stock types, but stock with any other stocktype value is excluded
        ' from both.
        stock = New SqlCommand("Select count(slno) from machine_stock where status=0 and soldstatus=0 and pdate<@fdate and stocktype=@stocktype ", con.sqlcon)
        stock.Parameters.Add("@fdate", SqlDbType.DateTime, 50).Value = fdate
        stock.Parameters.Add("@stocktype", SqlDbType.VarChar, 100).Value = "MF"
        Dim sqlr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        sqlr = stock.ExecuteReader
        While sqlr.Read
            If sqlr(0) Is DBNull.Value Then
                count = 0
            Else
                count = sqlr(0)
            End If
        End While
        sqlr.Close()
        con.sqlcon.Close()
        Return count
    End Function
    Public Function fetchtotalpurchase_local(ByVal fdate As Date, ByVal tdate As Date) As Double
        Dim count As Double
        Dim stock As SqlCommand
        ' Sums the count column, so one purchase row can add several machines. SUM over no rows is
        ' NULL, and the DBNull branch below turns that into 0. BETWEEN includes both ends. If
        ' pdate holds a time of day and tdate is at midnight, purchases later on the tdate day are
        ' excluded.
        stock = New SqlCommand("Select sum(count) from MECHINE_PURCHASE_MASTER where status=0  and pdate between @fdate and @tdate and s_choice=@s_choice", con.sqlcon)
        stock.Parameters.Add("@fdate", SqlDbType.DateTime, 50).Value = fdate
        stock.Parameters.Add("@tdate", SqlDbType.DateTime, 50).Value = tdate
        stock.Parameters.Add("@s_choice", SqlDbType.VarChar, 500).Value = "Local"
        Dim sqlr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        sqlr = stock.ExecuteReader
        While sqlr.Read
            If sqlr(0) Is DBNull.Value Then
                count = 0
            Else
                count = sqlr(0)
            End If
        End While
        sqlr.Close()
        con.sqlcon.Close()
        Return count
    End Function
    Public Function fetchtotal_manufactured(ByVal fdate As Date, ByVal tdate As Date) As Double
        Dim count As Double
        Dim stock As SqlCommand
        ' Counts manufactured stock rows dated within the range whether sold or not, because
        ' soldstatus is not tested here.
        stock = New SqlCommand("Select count(slno) from machine_stock where status=0  and pdate between @fdate and @tdate and stocktype=@stocktype", con.sqlcon)
        stock.Parameters.Add("@fdate", SqlDbType.DateTime, 50).Value = fdate
        stock.Parameters.Add("@tdate", SqlDbType.DateTime, 50).Value = tdate
        stock.Parameters.Add("@stocktype", SqlDbType.VarChar, 500).Value = "MF"
        Dim sqlr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        sqlr = stock.ExecuteReader
        While sqlr.Read
            If sqlr(0) Is DBNull.Value Then
                count = 0
            Else
                count = sqlr(0)
            End If
        End While
        sqlr.Close()
        con.sqlcon.Close()
        Return count
    End Function
    Public Function fetchtotalpurchase_other(ByVal fdate As Date, ByVal tdate As Date) As Double
        Dim count As Double
        Dim stock As SqlCommand
        ' Same query as fetchtotalpurchase_local, with s_choice set to "Other State".
        stock = New SqlCommand("Select sum(count) from MECHINE_PURCHASE_MASTER where status=0  and pdate between @fdate and @tdate and s_choice=@s_choice", con.sqlcon)
        stock.Parameters.Add("@fdate", SqlDbType.DateTime, 50).Value = fdate
        stock.Parameters.Add("@tdate", SqlDbType.DateTime, 50).Value = tdate
        stock.Parameters.Add("@s_choice", SqlDbType.VarChar, 500).Value = "Other State"
        Dim sqlr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        sqlr = stock.ExecuteReader
        While sqlr.Read
            If sqlr(0) Is DBNull.Value Then
                count = 0
            Else
                count = sqlr(0)
            End If
        End While
        sqlr.Close()
        con.sqlcon.Close()
        Return count
    End Function
    Public Function fetchtotalsale_local(ByVal fdate As Date, ByVal tdate As Date) As Double
        Dim count As Double
        Dim stock As SqlCommand
        ' Each sale detail is joined to stock on company, model and meslno, and only stock with a
        ' NULL stocktype is kept. Each matching stock row adds one to the count, so a sale that
        ' matches two stock rows counts as two.
        stock = New SqlCommand("Select count(a.slno) from machine_sale_details a,machine_stock b where a.status=0 and b.status=0  and a.saledate between @fdate and @tdate and a.s_choice=@s_choice and a.company=b.company and a.model=b.model and a.meslno=b.meslno and b.stocktype IS NULL", con.sqlcon)
        stock.Parameters.Add("@fdate", SqlDbType.DateTime, 50).Value = fdate
        stock.Parameters.Add("@tdate", SqlDbType.DateTime, 50).Value = tdate
        stock.Parameters.Add("@s_choice", SqlDbType.VarChar, 500).Value = "Local"
        Dim sqlr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        sqlr = stock.ExecuteReader
        While sqlr.Read
            If sqlr(0) Is DBNull.Value Then
                count = 0
            Else
                count = sqlr(0)
            End If
        End While
        sqlr.Close()
        con.sqlcon.Close()
        Return count
    End Function
    Public Function fetchtotalsale_local1(ByVal fdate As Date, ByVal tdate As Date) As Double
        Dim count As Double
        Dim stock As SqlCommand
        ' Same join as fetchtotalsale_local, restricted to stock with stocktype "MF" instead of
        ' NULL.
        stock = New SqlCommand("Select count(a.slno) from machine_sale_details a,machine_stock b where a.status=0 and b.status=0  and a.saledate between @fdate and @tdate and a.s_choice=@s_choice and a.company=b.company and a.model=b.model and a.meslno=b.meslno and b.stocktype=@stocktype", con.sqlcon)
        stock.Parameters.Add("@fdate", SqlDbType.DateTime, 50).Value = fdate
        stock.Parameters.Add("@tdate", SqlDbType.DateTime, 50).Value = tdate
        stock.Parameters.Add("@s_choice", SqlDbType.VarChar, 500).Value = "Local"
        stock.Parameters.Add("@stocktype", SqlDbType.VarChar, 500).Value = "MF"
        Dim sqlr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        sqlr = stock.ExecuteReader
        While sqlr.Read
            If sqlr(0) Is DBNull.Value Then
                count = 0
            Else
                count = sqlr(0)
            End If
        End While
        sqlr.Close()
        con.sqlcon.Close()
        Return count
    End Function
    Public Function fetchtotalsale_other(ByVal fdate As Date, ByVal tdate As Date) As Double
        Dim count As Double
        Dim stock As SqlCommand
        ' Same as fetchtotalsale_local but for "Other State" sales, again counting only stock with
        ' a NULL stocktype.
        stock = New SqlCommand("Select count(a.slno) from machine_sale_details a,machine_stock b where a.status=0 and b.status=0  and a.saledate between @fdate and @tdate and a.s_choice=@s_choice and a.company=b.company and a.model=b.model and a.meslno=b.meslno and b.stocktype IS NULL", con.sqlcon)
        stock.Parameters.Add("@fdate", SqlDbType.DateTime, 50).Value = fdate
        stock.Parameters.Add("@tdate", SqlDbType.DateTime, 50).Value = tdate
        stock.Parameters.Add("@s_choice", SqlDbType.VarChar, 500).Value = "Other State"
        Dim sqlr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        sqlr = stock.ExecuteReader
        While sqlr.Read
            If sqlr(0) Is DBNull.Value Then
                count = 0
            Else
                count = sqlr(0)
            End If
        End While
        sqlr.Close()
        con.sqlcon.Close()
        Return count
    End Function
    Public Function fetchtotalsale_local_dispatch(ByVal fdate As Date, ByVal tdate As Date) As DataTable
        ' CONVERT style 113 produces the day, abbreviated month, year and time. VARCHAR(11) cuts
        ' the result to the day, month and four-digit year. The converted column has no alias, so
        ' callers should read it by position rather than by name.
        Dim sql As New SqlDataAdapter("Select invoiceno,CONVERT(VARCHAR(11), saledate,113) from machine_sale_master where status=0  and saledate between @fdate and @tdate and s_choice=@s_choice", con.sqlcon)
        sql.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 50).Value = fdate
        sql.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 50).Value = tdate
        sql.SelectCommand.Parameters.Add("@s_choice", SqlDbType.VarChar, 500).Value = "Local"
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        sql.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    Public Function fetchtotalsale_other_dispatch(ByVal fdate As Date, ByVal tdate As Date) As DataTable
        ' Same as the local dispatch list, with the state column added as the third field for
        ' out-of-state sales.
        Dim sql As New SqlDataAdapter("Select invoiceno,CONVERT(VARCHAR(11), saledate,113),state from machine_sale_master where status=0  and saledate between @fdate and @tdate and s_choice=@s_choice", con.sqlcon)
        sql.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 50).Value = fdate
        sql.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 50).Value = tdate
        sql.SelectCommand.Parameters.Add("@s_choice", SqlDbType.VarChar, 500).Value = "Other State"
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        sql.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

End Class
