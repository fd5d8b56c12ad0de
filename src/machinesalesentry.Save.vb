Imports System.Data.SqlClient
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The company's pre-printed stationery name (companymaster.PrintName), "" when none is set.
    ''' </summary>
    Function PreprintName() As String
        Dim dt As DataTable = op.selecttype(com.fetch_company)
        ' Only the first row is read. With no row the result is the empty string, and a null
        ' PrintName also comes back empty because DBNull's ToString is empty.
        If dt.Rows.Count = 0 Then Return ""
        Return dt.Rows(0).Item("PrintName").ToString
    End Function

    ''' <summary>
    ''' The companymaster.Print_Without_CmpName setting (False when not set).
    ''' </summary>
    Function Print_Without_Cmp_Name() As Boolean
        Dim dt As DataTable = op.selecttype(com.fetch_company)
        If dt.Rows.Count = 0 Then Return False
        ' The null check must come before the return: converting DBNull to Boolean would throw an
        ' InvalidCastException.
        If IsDBNull(dt.Rows(0).Item("Print_Without_CmpName")) Then Return False
        ' The column value is returned as Object and converted to Boolean implicitly by Visual
        ' Basic's conversion rules.
        Return dt.Rows(0).Item("Print_Without_CmpName")
    End Function

    ''' <summary>
    ''' After a sale on the shared invoice series (one_inv = YES), moves start_inv on by one; the
    ''' next invoice is then "A" &amp; start_inv+1. Spares sales call it through the default instance.
    ''' </summary>
    Public Sub Update_inv_start()
        ' The company value is fetched once, so the row that is checked and the row that is
        ' updated are picked by the same value.
        Dim company As String = com.fetch_company
        Dim dt As DataTable = op.selecttype(company)
        If dt.Rows.Count = 0 Then Exit Sub
        ' The flag is compared with the text "YES" exactly as written. Any other value, blank or
        ' null, leaves the counter alone.
        If dt.Rows(0).Item("one_inv").ToString <> "YES" Then Exit Sub
        ' The increment happens inside the UPDATE itself. The stored value is read and written in
        ' one statement, not copied from the row fetched above.
        Dim cmd As New SqlCommand("update companymaster set start_inv=start_inv+1 where company=@company", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = company
        cmd.ExecuteNonQuery()
        ' This runs outside any transaction and closes the connection the command was given once
        ' the single statement has run.
        cmd.Connection.Close()
    End Sub

    Sub loadaccno()
        ' The first column of each row returned for the bank and branch text becomes one entry in
        ' the account list.
        Dim cb As DataTable = bank.getaccno(cbobank.Text, cbobranch.Text)
        ' The list is cleared first, so choosing another bank or branch replaces the entries
        ' instead of adding to them.
        cboaccno.Items.Clear()
        For c As Integer = 0 To cb.Rows.Count - 1
            cboaccno.Items.Add(cb.Rows(c).Item(0))
        Next
    End Sub

    Public Function getoeid(ByVal id As String) As String
        Return oe.getoeid(id)
    End Function

    Public Function getchequestatussearch(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        ' This lookup runs on the connection from con.dupcon, not on con1, and Nothing is passed
        ' as the transaction. It therefore sees only committed data.
        Dim cn As SqlConnection = con.dupcon
        ' The result is assigned to the function name, so it is the value returned when End
        ' Function is reached. The connection is closed before that.
        getchequestatussearch = bank.getchequestatus(bankname, branch, accno, chno, cn, Nothing)
        cn.Close()
    End Function

    ''' <summary>
    ''' The trial's record limit (DEMOLIMIT1), 0 when there is no live row.
    ''' </summary>
    Function fetchdemolimit() As Integer
        ' The column name is bracketed as an identifier. Only rows with status 0 count, and
        ' ExecuteScalar takes the first column of the first such row.
        Dim cmd As New SqlCommand("select [limit] from DEMOLIMIT1 where status=0", con.sqlcon)
        Dim obj As Object = cmd.ExecuteScalar
        ' The connection is closed before the result is checked, so it is released on the no-row
        ' path too, but not if ExecuteScalar throws.
        cmd.Connection.Close()
        ' ExecuteScalar gives Nothing when no row matches and DBNull when the value is null. Both
        ' become 0 here, because CInt on DBNull would throw.
        If obj Is Nothing OrElse IsDBNull(obj) Then Return 0
        Return CInt(obj)
    End Function

    ''' <summary>
    ''' Adds the chosen machine to the bill grid. The serial must be in stock (or stamped, for a
    ''' stamped sale) and not already on the bill. Price and tax come from the unit-price group
    ''' (price + tax %) or, when that is disabled, from the total-price group (tax included).
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' All three values are trimmed and upper-cased. Grid rows therefore hold upper-case
            ' text, and the duplicate test below compares like with like.
            Dim company As String = cboCompany.Text.Trim.ToUpper
            Dim model As String = cboModel.Text.Trim.ToUpper
            Dim meslno As String = cbomeslno.Text.Trim.ToUpper
            If company = "" Then
                MsgBox("Please select a manufacturar's name", MsgBoxStyle.Information, "Select Manufacturar")
                cboCompany.Focus()
                Exit Sub
            ElseIf model = "" Then
                MsgBox("Please select a mechine model", MsgBoxStyle.Information, "Select Model")
                cboModel.Focus()
                Exit Sub
            ElseIf meslno = "" Then
                MsgBox("Please select the machine sl no", MsgBoxStyle.Information, "Select Sl No")
                cbomeslno.Focus()
                Exit Sub
            End If
            Dim check As String
            ' Sale type index 0 uses the ...S check and any other index uses the ...D check. A
            ' non-empty returned string is shown as the reason and stops the add.
            If cboSaleType.SelectedIndex = 0 Then
                check = se.Company_ModelAndMeslnoCheckS(company, model, meslno)
            Else
                check = se.Company_ModelAndMeslnoCheckD(company, model, meslno)
            End If
            If check <> "" Then
                MsgBox(check, MsgBoxStyle.Information, "Invalid")
                cbomeslno.Focus()
                Exit Sub
            End If
            ' Count - 2 stops before the grid's trailing new-row placeholder. For example, with
            ' three real rows Count is 4 and the loop visits rows 0 to 2.
            For r As Integer = 0 To dgv.Rows.Count - 2
                ' Company and model are compared as stored, and the serial cell is upper-cased
                ' before comparing. A serial is a duplicate only together with the same company
                ' and model. And evaluates all three comparisons.
                If dgv.Rows(r).Cells(2).Value = company And dgv.Rows(r).Cells(3).Value = model And UCase(dgv.Rows(r).Cells(4).Value) = meslno Then
                    MsgBox("Item Already Exist", MsgBoxStyle.Critical, "Duplicate Entry")
                    cbomeslno.Focus()
                    Exit Sub
                End If
            Next
            ' Val reads the leading number of the text, so a blank or non-numeric tax box means 0
            ' % tax, and then the price and the total are the same.
            Dim taxper As Double = Val(txttax.Text)
            Dim price As Double
            ' Only this exact state of the groups (unit price disabled, total price enabled) uses
            ' the tax-inclusive figure. Any other combination reads txtPrice.
            If GroupBox3.Enabled = False And GroupBox4.Enabled = True Then
                If Not IsNumeric(txttotalprice.Text.Trim) Then
                    MsgBox("Please enter the total price", MsgBoxStyle.Information, "Price")
                    txttotalprice.Focus()
                    Exit Sub
                End If
                ' Tax is backed out of the entered total. For example, 1180 at 18 % gives 1180 *
                ' 100 / 118 = 1000.00. Math.Round rounds midpoints to even.
                price = Math.Round(Val(txttotalprice.Text) * 100 / (100 + taxper), 2)
            Else
                If Not IsNumeric(txtPrice.Text.Trim) Then
                    MsgBox("Please enter the price", MsgBoxStyle.Information, "Price")
                    txtPrice.Focus()
                    Exit Sub
                End If
                price = Val(txtPrice.Text)
            End If
            ' Tax is taken on the rounded net price: 1000 * 18 / 100 = 180.00, so the line total
            ' in column 10 is 1180. Because both steps round, price + tax can differ from the
            ' entered total by a rounding step.
            Dim taxamt As Double = Math.Round(price * taxper / 100, 2)
            Dim machineid As String = se.FetchMachineID(company, model, meslno)
            ' NewRowIndex is read before Rows.Add. The added row takes that index, ahead of the
            ' placeholder, so i addresses the row just added.
            Dim i As Integer = dgv.NewRowIndex
            dgv.Rows.Add()
            ' The serial number set here is provisional; the totals loop below renumbers every row
            ' from 1.
            dgv.Rows(i).Cells(1).Value = i + 1
            dgv.Rows(i).Cells(2).Value = company
            dgv.Rows(i).Cells(3).Value = model
            dgv.Rows(i).Cells(4).Value = meslno
            dgv.Rows(i).Cells(5).Value = se.FetchCapacity(company, model)
            dgv.Rows(i).Cells(6).Value = se.FetchGuaranty(company, model)
            dgv.Rows(i).Cells(7).Value = price
            dgv.Rows(i).Cells(8).Value = taxper
            dgv.Rows(i).Cells(9).Value = taxamt
            dgv.Rows(i).Cells(10).Value = price + taxamt
            ' Column 11 decides the insert on submit. An empty stamping date saves the line as
            ' unstamped, and a value is parsed as the stamping date.
            dgv.Rows(i).Cells(11).Value = se.FetchStampingDate(company, model, meslno)
            dgv.Rows(i).Cells(12).Value = se.Fetchcertificateno(company, model, meslno)
            dgv.Rows(i).Cells(13).Value = cbowaranty.Text
            dgv.Rows(i).Cells("colmin").Value = se.Fetchminvalue(company, model)
            dgv.Rows(i).Cells("colmax").Value = se.Fetchmaxvalue(company, model)
            dgv.Rows(i).Cells("Colsensi").Value = se.Fetchsensitivity(company, model)
            ' The class is looked up only when chkclass is ticked. Otherwise the cell holds an
            ' empty string, which is what gets saved.
            dgv.Rows(i).Cells("colClass").Value = IIf(chkclass.Checked, se.FetchClass(company, model), "")
            dgv.Rows(i).Cells("colMachineID").Value = machineid
            Dim dtst As DataTable = fetchStampingDetails(machineid)
            ' The first three columns of the first returned row fill colLmo, colOffice and
            ' colCircle. With no row they are set to empty strings, so later reads never find them
            ' unset.
            If dtst.Rows.Count > 0 Then
                dgv.Rows(i).Cells("colLmo").Value = dtst.Rows(0).Item(0).ToString
                dgv.Rows(i).Cells("colOffice").Value = dtst.Rows(0).Item(1).ToString
                dgv.Rows(i).Cells("colCircle").Value = dtst.Rows(0).Item(2).ToString
            Else
                dgv.Rows(i).Cells("colLmo").Value = ""
                dgv.Rows(i).Cells("colOffice").Value = ""
                dgv.Rows(i).Cells("colCircle").Value = ""
            End If
            dgv.Rows(i).Cells("colCGST").Value = Val(txtcgst.Text)
            dgv.Rows(i).Cells("colSGST").Value = Val(txtsgst.Text)
            ' CGST and SGST amounts use the net price. For example, 1000 at 9 % each gives 90.00
            ' and 90.00. Cess on a line always starts at 0.
            dgv.Rows(i).Cells("colcgstamt").Value = Math.Round(price * Val(txtcgst.Text) / 100, 2)
            dgv.Rows(i).Cells("colsgstamt").Value = Math.Round(price * Val(txtsgst.Text) / 100, 2)
            dgv.Rows(i).Cells("colcess").Value = 0

            ' Totals are rebuilt from every row, as the grid's Remove does.
            txtTaxAmt.Text = 0
            ' Every total box starts at 0, because the loop adds each row to the box's current
            ' text through Val.
            txtTotal.Text = 0
            txtnetAmt.Text = 0
            txtCess.Text = 0
            txtcgstt.Text = 0
            txtsgstt.Text = 0
            ' Rows are renumbered 1..n, and every total is rounded to 2 places after each
            ' addition. txtTotal sums column 10, the tax-inclusive line totals, while txtTaxAmt
            ' sums column 9.
            For r As Integer = 0 To dgv.Rows.Count - 2
                dgv.Rows(r).Cells(1).Value = r + 1
                txtTaxAmt.Text = Math.Round(Val(txtTaxAmt.Text) + dgv.Rows(r).Cells(9).Value, 2)
                txtTotal.Text = Math.Round(Val(txtTotal.Text) + dgv.Rows(r).Cells(10).Value, 2)
                txtnetAmt.Text = Math.Round(Val(txtnetAmt.Text) + dgv.Rows(r).Cells("colPrice").Value, 2)
                txtCess.Text = Math.Round(Val(txtCess.Text) + dgv.Rows(r).Cells("colcess").Value, 2)
                txtcgstt.Text = Math.Round(Val(txtcgstt.Text) + dgv.Rows(r).Cells("colcgstamt").Value, 2)
                txtsgstt.Text = Math.Round(Val(txtsgstt.Text) + dgv.Rows(r).Cells("colsgstamt").Value, 2)
            Next
            ' changes() is called only after all six total boxes hold the rebuilt sums.
            changes()
            ' Only the serial and price boxes are cleared. Company, model, tax rate and warranty
            ' stay, so another unit of the same model can be added by picking just a serial.
            cbomeslno.Text = ""
            txtPrice.Clear()
            txttotalprice.Clear()
            cboCompany.Focus()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Saves a new sale in one transaction on con1, as Modify does for a saved one: the bill
    ''' (machine_sale_master and its lines, or the DC queue for a DC), warranty AMC rows, the sales
    ''' account, instalment terms and debtor balance, the bank or cheque entry, the machines out of
    ''' stock and stamping, the customer records and machine history, cash in hand and the income
    ''' entry. The trial's record limit is checked first. After the commit the bill can be printed.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' The add right is checked before any field, so a user without it gets no validation
        ' messages.
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Each check stops at the first failing field and moves focus there. Nothing is written to
        ' the database until all of them pass.
        If txtName.Text.Trim = "" Then
            MsgBox("Please enter customer name /shop name !", MsgBoxStyle.Information, "Customer Name")
            txtName.Focus()
            Exit Sub
        ElseIf txtaddress.Text.Trim = "" Then
            MsgBox("Please enter Customer's Address / shop Address!", MsgBoxStyle.Information, "Shop Address")
            txtaddress.Focus()
            Exit Sub
        ElseIf txtPhone.Text.Trim = "" Or IsNumeric(txtPhone.Text.Trim) = False Then
            MsgBox("Please enter customer's phone/mobile number!", MsgBoxStyle.Information, "Customer Phone")
            txtPhone.Clear()
            txtPhone.Focus()
            Exit Sub
        ElseIf txtplace.Text.Trim = "" Then
            MsgBox("Please enter Customer's place!", MsgBoxStyle.Information, "Place")
            txtplace.Focus()
            Exit Sub
        ElseIf txtcst.Text.Trim = "" Then
            MsgBox("Please enter Customer's cst!", MsgBoxStyle.Information, "Cst")
            txtcst.Focus()
            Exit Sub
        ElseIf txttin.Text.Trim = "" Then
            MsgBox("Please enter Customer's tin!", MsgBoxStyle.Information, "Tin")
            txttin.Focus()
            Exit Sub
        ElseIf dgv.Rows.Count < 2 OrElse txtTaxAmt.Text.Trim = "" Or txtTotal.Text.Trim = "" Or txtGtot.Text.Trim = "" Or txtBalAmt.Text.Trim = "" Then
            MsgBox("Please Add a mechine for Sale !", MsgBoxStyle.Information, "Add Mechine")
            cboCompany.Focus()
            Exit Sub
        ElseIf dgv.Rows(0).Cells(2).Value = "" Then
            MsgBox("Please Add a mechine for Sale !", MsgBoxStyle.Information, "Add Mechine")
            cboCompany.Focus()
            Exit Sub
        ElseIf txtPaidAmt.Text.Trim = "" Or IsNumeric(txtPaidAmt.Text.Trim) = False Then
            MsgBox("Please enter paidamount in numbers!", MsgBoxStyle.Information, "Paid Amount")
            txtPaidAmt.Clear()
            txtPaidAmt.Focus()
            Exit Sub
        ElseIf txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text) = False Then
            MsgBox("please enter Cheque amount  ", MsgBoxStyle.Information, "Cheque Amount")
            txtcamt.Clear()
            txtcamt.Focus()
            Exit Sub
        ElseIf txtdiscount.Text.Trim = "" Or IsNumeric(txtdiscount.Text.Trim) = False Then
            MsgBox("Please enter discount in numbers!", MsgBoxStyle.Information, "Discount Amount")
            txtdiscount.Clear()
            txtdiscount.Focus()
            Exit Sub
        ElseIf cboSaleType.Text.Trim = "" Then
            MsgBox("please select a sale type", MsgBoxStyle.Information, "Sale Type")
            cboSaleType.Focus()
            Exit Sub
        ElseIf rbopt1.Checked = False And rbopt2.Checked = False Then
            MsgBox("Please select a form type!", MsgBoxStyle.Information, "Form Type")
            rbopt1.Focus()
            Exit Sub
        ElseIf cboexecutive.Text.Trim = "" Then
            MsgBox("Please enter Sales Executive!", MsgBoxStyle.Information, "Exicutive")
            cboexecutive.Focus()
            Exit Sub
        End If
        ' The bank-linked modes (rb2, rb3, rb5, rb6) need bank, branch and account. The cheque
        ' modes rb2 and rb5 also need a cheque number, and the text "nill" counts as none.
        If rb2.Checked = True Or rb3.Checked = True Or rb5.Checked = True Or rb6.Checked = True Then
            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank name", MsgBoxStyle.Information)
                cbobank.Focus()
                Exit Sub
            ElseIf cbobranch.Text.Trim = "" Then
                MsgBox("please select the branch name", MsgBoxStyle.Information)
                cbobranch.Focus()
                Exit Sub
            ElseIf cboaccno.Text.Trim = "" Then
                MsgBox("please select the account number", MsgBoxStyle.Information)
                cboaccno.Focus()
                Exit Sub
            ElseIf (rb2.Checked = True Or rb5.Checked = True) And (txtcno.Text.Trim = "" Or txtcno.Text = "nill") Then
                MsgBox("please enter the cheque number", MsgBoxStyle.Information)
                txtcno.Focus()
                Exit Sub
            End If
        End If
        ' For example, total 1180, tax 180, freight 50 and discount 10 give billamt 1400. Cash
        ' plus cheque may equal this but not exceed it.
        Dim billamt As Double = Val(txtTotal.Text) + Val(txtTaxAmt.Text) + Val(txtFright.Text) - Val(txtdiscount.Text)
        If Val(txtPaidAmt.Text) + Val(txtcamt.Text) > billamt Then
            MsgBox("Paid amount should be less than bill amount..Thi bill Amount is Rs " & billamt & "/-")
            txtPaidAmt.Focus()
            Exit Sub
        End If
        ' Both values go through Val, so a blank instalment counts as 0 and always passes.
        If Val(txtinstallamt.Text) > Val(txtBalAmt.Text) Then
            MsgBox("The Instalment Amount should be lessthan or equal to Balance Amount")
            txtinstallamt.Clear()
            txtinstallamt.Focus()
            Exit Sub
        End If
        ' The name and place are upper-cased before the lookup. Only the exact reply "exist"
        ' triggers the prompt, and answering No cancels the save.
        If cs.check_nameplacecombination(txtName.Text.ToUpper.Trim, txtplace.Text.ToUpper.Trim) = "exist" Then
            If MsgBox("This Customer  already exist ! Do you want to  proceed ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' A blank credit limit reads as 0, so any positive balance asks for confirmation.
        If Val(txtBalAmt.Text) > Val(txtCreditLimit.Text) Then
            If MsgBox("The Credit Limit of " & txtName.Text & " Is  ' " & txtCreditLimit.Text & "/- '..   Do you want to Continue..?..", MsgBoxStyle.YesNo, "Credit limit Exceeds..") = MsgBoxResult.No Then
                txtPaidAmt.Focus()
                Exit Sub
            End If
        End If

        ' The trial's record limit: past it, the sign-in is switched off unless the copy is activated.
        checkdemo(fetchdemolimit())

        ' rbopt1 gives form type "8" and otherwise "8b". The check above makes sure one of the two
        ' is ticked.
        Dim ftype As String = IIf(rbopt1.Checked, "8", "8b")
        Dim paymode As String = ""
        Dim loc As Integer = 0
        ' rb2 is a cheque through the bank and sets loc to 1. Under "Both" (rb4), loc becomes 1
        ' only when rb5 is also ticked. If none of rb1 to rb4 is ticked, paymode stays empty.
        If rb1.Checked = True Then paymode = "Cash"
        If rb2.Checked = True Then paymode = "Checque thru bank" : loc = 1
        If rb3.Checked = True Then paymode = "Cash thru bank"
        If rb4.Checked = True Then
            paymode = "Both"
            If rb5.Checked = True Then loc = 1
        End If
        ' tran is 1 for the cash-through-bank choices rb3 and rb6, and is passed on to the bank
        ' entry below.
        Dim tran As Integer = IIf(rb3.Checked Or rb6.Checked, 1, 0)
        ' The invoice is upper-cased. Its first letter later decides between a bill and a delivery
        ' challan.
        Dim inv As String = txtInvoiceNo.Text.Trim.ToUpper
        Dim name As String = txtName.Text.Trim.ToUpper
        Dim paybill As String
        ' Mode index 0 takes the pay-day text; any other mode takes the picker's short date.
        ' paybill goes only to the bill master.
        If cbomode.SelectedIndex = 0 Then
            paybill = txtpayday.Text
        Else
            paybill = DateTimePicker1.Value.ToShortDateString
        End If
        ' One AMC id is generated before the transaction starts. The same id is shared by every
        ' warranty row of this bill.
        Dim a As String = amccreation.generateAMC_Id()
        Dim g As Integer

        ' con1 is opened only when closed. Every exit path below closes it again, after a rollback
        ' or after the commit.
        If con1.State = ConnectionState.Closed Then con1.Open()
        ' trans is a form-level field, not a local. Every helper below receives it, so all of
        ' their writes commit or roll back together.
        trans = con1.BeginTransaction()
        Try
            ' For cash or "Both" payments, when checkcashstate returns 0 for the company,
            ' changecashstate is called inside the same transaction before anything else is
            ' written.
            If rb1.Checked = True Or rb4.Checked = True Then
                If cash.checkcashstate(com.fetch_companyTrans(con1, trans), con1, trans) = 0 Then
                    cash.changecashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                End If
            End If
            If rb3.Checked = True Or rb6.Checked = True Then
                If bank.checkbankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans) = 0 Then
                    bank.changebankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
                End If
            End If
            ' For cheque payments, a duplicate cheque (reply 1) or a cancelled cheque (reply
            ' "True") rolls back and stops before any bill row is written. The duplicate check
            ' receives this sale's "ms" reference.
            If rb2.Checked = True Or rb5.Checked = True Then
                If bank.duplication_check_dup_sales(txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, "ms" & inv, con1, trans) = 1 Then
                    MsgBox("Invalid cheque", MsgBoxStyle.Information, "Sales Entry")
                    trans.Rollback()
                    con1.Close()
                    txtcno.Text = ""
                    txtcno.Focus()
                    Exit Sub
                End If
                If bank.getcancelstate(cbobank.Text.Trim, txtcno.Text.Trim, con1, trans) = "True" Then
                    MsgBox("Cancelled cheque No can't be used!", MsgBoxStyle.Information)
                    trans.Rollback()
                    con1.Close()
                    txtcno.Text = ""
                    txtcno.Focus()
                    Exit Sub
                End If
            End If

            Dim q As Integer
            ' Invoices starting with A or B are saved as bills, and any other first letter as a
            ' delivery challan. An empty invoice number makes Substring throw, and the Catch turns
            ' that into a rollback and "failed".
            If inv.Substring(0, 1) = "A" Or inv.Substring(0, 1) = "B" Then
                ' q holds the master insert's result. Only 1 lets the save go on, and it is
                ' checked at the end of either branch, after the lines are written.
                q = se.insertmachinemaster(inv, ftype, txtName.Text.Trim, txtaddress.Text.Trim, txtplace.Text, txtPhone.Text.Trim, txtPhone.Text.Trim, txtcst.Text.Trim, txttin.Text.Trim, dtpPaydate.Value.ToShortDateString, cboSaleType.Text.Trim, Val(txtTaxAmt.Text), Val(txtCess.Text), Val(txtTotal.Text), Val(txtdiscount.Text), Val(txtGtot.Text), Val(txtPaidAmt.Text), Val(txtTotal.Text), Val(txtBalAmt.Text), txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtpanchayath.Text.Trim.ToUpper, cboexecutive.Text.Trim, Val(lblno.Text), paymode, txtcno.Text.Trim, Val(txtcamt.Text), cbobank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString, cbowaranty.Text.Trim, Val(txtoldbalance.Text), cboexchange.Text.Trim, cbomode.Text.Trim, paybill, Val(txtinstallamt.Text), cmbchoice.Text.Trim, cmbstate.Text.Trim, Val(txtFright.Text), loc, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, macid, uid, companyname, txtNameInPrint.Text.Trim, txtAddressInPrint.Text.Trim, txtbillno.Text.Trim, txtCustID.Text.Trim, Val(txtRounding.Text), Val(txtOtStamping.Text), Val(txtForward.Text), Val(txtcgstt.Text), Val(txtsgstt.Text), txtgst.Text.Trim.ToUpper, cmbstate.Text.Trim.ToUpper, txtst_code.Text.Trim.ToUpper, cmbadv.Text.Trim, Val(txttcs.Text), 0, con1, trans)
                For g = 0 To dgv.Rows.Count - 2
                    ' An empty stamping date in column 11 uses insertsalereport2, with no
                    ' certificate or date. Otherwise insertsalereport gets the certificate number
                    ' from column 12 and the date parsed by Convert.ToDateTime in the current
                    ' culture.
                    If dgv.Rows(g).Cells(11).Value.ToString = "" Then
                        se.insertsalereport2(inv, dgv.Rows(g).Cells(1).Value, dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, dgv.Rows(g).Cells(7).Value, dgv.Rows(g).Cells(8).Value, dgv.Rows(g).Cells(9).Value, dgv.Rows(g).Cells(10).Value, dgv.Rows(g).Cells(13).Value, dgv.Rows(g).Cells(5).Value, dgv.Rows(g).Cells(6).Value, dgv.Rows(g).Cells("colmin").Value, dgv.Rows(g).Cells("colmax").Value, dgv.Rows(g).Cells("Colsensi").Value, cmbchoice.Text.Trim, cmbstate.Text.Trim, dtpPaydate.Value.ToShortDateString(), dgv.Rows(g).Cells("colClass").Value, dgv.Rows(g).Cells("colMachineID").Value, dgv.Rows(g).Cells("colLmo").Value, dgv.Rows(g).Cells("colOffice").Value, dgv.Rows(g).Cells("colCircle").Value, dgv.Rows(g).Cells("colCGST").Value, dgv.Rows(g).Cells("colcgstamt").Value, dgv.Rows(g).Cells("colSGST").Value, dgv.Rows(g).Cells("colsgstamt").Value, dgv.Rows(g).Cells("colcess").Value, con1, trans)
                    Else
                        se.insertsalereport(inv, dgv.Rows(g).Cells(1).Value, dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, dgv.Rows(g).Cells(7).Value, dgv.Rows(g).Cells(8).Value, dgv.Rows(g).Cells(9).Value, dgv.Rows(g).Cells(10).Value, dgv.Rows(g).Cells(13).Value, dgv.Rows(g).Cells(12).Value, Convert.ToDateTime(dgv.Rows(g).Cells(11).Value.ToString()), dgv.Rows(g).Cells(5).Value, dgv.Rows(g).Cells(6).Value, dgv.Rows(g).Cells("colmin").Value, dgv.Rows(g).Cells("colmax").Value, dgv.Rows(g).Cells("Colsensi").Value, cmbchoice.Text.Trim, cmbstate.Text.Trim, dtpPaydate.Value.ToShortDateString(), dgv.Rows(g).Cells("colClass").Value, dgv.Rows(g).Cells("colMachineID").Value, dgv.Rows(g).Cells("colLmo").Value, dgv.Rows(g).Cells("colOffice").Value, dgv.Rows(g).Cells("colCircle").Value, dgv.Rows(g).Cells("colCGST").Value, dgv.Rows(g).Cells("colcgstamt").Value, dgv.Rows(g).Cells("colSGST").Value, dgv.Rows(g).Cells("colsgstamt").Value, dgv.Rows(g).Cells("colcess").Value, con1, trans)
                    End If
                    ' Each machine gets a warranty row marked "Under Warranty" that ends its
                    ' column 6 guaranty in years after the sale date. For example, 2 ends two
                    ' years after the sale.
                    insertamcdetails(dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, name, txtplace.Text.Trim.ToUpper, txtPhone.Text.Trim.ToUpper, 0, dtpPaydate.Value.ToShortDateString(), "Under Warranty", "", dtpPaydate.Value.AddYears(dgv.Rows(g).Cells(6).Value), dgv.Rows(g).Cells(13).Value, txtaddress.Text.Trim.ToUpper, a, dgv.Rows(g).Cells("colMachineID").Value, con1, trans)
                Next
            Else
                ' A delivery challan: the DC queue and an open DC account per machine, the paid amount on the first.
                q = se.dcqueuemasterentry(inv, dtpPaydate.Value.ToShortDateString(), txtName.Text, txtaddress.Text, txtplace.Text, txtPhone.Text, txtPhone.Text, cboSaleType.Text, dgv.Rows.Count - 1, Val(txtTaxAmt.Text), Val(txtCess.Text), Val(txtTotal.Text), Val(txtdiscount.Text), Val(txtGtot.Text), Val(txtPaidAmt.Text), Val(txtTotal.Text), Val(txtBalAmt.Text), cboexecutive.Text.Trim, dtpPaydate.Value.AddYears(dgv.Rows(0).Cells(6).Value), ftype, Val(lblno.Text), paymode, txtcno.Text.Trim, Val(txtcamt.Text), cbobank.Text.Trim, dtpchdate.Value.ToShortDateString(), Val(txtoldbalance.Text), txttin.Text.Trim, txtcst.Text.Trim, txtpanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, cboexchange.Text.Trim, Val(txtFright.Text), cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, loc, con1, trans)
                ' The queue master above got dgv.Rows.Count - 1 as the machine count, and its
                ' warranty end comes from the first row's guaranty only. Each row then gets its
                ' own queue entry.
                For g = 0 To dgv.Rows.Count - 2
                    If dgv.Rows(g).Cells(11).Value.ToString = "" Then
                        se.dcqueueentry2(inv, dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, dgv.Rows(g).Cells(5).Value, dgv.Rows(g).Cells(6).Value, dtpPaydate.Value.ToShortDateString(), dgv.Rows(g).Cells(7).Value, dgv.Rows(g).Cells(8).Value, dgv.Rows(g).Cells(9).Value, dgv.Rows(g).Cells(1).Value, dgv.Rows(g).Cells(10).Value, dgv.Rows(g).Cells("colmin").Value, dgv.Rows(g).Cells("colmax").Value, dgv.Rows(g).Cells("Colsensi").Value, con1, trans)
                    Else
                        ' For a stamped row the parsed date and its year are both passed on.
                        Dim sdate As Date = Convert.ToDateTime(dgv.Rows(g).Cells(11).Value.ToString())
                        se.dcqueueentry(inv, dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, dgv.Rows(g).Cells(5).Value, dgv.Rows(g).Cells(6).Value, dtpPaydate.Value.ToShortDateString(), dgv.Rows(g).Cells(7).Value, dgv.Rows(g).Cells(8).Value, dgv.Rows(g).Cells(9).Value, dgv.Rows(g).Cells(1).Value, dgv.Rows(g).Cells(10).Value, sdate, sdate.Year, dgv.Rows(g).Cells(12).Value, dgv.Rows(g).Cells("colmin").Value, dgv.Rows(g).Cells("colmax").Value, dgv.Rows(g).Cells("Colsensi").Value, con1, trans)
                    End If
                    se.insertdcaccounts(inv, name, IIf(g = 0, Val(txtPaidAmt.Text), 0), dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, con1, trans)
                Next
            End If
            ' Rolling back here also removes the line rows already written in either branch, since
            ' they share trans.
            If q <> 1 Then
                trans.Rollback()
                con1.Close()
                MsgBox("failed")
                Exit Sub
            End If

            ' The sales account amount is total - discount + freight. For example, 1180 - 10 + 50
            ' = 1220. It is filed under "ms" & inv, the same reference used by the bank, cash and
            ' income entries.
            se.insertsalesaccountSAL("ms" & inv, dtpPaydate.Value.ToShortDateString(), name, Val(txtTotal.Text) - Val(txtdiscount.Text) + Val(txtFright.Text), paymode, Val(txtcamt.Text), txtcno.Text.Trim, dtpchdate.Value.ToShortDateString(), Val(txtPaidAmt.Text), cbobank.Text.Trim.ToUpper, Val(lblid.Text), cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, loc, cbomode.Text.Trim, con1, txtCustID.Text.Trim, trans)
            ' A Weekly mode records the pay-day text as the start. Every other mode records the
            ' sale date.
            If cbomode.Text = "Weekly" Then
                se.insertbalancepayment(name, cboexecutive.Text.Trim, cbomode.Text.Trim, txtpayday.Text.Trim, "ms" & inv, Val(txtinstallamt.Text), con1, trans)
            Else
                se.insertbalancepayment(name, cboexecutive.Text.Trim, cbomode.Text.Trim, dtpPaydate.Value.ToShortDateString(), "ms" & inv, Val(txtinstallamt.Text), con1, trans)
            End If
            ' An existing debtor is detected by comparing the exact message text returned. An
            ' existing record is modified with this bill's balance; otherwise a new one is
            ' inserted.
            If sun.checkduplicationsundrydetails(name, "Debtor", con1, trans) = "The name is already entered !,Please enter another one" Then
                sun.modifysundrydetailsSales(inv, name, Val(txtBalAmt.Text), "Debtor", txtCustID.Text.Trim, con1, trans)
            Else
                sun.insertsundrydetailsSales(inv, name, Val(txtBalAmt.Text), "Debtor", txtCustID.Text.Trim, con1, trans)
            End If
            ' The record is then rewritten with the balance recomputed from the sales accounts,
            ' with an empty invoice. It must come after the insert or modify, so a record exists
            ' and holds the final figure.
            sun.modifysundrydetailsSales("", name, sun.getbalancesalesaccounts(name, "Debtor", con1, trans), "Debtor", txtCustID.Text.Trim, con1, trans)

            ' This bank entry is written for every sale, whatever the payment mode, as a credit of
            ' the cheque amount under the "ms" reference.
            bank.insertdetailsordinary_dup("ms" & inv, dtpPaydate.Value.ToShortDateString(), name & "-Sales", Val(txtcamt.Text), "Credit", cbobank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString(), txtcno.Text.Trim, 0, "False", tran, loc, cbobranch.Text.Trim, cboaccno.Text.Trim, "Sales", 0, txtfyear.Text.Trim, 0, con1, trans)

            ' Per machine, stock, stamping, customer records and history are updated in the same
            ' transaction as the bill, so a later failure undoes them too.
            For g = 0 To dgv.Rows.Count - 2
                se.removefromstock(dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, con1, trans)
                se.removefromstamping(dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, name, txtplace.Text.Trim.ToUpper, txtPhone.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtpanchayath.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, con1, trans)
                se.insertcustomerrecordsSales(name, txtaddress.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtPhone.Text.Trim.ToUpper, txttin.Text.Trim.ToUpper, txtcst.Text.Trim.ToUpper, dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, "Sales", txtaddress.Text.Trim, "0", "-", txtplace.Text.Trim, txtPhone.Text.Trim, "0", "-", dgv.Rows(g).Cells("colMachineID").Value, txtgst.Text.Trim, con1, trans)
                ch.insertsalesdetails(dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, dtpPaydate.Value.ToShortDateString(), cboexecutive.Text.Trim, cboSaleType.Text.Trim, macid, uid, companyname, con1, trans)
            Next

            If rb1.Checked = True Or rb4.Checked = True Then
                ' If cashstatuscheck returns 0, everything written so far is rolled back and the
                ' user is asked to make the cash-in-hand entry first.
                If cash.cashstatuscheck(com.fetch_companyTrans(con1, trans), con1, trans) = 0 Then
                    MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                    trans.Rollback()
                    con1.Close()
                    Exit Sub
                End If
                ' The paid amount is added to cash in hand, and a cash transaction with a newly
                ' generated id is recorded under the "ms" reference.
                cash.addcashinhand(com.fetch_companyTrans(con1, trans), Val(txtPaidAmt.Text), con1, trans)
                cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString(), Val(txtPaidAmt.Text), 0, "ms" & inv, name & "-Machine Sales", txtfyear.Text.Trim, con1, trans)
            End If
            If rb3.Checked = True Or rb6.Checked = True Then
                ' For rb3 or rb6 the cheque amount is added to the account's balance, and a bank
                ' transaction is recorded against the bank id for that bank and branch.
                bank.addbankbalance1(cboaccno.Text, Val(txtcamt.Text), cbobank.Text, cbobranch.Text, con1, trans)
                bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, con1, trans), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString(), cboaccno.Text, 0, Val(txtcamt.Text), 0, "ms" & inv, name & "-Sales by cash through bank", txtfyear.Text.Trim, con1, trans)
            End If

            ' rb1, rb3 and rb6 record paid + cheque as income, while rb5 records only the paid
            ' amount. rb2 alone writes no income entry. Each entry gets a "ca" id generated within
            ' trans.
            If rb1.Checked = True Then
                oe.insertotherexpenseswithidduplicate("ms" & inv, dtpPaydate.Value.ToShortDateString(), Val(txtPaidAmt.Text) + Val(txtcamt.Text), name & "-Sales by cash", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
            End If
            If rb3.Checked = True Then
                oe.insertotherexpenseswithidduplicate("ms" & inv, dtpPaydate.Value.ToShortDateString(), Val(txtPaidAmt.Text) + Val(txtcamt.Text), name & "-Sales through bank(Cash)", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
            End If
            If rb5.Checked = True Then
                oe.insertotherexpenseswithidduplicate("ms" & inv, dtpPaydate.Value.ToShortDateString(), Val(txtPaidAmt.Text), name & "-Sales through both(cash) ", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
            End If
            If rb6.Checked = True Then
                oe.insertotherexpenseswithidduplicate("ms" & inv, dtpPaydate.Value.ToShortDateString(), Val(txtPaidAmt.Text) + Val(txtcamt.Text), name & "-Sales by both(bank & cash)", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
            End If

            ' Only the exact sale type "Stamped" runs this update, passing the numbers from
            ' getMachineNos and the print name and address.
            If cboSaleType.Text = "Stamped" Then
                updateSales_byCount(inv, getMachineNos(), cmbchoice.Text.Trim, cmbstate.Text.Trim, txtNameInPrint.Text.Trim, txtAddressInPrint.Text.Trim, con1, trans)
            End If
            ' The last per-machine step passes each row's colManufacturar and "col" cells. It runs
            ' just before the commit.
            For g = 0 To dgv.Rows.Count - 2
                mac.updatestockstatuspur(dgv.Rows(g).Cells("colManufacturar").Value, dgv.Rows(g).Cells("col").Value, con1, trans)
            Next
            ' The commit is reached only after every step succeeds. Any exception before it lands
            ' in the Catch, which rolls everything back.
            trans.Commit()
            con1.Close()
        Catch ex As Exception
            ' The exception's details are not shown, only "failed". Exit Sub skips the invoice
            ' counter and the success steps below.
            trans.Rollback()
            con1.Close()
            MsgBox("failed")
            Exit Sub
        End Try

        ' This runs after the commit and outside trans, so the shared invoice counter moves only
        ' once the sale is stored. It is skipped for the "DC" sale type.
        If cboSaleType.Text <> "DC" Then Update_inv_start()
        MsgBox("Sales added successfully to the database", MsgBoxStyle.Information, "Added")
        txtInvoiceNo.Text = inv
        ' Submit and Modify are disabled after a save, so the same bill can't be stored twice from
        ' this screen. Print and Clear become the next actions.
        btnSubmit.Enabled = False
        btnmodify.Enabled = False
        btnprint.Enabled = True
        btnclear.Enabled = True
        btnprint.Focus()
    End Sub

    ' Payment-entry keys: bank, branch, account, cheque number, amount, cheque date, paid amount.
    Private Sub cbobank_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cbobank.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The branch box is enabled before the focus call, because a disabled control can't
            ' take focus.
            cbobranch.Enabled = True
            cbobranch.Focus()
        End If
    End Sub

    Private Sub cbobranch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cbobranch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' As with branch, the account box is enabled first so that Focus can land on it.
            cboaccno.Enabled = True
            cboaccno.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbobank.Focus()
        End If
    End Sub

    Private Sub cboaccno_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboaccno.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The cheque modes rb2 and rb5 go to the cheque number. Other modes skip straight to
            ' the amount.
            If rb2.Checked = True Or rb5.Checked = True Then
                txtcno.Focus()
            Else
                txtcamt.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            cbobranch.Focus()
        End If
    End Sub

    Private Sub txtcno_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtcno.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcamt.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cboaccno.Focus()
        End If
    End Sub

    Private Sub txtcamt_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtcamt.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' CanFocus is false when the cheque date can't take input, and then Enter goes
            ' straight to the paid amount.
            If dtpchdate.CanFocus = True Then
                dtpchdate.Focus()
            Else
                txtPaidAmt.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' When the cheque number can't take focus, Escape goes back to the account box
            ' instead.
            If txtcno.CanFocus = True Then
                txtcno.Focus()
            Else
                cboaccno.Focus()
            End If
        End If
    End Sub

    Private Sub dtpchdate_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dtpchdate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPaidAmt.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtcamt.Focus()
        End If
    End Sub

    Private Sub txtPaidAmt_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtPaidAmt.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves on to the instalment mode, and Escape goes back to freight.
            cbomode.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtFright.Focus()
        End If
    End Sub

    ' Customer keys.
    Private Sub txtaddress_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtaddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtplace.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtName.Focus()
        End If
    End Sub

    Private Sub txtplace_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtplace.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPhone.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtaddress.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the name shows the customer's old balance and credit limit, as Enter does.
    ''' </summary>
    Private Sub txtName_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtName.Leave
        ' A blank name is skipped so nothing is looked up. The name is upper-cased the same way it
        ' is saved under "Debtor".
        If txtName.Text.Trim = "" Then Exit Sub
        txtoldbalance.Text = se.fetcholdbalance(txtName.Text.Trim.ToUpper, "Debtor")
        txtCreditLimit.Text = se.fetchcreditlimit(txtName.Text.Trim.ToUpper, "Debtor")
    End Sub

    ' Forwarding, rounding and other stamping charges (shown for pre-printed stationery) are part
    ' of the bill.
    Private Sub txtForward_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtForward.TextChanged
        ' changes() runs on every keystroke, and also when code sets the text.
        changes()
    End Sub

    Private Sub txtRounding_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtRounding.TextChanged
        changes()
    End Sub

    Private Sub txtOtStamping_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtOtStamping.TextChanged
        changes()
    End Sub

    Private Sub txtForward_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtForward.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRounding.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtFright.Focus()
        End If
    End Sub

    Private Sub txtRounding_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtRounding.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter skips the other-stamping box when it is disabled.
            If txtOtStamping.Enabled Then
                txtOtStamping.Focus()
            Else
                txtPaidAmt.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            txtForward.Focus()
        End If
    End Sub

    Private Sub txtOtStamping_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtOtStamping.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter leads from the last charge box to the paid amount, and Escape goes back to
            ' rounding.
            txtPaidAmt.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtRounding.Focus()
        End If
    End Sub
End Class
