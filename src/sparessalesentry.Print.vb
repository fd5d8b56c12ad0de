' Handles the Print button of the spares sales entry form: it stages the current invoice in a SQL
' Server table and then calls a print routine. A GST status lookup chooses the path. Without GST,
' a radio choice writes to All_Bill_Master and calls PrintEntry("8"), or writes to
' All_Bill_Master1 and calls PrintEntry("8B"). With GST, rows go to All_Bill_Master with a
' CGST/SGST or IGST split, and report8print_withsize8GST runs. Each path empties its table, then
' writes one row per grid line and repeats company and invoice totals on every row.
Imports System.Data.SqlClient

Imports System.Drawing.Printing

Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class sparessalesentry
    Inherits Form

    ''' <summary>
    ''' A SqlException from any path shows its message, closes this form and opens the login form.
    ''' No other exception type is caught here, so those reach the caller.
    ''' </summary>
    Private Sub btnprint_Click(sender As Object, e As EventArgs) Handles btnprint.Click
        Try
            ' An empty GST status selects the non-GST layout below. Any other value selects the
            ' GST layout in the Else branch.
            Dim gstghk As String = load_GST_Status()
            If gstghk = "" Then

                Dim CO As New DataTable
                ' Row 0 of this table supplies columns 0 to 10 for every inserted row, so it must
                ' hold at least one row with eleven columns. An empty table throws an exception
                ' that the SqlException handler does not catch.
                CO = fetchcompanydetails()

                Dim cmd As SqlCommand
                Dim cmd1 As SqlCommand
                ' rbopt1 and rbopt2 pick the staging table and the report code. If neither is
                ' checked, nothing is truncated or written and only a prompt is shown.
                If rbopt1.Checked = True Then
                    ' Truncating first means the table holds only this invoice's rows once the
                    ' loop ends.
                    cmd = New SqlCommand("truncate table All_Bill_Master", sqlcon)
                    cmd.ExecuteNonQuery()

                    ' The bound stops one row short of the grid's end, so the grid's last row is
                    ' never written. A grid with only one row writes nothing.
                    For r As Integer = 0 To dgv.Rows.Count - 2


                        cmd = New SqlCommand("INSERT INTO All_Bill_Master(company1,regaddress,regphone,regmobile,regemail,address1,phone1,mobile1,email,tin,cst,Bill_No, Sl_No, Cus_name, Cus_Tin, Cus_Cst, Bill_Date,company, Item_Name, Tax, Qty, Unit_Price,total, Vat_Amount, Cess_Amount,SubTotal, Grant_Total,Discount,taxable,tax_amt,total1,category,subcategory) VALUES (@company1,@regaddress,@regphone,@regmobile,@regemail,@address1,@phone1,@mobile1,@email,@tin,@cst,@Bill_No, @Sl_No, @Cus_name, @Cus_Tin, @Cus_Cst, @Bill_Date,@company, @Item_Name, @Tax, @Qty, @Unit_Price,@total, @Vat_Amount, @Cess_Amount,@SubTotal, @Grant_Total,@Discount,@taxable,@tax_amt,@total1,@category,@subcategory)", sqlcon)

                        cmd.Parameters.Add("@company1", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(0)
                        cmd.Parameters.Add("@regaddress", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(1)
                        cmd.Parameters.Add("@regphone", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(2)
                        cmd.Parameters.Add("@regmobile", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(3)
                        cmd.Parameters.Add("@regemail", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(4)
                        cmd.Parameters.Add("@address1", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(5)
                        cmd.Parameters.Add("@phone1", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(6)
                        cmd.Parameters.Add("@mobile1", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(7)
                        cmd.Parameters.Add("@email", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(8)
                        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(9)
                        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(10)


                        ' Invoice number and customer name are repeated on each item row.
                        cmd.Parameters.Add("@bill_no", SqlDbType.VarChar, 100).Value = txtInvoiceNo.Text.Trim

                        ' The serial number is read by column index 1, while most other cells are
                        ' read by column name. Reordering the grid's columns changes what lands
                        ' here.
                        cmd.Parameters.Add("@sl_no", SqlDbType.BigInt, 100).Value = dgv.Rows(r).Cells(1).Value()

                        cmd.Parameters.Add("@cus_name", SqlDbType.VarChar, 100).Value = txtDistributer.Text.Trim

                        ' Customer TIN, customer CST and company are stored as empty text on every
                        ' row of this path.
                        cmd.Parameters.Add("@cus_tin", SqlDbType.VarChar, 100).Value = ""

                        cmd.Parameters.Add("@cus_cst", SqlDbType.VarChar, 100).Value = ""

                        ' The short date text is turned back into a DateTime when the command
                        ' runs, so the stored time is always midnight of the picked date.
                        cmd.Parameters.Add("@bill_date", SqlDbType.DateTime, 100).Value = dtppDate.Value.ToShortDateString


                        cmd.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = ""
                        cmd.Parameters.Add("@item_name", SqlDbType.VarChar, 100).Value = dgv.Rows(r).Cells("colitemname").Value()
                        cmd.Parameters.Add("@tax", SqlDbType.Float, 100).Value = dgv.Rows(r).Cells("coltax").Value()

                        cmd.Parameters.Add("@qty", SqlDbType.Int, 100).Value = dgv.Rows(r).Cells("colquantity").Value()
                        ' The line total is recomputed as quantity times actual amount, for
                        ' example 3 × 150 = 450. @total1 keeps the grid's own total column as it
                        ' is.
                        cmd.Parameters.Add("@total", SqlDbType.Money, 100).Value = dgv.Rows(r).Cells("colquantity").Value() * dgv.Rows(r).Cells("colactualamount").Value()
                        cmd.Parameters.Add("@total1", SqlDbType.Money, 100).Value = dgv.Rows(r).Cells("coltotal").Value()
                        ' Invoice-level totals are copied onto every item row. These text values
                        ' are converted to Money only when the command runs, so a non-numeric
                        ' box fails at that point. A blank box stores 0.
                        cmd.Parameters.Add("@vat_amount", SqlDbType.Money, 100).Value = operations.check_null(txtNetTax.Text.Trim)
                        cmd.Parameters.Add("@cess_amount", SqlDbType.Money, 100).Value = operations.check_null(txtcess.Text.Trim)
                        cmd.Parameters.Add("@subtotal", SqlDbType.Money, 100).Value = operations.check_null(txtTAmt.Text.Trim)

                        cmd.Parameters.Add("@granttotal", SqlDbType.Money, 100).Value = operations.check_null(txttotalamount.Text.Trim)
                        cmd.Parameters.Add("@discount", SqlDbType.Money, 100).Value = operations.check_null(txtdiscount.Text.Trim)
                        ' Unit price is read by column index 7 here, while the option 2 path reads
                        ' colactualamount by name.
                        cmd.Parameters.Add("@unit_price", SqlDbType.Money, 100).Value = dgv.Rows(r).Cells(7).Value()

                        ' Val reads only the leading numeric part of the text, so "250.00 " gives
                        ' 250 and a blank or non-numeric box gives 0.
                        cmd.Parameters.Add("@grant_total", SqlDbType.Money, 100).Value = Val(txttotalamount.Text.Trim)
                        cmd.Parameters.Add("@tax_amt", SqlDbType.Money, 100).Value = dgv.Rows(r).Cells("coltaxamt").Value()
                        ' Taxable value is the subtotal minus net tax, both read through Val. For
                        ' example, 1180 - 180 = 1000.
                        cmd.Parameters.Add("@taxable", SqlDbType.Money, 100).Value = Val(txtTAmt.Text.Trim) - Val(txtNetTax.Text.Trim)
                        cmd.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells("ColCategory").Value()
                        cmd.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells("ColSubCategory").Value()

                        ' The connection is opened only when it is closed, and it is closed again
                        ' after each insert, so every row reopens it.
                        If sqlcon.State = ConnectionState.Closed Then
                            sqlcon.Open()
                        End If

                        cmd.ExecuteNonQuery()

                        sqlcon.Close()


                    Next
                    ' Disabling the button keeps a second click from emptying and rewriting the
                    ' table for the same invoice.
                    btnprint.Enabled = False
                    ' The report code differs by option: "8" follows All_Bill_Master and "8B"
                    ' follows All_Bill_Master1.
                    PrintEntry("8")
                ElseIf rbopt2.Checked = True Then
                    ' Option 2 stages rows in All_Bill_Master1, and its INSERT has no total1
                    ' column.
                    cmd = New SqlCommand("truncate table All_Bill_Master1", sqlcon)
                    cmd.ExecuteNonQuery()
                    For r As Integer = 0 To dgv.Rows.Count - 2


                        cmd1 = New SqlCommand("INSERT INTO All_Bill_Master1(company1,regaddress,regphone,regmobile,regemail,address1,phone1,mobile1,email,tin,cst,Bill_No, Sl_No, Cus_name, Cus_Tin, Cus_Cst, Bill_Date,company, Item_Name, Tax, Qty, Unit_Price,total, Vat_Amount, Cess_Amount,SubTotal, Grant_Total,Discount,taxable,tax_amt,category,subcategory) VALUES (@company1,@regaddress,@regphone,@regmobile,@regemail,@address1,@phone1,@mobile1,@email,@tin,@cst,@Bill_No, @Sl_No, @Cus_name, @Cus_Tin, @Cus_Cst, @Bill_Date,@company, @Item_Name, @Tax, @Qty, @Unit_Price,@total, @Vat_Amount, @Cess_Amount,@SubTotal, @Grant_Total,@Discount,@taxable,@tax_amt,@category,@subcategory)", sqlcon)

                        cmd1.Parameters.Add("@company1", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(0)
                        cmd1.Parameters.Add("@regaddress", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(1)
                        cmd1.Parameters.Add("@regphone", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(2)
                        cmd1.Parameters.Add("@regmobile", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(3)
                        cmd1.Parameters.Add("@regemail", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(4)
                        cmd1.Parameters.Add("@address1", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(5)
                        cmd1.Parameters.Add("@phone1", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(6)
                        cmd1.Parameters.Add("@mobile1", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(7)
                        cmd1.Parameters.Add("@email", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(8)
                        cmd1.Parameters.Add("@tin", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(9)
                        cmd1.Parameters.Add("@cst", SqlDbType.VarChar, 300).Value = CO.Rows(0).Item(10)


                        cmd1.Parameters.Add("@bill_no", SqlDbType.VarChar, 100).Value = txtInvoiceNo.Text.Trim

                        cmd1.Parameters.Add("@sl_no", SqlDbType.BigInt, 100).Value = dgv.Rows(r).Cells(1).Value()

                        cmd1.Parameters.Add("@cus_name", SqlDbType.VarChar, 100).Value = txtDistributer.Text.Trim

                        cmd1.Parameters.Add("@cus_tin", SqlDbType.VarChar, 100).Value = ""

                        cmd1.Parameters.Add("@cus_cst", SqlDbType.VarChar, 100).Value = ""

                        cmd1.Parameters.Add("@bill_date", SqlDbType.DateTime, 100).Value = dtppDate.Value.ToShortDateString


                        cmd1.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = ""
                        cmd1.Parameters.Add("@item_name", SqlDbType.VarChar, 100).Value = dgv.Rows(r).Cells("colitemname").Value()
                        cmd1.Parameters.Add("@tax", SqlDbType.Float, 100).Value = dgv.Rows(r).Cells("coltax").Value()

                        cmd1.Parameters.Add("@qty", SqlDbType.Int, 100).Value = dgv.Rows(r).Cells("colquantity").Value()
                        ' Here @total takes the grid's total column as it is, not quantity times
                        ' price as in option 1.
                        cmd1.Parameters.Add("@total", SqlDbType.Money, 100).Value = dgv.Rows(r).Cells("coltotal").Value()

                        cmd1.Parameters.Add("@vat_amount", SqlDbType.Money, 100).Value = operations.check_null(txtNetTax.Text.Trim)
                        cmd1.Parameters.Add("@cess_amount", SqlDbType.Money, 100).Value = operations.check_null(txtcess.Text.Trim)
                        cmd1.Parameters.Add("@subtotal", SqlDbType.Money, 100).Value = operations.check_null(txtTAmt.Text.Trim)

                        cmd1.Parameters.Add("@granttotal", SqlDbType.Money, 100).Value = operations.check_null(txttotalamount.Text.Trim)
                        cmd1.Parameters.Add("@discount", SqlDbType.Money, 100).Value = operations.check_null(txtdiscount.Text.Trim)
                        ' Unit price is read by column name here rather than by index 7 as in the
                        ' other two paths.
                        cmd1.Parameters.Add("@unit_price", SqlDbType.Money, 100).Value = dgv.Rows(r).Cells("colactualamount").Value()

                        cmd1.Parameters.Add("@grant_total", SqlDbType.Money, 100).Value = Val(txttotalamount.Text.Trim)
                        cmd1.Parameters.Add("@tax_amt", SqlDbType.Money, 100).Value = dgv.Rows(r).Cells("coltaxamt").Value()
                        cmd1.Parameters.Add("@taxable", SqlDbType.Money, 100).Value = Val(txtTAmt.Text.Trim) - Val(txtNetTax.Text.Trim)
                        cmd1.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells("ColCategory").Value()
                        cmd1.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells("ColSubCategory").Value()


                        If sqlcon.State = ConnectionState.Closed Then
                            sqlcon.Open()
                        End If

                        cmd1.ExecuteNonQuery()

                        sqlcon.Close()

                    Next
                    btnprint.Enabled = False
                    PrintEntry("8B")
                Else
                    ' Nothing has been truncated or inserted at this point, so the user can pick a
                    ' type and click again.
                    MsgBox("please select form type", MsgBoxStyle.Information, "Form Type")
                End If

            Else
                Dim co1 As New DataTable
                ' Two company lookups are used. co1 supplies the name, address and contact columns
                ' as in the non-GST path, and co supplies the value stored as gst_no.
                co1 = fetchcompanydetails()

                Dim co As New DataTable

                co = fetchcompanydetailsgst()


                ' The GST path stages rows in the same table as option 1, so printing through
                ' either path replaces the other's staged rows.
                Dim cmd As New SqlCommand("truncate table All_Bill_Master", sqlcon)
                cmd.ExecuteNonQuery()


                ' advchrg is written to the address1 column in place of the company's second
                ' address. It flags reverse charge as YES only when the combo box text is exactly
                ' "Reverse Charges".
                Dim advchrg As String = "NO"
                If cmbadv.Text = "Reverse Charges" Then
                    advchrg = "YES"
                End If

                For r As Integer = 0 To dgv.Rows.Count - 2
                    Dim state1 As String
                    ' The combo box text is trimmed and upper-cased before comparing, so differing
                    ' case or extra spaces still match, as long as state itself holds upper-case
                    ' text. The label is recomputed for each row, although it depends only on the
                    ' combo box.
                    If cmbstate.Text.Trim.ToUpper = state Then
                        state1 = "Intra State"
                    Else
                        state1 = "Inter State"
                    End If

                    Dim cmd1 As New SqlCommand("INSERT INTO All_Bill_Master(company1,regaddress,regphone,regmobile,regemail,address1,phone1,mobile1,email,tin,cst,Bill_No, Sl_No, Cus_name, Cus_Tin, Cus_Cst, Bill_Date,company, Item_Name, Tax, Qty, Unit_Price,total, Vat_Amount, Cess_Amount,SubTotal, Grant_Total,Discount,taxable,tax_amt,total1,category,subcategory,gst_no,CGSTper,CGSTamt,SGSTper,SGSTamt,IGSTper,IGSTamt,formtype,address) VALUES (@company1,@regaddress,@regphone,@regmobile,@regemail,@address1,@phone1,@mobile1,@email,@tin,@cst,@Bill_No, @Sl_No, @Cus_name, @Cus_Tin, @Cus_Cst, @Bill_Date,@company, @Item_Name, @Tax, @Qty, @Unit_Price,@total, @Vat_Amount, @Cess_Amount,@SubTotal, @Grant_Total,@Discount,@taxable,@tax_amt,@total1,@category,@subcategory,@gst_no,@CGSTper,@CGSTamt,@SGSTper,@SGSTamt,@IGSTper,@IGSTamt,@type,@address)", sqlcon)

                    cmd1.Parameters.Add("@company1", SqlDbType.VarChar, 300).Value = co1.Rows(0).Item(0)
                    cmd1.Parameters.Add("@regaddress", SqlDbType.VarChar, 300).Value = co1.Rows(0).Item(1)
                    cmd1.Parameters.Add("@regphone", SqlDbType.VarChar, 300).Value = co1.Rows(0).Item(2)
                    cmd1.Parameters.Add("@regmobile", SqlDbType.VarChar, 300).Value = co1.Rows(0).Item(3)
                    cmd1.Parameters.Add("@regemail", SqlDbType.VarChar, 300).Value = co1.Rows(0).Item(4)
                    ' address1 carries the reverse-charge flag instead of company column 5, which
                    ' this path never reads.
                    cmd1.Parameters.Add("@address1", SqlDbType.VarChar, 300).Value = advchrg
                    cmd1.Parameters.Add("@phone1", SqlDbType.VarChar, 300).Value = co1.Rows(0).Item(6)
                    cmd1.Parameters.Add("@mobile1", SqlDbType.VarChar, 300).Value = co1.Rows(0).Item(7)
                    cmd1.Parameters.Add("@email", SqlDbType.VarChar, 300).Value = co1.Rows(0).Item(8)
                    cmd1.Parameters.Add("@tin", SqlDbType.VarChar, 300).Value = co1.Rows(0).Item(9)
                    cmd1.Parameters.Add("@cst", SqlDbType.VarChar, 300).Value = co1.Rows(0).Item(10)


                    cmd1.Parameters.Add("@bill_no", SqlDbType.VarChar, 100).Value = txtInvoiceNo.Text.Trim

                    cmd1.Parameters.Add("@sl_no", SqlDbType.BigInt, 100).Value = dgv.Rows(r).Cells(1).Value()

                    cmd1.Parameters.Add("@cus_name", SqlDbType.VarChar, 100).Value = txtDistributer.Text.Trim

                    ' The customer address line joins place and state, and adds the GST number
                    ' when that box is not empty. For example, place "Town", state "North" and GST
                    ' "ab12" give "TOWN,NORTH,GST:AB12".
                    If txtgst.Text <> "" Then
                        cmd1.Parameters.Add("@address", SqlDbType.VarChar, 300).Value = txtplace.Text.Trim.ToUpper + "," + cmbstate.Text.Trim.ToUpper + ",GST:" + txtgst.Text.Trim.ToUpper
                    Else
                        cmd1.Parameters.Add("@address", SqlDbType.VarChar, 300).Value = txtplace.Text.Trim.ToUpper + "," + cmbstate.Text.Trim.ToUpper
                    End If

                    cmd1.Parameters.Add("@cus_tin", SqlDbType.VarChar, 100).Value = ""

                    cmd1.Parameters.Add("@cus_cst", SqlDbType.VarChar, 100).Value = ""

                    ' Only the first column of the GST company row is used, and it is copied onto
                    ' every item row.
                    cmd1.Parameters.Add("@gst_no", SqlDbType.VarChar, 100).Value = co.Rows(0).Item(0)

                    cmd1.Parameters.Add("@bill_date", SqlDbType.DateTime, 100).Value = dtppDate.Value.ToShortDateString


                    cmd1.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = ""
                    cmd1.Parameters.Add("@item_name", SqlDbType.VarChar, 100).Value = dgv.Rows(r).Cells("colitemname").Value()
                    cmd1.Parameters.Add("@tax", SqlDbType.Float, 100).Value = dgv.Rows(r).Cells("coltax").Value()

                    cmd1.Parameters.Add("@qty", SqlDbType.Int, 100).Value = dgv.Rows(r).Cells("colquantity").Value()
                    ' The total is the same quantity-times-price figure as in option 1, and the
                    ' grid's own line total still goes to @total1.
                    cmd1.Parameters.Add("@total", SqlDbType.Money, 100).Value = dgv.Rows(r).Cells("colquantity").Value() * dgv.Rows(r).Cells("colactualamount").Value()
                    cmd1.Parameters.Add("@total1", SqlDbType.Money, 100).Value = dgv.Rows(r).Cells("coltotal").Value()

                    cmd1.Parameters.Add("@vat_amount", SqlDbType.Money, 100).Value = operations.check_null(txtNetTax.Text.Trim)
                    cmd1.Parameters.Add("@cess_amount", SqlDbType.Money, 100).Value = operations.check_null(txtcess.Text.Trim)
                    cmd1.Parameters.Add("@subtotal", SqlDbType.Money, 100).Value = operations.check_null(txtTAmt.Text.Trim)

                    cmd1.Parameters.Add("@granttotal", SqlDbType.Money, 100).Value = operations.check_null(txttotalamount.Text.Trim)
                    cmd1.Parameters.Add("@discount", SqlDbType.Money, 100).Value = operations.check_null(txtdiscount.Text.Trim)
                    cmd1.Parameters.Add("@unit_price", SqlDbType.Money, 100).Value = dgv.Rows(r).Cells(7).Value()

                    cmd1.Parameters.Add("@grant_total", SqlDbType.Money, 100).Value = Val(txttotalamount.Text.Trim)
                    cmd1.Parameters.Add("@tax_amt", SqlDbType.Money, 100).Value = dgv.Rows(r).Cells("coltaxamt").Value()
                    cmd1.Parameters.Add("@taxable", SqlDbType.Money, 100).Value = Val(txtTAmt.Text.Trim) - Val(txtNetTax.Text.Trim)
                    cmd1.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells("ColCategory").Value()
                    ' @type carries the "Intra State" or "Inter State" label into the formtype
                    ' column.
                    cmd1.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = state1
                    ' fetchhsn is called once per row with the item, category and subcategory
                    ' cells. Its result only decides how the subcategory text is built.
                    Dim hsn As String = fetchhsn(dgv.Rows(r).Cells("colitemname").Value(), dgv.Rows(r).Cells("ColCategory").Value(), dgv.Rows(r).Cells("ColSubCategory").Value())
                    If hsn <> "" Then
                        ' The subcategory column gets the item name with the subcategory in
                        ' brackets, plus the HSN when one is found. Item "Bolt", subcategory "M8"
                        ' and HSN "1234" give "Bolt(M8), HSN-1234"; with no HSN the text is
                        ' "Bolt(M8)".
                        cmd1.Parameters.Add("@subcategory", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells("colitemname").Value() & "(" & dgv.Rows(r).Cells("ColSubCategory").Value & "), HSN-" & hsn
                    Else
                        cmd1.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells("colitemname").Value() & "(" & dgv.Rows(r).Cells("ColSubCategory").Value & ")"
                    End If
                    ' Inter-state rows put the whole tax into IGST, with percent and amount read
                    ' by column indexes 10 and 8. CGST and SGST are stored as zero.
                    If state1 = "Inter State" Then
                        cmd1.Parameters.Add("@CGSTper", SqlDbType.Float).Value = 0
                        cmd1.Parameters.Add("@CGSTamt", SqlDbType.Money).Value = 0
                        cmd1.Parameters.Add("@SGSTper", SqlDbType.Float).Value = 0
                        cmd1.Parameters.Add("@SGSTamt", SqlDbType.Money).Value = 0
                        cmd1.Parameters.Add("@IGSTper", SqlDbType.Float, 100).Value = dgv.Rows(r).Cells(10).Value()
                        cmd1.Parameters.Add("@IGSTamt", SqlDbType.Money, 100).Value = dgv.Rows(r).Cells(8).Value()

                    Else

                        ' Intra-state rows take CGST and SGST from named columns through Val, so a
                        ' blank cell gives 0, and IGST is stored as zero.
                        cmd1.Parameters.Add("@CGSTper", SqlDbType.Float).Value = Val(dgv.Rows(r).Cells("colCGST").Value())
                        cmd1.Parameters.Add("@CGSTamt", SqlDbType.Money).Value = Val(dgv.Rows(r).Cells("colcgstamt").Value())
                        cmd1.Parameters.Add("@SGSTper", SqlDbType.Float).Value = Val(dgv.Rows(r).Cells("colSGST").Value())
                        cmd1.Parameters.Add("@SGSTamt", SqlDbType.Money).Value = Val(dgv.Rows(r).Cells("colsgstamt").Value())
                        cmd1.Parameters.Add("@IGSTper", SqlDbType.Float, 100).Value = 0
                        cmd1.Parameters.Add("@IGSTamt", SqlDbType.Money, 100).Value = 0

                    End If

                    If sqlcon.State = ConnectionState.Closed Then
                        sqlcon.Open()
                    End If

                    cmd1.ExecuteNonQuery()

                    sqlcon.Close()


                Next
                btnprint.Enabled = False
                ' The GST path prints through its own routine rather than PrintEntry, after all
                ' rows are staged.
                report8print_withsize8GST()
            End If
        Catch ex As SqlException

            ' Rows inserted before the failure stay in the staging table, because each insert runs
            ' on its own.
            MsgBox(ex.Message)
            Me.Close()
            login.Show()

        End Try

    End Sub

End Class
