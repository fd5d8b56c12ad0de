''' <summary>
''' Data access for service jobs: it reads pending and receipt-specific service records joined to
''' their complaints, looks up spare stock both in the store and held by each engineer, and writes
''' back completion, cancellation and stamping rows. Queries use the shared con object's sqlcon or
''' dupcon, or a connection passed in by the caller. Methods on sqlcon usually open it when it is
''' closed and some close it afterwards. Methods taking con1 and trans run inside the caller's
''' transaction and leave opening, committing and closing to that caller. Rows with status 0 are
''' treated as live throughout, and cancelling sets status to 1 instead of deleting.
''' </summary>
Public Class servicedetailsclass
    ''' <summary>
    ''' One connectionclass instance per object, whose sqlcon and dupcon are shared by every method
    ''' here, so a method that closes sqlcon affects any later call that expects it to be open.
    ''' </summary>
    Dim con As New connectionclass
    Public Function loadreport() As DataTable
        ' Any exception is swallowed and the function then returns Nothing, just as it does when
        ' the query finds no rows or a null first serviceno, so callers must test for Nothing
        ' rather than for an empty table.
        Try
            Dim dtp As New DataTable
            dtp.Rows.Clear()
            ' Lists open jobs only: a service row joined to its complaint on cno, not yet
            ' completed ('no'), with both rows still live at status 0.
            Dim sda As New SqlClient.SqlDataAdapter("select s.serviceno,s.engname,c.custname,c.custaddress,c.custplace,c.custphone,c.company,c.model,c.meslno,c.complaint,c.cno,c.amctodate,c.withspare,c.servicestatus,c.cdate,c.type,c.receiptno from service_details s,complaint_records c where  c.cno=s.cno and s.completed='no' and c.status=0 and s.status=0", con.sqlcon)

            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            sda.Fill(dtp)

            ' The empty branch does nothing, so control reaches End Function and Nothing is
            ' returned.
            If dtp.Rows.Count = 0 OrElse dtp.Rows(0).Item(0) Is System.DBNull.Value Then
            Else
                con.sqlcon.Close()
                Return dtp
            End If
        Catch ex As Exception
        End Try
    End Function

    Public Function loadreportformodify(ByVal receiptno As String) As DataTable
        Dim dtp As New DataTable
        dtp.Rows.Clear()
        ' Unlike loadreport, this also returns completed jobs and adds s.completed, so the caller
        ' can tell finished jobs from open ones for the given receipt number.
        Dim sda As New SqlClient.SqlDataAdapter("select s.serviceno,s.engname,c.custname,c.custaddress,c.custplace,c.custphone,c.company,c.model,c.meslno,c.complaint,c.cno,c.amctodate,c.withspare,c.servicestatus,c.cdate,c.type,s.completed from service_details s,complaint_records c where  c.cno=s.cno and c.status=0 and s.status=0 and c.receiptno=@receiptno", con.sqlcon)
        sda.SelectCommand.Parameters.Add("@receiptno", SqlDbType.VarChar, 250).Value = receiptno
        ' Fill leaves an already open connection open, so the explicit Close afterwards is what
        ' returns sqlcon to the closed state.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sda.Fill(dtp)
        con.sqlcon.Close()
        Return dtp
    End Function

    Public Function loadreportformodifyNew(ByVal receiptno As String) As DataTable
        Dim dtp As New DataTable
        dtp.Rows.Clear()
        ' Customer and machine details come from servicemaster, whose receiptno is matched to the
        ' complaint's cno, and completion plus service date come from service_details; all three
        ' rows must be live. Fill opens dupcon itself if it is closed and closes it again, but
        ' leaves it open if it was already open.
        Dim sda As New SqlClient.SqlDataAdapter("select s.serviceno,s.engineer,s.customer,s.address,s.place,s.phone,s.machine,s.model,s.meslno,c.complaint,c.cno,c.amctodate,c.withspare,c.servicestatus,c.cdate,c.type,d.completed,d.servicedate,s.machine_id from servicemaster s,complaint_records c, service_details d where  c.cno=s.receiptno and d.cno=c.cno and c.status=0 and s.status=0 and d.status=0 and c.receiptno=@receiptno", con.dupcon)
        sda.SelectCommand.Parameters.Add("@receiptno", SqlDbType.VarChar, 250).Value = receiptno
        sda.Fill(dtp)
        Return dtp
    End Function

    Public Function fetchlmodetails(ByVal panchayath As String) As DataTable
        Dim dtp As New DataTable

        ' Yields Nothing rather than an empty table when the panchayath has no live lmo row.
        Dim sda As New SqlClient.SqlDataAdapter("select lmo,lmoregion from lmo_details where panchayath=@panchayath and status=0", con.sqlcon)
        sda.SelectCommand.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sda.Fill(dtp)
        ' Same empty check as loadreport: no rows, or a null first column, leaves the function
        ' returning Nothing.
        If dtp.Rows.Count = 0 OrElse dtp.Rows(0).Item(0) Is System.DBNull.Value Then
        Else
            Return dtp
        End If
    End Function

    Public Function autocompletepanchayath() As AutoCompleteStringCollection
        Dim acsc As New AutoCompleteStringCollection
        ' ExecuteReader needs dupcon to be open already; this method opens and closes only the
        ' reader, never the connection. DISTINCT keeps each live panchayath once in the suggestion
        ' list.
        Dim accmd As New SqlClient.SqlCommand("select distinct(panchayath) from lmo_details where status=0", con.dupcon)
        Dim acdt As SqlClient.SqlDataReader
        acdt = accmd.ExecuteReader
        While acdt.Read
            acsc.Add(acdt(0))
        End While
        acdt.Close()
        Return acsc
    End Function

    Public Function fetchspares(ByVal Category As String, ByVal SubCategory As String) As ArrayList
        Dim alst As New ArrayList
        ' Lists store items in stock (Quantity above 0) for one category and subcategory, each
        ' name once. sqlcon must already be open for ExecuteReader, and it is closed after
        ' reading.
        Dim cmd As New SqlClient.SqlCommand("select Distinct(itemname) from spares_stock where status=0 and Quantity>0 and category=@category and subcategory=@Subcategory ", con.sqlcon)
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 550).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 550).Value = SubCategory
        Dim dr As SqlClient.SqlDataReader

        dr = cmd.ExecuteReader
        While dr.Read
            alst.Add(dr(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return alst
    End Function

    Public Function fetchsparesByEng(ByVal Category As String, ByVal SubCategory As String, ByVal EngName As String) As ArrayList
        Dim alst As New ArrayList
        ' Engineer stock is tested row by row: an item appears if any single row for that engineer
        ' still has trn_qty above used_qty. For example, 5 issued and 2 used leaves 3, so the item
        ' qualifies. The engineer name is bound to @purpose.
        Dim cmd As New SqlClient.SqlCommand("SELECT  distinct(itemname) FROM  eng_stock where trn_qty-used_qty>0 and category=@category and subcategory=@subcategory and engname=@purpose ", con.dupcon)
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 550).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 550).Value = SubCategory
        cmd.Parameters.Add("@Purpose", SqlDbType.VarChar, 550).Value = EngName
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            alst.Add(dr(0))
        End While

        dr.Close()
        Return alst
    End Function

    Public Function updatecomplaintregister1(ByVal cno As String, ByVal meslno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        ' Runs on the caller's connection and transaction, so the update commits or rolls back
        ' with the rest of the caller's work. It sets state to 'Yes' only when cno and meslno both
        ' match a live row, and returns the affected row count, which is 0 if nothing matched.
        Dim cmd11 As New SqlClient.SqlCommand("update complaint_records set state=@state where cno=@cno and status=0 and meslno=@meslno", con1, trans)
        cmd11.Parameters.Add("@cno", SqlDbType.VarChar, 100).Value = cno
        cmd11.Parameters.Add("@state", SqlDbType.VarChar, 300).Value = "Yes"
        cmd11.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        Dim i As Integer = cmd11.ExecuteNonQuery()
        Return i

    End Function

    Public Function updatecomplaintregisterNew(ByVal cno As String, ByVal meslno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        ' Same as updatecomplaintregister1, but matches on cno alone and ignores meslno.
        Dim cmd11 As New SqlClient.SqlCommand("update complaint_records set state=@state where cno=@cno and status=0 ", con1, trans)
        cmd11.Parameters.Add("@cno", SqlDbType.VarChar, 100).Value = cno
        cmd11.Parameters.Add("@state", SqlDbType.VarChar, 300).Value = "Yes"
        Dim i As Integer = cmd11.ExecuteNonQuery()
        Return i

    End Function

    Public Function updatecomplaintregister(ByVal cno As Integer) As Integer

        ' Cancels rather than deletes: status 1 hides the complaint from every status=0 query
        ' here. A second call for the same cno changes 0 rows and returns 0.
        Dim cmd45 As New SqlClient.SqlCommand("update complaint_records set status=1 where cno=@cno and status=0 ", con.sqlcon)
        cmd45.Parameters.Add("@cno", SqlDbType.BigInt, 100).Value = cno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim i As Integer = cmd45.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function

    Public Function updateservicedetails(ByVal sno As Integer) As Integer
        ' Soft-cancels a service row by serviceno in the same way; the return value is the number
        ' of rows changed.
        Dim icmd4 As New SqlClient.SqlCommand("update service_details set status=1 where serviceno=@sno and status=0", con.sqlcon)
        icmd4.Parameters.Add("@sno", SqlDbType.BigInt, 100).Value = sno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim i As Integer = icmd4.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    Public Function getmaximumqty(ByVal itemname As String, ByVal bcode As String) As Integer
        Dim stkint As Integer = 0
        ' MAX gives a single row, so the loop runs at most once; with no matching stock the result
        ' is NULL and stkint stays 0.
        Dim cmd2 As New SqlClient.SqlCommand("select max(quantity) from spares_stock where itemname=@itemname and batchcode=@batchcode and status=0", con.sqlcon)
        cmd2.Parameters.Add("@itemname", SqlDbType.VarChar, 300).Value = itemname
        cmd2.Parameters.Add("@batchcode", SqlDbType.VarChar, 300).Value = bcode
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader
        dr = cmd2.ExecuteReader

        While dr.Read
            If Not dr.IsDBNull(0) Then stkint = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return stkint
    End Function

    Public Function getmaximumqtybyEng(ByVal Category As String, ByVal SubCategory As String, ByVal itemname As String, ByVal bcode As String, ByVal EngName As String) As Integer
        Dim stkint As Integer = 0
        ' Gives the balance across all of the engineer's rows for one batch. For example,
        ' transfers of 10 and 5 with 3 used give 15 minus 3, which is 12. With no matching rows
        ' both sums are NULL, nothing is assigned, and 0 is returned. The query runs on dupcon,
        ' which must already be open for ExecuteReader.
        Dim cmd2 As New SqlClient.SqlCommand("SELECT sum(trn_qty)-sum(used_qty) FROM  eng_stock where itemname=@itemname and batchcode=@batchcode and category=@category and Subcategory=@Subcategory and engname=@purpose ", con.dupcon)
        cmd2.Parameters.Add("@itemname", SqlDbType.VarChar, 300).Value = itemname
        cmd2.Parameters.Add("@batchcode", SqlDbType.VarChar, 300).Value = bcode
        cmd2.Parameters.Add("@Category", SqlDbType.VarChar, 300).Value = Category
        cmd2.Parameters.Add("@SubCategory", SqlDbType.VarChar, 300).Value = SubCategory
        cmd2.Parameters.Add("@purpose", SqlDbType.VarChar, 300).Value = EngName
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader
        dr = cmd2.ExecuteReader

        While dr.Read
            ' The reader value is converted to Integer on assignment.
            If Not dr.IsDBNull(0) Then stkint = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return stkint
    End Function

    Public Function fetchingsparedetails(ByVal Category As String, ByVal Subcategory As String, ByVal itemname As String, ByVal batchcode As String) As DataTable
        Dim dtp As New DataTable

        ' Returns one row per matching stock line, giving the caller item code, sprice and tax for
        ' pricing. sqlcon is opened if needed and left open here.
        Dim sda As New SqlClient.SqlDataAdapter("select category,subcategory, itemcode,sprice,tax from spares_stock where itemname=@itemname and batchcode=@batchcode and status=0 and category=@category and subcategory=@subcategory ", con.sqlcon)
        sda.SelectCommand.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        sda.SelectCommand.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = batchcode
        sda.SelectCommand.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        sda.SelectCommand.Parameters.Add("@subCategory", SqlDbType.VarChar, 500).Value = Subcategory
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sda.Fill(dtp)
        Return dtp
    End Function

    Public Function updateservicedetails1(ByVal servicecharge As Double, ByVal servicetype As String, ByVal sparesreplaced As String, ByVal sparecost As Double, ByVal totamt As Double, ByVal serviceno As Integer, ByVal verificationfee As Double, ByVal completed As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        ' The serviceno argument is matched against the cno column, not against serviceno, so
        ' every live service row for that cno is updated. This runs inside the caller's
        ' transaction, and the amounts are sent as Money.
        Dim icmd14 As New SqlClient.SqlCommand("update service_details set servicecharge=@servicecharge,servicetype=@servicetype,sparesreplaced=@sparesreplaced,sparecost=@sparecost,totamt=@totamt,completed=@completed,verificationfee=@verificationfee where status=0 and cno=@serviceno", con1, trans)
        icmd14.Parameters.Add("@servicecharge", SqlDbType.Money, 400).Value = servicecharge
        icmd14.Parameters.Add("@sparecost", SqlDbType.Money, 400).Value = sparecost
        icmd14.Parameters.Add("@sparesreplaced", SqlDbType.Char, 400).Value = sparesreplaced
        icmd14.Parameters.Add("@servicetype", SqlDbType.VarChar, 400).Value = servicetype
        icmd14.Parameters.Add("@completed", SqlDbType.VarChar, 400).Value = completed
        icmd14.Parameters.Add("@serviceno", SqlDbType.BigInt, 400).Value = serviceno
        icmd14.Parameters.Add("@totamt", SqlDbType.Money, 400).Value = totamt
        icmd14.Parameters.Add("@verificationfee", SqlDbType.Money, 400).Value = verificationfee

        Dim i As Integer = icmd14.ExecuteNonQuery()
        Return i
    End Function
    Public Function removestampingdeails(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        ' Retires the live stamping rows for a machine identified by company, model and meslno,
        ' setting both status and removestatus to 1. It runs on dupcon outside any transaction, so
        ' dupcon must already be open.
        Dim cmd3 As New SqlClient.SqlCommand("UPDATE   stamping_details  SET  status = 1 ,removestatus=1 WHERE (company = @company) AND (model = @model) AND (meslno = @meslno) and status=0", con.dupcon)
        cmd3.Parameters.Add("@company", SqlDbType.VarChar, 540).Value = company
        cmd3.Parameters.Add("@model", SqlDbType.VarChar, 540).Value = model
        cmd3.Parameters.Add("@meslno", SqlDbType.VarChar, 540).Value = meslno
        Dim i As Integer = cmd3.ExecuteNonQuery()
        Return i
    End Function
    Public Function insertstampdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal capacity As String, ByVal stampdate As DateTime, ByVal panchayath As String, ByVal lmo As String, ByVal lmoregion As String, ByVal name As String, ByVal place As String, ByVal phone As String, ByVal stampquarter As String, ByVal Machine_Id As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        ' todate is computed in SQL as @stampdate+365; adding an integer to a datetime adds days,
        ' so todate falls 365 days after stampdate. stampstatus and soldstatus are always written
        ' as 1, and the insert joins the caller's transaction.
        Dim icmd14888 As New SqlClient.SqlCommand("insert into stamping_details(company,model,meslno,capacity,stampdate,panchayath,lmo,lmoregion,todate,stampstatus,soldstatus,name,place,phone,stampquarter,Machine_Id) values(@company,@model,@meslno,@capacity,@stampdate,@panchayath,@lmo,@lmoregion,@stampdate+365,1,1,@name,@place,@phone,@stampquarter,@Machine_Id)", con1, trans)
        icmd14888.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        icmd14888.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        icmd14888.Parameters.Add("@phone", SqlDbType.VarChar, 500).Value = phone
        icmd14888.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        icmd14888.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        icmd14888.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        icmd14888.Parameters.Add("@capacity", SqlDbType.VarChar, 500).Value = capacity
        icmd14888.Parameters.Add("@stampdate", SqlDbType.DateTime, 100).Value = stampdate
        icmd14888.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        icmd14888.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = lmo
        icmd14888.Parameters.Add("@lmoregion", SqlDbType.VarChar, 500).Value = lmoregion
        icmd14888.Parameters.Add("@stampquarter", SqlDbType.VarChar, 500).Value = stampquarter
        icmd14888.Parameters.Add("@Machine_Id", SqlDbType.VarChar, 500).Value = Machine_Id
        Dim i As Integer = icmd14888.ExecuteNonQuery()
        Return i
    End Function

    Public Function fetchsparedetails(ByVal receiptno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As DataTable
        Dim sdr2 As SqlClient.SqlDataReader
        Dim sdt2 As New DataTable
        ' Reads the spares recorded against a receipt inside the caller's transaction, so rows
        ' written earlier in that same transaction are visible. DataTable.Load copies the reader's
        ' rows into the table.
        Dim scmd8 As New SqlClient.SqlCommand("SELECT   spare,qty, batchcode,category,subcategory  FROM  SEVICESPARE_DETAILS  where  status=0 and receiptno=@receiptno", con1, trans)
        scmd8.Parameters.Add("@receiptno", SqlDbType.VarChar, 250).Value = receiptno
        sdr2 = scmd8.ExecuteReader
        sdt2.Load(sdr2)
        Return sdt2
    End Function

End Class
