' Records a payment to a dealer from a Windows form. The payment mode is chosen by radio buttons:
' cash, cheque through bank, cash through bank, or a combined mode. The handler checks permission,
' required fields and balances per mode, then an overdraft ceiling, and only then opens the shared
' con1 connection and the trans transaction that every helper receives, so all ledger writes
' commit or roll back together. Trn_Type selects between a purchase path, with "pa" references and
' Creditor balances, and another-payment path, with "op" references and Pmt_Creditor or Rct_Debtor
' balances. After a commit the form is cleared, reloaded and given a fresh id.
Imports System.Data.SqlClient
Partial Public Class purchaseaccounts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All validation runs before the Try and before con1 is opened, so every validation exit
    ''' leaves the database untouched. The mode labels and descriptions written below show rb1 as
    ''' cash, rb2 as cheque through bank, rb3 as cash through bank and rb4 as both. rb5 (cheque and
    ''' cash) and rb6 (bank cash and cash) refine rb4.
    ''' </summary>
    Private Sub btnPay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPay.Click
        ' The permission check comes first, so a user without the add right never triggers the
        ' cash-balance query below.
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim dt As New DataTable, chkstr As Integer, fyear As Integer
        ' Cash in hand is read before any mode check because every cash limit below compares
        ' against txtcashbal. Math.Round turns the first cell into a whole number, so a balance of
        ' 1234.6 shows as 1235 and a cash payment of 1235 then passes.
        dt = cash.getcashinhand(com.fetch_company)
        txtcashbal.Text = Math.Round(dt.Rows(0).Item(0))

        If txtGroup.Text.Trim = "" Then
            MsgBox("Enter the Group Name", MsgBoxStyle.Information)
            txtGroup.Focus()
            Exit Sub
        End If

        ' This limit applies in every mode whenever txtPAmt holds a positive value. Val reads only
        ' leading digits, so "500abc" counts as 500 here.
        If Val(txtPAmt.Text) > 0 Then
            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text) Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If
        End If

        If cbosuper.Text.Trim = "" Then
            MsgBox("Please enter the dealer's name!", MsgBoxStyle.Information, "Dealer")
            cbosuper.Focus()
            Exit Sub
        End If

        If rb1.Checked = True Then
            If txtPAmt.Text.Trim = "" Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtPAmt.Focus()
                Exit Sub
            End If
            If IsNumeric(txtPAmt.Text.Trim) = False Then
                MsgBox("Please enter the amount properly!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If
            ' Inside cash mode the limit is repeated only for purchase entries (empty Trn_Type)
            ' that are not debtor entries.
            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) And Trn_Type = "" And CheckIsDebtor = False Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If
        ElseIf rb2.Checked = True Then
            ' Cheque-through-bank mode needs bank, branch, account, cheque number and a numeric
            ' amount. The literal "nill" counts as no cheque number. This mode has no bank-balance
            ' limit here; only the overdraft check further down applies.
            If txtbank.Text.Trim = "" Then
                MsgBox("Please select the bank!", MsgBoxStyle.Information)
                txtbank.Focus()
                Exit Sub
            End If
            If txtbranch.Text.Trim = "" Then
                MsgBox("please select the branch!", MsgBoxStyle.Information)
                txtbranch.Focus()
                Exit Sub
            End If
            If txtaccno.Text.Trim = "" Then
                MsgBox("Please select the account no!", MsgBoxStyle.Information)
                txtaccno.Focus()
                Exit Sub
            End If
            If txtcno.Text.Trim = "" Or txtcno.Text = "nill" Then
                MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                txtcno.Focus()
                Exit Sub
            End If
            If txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtamt.Focus()
                Exit Sub
            End If
        ElseIf rb3.Checked = True Then
            If txtbank.Text.Trim = "" Then
                MsgBox("Please select the bank!", MsgBoxStyle.Information)
                txtbank.Focus()
                Exit Sub
            End If
            If txtbranch.Text.Trim = "" Then
                MsgBox("please select the branch!", MsgBoxStyle.Information)
                txtbranch.Focus()
                Exit Sub
            End If
            If txtaccno.Text.Trim = "" Then
                MsgBox("Please select the account no!", MsgBoxStyle.Information)
                txtaccno.Focus()
                Exit Sub
            End If
            If txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtamt.Focus()
                Exit Sub
            End If
            ' Cash-through-bank compares the bank amount txtamt with the bank balance in txtcbal,
            ' not with cash in hand.
            If Val(txtamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
                MsgBox("Paid amount should be less than bank balance!", MsgBoxStyle.Information)
                txtamt.Text = ""
                txtamt.Focus()
                Exit Sub
            End If
        ElseIf rb5.Checked = True Then
            ' Cheque-and-cash mode needs the bank fields, a cheque number, a numeric bank amount
            ' and a numeric cash amount. Only the cash part is limited, by cash in hand.
            If txtbank.Text.Trim = "" Then
                MsgBox("Please select the bank!", MsgBoxStyle.Information)
                txtbank.Focus()
                Exit Sub
            End If
            If txtbranch.Text.Trim = "" Then
                MsgBox("please select the branch!", MsgBoxStyle.Information)
                txtbranch.Focus()
                Exit Sub
            End If
            If txtaccno.Text.Trim = "" Then
                MsgBox("Please select the account no!", MsgBoxStyle.Information)
                txtaccno.Focus()
                Exit Sub
            End If
            If txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtamt.Focus()
                Exit Sub
            End If
            If txtcno.Text.Trim = "" Or txtcno.Text.Trim = "nill" Then
                MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                txtcno.Focus()
                Exit Sub
            End If
            If txtPAmt.Text.Trim = "" Or IsNumeric(txtPAmt.Text.Trim) = False Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtPAmt.Focus()
                Exit Sub
            End If
            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If
        ElseIf rb6.Checked = True Then
            ' Bank-cash-and-cash mode needs both amounts. The bank part is limited by txtcbal and
            ' the cash part by cash in hand.
            If txtbank.Text.Trim = "" Then
                MsgBox("Please select the bank!", MsgBoxStyle.Information)
                txtbank.Focus()
                Exit Sub
            End If
            If txtbranch.Text.Trim = "" Then
                MsgBox("please select the branch!", MsgBoxStyle.Information)
                txtbranch.Focus()
                Exit Sub
            End If
            If txtaccno.Text.Trim = "" Then
                MsgBox("Please select the account no!", MsgBoxStyle.Information)
                txtaccno.Focus()
                Exit Sub
            End If
            If txtamt.Text = "" Or IsNumeric(txtamt.Text.Trim) = False Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtamt.Focus()
                Exit Sub
            End If
            If txtPAmt.Text.Trim = "" Or IsNumeric(txtPAmt.Text.Trim) = False Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtPAmt.Focus()
                Exit Sub
            End If
            ' The bank limit is tested first, so when both limits are exceeded only the bank
            ' message appears and only txtamt is cleared.
            If Val(txtamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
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
        ' trnno1 is the mode label stored with the payment record. chkstr is 1 for cheque-based
        ' payments and 0 for cash-based ones, and it is passed to the purchase insert and the bank
        ' rows.
        Dim trnno1 As String
        If rb1.Checked = True Then
            trnno1 = "Cash"
            chkstr = 0
        End If
        If rb2.Checked = True Then
            trnno1 = "Checque thru bank"
            chkstr = 1
        End If
        If rb3.Checked = True Then
            trnno1 = "Cash thru bank"
            chkstr = 0
        End If
        ' In combined mode the cheque flag follows the sub-option: rb4 with rb5 gives 1, rb4 with
        ' rb6 gives 0.
        If rb4.Checked = True Then
            trnno1 = "Both"
            If rb5.Checked = True Then
                chkstr = 1
            Else : chkstr = 0
            End If
        End If
        ' The overdraft check runs only for rb2 and rb3. It uses stored debit and credit totals,
        ' and the amount being paid now is not passed to either fetch.
        If rb2.Checked = True Or rb3.Checked = True Then
            'checking with balance for overdraft
            '1. debit amount
            Dim debitamount As Double
            debitamount = bank.fetchdebitamountduplicate()
            '2. credit amount
            Dim creditamount As Double
            creditamount = bank.fetchcreditamountduplicate()
            '3. balance
            Dim balanceamount As Double
            ' Credit 100000 and debit 950000 give -850000, which is refused.
            balanceamount = creditamount - debitamount
            '4. check with the OD limit of 800000
            If balanceamount < 0 Then
                ' The comparison uses >=, so an overdraft of exactly 800000 is also refused, while
                ' 799999 passes.
                If -balanceamount >= 800000 Then
                    MsgBox("Your OD limit is 800000 only", MsgBoxStyle.Information, "Bank_Details")
                    Exit Sub
                End If
            End If
        End If
        Dim z As Integer, y As Integer, bankres As Integer, sundryres As Integer, rctamt As Double, rctpaid As Double, rctbal As Double
        ' Every call from here on receives con1 and trans, so its writes belong to this single
        ' transaction.
        Try
            con1.Open()
            trans = con1.BeginTransaction
            Dim chkstate As Integer
            ' For cash-through-bank modes, the bank account's state is checked inside the
            ' transaction, and changebankstate is called for that bank, branch and account when
            ' the check returns 0.
            If rb3.Checked = True Or rb6.Checked = True Then
                chkstate = bank.checkbankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                If chkstate = 0 Then
                    bank.changebankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                End If
            End If
            ' chkstr1 marks cash-through-bank entries (rb3, rb6). It is separate from chkstr's
            ' cheque flag, and both go into insertdetailsordinary_dup.
            Dim chkstr1 As Integer
            If rb3.Checked = True Then
                chkstr1 = 1
            ElseIf rb6.Checked = True Then
                chkstr1 = 1
            Else : chkstr1 = 0
            End If
            ' rctamt is the bank part and rctpaid the cash part. rb1 gives 0 and txtPAmt; rb4
            ' (with rb5 or rb6) gives both; rb2 and rb3 give txtamt and 0. For example, rb6 with
            ' 3000 from the bank and 2000 in cash gives rctamt 3000 and rctpaid 2000.
            If rb1.Checked = True Then
                rctamt = 0
                rctpaid = Val(txtPAmt.Text.Trim)
            ElseIf rb4.Checked = True Then
                rctamt = Val(txtamt.Text.Trim)
                rctpaid = Val(txtPAmt.Text.Trim)
            Else
                rctamt = Val(txtamt.Text.Trim)
                rctpaid = 0
            End If
            Dim chkstate1 As Integer
            ' The cash state is checked and changed only for modes that take cash out, rb1 and
            ' rb4.
            If rb1.Checked = True Or rb4.Checked = True Then
                chkstate1 = cash.checkcashstate(com.fetch_company, con1, trans)
                If chkstate1 = 0 Then
                    cash.changecashstate(com.fetch_company, con1, trans)
                End If
            End If
            z = 1
            Dim chkstate2 As String
            ' Only modes carrying a cheque number (rb2, rb5) are checked for a duplicate cheque,
            ' matched by cheque number, bank and the current lblid.
            If rb2.Checked = True Or rb5.Checked = True Then
                '12. checking dupliacte cheque No
                chkstate2 = bank.duplication_check_dup(txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, CInt(lblid.Text.Trim), con1, trans)
                'if cheque no already exists 
                If chkstate2 = "Exist" Then
                    MsgBox("Cheque Already Entered", MsgBoxStyle.Information, "Purchase Account")
                    txtcno.Text = ""
                    txtcno.Focus()
                    ' Closing con1 leaves the transaction uncommitted, so SqlClient discards what
                    ' it already wrote, such as rb5's cash-state change.
                    con1.Close()
                    Exit Sub
                End If
            End If

            ' Purchase entries go through mac.insertpurchaseaccount. Other payments go through
            ' insertpurchaseaccountPMT, which also takes the group, the lblType flag and the
            ' dealer's leading name part.
            If Trn_Type = "" Then
                '3.insert into purchase account                                                          
                z = mac.insertpurchaseaccount(0, dtpPaydate.Value.ToShortDateString.Trim, cbosuper.Text.Trim.ToUpper, 0, trnno1, Val(txtamt.Text.Trim), txtcno.Text.Trim, dtpchdate.Value.ToShortDateString, txtPAmt.Text.Trim, txtbank.Text.Trim.ToUpper, lblid.Text.Trim, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, chkstr, con1, trans)
            Else
                Dim sun1() As String
                ' Split keeps the text before the first hyphen: "ABC TRADERS-42" yields "ABC
                ' TRADERS" in sun1(0). A dealer name with no hyphen is passed whole.
                sun1 = Split(cbosuper.Text.Trim.ToUpper, "-")
                z = insertpurchaseaccountPMT(0, dtpPaydate.Value.ToShortDateString.Trim, cbosuper.Text.Trim.ToUpper, 0, trnno1, Val(txtamt.Text.Trim), txtcno.Text.Trim, dtpchdate.Value.ToShortDateString, txtPAmt.Text.Trim, txtbank.Text.Trim.ToUpper, lblid.Text.Trim, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, chkstr, txtGroup.Text.ToUpper.Trim, IIf(lblType.Text = "True", True, False), sun1(0), con1, trans)
            End If
            ' Each later step runs only when the previous status equals 1. y, bankres and
            ' sundryres start at 0, so one failed step leaves every later status at 0 and the flow
            ' ends in the rollback branch.
            If z = 1 Then
                If Trn_Type = "" Then
                    '9. insert into other expenses with id duplicates
                    If rb1.Checked = True Then
                        ' rb1 and rb5 record only the cash part rctpaid, while rb3 and rb6 record
                        ' rctpaid plus txtamt: rb3 gives 0 plus the bank amount, and rb6 with 3000
                        ' and 2000 gives 5000. Each row gets a new "ca"-prefixed id from
                        ' generate_otherexp_Id inside the same transaction.
                        y = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, rctpaid, cbosuper.Text.Trim.ToUpper & " Purchase Accounts (Cash)", "Debit", "Purchase Account", CInt(lblid.Text), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    ElseIf rb3.Checked = True Then
                        y = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, rctpaid + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & " Purchase Accounts (Cash Through Bank )", "Debit", "Purchase Account", CInt(lblid.Text), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    ElseIf rb5.Checked = True Then
                        y = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, rctpaid, cbosuper.Text.Trim.ToUpper & " Purchase Accounts both(cheque& Cash)", "Debit", "Purchase Account", CInt(lblid.Text), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    ElseIf rb6.Checked = True Then
                        y = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, rctpaid + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & " Purchase Accounts (Bank cash & Cash)", "Debit", "Purchase Account", CInt(lblid.Text), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    Else
                        ' Cheque-only payments (rb2) write no other-expense row, but y is set to 1
                        ' so the bank and balance steps still run.
                        y = 1
                    End If
                Else ' for pmt modes
                    ' These are the same four cases for other payments, with "op" references and
                    ' "Other Payments Accounts" descriptions.
                    If rb1.Checked = True Then
                        y = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, rctpaid, cbosuper.Text.Trim.ToUpper & " Other Payments Accounts (Cash)", "Debit", "Other Payments Accounts", CInt(lblid.Text), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    ElseIf rb3.Checked = True Then
                        y = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, rctpaid + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & " Other Payments Accounts (Cash Through Bank )", "Debit", "Other Payments Accounts", CInt(lblid.Text), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    ElseIf rb5.Checked = True Then
                        y = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, rctpaid, cbosuper.Text.Trim.ToUpper & " Other Payments Accounts both(cheque& Cash)", "Debit", "Other Payments Accounts", CInt(lblid.Text), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    ElseIf rb6.Checked = True Then
                        y = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, rctpaid + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & " Other Payments Accounts (Bank cash & Cash)", "Debit", "Other Payments Accounts", CInt(lblid.Text), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                    Else
                        y = 1
                    End If
                End If
            End If
            ' Both bank rows are written in every mode once y is 1, with Val(txtamt) as the
            ' amount, which is 0 when the field is empty.
            If y = 1 Then
                If Trn_Type = "" Then
                    '10.bank entry Debit
                    bankres = bank.insertdetails("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & " Through Purchase Accounts", Val(txtamt.Text.Trim), "Debit", txtbank.Text.Trim, dtpchdate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper, txtcno.Text.Trim, 1, "", con1, trans)
                    ' bankres is overwritten here, so only this second call's result decides
                    ' whether the chain continues. Its reference uses lblid, where the row above
                    ' uses lblno.
                    bankres = bank.insertdetailsordinary_dup("pa" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-Purchase Account", Val(txtamt.Text.Trim), "Debit", txtbank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString, txtcno.Text.Trim, 1, "False", chkstr1, chkstr, txtbranch.Text.Trim, txtaccno.Text.Trim, "Purchase", CInt(lblid.Text.Trim), txtfyear.Text.Trim, 0, con1, trans)
                Else
                    bankres = bank.insertdetails("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & " Through Other Payment Accounts", Val(txtamt.Text.Trim), "Debit", txtbank.Text.Trim, dtpchdate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper, txtcno.Text.Trim, 1, "", con1, trans)
                    bankres = bank.insertdetailsordinary_dup("op" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-Other Payment", Val(txtamt.Text.Trim), "Debit", txtbank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString, txtcno.Text.Trim, 1, "False", chkstr1, chkstr, txtbranch.Text.Trim, txtaccno.Text.Trim, "Other Payment Accounts", CInt(lblid.Text.Trim), txtfyear.Text.Trim, 0, con1, trans)
                End If
            End If
            If bankres = 1 Then
                If Trn_Type = "" Then
                    '3.modify the opening balance of purchase account
                    Dim creditval As Double, debitval As Double
                    ' On the purchase path, the dealer's Creditor balance is read within the
                    ' transaction and written back as the dealer's Creditor figure.
                    creditval = sun.getbalancepurchaseaccounts(cbosuper.Text.Trim.ToUpper, "Creditor", con1, trans)
                    sundryres = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, creditval, "Creditor", con1, trans)
                ElseIf CheckIsDebtor = False Then
                    '3.modify the opening balance of purchase account
                    Dim creditval As Double, debitval As Double
                    ' Other payments to non-debtors follow the same read-then-write under the
                    ' Pmt_Creditor type.
                    creditval = sun.getbalancepurchaseaccounts(cbosuper.Text.Trim.ToUpper, "Pmt_Creditor", con1, trans)
                    sundryres = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, creditval, "Pmt_Creditor", con1, trans)
                Else
                    Dim salesval As Double
                    salesval = sun.getbalancesalesaccounts(cbosuper.Text.Trim.ToUpper, "Rct_Debtor", con1, trans)
                    ' For debtors, the Rct_Debtor figure written is the value typed in txtBAmt.
                    sundryres = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, Val(txtBAmt.Text), "Rct_Debtor", con1, trans)
                End If
            End If

            If sundryres = 1 Then
                If rb1.Checked = True Or rb4.Checked = True Then
                    '5.check the cashinhand status
                    Dim chksta As Integer
                    chksta = cash.cashstatuscheck(com.fetch_company, con1, trans)
                    ' With no cash-in-hand entry for the company, the handler closes con1 without
                    ' committing. Every row written above in this transaction is then discarded.
                    If chksta = 0 Then
                        MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                        con1.Close()
                        Exit Sub
                    End If
                    '7.cashinhand substract
                    cash.subtractcashinhand(com.fetch_company, txtPAmt.Text, con1, trans)
                    '8. cash transaction insert
                    If Trn_Type = "" Then
                        ' The cash transaction stores 0 in the third argument and the paid amount
                        ' in the fourth. Its reference is "pa" or "op" joined to lblid.
                        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString, 0, txtPAmt.Text.Trim, "pa" & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-Purchase Account", txtfyear.Text.Trim, con1, trans)
                    Else
                        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString, 0, txtPAmt.Text.Trim, "op" & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-Other Payment Account", txtfyear.Text.Trim, con1, trans)
                    End If
                End If
                ' Only the cash-through-bank modes reduce the stored bank balance and add a bank
                ' transaction; the cheque modes (rb2, rb5) do neither.
                If rb3.Checked = True Or rb6.Checked = True Then
                    bank.redusebankbalance(txtbank.Text.Trim, txtbranch.Text.Trim, txtaccno.Text.Trim, txtamt.Text.Trim, con1, trans)
                    If Trn_Type = "" Then
                        bank.addTransation(CStr(bank.generate_Trasaction_Id(con1, trans)), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text.Trim, txtamt.Text.Trim, 0, 0, "pa" & lblid.Text, cbosuper.Text.Trim.ToUpper & "-Purchase by cash through bank", txtfyear.Text.Trim, con1, trans)
                    Else
                        bank.addTransation(CStr(bank.generate_Trasaction_Id(con1, trans)), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text.Trim, txtamt.Text.Trim, 0, 0, "op" & lblid.Text, cbosuper.Text.Trim.ToUpper & "-Other Payments by cash through bank", txtfyear.Text.Trim, con1, trans)
                    End If
                End If
                ' The commit comes only after every step. The form refresh below runs after it, so
                ' an exception there reaches the Catch with the transaction already finished.
                trans.Commit()
                con1.Close()
                MsgBox("Payment added sucessfully to the database", MsgBoxStyle.Information, "Purchase Accounts")

                clear1()
                fetchdetails()
                ' A new id is generated after clearing, so the next payment on the form does not
                ' reuse the saved one.
                lblid.Text = op.gen_id()
                'Receipt Show Based On Trn_Type
                If Trn_Type = "" Then
                    txtRctAmt.Text = "0.00"
                    lblRctAmt.Visible = False
                    txtRctAmt.Visible = False
                Else
                    ' For other payments the receipt amount is shown. For debtors the totals are
                    ' recomputed: a total of 500 and paid 200 give a balance and grand total of
                    ' 700.
                    txtRctAmt.Text = GetRctAmount()
                    lblRctAmt.Visible = True
                    txtRctAmt.Visible = True
                    If CheckIsDebtor = True Then
                        txttotalamt.Text = GetActualAmt()
                        txtBalance.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                        txtGtotal.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                    End If
                End If
            Else
                ' A step returned something other than 1, so everything is rolled back without a
                ' message to the user.
                trans.Rollback()
                con1.Close()
            End If
        Catch ex As Exception
            ' A committed or rolled-back SqlTransaction has no Connection. This guard therefore
            ' skips Rollback when the failure came after commit, for example in fetchdetails, or
            ' when trans still holds a finished transaction from an earlier click.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
