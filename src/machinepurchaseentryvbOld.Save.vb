' Saves a machine purchase from the form. It checks the user's right to add transactions,
' validates the header fields, amounts and payment mode, then writes the purchase, detail,
' account, stock, stamping, expense, bank, creditor and cash records inside one SQL transaction on
' con1. The payment mode comes from radio buttons: rb1 cash, rb2 cheque through bank, rb3 cash
' through bank and rb4 both, with rb5 or rb6 picking the variant of both. Each write runs only
' when the previous step returned success, so only a chain that reaches the end commits. The
' ledger rows share the reference "mpu" plus the purchase number, and an exception rolls
' everything back.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Partial Public Class machinepurchaseentryvbOld
    Inherits System.Windows.Forms.Form

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        Dim connDialog As New NewConnectionDialog

        ' The rights check runs before anything else, so a user without the add right leaves no
        ' trace, not even a new machine ID.
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' A new ID is generated on every click, before validation, so a rejected attempt still
        ' refreshes the label. Later steps strip the leading "M" and add the row offset to number
        ' each machine.
        lblMachineID.Text = "M" + CStr(GenerateMachineID())

        ' The cash balance is fetched and rounded into txtcashbal only when something is paid in
        ' cash. The later rb5 and rb6 checks compare against this field, so with a zero paid
        ' amount they see whatever value it already held.
        If Val(txtPAmt.Text) > 0 Then

            Dim dt As DataTable = New DataTable
            dt = cash.getcashinhand(com.fetch_company)
            ' Only the first cell of the first returned row is read, so an empty result table
            ' would throw here, outside the Try block.
            txtcashbal.Text = Math.Round(dt.Rows(0).Item(0))
            ' Val reads only the leading numeric part, so "150abc" is compared as 150. The
            ' IsNumeric check further down rejects such text only after this comparison.
            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text) Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If
        End If

        If txtInvoiceNo.Text.Trim = "" Then
            MsgBox("Please enter the bill no", MsgBoxStyle.Information, "Invoice No")
            txtInvoiceNo.Focus()
            Exit Sub
        End If

        If txtRemarks.Text.Trim = "" Then
            MsgBox("Please enter remarks if any", MsgBoxStyle.Information, "Remarks")
            txtRemarks.Focus()
            Exit Sub
        End If

        If txtSalesman.Text.Trim = "" Then
            MsgBox("Please enter mode of delivery", MsgBoxStyle.Information, "Salesman")
            txtSalesman.Focus()
            Exit Sub
        End If

        If txtDistributer.Text.Trim = "" Then
            MsgBox("Please enter distributer's name", MsgBoxStyle.Information, "Distributer")
            txtDistributer.Focus()
            Exit Sub
        End If

        If txtplace.Text.Trim = "" Then
            MsgBox("Please enter distributer's place", MsgBoxStyle.Information, "Place")
            txtplace.Focus()
            Exit Sub
        End If

        ' Reaching this point means the required text fields are filled. From here the paid amount
        ' must be numeric and not negative, which lets the CDbl calls below convert it without
        ' throwing.
        If Not IsNumeric(txtPAmt.Text.Trim) Then
            MsgBox("Please enter paid amount", MsgBoxStyle.Information, "Paid Amount")
            txtPAmt.Clear()
            txtPAmt.Focus()
            Exit Sub
        End If

        If Val(txtPAmt.Text.Trim) < 0 Then
            MsgBox("Please enter paid amount", MsgBoxStyle.Information, "Paid Amount")
            txtPAmt.Clear()
            txtPAmt.Focus()
            Exit Sub
        End If

        ' Only the third cell of the first grid row is tested. An empty string there means no
        ' machine has been added to the purchase.
        If dgv.Rows(0).Cells(2).Value = "" Then
            MsgBox("Please make a purchase", MsgBoxStyle.Information, "Machine Purchase")
            cbocompany.Focus()
            Exit Sub
        End If

        ' The state selection handler is called directly so that its effect on the form happens
        ' before the totals below are read.
        cmbstate_SelectedIndexChanged(sender, e)
        ' Example: total 1000, tax 180, freight 50 and discount 30 give a grand total of 1200. The
        ' same formula is later posted as the account amount.
        Dim Grandtotal As Double = Val(txtTAmt.Text) + Val(txtNetTax.Text) + Val(txtFright.Text) - Val(txtdiscount.Text)

        ' Cash paid and cheque amount together may not exceed the grand total. Example: 700 + 600
        ' = 1300 is above 1200, so both fields are reset to 0 and the save stops.
        If Val(txtPAmt.Text) + Val(txtchamt.Text) > Grandtotal = True Then
            MsgBox("This Bill Amount is " & Grandtotal & "..Paid Amount Should be less than Bill Amount")
            txtPAmt.Text = 0
            txtchamt.Text = 0
            txtPAmt.Focus()
            Exit Sub
        End If
        ' Going over the distributor's credit limit only asks for confirmation. Answering No
        ' clears the paid amount so the user can change it.
        If Val(txtBAmt.Text) > Val(txtcreditlimit.Text) = True Then
            If MsgBox("The Credit Limit of " + txtDistributer.Text + " Is  ' " + txtcreditlimit.Text + "/- '.. Do you want to Continue..?...", MsgBoxStyle.YesNo, "Credit limit Exceeds..") = MsgBoxResult.No Then
                txtPAmt.Clear()
                txtPAmt.Focus()
                Exit Sub
            End If
        End If

        ' Each mode branch checks only the fields that mode posts. Unlike the check above, the
        ' branches compare the combined payment against txtBillAmt, not the grand total.
        If rb2.Checked = True Then

            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!")
                cbobank.Focus()
                Exit Sub

            End If

            If cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!")
                cbobranch.Focus()
                Exit Sub

            End If
            If cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!")
                cboaccno.Focus()
                Exit Sub
            End If

            ' The literal "nill" is treated the same as an empty cheque number.
            If txtcno.Text.Trim = "nill" Or txtcno.Text.Trim = "" Then
                MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                txtcno.Focus()
                Exit Sub
            End If

            If txtchamt.Text.Trim = "" Or Not IsNumeric(txtchamt.Text.Trim) Then
                MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                txtchamt.Focus()
                Exit Sub
            End If

            If Val(txtPAmt.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtchamt.Focus()
                Exit Sub
            End If

        ElseIf rb3.Checked = True Then

            If cbobank.Text.Trim.Trim = "" Then
                MsgBox("Please select the bank!")
                cbobank.Focus()
                Exit Sub
            End If

            If Val(txtchamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
                MsgBox("Paid amount should be less than bank balance!", MsgBoxStyle.Information)
                txtchamt.Text = ""
                txtchamt.Focus()
                Exit Sub
            End If

            If cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!")
                cbobranch.Focus()
                Exit Sub

            End If
            If cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!")
                cboaccno.Focus()
                Exit Sub
            End If

            If txtchamt.Text.Trim = "" Or Not IsNumeric(txtchamt.Text.Trim) Then
                MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                txtchamt.Focus()
                Exit Sub
            End If

            If Val(txtPAmt.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtPAmt.Focus()
                Exit Sub
            End If

        ElseIf rb5.Checked = True Then

            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If

            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!")
                cbobank.Focus()
                Exit Sub
            End If

            If cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!")
                cbobranch.Focus()
                Exit Sub

            End If

            If txtcno.Text.Trim = "nill" Or txtcno.Text.Trim = "" Then
                MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                txtcno.Focus()
                Exit Sub
            End If

            If cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!")
                cboaccno.Focus()
                Exit Sub
            End If
            If txtchamt.Text.Trim = "" Or Not IsNumeric(txtchamt.Text.Trim) Then
                MsgBox("Please enter the amount !")
                txtchamt.Focus()
                Exit Sub
            End If

            If txtPAmt.Text.Trim = "" Or Not IsNumeric(txtPAmt.Text.Trim) Then
                MsgBox("Please enter the amount !")
                txtPAmt.Focus()
                Exit Sub
            End If

            If Val(txtPAmt.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtPAmt.Focus()
                Exit Sub
            End If


        ElseIf rb6.Checked = True Then

            If Val(txtchamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
                MsgBox("Paid amount should be less than bank balance!", MsgBoxStyle.Information)
                txtchamt.Text = ""
                txtchamt.Focus()
                Exit Sub
            End If
            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If


            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!")
                cbobank.Focus()
                Exit Sub
            End If

            If cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!")
                cbobranch.Focus()
                Exit Sub

            End If

            If cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!")
                cboaccno.Focus()
                Exit Sub
            End If
            If txtchamt.Text.Trim = "" Or Not IsNumeric(txtchamt.Text.Trim) Then
                MsgBox("Please enter the amount !")
                txtchamt.Focus()
                Exit Sub
            End If

            If Val(txtPAmt.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtPAmt.Focus()
                Exit Sub
            End If


        Else

        End If

        ' paymenttype is stored in the master and account rows. newcheck is 1 only for the
        ' cheque-based modes (rb2, and rb5 under rb4) and travels with the master, account and
        ' bank postings.
        Dim paymenttype As String
        Dim newcheck As Integer


        If rb1.Checked = True Then
            paymenttype = "Cash"
            newcheck = 0
        End If


        'BANK PAYMENT
        Dim bankcheck As Integer
        If rb2.Checked = True Then

            paymenttype = "Checque thru bank"
            newcheck = 1
            bankcheck = 1

        End If
        If rb3.Checked = True Then
            paymenttype = "Cash thru bank"
            newcheck = 0
            bankcheck = 1
        End If
        ' Under "Both", the sub-option decides whether the bank part is a cheque (rb5) or a cash
        ' transfer (rb6).
        If rb4.Checked = True Then
            paymenttype = "Both"

            If rb5.Checked = True Then
                newcheck = 1
                bankcheck = 1
            ElseIf rb6.Checked = True Then
                newcheck = 0
                bankcheck = 1
            End If
        End If
        Dim branchcreditamount As Double
        Dim branchdebitamount As Double
        If rb2.Checked = True Or rb3.Checked = True Then
            branchdebitamount = bank.fetchdebitamountduplicate()
            branchcreditamount = bank.fetchcreditamountduplicate()
            Dim Openingbal As Double = branchcreditamount - branchdebitamount
        End If

        ' Every database call from here on gets con1 and trans, so all of its writes belong to the
        ' one transaction.
        Try
            con1.Open()
            Dim Ret, kret As Integer
            Dim Ret1 As Integer
            Dim Ret2 As Integer
            Dim Ret3 As Integer
            Dim Ret4 As Integer
            Dim Ret5 As Integer
            Dim Ret6 As Integer
            Dim Ret7 As Integer
            Dim Ret8 As Integer

            trans = con1.BeginTransaction

            ' For modes that draw bank cash, the account state is read inside the transaction. A
            ' result of 0 makes it call changebankstate before any amounts are posted.
            If rb3.Checked = True Or rb6.Checked = True Then
                Dim varbankstat As Integer
                varbankstat = bank.checkbankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
                If varbankstat = 0 Then
                    bank.changebankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
                End If
            End If
            'cheque entry
            If rb2.Checked = True Or rb5.Checked = True Then
                ' The cheque number is checked against the bank and this purchase's reference. A
                ' result of 1 stops the save and closes the connection before anything is
                ' committed.
                Dim newcheckinge As Integer = bank.duplication_check_dup_sales(txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, "mpu" & lblPNo.Text.Trim, con1, trans)
                If newcheckinge = 1 Then
                    MsgBox("Invalid cheque", MsgBoxStyle.Information, "PurchaseEntry")
                    con1.Close()
                    Exit Sub
                End If

            End If
            ' Cash modes do the same state check and change for the company's cash record that the
            ' bank modes do for the account.
            If rb1.Checked = True Or rb4.Checked = True Then
                Dim varcashstat As Integer
                varcashstat = cash.checkcashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                If varcashstat = 0 Then
                    cash.changecashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                End If
            End If


            ' pp is 1 only for the modes that pay through bank cash (rb3, rb6). It is passed on to
            ' the ordinary bank posting further down.
            Dim pp As Integer
            If rb3.Checked = True Then
                pp = 1
            ElseIf rb6.Checked = True Then
                pp = 1
            Else
                pp = 0
            End If
            ' The master row stores total plus tax as one amount, and also total, tax, discount,
            ' freight and GST figures separately. Dates go through ToShortDateString and CDate so
            ' that only the date part is kept. A non-numeric balance amount makes CDbl throw,
            ' which ends in the rollback below.
            Ret = mac.insertpurchasemaster(CInt(lblPNo.Text.Trim), txtInvoiceNo.Text.Trim, txtDistributer.Text.Trim.ToUpper, txtplace.Text.Trim, txtSalesman.Text.Trim, Val(txtTAmt.Text.Trim) + Val(txtNetTax.Text.Trim), CDbl(txtPAmt.Text.Trim), CDbl(txtBAmt.Text.Trim), txtRemarks.Text.Trim, CDate(dtppDate.Value.ToShortDateString.Trim), paymenttype, txtcno.Text, Val(txtchamt.Text), CDate(dtpchdate.Value.ToShortDateString), Val(txtdiscount.Text.Trim), Val(txtTAmt.Text.Trim), Val(txtNetTax.Text.Trim), Val(txtGtotal.Text.Trim), cbobank.Text.Trim.ToUpper, Val(txtoldbalance.Text.Trim), Val(txtFright.Text), cmbchoice.Text.Trim, cmbstate.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, newcheck, txtTIN.Text.Trim, txtgst.Text.Trim.ToUpper, cmbstate.Text.Trim.ToUpper, txtst_code.Text.Trim.ToUpper, cmbadv.Text.Trim, txttcgst.Text, txttsgst.Text, con1, trans)

            If Ret = 1 Then
                ' The loops stop at Rows.Count - 2, so the last grid row is never posted. Each
                ' detail row r gets machine number n + r + 1, where n is the generated ID without
                ' its "M".
                For r As Integer = 0 To dgv.Rows.Count - 2 Step 1

                    Ret1 = mac.insertpurchaseentrydetails(CInt(lblPNo.Text.Trim), dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells("colchoice").Value, dgv.Rows(r).Cells("colstate").Value, CDate(dtppDate.Value.ToShortDateString), dgv.Rows(r).Cells("colSprice").Value, dgv.Rows(r).Cells("colStax").Value, CInt(CDbl(lblMachineID.Text.Remove(0, 1)) + r + 1), dgv.Rows(r).Cells("colCGST").Value, dgv.Rows(r).Cells("colSGST").Value, dgv.Rows(r).Cells("colCGSTp").Value, dgv.Rows(r).Cells("colcgstamtp").Value, dgv.Rows(r).Cells("colSGSTp").Value, dgv.Rows(r).Cells("colsgstamtp").Value, con1, trans)

                Next
            End If
            ' Ret1 holds only the last row's result, so only the final detail insert decides
            ' whether the chain goes on.
            If Ret1 > 0 Then

                ' The account amount is the same sum as the grand total computed above (total +
                ' tax + freight − discount). The cash paid and the cheque amount are passed as
                ' separate values.
                Ret7 = mac.insertpurchaseaccount("mpu" & lblPNo.Text.Trim, CDate(dtppDate.Value.ToShortDateString.Trim), txtDistributer.Text.Trim.ToUpper, Val(txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) + Val(txtFright.Text) - Val(txtdiscount.Text.Trim), paymenttype, Val(txtchamt.Text.Trim), txtcno.Text.Trim, CDate(dtpchdate.Value.ToShortDateString), CDbl(txtPAmt.Text.Trim), cbobank.Text.Trim.ToUpper, "0", cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToString, newcheck, con1, trans)

            End If

            If Ret7 > 0 Then
                For k As Integer = 0 To dgv.Rows.Count - 2
                    ' The machine code is looked up from grid columns 2 and 3 inside the
                    ' transaction. The same n + k + 1 numbering as the detail rows keeps each
                    ' stock row matched to its detail row.
                    Ret5 = mac.insertstockwithcode(mac.getcode(dgv.Rows(k).Cells(2).Value, dgv.Rows(k).Cells(3).Value, con1, trans), dgv.Rows(k).Cells(2).Value, dgv.Rows(k).Cells(3).Value, dgv.Rows(k).Cells(4).Value, CDate(dtppDate.Value.ToShortDateString), dgv.Rows(k).Cells("colPrice").Value, dgv.Rows(k).Cells("colSprice").Value, dgv.Rows(k).Cells("coltaxamt").Value, dgv.Rows(k).Cells("colStax").Value, macid, uid, companyname1, CInt(CDbl(lblMachineID.Text.Remove(0, 1)) + k + 1), dgv.Rows(k).Cells("colCGST").Value, dgv.Rows(k).Cells("colSGST").Value, cmbstate.Text.ToUpper.Trim, con1, trans)
                    ' The stored machine ID is advanced once per posted row, in step with the
                    ' offsets used above.
                    UpdateMachineID()
                Next
            End If

            If Ret5 > 0 Then
                For k As Integer = 0 To dgv.Rows.Count - 2
                    ' The stamping rows use the same code lookup and machine numbering as stock,
                    ' plus a capacity fetched from the same two columns.
                    Ret3 = mac.insertstampingwithcode(mac.getcode(dgv.Rows(k).Cells(2).Value, dgv.Rows(k).Cells(3).Value, con1, trans), dgv.Rows(k).Cells(2).Value, dgv.Rows(k).Cells(3).Value, dgv.Rows(k).Cells(4).Value, mac.fetchcapacity(dgv.Rows(k).Cells(2).Value, dgv.Rows(k).Cells(3).Value, con1, trans), Val(CDbl(lblMachineID.Text.Remove(0, 1)) + k + 1), con1, trans)
                Next
            End If

            ' Ret3 comes from the last stamping insert only. Each cash or bank-cash mode records
            ' an expense under a new "ca" ID. rb5 posts only the cash part, and the other modes
            ' post cash plus cheque amount.
            If Ret3 = 1 Then
                If rb3.Checked = True Then
                    Ret6 = oe.insertotherexpenseswithidduplicate("mpu" & lblPNo.Text.Trim.ToUpper, CDate(dtppDate.Value.ToShortDateString), Val(txtPAmt.Text.Trim) + Val(txtchamt.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Machine Purchase through bank(Cash)", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                End If
                If rb6.Checked = True Then
                    Ret6 = oe.insertotherexpenseswithidduplicate("mpu" & lblPNo.Text.Trim.ToUpper, CDate(dtppDate.Value.ToShortDateString), Val(txtPAmt.Text.Trim) + Val(txtchamt.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Machine Purchase through bank(bankcash & Cash)", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                End If
                If rb1.Checked = True Then
                    Ret6 = oe.insertotherexpenseswithidduplicate("mpu" & lblPNo.Text.Trim.ToUpper, CDate(dtppDate.Value.ToShortDateString), Val(txtPAmt.Text.Trim) + Val(txtchamt.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Machine Purchase by cash", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                End If
                If rb5.Checked = True Then
                    Ret6 = oe.insertotherexpenseswithidduplicate("mpu" & lblPNo.Text.Trim.ToUpper, CDate(dtppDate.Value.ToShortDateString), Val(txtPAmt.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Purchase through bank Cash(both) ", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                End If
                ' A pure cheque payment posts no expense entry, so Ret6 is set to 1 to let the
                ' chain continue to the bank posting.
                If rb2.Checked = True Then
                    Ret6 = 1
                End If

            End If

            If Ret6 = 1 Then
                ' The cheque amount is posted as a bank debit, carrying the cheque number, the
                ' cheque date and the supplier's invoice number.
                Ret8 = bank.insertdetails("mpu" & lblPNo.Text.Trim, CDate(dtppDate.Value.ToShortDateString), txtDistributer.Text.Trim.ToUpper & " Machine Purchase", Val(txtchamt.Text.Trim), "Debit", cbobank.Text.Trim.ToUpper, CDate(dtpchdate.Value.ToShortDateString), txtDistributer.Text.Trim, txtcno.Text.Trim, 1, txtInvoiceNo.Text.Trim, con1, trans)
            End If
            If Ret8 = 1 Then
                Dim value As String
                ' The duplicate check returns a message string. Only an exact match with that text
                ' counts as an existing creditor, which is then updated with the balance amount.
                ' Any other result inserts a new creditor.
                value = sun.checkduplicationsundrydetails(txtDistributer.Text.Trim.ToUpper, "Creditor", con1, trans)
                If value = "The name is already entered !,Please enter another one" Then
                    Ret2 = sun.modifysundrydetailswithoutid(lblPNo.Text.Trim, txtDistributer.Text.Trim.ToUpper, Val(txtBAmt.Text.Trim), "Creditor", con1, trans)
                Else
                    Ret2 = sun.insertsundrydetails(lblPNo.Text.Trim, txtDistributer.Text.Trim.ToUpper, Val(txtBAmt.Text.Trim), "Creditor", con1, trans)
                End If
            End If
            If Ret2 = 1 Then
                For i As Integer = 0 To dgv.Rows.Count - 2
                    ' Each purchased row's stock status is updated by its manufacturer and "col"
                    ' values. Ret4 keeps only the last row's result.
                    Ret4 = mac.updatestockstatuspur(dgv.Rows(i).Cells("colManufacturar").Value, dgv.Rows(i).Cells("col").Value, con1, trans)
                Next


            End If
            If Ret4 > 0 Then
                ' kret is not tested, so this posting does not gate the steps after it.
                kret = bank.insertdetailsordinary_dup("mpu" & lblPNo.Text.Trim.ToUpper, CDate(dtppDate.Value.ToShortDateString), txtDistributer.Text.Trim.ToUpper & "-Purchase", Val(txtchamt.Text.Trim), "Debit", cbobank.Text.Trim.ToUpper, CDate(dtpcdate.Value.ToShortDateString), txtcno.Text.Trim, 1, "False", pp, newcheck, cbobranch.Text.Trim, cboaccno.Text.Trim, "Purchase", 0, txtfyear.Text.Trim, 0, con1, trans)
                If rb1.Checked = True Or rb4.Checked = True Then
                    Dim varcashstat As Integer
                    ' If there is no cash-in-hand record, the save stops here after closing the
                    ' connection, without committing.
                    varcashstat = cash.cashstatuscheck(com.fetch_company, con1, trans)
                    If varcashstat = 0 Then
                        MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                        con1.Close()
                        Exit Sub
                    Else
                        ' The paid amount is subtracted from cash in hand, and a cash transaction
                        ' is recorded with 0 in the first amount position and the paid amount in
                        ' the second, under the purchase reference.
                        cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), txtPAmt.Text, con1, trans)
                        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), CDate(dtppDate.Value.ToShortDateString), 0, CDbl(txtPAmt.Text.Trim), "mpu" & lblPNo.Text.Trim, txtDistributer.Text.Trim.ToUpper & "-Purchase", txtfyear.Text.Trim, con1, trans)
                    End If
                End If
                'branch
                If rb3.Checked = True Or rb6.Checked = True Then
                    ' Bank-cash modes lower the account balance by the cheque amount and log a
                    ' bank transaction. The bank ID is looked up from bank and branch.
                    bank.redusebankbalance(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, txtchamt.Text.Trim, con1, trans)
                    bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, con1, trans), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, CDate(dtppDate.Value.ToShortDateString), cboaccno.Text.Trim, CDbl(txtchamt.Text.Trim), 0, 0, "mpu" & lblPNo.Text, txtDistributer.Text.Trim.ToUpper & "-Purchase by cash through bank", txtfyear.Text.Trim, con1, trans)
                End If
                Dim abc As Integer
                ' The machine count is read inside the transaction and written back to this
                ' purchase together with its choice and state.
                abc = getMachineNos()
                updateMachinePurchase_byCount(CInt(lblPNo.Text.Trim), abc, cmbchoice.Text.Trim, cmbstate.Text.Trim, con1, trans)
                ' The success message is shown before Commit, so a commit that throws after the
                ' message still ends in the rollback below.
                MsgBox("Purchase Entered sucessfully to the database", MsgBoxStyle.Information, "Purchase entry")
                trans.Commit()
                con1.Close()
                ' The refresh handler runs only after commit and close, so it resets the form for
                ' the next purchase.
                btnrefresh_Click(sender, e)
            Else
                MsgBox("failed")

            End If
        Catch ex As Exception
            ' Any exception in the chain, including a failed conversion, undoes all writes made
            ' under trans.
            trans.Rollback()
            con1.Close()
            MsgBox("failed")
        End Try

    End Sub

End Class
