' Records and edits equipment service jobs for a Windows Forms screen. The fee text boxes keep a
' running total, computed as service charge plus verification fee plus spare cost. Lookup
' functions read stock batch codes, customer and LMO rows, and the next expense serial. The
' insert, update and delete functions write SERVICEMASTER and SEVICESPARE_DETAILS rows on a
' connection and transaction supplied by the caller, so a receipt and its spare lines can succeed
' or fail together. In modify mode a typed receipt number reloads the saved master row and its
' spare lines into the controls.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Partial Public Class servicedetailsOld
    Inherits System.Windows.Forms.Form

#Region "Validation"
    ''' <summary>
    ''' Enter recomputes the total with Val, which reads only the leading number and gives 0 for
    ''' empty or non-numeric text. For example, "100", "50" and "" give 150. The completion button
    ''' is enabled only through this path or a refresh. Escape moves focus back to the service
    ''' charge box.
    ''' </summary>
    Private Sub txtverification_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtverification.KeyDown
        If e.KeyCode = Keys.Enter Then
            txttotalamount.Text = Val(txtservicecharge.Text) + Val(txtverification.Text) + Val(txtsparecost.Text.Trim())
            bntcompleted.Enabled = True
            txttotalamount.Focus()

        End If
        If e.KeyCode = Keys.Escape Then txtservicecharge.Focus()
    End Sub

    ''' <summary>
    ''' Typing in the verification box keeps the total live. The same calculation is repeated in the
    ''' spare cost handler, so both must change together.
    ''' </summary>
    Private Sub txtverification_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtverification.TextChanged
        ' Resetting to 0 first makes the Val(txttotalamount.Text) term below add nothing, so the
        ' result is the plain sum of the three fees and not an accumulation of earlier totals.
        txttotalamount.Text = 0
        txttotalamount.Text = Val(txttotalamount.Text) + Val(txtservicecharge.Text) + Val(txtverification.Text) + Val(txtsparecost.Text)
    End Sub

#End Region


#Region "Fetch datas"

    ''' <summary>
    ''' Returns the distinct batch codes of an item issued to the named engineer that still have
    ''' stock left, filtered by the category and subcategory currently chosen in the combo boxes.
    ''' The combo text is trimmed and upper-cased before it is matched.
    ''' </summary>
    Public Function fetch_Bcode_org(ByVal item As String, ByVal EngName As String) As ArrayList

        Dim barcode As New ArrayList
        ' trn_qty-used_qty>0 keeps only batches with quantity remaining. A batch with 10 received
        ' and 10 used is excluded.
        Dim cmd As New SqlCommand("SELECT  distinct(batchcode) FROM  eng_stock where itemname=@itemname and trn_qty-used_qty>0 and category=@category and subcategory=@subcategory  and engname=@purpose ", con.dupcon())
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 300).Value = cmbCategory.Text.Trim.ToUpper
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 300).Value = cmbSubcategory.Text.Trim.ToUpper
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 300).Value = item
        cmd.Parameters.Add("@Purpose", SqlDbType.VarChar, 300).Value = EngName
        Dim reader As SqlDataReader
        If con.sqlcon().State = ConnectionState.Closed Then con.sqlcon().Open()
        reader = cmd.ExecuteReader
        While reader.Read()
            ' Each value is added as an Object exactly as the reader returns it, so a NULL
            ' batchcode would appear in the list as DBNull.
            barcode.Add(reader(0))
        End While
        reader.Close()
        con.sqlcon().Close()
        Return barcode
    End Function

    ''' <summary>
    ''' Returns the string "exist" if any active (status=0) customer row has the same company, model
    ''' and serial number as the arguments, and "notexist" otherwise. The arguments are upper-cased
    ''' before comparison but the stored values are not, so rows saved in another case do not match.
    ''' The query runs on the caller's connection and transaction.
    ''' </summary>
    Public Function checkduplicatecustomer(ByVal company As String, ByVal model As String, ByVal slno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        Dim cmd As SqlCommand
        Dim reader As SqlDataReader
        Dim dt2 As New DataTable
        Dim val As String = "notexist"
        cmd = New SqlCommand("select company,model,meslno from customer_records where status=0", con1, trans)
        reader = cmd.ExecuteReader
        ' Loading every active row into a DataTable lets the reader close before the comparison
        ' loop, which frees the connection for the caller's next command.
        dt2.Load(reader)
        reader.Close()
        For i As Integer = 0 To dt2.Rows.Count - 1
            ' The loop does not stop at a match, but the result is the same because nothing ever
            ' sets val back to "notexist".
            If dt2.Rows(i)(0) = company.ToUpper And dt2.Rows(i)(1) = model.ToUpper And dt2.Rows(i)(2) = slno.ToUpper Then
                val = "exist"
            End If
        Next
        Return val
    End Function

    ''' <summary>
    ''' Produces the next serial for Purchase rows in other_expenses as the current maximum slno
    ''' plus one. MAX returns NULL on an empty set, which arrives as DBNull and gives "1". It uses
    ''' the class's con1 and trans, so those must hold an open connection and its transaction when
    ''' it is called.
    ''' </summary>
    Public Function generate_otherexp_Id() As String
        Dim cmd1 As SqlCommand = New SqlCommand("select max(slno) from other_expenses where type='Purchase'", con1, trans)
        Dim transId As String
        Dim obj As Object = cmd1.ExecuteScalar()
        If obj Is DBNull.Value Then
            transId = 1
        Else
            Dim id As String = CType(obj, String)
            ' String plus Integer makes VB parse the string as a number, so "41" + 1 gives 42 and
            ' not "411". A non-numeric slno would throw an InvalidCastException here.
            transId = id + 1
        End If

        Dim Tid As String = transId.ToString
        Return Tid
    End Function
#End Region


#Region "main Forms"
    ''' <summary>
    ''' Keyboard navigation: Enter moves on to the quantity box and Escape returns to the spare
    ''' selector.
    ''' </summary>
    Private Sub cbobcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbobcode.KeyDown
        If e.KeyCode = Keys.Enter Then txtquantity.Focus()
        If e.KeyCode = Keys.Escape Then cmbspare.Focus()

    End Sub

    Private Sub cbobcode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobcode.SelectedIndexChanged
    End Sub


    ''' <summary>
    ''' Mirrors txtverification_TextChanged so that editing the spare cost also refreshes the total.
    ''' </summary>
    Private Sub txtsparecost_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsparecost.TextChanged
        txttotalamount.Text = 0
        txttotalamount.Text = Val(txttotalamount.Text) + Val(txtservicecharge.Text) + Val(txtverification.Text) + Val(txtsparecost.Text)
    End Sub

    ''' <summary>
    ''' Returns 1 if an active lmo_details row matches all three values exactly, and 0 otherwise,
    ''' including when there are no rows. No return type is declared, so the result comes back as an
    ''' Object. It uses the class's con1 and trans.
    ''' </summary>
    Public Function checklmoexists(ByVal panchayath As String, ByVal lmo As String, ByVal lmoregion As String)
        Dim cmd1 As SqlCommand = New SqlCommand("select panchayath,lmo,lmoregion from lmo_details where  status=0", con1, trans)
        Dim reader As SqlDataReader
        Dim Position As Integer
        reader = cmd1.ExecuteReader
        While reader.Read
            If reader(0) = panchayath And reader(1) = lmo And reader(2) = lmoregion Then
                Position = 1
                ' Leaving the loop on the first match is required, because a later non-matching
                ' row would otherwise reset Position to 0.
                Exit While
            Else
                Position = 0
            End If
        End While
        ' The reader has to be closed before any other command runs on the same connection.
        reader.Close()
        Return Position
    End Function


#End Region
    'Query


    Public Function insertsparedetails(ByVal itemcode As String, ByVal spare As String, ByVal qty As Double, ByVal unitprice As Double, ByVal taxamount As Double, ByVal totalAmt As Double, ByVal batchcode As String, ByVal receiptno As String, ByVal Category As String, ByVal SubCategory As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' Inserts one spare line for a receipt and returns the rows affected, normally 1. Because
        ' it runs on the caller's con1 and trans, the line commits or rolls back with the rest of
        ' that transaction.
        Dim cmd As New SqlCommand("INSERT INTO SEVICESPARE_DETAILS  (itemcode, spare, qty, unitprice, taxamount, totalAmt, batchcode, receiptno,Category,SubCategory)VALUES " _
                          & " (@itemcode, @spare, @qty, @unitprice, @taxamount, @totalAmt, @batchcode, @receiptno,@Category,@subCategory)", con1, trans)
        cmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 550).Value = itemcode
        cmd.Parameters.Add("@spare", SqlDbType.VarChar, 550).Value = spare
        cmd.Parameters.Add("@qty", SqlDbType.Float, 550).Value = qty
        cmd.Parameters.Add("@unitprice", SqlDbType.Money, 550).Value = unitprice
        cmd.Parameters.Add("@taxamount", SqlDbType.Float, 550).Value = taxamount
        cmd.Parameters.Add("@totalAmt", SqlDbType.Money, 550).Value = totalAmt
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 550).Value = batchcode
        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 550).Value = receiptno
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 550).Value = Category
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 550).Value = SubCategory
        Dim x As Integer = cmd.ExecuteNonQuery()
        Return x
    End Function

    ''' <summary>
    ''' Removes the active spare lines of a receipt inside the caller's transaction. It returns the
    ''' number deleted, which is 0 when the receipt has none.
    ''' </summary>
    Public Function deletesparedetails(ByVal receiptno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("DELETE FROM SEVICESPARE_DETAILS where  status=0 and receiptno= @receiptno", con1, trans)
        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 550).Value = receiptno
        Dim x As Integer = cmd.ExecuteNonQuery()
        Return x
    End Function

    'insert servicemaster

    Public Function insertsevicemaster(ByVal receiptno As String, ByVal engineer As String, ByVal customer As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal complaint As String, ByVal servicetype As String, ByVal sparereplaced As String, ByVal servicecharge As Double, ByVal verificationfee As Double, ByVal sparecost As Double, ByVal totalcost As Double, ByVal laststampdate As Date, ByVal stampquarter As String, ByVal capacity As String, ByVal panchayath As String, ByVal lmo As String, ByVal lmocircle As String, ByVal machine As String, ByVal model As String, ByVal meslno As String, ByVal prevStampnigDetails As String, ByVal serviceno As String, ByVal Incentive As Double, ByVal Machine_Id As String) As Integer
        ' Inserts one SERVICEMASTER row and returns the rows affected. It takes no connection
        ' arguments and uses the class's con1 and trans. Parameters bind by name, so the order of
        ' the Add calls below need not follow the column list.
        Dim cmd As New SqlCommand("INSERT INTO SERVICEMASTER (receiptno, engineer, customer, address, place, phone, complaint, servicetype, sparereplaced, servicecharge, verificationfee, sparecost, totalcost, laststampdate, " _
                                  & " stampquarter, capacity, panchayath, lmo, lmocircle, machine, model, meslno, prevStampnigDetails,serviceno,Incentive,machine_id)VALUES " _
                                  & " (@receiptno, @engineer, @customer, @address, @place, @phone, @complaint, @servicetype, @sparereplaced, @servicecharge, @verificationfee, @sparecost, @totalcost, @laststampdate, " _
                                  & " @stampquarter, @capacity, @panchayath, @lmo, @lmocircle, @machine, @model, @meslno, @prevStampnigDetails,@serviceno,@Incentive,@machine_id)", con1, trans)

        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 550).Value = receiptno
        cmd.Parameters.Add("@engineer", SqlDbType.VarChar, 550).Value = engineer
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 550).Value = customer
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 550).Value = address
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 550).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 550).Value = phone
        cmd.Parameters.Add("@complaint", SqlDbType.VarChar, 550).Value = complaint
        cmd.Parameters.Add("@servicetype", SqlDbType.VarChar, 550).Value = servicetype
        cmd.Parameters.Add("@sparereplaced", SqlDbType.VarChar, 550).Value = sparereplaced
        cmd.Parameters.Add("@servicecharge", SqlDbType.Float, 550).Value = servicecharge
        cmd.Parameters.Add("@verificationfee", SqlDbType.Money, 550).Value = verificationfee
        cmd.Parameters.Add("@sparecost", SqlDbType.Money, 550).Value = sparecost
        cmd.Parameters.Add("@totalcost", SqlDbType.Money, 550).Value = totalcost
        ' A default Date value lies outside the SqlDbType.DateTime range and would make the insert
        ' fail, so callers must pass a real stamping date.
        cmd.Parameters.Add("@laststampdate", SqlDbType.DateTime, 550).Value = laststampdate
        cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 550).Value = capacity
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 550).Value = panchayath
        cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 550).Value = lmo
        cmd.Parameters.Add("@lmocircle", SqlDbType.VarChar, 550).Value = lmocircle
        cmd.Parameters.Add("@machine", SqlDbType.VarChar, 550).Value = machine
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 550).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 550).Value = meslno
        cmd.Parameters.Add("@prevStampnigDetails", SqlDbType.VarChar, 550).Value = prevStampnigDetails
        cmd.Parameters.Add("@serviceno", SqlDbType.VarChar, 550).Value = serviceno
        cmd.Parameters.Add("@stampquarter", SqlDbType.VarChar, 550).Value = stampquarter
        cmd.Parameters.Add("@Incentive", SqlDbType.Money, 550).Value = Incentive
        cmd.Parameters.Add("@Machine_Id", SqlDbType.VarChar, 550).Value = Machine_Id
        Dim x As Integer = cmd.ExecuteNonQuery()
        Return x
    End Function

    ''' <summary>
    ''' Overwrites every stored field of the active row for this receipt except machine_id, and
    ''' returns the rows affected. The result is 0 when the receipt does not exist or its status is
    ''' not 0. receiptno acts only as the key in the WHERE clause, so it cannot be changed through
    ''' this call.
    ''' </summary>
    Public Function updatesevicemaster(ByVal receiptno As String, ByVal engineer As String, ByVal customer As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal complaint As String, ByVal servicetype As String, ByVal sparereplaced As String, ByVal servicecharge As Double, ByVal verificationfee As Double, ByVal sparecost As Double, ByVal totalcost As Double, ByVal laststampdate As Date, ByVal stampquarter As String, ByVal capacity As String, ByVal panchayath As String, ByVal lmo As String, ByVal lmocircle As String, ByVal machine As String, ByVal model As String, ByVal meslno As String, ByVal prevStampnigDetails As String, ByVal serviceno As String, ByVal Incentive As Double) As Integer

        Dim cmd As New SqlCommand("UPDATE   SERVICEMASTER  SET    engineer = @engineer, customer = @customer, address = @address, place = @place, phone = @phone, complaint = @complaint,  " _
                    & " servicetype = @servicetype, sparereplaced = @sparereplaced, servicecharge = @servicecharge, verificationfee = @verificationfee, sparecost = @sparecost, " _
                    & " totalcost = @totalcost, laststampdate = @laststampdate, stampquarter = @stampquarter, capacity = @capacity, panchayath = @panchayath, lmo = @lmo, " _
                    & " lmocircle = @lmocircle, machine = @machine, model = @model, meslno = @meslno, prevStampnigDetails = @prevStampnigDetails, serviceno = @serviceno , Incentive=@Incentive" _
                    & " where receiptno = @receiptno and status=0", con1, trans)

        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 550).Value = receiptno
        cmd.Parameters.Add("@engineer", SqlDbType.VarChar, 550).Value = engineer
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 550).Value = customer
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 550).Value = address
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 550).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 550).Value = phone
        cmd.Parameters.Add("@complaint", SqlDbType.VarChar, 550).Value = complaint
        cmd.Parameters.Add("@servicetype", SqlDbType.VarChar, 550).Value = servicetype
        cmd.Parameters.Add("@sparereplaced", SqlDbType.VarChar, 550).Value = sparereplaced
        cmd.Parameters.Add("@servicecharge", SqlDbType.Float, 550).Value = servicecharge
        cmd.Parameters.Add("@verificationfee", SqlDbType.Money, 550).Value = verificationfee
        cmd.Parameters.Add("@sparecost", SqlDbType.Money, 550).Value = sparecost
        cmd.Parameters.Add("@totalcost", SqlDbType.Money, 550).Value = totalcost
        cmd.Parameters.Add("@laststampdate", SqlDbType.DateTime, 550).Value = laststampdate
        cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 550).Value = capacity
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 550).Value = panchayath
        cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 550).Value = lmo
        cmd.Parameters.Add("@lmocircle", SqlDbType.VarChar, 550).Value = lmocircle
        cmd.Parameters.Add("@machine", SqlDbType.VarChar, 550).Value = machine
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 550).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 550).Value = meslno
        cmd.Parameters.Add("@prevStampnigDetails", SqlDbType.VarChar, 550).Value = prevStampnigDetails
        cmd.Parameters.Add("@serviceno", SqlDbType.VarChar, 550).Value = serviceno
        cmd.Parameters.Add("@stampquarter", SqlDbType.VarChar, 550).Value = stampquarter
        cmd.Parameters.Add("@Incentive", SqlDbType.Money, 550).Value = Incentive
        Dim x As Integer = cmd.ExecuteNonQuery()
        Return x
    End Function

#Region "modify"

    ''' <summary>
    ''' Switches the form into modify mode: it clears the inputs, enables Modify, disables Completed
    ''' and unlocks the receipt box so a number can be typed and confirmed with Enter.
    ''' </summary>
    Private Sub btnReprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReprint.Click
        clear()
        dgviewspare.Rows.Clear()
        txtComplaintRegno.Focus()
        btnModify.Enabled = True
        bntcompleted.Enabled = False
        txtComplaintRegno.ReadOnly = False
    End Sub


    ''' <summary>
    ''' Enter in the receipt box starts the load of that record for modification.
    ''' </summary>
    Private Sub txtComplaintRegno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtComplaintRegno.KeyDown
        If e.KeyCode = Keys.Enter Then
            loadreportformodify()
        End If
    End Sub

    ''' <summary>
    ''' Fills the form from the SERVICEMASTER row for a receipt, whatever its status. Fields are
    ''' read by position, so the indexes below must follow the SELECT column order. Engineer,
    ''' machine, model and status are selected but not copied to any control here.
    ''' </summary>
    Public Sub loadservicemaster(ByVal receiptno As String)
        Dim cmd As New SqlCommand("SELECT   receiptno, engineer, customer, address, place, phone, complaint, servicetype, sparereplaced, servicecharge, verificationfee, sparecost, totalcost, laststampdate, " _
                    & " stampquarter, capacity, panchayath, lmo, lmocircle, machine, model, meslno, prevStampnigDetails, serviceno ,status,incentive " _
            & " FROM   SERVICEMASTER where receiptno=@receiptno", con.dupcon())
        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 250).Value = receiptno
        Dim reader As SqlDataReader
        If con.dupcon().State = ConnectionState.Closed Then con.dupcon().Open()
        reader = cmd.ExecuteReader
        If reader.HasRows Then
            While reader.Read

                txtcustname.Text = reader(2)
                txtcustaddress.Text = reader(3)
                txtPlace.Text = reader(4)
                txtphone.Text = reader(5)
                txtcomplaint.Text = reader(6)
                ' incentive is the last selected column, so it is read at index 25.
                txtIncentive.Text = reader(25)
                ' Only the exact value "Service" selects rb2; every other service type selects
                ' rb1.
                If reader(7) = "Service" Then
                    rb2.Checked = True
                Else
                    rb1.Checked = True
                End If

                ' The flag is trimmed and compared with "yes". Any other value, including empty,
                ' counts as "no". Both branches load the spare lines using the receipt number
                ' typed in txtComplaintRegno.
                If Trim(reader(8)) = "yes" Then
                    rbyes.Checked = True
                    sparereplace = "yes"
                    loadservicesparedetails(txtComplaintRegno.Text.Trim())

                Else
                    sparereplace = "no"
                    rbno.Checked = True
                    loadservicesparedetails(txtComplaintRegno.Text.Trim())
                End If
                ' Setting the verification and spare cost boxes fires their TextChanged handlers,
                ' which recompute the total from the current boxes.
                txtservicecharge.Text = reader(9)
                txtverification.Text = reader(10)
                txtsparecost.Text = reader(11)
                ' This line then replaces that computed sum with the stored total. txtmodTotal
                ' keeps its own copy of the stored total, separate from txttotalamount.
                txttotalamount.Text = reader(12)
                txtmodTotal.Text = reader(12)
                ' The stored date reaches the picker through its Text property, so the value must
                ' parse as a date.
                dtpstamp.Text = reader(13)
                txtStampingQuarter.Text = reader(14)
                txtcapacity.Text = reader(15)
                txtpanchayath.Text = reader(16)
                txtlmo.Text = reader(17)
                txtlmoregion.Text = reader(18)
                txtmeslno.Text = reader(21)
                ' prevStampnigDetails works the same way as the spare flag: "yes" checks rbyes1
                ' and anything else checks rbno1.
                If reader(22) = "yes" Then
                    rbyes1.Checked = True
                Else
                    rbno1.Checked = True
                End If
                txtcno.Text = reader(23)
            End While
            ' The complaint box is locked only when a record was found.
            txtcomplaint.ReadOnly = True
        End If
        reader.Close()

    End Sub


    ''' <summary>
    ''' Rebuilds the spare grid with one row per active spare line of the receipt. An unknown
    ''' receipt leaves the grid empty.
    ''' </summary>
    Public Sub loadservicesparedetails(ByVal receiptno As String)
        dgviewspares.Rows.Clear()

        Dim cmd As New SqlCommand("SELECT itemcode, spare, qty, unitprice, taxamount, totalAmt, batchcode, receiptno, category,subcategory FROM SEVICESPARE_DETAILS WHERE(receiptno = @receiptno and status=0 )", con.dupcon())
        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 250).Value = receiptno
        Dim reader As SqlDataReader
        If con.dupcon().State = ConnectionState.Closed Then con.dupcon().Open()
        reader = cmd.ExecuteReader
        If reader.HasRows Then
            While reader.Read
                Dim index As Integer
                ' The index is read before Rows.Add because the added row takes the new-row
                ' placeholder's position. This relies on the grid showing that placeholder row.
                index = dgviewspares.NewRowIndex
                dgviewspares.Rows.Add()
                dgviewspares.Rows(index).Cells("colcode").Value = reader(0)
                dgviewspares.Rows(index).Cells("colSpare").Value = reader(1)
                dgviewspares.Rows(index).Cells("colqty").Value = reader(2)
                dgviewspares.Rows(index).Cells("colup").Value = reader(3)
                dgviewspares.Rows(index).Cells("coltax").Value = reader(4)
                dgviewspares.Rows(index).Cells("coltamt").Value = reader(5)
                ' The receiptno column at index 7 is skipped, and category and subcategory are
                ' read from indexes 8 and 9.
                dgviewspares.Rows(index).Cells("colBatchcode").Value = reader(6)
                dgviewspares.Rows(index).Cells("colCategory").Value = reader(8)
                dgviewspares.Rows(index).Cells("colSubCategory").Value = reader(9)
            End While
        End If
        reader.Close()

    End Sub

    ''' <summary>
    ''' Returns the form to new-entry mode by clearing it and re-running assignwork_Load, then
    ''' re-enables Completed and the spare grid and disables Modify.
    ''' </summary>
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        clear()
        assignwork_Load(sender, e)
        btnModify.Enabled = False
        bntcompleted.Enabled = True
        dgviewspare.Enabled = True
    End Sub

#End Region
End Class
