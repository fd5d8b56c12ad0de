' Saves a spares sale entered on this form as one database transaction on con1. The Save button's
' handler first checks user rights and required fields, then the payment-mode fields chosen by the
' rb radio buttons. It then writes, in order, the bill header, one detail row per grid line, stock
' reductions, the account entry, the cash/other-expense record, the bank detail, the debtor
' balance, and the cash-in-hand or bank postings. Each stage runs only when the previous one
' reports success, and any failure rolls back everything. Records are keyed by "sse" plus the
' invoice number.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class sparessalesentry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validation stops at the first failing check. It shows a message, focuses the offending
    ''' control and leaves without touching the database. Only the final Else branch opens the
    ''' connection.
    ''' </summary>
    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        Dim mcash As String
        Dim pcheck, i, j, k, detailcheck, stockcheck, accountcheck, rowno As Integer
        Dim mstate As String
        Dim cashstate As Integer
        Dim cashcheck As Integer
        Try
            ' The rights check comes first, so a user without add rights never sees field-level
            ' prompts.
            If User.Right_To_Add_Trn = False Then
                MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If txtInvoiceNo.Text.Trim() = "" Then
                MsgBox("Please enter the bill no", MsgBoxStyle.Information, "Invoice No")
                txtInvoiceNo.Focus()
            ElseIf txtRemarks.Text.Trim() = "" Then
                MsgBox("Please enter remarks if any", MsgBoxStyle.Information, "Remarks")
                txtRemarks.Focus()
            ElseIf txtSalesman.Text.Trim() = "" Then
                MsgBox("Please enter salesman's details", MsgBoxStyle.Information, "Salesman")
                txtSalesman.Focus()
            ElseIf txtDistributer.Text.Trim() = "" Then
                MsgBox("Please enter distributer's name", MsgBoxStyle.Information, "Distributer")
                txtDistributer.Focus()
            ElseIf txtplace.Text.Trim() = "" Then
                MsgBox("Please enter distributer's place", MsgBoxStyle.Information, "Place")
                txtplace.Focus()
            ElseIf txtpaidamount.Text.Trim = "" Or IsNumeric(txtpaidamount.Text) = False Then
                MsgBox("Please enter paid amount", MsgBoxStyle.Information, "Paid Amount")
                txtpaidamount.Clear()
                txtpaidamount.Focus()
            ElseIf (dgv.Rows(0).Cells(2).Value = "") Then
                MsgBox("Please make a purchase", MsgBoxStyle.Information, "Machine Purchase")
                cmbItemname.Focus()
            Else
                ' The bill total is the taxable amount plus tax, cess and freight, less the
                ' discount, rounded to 4 places. Non-numeric boxes count as 0 through Val.
                ' Example: 1000 + 180 + 10 + 50 - 40 = 1200.
                Dim totalamount As Double = Math.Round(Val(txtTAmt.Text) + Val(txtNetTax.Text) + Val(txtcess.Text) + Val(txtFreight.Text) - Val(txtdiscount.Text), 4)
                ' Cash paid plus cheque/bank amount may not exceed the bill total. With a total of
                ' 1200, paying 700 cash and 600 by cheque gives 1300 and is rejected. Paying 700
                ' and 500 is accepted.
                If Math.Round((Val(txtpaidamount.Text) + Val(txtcamt.Text)), 4) > totalamount Then
                    MsgBox("This Bill Amount is " & totalamount & "..Paid Amount Should be less than Bill Amount")
                    txtpaidamount.Focus()
                    Exit Sub
                ElseIf Me.rb2.Checked Then
                    If cbobank.Text.Trim() = "" Then
                        MsgBox("Please select the bank!")
                        cbobank.Focus()
                        Exit Sub
                    ElseIf cbobranch.Text.Trim() = "" Then
                        MsgBox("Please select the branch!")
                        cbobranch.Focus()
                        Exit Sub
                    ElseIf cboaccno.Text.Trim() = "" Then
                        MsgBox("Please select the accno!")
                        cboaccno.Focus()
                        Exit Sub
                    ElseIf txtcno.Text = "nill" Or txtcno.Text.Trim() = "" Then
                        MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                        txtcno.Focus()
                        Exit Sub
                    ElseIf txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text.Trim) = False Then
                        MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                        txtcamt.Focus()
                        Exit Sub
                    ElseIf Val(txtpaidamount.Text) + Val(txtcamt.Text) > Val(txttotalamount.Text) Then
                        MsgBox("paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                        txtpaidamount.Focus()
                        Exit Sub
                    End If
                ElseIf Me.rb3.Checked Then
                    If cbobank.Text.Trim() = "" Then
                        MsgBox("Please select the bank!")
                        cbobank.Focus()
                        Exit Sub
                    ElseIf cbobranch.Text.Trim() = "" Then
                        MsgBox("Please select the branch!")
                        cbobranch.Focus()
                        Exit Sub
                    ElseIf cboaccno.Text.Trim() = "" Then
                        MsgBox("Please select the accno!")
                        cboaccno.Focus()
                        Exit Sub
                    ElseIf txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text.Trim) = False Then
                        MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                        txtcamt.Focus()
                        Exit Sub
                    ElseIf Val(txtpaidamount.Text) + Val(txtcamt.Text) > Val(txttotalamount.Text) Then
                        MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                        txtpaidamount.Focus()
                        Exit Sub
                    End If
                ElseIf Me.rb5.Checked Then
                    If cbobank.Text.Trim() = "" Then
                        MsgBox("Please select the bank!")
                        cbobank.Focus()
                        Exit Sub
                    ElseIf cbobranch.Text.Trim() = "" Then
                        MsgBox("Please select the branch!")
                        cbobranch.Focus()
                        Exit Sub
                    ElseIf txtcno.Text.Trim() = "nill" Or txtcno.Text.Trim() = "" Then
                        MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                        txtcno.Focus()
                        Exit Sub
                    ElseIf cboaccno.Text.Trim() = "" Then
                        MsgBox("Please select the accno!")
                        cboaccno.Focus()
                        Exit Sub
                    ElseIf txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text.Trim) = False Then
                        MsgBox("Please enter the amount !")
                        txtcamt.Focus()
                        Exit Sub
                    ElseIf txtpaidamount.Text.Trim = "" Or IsNumeric(txtpaidamount.Text.Trim) = False Then
                        MsgBox("Please enter the amount !")
                        txtpaidamount.Focus()
                        Exit Sub
                    ElseIf Val(txtpaidamount.Text) + Val(txtcamt.Text) > Val(txttotalamount.Text) Then
                        MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                        txtpaidamount.Focus()
                        Exit Sub

                    End If
                ElseIf Me.rb6.Checked Then
                    If cbobank.Text.Trim() = "" Then
                        MsgBox("Please select the bank!")
                        cbobank.Focus()
                        Exit Sub
                    ElseIf cbobranch.Text.Trim() = "" Then
                        MsgBox("Please select the branch!")
                        cbobranch.Focus()
                        Exit Sub
                    ElseIf cboaccno.Text.Trim() = "" Then
                        MsgBox("Please select the accno!")
                        cboaccno.Focus()
                        Exit Sub
                    ElseIf txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text.Trim) = False Then
                        MsgBox("Please enter the amount !")
                        txtcamt.Focus()
                        Exit Sub
                    ElseIf Val(txtpaidamount.Text) + Val(txtcamt.Text) > Val(txttotalamount.Text) Then
                        MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                        txtpaidamount.Focus()
                        Exit Sub
                    End If
                End If
                ' mstate carries the option code "8" or "8b" into the bill header.
                If rbopt1.Checked Then
                    mstate = "8"
                ElseIf rbopt2.Checked Then
                    mstate = "8b"
                End If

                ' radiocashstatus is the payment-mode label stored with the bill and account
                ' entries. cashstate goes to the bill header and the bank detail: rb1 and rb3 give
                ' 0, rb2 gives 1, and rb4 gives 1 only when rb5 is also checked.
                Dim radiocashstatus As String = Nothing
                If rb1.Checked Then
                    radiocashstatus = "Cash"
                    cashstate = 0
                End If
                If rb2.Checked Then
                    radiocashstatus = "Checque thru bank"
                    cashstate = 1
                End If
                If rb3.Checked Then
                    radiocashstatus = "Cash thru bank"
                    cashstate = 0
                End If
                If rb4.Checked Then
                    radiocashstatus = "Both"
                    If rb5.Checked Then
                        cashstate = 1
                    Else
                        cashstate = 0
                    End If

                End If

                ' Every write from here on shares con1 and trans. A rollback therefore undoes all
                ' of them, including the cash-state change made just below.
                Try
                    con1.Open()
                    trans = con1.BeginTransaction
                    ' For cash-bearing modes (rb1 or rb4), a company whose cash state checks as 0
                    ' has it changed before any bill data is written.
                    If rb1.Checked = True Or rb4.Checked = True Then
                        cashcheck = cash.checkcashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                        If cashcheck = 0 Then
                            cash.changecashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                        End If
                    End If
                    ' A cheque-bearing mode (rb2 or rb5) first checks the cheque number and bank
                    ' against existing entries under "sse" plus the upper-cased invoice number. A
                    ' result of 1 rejects the cheque, clears its box and rolls back before
                    ' anything is saved.
                    If rb2.Checked = True Or rb5.Checked = True Then
                        mcash = bank.duplication_check_dup_sales(txtcno.Text.Trim(), ((cbobank.Text.Trim()).ToUpper()), "sse" & ((txtInvoiceNo.Text.Trim()).ToUpper()), con1, trans)
                        If mcash = 1 Then
                            MsgBox("Invalid cheque", MsgBoxStyle.Information, "Sales Entry")
                            txtcno.Text = ""
                            txtcno.Focus()
                            trans.Rollback()
                            con1.Close()
                            Exit Sub

                        End If
                    End If
                    ' The header stores the bill amount as taxable amount plus tax only. The
                    ' account entry further down adds freight and cess and subtracts the discount.
                    ' Dates are passed as short-date strings.
                    pcheck = sp.insertpurchasemaster(txtInvoiceNo.Text.Trim, txtInvoiceNo.Text.Trim, ((txtDistributer.Text.Trim()).ToUpper()), txtplace.Text.Trim, txtSalesman.Text.Trim, Val(txtTAmt.Text.Trim()) + Val(txtNetTax.Text.Trim()), txtpaidamount.Text.Trim(), txtBAmt.Text.Trim(), txtRemarks.Text.Trim, (dtppDate.Value.ToShortDateString.Trim), (radiocashstatus), txtcno.Text, Val(txtcamt.Text), (dtpchdate.Value.ToShortDateString), Val(txtdiscount.Text.Trim()), Val(txtTAmt.Text.Trim()), Val(txtNetTax.Text.Trim()), Val(txttotalamount.Text.Trim()), cbobank.Text.Trim.ToUpper, Val(txtoldbalance.Text.Trim()), (mstate), ((cbobranch.Text.Trim()).ToUpper), cboaccno.Text.Trim(), cashstate, txtTin.Text.Trim(), Val(txtFreight.Text), Val(txtcgstt.Text), Val(txtsgstt.Text), ((txtgst.Text.Trim()).ToUpper()), ((cmbstate.Text.Trim()).ToUpper()), ((txtst_code.Text.Trim()).ToUpper()), cmbadv.Text.Trim(), 0, txttds.Text.Trim(), txtcess.Text.Trim, con1, trans)
                    ' Each grid row becomes one detail record. The loop stops one short of the
                    ' grid's row count, so the final grid row is never saved. The Cells
                    ' conversions will throw on rows with non-numeric quantity or amount values,
                    ' which sends control to the inner Catch and rolls back.
                    If pcheck = 1 Then
                        For rowno = 0 To dgv.Rows.Count - 2 Step 1
                            detailcheck = sp.insertpurchasedetails(txtInvoiceNo.Text, CInt(dgv.Rows(rowno).Cells("colslno").Value), dgv.Rows(rowno).Cells("colitemname").Value.ToString, dgv.Rows(rowno).Cells("colitemcode").Value.ToString, CInt(dgv.Rows(rowno).Cells("colquantity").Value), CDbl(dgv.Rows(rowno).Cells("colactualamount").Value), CDbl(dgv.Rows(rowno).Cells("coltaxamt").Value), CDbl(dgv.Rows(rowno).Cells("coltax").Value), CStr(dgv.Rows(rowno).Cells("colBatchcode").Value), dtppDate.Value, CStr(dgv.Rows(rowno).Cells("ColCategory").Value), CStr(dgv.Rows(rowno).Cells("colSubCategory").Value), CDbl(dgv.Rows(rowno).Cells("colCGST").Value), CDbl(dgv.Rows(rowno).Cells("colcgstamt").Value), CDbl(dgv.Rows(rowno).Cells("colSGST").Value), CDbl(dgv.Rows(rowno).Cells("colsgstamt").Value), CDbl(dgv.Rows(rowno).Cells("colcess").Value), con1, trans)
                        Next
                    End If

                    ' detailcheck holds only the value from the last detail insert. That value
                    ' decides whether stock is reduced for every row.
                    If detailcheck > 0 Then
                        ' Stock is reduced per row by item name, category, sub-category and batch
                        ' code, using the same row range as the detail loop.
                        For rowno = 0 To dgv.Rows.Count - 2 Step 1
                            stockcheck = sp.reducestock(dgv.Rows(rowno).Cells("colitemname").Value.ToString, dgv.Rows(rowno).Cells("colCategory").Value.ToString, dgv.Rows(rowno).Cells("colSubCategory").Value.ToString, CInt(dgv.Rows(rowno).Cells("colquantity").Value), CStr(dgv.Rows(rowno).Cells("colBatchcode").Value), con1, trans)
                        Next
                    End If

                    ' As with the details, only the stock result of the last row gates the account
                    ' entry. The amount here is tax + taxable + freight + cess - discount.
                    If stockcheck > 0 Then
                        accountcheck = sp.insertpurchaseaccount("sse" & txtInvoiceNo.Text.Trim, (dtppDate.Value.ToShortDateString.Trim), ((txtDistributer.Text.Trim()).ToUpper()), Val(txtNetTax.Text.Trim()) + Val(txtTAmt.Text.Trim()) + Val(txtFreight.Text) + Val(txtcess.Text) - Val(txtdiscount.Text.Trim()), (radiocashstatus), Val(txtcamt.Text.Trim()), txtcno.Text.Trim(), (dtpchdate.Value.ToShortDateString), txtpaidamount.Text.Trim(), cbobank.Text.Trim.ToUpper(), con1, trans)


                    End If
                    ' The other-expense "Credit / Sales" record depends on the mode. rb3, rb6 and
                    ' rb1 record paid plus cheque amount, while rb5 records only the paid cash.
                    ' rb2 writes no record and just sets i to 1 so the chain continues. Each
                    ' record id is "ca" followed by a freshly generated number.
                    If accountcheck = 1 Then
                        If rb3.Checked Then
                            i = oe.insertotherexpenseswithidduplicate("sse" & ((txtInvoiceNo.Text.Trim()).ToUpper()), (dtppDate.Value.ToShortDateString()), Val(txtpaidamount.Text.Trim()) + Val(txtcamt.Text.Trim()), ((txtDistributer.Text.Trim()).ToUpper()) & "-Sales through bank(Cash)", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), (txtfyear.Text.Trim()), con1, trans)
                        End If
                        If rb6.Checked Then
                            i = oe.insertotherexpenseswithidduplicate("sse" & ((txtInvoiceNo.Text.Trim()).ToUpper()), (dtppDate.Value.ToShortDateString()), Val(txtpaidamount.Text.Trim()) + Val(txtcamt.Text.Trim()), ((txtDistributer.Text.Trim()).ToUpper()) & "-Sales through bank(bankcash & Cash)", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), (txtfyear.Text.Trim()), con1, trans)
                        End If
                        If rb1.Checked Then
                            i = oe.insertotherexpenseswithidduplicate("sse" & ((txtInvoiceNo.Text.Trim()).ToUpper()), (dtppDate.Value.ToShortDateString()), Val(txtpaidamount.Text.Trim()) + Val(txtcamt.Text.Trim()), ((txtDistributer.Text.Trim()).ToUpper()) & "-Sales by cash", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), (txtfyear.Text.Trim()), con1, trans)
                        End If
                        If rb5.Checked Then
                            i = oe.insertotherexpenseswithidduplicate("sse" & ((txtInvoiceNo.Text.Trim()).ToUpper()), (dtppDate.Value.ToShortDateString()), Val(txtpaidamount.Text.Trim()), ((txtDistributer.Text.Trim()).ToUpper()) & "-Sales by cash", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), (txtfyear.Text.Trim()), con1, trans)
                        End If
                        If rb2.Checked Then
                            i = 1
                        End If

                    End If
                    ' psta is 1 for the bank-cash modes rb3 and rb6 and 0 otherwise. It is passed
                    ' with cashstate to the bank detail, which is written for every mode that
                    ' reaches here, using the cheque/bank amount and "Credit".
                    If i = 1 Then
                        Dim psta As Integer
                        If rb3.Checked Then
                            psta = 1
                        ElseIf rb6.Checked Then
                            psta = 1
                        Else
                            psta = 0
                        End If
                        j = bank.insertdetailsordinary_dup("sse" & ((txtInvoiceNo.Text.Trim()).ToUpper()), (dtppDate.Value.ToShortDateString()), ((txtDistributer.Text.Trim()).ToUpper()) & "-Spares Sales", Val(txtcamt.Text.Trim()), ("Credit"), cbobank.Text.Trim.ToUpper(), (dtpchdate.Value.ToShortDateString()), txtcno.Text.Trim(), 0, ("False"), (psta), (cashstate), ((cbobranch.Text.Trim()).ToUpper), ((cboaccno.Text.Trim()).ToUpper), "Sales", 0, (txtfyear.Text.Trim()), 0, con1, trans)
                    End If

                    ' The debtor's balance is set from txtBAmt. checkduplicationsundrydetails
                    ' returns a message string, and an exact match with the "already entered" text
                    ' means the debtor exists and is modified. Any other result inserts a new
                    ' debtor.
                    If j = 1 Then
                        mcash = sun.checkduplicationsundrydetails(((txtDistributer.Text.Trim()).ToUpper()), ("Debtor"), con1, trans)
                        If mcash = "The name is already entered !,Please enter another one" Then
                            k = sun.modifysundrydetailswithoutid(txtInvoiceNo.Text.Trim, ((txtDistributer.Text.Trim()).ToUpper()), Val(txtBAmt.Text.Trim()), ("Debtor"), con1, trans)
                        Else
                            k = sun.insertsundrydetails(txtInvoiceNo.Text.Trim(), ((txtDistributer.Text.Trim()).ToUpper()), Val(txtBAmt.Text.Trim()), ("Debtor"), con1, trans)

                        End If

                    End If


                    ' k = 1 is the only path that commits. A 0 from any earlier stage leaves k at
                    ' 0 and falls to the "Failed to add" rollback.
                    If k = 1 Then
                        ' Cash modes need cash in hand already recorded for the company. Otherwise
                        ' the whole sale is rolled back with a prompt to make that entry first.
                        ' When it exists, the paid amount is added to cash in hand and logged as a
                        ' cash transaction.
                        If rb1.Checked = True Or rb4.Checked = True Then
                            cashcheck = cash.cashstatuscheck(com.fetch_companyTrans(con1, trans), con1, trans)
                            If cashcheck = 0 Then
                                MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                                trans.Rollback()
                                con1.Close()
                                Exit Sub
                            End If
                            cash.addcashinhand(com.fetch_companyTrans(con1, trans), txtpaidamount.Text, con1, trans)
                            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), (dtppDate.Value.ToShortDateString), txtpaidamount.Text.Trim(), 0, "sse" & txtInvoiceNo.Text.Trim(), ((txtDistributer.Text.Trim()).ToUpper()) & "-Spare Sales", (txtfyear.Text.Trim()), con1, trans)
                        End If


                        ' For rb3 and rb6, the cheque/bank amount is added to the selected
                        ' account's balance and logged as a bank transaction. CDbl is safe here
                        ' because validation already required a numeric amount for both modes.
                        If rb3.Checked = True Or rb6.Checked = True Then
                            bank.addbankbalance1(cboaccno.Text.Trim, CDbl(txtcamt.Text.Trim()), cbobank.Text.Trim, cbobranch.Text.Trim, con1, trans)
                            bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, con1, trans), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, (dtppDate.Value.ToShortDateString()), cboaccno.Text.Trim(), 0, CDbl(txtcamt.Text.Trim()), 0, "sse" & txtInvoiceNo.Text.Trim(), ((txtDistributer.Text.Trim()).ToUpper()) & "-sales by cash through bank", (txtfyear.Text.Trim()), con1, trans)
                        End If

                        ' After the commit, the connection is closed. Save is then disabled so the
                        ' same bill cannot be written twice from this form, and printing is
                        ' enabled.
                        trans.Commit()
                        con1.Close()
                        MsgBox("Sales added successfully to the database", MsgBoxStyle.Information, "Added")
                        ' Update_inv_start is called on the default machinesalesentry form
                        ' instance once the sale is stored.
                        My.Forms.machinesalesentry.Update_inv_start()
                        btnPurchase.Enabled = False
                        btnprint.Enabled = True
                        btnprint.Focus()
                    Else
                        MsgBox("Failed to add", MsgBoxStyle.Information, "Add")
                        trans.Rollback()
                        con1.Close()
                    End If
                Catch ex As Exception
                    ' SqlTransaction.Connection becomes Nothing after a commit or rollback, so
                    ' this guard skips a second rollback. The exception is not shown to the user.
                    If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
                    con1.Close()
                End Try
            End If

        Catch ex As SqlException
            Me.Close()
            My.Forms.login.Show()

        End Try

    End Sub

End Class
