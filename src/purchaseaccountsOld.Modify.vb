' Handles the Modify button on the purchase/other-payment form. It checks the user's right to
' modify and asks for confirmation. It then validates the fields for the payment mode picked by
' rb1–rb6, using GoTo step2 as the only way past validation. After that it opens con1 with a
' single transaction trans and rewrites, in order, the bank entries, the purchase account row, the
' party's sundry balance, the expense-report entries, cash in hand and the bank balance. It
' commits only when each stage returns 1. Trn_Type decides the key prefix and wording throughout:
' empty gives "pa" and Purchase Accounts, anything else gives "op" and Other Payment Accounts.
Imports System.Data.SqlClient
Partial Public Class purchaseaccountsOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The result flags j, i and k form a chain: bank entry, then purchase account row, then sundry
    ''' balance. Each stage runs only when the one before it returned 1. The ledger, cash and bank
    ''' writes and the Commit happen only when k is 1; otherwise the "Failed to modify data" message
    ''' is shown.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        Try
            ' The permission check comes before the confirmation prompt, so a user without the
            ' right never sees the prompt and nothing is read or written.
            If (User.Right_To_Mod_Trn = False) Then
                MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' e1 receives the return values of the expense-report and bank-balance calls further
            ' down; no branch is decided on it.
            Dim e1 As Integer
            ' Answering No skips the whole body, so the form and the database are left exactly as
            ' they were.
            If MsgBox("Do you want to modify data?", MsgBoxStyle.YesNo, "Purchase Accounts") = MsgBoxResult.Yes Then
                If cbosuper.Text.Trim = "" Then
                    MsgBox("Please enter the dealer's name!", MsgBoxStyle.Information, "Dealer")
                    cbosuper.Focus()
                    Exit Sub
                End If
                ' Cash mode. Every failing check shows a message, sets focus and falls through to
                ' the Exit Sub after the If chain; only the final Else reaches step2.
                If rb1.Checked = True Then
                    ' res is the amount in txtmodpamt, which is added to the available cash below.
                    ' A blank box counts as zero.
                    Dim res As Double
                    If txtmodpamt.Text.Trim = "" Then
                        res = 0
                    Else
                        res = Val(txtmodpamt.Text.Trim)
                    End If
                    Dim cbb As New DataTable
                    ' The cash balance is re-read from the company's cash in hand at click time
                    ' rather than trusting what the box showed. Rows(0) expects the query to
                    ' return at least one row.
                    cbb = cash.getcashinhand(com.fetch_company)
                    ' The balance is rounded to a whole number before it is shown and compared, so
                    ' fractional cash is not counted toward the limit.
                    txtcashbal.Text = Math.Round(cbb.Rows(0)(0))
                    txtPAmt.Enabled = True
                    If txtPAmt.Text.Trim = "" Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtPAmt.Focus()
                    ElseIf IsNumeric(txtPAmt.Text.Trim) = False Then
                        MsgBox("Please enter the amount properly!", MsgBoxStyle.Information)
                        txtPAmt.Text = ""
                        txtPAmt.Focus()

                    ElseIf Val(txtPAmt.Text.Trim) > (Val(txtcashbal.Text) + res) Then
                        MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                        txtPAmt.Text = ""
                        txtPAmt.Focus()

                    Else
                        GoTo step2
                    End If
                    Exit Sub
                ElseIf rb2.Checked = True Then
                    If txtbank.Text.Trim = "" Then
                        MsgBox("Please select the bank!", MsgBoxStyle.Information)
                        txtbank.Focus()
                    ElseIf txtbranch.Text.Trim = "" Then
                        MsgBox("please select the branch!", MsgBoxStyle.Information)
                        txtbranch.Focus()
                    ElseIf txtaccno.Text.Trim = "" Then
                        MsgBox("Please select the account no!", MsgBoxStyle.Information)
                        txtaccno.Focus()
                    ElseIf txtcno.Text.Trim = "" Or txtcno.Text.Trim = "nill" Then
                        MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                        txtcno.Focus()
                    ElseIf txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtamt.Focus()
                    Else
                        GoTo step2
                    End If
                    Exit Sub
                ElseIf rb3.Checked = True Then
                    If txtbank.Text.Trim = "" Then
                        MsgBox("Please select the bank!", MsgBoxStyle.Information)
                        txtbank.Focus()
                    ElseIf txtbranch.Text.Trim = "" Then
                        MsgBox("please select the branch!", MsgBoxStyle.Information)
                        txtbranch.Focus()
                    ElseIf txtaccno.Text.Trim = "" Then
                        MsgBox("Please select the account no!", MsgBoxStyle.Information)
                        txtaccno.Focus()
                    ElseIf txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtamt.Focus()
                    ElseIf Val(txtamt.Text.Trim) > Val(txtcbal.Text.Trim) + txtmodchamt.Text.Trim Then
                        MsgBox("Paid amount should be less than bank balance!", MsgBoxStyle.Information)
                        txtamt.Text = ""
                        txtamt.Focus()
                    Else
                        GoTo step2
                    End If
                    Exit Sub
                ElseIf rb5.Checked = True Then
                    Dim res As Double
                    If txtmodpamt.Text.Trim = "" Then
                        res = 0
                    Else
                        res = Val(txtmodpamt.Text.Trim)
                    End If
                    Dim cbb As New DataTable
                    cbb = cash.getcashinhand(com.fetch_company)
                    ' As in cash mode, the balance is refreshed and rounded before it is compared.
                    txtcashbal.Text = Math.Round(cbb.Rows(0)(0))
                    If txtbank.Text.Trim = "" Then
                        MsgBox("Please select the bank!", MsgBoxStyle.Information)
                        txtbank.Focus()
                    ElseIf txtbranch.Text.Trim = "" Then
                        MsgBox("please select the branch!", MsgBoxStyle.Information)
                        txtbranch.Focus()
                    ElseIf txtaccno.Text.Trim = "" Then
                        MsgBox("Please select the account no!", MsgBoxStyle.Information)
                        txtaccno.Focus()
                    ElseIf txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtamt.Focus()
                    ElseIf txtcno.Text.Trim = "" Or txtcno.Text.Trim = "nill" Then
                        MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                        txtcno.Focus()
                    ElseIf txtPAmt.Text.Trim = "" Or IsNumeric(txtPAmt.Text.Trim) = False Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtPAmt.Focus()
                    ElseIf Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) + res Then
                        MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                        txtPAmt.Text = ""
                        txtPAmt.Focus()
                    Else
                        GoTo step2
                    End If
                    Exit Sub
                ElseIf rb6.Checked = True Then
                    Dim res As Double
                    If txtmodpamt.Text.Trim = "" Then
                        res = 0
                    Else
                        res = Val(txtmodpamt.Text.Trim)
                    End If
                    Dim cbb As New DataTable
                    cbb = cash.getcashinhand(com.fetch_company)
                    txtcashbal.Text = Math.Round(cbb.Rows(0)(0))
                    If txtbank.Text.Trim = "" Then
                        MsgBox("Please select the bank!", MsgBoxStyle.Information)
                        txtbank.Focus()
                    ElseIf txtbranch.Text.Trim = "" Then
                        MsgBox("please select the branch!", MsgBoxStyle.Information)
                        txtbranch.Focus()
                    ElseIf txtaccno.Text.Trim = "" Then
                        MsgBox("Please select the account no!", MsgBoxStyle.Information)
                        txtaccno.Focus()
                    ElseIf txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtamt.Focus()
                    ElseIf txtPAmt.Text.Trim = "" Or IsNumeric(txtPAmt.Text.Trim) = False Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtPAmt.Focus()
                    ElseIf Val(txtamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
                        MsgBox("Paid amount should be less than bank balance!", MsgBoxStyle.Information)
                        txtamt.Text = ""
                        txtamt.Focus()
                    ElseIf Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) + res Then
                        MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                        txtPAmt.Text = ""
                        txtPAmt.Focus()
                    Else
                        GoTo step2
                    End If
                    Exit Sub
                End If
' step2 is reached from any successful validation branch. It is also reached directly when none of
' rb1, rb2, rb3, rb5 or rb6 is checked, since that case skips the If chain.
step2:
                ' pauid is the payment-method label saved on the purchase account row. paymode is
                ' 1 for cheque-based payments and 0 otherwise, and is passed to every bank entry
                ' and the row update.
                Dim pauid As String
                Dim paymode As Integer
                If rb1.Checked = True Then
                    pauid = "Cash"
                    paymode = 0
                End If
                If rb2.Checked = True Then
                    pauid = "Checque thru bank"
                    paymode = 1
                End If
                If rb3.Checked = True Then
                    pauid = "Cash thru bank"
                    paymode = 0
                End If
                ' In the "Both" mode the cheque flag comes from rb5: rb5 gives paymode 1, anything
                ' else gives 0.
                If rb4.Checked = True Then
                    pauid = "Both"
                    If rb5.Checked = True Then
                        paymode = 1
                    Else
                        paymode = 0
                    End If
                End If
                ' The overdraft limit applies only to the pure cheque and cash-through-bank modes.
                If rb2.Checked = True Or rb3.Checked = True Then
                    Dim db As Double
                    Dim cr As Double
                    Dim bal1 As Double
                    ' Both totals come from calls that take no bank, branch or account arguments,
                    ' so bal1 is computed from whatever totals those methods return.
                    db = (bank.fetchdebitamountduplicate())
                    cr = (bank.fetchcreditamountduplicate())
                    bal1 = cr - db
                    ' bal1 is credits minus debits. It is rejected when the account is overdrawn
                    ' by 800000 or more. For example, credits 100000 and debits 950000 give
                    ' -850000, which is rejected.
                    If -bal1 >= 800000 Then
                        MsgBox("Your OD limit is 800000 only", MsgBoxStyle.Information, "Bank_Details")
                        Exit Sub
                    End If
                End If
                Dim bt1 As New DataTable
                Dim ch1 As Integer
                Dim mamtcr As Double
                Dim mamtdr As Double
                Dim crmode As Integer
                ' The bank balance is re-read for the uppercased bank, branch and account. When
                ' the query returns no rows, Rows(0) throws IndexOutOfRangeException and the
                ' balance is taken as 0.
                bt1 = bank.getbal_dupe(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper)
                Try
                    txtcbal.Text = bt1.Rows(0)(0)
                Catch ex As IndexOutOfRangeException
                    txtcbal.Text = 0
                End Try
                ' This check runs for every mode, cash included. Val reads a blank txtamt as 0, so
                ' a cash-only edit passes as long as the bank balance plus txtmodchamt is not
                ' negative. Example: a balance of 10000 with txtmodchamt 3000 allows 12000 and
                ' rejects 14000.
                If Val(txtamt.Text) > Val(txtcbal.Text) + Val(txtmodchamt.Text) Then
                    MsgBox("No Sufficient amount in Bank!")
                    Exit Sub
                End If
                'purchased account
                Dim i, j, k As Integer
                ' Every write from here on is passed con1 and trans. Nothing written through them
                ' is kept unless the flow reaches trans.Commit; the exits below close the
                ' connection without committing.
                con1.Open()
                trans = con1.BeginTransaction
                ' Only the modes that draw money from the bank (rb3, rb6) touch the bank state.
                ' changebankstate is called only when checkbankstate returns 0.
                If rb3.Checked = True Or rb6.Checked = True Then
                    ch1 = bank.checkbankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper(), con1, trans)
                    If ch1 = 0 Then
                        bank.changebankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper(), con1, trans)
                    End If
                End If
                ' crmode starts at 1 for rb3 and rb6 and 0 otherwise. It is reassigned before the
                ' bank entry and again for cash mode, so each write sees its own value.
                If rb3.Checked = True Then
                    crmode = 1 'mcramt
                ElseIf rb6.Checked = True Then
                    crmode = 1 'mcramt
                Else
                    crmode = 0
                End If
                ' mamtdr is the amount passed as the bank debit. Cash mode debits 0. "Both" debits
                ' txtamt and also takes txtPAmt into mamtcr, e.g. txtamt 4000 and txtPAmt 1000
                ' give 4000 and 1000. Every other mode debits txtamt.
                If rb1.Checked = True Then
                    mamtdr = 0
                    mamtcr = Val(txtPAmt.Text.Trim) 'mcramt
                ElseIf rb4.Checked = True Then
                    mamtdr = Val(txtamt.Text.Trim)
                    mamtcr = (Val(txtPAmt.Text.Trim))
                Else
                    mamtdr = Val(txtamt.Text.Trim)
                    mamtcr = 0
                End If
                ' The cash state is checked and changed only for modes with a cash part, rb1 and
                ' rb4, and uses the company from com.fetch_company.
                If rb1.Checked = True Or rb4.Checked = True Then
                    ch1 = cash.checkcashstate(com.fetch_company, con1, trans)
                    If ch1 = 0 Then
                        cash.changecashstate(com.fetch_company, con1, trans)
                    End If
                End If
                Dim flag As Integer = 1 'DUPLICATE CHEQ NO
                ' The duplicate-cheque check runs only for rb2 and rb5. The result "Exist" stops
                ' the edit, clears the cheque box and closes the connection.
                If rb2.Checked = True Or rb5.Checked = True Then
                    Dim duplicate1 As String = bank.duplication_check_dup(txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, lblid.Text.Trim, con1, trans)
                    If duplicate1 = "Exist" Then
                        MsgBox("Cheque Already Entered", MsgBoxStyle.Information, "Purchase Account")
                        txtcno.Text = ""
                        txtcno.Focus()
                        con1.Close()
                        Exit Sub
                    End If
                End If
                'CHECK IF CHEQ NO IS CANCELLED
                Dim cancelstate As String
                ' The cancel-state lookup runs for every mode, using the unmodified bank name and
                ' cheque number. A result of exactly "True" stops the edit; any other value
                ' updates the cancel state for this record.
                cancelstate = bank.getcancelstate(txtbank.Text.Trim, txtcno.Text.Trim, con1, trans)
                If cancelstate = "True" Then
                    MsgBox("Cancelled cheque No can't be modified!", MsgBoxStyle.Information)
                    txtcno.Text = ""
                    txtcno.Focus()
                    con1.Close()
                    Exit Sub
                Else
                    ' Record keys are the prefix, the trimmed uppercased dealer name and lblid.
                    ' For example, dealer "abc" with id "12" gives "paABC12", or "opABC12" when
                    ' Trn_Type is set.
                    If Trn_Type = "" Then
                        bank.changecancelstate("pa" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, con1, trans)
                    Else
                        bank.changecancelstate("op" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, con1, trans)
                    End If
                End If
                Dim pdidres As String
                ' stk is fixed at 1, so the block always runs.
                Dim stk As Integer = 1
                If stk > 0 Then

                    ' Bank entries are written only for rb2, rb3 and rb4. Here crmode becomes 1
                    ' only when rb6 is checked and 0 in every other case.
                    If rb2.Checked = True Or rb3.Checked = True Or rb4.Checked = True Then
                        If rb5.Checked = True Then
                            crmode = 0
                        ElseIf rb6.Checked = True Then
                            crmode = 1
                        ElseIf rb2.Checked = True Then
                            crmode = 0
                        Else
                            crmode = 0
                        End If
                        ' The exact lowercase result "exist" means a bank entry for this id
                        ' already exists and is updated; any other result inserts a new one.
                        pdidres = bank.duplication_check_pid(lblid.Text.Trim, con1, trans)
                        If Trn_Type = "" Then
                            If pdidres = "exist" Then
                                j = bank.update_bank_details_purchseAccount_pid("pa" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-" & "Purchase Accounts", mamtdr, "Debit", lblid.Text.Trim, txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, crmode, paymode, dtpchdate.Value.ToShortDateString, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim, txtfyear.Text.Trim, con1, trans)
                            Else
                                j = bank.insertdetailsordinary_dup("pa" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-" & "Purchase Accounts", mamtdr, "Debit", txtbank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString, txtcno.Text.Trim, 1, "False", crmode, paymode, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim, "Purchase", lblid.Text, txtfyear.Text.Trim, 0, con1, trans)
                            End If
                        Else 'other payment acc
                            If pdidres = "exist" Then
                                j = bank.update_bank_details_purchseAccount_pid("op" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-" & "Other Payment Accounts", mamtdr, "Debit", lblid.Text.Trim, txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, crmode, paymode, dtpchdate.Value.ToShortDateString, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim, txtfyear.Text.Trim, con1, trans)
                            Else
                                j = bank.insertdetailsordinary_dup("op" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-" & "Other Payment Accounts", mamtdr, "Debit", txtbank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString, txtcno.Text.Trim, 1, "False", crmode, paymode, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim, "Other Payments Accounts", lblid.Text, txtfyear.Text.Trim, 0, con1, trans)
                            End If
                        End If
                    Else
                        ' Modes without a bank entry still set j to 1, so the purchase account row
                        ' is updated anyway.
                        j = 1
                    End If

                End If

                'NEW PART
                If rb1.Checked = True Then
                    ' Cash mode forces crmode to 1. The duplication_orign1 and
                    ' update_bank_details_orig_purchse1 calls here take no con1 or trans
                    ' arguments, unlike bank.insertdetailsoriginalPA beside them.
                    crmode = 1
                    If txtcheque.Text.Trim() <> "nill" Or txtcheque.Text.Trim() <> "" Then
                        Dim dup As String
                        dup = duplication_orign1(lblid.Text.Trim())
                        If Trn_Type = "" Then
                            If dup = "exist" Then
                                'SEARCH FOR CHEQUE NO
                                j = update_bank_details_orig_purchse1("pa" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-" & "Purchase Accounts", mamtdr, "Debit", lblid.Text.Trim, txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, crmode, paymode, dtpchdate.Value.ToShortDateString, txtbranch.Text.Trim, txtaccno.Text.Trim, txtfyear.Text.Trim)
                            Else
                                'ENTIRE ENTRY
                                j = bank.insertdetailsoriginalPA("pa" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-" & "Purchase Accounts", mamtdr, "Debit", txtbank.Text.Trim.ToUpper, txtcno.Text.Trim, dtpchdate.Value.ToShortDateString, 1, "False", crmode, paymode, lblid.Text, txtbranch.Text.Trim, txtaccno.Text.Trim, "Purchase", txtfyear.Text.Trim, con1, trans)

                            End If
                        Else
                            ' Same update-or-insert choice as the "pa" branch, with the "op" key
                            ' prefix and Other Payment wording.
                            If dup = "exist" Then
                                'SEARCH FOR CHEQUE NO
                                j = update_bank_details_orig_purchse1("op" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-" & "Other Payment Accounts", mamtdr, "Debit", lblid.Text.Trim, txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, crmode, paymode, dtpchdate.Value.ToShortDateString, txtbranch.Text.Trim, txtaccno.Text.Trim, txtfyear.Text.Trim)
                            Else
                                'ENTIRE ENTRY
                                j = bank.insertdetailsoriginalPA("op" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-" & "Other Payments Accounts", mamtdr, "Debit", txtbank.Text.Trim.ToUpper, txtcno.Text.Trim, dtpchdate.Value.ToShortDateString, 1, "False", crmode, paymode, lblid.Text, txtbranch.Text.Trim, txtaccno.Text.Trim, "Other Payments Accounts", txtfyear.Text.Trim, con1, trans)

                            End If

                        End If
                    End If
                End If
                ' The purchase account row, identified by lblno, is rewritten only when the bank
                ' stage reported 1. It receives the method label, both amounts through Val, the
                ' cheque details and paymode.
                If j = 1 Then
                    i = pa.updatepurchaseaccount(lblno.Text.Trim, pauid, Val(txtamt.Text.Trim), txtcno.Text.Trim, dtpchdate.Value.ToShortDateString, Val(txtPAmt.Text.Trim), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, paymode, dtpPaydate.Text.Trim, con1, trans)
                End If
                ' The party's running balance is recalculated only after the purchase row update
                ' succeeds. The party type depends on Trn_Type and CheckIsDebtor.
                If i = 1 Then
                    If Trn_Type = "" Then
                        Dim purchaseamt1 As Double = sun.getbalancepurchaseaccounts(cbosuper.Text.Trim.ToUpper, "Creditor", con1, trans)
                        k = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, purchaseamt1, "Creditor", con1, trans)
                    Else
                        ' For a payment creditor, the stored balance is reduced by the total, cash
                        ' and bank amounts. Example: 10000 − 2000 − 500 − 1500 = 6000.
                        If CheckIsDebtor = False Then
                            Dim purchaseamt1 As Double = sun.getbalancepurchaseaccounts(cbosuper.Text.Trim.ToUpper, "Pmt_Creditor", con1, trans)
                            k = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, purchaseamt1 - Val(txttotalamt.Text) - Val(txtPAmt.Text) - Val(txtamt.Text), "Pmt_Creditor", con1, trans)
                        Else
                            ' For a debtor, the sales-side balance is added to the absolute
                            ' purchase-side balance. Example: 3000 and −700 give 3700.
                            Dim rcamt As Double = sun.getbalancesalesaccounts(cbosuper.Text.Trim.ToUpper, "Rct_Debtor", con1, trans)
                            rcamt = rcamt + Math.Abs(sun.getbalancepurchaseaccounts(cbosuper.Text.Trim.ToUpper, "Rct_Debtor", con1, trans))
                            k = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, rcamt, "Rct_Debtor", con1, trans)
                        End If
                    End If

                End If


                ' stst is the cheque status as the string "True" or "False". Together with
                ' txtcheque, txtmodpamt and txtmodacno, it decides whether the earlier
                ' expense-report entry is deleted, modified or left alone.
                If k = 1 Then
                    '------------------------------------------
                    Dim stst As String
                    stst = bank.getchequestatus(txtbank.Text.Trim, txtbranch.Text.Trim, txtaccno.Text.Trim, txtcno.Text.Trim, con1, trans)
                    If Trn_Type = "" Then

                        ' Expense-report keys use lblno, while the cash and bank transaction keys
                        ' below use lblid, so the two must stay consistent with how each record
                        ' was first saved.
                        If txtmodpamt.Text.Trim <> 0 And stst = "False" Then
                            e1 = oe.deleteotherexpreport("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, con1, trans)
                        End If
                        If txtcheque.Text = "nill" And txtmodacno.Text <> "" And stst = "False" Then 'for only cash
                            e1 = oe.deleteotherexpreport("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, con1, trans)
                        End If
                        ' A cheque that is still active (status "True") has its expense entry
                        ' modified in place, located by txtoeid, instead of being deleted.
                        If txtcheque.Text.Trim <> "nill" And stst = "True" Then
                            e1 = oe.modifyotherexpenseswithidordinary("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, txtPAmt.Text.Trim, cbosuper.Text.Trim.ToUpper & "-" & "Purchase Account through bank Cash(both)", "Debit", "Purchase", txtoeid.Text.Trim, con1, trans) 'ok
                        End If
                        ' A new expense entry is written for the chosen mode. Its id is "ca"
                        ' followed by generate_otherexp_Id, generated on the same transaction.
                        ' Cash and rb3 record txtPAmt plus txtamt.
                        If rb1.Checked = True Then
                            e1 = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, Val(txtPAmt.Text.Trim()) + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & "-" & "Purchase Account by cash", "Debit", "Purchase", lblid.Text.Trim(), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                        If rb3.Checked = True Then
                            e1 = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, Val(txtPAmt.Text.Trim()) + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & "-" & "Purchase Account through bank(Cash)", "Debit", "Purchase", lblid.Text.Trim(), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans) 'ok
                        End If
                        ' rb5 records only the cash part, and only when the cheque status is
                        ' "False".
                        If rb5.Checked = True And stst = "False" Then
                            e1 = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, Val(txtPAmt.Text.Trim()), cbosuper.Text.Trim.ToUpper & "-" & "Purchase Account through bank Cash(both) ", "Debit", "Purchase", lblid.Text.Trim(), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans) 'ok
                        End If
                        ' rb6 passes 0 where the other modes pass lblid.
                        If rb6.Checked = True Then
                            e1 = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, Val(txtPAmt.Text.Trim()) + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & "-" & "Purchase Account by cash(both)", "Debit", "Purchase", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                        ' The cash in txtmodpamt is put back before the new amount is taken out.
                        ' Example: cash 5000, old 2000, new 1500 gives 5000 → 7000 → 5500. The old
                        ' cash transaction keyed "pa" plus lblid is deleted.
                        If txtmodpamt.Text.Trim <> 0 Then
                            cash.addcashinhand(com.fetch_companyTrans(con1, trans), txtmodpamt.Text.Trim, con1, trans)
                            cash.deletecashtrans(cash.getcashid("pa" & lblid.Text.Trim, con1, trans), con1, trans)
                        End If
                        ' The new cash amount is subtracted and logged as a fresh cash transaction
                        ' under the same key, using an id generated on the transaction.
                        If rb1.Checked = True Or rb4.Checked = True Then
                            cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), txtPAmt.Text, con1, trans)
                            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString, 0, (txtPAmt.Text.Trim), "pa" & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-" & "Purchase Account", txtfyear.Text.Trim, con1, trans)
                        End If
                        ' A cash-only record (txtcheque "nill") with a nonzero txtmodchamt has
                        ' that amount added back to the account in txtmodacno, and its bank
                        ' transaction is deleted.
                        If txtcheque.Text = "nill" And txtmodchamt.Text <> 0 Then
                            bank.addbankbalance(txtmodacno.Text.Trim(), txtmodchamt.Text.Trim)
                            bank.deletetrans("pa" & lblid.Text, con1, trans)
                        End If
                    Else
                        ' This mirrors the "pa" branch with the "op" prefix and Other Payment
                        ' wording.
                        If txtmodpamt.Text.Trim <> 0 And stst = "False" Then
                            e1 = oe.deleteotherexpreport("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, con1, trans)
                        End If
                        If txtcheque.Text = "nill" And txtmodacno.Text <> "" And stst = "False" Then
                            e1 = oe.deleteotherexpreport("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, con1, trans)
                        End If
                        If txtcheque.Text.Trim <> "nill" And stst = "True" Then
                            e1 = oe.modifyotherexpenseswithidordinary("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, txtPAmt.Text.Trim, cbosuper.Text.Trim.ToUpper & "-" & "Other Payments Account through bank Cash(both)", "Debit", "Other Payments Accounts", txtoeid.Text.Trim, con1, trans) 'ok
                        End If
                        If rb1.Checked = True Then
                            e1 = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, Val(txtPAmt.Text.Trim()) + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & "-" & "Other Payment Account by cash", "Debit", "Other Payments Accounts", lblid.Text.Trim(), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                        If rb3.Checked = True Then
                            e1 = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, Val(txtPAmt.Text.Trim()) + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & "-" & "Other Payment Account through bank(Cash)", "Debit", "Other Payments Accounts", lblid.Text.Trim(), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans) 'ok
                        End If
                        If rb5.Checked = True And stst = "False" Then
                            e1 = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, Val(txtPAmt.Text.Trim), cbosuper.Text.Trim.ToUpper & "-" & "Other Payment Account through bank Cash(both) ", "Debit", "Other Payments Accounts", lblid.Text.Trim(), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans) 'ok
                        End If
                        If rb6.Checked = True Then
                            e1 = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, Val(txtPAmt.Text.Trim()) + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper & "-" & "Other Payment by cash(both)", "Debit", "Other Payments Accounts", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                        If txtmodpamt.Text.Trim <> 0 Then
                            cash.addcashinhand(com.fetch_companyTrans(con1, trans), txtmodpamt.Text.Trim, con1, trans)
                            Dim cashid As String = cash.getcashid("op" & lblid.Text.Trim, con1, trans)
                            ' For a String, comparing with Nothing also matches the empty string,
                            ' so the delete is skipped when getcashid returns either one.
                            If cashid <> Nothing Then
                                cash.deletecashtrans(cashid, con1, trans)
                            End If
                        End If
                        If rb1.Checked = True Or rb4.Checked = True Then
                            cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), txtPAmt.Text, con1, trans)
                            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString, 0, (txtPAmt.Text.Trim), "op" & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-" & "Other Payment Account", txtfyear.Text.Trim, con1, trans)
                        End If
                        If txtcheque.Text = "nill" And txtmodchamt.Text <> 0 Then
                            bank.addbankbalance(txtmodacno.Text.Trim(), txtmodchamt.Text.Trim)
                            bank.deletetrans("op" & lblid.Text, con1, trans)
                        End If
                    End If


                    ' rb3 and rb6 take txtamt off the bank balance and log a bank transaction.
                    ' CDbl would throw on non-numeric text, but both modes passed IsNumeric during
                    ' validation.
                    If rb3.Checked = True Or rb6.Checked = True Then
                        e1 = bank.redusebankbalance(txtbank.Text, txtbranch.Text, txtaccno.Text, CDbl(txtamt.Text.Trim), con1, trans)
                        If Trn_Type = "" Then
                            bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text, CDbl(txtamt.Text), 0, 0, "pa" & lblid.Text.Trim, cbosuper.Text.Trim & "-" & "Purchase Account,Cash through bank", txtfyear.Text.Trim, con1, trans)
                        Else
                            bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text, CDbl(txtamt.Text), 0, 0, "op" & lblid.Text.Trim, cbosuper.Text.Trim & "-" & "Other Payment Account,Cash through bank", txtfyear.Text.Trim, con1, trans)
                        End If
                    End If
                    ' These controls are made visible just before the commit, so they stay hidden
                    ' if the flow ends early.
                    txtGtotal.Visible = True
                    Label19.Visible = True
                    Label12.Visible = True
                    txtBAmt.Visible = True
                    ' This commit is the single point where every write made on trans is kept.
                    trans.Commit()
                    con1.Close()
                    MsgBox("Payment modified sucessfully to the database", MsgBoxStyle.Information, "Purchase Accounts")
                    ' After saving, the button is disabled and clear1, rb1 and fetchdetails reset
                    ' the form to cash mode with fresh data.
                    btnmodify.Enabled = False
                    clear1()
                    rb1.Checked = True
                    fetchdetails()
                    ' The receipt amount is shown only for other-payment entries. For a debtor,
                    ' the balance and grand total are both recomputed as the actual amount plus
                    ' the paid amount.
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
                        txtRctAmt.Text = "0.00"
                        lblRctAmt.Visible = False
                        txtRctAmt.Visible = False
                    End If
                    ' A fresh id from op.gen_id replaces lblid, so the next entry on the form does
                    ' not reuse the id that was just modified.
                    lblid.Text = op.gen_id
                Else
                    MsgBox("Failed to modify data", MsgBoxStyle.Information, "Purchase Accounts")
                End If
            End If

        Catch ex As SqlException
            ' Only SqlException is caught. It closes this form and shows the login form; other
            ' exception types are not handled here.
            Me.Close()
            login.Show()
        End Try
    End Sub

End Class
