Imports System.Data.SqlClient
''' <summary>
''' Reads and writes spares items in the sparesmaster table, and keeps the matching spares_stock
''' rows in step, using SQL Server commands on one connection held by the class. Each method opens
''' that connection only if it is closed, runs one command or fill, and closes it again before
''' returning, so the methods run one after another and leave it closed. Removal is a soft delete:
''' status=0 marks a live row and status=1 a removed one, and every query except getcode filters on
''' status=0. Master and stock updates are separate calls with no transaction, so the caller decides
''' their order.
''' </summary>
Public Class sparesmasterclass
    ''' <summary>
    ''' Shared by all methods. Whichever method runs next reopens it on demand.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Holds the affected-row count for sqlinsert, sqlmodify and modifystock. sqldelete and
    ''' deletefromstock use their own local instead.
    ''' </summary>
    Dim i As Integer
    Public Function getcode() As String
        ' There is no status filter, so removed rows still count toward the maximum, and their
        ' serial numbers are not handed out again.
        Dim cmd As New SqlCommand("select max(SLNO) from  sparesmaster", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If

        Dim code As Integer
        Dim obj As Object
        obj = cmd.ExecuteScalar()
        ' When the table has no rows, MAX returns NULL, and ExecuteScalar passes it back as
        ' DBNull.Value, so numbering starts at 1.
        If obj Is DBNull.Value Then
            code = 1
        Else
            ' For example, a current maximum of 41 gives 42. The Integer is returned as a String.
            code = CInt(obj + 1)
        End If
        con.sqlcon.Close()
        Return code
    End Function
    ''' <summary>
    ''' Returns the message when name equals the item name of a live row in the same category and
    ''' subcategory. If no row matches, the return value is never assigned, so it is Nothing.
    ''' </summary>
    Public Function itemCheck(ByVal name As String, ByVal Category As String, ByVal Subcategory As String) As String
        Dim cmd As New SqlCommand("select itemname from sparesmaster where status=0 and category=@category and subcategory=@subcategory", con.sqlcon)
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            ' The comparison is done in VB, row by row. A match is not cleared by later rows, so
            ' one duplicate is enough.
            If name = dr.Item(0) Then
                itemCheck = "Item already entered !"
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Returns the number of rows inserted, 1 on success. The status and SLNO columns are not
    ''' supplied here.
    ''' </summary>
    Public Function sqlinsert(ByVal itemcode As String, ByVal itemname As String, ByVal purchaseprice As Double, ByVal salesprice As Double, ByVal tax As Double, ByVal Category As String, ByVal SubCategory As String, ByVal hsn As String) As Integer
        Dim cmd As New SqlCommand("insert into sparesmaster(itemcode,itemname,purchaseprice,salesprice,tax,category,subcategory,hsn) values(@itemcode,@itemname,@purchaseprice,@salesprice,@tax,@category,@subcategory,@hsn)", con.sqlcon)
        cmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 10).Value = itemcode
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        ' The Double prices go into Money parameters, and tax goes into a Float parameter.
        cmd.Parameters.Add("@purchaseprice", SqlDbType.Money, 15).Value = purchaseprice
        cmd.Parameters.Add("@salesprice", SqlDbType.Money, 15).Value = salesprice
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = Category
        cmd.Parameters.Add("@subcategory", SqlDbType.VarChar, 500).Value = SubCategory
        cmd.Parameters.Add("@tax", SqlDbType.Float, 10).Value = tax
        cmd.Parameters.Add("@hsn", SqlDbType.VarChar, 100).Value = hsn
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Changes every field except itemcode, which is the key. Returns 0 when the itemcode is
    ''' unknown or the row was soft-deleted.
    ''' </summary>
    Public Function sqlmodify(ByVal itemcode As String, ByVal itemname As String, ByVal purchaseprice As Double, ByVal salesprice As Double, ByVal tax As Double, ByVal Category As String, ByVal SubCategory As String, ByVal hsn As String) As Integer
        Dim cmd As New SqlCommand("update sparesmaster set itemname=@itemname,purchaseprice=@purchaseprice,salesprice=@salesprice,tax=@tax,Category=@Category ,subCategory=@subCategory,hsn=@hsn  where itemcode=@itemcode and status=0", con.sqlcon)
        cmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 10).Value = itemcode
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        cmd.Parameters.Add("@purchaseprice", SqlDbType.Money, 15).Value = purchaseprice
        cmd.Parameters.Add("@salesprice", SqlDbType.Money, 15).Value = salesprice
        cmd.Parameters.Add("@tax", SqlDbType.Float, 10).Value = tax
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 550).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 550).Value = SubCategory
        cmd.Parameters.Add("@hsn", SqlDbType.VarChar, 100).Value = hsn
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Updates only the name stored on the live spares_stock row with this code, so a rename made
    ''' through sqlmodify also shows on stock.
    ''' </summary>
    Public Function modifystock(ByVal code As String, ByVal itemname As String) As Integer
        Dim cmd As New SqlCommand("update spares_stock set itemname=@itemname where code=@code and status=0", con.sqlcon)
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 10).Value = code
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    Public Function sqldelete(ByVal itemcode As String) As Integer
        ' Because of the status=0 guard, calling it again for the same item returns 0 rather than
        ' 1.
        Dim cmd As New SqlCommand("update  sparesmaster set status=1 where itemcode=@itemcode and status=0", con.sqlcon)
        cmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 10).Value = itemcode
        Dim i As Integer = 0
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    Public Function deletefromstock(ByVal code As String) As Integer
        ' Same soft delete as sqldelete, applied to the spares_stock row keyed by code.
        Dim cmd As New SqlCommand("update  spares_stock set status=1 where code=@code and status=0", con.sqlcon)
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 10).Value = code
        Dim i As Integer = 0
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    Public Function loadgrid() As DataTable
        Dim da As SqlDataAdapter
        Dim dt As DataTable
        Dim sql As String
        Try
            dt = New DataTable
            ' Returns the same eight columns as loadgridbyname and loadgridbyWherePart, so one
            ' grid layout can show the result of any of the three.
            sql = "select itemcode,itemname,purchaseprice,salesprice,tax,category,subcategory,hsn from sparesmaster where status=0"
            da = New SqlDataAdapter(sql, con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is DBNull.Value Then
                Exit Try
            Else
                con.sqlcon.Close()
                Return dt
            End If
        Catch ex As Exception
        End Try
    End Function
    Public Function loadgridforop() As DataTable
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim sql As String
        ' Lists live master items whose itemcode is not among live spares_stock itemcodes. Under
        ' SQL NOT IN rules, a NULL itemcode in that subquery makes the result empty.
        sql = "select itemcode,itemname,category,subcategory from sparesmaster where itemcode not in(select itemcode from spares_stock where status=0) and status=0"
        da = New SqlDataAdapter(sql, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    Public Function loadgridbyname(ByVal itemname As String) As DataTable
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim sql As String
        ' LIKE uses whatever wildcards the caller puts in itemname. For example, "%bolt%" finds
        ' any name containing bolt, while "bolt" with no wildcards matches only that exact name.
        sql = "select itemcode,itemname,purchaseprice,salesprice,tax,category,subcategory,hsn from sparesmaster where itemname like @itemname and status=0"
        da = New SqlDataAdapter(sql, con.sqlcon)
        da.SelectCommand.Parameters.Add("@itemname", SqlDbType.VarChar, 300).Value = itemname
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        If da Is DBNull.Value Then

        Else
            con.sqlcon.Close()
            Return dt
        End If

    End Function
    Public Function loadgridbyWherePart(ByVal WhrStr As String, ByVal WhrPart As String) As DataTable
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim sql As String
        ' WhrStr is added after "status=0 and", so it must be a complete SQL condition. It may use
        ' @WhrPart, for example "category=@WhrPart" with WhrPart set to the value to match.
        sql = "select itemcode,itemname,purchaseprice,salesprice,tax,category,subcategory,hsn from sparesmaster where status=0 and " & WhrStr
        da = New SqlDataAdapter(sql, con.sqlcon)
        ' The parameter is added even when WhrStr does not mention @WhrPart. SQL Server accepts an
        ' unused parameter.
        da.SelectCommand.Parameters.Add("@WhrPart", SqlDbType.VarChar, 300).Value = WhrPart
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        If da Is DBNull.Value Then

        Else
            con.sqlcon.Close()
            Return dt
        End If

    End Function
End Class
