' Reads spares purchase records whose status is 0: the distinct distributor names, purchase
' headers within a date range (optionally for one distributor), and the item lines of a single
' purchase. All methods share the sqlcon of one connectionclass instance and open it only when it
' is closed. The header and detail methods return Nothing instead of an empty table when no row is
' found, so callers must check for Nothing.
Imports System
Imports System.Data.SqlClient
Public Class sparespurchasesearchclass
    ''' <summary>
    ''' One connection object per instance, reused by every method.
    ''' </summary>
    Dim con As New connectionclass
    Public Function loaddistributer() As ArrayList
        Dim distra As New ArrayList
        ' Distinct means each distributor name is listed once.
        Dim cmd As New SqlCommand("select Distinct(distributer) from spares_purchase_master where status=0", con.sqlcon)
        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        Do While dr.Read
            distra.Add(dr.Item(0))
        Loop
        dr.Close()
        ' The connection is closed here, so the next call reopens it through the State check.
        con.sqlcon.Close()
        Return distra
    End Function
    Public Function fetchbyall(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dat As New DataTable
        ' BETWEEN includes both ends, so a purchase dated exactly todate is returned.
        Dim adr As New SqlDataAdapter("SELECT     PURCHASENO, BILLNO,pdate, DISTRIBUTER,place, ACTUALPRICE,discount,modeofpayment,checqueno,chdate,camt,nettaxamt, PAIDAMOUNT, BALAMOUNT,remarks,salesman FROM         spares_PURCHASE_MASTER where status=0 and (pdate between @fromdate and @todate)", con.sqlcon)
        adr.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        adr.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adr.Fill(dat)

        ' OrElse reads Rows(0) only when a row exists. Exit Function then returns Nothing.
        If dat.Rows.Count = 0 OrElse dat.Rows(0).Item(0) Is DBNull.Value Then
            Exit Function
        End If

        Return dat
    End Function
    Public Function fetchbydistributer(ByVal fromdate As Date, ByVal todate As Date, ByVal distributer As String) As DataTable
        Dim dat As New DataTable
        Dim adr As New SqlDataAdapter("SELECT     PURCHASENO, BILLNO,pdate, DISTRIBUTER,place, ACTUALPRICE,discount,modeofpayment,checqueno,chdate,camt,nettaxamt, PAIDAMOUNT, BALAMOUNT,remarks,salesman FROM         spares_PURCHASE_MASTER where status=0 and (pdate between @fromdate and @todate) and distributer=@distributer", con.sqlcon)
        adr.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        adr.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        ' The distributor must match exactly, for example a name returned by loaddistributer.
        adr.SelectCommand.Parameters.Add("@distributer", SqlDbType.VarChar, 500).Value = distributer
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adr.Fill(dat)

        If dat.Rows.Count = 0 OrElse dat.Rows(0).Item(0) Is DBNull.Value Then
            Exit Function
        End If

        Return dat
    End Function
    Public Function fetchdetails(ByVal purchaseno As Integer) As DataTable
        Dim dat As New DataTable
        Try
            Dim adr As New SqlDataAdapter("select itemcode,itemname,quantity,purchaseprice, category,subcategory from spares_purchase_details where purchaseno=@purchaseno and status=0", con.sqlcon)
            adr.SelectCommand.Parameters.Add("@purchaseno", SqlDbType.BigInt, 3000).Value = purchaseno

            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            adr.Fill(dat)

            ' There is no row-count check here. With zero rows, Rows(0) throws, the Catch block
            ' swallows the error, and the function returns Nothing.
            If dat.Rows(0).Item(0) Is DBNull.Value Then
                Exit Function
            End If
            Return dat
        Catch ex As Exception

        End Try

    End Function
End Class
