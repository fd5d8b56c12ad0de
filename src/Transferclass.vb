' Reads and writes stock transfer records and a per-person stock table with plain SQL commands. A
' transfer has one header row in StockTransferMaster and detail rows in Stocktransferdetails
' sharing the same id: fetch_id proposes the next id for a type, insertmaster and insertdetails
' write it, and the update and fetch methods only touch rows whose status is 0. The eng_stock
' methods raise or lower trn_qty and used_qty on a row matched by category, subcategory, item
' name, batch code and name. Most methods open con.dupcon when closed and close it afterwards, but
' the five eng_stock write methods leave it open.
Imports System.Data
Imports System.Data.SqlClient
Public Class Transferclass
    'connectionclass
    Dim con As New connectionclass
    '==================Insert Details===============
    Public Function fetch_id(ByVal typ As Integer, ByVal Prefix As String) As String
        Dim disp As String = Prefix
        ' Drops the first character of each id and casts the rest to bigint, so ids of this typ
        ' are read as one leading character followed by digits; a remainder that is not numeric
        ' makes the query fail. MAX without GROUP BY always returns exactly one row.
        Dim cmd2 As New SqlCommand("Select MAX(CAST(SUBSTRING(id, 2, LEN(id) - 1) AS bigint))  from StockTransferMaster where typ=@typ", con.dupcon)
        cmd2.Parameters.Add("@typ", SqlDbType.Int).Value = typ
        Dim dr2 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr2 = cmd2.ExecuteReader
        While dr2.Read
            ' No rows of this typ yet gives NULL, so numbering starts at 1.
            If dr2.Item(0) Is DBNull.Value Then
                disp = Prefix & 1
            Else
                ' Arithmetic binds tighter than &, so the number is incremented before
                ' concatenation; with Prefix "T" and stored ids T7 and T12 the maximum is 12 and
                ' disp becomes "T13". The id is only computed here, not reserved; it is taken once
                ' insertmaster writes it.
                disp = Prefix & dr2.Item(0) + 1
            End If
        End While
        dr2.Close()
        con.dupcon.Close()
        Return disp
    End Function


    Public Function insertmaster(ByVal id As String, ByVal purpose As String, ByVal tdate As DateTime, ByVal fyear As String, ByVal typ As Integer) As Integer
        ' Writes the header row without a status value, while the update and fetch methods below
        ' only see rows whose status is 0.
        Dim cmd As New SqlCommand("INSERT INTO StockTransferMaster (id, purpose, trans_date,fina_year,typ) VALUES  (@id, @purpose, @trans_date,@fina_year,@typ)", con.dupcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@trans_date", SqlDbType.DateTime, 500).Value = tdate
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        cmd.Parameters.Add("@typ", SqlDbType.VarChar, 500).Value = typ

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' Returns the number of rows inserted, 1 on success; an SQL error throws here and skips
        ' the Close call, so the shared connection stays open.
        Dim i As Integer = cmd.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function

    'insert details
    Public Function insertdetails(ByVal id As String, ByVal company As String, ByVal item As String, ByVal bcode As String, ByVal rack As String, ByVal tdate As DateTime, ByVal qty As Double, ByVal fyear As String, ByVal Category As String, ByVal SubCategory As String) As Integer
        ' Adds one detail line per call under the header id; a transfer with several items needs
        ' one call per item.
        Dim cmd As New SqlCommand("INSERT INTO Stocktransferdetails (id, company, item, bcode, qty, rack,tdate,fina_year,Category,subcategory) VALUES (@id, @company, @item, @bcode, @qty, @rack,@tdate,@fina_year,@Category,@subcategory)", con.dupcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = item
        cmd.Parameters.Add("@bcode", SqlDbType.VarChar, 500).Value = bcode
        cmd.Parameters.Add("@qty", SqlDbType.Float, 500).Value = qty
        cmd.Parameters.Add("@tdate", SqlDbType.DateTime, 500).Value = tdate
        cmd.Parameters.Add("@rack", SqlDbType.VarChar, 500).Value = rack
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 500).Value = SubCategory
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function


    Public Function updatedetails(ByVal id As String, ByVal company As String, ByVal item As String, ByVal bcode As String, ByVal rack As String, ByVal tdate As DateTime, ByVal qty As Double) As Integer
        ' Matches on id alone, so every status 0 detail row of the transfer receives the same
        ' company, item, bcode, qty, rack and date; Category, SubCategory and fina_year are left
        ' as they were.
        Dim cmd As New SqlCommand("update  Stocktransferdetails set  company=@company, item=@item, bcode=@bcode, qty=@qty, rack=@rack,tdate=@tdate where id=@id and status=0", con.dupcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = item
        cmd.Parameters.Add("@bcode", SqlDbType.VarChar, 500).Value = bcode
        cmd.Parameters.Add("@qty", SqlDbType.Float, 500).Value = qty
        cmd.Parameters.Add("@tdate", SqlDbType.DateTime, 500).Value = tdate
        cmd.Parameters.Add("@rack", SqlDbType.VarChar, 500).Value = rack

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' Returns rows changed, 0 when the id is unknown or none of its rows has status 0.
        Dim i As Integer = cmd.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function

    Public Function updatemaster(ByVal id As String, ByVal purpose As String, ByVal tdate As DateTime) As Integer
        ' Only a header still at status 0 is changed; a return of 0 means the id is unknown or its
        ' status is not 0.
        Dim cmd As New SqlCommand("update StockTransferMaster set purpose=@purpose, trans_date=@trans_date where id=@id and status=0", con.dupcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@trans_date", SqlDbType.DateTime, 500).Value = tdate
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function


    Public Function updatemasterByEngg(ByVal id As String, ByVal purpose As String, ByVal tdate As DateTime) As Integer
        ' Same header update against StockTransferMaster2engg, with the same status 0 guard.
        Dim cmd As New SqlCommand("update StockTransferMaster2engg set purpose=@purpose, trans_date=@trans_date where id=@id and status=0", con.dupcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@trans_date", SqlDbType.DateTime, 500).Value = tdate
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function

    Public Function fetch_detals(ByVal id As String) As DataTable
        ' Returns the detail lines of one transfer with these seven columns in this order, leaving
        ' out rows whose status is not 0; an unknown id gives an empty table.
        Dim da As New SqlDataAdapter("select company, item, bcode, qty, rack, Category, subcategory from Stocktransferdetails where id=@id and status=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        Dim ds As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' Fill would open a closed connection itself; since it was opened above, it stays open
        ' through Fill and is closed explicitly afterwards.
        da.Fill(ds)
        con.dupcon.Close()
        Return ds
    End Function

    Public Function fetch_detals_master(ByVal id As String) As DataTable
        ' Returns purpose and trans_date for one header, or an empty table when the id is unknown
        ' or its status is not 0.
        Dim da As New SqlDataAdapter("select purpose,trans_date from StockTransferMaster where id=@id and status=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        Dim ds As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(ds)
        con.dupcon.Close()
        Return ds
    End Function


    Public Function deleteTransferdetails(ByVal invoiceno As String) As Integer
        ' Removes every detail row of the id whatever its status, unlike the update and fetch
        ' methods, and leaves the header row in place. The argument named invoiceno is matched
        ' against the transfer id.
        Dim cmd As New SqlCommand("delete from Stocktransferdetails  where id=@id", con.dupcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = invoiceno
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function

    Public Function deleteTransferdetailsByengg(ByVal invoiceno As String) As Integer
        ' Same deletion on Stocktransferdetails2engg, with no status condition.
        Dim cmd As New SqlCommand("delete from Stocktransferdetails2engg  where id=@id", con.dupcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = invoiceno
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function



    Public Function StockAlreadyExist(ByVal Category As String, ByVal Subcategory As String, ByVal Itemname As String, ByVal BatchCode As String, ByVal EngName As String) As Boolean
        ' Uses its own SqlConnection built from dupconstr, so checking for a row does not change
        ' the open state of con.dupcon.
        Dim conn As New SqlConnection(con.dupconstr)
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        Dim ds As New DataTable
        Dim da As New SqlDataAdapter("select * from eng_stock where category=@category and subcategory=@subcategory and  itemname=@itemname and batchcode=@batchcode and engname=@engname ", conn)
        da.SelectCommand.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = Category
        da.SelectCommand.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        da.SelectCommand.Parameters.Add("@Itemname", SqlDbType.VarChar, 500).Value = Itemname
        da.SelectCommand.Parameters.Add("@BatchCode", SqlDbType.VarChar, 500).Value = BatchCode
        da.SelectCommand.Parameters.Add("@EngName", SqlDbType.VarChar, 500).Value = EngName

        da.Fill(ds)
        ' True when at least one row matches all five values; several matching rows still give
        ' True.
        If ds.Rows.Count > 0 Then
            StockAlreadyExist = True
        Else
            StockAlreadyExist = False
        End If
        ' The result is assigned to the function name and returned at End Function; an exception
        ' in Fill skips this Close.
        conn.Close()
    End Function

    Public Function AddStock(ByVal Category As String, ByVal Subcategory As String, ByVal ItemName As String, ByVal Batchcode As String, ByVal EngName As String, ByVal Qty As String) As Integer
        ' Opens the shared connection if closed and never closes it, so it stays open for later
        ' calls; the other eng_stock writers below do the same.
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.open
        ' Adds to trn_qty on the matching row and returns rows changed; with no matching row
        ' nothing happens and 0 comes back, so the row must first be created with InsertStock.
        Dim cmd As New SqlCommand("update eng_stock set trn_qty=trn_qty+@qty where category=@category and subcategory=@subcategory and itemname=@itemname and batchcode=@batchcode and engname=@engname ", con.dupcon)
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        cmd.Parameters.Add("@ItemName", SqlDbType.VarChar, 500).Value = ItemName
        cmd.Parameters.Add("@Batchcode", SqlDbType.VarChar, 500).Value = Batchcode
        cmd.Parameters.Add("@EngName", SqlDbType.VarChar, 500).Value = EngName
        ' Qty arrives as text but is sent as Int, so it must hold a whole number; text that cannot
        ' convert makes the command fail.
        cmd.Parameters.Add("@Qty", SqlDbType.Int).Value = Qty
        Dim i = cmd.ExecuteNonQuery

        Return i
    End Function


    Public Function InsertStock(ByVal Category As String, ByVal Subcategory As String, ByVal ItemName As String, ByVal Batchcode As String, ByVal EngName As String, ByVal Qty As String) As Integer
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.open
        ' Creates the row with trn_qty set to Qty; used_qty is not written, so it starts from
        ' whatever the table supplies. Calling this when a matching row already exists adds a
        ' second one unless the table forbids it, and later updates then change both.
        Dim cmd As New SqlCommand("insert into eng_stock(category,subcategory,itemname,batchcode,trn_qty,engname)values(@category,@subcategory,@itemname,@batchcode,@qty,@engname) ", con.dupcon)
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        cmd.Parameters.Add("@ItemName", SqlDbType.VarChar, 500).Value = ItemName
        cmd.Parameters.Add("@Batchcode", SqlDbType.VarChar, 500).Value = Batchcode
        cmd.Parameters.Add("@EngName", SqlDbType.VarChar, 500).Value = EngName
        cmd.Parameters.Add("@Qty", SqlDbType.Int).Value = Qty
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function


    Public Function ReduceStock(ByVal Category As String, ByVal Subcategory As String, ByVal ItemName As String, ByVal Batchcode As String, ByVal EngName As String, ByVal Qty As String) As Integer
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.open
        ' Subtracts from trn_qty with no lower bound, so the stored value can go negative: trn_qty
        ' 5 and Qty "8" leaves -3.
        Dim cmd As New SqlCommand("update eng_stock set trn_qty=trn_qty-@qty where category=@category and subcategory=@subcategory and itemname=@itemname and batchcode=@batchcode and engname=@engname ", con.dupcon)
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        cmd.Parameters.Add("@ItemName", SqlDbType.VarChar, 500).Value = ItemName
        cmd.Parameters.Add("@Batchcode", SqlDbType.VarChar, 500).Value = Batchcode
        cmd.Parameters.Add("@EngName", SqlDbType.VarChar, 500).Value = EngName
        cmd.Parameters.Add("@Qty", SqlDbType.Int).Value = Qty
        Dim i = cmd.ExecuteNonQuery

        Return i
    End Function

    Public Function UpdateStock(ByVal Category As String, ByVal Subcategory As String, ByVal ItemName As String, ByVal Batchcode As String, ByVal EngName As String, ByVal Qty As String) As Integer
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.open
        ' Adds to used_qty, not trn_qty: used_qty 2 and Qty "3" gives 5; returns 0 when no row
        ' matches.
        Dim cmd As New SqlCommand("update eng_stock set used_qty=used_qty+@qty where category=@category and subcategory=@subcategory and itemname=@itemname and batchcode=@batchcode and engname=@engname ", con.dupcon)
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        cmd.Parameters.Add("@ItemName", SqlDbType.VarChar, 500).Value = ItemName
        cmd.Parameters.Add("@Batchcode", SqlDbType.VarChar, 500).Value = Batchcode
        cmd.Parameters.Add("@EngName", SqlDbType.VarChar, 500).Value = EngName
        cmd.Parameters.Add("@Qty", SqlDbType.Int).Value = Qty
        Dim i = cmd.ExecuteNonQuery

        Return i
    End Function

    Public Function ReduceUsedQty(ByVal Category As String, ByVal Subcategory As String, ByVal ItemName As String, ByVal Batchcode As String, ByVal EngName As String, ByVal Qty As String) As Integer
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.open
        ' Undoes UpdateStock by the same amount, so UpdateStock followed by ReduceUsedQty with
        ' equal Qty leaves used_qty where it started; like ReduceStock, there is no lower bound.
        Dim cmd As New SqlCommand("update eng_stock set used_qty=used_qty-@qty where category=@category and subcategory=@subcategory and itemname=@itemname and batchcode=@batchcode and engname=@engname ", con.dupcon)
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        cmd.Parameters.Add("@ItemName", SqlDbType.VarChar, 500).Value = ItemName
        cmd.Parameters.Add("@Batchcode", SqlDbType.VarChar, 500).Value = Batchcode
        cmd.Parameters.Add("@EngName", SqlDbType.VarChar, 500).Value = EngName
        cmd.Parameters.Add("@Qty", SqlDbType.Int).Value = Qty
        Dim i = cmd.ExecuteNonQuery

        Return i
    End Function

End Class
