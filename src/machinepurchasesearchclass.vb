' Reads machine purchase headers from MECHINE_PURCHASE_MASTER and their item lines from
' MECHINE_PURCHASE_DETAILS, looking at only rows with status 0. Results come back as DataTables,
' and distributer names come back as an ArrayList. All methods share one connectionclass instance
' made in the constructor. Each method opens the connection only if it is closed, and only
' loaddistributer closes it again.
Imports System.Data.SqlClient
Public Class machinepurchasesearchclass
    Dim con As connectionclass
    Dim qry As String
    Dim i As Integer
    Public Sub New()
        con = New connectionclass
    End Sub
    Public Function fetchbyall(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlDataAdapter
        cmd = New SqlClient.SqlDataAdapter("SELECT     PURCHASENO, BILLNO, PDATE, DISTRIBUTER, place, ACTUALPRICE, discount, modeofpayment, checqueno, chdate, camt, nettaxamt, PAIDAMOUNT, BALAMOUNT, " & _
                     "    REMARKS, SALESMAN, fright FROM         MECHINE_PURCHASE_MASTER WHERE     STATUS = 0 AND pdate between @fromdate and @todate", con.sqlcon)
        ' The value is the date's short string, so any time of day is dropped before SQL Server
        ' converts it back to a DateTime.
        cmd.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 8).Value = fromdate.ToShortDateString
        cmd.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 8).Value = todate.ToShortDateString
        ' Fill leaves a connection open if it was already open, so opening it here keeps it open
        ' after this method returns.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon().Open()
        End If
        cmd.Fill(dt)
        Return dt
    End Function
    Public Function fetchbydistributer(ByVal fromdate As Date, ByVal todate As Date, ByVal distributer As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlDataAdapter
        cmd = New SqlClient.SqlDataAdapter("SELECT     PURCHASENO, BILLNO,pdate, DISTRIBUTER,place, ACTUALPRICE,discount,modeofpayment,checqueno,chdate,camt,nettaxamt, PAIDAMOUNT, BALAMOUNT,remarks,salesman,fright FROM         MECHINE_PURCHASE_MASTER where status=0 and (pdate between @fromdate and @todate)" & _
                                           " and distributer=@distributer", con.sqlcon)
        ' Unlike fetchbyall, the full Date values are sent, including any time part.
        cmd.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        cmd.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        ' This needs an exact match, such as a name returned by loaddistributer.
        cmd.SelectCommand.Parameters.Add("@distributer", SqlDbType.VarChar, 500).Value = distributer
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon().Open()
        End If
        cmd.Fill(dt)
        ' No purchases in the range give an empty table, as fetchbyall does.
        Return dt

    End Function
    Public Function loaddistributer() As ArrayList
        Dim ar As New ArrayList
        Dim dr As SqlDataReader
        ' Distinct returns each distributer name once, and no order is requested.
        Dim cmd As New SqlCommand("select Distinct(distributer) from mechine_purchase_master where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon().Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            ' The raw column value is stored as Object, so a null distributer would be added as
            ' DBNull.
            ar.Add(dr(0))
        End While
        dr.Close()
        ' The reader must be closed before the connection, and closing the connection here means
        ' the next method call reopens it.
        con.sqlcon.Close()
        Return ar
    End Function
    Public Function fetchdetails(ByVal pno As Integer) As DataTable
        ' Any failure is caught and rethrown to the caller.
        Try
            Dim dt As New DataTable
            Dim cmd As SqlDataAdapter
            cmd = New SqlDataAdapter("SELECT  company,  Model,meslno, Price FROM MECHINE_PURCHASE_DETAILS where PurchaseNo=@pno and status=0", con.sqlcon)
            ' The Integer purchase number is sent as BigInt.
            cmd.SelectCommand.Parameters.Add("@pno", SqlDbType.BigInt, 3000).Value = pno
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon().Open()
            End If
            cmd.Fill(dt)
            Return dt
        Catch ex As Exception
            Throw
        End Try

    End Function
    Public Function fetchbypno(ByVal pno As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlDataAdapter
        cmd = New SqlClient.SqlDataAdapter("SELECT     PURCHASENO, BILLNO, PDATE, DISTRIBUTER, place, ACTUALPRICE, discount, modeofpayment, checqueno, chdate, camt, nettaxamt, PAIDAMOUNT, BALAMOUNT, " & _
                                            "    REMARKS, SALESMAN, fright,bank,branch,accno,gtotal  FROM  MECHINE_PURCHASE_MASTER WHERE STATUS = 0 and PURCHASENO=@purchaseno", con.sqlcon)
        ' With Size 8, only the first eight characters of pno are sent.
        cmd.SelectCommand.Parameters.Add("@purchaseno", SqlDbType.VarChar, 8).Value = pno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon().Open()
        End If
        cmd.Fill(dt)
        Return dt
    End Function
End Class
