' Prints the latest spares sale bill through Crystal Reports and drives the payment part of the
' sales entry form. Each print routine loads the rows of the highest Bill_No from All_Bill_Master
' or All_Bill_Master1 into the form-level dt field, replacing whatever an earlier call left there.
' It then either hands that table to the preview form or binds it to a fixed layout and prints it
' at once. The payment radio buttons rb1 to rb6 enable or clear the bank, number, date and amount
' controls. Picking a bank fills branches, picking a branch fills account numbers, and leaving the
' account box shows its balance. Lookup functions read HSN codes, cash ids, batch codes and cheque
' status with parameterised commands, some on con.dupcon and some on con.sqlcon.
Imports System.Data.SqlClient

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Partial Public Class sparessalesentry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads every line of the bill with the highest Bill_No from All_Bill_Master into dt and opens
    ''' the preview with it. The layout follows the company's bill_type: "YES" picks the compound
    ''' layout. Otherwise column formtype decides, with "Inter State" giving the inter-state GST
    ''' layout and anything else the intra-state one with discount.
    ''' </summary>
    Sub report8print_withsize8GST()
        Dim rptdoc As New ReportDocument
        Dim da As New SqlDataAdapter

        Dim query As String = "select company1,regaddress,regphone,regmobile,regemail,address1,phone1,mobile1,email,tin,cst,Bill_No, Sl_No, Cus_name, Cus_Tin, Cus_Cst, Bill_Date,company, Item_Name, Tax, Qty, Unit_Price,total, Vat_Amount, Cess_Amount,SubTotal, Grant_Total,Discount,taxable,tax_amt,total1,category,subcategory,gst_no,CGSTper,CGSTamt,SGSTper,SGSTamt,IGSTper,IGSTamt,formtype,address from All_Bill_Master where Bill_No in (select max(Bill_No) from All_Bill_Master)"
        ' Fill opens con.dupcon itself if it is closed and closes it again afterwards.
        da = New SqlDataAdapter(query, con.dupcon)


        dt = New DataTable

        da.Fill(dt)
        Dim dtp As New DataTable
        dtp.Rows.Clear()
        dtp = op.selecttype(com.fetch_company)
        ' Index 40 is formtype in the select list above, so adding or removing a column before it
        ' shifts this index. Rows(0) throws when All_Bill_Master is empty.
        Dim formtype As String = dt.Rows(0).Item(40)
        If dtp.Rows(0).Item("bill_type") <> "YES" Then
            If formtype = "Inter State" Then
                rptdoc = New spare_gst_inter
            Else
                rptdoc = New spare_gst_intra_withdis

            End If

        Else

            rptdoc = New spare_sales_compound
        End If
        ' The preview receives the data table and the tag "spareprint" through shared members. It
        ' is shown modelessly, so this method returns at once.
        PrintPriview.DtIncome = dt

        PrintPriview.TrnType = "spareprint"
        PrintPriview.Show()
    End Sub


    ''' <summary>
    ''' Returns the HSN from the status=0 sparesmaster row that matches item, category and
    ''' subcategory. When several rows match, the last one read wins. A null HSN yields "0", and no
    ''' match leaves the result Nothing. ExecuteReader needs con.dupcon to be open already, because
    ''' this method neither opens nor closes it.
    ''' </summary>
    Public Function fetchhsn(ByVal itemname As String, ByVal CATEGORY As String, ByVal SUBCATEGORY As String) As String
        Dim com As New SqlCommand("select hsn from sparesmaster where status=0 and itemname=@itemname and CATEGORY=@CATEGORY and SUBCATEGORY=@SUBCATEGORY", con.dupcon)
        com.Parameters.Add("@itemname", SqlDbType.VarChar, 100).Value = itemname
        com.Parameters.Add("@CATEGORY", SqlDbType.VarChar, 100).Value = CATEGORY
        com.Parameters.Add("@SUBCATEGORY", SqlDbType.VarChar, 100).Value = SUBCATEGORY
        Dim dr As SqlDataReader
        dr = com.ExecuteReader
        If dr.HasRows Then
            While dr.Read
                If Not (IsDBNull(dr.Item(0))) Then
                    fetchhsn = dr.Item(0)
                Else
                    fetchhsn = 0
                End If
            End While
        End If
        dr.Close()
    End Function


    ''' <summary>
    ''' Prints the newest bill from All_Bill_Master on the sparesform8 layout straight to the
    ''' printer, with no preview. PrintToPrinter(1, False, 1, 1) sends one uncollated copy of page 1
    ''' only, so lines that overflow onto a second page are not printed.
    ''' </summary>
    Sub report8print()
        ' A fresh connectionclass is made here, so this method uses that object's sqlcon rather
        ' than the form's con.dupcon.
        Dim con As New connectionclass
        Dim rptdoc As New ReportDocument
        Dim da As New SqlDataAdapter

        Dim query As String = "select * from All_Bill_Master where Bill_No in (select max(Bill_No) from All_Bill_Master)"
        da = New SqlDataAdapter(query, con.sqlcon)
        dt = New DataTable

        da.Fill(dt)


        rptdoc = New sparesform8

        rptdoc.Database.Tables(0).SetDataSource(dt)
        rptdoc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperEnvelopeC4

        rptdoc.PrintToPrinter(1, False, 1, 1)

    End Sub
    ''' <summary>
    ''' Same steps as report8print, but binds the sparesform8withoutbranch layout.
    ''' </summary>
    Sub report8printwithoutbranch()
        Dim con As New connectionclass
        Dim rptdoc As New ReportDocument
        Dim da As New SqlDataAdapter

        Dim query As String = "select * from All_Bill_Master where Bill_No in (select max(Bill_No) from All_Bill_Master)"
        da = New SqlDataAdapter(query, con.sqlcon)
        dt = New DataTable

        da.Fill(dt)


        rptdoc = New sparesform8withoutbranch

        rptdoc.Database.Tables(0).SetDataSource(dt)
        rptdoc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperEnvelopeC4
        rptdoc.PrintToPrinter(1, False, 1, 1)

    End Sub

    ''' <summary>
    ''' Like report8print, but reads All_Bill_Master1 and uses the sparesform8b layout. Any
    ''' exception, such as a failed query or a printer error, is caught and dropped, so the user
    ''' gets no message when nothing prints.
    ''' </summary>
    Sub report8bprint()
        Try


            Dim con As New connectionclass
            Dim rptdoc As New ReportDocument
            Dim da As New SqlDataAdapter

            Dim query As String = "select * from All_Bill_Master1 where Bill_No in (select max(Bill_No) from All_Bill_Master1)"
            da = New SqlDataAdapter(query, con.sqlcon)
            dt = New DataTable

            da.Fill(dt)


            rptdoc = New sparesform8b

            rptdoc.Database.Tables(0).SetDataSource(dt)
            rptdoc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperEnvelopeC4
            rptdoc.PrintToPrinter(1, False, 1, 1)
        Catch Ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as report8bprint with the sparesform8bwithoutbranch layout, and the same silent catch.
    ''' </summary>
    Sub report8bprintwithoutbranch()
        Try


            Dim con As New connectionclass
            Dim rptdoc As New ReportDocument
            Dim da As New SqlDataAdapter

            Dim query As String = "select * from All_Bill_Master1 where Bill_No in (select max(Bill_No) from All_Bill_Master1)"
            da = New SqlDataAdapter(query, con.sqlcon)
            dt = New DataTable

            da.Fill(dt)


            rptdoc = New sparesform8bwithoutbranch

            rptdoc.Database.Tables(0).SetDataSource(dt)
            rptdoc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperEnvelopeC4
            rptdoc.PrintToPrinter(1, False, 1, 1)
        Catch Ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Key shortcuts on the add button: D jumps to the discount box, and Escape goes back to
    ''' quantity.
    ''' </summary>
    Private Sub bntAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bntAdd.KeyDown
        If e.KeyCode = Keys.D Then
            txtdiscount.Focus()

        End If
        If e.KeyCode = Keys.Escape Then
            txtQuantity.Focus()

        End If
    End Sub


    ''' <summary>
    ''' Warns when the cheque date is earlier than the date in dtppDate.
    ''' </summary>
    Private Sub dtpchdate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpchdate.ValueChanged

        Try
            If dtpchdate.Value.Date < dtppDate.Value.Date Then

                MsgBox("Outdated cheque ! wish to continue", MsgBoxStyle.YesNo, "Machine purchase entry")

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnPurchase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnPurchase.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtpaidamount.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Enter skips the tax box when it is hidden, so keyboard entry flows unit price, tax,
    ''' quantity, or unit price, quantity.
    ''' </summary>
    Private Sub txtup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtup.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txttax.Visible = True Then
                txttax.Focus()
            Else
                txtQuantity.Focus()

            End If

        End If
        If e.KeyCode = Keys.Escape Then
            cmbItemname.Focus()

        End If
    End Sub


    ''' <summary>
    ''' Enter moves to the paid amount, and Escape goes back to the discount box.
    ''' </summary>
    Private Sub rb1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtpaidamount.Focus()

        End If
        If e.KeyCode = Keys.Escape Then
            txtdiscount.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Returns the cashid for a payment id from status=0 rows of cashtransactionhistory. The last
    ''' row read wins, and no match returns Nothing. It opens con.dupcon when closed and closes it
    ''' at the end even if the caller had it open, so a caller that needs the connection afterwards
    ''' must reopen it.
    ''' </summary>
    Function getcashid(ByVal payid As String) As String
        Dim com As New SqlCommand("select cashid from cashtransactionhistory where  status=0 and payid=@payid", con.dupcon)

        com.Parameters.Add("@payid", SqlDbType.VarChar, 200).Value = payid

        Dim dr As SqlDataReader

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        dr = com.ExecuteReader()
        While dr.Read
            getcashid = dr.Item(0)
        End While
        dr.Close()
        con.dupcon.Close()


    End Function

    ''' <summary>
    ''' Selecting rb1 sets up a payment with no bank. The number field gets "nill", and the bank,
    ''' branch, account, date and amount controls are disabled and cleared. The panel holding rb4's
    ''' sub-options is collapsed and locked. The paid amount stays editable, unlike rb2 and rb3,
    ''' which make it read-only.
    ''' </summary>
    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        If rb1.Checked = True Then

            txtcno.Text = "nill"
            txtcno.Enabled = False
            txtcamt.Text = 0

            txtcamt.Enabled = False

            txtpaidamount.Text = 0

            txtpaidamount.ReadOnly = False
            txtdiscount.Focus()

            cbobank.Enabled = False
            cboaccno.Enabled = False
            cbobranch.Enabled = False
            cbobank.Text = ""
            cbobranch.Text = ""
            cboaccno.Text = ""
            dtpchdate.Enabled = False
            txtdiscount.Text = 0
            ' Unchecking rb5 and rb6 raises their handlers when they were checked, but those
            ' handlers act only while rb4 is checked.
            rb5.Checked = False
            rb6.Checked = False
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
        End If

        ' The cash-in-hand lookup runs on both checking and unchecking rb1. The Try turns an empty
        ' result or a non-numeric value into 0. A value such as 1234.6 shows as 1235.
        Dim dtcash As New DataTable
        dtcash = cash.getcashinhand(com.fetch_company)
        Try
            txtcashbal.Text = Math.Round(dtcash.Rows(0)(0))
        Catch ex As Exception
            txtcashbal.Text = 0
        End Try

        txtpaidamount.Enabled = True
    End Sub


    ''' <summary>
    ''' rb2 enables the bank, number, amount and date fields. Only the bank box is enabled at first;
    ''' branch and account open up as each combo is chosen. The paid amount is cleared and locked,
    ''' and the bank list is reloaded.
    ''' </summary>
    Private Sub rb2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        If rb2.Checked = True Then

            cbobank.Enabled = True

            txtcno.Enabled = True

            txtcamt.Enabled = True

            txtpaidamount.Text = 0
            txtpaidamount.ReadOnly = True

            txtcamt.Clear()
            txtcno.Clear()
            cbobank.Focus()
            cbobank.Enabled = True
            cbobranch.Enabled = False
            cboaccno.Enabled = False

            rb5.Checked = False
            rb6.Checked = False
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            dtpchdate.Enabled = True
            txtdiscount.Text = 0
            loadbankname_dupe()
        End If


    End Sub


    ''' <summary>
    ''' rb3 differs from rb2 in that the number field is set to "nill" and disabled and the date
    ''' picker is off, so Enter in the amount box goes straight to the paid amount.
    ''' </summary>
    Private Sub rb3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        If rb3.Checked = True Then
            txtcno.Text = "nill"
            txtcno.Enabled = False
            txtcamt.Enabled = True


            txtpaidamount.Text = 0
            txtpaidamount.ReadOnly = True
            txtcamt.Clear()
            cbobank.Enabled = True
            rb5.Checked = False
            rb6.Checked = False
            cbobank.Enabled = True

            dtpchdate.Enabled = False

            txtdiscount.Text = 0

            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            loadbankname_dupe()
            cbobank.Focus()

        End If


    End Sub


    ''' <summary>
    ''' Runs on both check and uncheck of rb4. Each time it opens the sub-option panel and checks
    ''' rb5. When rb4 is being checked and rb5 was unchecked, the rb5 handler this triggers finds
    ''' rb4 checked and sets up the bank fields.
    ''' </summary>
    Private Sub rb4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb4.CheckedChanged
        txtpaidamount.ReadOnly = False
        ExpandablePanel1.Enabled = True
        ExpandablePanel1.Expanded = True
        rb5.Checked = True
    End Sub

    ''' <summary>
    ''' Under rb4, rb5 mirrors rb2 (bank, number, amount and date enabled) and rb6 mirrors rb3.
    ''' Unchecking rb5 disables bank and number but leaves the amount enabled.
    ''' </summary>
    Private Sub rb5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb5.CheckedChanged
        If rb4.Checked Then
            If rb5.Checked Then

                cbobank.Enabled = True

                txtcno.Enabled = True

                cbobank.Enabled = True

                txtcamt.Enabled = True

                loadbankname_dupe()
                cbobank.Focus()

                dtpchdate.Enabled = True

                txtdiscount.Text = 0
            Else
                cbobank.Enabled = False

                txtcno.Enabled = False

                txtcamt.Enabled = True

            End If

        End If
    End Sub


    ''' <summary>
    ''' Unchecking rb6 disables bank, number and amount, unlike rb5, which keeps the amount enabled.
    ''' </summary>
    Private Sub rb6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb6.CheckedChanged
        If rb4.Checked Then

            If rb6.Checked Then

                cbobank.Enabled = True
                cbobank.Enabled = True
                txtcno.Enabled = False
                txtcno.Text = "nill"
                dtpchdate.Enabled = False
                txtdiscount.Text = 0
                txtcamt.Enabled = True
                loadbankname_dupe()
                cbobank.Focus()
            Else

                cbobank.Enabled = False

                txtcno.Enabled = False

                txtcamt.Enabled = False

            End If

        End If
    End Sub
    ''' <summary>
    ''' Refills the bank combo from column 0 of each row returned by bank.getbankname1_dupe.
    ''' Clearing first keeps repeated calls from duplicating entries.
    ''' </summary>
    Sub loadbankname_dupe()
        Dim dtp As New DataTable
        dtp = bank.getbankname1_dupe

        cbobank.Items.Clear()
        For i As Integer = 0 To dtp.Rows.Count - 1
            cbobank.Items.Add(dtp.Rows(i).Item(0))
        Next

    End Sub
    ''' <summary>
    ''' Fills branches for the bank text in cbobank. It does the same as loadbranch, which is what
    ''' the bank combo's selection handler calls.
    ''' </summary>
    Sub loadbranch_dupe()
        Dim dtp As New DataTable

        dtp = bank.getbranch_dupe(cbobank.Text)

        cbobranch.Items.Clear()
        For i As Integer = 0 To dtp.Rows.Count - 1
            cbobranch.Items.Add(dtp.Rows(i).Item(0))

        Next


    End Sub
    ''' <summary>
    ''' Fills account numbers for the chosen bank and branch, the same way loadaccno does.
    ''' </summary>
    Sub loadaccno_dupe1()

        Dim dtp As New DataTable
        dtp = bank.getaccno(cbobank.Text, cbobranch.Text)

        cboaccno.Items.Clear()
        For i As Integer = 0 To dtp.Rows.Count - 1
            cboaccno.Items.Add(dtp.Rows(i).Item(0))
        Next


    End Sub

    ''' <summary>
    ''' Builds the next slno for Sales rows of other_expenses as the maximum plus one, or "1" when
    ''' no Sales row exists, since MAX then gives NULL. The command joins the caller's open
    ''' connection and transaction, so it sees rows that transaction has already inserted.
    ''' </summary>
    Public Function generate_otherexp_Id(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String

        Dim com As New SqlCommand("select max(slno) from other_expenses where type='Sales'", con1, trans)

        Dim sno As String

        Dim r As Object = com.ExecuteScalar

        If r Is DBNull.Value Then

            sno = "1"

        Else

            Dim s1 As String = r

            ' The string is converted to a number for + 1, and the result back to a string, so
            ' "41" gives "42". A non-numeric slno would throw here.
            sno = s1 + 1

        End If

        Return sno.ToString

    End Function

    ''' <summary>
    ''' Enter moves from bank to branch.
    ''' </summary>
    Private Sub cbobank_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbobank.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbobranch.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Choosing a bank clears the shown balance and the branch text and reloads branches. The
    ''' account list is refreshed only once a branch is chosen.
    ''' </summary>
    Private Sub cbobank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbobank.SelectedIndexChanged
        txtcbal.Text = ""
        cbobranch.Enabled = True
        cbobranch.Text = ""
        loadbranch()
    End Sub


    ''' <summary>
    ''' Enter enables and focuses the account box, and Escape returns to bank.
    ''' </summary>
    Private Sub cbobranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbobranch.KeyDown
        If e.KeyCode = Keys.Enter Then

            cboaccno.Enabled = True
            cboaccno.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            cbobank.Focus()

        End If


    End Sub


    ''' <summary>
    ''' Choosing a branch clears the balance and account text and reloads account numbers for the
    ''' current bank and branch.
    ''' </summary>
    Private Sub cbobranch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbobranch.SelectedIndexChanged
        txtcbal.Text = ""
        cboaccno.Text = ""
        cboaccno.Enabled = True
        loadaccno()
    End Sub


    ''' <summary>
    ''' Enter goes to the number field for rb2 and rb5, or to the amount for rb3 and rb6, where the
    ''' number stays "nill". With none of these checked, Enter does nothing.
    ''' </summary>
    Private Sub cboaccno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboaccno.KeyDown
        If e.KeyCode = Keys.Enter Then
            If rb2.Checked Then
                txtcno.Enabled = True
                txtcno.Focus()
            ElseIf rb5.Checked Then
                txtcno.Enabled = True
                txtcno.Focus()

            ElseIf rb3.Checked Or rb6.Checked Then
                txtcno.Enabled = False

                txtcamt.Focus()

            End If
        End If
        If e.KeyCode = Keys.Escape Then
            cboaccno.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Looks up the balance of the chosen account using trimmed, uppercased bank, branch and
    ''' account text. No matching row raises IndexOutOfRangeException, and the box then shows 0.
    ''' Other exceptions are not caught here.
    ''' </summary>
    Private Sub cboaccno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboaccno.Leave
        Dim dtp As New DataTable
        dtp = bank.getbal_dupe(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper)
        Try
            txtcbal.Text = dtp.Rows(0)(0)
        Catch ex As IndexOutOfRangeException
            txtcbal.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Clears the old balance. The new one is fetched only when the account box loses focus.
    ''' </summary>
    Private Sub cboaccno_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboaccno.SelectedIndexChanged
        txtcbal.Text = ""


    End Sub
    Sub loadbranch()



        Dim dtp As New DataTable

        dtp = bank.getbranch_dupe(cbobank.Text)

        cbobranch.Items.Clear()

        For i As Integer = 0 To dtp.Rows.Count - 1
            cbobranch.Items.Add(dtp.Rows(i).Item(0))

        Next


    End Sub
    Sub loadaccno()
        Dim dtp As New DataTable
        dtp = bank.getaccno(cbobank.Text, cbobranch.Text)

        cboaccno.Items.Clear()
        For i As Integer = 0 To dtp.Rows.Count - 1
            cboaccno.Items.Add(dtp.Rows(i).Item(0))


        Next


    End Sub

    ''' <summary>
    ''' Runs changes on every edit of the amount text, including the Clear calls made by the rb2 and
    ''' rb3 handlers.
    ''' </summary>
    Private Sub txtcamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcamt.TextChanged
        changes()

    End Sub

    ''' <summary>
    ''' Fills unit price and sales tax for the chosen category, subcategory, item and batch code.
    ''' CGST and SGST rates are fetched only when the form's state field, uppercased, equals the
    ''' trimmed, uppercased customer state; for another state both are 0. For example, state
    ''' "Kerala" and cmbstate " kerala" match. A SqlException closes this form and shows the login
    ''' form.
    ''' </summary>
    Private Sub cbobcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbobcode.Leave

        Try
            Dim sp1 As Double

            sp1 = sp.fetchsalesprice(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper)
            txtup.Text = sp1
            txttax.Text = sp.fetchtax(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper, "stax")
            If state.ToUpper = cmbstate.Text.Trim.ToUpper Then
                txtcgst.Text = sp.fetchtax(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper, "CGST")
                txtsgst.Text = sp.fetchtax(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper, "SGST")

            Else
                txtcgst.Text = 0
                txtsgst.Text = 0
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub


    ''' <summary>
    ''' Same lookup as cbobcode_Leave, run when a batch code is picked from the list, so the fields
    ''' update before focus leaves the box.
    ''' </summary>
    Private Sub cbobcode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbobcode.SelectedIndexChanged
        Try

            Dim sp1 As Double

            sp1 = sp.fetchsalesprice(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper)
            txtup.Text = sp1
            txttax.Text = sp.fetchtax(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper, "stax")
            If state.ToUpper = cmbstate.Text.Trim.ToUpper Then
                txtcgst.Text = sp.fetchtax(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper, "CGST")
                txtsgst.Text = sp.fetchtax(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper, "SGST")

            Else
                txtcgst.Text = 0
                txtsgst.Text = 0
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub


    ''' <summary>
    ''' Lists batch codes of status=0 stock rows for the item that still have quantity above zero,
    ''' in reader order and possibly with repeats. It opens con.sqlcon when closed and closes it
    ''' when done.
    ''' </summary>
    Function fetch_Bcode_org(ByVal Category As String, ByVal Subcategory As String, ByVal item As String) As ArrayList
        Dim lst As New ArrayList
        Dim com As New SqlCommand("select batchcode from spares_stock where itemname=@item and status=0 and quantity>0 and category=@category and subcategory=@subcategory ", con.sqlcon)

        com.Parameters.Add("@item", SqlDbType.VarChar, 300).Value = item
        com.Parameters.Add("@Category", SqlDbType.VarChar, 300).Value = Category
        com.Parameters.Add("@subCategory", SqlDbType.VarChar, 300).Value = Subcategory

        Dim dr As SqlDataReader

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If

        dr = com.ExecuteReader()
        While dr.Read
            lst.Add(dr.Item(0))
        End While
        dr.Close()

        con.sqlcon.Close()

        Return lst

    End Function

    ''' <summary>
    ''' Like fetch_Bcode_org but without the quantity&gt;0 filter, so batches at zero stock are
    ''' listed too.
    ''' </summary>
    Function fetch_Bcode_modify(ByVal Category As String, ByVal Subcategory As String, ByVal item As String, ByVal pno As Integer) As ArrayList
        Dim lst As New ArrayList
        Dim com As New SqlCommand("select batchcode from spares_stock where itemname=@item and status=0 and  category=@category and subcategory=@subcategory ", con.sqlcon)
        com.Parameters.Add("@purchaseno", SqlDbType.BigInt, 300).Value = pno
        com.Parameters.Add("@item", SqlDbType.VarChar, 300).Value = item
        com.Parameters.Add("@Category", SqlDbType.VarChar, 300).Value = Category
        com.Parameters.Add("@Subcategory", SqlDbType.VarChar, 300).Value = Subcategory

        Dim dr As SqlDataReader

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If

        dr = com.ExecuteReader()
        While dr.Read
            lst.Add(dr.Item(0))
        End While
        dr.Close()

        con.sqlcon.Close()

        Return lst

    End Function


    ''' <summary>
    ''' Enter moves on to unit price, and Escape goes back to the item name.
    ''' </summary>
    Private Sub cbobcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbobcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtup.Focus()

        End If
        If e.KeyCode = Keys.Escape Then
            cmbItemname.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Returns the chequestatus for a bank, branch, account and number among status=0 rows of
    ''' bank_detailsnew. Null statuses are skipped, the last non-null value read wins, and with no
    ''' usable row the result is Nothing. It opens con.dupcon if closed and closes it at the end.
    ''' </summary>
    Function getchequestatussearch(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        Dim com As New SqlCommand("select chequestatus from bank_detailsnew where status=0 and bankname=@bankname and branch=@branch and accno=@accno and chno=@chno", con.dupcon)
        com.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        com.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        com.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        com.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        Dim dr As SqlDataReader


        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        dr = com.ExecuteReader

        While dr.Read
            If dr.Item(0) Is DBNull.Value Then


            Else
                getchequestatussearch = dr.Item(0)

            End If
        End While


        dr.Close()
        con.dupcon.Close()
    End Function


    ''' <summary>
    ''' CanFocus is false while the date picker is disabled (rb1, rb3, rb6), so Enter then goes to
    ''' the paid amount. Escape likewise falls back to the account box when the number field is
    ''' disabled.
    ''' </summary>
    Private Sub txtcamt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcamt.KeyDown
        If e.KeyCode = Keys.Enter Then
            If dtpchdate.CanFocus = True Then
                dtpchdate.Focus()
            Else
                txtpaidamount.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            If txtcno.CanFocus = True Then
                txtcno.Focus()
            Else
                cboaccno.Focus()
            End If
        End If
    End Sub
End Class
