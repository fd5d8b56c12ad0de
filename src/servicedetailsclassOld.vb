' Data access for pending service jobs and what hangs off them: it reads open jobs by joining
' service_details to complaint_records on cno, looks up LMO and panchayath lists, reads spare item
' names and quantities from central stock (spares_stock) and from per-engineer stock (eng_stock),
' and writes the updates that bill a job, close complaints and services, and replace stamping
' records. Every method shares the single connectionclass field, using its sqlcon, its dupcon, or
' both. Methods that take con1 and trans run inside a transaction the caller owns, so opening,
' committing and rolling back stay with the caller. The others open sqlcon only when they find it
' closed, and most close it again before returning.
Imports System.Data.SqlClient
Public Class servicedetailsclassOld
    ''' <summary>
    ''' Shared by all methods, so a connection closed by one call is the one the next call reopens;
    ''' dupcon is used as it stands and is never opened in this class.
    ''' </summary>
    Dim con As connectionclass = New connectionclass()
    ''' <summary>
    ''' Lists pending jobs: service rows with completed='no' whose service and complaint rows both
    ''' still have status 0. updatecomplaintregister and updateservicedetails set status to 1, so
    ''' closing either record drops the job from this list. The receiptno column returned here is
    ''' the key loadreportformodify takes.
    ''' </summary>
    Public Function loadreport() As DataTable
        Dim dt As DataTable
        Try




            dt = New DataTable()
            dt.Rows.Clear()

            Dim da As New SqlDataAdapter("select s.serviceno,s.engname,c.custname,c.custaddress,c.custplace,c.custphone,c.company,c.model,c.meslno,c.complaint,c.cno,c.amctodate,c.withspare,c.servicestatus,c.cdate,c.type,c.receiptno from service_details s,complaint_records c where  c.cno=s.cno and s.completed='no' and c.status=0 and s.status=0", con.sqlcon)
            ' Opening only when closed lets a call proceed on a connection that is already open
            ' instead of failing on a second Open.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            ' With no matching rows the empty table is returned; an error, or a NULL first
            ' column (the early Exit Try), returns Nothing.
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then
                Exit Try
            End If
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Uses the same join as loadreport but selects by receipt number and drops the completed
    ''' filter, so finished and pending jobs both come back, with s.completed as the last column
    ''' where loadreport has receiptno; an unknown receipt gives an empty table.
    ''' </summary>
    Public Function loadreportformodify(ByVal receiptno As String) As DataTable
        Dim dt As New DataTable
        dt.Rows.Clear()

        Dim da As New SqlDataAdapter("select s.serviceno,s.engname,c.custname,c.custaddress,c.custplace,c.custphone,c.company,c.model,c.meslno,c.complaint,c.cno,c.amctodate,c.withspare,c.servicestatus,c.cdate,c.type,s.completed from service_details s,complaint_records c where  c.cno=s.cno and c.status=0 and s.status=0 and c.receiptno=@receiptno", con.sqlcon)
        da.SelectCommand.Parameters.Add("@receiptno", SqlDbType.VarChar, 250).Value = receiptno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Returns the lmo and lmoregion rows for one active panchayath, whose names come from
    ''' autocompletepanchayath.
    ''' </summary>
    Public Function fetchlmodetails(ByVal panchayath As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select lmo,lmoregion from lmo_details where panchayath=@panchayath and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        ' Only the first column of the first row is checked; when it is NULL the method falls
        ' through to End Function and returns Nothing, otherwise it returns the table.
        If dt.Rows(0)(0) Is DBNull.Value Then

        Else
            Return dt
        End If

    End Function
    ''' <summary>
    ''' Builds the suggestion list for an autocomplete control from the distinct active panchayath
    ''' names in lmo_details, the same values fetchlmodetails filters on.
    ''' </summary>
    Public Function autocompletepanchayath() As AutoCompleteStringCollection
        Dim memory As New AutoCompleteStringCollection()
        Dim cmd As New SqlCommand("select distinct(panchayath) from lmo_details where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader()
        While reader.Read()

            ' reader(0) is an Object, and Add converts it to String through Visual Basic's late
            ' conversion.
            memory.Add(reader(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return memory
    End Function

    ''' <summary>
    ''' Item names in central stock with quantity above zero for one category and subcategory;
    ''' DISTINCT lists an item once even when several batches hold it.
    ''' </summary>
    Public Function fetchspares(ByVal Category As String, ByVal SubCategory As String) As ArrayList
        Dim array As New ArrayList()
        Dim cmd As New SqlCommand("select Distinct(itemname) from spares_stock where status=0 and Quantity>0 and category=@category and subcategory=@Subcategory ", con.sqlcon)
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 550).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 550).Value = SubCategory

        ' The command runs on sqlcon as it is, so sqlcon must already be open when this method is
        ' called.
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        While dr.Read()
            array.Add(dr(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return array
    End Function
    Public Function fetchsparesByEng(ByVal Category As String, ByVal SubCategory As String, ByVal EngName As String) As ArrayList
        Dim array As New ArrayList()
        Dim cmd As New SqlCommand("SELECT  distinct(itemname) FROM  eng_stock where trn_qty-used_qty>0 and category=@category and subcategory=@subcategory and engname=@purpose ", con.dupcon)
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 550).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 550).Value = SubCategory
        cmd.Parameters.Add("@Purpose", SqlDbType.VarChar, 550).Value = EngName


        ' The command runs on dupcon, which must already be open when this method is called.
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        While dr.Read()
            array.Add(dr(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return array
    End Function
    ''' <summary>
    ''' Sets state to 'Yes' on the active complaint matching both cno and meslno, inside the
    ''' caller's transaction; the returned row count is 0 when no active complaint matches.
    ''' </summary>
    Public Function updatecomplaintregister1(ByVal cno As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update complaint_records set state=@state where cno=@cno and status=0 and meslno=@meslno", con1, trans)
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 100).Value = cno
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 300).Value = "Yes"
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        Dim a As Integer = cmd.ExecuteNonQuery()
        Return a
    End Function
    ''' <summary>
    ''' Closes a complaint by setting status to 1. The status=0 filter makes a repeat call affect no
    ''' rows and return 0, and the closed complaint no longer appears in loadreport or
    ''' loadreportformodify.
    ''' </summary>
    Public Function updatecomplaintregister(ByVal cno As Integer) As Integer
        Dim cmd As New SqlCommand("update complaint_records set status=1 where cno=@cno and status=0 ", con.sqlcon)
        ' BigInt has a fixed size, so the size argument of 100 has no effect on this parameter.
        cmd.Parameters.Add("@cno", SqlDbType.BigInt, 100).Value = cno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim a As Integer = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return a
    End Function
    ''' <summary>
    ''' Closes a service row the same way; because the job queries require s.status=0, this alone
    ''' removes the job from them.
    ''' </summary>
    Public Function updateservicedetails(ByVal sno As Integer) As Integer
        Dim cmd As New SqlCommand("update service_details set status=1 where serviceno=@sno and status=0", con.sqlcon)
        cmd.Parameters.Add("@sno", SqlDbType.BigInt, 100).Value = sno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim a As Integer = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return a
    End Function
    ''' <summary>
    ''' Takes the largest quantity among the active rows for the item and batch rather than their
    ''' total: rows holding 4 and 7 give 7.
    ''' </summary>
    Public Function getmaximumqty(ByVal itemname As String, ByVal bcode As String) As Integer
        Dim qty As Integer = 0
        Dim cmd As New SqlCommand("select max(quantity) from spares_stock where itemname=@itemname and batchcode=@batchcode and status=0", con.sqlcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 300).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 300).Value = bcode
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        While dr.Read()
            ' MAX returns one row even when nothing matches, holding NULL in that case, and qty
            ' then stays 0.
            If Not dr.IsDBNull(0) Then qty = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return qty
    End Function
    ''' <summary>
    ''' Engineer counterpart of getmaximumqty. Unlike that method, it has no status filter and it
    ''' subtracts the used quantity from the transferred quantity across all matching rows.
    ''' </summary>
    Public Function getmaximumqtybyEng(ByVal Category As String, ByVal SubCategory As String, ByVal itemname As String, ByVal bcode As String, ByVal EngName As String) As Integer
        Dim Qty As Integer = 0
        ' This is the engineer's available quantity for the batch, summed over all matching rows.
        ' Transfers of 10 and 5 with 3 used give 12. With no matching row the sums are NULL, and
        ' Qty stays 0.
        Dim cmd As New SqlCommand("SELECT sum(trn_qty)-sum(used_qty) " & _
"FROM  eng_stock where itemname=@itemname and batchcode=@batchcode and category=@category and Subcategory=@Subcategory and engname=@purpose ", con.dupcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 300).Value = itemname
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 300).Value = bcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 300).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 300).Value = SubCategory
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 300).Value = EngName

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        While dr.Read()
            If Not dr.IsDBNull(0) Then Qty = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return Qty
    End Function
    ''' <summary>
    ''' Returns the category, subcategory, item code, selling price and tax for the active stock
    ''' rows of one item batch; more than one row comes back if several active rows share these
    ''' keys.
    ''' </summary>
    Public Function fetchingsparedetails(ByVal Category As String, ByVal Subcategory As String, ByVal itemname As String, ByVal batchcode As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select category,subcategory, itemcode,sprice,tax from spares_stock where itemname=@itemname and batchcode=@batchcode and status=0 and category=@category and subcategory=@subcategory ", con.sqlcon)
        da.SelectCommand.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        da.SelectCommand.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = batchcode
        da.SelectCommand.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        da.SelectCommand.Parameters.Add("@subCategory", SqlDbType.VarChar, 500).Value = Subcategory

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        Return dt

    End Function
    ''' <summary>
    ''' Saves a job's billing inside the caller's transaction. The total is stored as passed and is
    ''' not computed from the charges and fees here. Any completed value other than 'no' takes the
    ''' job out of loadreport. The call returns 0 when the service number has no active row.
    ''' </summary>
    Public Function updateservicedetails1(ByVal servicecharge As Double, ByVal servicetype As String, ByVal sparesreplaced As String, ByVal sparecost As Double, ByVal totamt As Double, ByVal serviceno As Integer, ByVal verificationfee As Double, ByVal completed As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update service_details set servicecharge=@servicecharge,servicetype=@servicetype,sparesreplaced=@sparesreplaced,sparecost=@sparecost,totamt=@totamt,completed=@completed,verificationfee=@verificationfee where status=0 and serviceno=@serviceno", con1, trans)

        cmd.Parameters.Add("@servicecharge", SqlDbType.Money, 400).Value = servicecharge
        cmd.Parameters.Add("@sparecost", SqlDbType.Money, 400).Value = sparecost
        cmd.Parameters.Add("@sparesreplaced", SqlDbType.Char, 400).Value = sparesreplaced
        cmd.Parameters.Add("@servicetype", SqlDbType.VarChar, 400).Value = servicetype
        cmd.Parameters.Add("@completed", SqlDbType.VarChar, 400).Value = completed
        cmd.Parameters.Add("@serviceno", SqlDbType.BigInt, 400).Value = serviceno
        cmd.Parameters.Add("@totamt", SqlDbType.Money, 400).Value = totamt
        cmd.Parameters.Add("@verificationfee", SqlDbType.Money, 400).Value = verificationfee

        Dim a As Integer = cmd.ExecuteNonQuery()
        Return a
    End Function
    ''' <summary>
    ''' Retires every active stamping row for the machine identified by company, model and meslno by
    ''' setting status and removestatus to 1, so none of them stays active. It runs on dupcon
    ''' outside any transaction and returns the number of rows changed.
    ''' </summary>
    Public Function removestampingdeails(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim cmd As New SqlCommand("UPDATE   stamping_details  SET  status = 1 ,removestatus=1 WHERE (company = @company) AND (model = @model) AND (meslno = @meslno) and status=0", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 540).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 540).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 540).Value = meslno
        Dim a As Integer = cmd.ExecuteNonQuery()
        Return a
    End Function
    Public Function insertstampdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal capacity As String, ByVal stampdate As Date, ByVal panchayath As String, ByVal lmo As String, ByVal lmoregion As String, ByVal name As String, ByVal place As String, ByVal phone As String, ByVal stampquarter As String, ByVal Machine_ID As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer

        ' todate is computed on the server as @stampdate+365, which adds 365 days: one year, or
        ' one day short of a year when 29 February falls in between. stampstatus and soldstatus
        ' are always inserted as 1, and the single @stampdate parameter serves both uses.
        Dim cmd As New SqlCommand("insert into stamping_details(company,model,meslno,capacity,stampdate,panchayath,lmo,lmoregion,todate,stampstatus,soldstatus,name,place,phone,stampquarter,Machine_ID) values(@company,@model,@meslno,@capacity,@stampdate,@panchayath,@lmo,@lmoregion,@stampdate+365,1,1,@name,@place,@phone,@stampquarter,@Machine_ID)", con1, trans)
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 500).Value = phone
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 500).Value = capacity
        cmd.Parameters.Add("@stampdate", SqlDbType.DateTime, 100).Value = stampdate
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = lmo
        cmd.Parameters.Add("@lmoregion", SqlDbType.VarChar, 500).Value = lmoregion
        cmd.Parameters.Add("@stampquarter", SqlDbType.VarChar, 500).Value = stampquarter
        cmd.Parameters.Add("@Machine_ID", SqlDbType.VarChar, 500).Value = Machine_ID
        Dim a As Integer = cmd.ExecuteNonQuery()
        Return a

    End Function
    ''' <summary>
    ''' Reads the active spare lines recorded against a receipt, including their quantities and
    ''' batches, inside the caller's transaction. DataTable.Load copies every row from the reader
    ''' into the returned table.
    ''' </summary>
    Public Function fetchsparedetails(ByVal receiptno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As DataTable
        Dim dt As New DataTable()
        Dim cmd As New SqlCommand("SELECT   spare,qty, batchcode,category,subcategory  FROM  SEVICESPARE_DETAILS  where  status=0 and receiptno=@receiptno", con1, trans)
        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 250).Value = receiptno
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        dt.Load(dr)

        Return dt


    End Function
End Class
