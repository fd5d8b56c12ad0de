' Records a payment to a dealer, either a purchase-account payment or an other payment when
' Trn_Type is set, by cash, cheque, cash through bank or a mix of these, and posts it to the
' purchase, expense, bank, sundry and cash ledgers. The click handler first checks the user's
' right and refreshes the cash balance. It then validates the fields that the chosen option button
' needs, refusing amounts above the cash or bank balance and a negative bank balance at or past
' the overdraft limit. All writes then run in one OleDb transaction on con1, chained through the
' result codes payres, d, bankres and sundryres, so each step runs only when the one before
' returned 1 and any break ends in a rollback. After commit the form is cleared and reloaded, gets
' a fresh id, and has its receipt totals refreshed for other payments.
Imports System.Data.OleDb
Imports System.Math
Partial Public Class purchaseaccountsOld
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The option buttons select the mode, as the pay-mode strings and ledger texts below show: rb1
    ''' cash, rb2 cheque, rb3 cash through bank and rb4 both. Under rb4, rb5 (cheque plus cash) or
    ''' rb6 (bank cash plus cash) chooses the kind of mix.
    ''' </summary>
    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
  
        ' The permission check comes first, so a user without the add right gets no further
        ' validation or database work.
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim dt As New DataTable
        ' The cash-in-hand figure is read again from the database on every click, so the limit
        ' checks below compare against the current balance rather than an old value on the form.
        ' Row 0, column 0 of the returned table must exist, and an empty table raises an error
        ' here, outside the Try.
        dt = cash.getcashinhand(com.fetch_company)
        ' Math.Round with no digit count rounds to a whole number, with halves going to the even
        ' neighbour: 1500.6 shows as 1501 and 2.5 as 2.
        txtcashbal.Text = Math.Round(dt.Rows(0).Item(0))
        ' Val reads leading digits and treats an empty box as 0, so this pre-check is skipped when
        ' no cash amount is typed. It runs for every mode, so any positive cash amount is held to
        ' the balance. Example: with a balance of 1501, typing 2000 is refused and the box is
        ' cleared.
        If Val(txtPAmt.Text) > 0 Then
            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text) Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If
        End If

        ' The validation is one If/ElseIf chain. The dealer name is checked first, and then only
        ' the block for the first checked button among rb1, rb2, rb3, rb5 and rb6 runs. rb4 has no
        ' block of its own, so its fields are checked through rb5 or rb6.
        If cbosuper.Text.Trim = "" Then
            MsgBox("Please enter the dealer's name!", MsgBoxStyle.Information, "Dealer")
            cbosuper.Focus()
            Exit Sub

        ElseIf rb1.Checked = True Then
            If txtPAmt.Text.Trim = "" Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtPAmt.Focus()
                Exit Sub
            ElseIf IsNumeric(txtPAmt.Text.Trim) = False Then
                MsgBox("Please enter the amount properly!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            ElseIf Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) And Trn_Type = "" And CheckIsDebtor = False Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If
        ElseIf rb2.Checked = True Then
            If txtbank.Text.Trim = "" Then
                MsgBox("Please select the bank!", MsgBoxStyle.Information)
                txtbank.Focus()
                Exit Sub
            ElseIf txtbranch.Text.Trim = "" Then
                MsgBox("please select the branch!", MsgBoxStyle.Information)
                txtbranch.Focus()
                Exit Sub
            ElseIf txtaccno.Text.Trim = "" Then
                MsgBox("Please select the account no!", MsgBoxStyle.Information)
                txtaccno.Focus()
                Exit Sub
            ElseIf txtcno.Text.Trim = "" Or txtcno.Text = "nill" Then
                MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                txtcno.Focus()
                Exit Sub
            ElseIf txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtamt.Focus()
                Exit Sub
            End If
        ElseIf rb3.Checked = True Then
            If txtbank.Text.Trim = "" Then
                MsgBox("Please select the bank!", MsgBoxStyle.Information)
                txtbank.Focus()
                Exit Sub
            ElseIf txtbranch.Text.Trim = "" Then
                MsgBox("please select the branch!", MsgBoxStyle.Information)
                txtbranch.Focus()
                Exit Sub
            ElseIf txtaccno.Text.Trim = "" Then
                MsgBox("Please select the account no!", MsgBoxStyle.Information)
                txtaccno.Focus()
                Exit Sub
            ElseIf txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtamt.Focus()
                Exit Sub
            ElseIf Val(txtamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
                MsgBox("Paid amount should be less than bank balance!", MsgBoxStyle.Information)
                txtamt.Text = ""
                txtamt.Focus()
                Exit Sub
            End If

        ElseIf rb5.Checked = True Then
            If txtbank.Text.Trim = "" Then
                MsgBox("Please select the bank!", MsgBoxStyle.Information)
                txtbank.Focus()
                Exit Sub
            ElseIf txtbranch.Text.Trim = "" Then
                MsgBox("please select the branch!", MsgBoxStyle.Information)
                txtbranch.Focus()
                Exit Sub
            ElseIf txtaccno.Text.Trim = "" Then
                MsgBox("Please select the account no!", MsgBoxStyle.Information)
                txtaccno.Focus()
                Exit Sub
            ElseIf txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtamt.Focus()
                Exit Sub
            ElseIf txtcno.Text.Trim = "" Or txtcno.Text.Trim = "nill" Then
                MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                txtcno.Focus()
                Exit Sub
            ElseIf txtPAmt.Text.Trim = "" Or IsNumeric(txtPAmt.Text.Trim) = False Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtPAmt.Focus()
                Exit Sub
            ElseIf Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If
        ElseIf rb6.Checked = True Then
            If txtbank.Text.Trim = "" Then
                MsgBox("Please select the bank!", MsgBoxStyle.Information)
                txtbank.Focus()
                Exit Sub
            ElseIf txtbranch.Text.Trim = "" Then
                MsgBox("please select the branch!", MsgBoxStyle.Information)
                txtbranch.Focus()
                Exit Sub
            ElseIf txtaccno.Text.Trim = "" Then
                MsgBox("Please select the account no!", MsgBoxStyle.Information)
                txtaccno.Focus()
                Exit Sub
            ElseIf txtamt.Text = "" Or IsNumeric(txtamt.Text.Trim) = False Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtamt.Focus()
                Exit Sub
            ElseIf txtPAmt.Text.Trim = "" Or IsNumeric(txtPAmt.Text.Trim) = False Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtPAmt.Focus()
                Exit Sub
            ElseIf Val(txtamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
                MsgBox("Paid amount should be less than bank balance!", MsgBoxStyle.Information)
                txtamt.Text = ""
                txtamt.Focus()
                Exit Sub
            ElseIf Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If

        End If
        ' ispaymode and iscashtypes are stored with the payment and bank rows. iscashtypes is 1
        ' where a cheque is involved (rb2, or rb4 with rb5) and 0 otherwise. If no tested button
        ' is checked, the string stays Nothing and the integer stays 0.
        Dim ispaymode As String
        Dim iscashtypes As Integer
        If rb1.Checked = True Then
            ispaymode = "Cash"
            iscashtypes = 0
        End If
        If rb2.Checked = True Then
            ispaymode = "Checque thru bank"
            iscashtypes = 1
        End If
        If rb3.Checked = True Then
            ispaymode = "Cash thru bank"
            iscashtypes = 0
        End If
        If rb4.Checked = True Then
            ispaymode = "Both"
            If rb5.Checked = True Then
                iscashtypes = 1
            Else
                iscashtypes = 0
            End If
        End If
        ' The overdraft check covers only the single-bank modes rb2 and rb3. Its totals come from
        ' bank calls made without any bank, branch or account argument.
        If rb2.Checked = True Or rb3.Checked = True Then
            Dim bankdebit, bankcredit, bankbal As Double
            bankdebit = bank.fetchdebitamountduplicate()
            bankcredit = bank.fetchcreditamountduplicate()
            bankbal = bankcredit - bankdebit
            ' The balance is credit minus debit. A negative one is refused at 800000 or more:
            ' credit 500000 with debit 1300000 gives -800000 and is refused.
            If bankbal < 0 Then
                If Math.Abs(bankbal) >= 800000 Then
                    MsgBox("Your OD limit is 800000 only", MsgBoxStyle.Information, "Bank_Details")
                    Exit Sub
                End If

            End If
        End If
        Dim dealerid As Integer

        ' Everything from here runs on con1 inside one transaction, and each helper receives con1
        ' and trans so its reads and writes share them.
        Try
            con1.Open()
            trans = con1.BeginTransaction
            ' For the bank-cash modes, the account's state is looked up by upper-cased bank,
            ' branch and account number, and it is changed when the lookup returns 0, before any
            ' posting.
            If rb3.Checked = True Or rb6.Checked = True Then
                Dim r As Integer = bank.checkbankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                If r = 0 Then
                    bank.changebankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                End If
            End If
            ' isBD flags the bank-cash modes (rb3, rb6) for the bank detail row written below.
            Dim isBD As Integer
            If rb3.Checked = True Then

                isBD = 1
            ElseIf rb6.Checked = True Then
                isBD = 1
            Else
                isBD = 0
            End If
            ' The amounts are split by mode: rb1 is all cash, rb4 takes both boxes, and every
            ' other mode takes only the bank box. Example: rb4 with txtamt 3000 and txtPAmt 2000
            ' gives bankAmt 3000 and cashAmt 2000, while rb3 gives cashAmt 0.
            Dim bankAmt, cashAmt As Double
            If rb1.Checked = True Then
                bankAmt = 0
                cashAmt = Val(txtPAmt.Text.Trim)
            ElseIf rb4.Checked = True Then
                bankAmt = Val(txtamt.Text.Trim)
                cashAmt = Val(txtPAmt.Text.Trim)
            Else
                bankAmt = Val(txtamt.Text.Trim)
                cashAmt = 0
            End If

            ' Cash state is checked and set the same way as bank state, for the modes that take
            ' money from cash in hand.
            If rb1.Checked = True Or rb4.Checked = True Then
                Dim i As Integer = cash.checkcashstate(com.fetch_company, con1, trans)
                If i = 0 Then
                    cash.changecashstate(com.fetch_company, con1, trans)
                End If
            End If
            ' The result codes start at 0, so a skipped or failed step leaves every later code at
            ' 0, and the final test falls through to the rollback.
            Dim c, d, payres, bankres, sundryres As Integer
            c = 1
            ' The cheque modes check the cheque number against the bank and the current id before
            ' any write. On a duplicate, the handler closes the connection and returns without
            ' committing.
            If rb2.Checked = True Or rb5.Checked = True Then
                Dim chkdup As String
                chkdup = bank.duplication_check_dup(txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, lblid.Text.Trim, con1, trans)

                If chkdup = "Exist" Then
                    MsgBox("Cheque Already Entered", MsgBoxStyle.Information, "Purchase Account")
                    txtcno.Text = ""
                    txtcno.Focus()
                    con1.Close()
                    Exit Sub

                End If
            End If
            ' An empty Trn_Type means a purchase-account payment; otherwise the PMT insert is
            ' used, with one extra empty argument. Both receive the same field values: the cash
            ' amount is passed as raw text, while the bank amount goes through Val.
            If Trn_Type = "" Then

                payres = mac.insertpurchaseaccount(0, dtpPaydate.Value.ToShortDateString.Trim, cbosuper.Text.Trim.ToUpper, 0, ispaymode, Val(txtamt.Text.Trim), txtcno.Text.Trim, dtpchdate.Value.ToShortDateString, txtPAmt.Text.Trim, txtbank.Text.Trim.ToUpper, lblid.Text.Trim, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, iscashtypes, con1, trans)
            Else
                payres = mac.insertpurchaseaccountPMT(0, dtpPaydate.Value.ToShortDateString.Trim, cbosuper.Text.Trim.ToUpper, 0, ispaymode, Val(txtamt.Text.Trim), txtcno.Text.Trim, dtpchdate.Value.ToShortDateString, txtPAmt.Text.Trim, txtbank.Text.Trim.ToUpper, lblid.Text.Trim, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, iscashtypes, "", con1, trans)
            End If

            ' The expense row's id is "ca" plus a newly generated number, and its reference is
            ' "pa" (or "op" for other payments) plus the dealer name and lblno. rb1 and rb5 record
            ' only cashAmt, while rb3 and rb6 add the bank box: rb6 with 2000 cash and 3000 bank
            ' records 5000. Modes with no branch, such as rb2, write no row and set d to 1 so the
            ' chain continues.
            If payres = 1 Then
                If Trn_Type = "" Then
                    If rb1.Checked = True Then

                        d = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, cashAmt, cbosuper.Text.Trim.ToUpper & " Purchase Accounts (Cash)", "Debit", "Purchase Account", lblid.Text, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    ElseIf rb3.Checked = True Then

                        d = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, cashAmt + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & " Purchase Accounts (Cash Through Bank )", "Debit", "Purchase Account", lblid.Text, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    ElseIf rb5.Checked = True Then

                        d = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, cashAmt, cbosuper.Text.Trim.ToUpper & " Purchase Accounts both(cheque& Cash)", "Debit", "Purchase Account", lblid.Text, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    ElseIf rb6.Checked = True Then

                        d = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, cashAmt + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & " Purchase Accounts (Bank cash & Cash)", "Debit", "Purchase Account", lblid.Text, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    Else
                        d = 1
                    End If
                Else

                    If rb1.Checked = True Then

                        d = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, cashAmt, cbosuper.Text.Trim.ToUpper & " Other Payments Accounts (Cash)", "Debit", "Other Payments Accounts", lblid.Text, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    ElseIf rb3.Checked = True Then

                        d = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, cashAmt + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & " Other Payments Accounts (Cash Through Bank )", "Debit", "Other Payments Accounts", lblid.Text, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    ElseIf rb5.Checked = True Then
                        d = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, cashAmt, cbosuper.Text.Trim.ToUpper & " Other Payments Accounts both(cheque& Cash)", "Debit", "Other Payments Accounts", lblid.Text, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    ElseIf rb6.Checked = True Then

                        d = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, cashAmt + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & " Other Payments Accounts (Bank cash & Cash)", "Debit", "Other Payments Accounts", lblid.Text, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    Else
                        d = 1
                    End If
                End If

            End If
            ' Bank detail rows are written whatever the mode, using the bank box amount. Two calls
            ' run in turn, and bankres keeps the second call's result, which gates the next step.
            ' The first reference uses lblno and the second lblid; CInt raises an error, handled
            ' below, if lblid is not a whole number.
            If d = 1 Then

                If Trn_Type = "" Then
                    bankres = bank.insertdetails("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & " Through Purchase Accounts", Val(txtamt.Text.Trim), "Debit", txtbank.Text.Trim, dtpchdate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper, txtcno.Text.Trim, 1, "", con1, trans)
                    bankres = bank.insertdetailsordinary_dup("pa" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-Purchase Account", Val(txtamt.Text.Trim), "Debit", txtbank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString, txtcno.Text.Trim, 1, "False", isBD, iscashtypes, txtbranch.Text.Trim, txtaccno.Text.Trim, "Purchase", CInt(lblid.Text.Trim), txtfyear.Text.Trim, 0, con1, trans)
                Else
                    bankres = bank.insertdetails("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & " Through Other Payment Accounts", Val(txtamt.Text.Trim), "Debit", txtbank.Text.Trim, dtpchdate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper, txtcno.Text.Trim, 1, "", con1, trans)
                    bankres = bank.insertdetailsordinary_dup("op" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-Other Payment", Val(txtamt.Text.Trim), "Debit", txtbank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString, txtcno.Text.Trim, 1, "False", isBD, iscashtypes, txtbranch.Text.Trim, txtaccno.Text.Trim, "Purchase", CInt(lblid.Text.Trim), txtfyear.Text.Trim, 0, con1, trans)
                End If
            End If
            Dim bal As Double
            ' The dealer's sundry balance is written back inside the transaction: as Creditor for
            ' purchase payments, as Pmt_Creditor for other payments to non-debtors, and as
            ' Rct_Debtor for debtors. In the debtor case the value written is the form's txtBAmt
            ' rather than a fetched balance.
            If bankres = 1 Then
                Dim t As Double
                If Trn_Type = "" Then
                    bal = sun.getbalancepurchaseaccounts(cbosuper.Text.Trim.ToUpper, "Creditor", con1, trans)
                    sundryres = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, bal, "Creditor", con1, trans)
                ElseIf CheckIsDebtor = False Then
                    t = sun.getbalancepurchaseaccounts(cbosuper.Text.Trim.ToUpper, "Pmt_Creditor", con1, trans)
                    sundryres = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, t, "Pmt_Creditor", con1, trans)
                Else
                    Dim uy As Double
                    uy = sun.getbalancesalesaccounts(cbosuper.Text.Trim.ToUpper, "Rct_Debtor", con1, trans)
                    sundryres = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, Val(txtBAmt.Text), "Rct_Debtor", con1, trans)
                End If

            End If
            ' Cash modes need a cash-in-hand entry. Without it, the whole transaction is rolled
            ' back here, so the rows already written in this transaction do not remain.
            If sundryres = 1 Then
                If rb1.Checked = True Or rb4.Checked = True Then
                    Dim u As Integer = cash.cashstatuscheck(com.fetch_company, con1, trans)
                    If u = 0 Then
                        MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                        trans.Rollback()
                        con1.Close()
                        Exit Sub
                    End If
                    ' Cash in hand is reduced by the text in txtPAmt, and a cash transaction is
                    ' logged with a new id and a reference of "pa" or "op" plus lblid.
                    cash.subtractcashinhand(com.fetch_company, txtPAmt.Text, con1, trans)
                    If Trn_Type = "" Then
                        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString, 0, txtPAmt.Text.Trim, "pa" & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-Purchase Account", txtfyear.Text.Trim, con1, trans)
                    Else
                        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString, 0, txtPAmt.Text.Trim, "op" & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-Other Payment Account", txtfyear.Text.Trim, con1, trans)
                    End If
                End If
                ' The bank-cash modes reduce the chosen account by txtamt and log a bank
                ' transaction. That transaction carries the bank's id, looked up by bank and
                ' branch name.
                If rb3.Checked = True Or rb6.Checked = True Then
                    bank.redusebankbalance(txtbank.Text.Trim, txtbranch.Text.Trim, txtaccno.Text.Trim, txtamt.Text.Trim, con1, trans)
                    If Trn_Type = "" Then
                        bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text.Trim, txtamt.Text.Trim, 0, 0, "pa" & lblid.Text, cbosuper.Text.Trim.ToUpper & "-Purchase by cash through bank", txtfyear.Text.Trim, con1, trans)
                    Else
                        bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text.Trim, txtamt.Text.Trim, 0, 0, "op" & lblid.Text, cbosuper.Text.Trim.ToUpper & "-Other Payments by cash through bank", txtfyear.Text.Trim, con1, trans)
                    End If
                End If
                ' Commit happens only after every step above has returned 1. The form is then
                ' reset, and lblid takes a new id from op.gen_id for the next payment.
                trans.Commit()
                con1.Close()
                MsgBox("Payment added sucessfully to the database", MsgBoxStyle.Information, "Purchase Accounts")
                clear1()
                fetchdetails()
                lblid.Text = op.gen_id
                ' For other payments the receipt amount is shown. For debtors the total is
                ' reloaded, and both balance and grand total are set to total plus paid: 8000 and
                ' 1500 give 9500.
                If Trn_Type <> "" Then
                    txtRctAmt.Text = GetRctAmount()
                    lblRctAmt.Visible = True
                    txtRctAmt.Visible = True
                    If CheckIsDebtor = True Then
                        txttotalamt.Text = GetActualAmt()
                        txtBalance.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                        txtGtotal.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                    End If
                Else
                    ' Purchase payments hide the receipt fields and reset the amount to "0.00".
                    txtRctAmt.Text = "0.00"
                    lblRctAmt.Visible = False
                    txtRctAmt.Visible = False
                End If

            Else
                ' Any link in the chain that did not return 1 ends here, undoing the writes made
                ' so far in this transaction.
                trans.Rollback()
                con1.Close()
            End If
        Catch ex As Exception
            ' A committed or rolled-back transaction no longer reports a connection. An error
            ' raised after Commit, for example while reloading the form, therefore skips the
            ' rollback, and the connection is closed and the message shown either way.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            MsgBox(ex.Message)

        End Try


    End Sub


End Class
