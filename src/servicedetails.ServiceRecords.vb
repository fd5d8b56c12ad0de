' Prints service receipts and keeps the service records for the servicedetails form in SQL Server.
' serviceprint fills the printservice staging table from the form's text boxes and both grids,
' then hands that table and company_master to a Crystal report and sends it to the printer. Key
' and text handlers keep txttotalamount equal to service charge plus verification fee plus spare
' cost, and move focus between fields. The insert, delete, update and duplicate-check functions
' run on a connection and transaction passed in by the caller, so commit and rollback stay with
' the caller. loadservicemaster reads an active SERVICEMASTER row back into the controls.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class servicedetails
    Inherits Form

    ''' <summary>
    ''' Builds the print data and prints one copy. printservice is emptied first, so the report only
    ''' ever sees the current receipt. Each row repeats the customer and charge header fields: spare
    ''' rows carry item columns, and machine rows carry machine columns with ismachine set to 1.
    ''' </summary>
    Public Sub serviceprint()

        ' Truncate rather than delete empties the table in one step; without it, rows from the
        ' last receipt would print again.
        Dim cmdprint As New SqlCommand("truncate table printservice", con.dupcon())
        cmdprint.ExecuteNonQuery()

        Dim i As Integer = 0
        ' The loop stops at Count - 2, so the grid's last row is not written; the machine loop
        ' below runs to Count - 1 and writes every row.
        For i = i To dgviewspares.Rows.Count - 2
            Dim cmdToDbprint As New SqlCommand("INSERT INTO printservice (receiptno,engineer,customer,address,place,phone,complaint,servicecharge,verificationfee,sparecost," _
                                          & "servicedate,category,subcategory,spare,batchcode,qty,unitprice,taxamount,totalamt,totamt,incentive) VALUES(@r,@engineer,@customer,@address,@place,@phone,@complaint,@servicecharge,@verificationfee,@sparecost,@servicedate," _
                                          & "@category,@subcategory,@spare,@batchcode,@qty,@unitprice,@taxamount,@totalamt,@totamt,@incentive)", con.dupcon)
            ' The receipt number is the complaint number with an "S" prefix: "105" in txtCmpNo is
            ' stored as "S105".
            cmdToDbprint.Parameters.Add("@r", SqlDbType.VarChar, 500).Value = "S" & txtCmpNo.Text.Trim()
            cmdToDbprint.Parameters.Add("@engineer", SqlDbType.VarChar, 500).Value = lblEngg.Text.Trim().ToUpper
            cmdToDbprint.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = txtcustname.Text.Trim().ToUpper
            cmdToDbprint.Parameters.Add("@address", SqlDbType.VarChar, 500).Value = txtcustaddress.Text.Trim().ToUpper
            cmdToDbprint.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = txtPlace.Text.Trim
            cmdToDbprint.Parameters.Add("@phone", SqlDbType.VarChar, 500).Value = txtphone.Text.Trim
            cmdToDbprint.Parameters.Add("@complaint", SqlDbType.VarChar, 500).Value = txtcomplaint.Text.Trim().ToUpper
            ' Val reads the leading number and ignores the rest, so "12.5abc" gives 12.5 and an
            ' empty box gives 0 rather than an error.
            cmdToDbprint.Parameters.Add("@servicecharge", SqlDbType.Float).Value = Val(txtservicecharge.Text)
            cmdToDbprint.Parameters.Add("@verificationfee", SqlDbType.Float).Value = Val(txtverification.Text)
            cmdToDbprint.Parameters.Add("@sparecost", SqlDbType.Float).Value = Val(txtsparecost.Text)
            ' The picker's display text is passed to a DateTime parameter and converted when the
            ' command runs, so it must be in a form the conversion accepts.
            cmdToDbprint.Parameters.Add("@servicedate", SqlDbType.DateTime).Value = dtppDate.Text
            cmdToDbprint.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = dgviewspares.Rows(i).Cells("colCategory").Value
            cmdToDbprint.Parameters.Add("@SubCategory", SqlDbType.VarChar, 500).Value = dgviewspares.Rows(i).Cells("colSubCategory").Value
            cmdToDbprint.Parameters.Add("@spare", SqlDbType.VarChar, 500).Value = dgviewspares.Rows(i).Cells("colSpare").Value()
            cmdToDbprint.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = dgviewspares.Rows(i).Cells("colBatchcode").Value()
            ' Grid cells go through Val as well, so an empty quantity, price or tax cell is stored
            ' as 0.
            cmdToDbprint.Parameters.Add("@qty", SqlDbType.Float).Value = Val(dgviewspares.Rows(i).Cells("colqty").Value)
            cmdToDbprint.Parameters.Add("@unitprice", SqlDbType.Float).Value = Val(dgviewspares.Rows(i).Cells("colup").Value)
            cmdToDbprint.Parameters.Add("@taxamount", SqlDbType.Float).Value = Val(dgviewspares.Rows(i).Cells("coltax").Value)
            cmdToDbprint.Parameters.Add("@totalamt", SqlDbType.Float).Value = Val(dgviewspares.Rows(i).Cells("coltamt").Value)
            ' Every row carries the same receipt total and incentive, so the report can read them
            ' from any row.
            cmdToDbprint.Parameters.Add("@totamt", SqlDbType.Float).Value = Val(txttotalamount.Text)
            cmdToDbprint.Parameters.Add("@incentive", SqlDbType.Float).Value = Val(txtIncentive.Text)
            cmdToDbprint.ExecuteNonQuery()
        Next

        Dim j As Integer = 0
        ' Writes one printservice row per machine grid row. The literal 1 in the VALUES list marks
        ' these rows as machine rows, so the report can tell them apart from spare rows.
        For j = j To dgviewspare.Rows.Count - 1
            Dim cmdToDbercordprint As New SqlCommand("INSERT INTO printservice (receiptno,engineer,customer,address,place,phone,complaint,servicecharge,verificationfee,sparecost," _
                                      & "servicedate,machine,model,meslno,totamt,ismachine,incentive,cdate) VALUES(@receiptno,@engineer,@customer,@address,@place,@phone,@complaint,@servicecharge,@verificationfee,@sparecost,@servicedate," _
                                      & "@machine,@model,@meslno,@totamt,1,@incentive,@cdate)", con.dupcon)

            cmdToDbercordprint.Parameters.Add("@receiptno", SqlDbType.VarChar, 500).Value = "S" & txtCmpNo.Text.Trim()
            cmdToDbercordprint.Parameters.Add("@engineer", SqlDbType.VarChar, 500).Value = lblEngg.Text.Trim().ToUpper
            cmdToDbercordprint.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = txtcustname.Text.Trim().ToUpper
            cmdToDbercordprint.Parameters.Add("@address", SqlDbType.VarChar, 500).Value = txtcustaddress.Text.Trim().ToUpper
            cmdToDbercordprint.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = txtPlace.Text.Trim
            cmdToDbercordprint.Parameters.Add("@phone", SqlDbType.VarChar, 500).Value = txtphone.Text.Trim
            cmdToDbercordprint.Parameters.Add("@complaint", SqlDbType.VarChar, 500).Value = txtcomplaint.Text.Trim().ToUpper
            cmdToDbercordprint.Parameters.Add("@servicecharge", SqlDbType.Float).Value = Val(txtservicecharge.Text)
            cmdToDbercordprint.Parameters.Add("@verificationfee", SqlDbType.Float).Value = Val(txtverification.Text)
            cmdToDbercordprint.Parameters.Add("@sparecost", SqlDbType.Float).Value = Val(txtsparecost.Text)
            cmdToDbercordprint.Parameters.Add("@servicedate", SqlDbType.DateTime).Value = dtppDate.Text
            ' The cell names are the grid's column names exactly as declared, so they must match
            ' spelling for spelling.
            cmdToDbercordprint.Parameters.Add("@machine", SqlDbType.VarChar, 500).Value = dgviewspare.Rows(j).Cells("cxolComapny").Value
            cmdToDbercordprint.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = dgviewspare.Rows(j).Cells("colModel").Value()
            cmdToDbercordprint.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = dgviewspare.Rows(j).Cells("colslno").Value()
            cmdToDbercordprint.Parameters.Add("@totamt", SqlDbType.Float).Value = Val(txttotalamount.Text)
            cmdToDbercordprint.Parameters.Add("@incentive", SqlDbType.Float).Value = Val(txtIncentive.Text)
            ' The complaint date comes from the grid cell's value as it stands, not from the date
            ' picker.
            cmdToDbercordprint.Parameters.Add("@cdate", SqlDbType.DateTime).Value = dgviewspare.Rows(j).Cells("colcomplaintdate").Value
            cmdToDbercordprint.ExecuteNonQuery()
        Next
        Dim dt As New DataTable
        ' Reads back every row that was just written; because of the truncate above, that is only
        ' this receipt's rows.
        Dim da As New SqlDataAdapter("select * from printservice ", con.dupcon)
        da.Fill(dt)

        Dim dt1 As New DataTable
        Dim dt2 As New DataTable
        ' Only the first row of the returned table is used, for gst_no, state, state_code and
        ' bill_type; an empty table makes Rows(0) throw before anything prints.
        dt2 = op.selecttype(com.fetch_company())
        Dim da1 As New SqlDataAdapter("select * from company_master", con.dupcon)
        da1.Fill(dt1)
        Dim report As New ReportDocument
        Dim report1 As New ReportDocument
        Dim str As String = ""
        ' Builds a line such as "GSTIN: <gst> |State :<state> |State Code :<code>" that is only
        ' placed on the report in the Else branch.
        str = "GSTIN: " & dt2.Rows(0)("gst_no") & " |State :" & dt2.Rows(0)("state") & " |State Code :" & dt2.Rows(0)("state_code")

        ' The bill_type column picks the layout: "No" uses serviceprintreport as it is, and any
        ' other value uses serviceprintcompo with two text objects filled in.
        If dt2.Rows(0)("bill_type") = "No" Then

            report = New serviceprintreport

        Else

            report = New serviceprintcompo
            Dim txtstate As TextObject
            ' Sections(2) is the third section of serviceprintcompo, and the text objects are
            ' found by name there, so renaming Text18 or Text7 in the report breaks this lookup.
            txtstate = report.ReportDefinition.Sections(2).ReportObjects("Text18")
            txtstate.Text = str
            Dim txt As TextObject
            txt = report.ReportDefinition.Sections(2).ReportObjects("Text7")
            ' Text7 shows the service charge exactly as typed, not formatted through Val.
            txt.Text = txtservicecharge.Text


        End If

        ' Table index 0 gets the print rows and index 1 gets company_master, so the order must
        ' match the table order defined in both reports.
        report.Database.Tables(0).SetDataSource(dt)
        report.Database.Tables(1).SetDataSource(dt1)
        ' One copy, not collated, pages 1 to 1, so only the first page of the report is printed.
        report.PrintToPrinter(1, False, 1, 1)
        report.Close()
    End Sub
    ''' <summary>
    ''' Enter recomputes the total from the three charge boxes and moves to it; Escape steps back to
    ''' the service charge box.
    ''' </summary>
    Private Sub txtverification_KeyDown(sender As Object, e As KeyEventArgs) Handles txtverification.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' For example 200 + 50 + 120 gives 370; the sum is a Double that VB converts to text
            ' when it is assigned.
            txttotalamount.Text = Val(txtservicecharge.Text) + Val(txtverification.Text) + Val(txtsparecost.Text.Trim())
            txttotalamount.Focus()
        End If
        If (e.KeyCode = Keys.Escape) Then
            txtservicecharge.Focus()
        End If
    End Sub
    Private Sub txtverification_TextChanged(sender As Object, e As EventArgs) Handles txtverification.TextChanged
        ' Setting the total to 0 first makes the Val(txttotalamount.Text) term below add nothing,
        ' so the result is only the sum of the three charges, e.g. 200 + 50 + 0 = 250.
        txttotalamount.Text = 0
        txttotalamount.Text = Val(txttotalamount.Text) + Val(txtservicecharge.Text) + Val(txtverification.Text) + Val(txtsparecost.Text)
    End Sub
    ''' <summary>
    ''' Returns the distinct batch codes of an item that still have stock left with the named
    ''' engineer, i.e. trn_qty minus used_qty above 0. Category and subcategory come from the combo
    ''' boxes in upper case, not from the arguments. The list is empty when nothing matches.
    ''' </summary>
    Public Function fetch_Bcode_org(item As String, EngName As String) As ArrayList
        Dim list As New ArrayList
        Dim cmd As New SqlCommand("SELECT  distinct(batchcode) FROM  eng_stock where itemname=@itemname and trn_qty-used_qty>0 and category=@category and subcategory=@subcategory " & _
                                  " and engname=@purpose ", con.dupcon)
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 300).Value = cmbCategory.Text.Trim().ToUpper
        cmd.Parameters.Add("@SubCategory", SqlDbType.VarChar, 300).Value = cmbSubcategory.Text.Trim().ToUpper
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 300).Value = item
        cmd.Parameters.Add("@Purpose", SqlDbType.VarChar, 300).Value = EngName
        Dim dr As SqlDataReader
        ' Opens con.sqlcon only when it is closed, and closes it again after reading.
        If (con.sqlcon.State = ConnectionState.Closed) Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader()
        While (dr.Read())
            ' Only the first column, the batch code, is added; codes repeated in the table come
            ' back once because of DISTINCT.
            list.Add(dr(0))
        End While

        dr.Close()
        con.sqlcon.Close()
        Return list


    End Function
    ''' <summary>
    ''' Returns "exist" when any active (status=0) customer_records row has the same company, model
    ''' and serial number, and "notexist" otherwise, including when there are no rows. The command
    ''' uses the caller's connection and transaction, so the read sees that transaction's
    ''' uncommitted rows.
    ''' </summary>
    Public Function checkduplicatecustomer(company As String, model As String, slno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        Dim exist As String = "notexist"

        Dim dt As New DataTable
        Dim cmd As New SqlCommand("select company,model,meslno from customer_records where status=0", con1, trans)
        Dim reader As SqlDataReader
        reader = cmd.ExecuteReader()
        ' The whole active table is loaded and compared in memory, so the cost grows with every
        ' active record.
        dt.Load(reader)
        reader.Close()

        For i As Integer = 0 To dt.Rows.Count - 1
            ' The arguments are upper-cased but the stored values are not, so a match needs the
            ' stored values to be upper case too. The loop does not stop at the first match.
            If (dt.Rows(i).Item(0) = company.ToUpper) And (dt.Rows(i).Item(1) = model.ToUpper) And (dt.Rows(i).Item(2) = slno.ToUpper) Then
                exist = "exist"
            End If
        Next
        Return exist

    End Function
    ''' <summary>
    ''' Returns the next number after the highest slno of Purchase rows in other_expenses, using the
    ''' form-level con1 and trans. With no rows, MAX returns NULL and the result is "1"; with a
    ''' highest slno of 41 it is "42".
    ''' </summary>
    Public Function generate_otherexp_Id() As String

        Dim generatedId As String

        Dim cmd As New SqlCommand("select max(slno) from other_expenses where type='Purchase'", con1, trans)
        Dim Result As Object = cmd.ExecuteScalar()


        If Result Is DBNull.Value Then
            generatedId = 1
        Else
            ' The scalar is held as a string, and adding 1 makes VB convert it to a number, so a
            ' value that is not numeric throws here.
            Dim result1 As String = Result
            generatedId = result1 + 1
        End If


        Dim str As String = generatedId.ToString()

        Return str

    End Function
    ''' <summary>
    ''' Enter moves on to quantity and Escape steps back to the spare combo, keeping keyboard entry
    ''' in step with the spare fields.
    ''' </summary>
    Private Sub cbobcode_KeyDown(sender As Object, e As KeyEventArgs) Handles cbobcode.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            txtquantity.Focus()
        End If
        If (e.KeyCode = Keys.Escape) Then
            cmbspare.Focus()
        End If
    End Sub
    Private Sub cbobcode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbobcode.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Only moves focus; the total is recomputed in the TextChanged handler below, not on Enter.
    ''' </summary>
    Private Sub txtsparecost_KeyDown(sender As Object, e As KeyEventArgs) Handles txtsparecost.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            txttotalamount.Focus()
        ElseIf (e.KeyCode = Keys.Escape) Then
            txtverification.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same recompute as the verification handler, so editing any of these boxes keeps the total
    ''' current: 200 + 50 + 75 gives 275.
    ''' </summary>
    Private Sub txtsparecost_TextChanged(sender As Object, e As EventArgs) Handles txtsparecost.TextChanged
        txttotalamount.Text = 0
        txttotalamount.Text = Val(txttotalamount.Text) + Val(txtservicecharge.Text) + Val(txtverification.Text) + Val(txtsparecost.Text)

    End Sub
    ''' <summary>
    ''' Returns 1 when an active lmo_details row matches the panchayath, lmo and region exactly,
    ''' otherwise 0, and 0 for an empty table. There is no declared return type, so the Integer
    ''' comes back as Object. It uses the form-level con1 and trans.
    ''' </summary>
    Public Function checklmoexists(panchayath As String, lmo As String, lmoregion As String)
        Dim exist As Integer
        Dim cmd As New SqlCommand("select panchayath,lmo,lmoregion from lmo_details where  status=0", con1, trans)
        Dim reader As SqlDataReader
        reader = cmd.ExecuteReader()
        While (reader.Read())
            If (reader(0) = panchayath) And (reader(1) = lmo) And (reader(2) = lmoregion) Then
                exist = 1
                ' Stops at the first match so later rows cannot reset the flag to 0.
                Exit While
            Else
                exist = 0
            End If
        End While
        reader.Close()

        Return exist


    End Function
    ''' <summary>
    ''' Inserts one spare line for a receipt inside the caller's transaction and returns the rows
    ''' affected, 1 on success. A failed insert throws, and the caller's transaction decides whether
    ''' earlier statements stay.
    ''' </summary>
    Public Function insertsparedetails(ByVal itemcode As String, ByVal spare As String, ByVal qty As Double, ByVal unitprice As Double, _
                                       ByVal taxamount As Double, ByVal totalAmt As Double, ByVal batchcode As String, ByVal receiptno As String, _
                                       Category As String, SubCategory As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("INSERT INTO SEVICESPARE_DETAILS  (itemcode, spare, qty, unitprice, taxamount, totalAmt, batchcode, receiptno,Category,SubCategory)" & _
                                  "VALUES  (@itemcode, @spare, @qty, @unitprice, @taxamount, @totalAmt, @batchcode, @receiptno,@Category,@subCategory)", con1, trans)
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

        Dim count As Integer
        count = cmd.ExecuteNonQuery()
        Return count

    End Function
    ''' <summary>
    ''' Removes only the active (status=0) spare lines of a receipt inside the caller's transaction
    ''' and returns how many were deleted, 0 if none matched.
    ''' </summary>
    Public Function deletesparedetails(ByVal receiptno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer


        Dim cmd As New SqlCommand("DELETE FROM SEVICESPARE_DETAILS where  status=0 and receiptno= @receiptno", con1, trans)
        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 550).Value = receiptno

        Dim count As Integer
        count = cmd.ExecuteNonQuery()
        Return count

    End Function
    ''' <summary>
    ''' Inserts one SERVICEMASTER row with all header, stamping, LMO and machine fields and returns
    ''' the rows affected. It runs on the form-level con1 and trans, so that transaction must be
    ''' open before the call.
    ''' </summary>
    Public Function insertsevicemaster(ByVal receiptno As String, ByVal engineer As String, ByVal customer As String, _
                                       ByVal address As String, ByVal place As String, ByVal phone As String, ByVal complaint As String, ByVal servicetype As String, _
                                       ByVal sparereplaced As String, ByVal servicecharge As Double, ByVal verificationfee As Double, ByVal sparecost As Double, _
                                       ByVal totalcost As Double, ByVal laststampdate As Date, ByVal stampquarter As String, ByVal capacity As String, _
                                       ByVal panchayath As String, ByVal lmo As String, ByVal lmocircle As String, ByVal machine As String, ByVal model As String, _
                                       ByVal meslno As String, ByVal prevStampnigDetails As String, ByVal serviceno As String, Incentive As Double, Machine_ID As String) As Integer


        Dim cmd As New SqlCommand("INSERT INTO SERVICEMASTER (receiptno, engineer, customer, address, place, phone, complaint, servicetype," & _
                                  " sparereplaced, servicecharge, verificationfee, sparecost, totalcost, laststampdate, " & _
                                  " stampquarter, capacity, panchayath, lmo, lmocircle, machine, model, meslno, prevStampnigDetails,serviceno,Incentive,Machine_ID)" & _
                                  "VALUES  (@receiptno, @engineer, @customer, @address, @place, @phone, @complaint, @servicetype," & _
                                  " @sparereplaced, @servicecharge, @verificationfee, @sparecost, @totalcost, @laststampdate, " & _
                                  " @stampquarter, @capacity, @panchayath, @lmo, @lmocircle, @machine, @model, @meslno, @prevStampnigDetails,@serviceno,@Incentive,@Machine_ID)", con1, trans)
        ' Parameters are matched by name, not by position, so @stampquarter can be added after
        ' @serviceno without changing the column it fills.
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
        cmd.Parameters.Add("@Machine_ID", SqlDbType.VarChar, 550).Value = Machine_ID

        Dim count As Integer

        count = cmd.ExecuteNonQuery()
        Return count

    End Function
    ''' <summary>
    ''' Marks every SERVICEMASTER row with this receipt number as status 1 on the form-level con1
    ''' and trans, and returns the count. loadservicemaster filters on status=0, so those rows no
    ''' longer load; a row inserted later with the same receipt number becomes the active one.
    ''' </summary>
    Public Function updatesevicemaster(ByVal receiptno As String, ByVal engineer As String, ByVal customer As String, _
                                       ByVal address As String, ByVal place As String, ByVal phone As String, ByVal complaint As String, ByVal servicetype As String, _
                                       ByVal sparereplaced As String, ByVal servicecharge As Double, ByVal verificationfee As Double, ByVal sparecost As Double, _
                                       ByVal totalcost As Double, ByVal laststampdate As Date, ByVal stampquarter As String, ByVal capacity As String, _
                                       ByVal panchayath As String, ByVal lmo As String, ByVal lmocircle As String, ByVal machine As String, ByVal model As String, _
                                       ByVal meslno As String, ByVal prevStampnigDetails As String, ByVal serviceno As String, Incentive As Double) As Integer


        Dim cmd As New SqlCommand("UPDATE   SERVICEMASTER  SET    status=1 where receiptno = @receiptno ", con1, trans)
        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 550).Value = receiptno

        Dim count As Integer

        count = cmd.ExecuteNonQuery()
        Return count


    End Function

    ''' <summary>
    ''' Resets the form for reprinting. Leaving the completed button disabled is the state the
    ''' complaint-number Enter handler checks before loading a record.
    ''' </summary>
    Private Sub btnReprint_Click(sender As Object, e As EventArgs) Handles btnReprint.Click
        clear()
        dgviewspare.Rows.Clear()
        btnModify.Enabled = True
        bntcompleted.Enabled = False

    End Sub
    Private Sub txtComplaintRegno_KeyDown(sender As Object, e As KeyEventArgs)

        ' Loads the saved record only while completion is disabled, so Enter on a new entry does
        ' not overwrite the fields being typed.
        If e.KeyCode = Keys.Enter And bntcompleted.Enabled = False Then
            loadreportformodify()
            btnModify.Enabled = True
            bntcompleted.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Fills the form from the active SERVICEMASTER row for a receipt number. Only the first
    ''' matching row is read: the reader is closed and the method returns inside the loop. With no
    ''' match nothing changes and the reader is just closed.
    ''' </summary>
    Public Sub loadservicemaster(ByVal receiptno As String)
        Dim cmd As New SqlCommand("SELECT   receiptno, engineer, customer, address, place, phone, complaint, servicetype," & _
                                  " sparereplaced, servicecharge, verificationfee, sparecost, totalcost, laststampdate, " & _
                                  " stampquarter, capacity, panchayath, lmo, lmocircle, machine, model, meslno, prevStampnigDetails, serviceno ,status,incentive,machine_ID  FROM   SERVICEMASTER where receiptno=@receiptno and status=0", con.dupcon())
        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 250).Value = receiptno
        Dim reader As SqlDataReader

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        reader = cmd.ExecuteReader()


        If reader.HasRows Then
            While (reader.Read())

                ' Columns are read by position in the SELECT order: 2 is customer, 7 servicetype,
                ' 8 sparereplaced, 22 prevStampnigDetails, 23 serviceno, 25 incentive. Adding or
                ' reordering columns in the SELECT shifts every index below.
                txtcustname.Text = reader(2)
                txtcustaddress.Text = reader(3)
                txtPlace.Text = reader(4)
                txtphone.Text = reader(5)
                txtcomplaint.Text = reader(6)
                ' Format with "0.00" turns a stored 150 into "150.00".
                txtIncentive.Text = Format(reader(25), "0.00")
                ' Only the exact text "Service" selects rb2; any other service type selects rb1.
                If (reader(7) = "Service") Then
                    rb2.Checked = True
                Else
                    rb1.Checked = True
                End If
                ' Both branches load the spare lines, keyed by txtCmpNo rather than the receiptno
                ' argument; they differ only in which radio button and sparereplace value are set.
                If Trim(reader(8)) = "yes" Then
                    rbyes.Checked = True
                    sparereplace = "yes"
                    loadservicesparedetails(txtCmpNo.Text.Trim())
                Else
                    sparereplace = "no"
                    rbno.Checked = True
                    loadservicesparedetails(txtCmpNo.Text.Trim())
                End If

                txtservicecharge.Text = Format(reader(9), "0.00")
                txtverification.Text = Format(reader(10), "0.00")
                txtsparecost.Text = Format(reader(11), "0.00")
                txttotalamount.Text = Format(reader(12), "0.00")
                ' txtmodTotal keeps the stored total without formatting, apart from the formatted
                ' value shown in txttotalamount.
                txtmodTotal.Text = reader(12)
                dtpstamp.Text = reader(13)
                txtStampingQuarter.Text = reader(14)
                txtcapacity.Text = reader(15)
                txtpanchayath.Text = reader(16)
                txtlmo.Text = reader(17)
                txtlmoregion.Text = reader(18)
                txtmeslno.Text = reader(21)
                ' Only the exact text "yes" checks rbyes1; anything else, including "Yes", checks
                ' rbno1.
                If (reader(22) = "yes") Then
                    rbyes1.Checked = True
                Else
                    rbno1.Checked = True
                End If
                txtcno.Text = reader(23)
                reader.Close()
                Return
            End While
            txtcomplaint.ReadOnly = True

        End If
        reader.Close()

    End Sub


End Class
