' Saves a machine purchase from the form. The purchase button handler first checks the user's
' rights, the input fields and the payment-mode rules against the cash and bank balances. It then
' writes the purchase through a chain of helper calls on one SQL transaction, and each write runs
' only when the previous one reports success. The order is master, per-row details, account,
' per-row stock, per-row stamping, expense record, bank detail, creditor sundry, stock status,
' bank ledger and finally the cash or bank deductions. The class fields con1 and trans are passed
' to every helper, so the writes commit or roll back together. Grid rows are numbered from a
' generated machine ID, so one number ties each row's detail, stock and stamping records.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Partial Public Class machinepurchaseentryvb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Radio buttons select the payment mode: rb1 gives method "Cash", rb2 "Checque thru bank", rb3
    ''' "Cash thru bank" and rb4 "Both", with rb5 or rb6 then setting CHOICE. rb2 and rb5 go through
    ''' the cheque duplicate check, rb3 and rb6 take txtchamt off the chosen bank account, and rb1
    ''' and rb4 take txtPAmt off cash in hand.
    ''' </summary>
    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        ' The rights check comes first, so a user without add rights never reaches the connection
        ' setup or the machine ID generation.
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' When chkSecond is unchecked, the jump to aa keeps the existing con1. When it is checked,
        ' con1 is replaced by a new connection built from the string that checkConnection returns,
        ' and every later write goes there.
        If chkSecond.Checked = False Then
            GoTo aa
        End If
        Dim connDialog As New NewConnectionDialog
        con1 = New SqlClient.SqlConnection(connDialog.checkConnection())
aa:
        ' The label holds "M" followed by the generated number. Later steps strip the first
        ' character with Remove(0, 1) and add the row index plus one, so "M100" with three grid
        ' rows gives machine numbers 101, 102 and 103.
        lblMachineID.Text = "M" & GenerateMachineID()
        If Val(txtPAmt.Text) > 0 Then
            Dim dt As New DataTable
            ' The first column of the first row of the returned table is taken as cash in hand and
            ' rounded to a whole number before the comparison. For example, a paid amount of 5000
            ' against a balance of 4200 clears the paid box and stops.
            dt = cash.getcashinhand(com.fetch_company())
            txtcashbal.Text = Math.Round(dt.Rows(0)(0))
            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text) Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If
        End If
        ' Field checks run in this fixed order and stop at the first failure, focusing the control
        ' that failed. IsNumeric rejects a blank or text like "12abc", which Val alone would read
        ' as 0 and 12, so the numeric test sits before the negative test.
        If txtInvoiceNo.Text.Trim = "" Then
            MsgBox("Please enter the bill no", MsgBoxStyle.Information, "Invoice No")
            txtInvoiceNo.Focus()
            Exit Sub
        ElseIf txtRemarks.Text.Trim = "" Then
            MsgBox("Please enter remarks if any", MsgBoxStyle.Information, "Remarks")
            txtRemarks.Focus()
            Exit Sub
        ElseIf txtSalesman.Text.Trim = "" Then
            MsgBox("Please enter mode of delivery", MsgBoxStyle.Information, "Salesman")
            txtSalesman.Focus()
            Exit Sub
        ElseIf txtDistributer.Text.Trim = "" Then
            MsgBox("Please enter distributer's name", MsgBoxStyle.Information, "Distributer")
            txtDistributer.Focus()
            Exit Sub
        ElseIf txtplace.Text.Trim = "" Then
            MsgBox("Please enter distributer's place", MsgBoxStyle.Information, "Place")
            txtplace.Focus()
            Exit Sub
        ElseIf Not IsNumeric(txtPAmt.Text.Trim) Then
            MsgBox("Please enter paid amount", MsgBoxStyle.Information, "Paid Amount")
            txtPAmt.Clear()
            txtPAmt.Focus()
            Exit Sub
        ElseIf Val(txtPAmt.Text.Trim) < 0 Then
            MsgBox("Please enter paid amount", MsgBoxStyle.Information, "Paid Amount")
            txtPAmt.Clear()
            txtPAmt.Focus()
            Exit Sub
        ElseIf dgv.Rows(0).Cells(2).Value = "" Then
            MsgBox("Please make a purchase", MsgBoxStyle.Information, "Machine Purchase")
            cbocompany.Focus()
            Exit Sub
        End If
        Dim amtgivenbill As Double
        ' The bill amount is total plus tax plus freight minus discount. For example, 1000 + 180 +
        ' 20 - 50 = 1150, so paid 1000 with a cheque of 200 (1200 in all) is rejected and both
        ' amounts are reset to 0.
        amtgivenbill = Val(txtTAmt.Text) + Val(txtNetTax.Text) + Val(txtFright.Text) - Val(txtdiscount.Text)
        If Val(txtPAmt.Text) + Val(txtchamt.Text) > amtgivenbill Then
            MsgBox("This Bill Amount is " & amtgivenbill & "..Paid Amount Should be less than Bill Amount", MsgBoxStyle.OkOnly)
            txtPAmt.Text = 0
            txtchamt.Text = 0
            txtPAmt.Focus()
            Exit Sub
        End If
        ' Val of a blank credit limit is 0, so any positive balance amount brings up the prompt.
        ' Answering No clears the paid amount and stops; Yes carries on.
        If Val(txtBAmt.Text) > Val(txtcreditlimit.Text) Then
            If MsgBox("The Credit Limit of " & txtDistributer.Text & " Is  ' " & txtcreditlimit.Text & "/- '.. Do you want to Continue..?...", MsgBoxStyle.YesNo, "Credit limit Exceeds..") = vbNo Then
                txtPAmt.Clear()
                txtPAmt.Focus()
                Exit Sub
            End If
        End If
        'cash and checque
        If rb2.Checked = True Then
            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!")
                cbobank.Focus()
                Exit Sub
            ElseIf cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!")
                cbobranch.Focus()
                Exit Sub
            ElseIf cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!")
                cboaccno.Focus()
                Exit Sub
            ElseIf txtcno.Text.Trim = "nill" Or txtcno.Text.Trim = "" Then
                MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                txtcno.Focus()
                Exit Sub
            ElseIf txtchamt.Text.Trim = "" Or Not (IsNumeric(txtchamt.Text.Trim)) Then
                MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                txtchamt.Focus()
                Exit Sub
            ElseIf Val(txtPAmt.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtchamt.Focus()
                Exit Sub
            End If
            ' cash and cheque thru bank
        ElseIf rb3.Checked = True Then
            If cbobank.Text.Trim.Trim = "" Then
                MsgBox("Please select the bank!")
                cbobank.Focus()
                Exit Sub
            ElseIf Val(txtchamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
                MsgBox("Paid amount should be less than bank balance!", MsgBoxStyle.Information)
                txtchamt.Text = ""
                txtchamt.Focus()
                Exit Sub
            ElseIf cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!")
                cbobranch.Focus()
                Exit Sub
            ElseIf cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!")
                cboaccno.Focus()
                Exit Sub
            ElseIf txtchamt.Text.Trim = "" Or Not (IsNumeric(txtchamt.Text.Trim)) Then
                MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                txtchamt.Focus()
                Exit Sub
            ElseIf Val(txtPAmt.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtPAmt.Focus()
                Exit Sub
            End If
            'cash only
        ElseIf rb5.Checked = True Then
            ' This mode needs the paid amount within the cash balance, and also a cheque number
            ' along with the bank, branch and account.
            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            ElseIf cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!")
                cbobank.Focus()
                Exit Sub
            ElseIf cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!")
                cbobranch.Focus()
                Exit Sub
            ElseIf txtcno.Text.Trim = "nill" Or txtcno.Text.Trim = "" Then
                MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                txtcno.Focus()
                Exit Sub
            ElseIf cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!")
                cboaccno.Focus()
                Exit Sub
            ElseIf txtchamt.Text.Trim = "" Or Not (IsNumeric(txtchamt.Text.Trim)) Then
                MsgBox("Please enter the amount !")
                txtchamt.Focus()
                Exit Sub
            ElseIf txtPAmt.Text.Trim = "" Or Not (IsNumeric(txtPAmt.Text.Trim)) Then
                MsgBox("Please enter the amount !")
                txtPAmt.Focus()
                Exit Sub
            ElseIf Val(txtPAmt.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtPAmt.Focus()
                Exit Sub
            End If
            'both
        ElseIf rb6.Checked = True Then
            ' This mode checks the cheque amount against the bank balance and the paid amount
            ' against the cash balance, clearing whichever box fails.
            If Val(txtchamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
                MsgBox("Paid amount should be less than bank balance!", MsgBoxStyle.Information)
                txtchamt.Text = ""
                txtchamt.Focus()
                Exit Sub
            ElseIf Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            ElseIf cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!")
                cbobank.Focus()
                Exit Sub
            ElseIf cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!")
                cbobranch.Focus()
                Exit Sub
            ElseIf cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!")
                cboaccno.Focus()
                Exit Sub
            ElseIf txtchamt.Text.Trim = "" Or Not (IsNumeric(txtchamt.Text.Trim)) Then
                MsgBox("Please enter the amount !")
                txtchamt.Focus()
                Exit Sub
            ElseIf Val(txtPAmt.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtPAmt.Focus()
                Exit Sub
            End If
        End If
        ' method is stored in the master and account records. CHOICE is 1 for rb2 or rb5 and 0 for
        ' rb1, rb3 or rb6, and it travels to the master, account and bank ledger writes.
        Dim method As String
        Dim CHOICE As Integer
        If rb1.Checked = True Then 'cash
            method = "Cash"
            CHOICE = 0
        End If
        If rb2.Checked = True Then 'cash and checque
            method = "Checque thru bank"
            CHOICE = 1
            Dim cheque As Integer = 1
        End If

        If rb3.Checked = True Then 'cash and checque thru bank
            method = "Cash thru bank"
            CHOICE = 0
            Dim cheque As Integer = 1
        End If

        If rb4.Checked = True Then 'both - cash(cash and checque),checque
            method = "Both"
            If rb5.Checked = True Then 'cash and checque
                CHOICE = 1
                Dim cheque As Integer = 1
            ElseIf rb6.Checked = True Then 'cash and checque thru bank
                CHOICE = 0
                Dim cheque As Integer = 1
            End If
        End If
        'get the bal amt in bank detail
        Dim cband As Double
        Dim cbcrd As Double
        Dim cbbalance As Double
        If rb2.Checked = True Or rb3.Checked = True Then
            cband = bank.fetchdebitamountduplicate()
            cbcrd = bank.fetchcreditamountduplicate()
            cbbalance = cbcrd - cband
        End If
        ' Everything from here runs on con1 under the one transaction trans. It is committed only
        ' at the end of the success path, and any exception rolls it back in the Catch block.
        Try
            con1.Open()
            trans = con1.BeginTransaction
            ' For the bank-cash modes, the account's state is checked and, when checkbankstate
            ' returns 0, changed inside the same transaction.
            If rb3.Checked = True Or rb6.Checked = True Then
                Dim status As Integer = bank.checkbankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
                If status = 0 Then
                    bank.changebankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
                End If
            End If
            Dim chequedup As Integer
            ' A result of 1 from the duplicate check rejects the cheque. The connection is closed
            ' without Commit, which ends the transaction before any purchase row is written.
            If rb2.Checked = True Or rb5.Checked = True Then
                chequedup = bank.duplication_check_dup_sales(txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, "mpu" + lblPNo.Text.Trim, con1, trans)
                If chequedup = 1 Then
                    MsgBox("Invalid cheque", MsgBoxStyle.Information, "PurchaseEntry")
                    con1.Close()
                    Exit Sub
                End If
            End If
            Dim ctstatus As Integer
            ' For the cash modes, the company's cash state is changed through changecashstate when
            ' checkcashstate returns 0.
            If rb1.Checked = True Or rb4.Checked = True Then
                ctstatus = cash.checkcashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                If ctstatus = 0 Then
                    cash.changecashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                End If
            End If

            ' B_Status is 1 for the bank-cash modes rb3 and rb6 and 0 otherwise; it is passed only
            ' to the bank ledger write further down.
            Dim B_Status As Integer
            If rb3.Checked = True Then
                B_Status = 1
            ElseIf rb6.Checked = True Then
                B_Status = 1
            Else
                B_Status = 0
            End If
            ' The master row stores total plus tax as its amount, with discount and freight passed
            ' as separate values. CDbl on txtPAmt and txtBAmt throws on text it cannot convert,
            ' which lands in the Catch and rolls back.
            Dim master As Integer = mac.insertpurchasemaster(lblPNo.Text.Trim, txtInvoiceNo.Text.Trim, txtDistributer.Text.Trim.ToUpper, txtplace.Text.Trim, txtSalesman.Text.Trim, Val(txtTAmt.Text.Trim) + Val(txtNetTax.Text.Trim), CDbl(txtPAmt.Text.Trim), CDbl(txtBAmt.Text.Trim), txtRemarks.Text.Trim, (dtppDate.Value.ToShortDateString.Trim), method, txtcno.Text, Val(txtchamt.Text), CDate(dtpchdate.Value.ToShortDateString), Val(txtdiscount.Text.Trim), Val(txtTAmt.Text.Trim), Val(txtNetTax.Text.Trim), Val(txtGtotal.Text.Trim), cbobank.Text.Trim.ToUpper, Val(txtoldbalance.Text.Trim), Val(txtFright.Text), cmbchoice.Text.Trim, cmbstate.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, CHOICE, txtTIN.Text.Trim, txtgst.Text.Trim.ToUpper, cmbstate.Text.Trim.ToUpper, txtst_code.Text.Trim.ToUpper, cmbadv.Text.Trim, txttcgst.Text, txttsgst.Text, con1, trans)
            Dim detail As Integer
            Dim account As Integer
            Dim stock As Integer
            Dim stamp As Integer
            Dim r As Integer
            ' Each stage below runs only if the one before it reported success. The master must
            ' return 1; details, account and stock need a positive result; and stamping, the
            ' expense record, bank detail and sundry must each return 1. A failed stage skips all
            ' later ones and ends in the failed message.
            If master = 1 Then
                Dim c As Integer = 0
                ' The loop covers rows 0 to Count - 2, leaving out the grid's last row, so with
                ' four rows it handles rows 0, 1 and 2. detail keeps only the last row's result,
                ' so that row decides whether the account step runs.
                Dim cds As Integer = dgv.Rows.Count - 2
                While c <= cds
                    detail = mac.insertpurchaseentrydetails(lblPNo.Text.Trim, dgv.Rows(c).Cells(2).Value, dgv.Rows(c).Cells(3).Value, dgv.Rows(c).Cells(4).Value, dgv.Rows(c).Cells(6).Value, dgv.Rows(c).Cells(5).Value, dgv.Rows(c).Cells("colchoice").Value, dgv.Rows(c).Cells("colstate").Value, dtppDate.Value.ToShortDateString, CDbl(dgv.Rows(c).Cells("colSprice").Value), dgv.Rows(c).Cells("colStax").Value, CDbl(lblMachineID.Text.Remove(0, 1)) + c + 1, CDbl(dgv.Rows(c).Cells("colCGST").Value), CDbl(dgv.Rows(c).Cells("colSGST").Value), CDbl(dgv.Rows(c).Cells("colCGSTp").Value), CDbl(dgv.Rows(c).Cells("colcgstamtp").Value), CDbl(dgv.Rows(c).Cells("colSGSTp").Value), CDbl(dgv.Rows(c).Cells("colsgstamt").Value), con1, trans)
                    c = c + 1
                End While
            End If
            'account
            If detail > 0 Then
                ' The account amount is tax plus total minus discount plus freight, the same bill
                ' amount checked earlier. It is posted under the reference "mpu" plus the purchase
                ' number.
                account = mac.insertpurchaseaccount("mpu" + lblPNo.Text.Trim, (dtppDate.Value.ToShortDateString.Trim), txtDistributer.Text.Trim.ToUpper, Val(txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) - Val(txtdiscount.Text.Trim) + Val(txtFright.Text), method, Val(txtchamt.Text.Trim), txtcno.Text.Trim, (dtpchdate.Value.ToShortDateString), CDbl(txtPAmt.Text.Trim), cbobank.Text.Trim.ToUpper, "0", cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToString, CHOICE, con1, trans)
            End If
            'stock detail
            If account > 0 Then
                Dim c As Integer = 0
                Dim cds As Integer = dgv.Rows.Count - 2
                While c <= cds
                    ' Each stock row looks up its code from grid columns 2 and 3 and uses the same
                    ' machine number as its detail row. UpdateMachineID is called once per row.
                    stock = mac.insertstockwithcode(mac.getcode(dgv.Rows(c).Cells(2).Value, dgv.Rows(c).Cells(3).Value, con1, trans), dgv.Rows(c).Cells(2).Value, dgv.Rows(c).Cells(3).Value, dgv.Rows(c).Cells(4).Value, (dtppDate.Value.ToShortDateString), CDbl(dgv.Rows(c).Cells("colPrice").Value), CDbl(dgv.Rows(c).Cells("colSprice").Value), CDbl(dgv.Rows(c).Cells("coltaxamt").Value), CDbl(dgv.Rows(c).Cells("colStax").Value), macid, uid, companyname1, CDbl(lblMachineID.Text.Remove(0, 1)) + c + 1, CDbl(dgv.Rows(c).Cells("colCGST").Value), CDbl(dgv.Rows(c).Cells("colSGST").Value), cmbstate.Text.ToUpper.Trim, con1, trans)
                    Call UpdateMachineID()
                    c = c + 1
                End While
            End If
            'stamping no
            If stock > 0 Then
                Dim c As Integer = 0
                Dim cds As Integer = dgv.Rows.Count - 2
                While c <= cds
                    ' Stamping rows reuse the code lookup, fetch capacity from the same two
                    ' columns and carry the same per-row machine number as the detail and stock
                    ' rows.
                    stamp = mac.insertstampingwithcode(mac.getcode(dgv.Rows(c).Cells(2).Value, dgv.Rows(c).Cells(3).Value, con1, trans), dgv.Rows(c).Cells(2).Value, dgv.Rows(c).Cells(3).Value, dgv.Rows(c).Cells(4).Value, mac.fetchcapacity(dgv.Rows(c).Cells(2).Value, dgv.Rows(c).Cells(3).Value, con1, trans), Val(CDbl(lblMachineID.Text.Remove(0, 1)) + c + 1), con1, trans)
                    c = c + 1
                End While

            End If
            'otherpayments table for cash 
            If stamp = 1 Then
                ' rb3, rb6 and rb1 record paid plus cheque amount as a debit expense, and rb5
                ' records only the paid amount. rb2 writes no expense but sets r to 1 so the chain
                ' continues. Each record gets an id of "ca" plus a value generated inside the
                ' transaction.
                If rb3.Checked = True Then
                    r = oe.insertotherexpenseswithidduplicate("mpu" + lblPNo.Text.Trim.ToUpper, (dtppDate.Value.ToShortDateString), Val(txtPAmt.Text.Trim) + Val(txtchamt.Text.Trim), txtDistributer.Text.Trim.ToUpper + "-Machine Purchase through bank(Cash)", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                End If
                If rb6.Checked = True Then
                    r = oe.insertotherexpenseswithidduplicate("mpu" + lblPNo.Text.Trim.ToUpper, (dtppDate.Value.ToShortDateString), Val(txtPAmt.Text.Trim) + Val(txtchamt.Text.Trim), txtDistributer.Text.Trim.ToUpper + "-Machine Purchase through bank(bankcash & Cash)", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                End If
                If rb1.Checked = True Then
                    r = oe.insertotherexpenseswithidduplicate("mpu" + lblPNo.Text.Trim.ToUpper, (dtppDate.Value.ToShortDateString), Val(txtPAmt.Text.Trim) + Val(txtchamt.Text.Trim), txtDistributer.Text.Trim.ToUpper + "-Machine Purchase by cash", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                End If
                If rb5.Checked = True Then
                    r = oe.insertotherexpenseswithidduplicate("mpu" + lblPNo.Text.Trim.ToUpper, (dtppDate.Value.ToShortDateString), Val(txtPAmt.Text.Trim), txtDistributer.Text.Trim.ToUpper + "-Purchase through bank Cash(both) ", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                End If
                If rb2.Checked = True Then
                    r = 1
                End If
            End If
            Dim bd As Integer
            If r = 1 Then
                ' The bank detail row takes the cheque amount, cheque date, cheque number and
                ' invoice number, and it is written for every mode that reaches this point.
                bd = bank.insertdetails("mpu" + lblPNo.Text.Trim, (dtppDate.Value.ToShortDateString), txtDistributer.Text.Trim.ToUpper + " Machine Purchase", Val(txtchamt.Text.Trim), "Debit", cbobank.Text.Trim.ToUpper, (dtpchdate.Value.ToShortDateString), txtDistributer.Text.Trim, txtcno.Text.Trim, 1, txtInvoiceNo.Text.Trim, con1, trans)
            End If
            Dim fetchduplicate As String
            Dim undsun As Integer
            If bd = 1 Then
                ' The duplicate check returns a message string. Only an exact match with the
                ' already-entered text switches to updating the existing creditor's balance; any
                ' other result inserts a new creditor record with txtBAmt.
                fetchduplicate = sun.checkduplicationsundrydetails(txtDistributer.Text.Trim.ToUpper, "Creditor", con1, trans)
                If fetchduplicate = "The name is already entered !,Please enter another one" Then
                    undsun = sun.modifysundrydetailswithoutid(lblPNo.Text.Trim, txtDistributer.Text.Trim.ToUpper, Val(txtBAmt.Text.Trim), "Creditor", con1, trans)
                Else
                    undsun = sun.insertsundrydetails(lblPNo.Text.Trim, txtDistributer.Text.Trim.ToUpper, Val(txtBAmt.Text.Trim), "Creditor", con1, trans)
                End If
            End If
            Dim up As Integer
            If undsun = 1 Then
                Dim p As Integer = 0
                Dim cds As Integer = dgv.Rows.Count - 2
                ' Stock status is updated per grid row using the manufacturer and "col" cells; up
                ' keeps only the last row's result.
                While p <= cds
                    up = mac.updatestockstatuspur(dgv.Rows(p).Cells("colManufacturar").Value, dgv.Rows(p).Cells("col").Value, con1, trans)

                    p = p + 1
                End While 'bank
            End If
            If up > 0 Then
                ' The bank ledger entry gets B_Status and CHOICE. Its return value does not gate
                ' the steps after it.
                Dim bankd As Integer = bank.insertdetailsordinary_dup("mpu" + lblPNo.Text.Trim.ToUpper, (dtppDate.Value.ToShortDateString), txtDistributer.Text.Trim.ToUpper + "-Purchase", Val(txtchamt.Text.Trim), "Debit", cbobank.Text.Trim.ToUpper, (dtpcdate.Value.ToShortDateString), txtcno.Text.Trim, 1, "False", B_Status, CHOICE, cbobranch.Text.Trim, cboaccno.Text.Trim, "Purchase", 0, txtfyear.Text.Trim, 0, con1, trans)

                ' subtracts the amount in cash in hand

                'by cash (from company)


                If rb1.Checked = True Or rb4.Checked = True Then
                    ' When cashstatuscheck returns 0, the save stops and the connection is closed
                    ' without Commit. All earlier writes for this purchase are then discarded
                    ' until a cash-in-hand entry exists.
                    Dim s As Integer = cash.cashstatuscheck(com.fetch_company(), con1, trans)

                    If s = 0 Then
                        MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                        con1.Close()
                        Exit Sub
                    Else
                        cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), CDbl(txtPAmt.Text), con1, trans)
                    End If

                    ' A cash transaction is recorded with the paid amount under the reference
                    ' "mpu" plus the purchase number, after cash in hand has been reduced by the
                    ' same amount.
                    cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), (dtppDate.Value.ToShortDateString), 0, CDbl(txtPAmt.Text.Trim), "mpu" + lblPNo.Text.Trim, txtDistributer.Text.Trim.ToUpper + "-Purchase", txtfyear.Text.Trim, con1, trans)


                End If
                'by cash(from bank)
                If rb3.Checked = True Or rb6.Checked = True Then
                    'debit the amount
                    bank.redusebankbalance(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, CDbl(txtchamt.Text.Trim), con1, trans)
                    ' For the bank-cash modes, the cheque amount comes off the account balance and
                    ' a matching bank transaction is added. Its bank id is looked up by bank and
                    ' branch.
                    bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, con1, trans), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, (dtppDate.Value.ToShortDateString), cboaccno.Text.Trim, CDbl(txtchamt.Text.Trim), 0, 0, "mpu" + lblPNo.Text, txtDistributer.Text.Trim.ToUpper + "-Purchase by cash through bank", txtfyear.Text.Trim, con1, trans)
                End If

                ' The purchase is then updated with the machine count from getMachineNos, inside
                ' the same transaction.
                Dim cnt As Integer = getMachineNos()
                updateMachinePurchase_byCount(lblPNo.Text.Trim, cnt, cmbchoice.Text.Trim, cmbstate.Text.Trim, con1, trans)
                MsgBox("Purchase Entered sucessfully to the database", MsgBoxStyle.Information, "Purchase entry")
                ' Commit runs only after the user dismisses the modal success message; the form is
                ' then reset through the refresh button handler.
                trans.Commit()
                con1.Close()
                Call btnrefresh_Click(sender, e)
            Else
                ' When the chain fails, only this message is shown and no Commit runs.
                MsgBox("failed")
            End If

        Catch ex As Exception
            ' Rollback undoes every write made under trans, including the machine, stock and
            ' stamping rows, before the connection closes.
            trans.Rollback()
            con1.Close()
            MsgBox("failed")
        End Try

    End Sub

End Class
