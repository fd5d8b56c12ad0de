' Saves edits to an existing spares purchase, found by the number in txtsearch, as one SQL
' transaction on the shared con1/trans. The click handler first checks the form for the chosen
' payment mode, then reverses the old stock and rewrites the purchase master, details, stock,
' purchase account and bank rows. It then recalculates creditor balances, reverses the old cash
' and bank postings and posts new ones, and writes other-expense entries. Each database step runs
' only when the step before it returned a success value. A broken chain ends in rollback, and a
' SqlException rolls back, closes the form and shows the login form.
Imports System.Data.SqlClient
Partial Public Class SPARESPURCHASEENTRY
    Inherits System.Windows.Forms.Form

    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        ' Permission gate: users without the modify-transaction right are stopped before any check
        ' or database work.
        If User.Right_To_Mod_Trn = False Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim paymentmode As String
        Dim paymentstate As Integer
        Dim bankstatus As Integer
        Dim queryresult, idval1, result1, result5, resultsame, result2, result3, result6, result4, chequedup, stockexist As Integer
        Dim su As Double
        Dim suppliername, bankst, chequestate, bankdup As String
        Dim chanlmode As Integer
        Dim j As Integer
        Dim purch_oth As Integer
        Dim sdesc As String
        Dim bankstatus1 As Integer
        Dim sqlex As SqlException
        Dim cgst As Double
        Dim sgst As Double
        Dim cgstamt As Double
        Dim sgstamt As Double
        Dim tableupdate As New DataTable
        Dim ck As Integer
        Dim cs As Integer
        Dim cg As Integer
        Try

            ' Form checks form one ElseIf chain. Only the first failing check shows its message
            ' and moves focus, and the save goes no further. Each payment-mode branch that passes
            ' jumps to Loop1 with GoTo.
            If txtInvoiceNo.Text.Trim = "" Then
                MsgBox("Please enter the bill no", MsgBoxStyle.Information, "Invoice No")
                txtInvoiceNo.Focus()

            ElseIf txtRemarks.Text.Trim = "" Then
                MsgBox("Please enter remarks if any", MsgBoxStyle.Information, "Remarks")
                txtRemarks.Focus()

            ElseIf txtSalesman.Text.Trim = "" Then
                MsgBox("Please enter salesman's details", MsgBoxStyle.Information, "Salesman")
                txtSalesman.Focus()


            ElseIf txtDistributer.Text.Trim = "" Then
                MsgBox("Please enter distributer's name", MsgBoxStyle.Information, "Distributer")
                txtDistributer.Focus()

            ElseIf txtplace.Text.Trim = "" Then
                MsgBox("Please enter distributer's place", MsgBoxStyle.Information, "Place")
                txtplace.Focus()

            ElseIf Not IsNumeric(txtpaidamount.Text.Trim) Then
                MsgBox("Please enter paid amount", MsgBoxStyle.Information, "Paid Amount")
                txtpaidamount.Clear()
                txtpaidamount.Focus()

            ElseIf dgv.Rows(0).Cells(2).Value = "" Then
                MsgBox("Please make a purchase", MsgBoxStyle.Information, "Machine Purchase")
                cmbItemname.Focus()

            ElseIf rb1.Checked = True Then
                Dim dt As New DataTable
                ' Refreshes the cash-in-hand figure for the current company into txtcashbal,
                ' rounded. The re-check after Loop1 uses this value.
                dt = cash.getcashinhand(com.fetch_company())
                txtcashbal.Text = Math.Round(dt.Rows(0)(0))
                txtpaidamount.Enabled = True
                ' The old paid amount (txtmodpamt) counts as available cash because it is added
                ' back before the new amount is taken. Example: balance 500 and old payment 300
                ' allow a new payment of up to 800.
                If Val(txtpaidamount.Text.Trim) > Val(txtcashbal.Text.Trim) + Val(txtmodpamt.Text.Trim) Then
                    MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                    txtpaidamount.Text = 0
                    txtpaidamount.Focus()
                ElseIf Val(txtpaidamount.Text.Trim) > Val(txtBillAmt.Text.Trim) Then
                    MsgBox("paid amount grater than the grand total!", MsgBoxStyle.Information)
                    txtpaidamount.Text = 0
                    txtpaidamount.Focus()

                Else
                    GoTo Loop1
                End If

            ElseIf rb2.Checked = True Then
                ' Cheque-through-bank mode: bank, branch, account and a real cheque number are
                ' required, and "nill" counts as no cheque number. The cheque amount may not
                ' exceed the bill total.
                If cbobank.Text.Trim = "" Then
                    MsgBox("Please select the bank!", MsgBoxStyle.OkOnly)
                    cbobank.Focus()
                ElseIf cbobranch.Text.Trim = "" Then
                    MsgBox("Please select the branch!", MsgBoxStyle.OkOnly)
                    cbobranch.Focus()
                ElseIf cboaccno.Text.Trim = "" Then
                    MsgBox("Please select the accno!", MsgBoxStyle.OkOnly)
                    cboaccno.Focus()
                ElseIf txtcno.Text.Trim = "" Or txtcno.Text = "nill" Then
                    MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                    txtcno.Focus()
                ElseIf txtchamt.Text.Trim = "" Then
                    MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                    txtchamt.Focus()
                ElseIf Val(txtchamt.Text.Trim) > Val(txtBillAmt.Text.Trim) Then
                    MsgBox("cheque amount greater than the grand total!", MsgBoxStyle.Information)
                    txtpaidamount.Text = 0
                    txtpaidamount.Focus()

                Else
                    GoTo Loop1
                End If

            ElseIf rb3.Checked = True Then
                ' Cash-through-bank mode needs no cheque number. Here the cheque and paid amounts
                ' together must not exceed the bill total, e.g. 400 + 700 against a bill of 1000
                ' is rejected.
                If cbobank.Text.Trim = "" Then
                    MsgBox("Please select the bank!", MsgBoxStyle.OkOnly)
                    cbobank.Focus()
                ElseIf cbobranch.Text.Trim = "" Then
                    MsgBox("Please select the branch!", MsgBoxStyle.OkOnly)
                    cbobranch.Focus()
                ElseIf cboaccno.Text.Trim = "" Then
                    MsgBox("Please select the accno!", MsgBoxStyle.OkOnly)
                    cboaccno.Focus()
                ElseIf txtchamt.Text.Trim = "" Then
                    MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                    txtchamt.Focus()
                ElseIf Val(txtchamt.Text) + Val(txtpaidamount.Text.Trim) > Val(txtBillAmt.Text) Then
                    MsgBox("cheque amount grater than the grand total!", MsgBoxStyle.Information)
                    txtpaidamount.Text = 0
                    txtpaidamount.Focus()


                Else
                    GoTo Loop1
                End If

            ElseIf rb6.Checked = True Then
                Dim dt As New DataTable
                Dim dt0 As New DataTable
                dt = cash.getcashinhand(com.fetch_company())
                txtcashbal.Text = Math.Round(dt.Rows(0)(0))
                If cbobank.Text.Trim = "" Then
                    MsgBox("Please select the bank!", MsgBoxStyle.OkOnly)
                    cbobank.Focus()
                ElseIf cbobranch.Text.Trim = "" Then
                    MsgBox("Please select the branch!", MsgBoxStyle.OkOnly)
                    cbobranch.Focus()
                ElseIf cboaccno.Text.Trim = "" Then
                    MsgBox("Please select the accno!", MsgBoxStyle.OkOnly)
                    cboaccno.Focus()
                ElseIf Val(txtpaidamount.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                    MsgBox("paid amount grater than the grand total!", MsgBoxStyle.Information)
                    txtpaidamount.Text = 0
                    txtpaidamount.Focus()
                Else
                    GoTo Loop1
                End If
            ElseIf rb5.Checked = True Then
                Dim dt As New DataTable
                dt = cash.getcashinhand(com.fetch_company())
                txtcashbal.Text = Math.Round(dt.Rows(0)(0))
                ' The same cash-balance allowance as cash mode applies, but here a failure clears
                ' the paid amount instead of setting it to 0.
                If Val(txtpaidamount.Text.Trim) > Val(txtcashbal.Text.Trim) + Val(txtmodpamt.Text.Trim) Then
                    MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                    txtpaidamount.Text = ""
                    txtpaidamount.Focus()
                ElseIf cbobank.Text.Trim = "" Then
                    MsgBox("Please select the bank!", MsgBoxStyle.OkOnly)
                    cbobank.Focus()
                ElseIf cbobranch.Text.Trim = "" Then
                    MsgBox("Please select the branch!", MsgBoxStyle.OkOnly)
                    cbobranch.Focus()
                ElseIf cboaccno.Text.Trim = "" Then
                    MsgBox("Please select the accno!", MsgBoxStyle.OkOnly)
                    cboaccno.Focus()
                ElseIf txtcno.Text.Trim = "" Or txtcno.Text.Trim = "nill" Then
                    MsgBox("Please select the accno!", MsgBoxStyle.OkOnly)
                    txtcno.Focus()
                ElseIf Val(txtpaidamount.Text.Trim) + Val(txtchamt.Text.Trim) > Val(txtBillAmt.Text.Trim) Then
                    MsgBox("paid amount grater than the grand total!", MsgBoxStyle.Information)
                    txtpaidamount.Text = ""
                    txtpaidamount.Focus()

                Else
                    GoTo Loop1
                End If
            Else

' Reached by GoTo from each passing branch. It is also reached directly when none of the tested
' payment radios is checked.
Loop1:
                ' Sets paymentmode text and paymentstate for the master and bank records. Cheque
                ' modes use paymentstate 1, cash modes 0. For "Both", rb5 gives 1 and rb6 gives 0.
                If rb1.Checked = True Then
                    paymentmode = "Cash"
                    paymentstate = 0
                End If
                If rb2.Checked = True Then
                    paymentmode = "Checque thru bank"
                    paymentstate = 1
                    chanlmode = 1
                End If
                If rb3.Checked = True Then
                    paymentmode = "Cash thru bank"
                    paymentstate = 0
                    chanlmode = 1
                End If
                If rb4.Checked = True Then
                    paymentmode = "Both"
                    If rb5.Checked = True Then
                        paymentstate = 1
                        chanlmode = 1
                    ElseIf rb6.Checked = True Then
                        paymentstate = 0
                        chanlmode = 1
                    End If


                End If

                ' Final re-check before any database work, against whatever is in txtcashbal at
                ' this point. For the bank-cash modes, the bank amount is also checked against
                ' txtcbal plus the old bank amount txtmodchamt.
                If Val(txtpaidamount.Text.Trim) > Val(txtcashbal.Text.Trim) + Val(txtmodpamt.Text.Trim) Then
                    MsgBox("Paid Amount Should be lessthan cash balance", MsgBoxStyle.OkOnly)
                    txtpaidamount.Text = 0
                    txtpaidamount.Focus()
                    Exit Sub
                ElseIf rb3.Checked = True Or rb6.Checked = True Then
                    If Val(txtchamt.Text.Trim) > Val(txtcbal.Text.Trim) + Val(txtmodchamt.Text.Trim) Then
                        MsgBox("Bank Amount Should be lessthan Bank balance", MsgBoxStyle.OkOnly)
                        txtchamt.Text = 0
                        txtchamt.Focus()
                        Exit Sub
                    End If
                End If

                ' Every call from here to the commit is passed con1 and trans, so they all succeed
                ' or roll back together.
                If con1.State = ConnectionState.Closed Then
                    con1.Open()
                End If
                trans = con1.BeginTransaction
                ' A result of 1 means the cheque number is already in use for this bank. The
                ' transaction is rolled back before anything has been written.
                chequedup = bank.duplication_check_origin11(txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, "spu" + txtsearch.Text.Trim, con1, trans)
                If chequedup = 1 Then
                    MsgBox("Cheque Number already entered!", MsgBoxStyle.Information)
                    trans.Rollback()
                    con1.Close()
                    Exit Sub
                End If

                chequestate = bank.getcancelstate(cbobank.Text.Trim, txtcno.Text.Trim, con1, trans)
                ' getcancelstate returns the text "True" for a cancelled cheque. That cheque
                ' number is cleared and the edit is refused.
                If chequestate = "True" Then
                    MsgBox("Cancelled cheque No can't be modified!", MsgBoxStyle.Information)
                    trans.Rollback()
                    con1.Close()
                    txtcno.Text = ""
                    txtcno.Focus()
                    Exit Sub
                End If
                bank.changecancelstate("spu" + txtsearch.Text.Trim.ToUpper, con1, trans)
                ' In cash mode, the cash state is changed only when checkcashstate returns 0. The
                ' bank-cash modes do the same for the selected bank, branch and account.
                If rb1.Checked = True Then
                    cs = cash.checkcashstate(com.fetch_company(), con1, trans)
                    If cs = 0 Then
                        cash.changecashstate(com.fetch_company(), con1, trans)
                    End If
                End If
                If rb3.Checked = True Or rb6.Checked = True Then
                    bankstatus = bank.checkbankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)


                    If bankstatus = 0 Then
                        bank.changebankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)

                    End If
                End If
                ' The supplier name is read before the master row is rewritten, so it is the
                ' supplier stored before this edit. It is used later to recalculate that
                ' creditor's balance.
                suppliername = sp.fetchname(txtsearch.Text.Trim)
                tableupdate = sp.fetchstockfromdetails(txtsearch.Text.Trim)
                ' Reverses the stock for every stored detail row, passing columns 3, 4, 0, 1 and 2
                ' of the stored detail table. queryresult keeps only the last call's result. With
                ' no stored rows it stays 0, and the chain ends in rollback.
                For ck = 0 To tableupdate.Rows.Count - 1
                    queryresult = sp.reducestock(tableupdate.Rows(ck)(3), tableupdate.Rows(ck)(4), tableupdate.Rows(ck)(0), tableupdate.Rows(ck)(1), tableupdate.Rows(ck)(2), con1, trans)
                Next

                If queryresult > 0 Then
                    ' The gross amount stored is TAmt + NetTax, e.g. 1000 + 180 = 1180. Discount
                    ' and freight are passed as separate arguments.
                    resultsame = sp.modifypurchasemaster(txtsearch.Text.Trim, txtInvoiceNo.Text.Trim, txtDistributer.Text.Trim, txtplace.Text.Trim, txtSalesman.Text.Trim, Val(txtTAmt.Text.Trim) + Val(txtNetTax.Text.Trim), txtpaidamount.Text.Trim, txtBAmt.Text.Trim, txtRemarks.Text.Trim, dtppDate.Value.ToShortDateString.Trim, paymentmode, txtcno.Text, Val(txtchamt.Text), Val(txtdiscount.Text.Trim), Val(txtTAmt.Text.Trim), Val(txtNetTax.Text.Trim), Val(txttotalamount.Text.Trim), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, paymentstate, txtTIN.Text.Trim.ToUpper, Val(txtFrieght.Text), txtgst.Text.Trim.ToUpper, cmbstate.Text.Trim.ToUpper, txtst_code.Text.Trim.ToUpper, cmbadv.Text.Trim, txtcgstt.Text, txtsgstt.Text, con1, trans)

                End If
                If resultsame = 1 Then

                    ' The stored detail rows are processed before the grid rows are inserted
                    ' again, so the details reflect the edited grid.
                    result2 = sp.updatepurchasedetails(txtsearch.Text.Trim, con1, trans)
                End If

                If result2 > 0 Then
                    ' The loop stops at Rows.Count - 2, which leaves out the grid's last row, the
                    ' blank entry row. With three items, Rows.Count is 4 and ck runs from 0 to 2.
                    ' idval1 holds the last insert's result.
                    For ck = 0 To dgv.Rows.Count - 2
                        idval1 = sp.insertpurchasedetails(lblPNo.Text, Val(dgv.Rows(ck).Cells("colslno").Value), dgv.Rows(ck).Cells("colCategory").Value.ToString, dgv.Rows(ck).Cells("colSubCategory").Value.ToString, dgv.Rows(ck).Cells("colitemname").Value, dgv.Rows(ck).Cells("colitemcode").Value, dgv.Rows(ck).Cells("colquantity").Value, dgv.Rows(ck).Cells("colactualamount").Value, dgv.Rows(ck).Cells("coltaxamt").Value, dgv.Rows(ck).Cells("colSprice").Value, dgv.Rows(ck).Cells("colSaletax").Value, dgv.Rows(ck).Cells("colBcode").Value, dgv.Rows(ck).Cells("coltax").Value, dtppDate.Value.ToShortDateString, dgv.Rows(ck).Cells("colCGST").Value, dgv.Rows(ck).Cells("colSGST").Value, dgv.Rows(ck).Cells("colcgstamt").Value, dgv.Rows(ck).Cells("colsgstamt").Value, con1, trans)
                    Next
                End If
                If idval1 > 0 Then
                    For ck = 0 To dgv.Rows.Count - 2
                        ' Each item is looked up by name, category, subcategory and barcode. An
                        ' existing stock record is updated with the row quantity. Otherwise a new
                        ' stock record is created with the row's prices, taxes and the selected
                        ' state.
                        stockexist = itemcheckinstock(dgv.Rows(ck).Cells("colitemname").Value, dgv.Rows(ck).Cells("colCategory").Value, dgv.Rows(ck).Cells("colSubCategory").Value, dgv.Rows(ck).Cells("colBcode").Value, con1, trans)

                        If stockexist = 1 Then
                            result5 = updatestock(dgv.Rows(ck).Cells("colitemname").Value.ToString, dgv.Rows(ck).Cells("colCategory").Value, dgv.Rows(ck).Cells("colSubCategory").Value, dgv.Rows(ck).Cells("colquantity").Value, dgv.Rows(ck).Cells("colBcode").Value, con1, trans)
                        Else
                            result5 = sp.insertstock(dgv.Rows(ck).Cells("colitemname").Value.ToString, dgv.Rows(ck).Cells("colquantity").Value, dgv.Rows(ck).Cells("colSaletax").Value, dgv.Rows(ck).Cells("colactualamount").Value, dgv.Rows(ck).Cells("colSprice").Value, dgv.Rows(ck).Cells("colBcode").Value, dgv.Rows(ck).Cells("coltax").Value, dgv.Rows(ck).Cells("colCategory").Value, dgv.Rows(ck).Cells("colSubCategory").Value, dgv.Rows(ck).Cells("colCGST").Value, dgv.Rows(ck).Cells("colSGST").Value, cmbstate.Text.Trim.ToUpper, con1, trans)

                        End If
                    Next
                End If

                If result5 > 0 Then

                    ' The account amount is net tax + total + freight - discount. Example: 180 +
                    ' 1000 + 50 - 30 = 1200. The paid amount and the cheque details go with it.
                    result3 = sp.updatepurchaseaccount("spu" + txtsearch.Text.Trim, dtppDate.Value.ToShortDateString.Trim, txtDistributer.Text.Trim.ToUpper, Val(txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) + Val(txtFrieght.Text) - Val(txtdiscount.Text.Trim), paymentmode, Val(txtchamt.Text.Trim), txtcno.Text.Trim, dtpcdate.Value.ToShortDateString, txtpaidamount.Text.Trim, cbobank.Text.Trim.ToUpper, con1, trans)
                End If

                If result3 = 1 Then
                    ' Both outer branches do the same work and differ only in the status variable.
                    ' Status is 1 for the bank-cash modes (rb3, rb6) and 0 otherwise. Then the
                    ' bank row for this purchase reference is modified if
                    ' duplication_dup_in_bank_status reports "exist", and inserted if not.
                    bankdup = bank.duplication_dup_in_bank("spu" + txtsearch.Text.Trim.ToUpper, 1, con1, trans)
                    If bankdup = "exist" Then
                        If rb3.Checked = True Then
                            bankstatus = 1
                        ElseIf rb6.Checked = True Then
                            bankstatus = 1
                        Else
                            bankstatus = 0
                        End If

                        bankst = bank.duplication_dup_in_bank_status("spu" + txtsearch.Text.Trim.ToUpper, con1, trans)
                        If bankst = "exist" Then

                            result4 = bank.modifybankdetailsusingid_dup("spu" + txtsearch.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString, txtDistributer.Text.Trim.ToUpper + "-Purchase", Val(txtchamt.Text.Trim), "Debit", txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, dtpcdate.Value.ToShortDateString, paymentstate, bankstatus, cbobranch.Text, cboaccno.Text.Trim, txtfyear.Text.Trim, 0, con1, trans)

                        Else

                            result4 = bank.insertdetailsordinary_dup("spu" + txtsearch.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString(), txtDistributer.Text.Trim.ToUpper + "-Purchase", Val(txtchamt.Text.Trim), "Debit", cbobank.Text.Trim.ToUpper, dtpcdate.Value.ToShortDateString(), txtcno.Text.Trim, 1, "False", bankstatus, paymentstate, cbobranch.Text, cboaccno.Text, "Purchase", 0, txtfyear.Text.Trim, 0, con1, trans)
                        End If
                    Else
                        If rb3.Checked = True Then
                            bankstatus1 = 1
                        ElseIf rb6.Checked = True Then
                            bankstatus1 = 1
                        Else
                            bankstatus1 = 0
                        End If

                        sdesc = bank.duplication_dup_in_bank_status("spu" + txtsearch.Text.Trim.ToUpper, con1, trans)
                        If sdesc = "exist" Then

                            result4 = bank.modifybankdetailsusingid_dup("spu" + txtsearch.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString, txtDistributer.Text.Trim.ToUpper + "-Purchase", Val(txtchamt.Text.Trim), "Debit", txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, dtpcdate.Value.ToShortDateString, paymentstate, bankstatus1, cbobranch.Text.Trim, cboaccno.Text.Trim, txtfyear.Text.Trim, 0, con1, trans)

                        Else

                            result4 = bank.insertdetailsordinary_dup("spu" + txtsearch.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString(), txtDistributer.Text.Trim.ToUpper + "-Purchase", Val(txtchamt.Text.Trim), "Debit", cbobank.Text.Trim.ToUpper, dtpcdate.Value.ToShortDateString(), txtcno.Text.Trim, 1, "False", bankstatus1, paymentstate, cbobranch.Text, cboaccno.Text, "Purchase", 0, txtfyear.Text.Trim, 0, con1, trans)

                        End If

                    End If
                End If

                If result4 = 1 Then
                    ' Recalculates and stores the creditor balance for the distributor now on the
                    ' form.
                    su = sun.getbalancepurchaseaccounts(txtDistributer.Text.Trim.ToUpper, "Creditor", con1, trans)
                    result6 = sun.modifysundrydetailswithoutid("", txtDistributer.Text.Trim.ToUpper, su, "Creditor", con1, trans)
                End If

                If result6 = 1 Then
                    ' Repeats the recalculation for the supplier read before the edit, so the
                    ' balance of a replaced supplier is also brought up to date. When the supplier
                    ' has not changed, the same creditor is written twice.
                    su = sun.getbalancepurchaseaccounts(suppliername, "Creditor", con1, trans)
                    result1 = sun.modifysundrydetailswithoutid("", suppliername, su, "Creditor", con1, trans)

                End If

                ' Reverses the previous cash payment by adding it back to cash in hand and
                ' deleting its cash transaction. This runs whether or not the chain succeeded, but
                ' it is inside trans, so a rollback undoes it.
                If txtmodpamt.Text.Trim <> 0 Then
                    cash.addcashinhand(com.fetch_company(), txtmodpamt.Text.Trim, con1, trans)
                    cash.deletecashtrans(getcashid("spu" + txtsearch.Text.Trim), con1, trans)
                End If
                ' Cash mode and both combined sub-options take the new paid amount out of cash in
                ' hand. They then log a cash transaction under a newly generated id.
                If rb1.Checked = True Or rb4.Checked = True Then

                    cash.subtractcashinhand(com.fetch_company(), txtpaidamount.Text, con1, trans)
                    cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtppDate.Value.ToShortDateString(), 0, txtpaidamount.Text.Trim, "spu" + txtsearch.Text.Trim, txtDistributer.Text.Trim.ToUpper + "-Spares Purchase", txtfyear.Text.Trim, con1, trans)

                End If

                If result1 = 1 Then
                    ' When the previous cheque field holds "nill", or is empty while a previous
                    ' account is set, the old bank transaction is deleted. The old bank amount
                    ' txtmodchamt is then returned to the account in txtmodacno.
                    If txtcheque.Text = "nill" Or (txtcheque.Text = "" And txtmodacno.Text <> "") Then
                        bank.deletetrans("spu" + txtsearch.Text.Trim.ToUpper, con1, trans)
                        bank.addbankbalance(txtmodacno.Text.Trim, txtmodchamt.Text.Trim)
                    End If


                    ' The bank-cash modes deduct the new bank amount from the selected account.
                    ' They record a bank transaction with a new transaction id and the bank id
                    ' found from bank and branch.
                    If rb3.Checked = True Or rb6.Checked = True Then
                        j = bank.redusebankbalance(cbobank.Text, cbobranch.Text, cboaccno.Text, txtchamt.Text.Trim, con1, trans)
                        bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, con1, trans), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString(), cboaccno.Text, txtchamt.Text, 0, 0, "spu" + txtsearch.Text, txtDistributer.Text.Trim.ToUpper + "-Purchase by cash through bank", txtfyear.Text.Trim, con1, trans)

                    End If

                    ' The cheque status, returned as the text "True" or "False", decides below
                    ' whether the old other-expense report is deleted or modified, and whether rb5
                    ' adds a new entry.
                    chequestate = bank.getchequestatus(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, txtcno.Text.Trim, con1, trans)

                    If txtmodpamt.Text.Trim <> 0 And chequestate = "False" Then
                        j = oe.deleteotherexpreport("spu" + txtsearch.Text.Trim, con1, trans)

                    End If

                    If txtcheque.Text = "nill" And txtmodacno.Text <> "" And chequestate = "False" Then
                        j = oe.deleteotherexpreport("spu" + txtsearch.Text.Trim, con1, trans)

                    ElseIf txtcheque.Text.Trim <> "nill" And chequestate = "True" Then  'modify
                        purch_oth = oe.modifyotherexpenseswithidordinary("spu" + txtsearch.Text.Trim, dtppDate.Value.ToShortDateString, txtpaidamount.Text.Trim, txtDistributer.Text.Trim.ToUpper + "-Machine Purchase through bank Cash(both)", "Debit", "Purchase", txtoeid.Text.Trim, con1, trans)

                    End If
                    ' A new other-expense entry is added per mode with id "ca" plus a generated
                    ' id. Cash, rb3 and rb6 record paid + cheque amount. rb5 records only the paid
                    ' amount, and only when the cheque status is "False".
                    If rb1.Checked = True Then
                        purch_oth = oe.insertotherexpenseswithidduplicate("spu" + txtsearch.Text.Trim, dtppDate.Value.ToShortDateString, Val(txtpaidamount.Text.Trim) + Val(txtchamt.Text.Trim), txtDistributer.Text.Trim.ToUpper + "-Machine Purchase by cash", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(), txtfyear.Text.Trim, con1, trans)
                    End If

                    If rb3.Checked = True Then
                        purch_oth = oe.insertotherexpenseswithidduplicate("spu" + txtsearch.Text.Trim, dtppDate.Value.ToShortDateString, Val(txtpaidamount.Text.Trim) + Val(txtchamt.Text.Trim), txtDistributer.Text.Trim.ToUpper + "-Machine Purchase through bank(Cash)", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(), txtfyear.Text.Trim, con1, trans)
                    End If
                    If rb5.Checked = True And chequestate = "False" Then
                        purch_oth = oe.insertotherexpenseswithidduplicate("spu" + txtsearch.Text.Trim, dtppDate.Value.ToShortDateString, Val(txtpaidamount.Text.Trim), txtDistributer.Text.Trim.ToUpper + "-Machine Purchase through bank Cash(both) ", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(), txtfyear.Text.Trim, con1, trans)
                    End If
                    If rb6.Checked = True Then
                        purch_oth = oe.insertotherexpenseswithidduplicate("spu" + txtsearch.Text.Trim, dtppDate.Value.ToShortDateString, Val(txtpaidamount.Text.Trim) + Val(txtchamt.Text.Trim), txtDistributer.Text.Trim.ToUpper + "-Machine Purchase by cash(both)", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(), txtfyear.Text.Trim, con1, trans)

                    End If
                    ' Commit happens only after the full chain reached result1 = 1.
                    ' btnrefresh_Click then resets the form.
                    trans.Commit()

                    con1.Close()

                    MsgBox("Purchase modified sucessfully to the database", MsgBoxStyle.Information, "Purchase entry")
                    btnrefresh_Click(sender, e)
                Else
                    ' Any step returning a non-success value ends here. All writes are undone, and
                    ' no message is shown.
                    trans.Rollback()
                    con1.Close()
                End If
            End If
        Catch sqlex

            ' After a commit or rollback, trans.Connection is Nothing, so this test avoids rolling
            ' back a finished transaction. Only SqlException is caught; the form then closes and
            ' the login form is shown.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            MsgBox(sqlex.Message, MsgBoxStyle.Critical)
            Me.Close()
            login.Show()
        End Try
    End Sub

End Class
