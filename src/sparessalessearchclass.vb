''' <summary>
''' Searches spare-part sales records whose status is 0: the distinct distributors, the master rows
''' in a date range (optionally for one distributor), and the detail lines of one purchase number. A
''' single connectionclass instance, created in the constructor, supplies the connection for every
''' query. Each method opens that connection only when its state is Closed, then runs a
''' parameterised query. Only loaddistributer closes the connection afterwards.
''' </summary>
Public Class sparessalessearchclass
    Dim con As connectionclass
    Public Sub New()
        con = New connectionclass
    End Sub
    Public Function loaddistributer() As ArrayList
        Dim arr As New ArrayList
        ' Distinct means each distributor name appears once, however many status 0 sales it has.
        Dim MyCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand("select Distinct(distributer) from spares_sales_master where status=0", con.sqlcon())
        Dim MyReader As SqlClient.SqlDataReader

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        MyReader = MyCommand.ExecuteReader()

        While MyReader.Read()
            arr.Add(MyReader.Item(0))
        End While
        ' The reader is closed before the connection it reads through.
        MyReader.Close()
        con.sqlcon.Close()
        Return arr
    End Function
    Public Function fetchbyall(ByVal fromdate As DateTime, ByVal todate As DateTime) As DataTable
        Dim dt As New DataTable
        ' BETWEEN includes both ends, so a todate of midnight leaves out that day's later rows.
        ' For example, a sale at 10:00 on the todate day is not returned.
        Dim da As New SqlClient.SqlDataAdapter("SELECT     PURCHASENO, BILLNO,pdate, DISTRIBUTER,place, ACTUALPRICE,discount,modeofpayment,checqueno,chdate,camt,nettaxamt, PAIDAMOUNT, BALAMOUNT,remarks,salesman,CESS FROM         spares_sales_MASTER where status=0 and (pdate between @fromdate and @todate)", con.sqlcon())
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ' Fill leaves an already-open connection open, so this method returns with the connection
        ' still open.
        da.Fill(dt)
        Return dt
    End Function
    Public Function fetchbydistributer(ByVal fromdate As DateTime, ByVal todate As DateTime, ByVal distributer As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter("SELECT     PURCHASENO, BILLNO,pdate, DISTRIBUTER,place, ACTUALPRICE,discount,modeofpayment,checqueno,chdate,camt,nettaxamt, PAIDAMOUNT, BALAMOUNT,remarks,salesman,CESS FROM         spares_sales_MASTER where status=0 and (pdate between @fromdate and @todate) and distributer=@distributer", con.sqlcon())
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        ' Only exact, case-as-collated matches on the distributer column are returned, within the
        ' same date window as fetchbyall.
        da.SelectCommand.Parameters.Add("@distributer", SqlDbType.VarChar, 500).Value = distributer
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        Return dt

    End Function
    Public Function fetchdetails(ByVal purchaseno As Int32) As DataTable
        ' Any failure here, a database error included, is caught, and the caller then gets
        ' an empty table.
        Try
            Dim dt As New DataTable
            Dim da As New SqlClient.SqlDataAdapter("select itemslno,itemcode,itemname,quantity,purchaseprice,category,subcategory,batchcode from spares_sales_details where purchaseno=@purchaseno and status=0", con.sqlcon())
            ' The Int32 value is widened into a bigint parameter. The size argument has no effect
            ' on a fixed-size type.
            da.SelectCommand.Parameters.Add("@purchaseno", SqlDbType.BigInt, 3000).Value = purchaseno
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            Return dt
        Catch ex As Exception
            Return New DataTable
        End Try
    End Function

End Class
