' Modifies a saved dealer payment on the purchase accounts form when the Modify button is pressed.
' It checks the user's modify right, asks for confirmation and validates the fields for the chosen
' payment mode: rb1 cash, rb2 cheque, rb3 cash through bank, or rb4 both, with rb5 or rb6 as its
' cheque or bank-cash variant. It then rewrites the payment inside one SqlTransaction on con1. It
' updates or inserts the bank detail row, updates the purchase account row, recomputes the
' dealer's sundry balance, gives back the old cash and bank amounts, and posts the new cash, bank
' and other-expense entries before committing. Each stage runs only when the one before returned
' 1, through i, j and k. Trn_Type picks "pa" keys and purchase texts when empty, and "op" keys and
' other-payment texts otherwise.
Imports System.Data.SqlClient
Partial Public Class purchaseaccounts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every stage runs in this handler. Only SqlException is caught; it closes the form and shows
    ''' login. Any other exception leaves the handler unhandled.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        Try
            ' aucamt is the bank-side amount written to the bank detail rows. It is set from the
            ' mode at the block that also sets paymentamt.
            Dim aucamt As Double
            Dim company As String = Nothing
            Dim paymentamt As Double
            Dim cashtrans, bankstate As Integer
            ' 1 marks a cheque payment (rb2, or rb4 with rb5) and 0 a non-cheque one. It is stored
            ' with both the bank detail row and the purchase account row.
            Dim bankTypeId As Integer = 0
            ' i, j and k chain the stages. The purchase account update needs i = 1, the sundry
            ' update needs j = 1, and the postings and commit need k = 1.
            Dim i, j, k As Integer
            Dim imagediffrence As Integer
            ' The right is checked before the confirmation prompt, so a user without it is never
            ' asked.
            If (User.Right_To_Mod_Trn = False) Then
                MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
                Return
            End If
            If (MsgBox("Do you want to modify data?", MsgBoxStyle.YesNo, "Purchase Accounts") = MsgBoxResult.Yes) Then
                ' The dealer name is required for every mode, because it forms part of every
                ' record key built below, such as "pa" + upper-cased dealer + id.
                If (cbosuper.Text.Trim = "") Then
                    MsgBox("Please enter the dealer's name!", MsgBoxStyle.Information, "Dealer")
                    cbosuper.Focus()
                    Exit Sub
                ElseIf (rb1.Checked = True) Then
                    ' The old cash part of this payment (txtmodpamt) is added back to the cash
                    ' balance, because that cash returns to hand when the payment is rewritten. A
                    ' blank field counts as 0.
                    Dim cashinhandpaid As Double
                    Dim cashinhand1 As DataTable
                    If (txtmodpamt.Text.Trim = "") Then
                        cashinhandpaid = 0
                    Else
                        cashinhandpaid = Val(txtmodpamt.Text.Trim)
                    End If
                    cashinhand1 = New DataTable
                    ' The balance is read fresh from the database for the current company and
                    ' shown rounded. Row 0 must exist, or the indexer throws.
                    cashinhand1 = cash.getcashinhand(com.fetch_company)
                    txtcashbal.Text = Math.Round(cashinhand1.Rows(0)(0))

                    txtPAmt.Enabled = True
                    If (txtPAmt.Text.Trim = "") Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtPAmt.Focus()
                        Exit Sub
                    ElseIf (IsNumeric(txtPAmt.Text.Trim) = False) Then
                        MsgBox("Please enter the amount properly!", MsgBoxStyle.Information)
                        txtPAmt.Text = ""
                        txtPAmt.Focus()
                        Exit Sub
                    ElseIf (Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text) + cashinhandpaid) Then
                        MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                        txtPAmt.Text = ""
                        txtPAmt.Focus()
                        Exit Sub
                    End If
                ElseIf (rb2.Checked = True) Then
                    If (txtbank.Text.Trim = "") Then
                        MsgBox("Please select the bank!", MsgBoxStyle.Information)
                        txtbank.Focus()
                        Exit Sub
                    ElseIf (txtbranch.Text.Trim = "") Then
                        MsgBox("please select the branch!", MsgBoxStyle.Information)
                        txtbranch.Focus()
                        Exit Sub
                    ElseIf (txtaccno.Text.Trim = "") Then
                        MsgBox("Please select the account no!", MsgBoxStyle.Information)
                        txtaccno.Focus()
                        Exit Sub
                    ElseIf (txtcno.Text.Trim = "") Or (txtcno.Text.Trim = "nill") Then
                        MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                        txtcno.Focus()
                        Exit Sub
                    ElseIf (txtamt.Text.Trim = "") Or (IsNumeric(txtamt.Text.Trim) = False) Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtamt.Focus()
                        Exit Sub
                    End If
                ElseIf (rb3.Checked = True) Then
                    If (txtbank.Text.Trim = "") Then
                        MsgBox("Please select the bank!", MsgBoxStyle.Information)
                        txtbank.Focus()
                        Exit Sub
                    ElseIf (txtbranch.Text.Trim = "") Then
                        MsgBox("please select the branch!", MsgBoxStyle.Information)
                        txtbranch.Focus()
                        Exit Sub
                    ElseIf (txtaccno.Text.Trim = "") Then
                        MsgBox("Please select the account no!", MsgBoxStyle.Information)
                        txtaccno.Focus()
                        Exit Sub
                    ElseIf (txtamt.Text.Trim = "") Or (IsNumeric(txtamt.Text.Trim) = False) Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtamt.Focus()
                        Exit Sub
                    ElseIf (Val(txtamt.Text.Trim) > Val(txtcbal.Text.Trim) + txtmodchamt.Text.Trim) Then
                        MsgBox("Paid amount should be less than bank balance!", MsgBoxStyle.Information)
                        txtamt.Text = ""
                        txtamt.Focus()
                        Exit Sub
                    End If
                ElseIf (rb5.Checked = True) Then
                    Dim cashinhandpaid As Double
                    Dim cashinhand1 As DataTable
                    If (txtmodpamt.Text.Trim = "") Then
                        cashinhandpaid = 0
                    Else
                        cashinhandpaid = Val(txtmodpamt.Text.Trim)
                    End If
                    cashinhand1 = New DataTable
                    cashinhand1 = cash.getcashinhand(com.fetch_company)
                    txtcashbal.Text = Math.Round(cashinhand1.Rows(0)(0))

                    If (txtbank.Text.Trim = "") Then
                        MsgBox("Please select the bank!", MsgBoxStyle.Information)
                        txtbank.Focus()
                        Exit Sub
                    ElseIf (txtbranch.Text.Trim = "") Then
                        MsgBox("please select the branch!", MsgBoxStyle.Information)
                        txtbranch.Focus()
                        Exit Sub
                    ElseIf (txtaccno.Text.Trim = "") Then
                        MsgBox("Please select the account no!", MsgBoxStyle.Information)
                        txtaccno.Focus()
                        Exit Sub
                    ElseIf (txtamt.Text.Trim = "") Or (IsNumeric(txtamt.Text.Trim) = False) Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtamt.Focus()
                        Exit Sub
                    ElseIf (txtcno.Text.Trim = "") Or (txtcno.Text.Trim = "nill") Then
                        MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                        txtcno.Focus()
                        Exit Sub
                    ElseIf (txtPAmt.Text.Trim = "") Or (IsNumeric(txtPAmt.Text.Trim) = False) Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtPAmt.Focus()
                        Exit Sub
                    ElseIf (Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) + cashinhandpaid) Then
                        MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                        txtPAmt.Text = ""
                        txtPAmt.Focus()
                        Exit Sub
                    End If
                ElseIf (rb6.Checked = True) Then
                    Dim cashinhandpaid As Double
                    Dim cashinhand1 As DataTable
                    If (txtmodpamt.Text.Trim = "") Then
                        cashinhandpaid = 0
                    Else
                        cashinhandpaid = Val(txtmodpamt.Text.Trim)
                    End If
                    cashinhand1 = New DataTable
                    cashinhand1 = cash.getcashinhand(com.fetch_company)
                    txtcashbal.Text = Math.Round(cashinhand1.Rows(0)(0))

                    If (txtbank.Text.Trim = "") Then
                        MsgBox("Please select the bank!", MsgBoxStyle.Information)
                        txtbank.Focus()
                        Exit Sub
                    ElseIf (txtbranch.Text.Trim = "") Then
                        MsgBox("please select the branch!", MsgBoxStyle.Information)
                        txtbranch.Focus()
                        Exit Sub
                    ElseIf (txtaccno.Text.Trim = "") Then
                        MsgBox("Please select the account no!", MsgBoxStyle.Information)
                        txtaccno.Focus()
                        Exit Sub
                    ElseIf (txtamt.Text.Trim = "") Or (IsNumeric(txtamt.Text.Trim) = False) Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtamt.Focus()
                        Exit Sub
                    ElseIf (txtPAmt.Text.Trim = "") Or (IsNumeric(txtPAmt.Text.Trim) = False) Then
                        MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                        txtPAmt.Focus()
                        Exit Sub
                    ElseIf (Val(txtamt.Text.Trim) > Val(txtcbal.Text.Trim)) Then
                        MsgBox("Paid amount should be less than bank balance!", MsgBoxStyle.Information)
                        txtamt.Text = ""
                        txtamt.Focus()
                        Exit Sub
                    ElseIf (Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) + cashinhandpaid) Then
                        MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                        txtPAmt.Text = ""
                        txtPAmt.Focus()
                        Exit Sub
                    End If
                End If
                ' company is the mode text stored in the purchase account row by
                ' updatepurchaseaccount. rb5 and rb6 leave it as "Both" only when rb4 is also
                ' checked.
                If (rb1.Checked = True) Then
                    company = "Cash"
                    bankTypeId = 0
                End If
                If (rb2.Checked = True) Then
                    company = "Checque thru bank"
                    bankTypeId = 1
                End If
                If (rb3.Checked = True) Then
                    company = "Cash thru bank"
                    bankTypeId = 0
                End If
                If (rb4.Checked = True) Then
                    company = "Both"
                    If (rb5.Checked = True) Then
                        bankTypeId = 1
                    Else
                        bankTypeId = 0
                    End If
                End If
                ' Overdraft rule for cheque and bank-cash payments, based on the credit and debit
                ' totals before this payment. The payment is refused when debit minus credit is
                ' 800000 or more. With credit 100000 and debit 900000 the difference is -800000,
                ' and the payment is stopped.
                If (rb2.Checked = True Or rb3.Checked = True) Then
                    Dim od, credit, debit As Double
                    debit = bank.fetchdebitamountduplicate()
                    credit = bank.fetchcreditamountduplicate()
                    od = credit - debit
                    If od < 0 Then
                        If -od >= 800000 Then
                            MsgBox("Your OD limit is 800000 only", MsgBoxStyle.Information, "Bank_Details")
                            Return
                        End If
                    End If
                End If

                Dim dt6 As New DataTable
                ' The balance of the selected bank, branch and account is fetched for every mode.
                ' An empty result raises IndexOutOfRangeException on Rows(0), and the balance is
                ' then taken as 0.
                dt6 = bank.getbal_dupe(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper)
                Try

                    txtcbal.Text = dt6.Rows(0)(0)
                Catch ex As IndexOutOfRangeException
                    txtcbal.Text = 0
                End Try
                ' This check runs for all modes. When txtamt is empty, Val gives 0, so a cash-only
                ' payment passes unless txtmodchamt is negative.
                If (Val(txtamt.Text) > Val(txtcbal.Text) + Val(txtmodchamt.Text)) Then
                    MsgBox("No Sufficient amount in Bank!")
                    Exit Sub
                End If
                ' From here on, every write uses con1 and trans. The early exits below close con1
                ' before any commit, so the transaction's pending writes are not kept.
                con1.Open()
                trans = con1.BeginTransaction
                ' For the bank-cash modes, the account's state flag is set through changebankstate
                ' when checkbankstate returns 0.
                If (rb3.Checked = True Or rb6.Checked = True) Then
                    bankstate = bank.checkbankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                    If (bankstate = 0) Then
                        bank.changebankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                    End If
                End If
                ' This bankstate marks bank-cash modes with 1. Bank modes are recomputed before
                ' the bank detail write, and rb1 sets its own value.
                If (rb3.Checked = True) Then
                    bankstate = 1
                ElseIf (rb6.Checked = True) Then
                    bankstate = 1
                Else
                    bankstate = 0
                End If
                ' The amounts are split by mode. Cash only sends nothing to the bank side, both
                ' modes carry both amounts, and bank-only modes carry no cash.
                If (rb1.Checked = True) Then
                    aucamt = 0
                    paymentamt = Val(txtPAmt.Text.Trim)
                ElseIf (rb4.Checked = True) Then
                    aucamt = Val(txtamt.Text.Trim)
                    paymentamt = Val(txtPAmt.Text.Trim)
                Else
                    aucamt = Val(txtamt.Text.Trim)
                    paymentamt = 0
                End If
                ' For modes that move cash, the company's cash state flag is set through
                ' changecashstate when checkcashstate returns 0.
                If (rb1.Checked = True Or rb4.Checked = True) Then
                    cashtrans = cash.checkcashstate(com.fetch_company, con1, trans)
                    If (cashtrans = 0) Then
                        cash.changecashstate(com.fetch_company, con1, trans)
                    End If
                End If

                If (rb2.Checked = True Or rb5.Checked = True) Then
                    ' A cheque number that duplication_check_dup reports as "Exist" for this bank
                    ' stops the modify. The dealer is asked for another number.
                    If bank.duplication_check_dup(txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, CInt(lblid.Text.Trim), con1, trans) = "Exist" Then
                        MsgBox("Cheque Already Entered", MsgBoxStyle.Information, "Purchase Account")
                        txtcno.Text = ""
                        txtcno.Focus()
                        con1.Close()
                        Exit Sub
                    End If
                End If

                ' Runs for every mode. A cheque that getcancelstate marks "True" for this bank
                ' blocks the change.
                If (bank.getcancelstate(txtbank.Text.Trim, txtcno.Text.Trim, con1, trans) = "True") Then
                    MsgBox("Cancelled cheque No can't be modified!", MsgBoxStyle.Information)
                    txtcno.Text = ""
                    txtcno.Focus()
                    con1.Close()
                    Exit Sub
                End If

                ' The cancel state is changed for this payment's reference key. Example: dealer
                ' "abc" and lblid 12 give "paABC12", or "opABC12" when Trn_Type is set.
                If (Trn_Type = "") Then
                    bank.changecancelstate("pa" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, con1, trans)
                Else
                    bank.changecancelstate("op" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, con1, trans)
                End If

                Dim flag As Integer = 1
                If flag > 0 Then
                    If (rb2.Checked = True Or rb3.Checked = True Or rb4.Checked = True) Then
                        ' Trace: with rb3, none of rb5, rb6 or rb2 holds, so bankstate ends as 0.
                        ' Only rb6 leaves it at 1.
                        If (rb5.Checked = True) Then
                            bankstate = 0
                        ElseIf (rb6.Checked = True) Then
                            bankstate = 1
                        ElseIf rb2.Checked Then
                            bankstate = 0
                        Else
                            bankstate = 0
                        End If
                        ' The comparisons here are exact strings: "exist" in lower case. The
                        ' cheque check above compares with "Exist".
                        Dim duplicate As String = bank.duplication_check_pid(CInt(lblid.Text.Trim), con1, trans)
                        If Trn_Type = "" Then
                            If duplicate = "exist" Then
                                ' An existing bank detail row for this purchase id is updated in
                                ' place. Otherwise a new row is inserted with the same reference
                                ' key and the "Debit" type.
                                i = bank.update_bank_details_purchseAccount_pid("pa" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), cbosuper.Text.Trim.ToUpper + "-Purchase Accounts", aucamt, "Debit", CInt(lblid.Text.Trim), txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, bankstate, bankTypeId, CDate(dtpchdate.Value.ToShortDateString), txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim, txtfyear.Text.Trim, con1, trans)
                            Else
                                i = bank.insertdetailsordinary_dup("pa" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), cbosuper.Text.Trim.ToUpper + "-Purchase Accounts", aucamt, "Debit", txtbank.Text.Trim.ToUpper, CDate(dtpchdate.Value.ToShortDateString), txtcno.Text.Trim, 1, "False", bankstate, bankTypeId, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim, "Purchase", lblid.Text, txtfyear.Text.Trim, 0, con1, trans)
                            End If
                        Else
                            If duplicate = "exist" Then
                                i = bank.update_bank_details_purchseAccount_pid("op" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), cbosuper.Text.Trim.ToUpper + "-Other Payment Accounts", aucamt, "Debit", CInt(lblid.Text.Trim), txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, bankstate, bankTypeId, CDate(dtpchdate.Value.ToShortDateString), txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim, txtfyear.Text.Trim, con1, trans)
                            Else
                                i = bank.insertdetailsordinary_dup("op" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), cbosuper.Text.Trim.ToUpper + "-Other Payment Accounts", aucamt, "Debit", txtbank.Text.Trim.ToUpper, CDate(dtpchdate.Value.ToShortDateString), txtcno.Text.Trim, 1, "False", bankstate, bankTypeId, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim, "Other Payments Accounts", lblid.Text, txtfyear.Text.Trim, 0, con1, trans)
                            End If
                        End If
                    Else
                        ' Cash-only payments have no bank detail row here, so i is set to 1 to let
                        ' the chain go on. The rb1 block below then sets i again.
                        i = 1
                    End If

                End If
                ' For cash-only payments, a row is written through
                ' update_bank_details_orig_purchse1 or insertdetailsoriginalPA with aucamt 0 and
                ' bankstate 1. Which one runs depends on duplication_orign1 for this id.
                If (rb1.Checked = True) Then
                    bankstate = 1
                    If (txtcheque.Text.Trim <> "nill" Or txtcheque.Text.Trim <> "") Then
                        Dim originalpaymentamount As String
                        originalpaymentamount = duplication_orign1(CInt(lblid.Text.Trim))
                        If Trn_Type = "" Then
                            If originalpaymentamount = "exist" Then
                                i = update_bank_details_orig_purchse1("pa" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), cbosuper.Text.Trim.ToUpper + "-Purchase Accounts", aucamt, "Debit", CInt(lblid.Text.Trim), txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, bankstate, bankTypeId, CDate(dtpchdate.Value.ToShortDateString), txtbranch.Text.Trim, txtaccno.Text.Trim, txtfyear.Text.Trim)
                            Else
                                i = bank.insertdetailsoriginalPA("pa" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), cbosuper.Text.Trim.ToUpper + "-Purchase Accounts", aucamt, "Debit", txtbank.Text.Trim.ToUpper, txtcno.Text.Trim, CDate(dtpchdate.Value.ToShortDateString), 1, "False", bankstate, bankTypeId, CInt(lblid.Text), txtbranch.Text.Trim, txtaccno.Text.Trim, "Purchase", txtfyear.Text.Trim, con1, trans)
                            End If
                        Else
                            If originalpaymentamount = "exist" Then
                                i = update_bank_details_orig_purchse1("op" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), cbosuper.Text.Trim.ToUpper + "-Other Payment Accounts", aucamt, "Debit", CInt(lblid.Text.Trim), txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, bankstate, bankTypeId, CDate(dtpchdate.Value.ToShortDateString), txtbranch.Text.Trim, txtaccno.Text.Trim, txtfyear.Text.Trim)
                            Else
                                i = bank.insertdetailsoriginalPA("op" & cbosuper.Text.Trim.ToUpper & lblid.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), cbosuper.Text.Trim.ToUpper + "-Other Payments Accounts", aucamt, "Debit", txtbank.Text.Trim.ToUpper, txtcno.Text.Trim, CDate(dtpchdate.Value.ToShortDateString), 1, "False", bankstate, bankTypeId, CInt(lblid.Text), txtbranch.Text.Trim, txtaccno.Text.Trim, "Other Payments Accounts", txtfyear.Text.Trim, con1, trans)
                            End If
                        End If
                    End If
                End If
                If (i = 1) Then
                    ' The purchase account row is keyed by lblno, not lblid. It receives the mode
                    ' text, both amounts, the cheque data and the bank type.
                    j = pa.updatepurchaseaccount(CInt(lblno.Text.Trim()), company, Val(txtamt.Text.Trim), txtcno.Text.Trim, CDate(dtpchdate.Value.ToShortDateString), Val(txtPAmt.Text.Trim), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, bankTypeId, CDate(dtpPaydate.Text.Trim), con1, trans)
                End If

                If (j = 1) Then
                    If Trn_Type = "" Then
                        ' For purchases, the creditor balance is read back through
                        ' getbalancepurchaseaccounts and written again with
                        ' modifysundrydetailswithoutid.
                        Dim originalbalo As Double = sun.getbalancepurchaseaccounts(cbosuper.Text.Trim.ToUpper, "Creditor", con1, trans)
                        k = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, originalbalo, "Creditor", con1, trans)
                    Else
                        If CheckIsDebtor = False Then
                            Dim bal As Double = sun.getbalancepurchaseaccounts(cbosuper.Text.Trim.ToUpper, "Pmt_Creditor", con1, trans)
                            ' Example: Pmt_Creditor balance 10000, total 4000, cash 1000 and bank
                            ' 2000 give a stored balance of 3000.
                            k = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, bal - Val(txttotalamt.Text) - Val(txtPAmt.Text) - Val(txtamt.Text), "Pmt_Creditor", con1, trans)
                        Else
                            ' Example: sales-side Rct_Debtor balance 5000 plus the absolute
                            ' purchase-side balance of -2000 gives 7000.
                            Dim bal As Double = sun.getbalancesalesaccounts(cbosuper.Text.Trim.ToUpper, "Rct_Debtor", con1, trans)
                            bal += Math.Abs(sun.getbalancepurchaseaccounts(cbosuper.Text.Trim.ToUpper, "Rct_Debtor", con1, trans))
                            k = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, bal, "Rct_Debtor", con1, trans)
                        End If
                    End If
                End If
                If (k = 1) Then
                    ' chequestate is the text "True" or "False" from getchequestatus for this
                    ' cheque. It decides whether old expense rows are removed or modified.
                    Dim chequestate As String = bank.getchequestatus(txtbank.Text.Trim, txtbranch.Text.Trim, txtaccno.Text.Trim, txtcno.Text.Trim, con1, trans)
                    If Trn_Type = "" Then
                        ' When there was an old cash part and the cheque is "False", the old
                        ' expense report rows keyed by prefix + dealer + lblno are removed before
                        ' the new ones are inserted.
                        If (txtmodpamt.Text.Trim <> 0 And chequestate = "False") Then
                            imagediffrence = oe.deleteotherexpreport("pa" + cbosuper.Text.Trim.ToUpper + lblno.Text.Trim, con1, trans)
                        End If
                        If (txtcheque.Text = "nill") And (txtmodacno.Text <> "") And chequestate = "False" Then
                            imagediffrence = oe.deleteotherexpreport("pa" + cbosuper.Text.Trim.ToUpper + lblno.Text.Trim, con1, trans)
                        End If
                        If (txtcheque.Text.Trim <> "nill") And chequestate = "True" Then
                            imagediffrence = oe.modifyotherexpenseswithidordinary("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), CDbl(txtPAmt.Text.Trim), cbosuper.Text.Trim.ToUpper + "-Purchase Account through bank Cash(both)", "Debit", "Purchase", txtoeid.Text.Trim, con1, trans)
                        End If
                        If (rb1.Checked = True) Then
                            ' For cash-only payments, the expense row holds the sum of both amount
                            ' boxes. With txtamt empty, that is just the cash amount.
                            imagediffrence = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), Val(txtPAmt.Text.Trim) + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper + "-Purchase Account by cash", "Debit", "Purchase", CInt(lblid.Text.Trim), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                        If (rb3.Checked = True) Then
                            imagediffrence = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), Val(txtPAmt.Text.Trim) + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper + "-Purchase Account through bank(Cash)", "Debit", "Purchase", lblid.Text.Trim(), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                        ' For rb5, only the cash part goes to the expense row, and only when the
                        ' cheque is "False".
                        If (rb5.Checked = True And chequestate = "False") Then
                            imagediffrence = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), Val(txtPAmt.Text.Trim), cbosuper.Text.Trim.ToUpper + "-Purchase Account through bank Cash(both) ", "Debit", "Purchase", lblid.Text.Trim, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                        If (rb6.Checked = True) Then
                            imagediffrence = oe.insertotherexpenseswithidduplicate("pa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), Val(txtPAmt.Text.Trim) + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper + "-Purchase Account by cash(both)", "Debit", "Purchase", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                        'addition
                        If (txtmodpamt.Text.Trim <> 0) Then
                            ' The old cash part goes back into cash in hand, and its cash
                            ' transaction, found by "pa" + lblid, is deleted. Example: old 2000
                            ' returned and new 1500 taken give a net change of +500.
                            cash.addcashinhand(com.fetch_companyTrans(con1, trans), CDbl(txtmodpamt.Text.Trim), con1, trans)
                            cash.deletecashtrans(cash.getcashid("pa" & lblid.Text.Trim, con1, trans), con1, trans)
                        End If
                        'subtraction
                        If rb1.Checked = True Or rb4.Checked = True Then
                            ' The new cash amount is taken from cash in hand and logged as a cash
                            ' transaction under the same "pa" + lblid reference, so a later modify
                            ' can find and reverse it.
                            cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), CDbl(txtPAmt.Text), con1, trans)
                            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), CDate(dtpPaydate.Value.ToShortDateString), 0, CDbl(txtPAmt.Text.Trim), "pa" & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper + "-Purchase Account", txtfyear.Text.Trim, con1, trans)
                        End If
                        ' When the old payment had no cheque and had a bank amount, that amount
                        ' goes back to the old account (txtmodacno) and the old bank transaction
                        ' for this reference is deleted.
                        If (txtcheque.Text = "nill") And txtmodchamt.Text <> 0 Then
                            bank.addbankbalance(txtmodacno.Text.Trim, CDbl(txtmodchamt.Text.Trim))
                            bank.deletetrans("pa" & lblid.Text, con1, trans)
                        End If
                    Else
                        ' Mirrors the purchase branch with "op" keys and other-payment texts.
                        If (txtmodpamt.Text.Trim <> 0 And chequestate = "False") Then
                            imagediffrence = oe.deleteotherexpreport("op" + cbosuper.Text.Trim.ToUpper + lblno.Text.Trim, con1, trans)
                        End If
                        If (txtcheque.Text = "nill") And (txtmodacno.Text <> "") And chequestate = "False" Then
                            imagediffrence = oe.deleteotherexpreport("op" + cbosuper.Text.Trim.ToUpper + lblno.Text.Trim, con1, trans)
                        End If
                        If (txtcheque.Text.Trim <> "nill") And chequestate = "True" Then
                            imagediffrence = oe.modifyotherexpenseswithidordinary("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), CDbl(txtPAmt.Text.Trim), cbosuper.Text.Trim.ToUpper + "-Other Payments Account through bank Cash(both)", "Debit", "Other Payments Accounts", txtoeid.Text.Trim, con1, trans)
                        End If
                        If (rb1.Checked = True) Then
                            imagediffrence = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), Val(txtPAmt.Text.Trim) + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper + "-Other Payment Account by cash", "Debit", "Other Payments Accounts", CInt(lblid.Text.Trim), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                        If (rb3.Checked = True) Then
                            imagediffrence = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), Val(txtPAmt.Text.Trim) + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper + "-Other Payment Account through bank(Cash)", "Debit", "Other Payments Accounts", CInt(lblid.Text.Trim), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                        If (rb5.Checked = True And chequestate = "False") Then
                            imagediffrence = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), Val(txtPAmt.Text.Trim), cbosuper.Text.Trim.ToUpper + "-Other Payment Account through bank Cash(both) ", "Debit", "Other Payments Accounts", CInt(lblid.Text.Trim), "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                        If (rb6.Checked = True) Then
                            imagediffrence = oe.insertotherexpenseswithidduplicate("op" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, CDate(dtpPaydate.Value.ToShortDateString), Val(txtPAmt.Text.Trim) + Val(txtamt.Text.Trim), cbosuper.Text.Trim.ToUpper + "-Other Payment by cash(both)", "Debit", "Other Payments Accounts", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                        'addition
                        If (txtmodpamt.Text.Trim <> 0) Then
                            cash.addcashinhand(com.fetch_companyTrans(con1, trans), CDbl(txtmodpamt.Text.Trim), con1, trans)
                            ' Here the cash transaction id is checked before the delete, so a
                            ' payment with no earlier cash transaction skips it.
                            Dim addcash As String = cash.getcashid("op" & lblid.Text.Trim, con1, trans)
                            If (addcash <> Nothing) Then
                                cash.deletecashtrans(addcash, con1, trans)
                            End If
                        End If
                        'subtraction
                        If rb1.Checked = True Or rb4.Checked = True Then
                            cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), CDbl(txtPAmt.Text), con1, trans)
                            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), CDate(dtpPaydate.Value.ToShortDateString), 0, CDbl(txtPAmt.Text.Trim), "op" & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper + "-Other Payment Account", txtfyear.Text.Trim, con1, trans)
                        End If
                        If (txtcheque.Text = "nill") And txtmodchamt.Text <> 0 Then
                            bank.addbankbalance(txtmodacno.Text.Trim, CDbl(txtmodchamt.Text.Trim))
                            bank.deletetrans("op" & lblid.Text, con1, trans)
                        End If
                    End If
                    ' For the bank-cash modes, the bank amount is taken from the selected account
                    ' and a bank transaction is recorded under prefix + lblid. The amount goes in
                    ' the first of the three amount arguments.
                    If (rb3.Checked = True Or rb6.Checked = True) Then
                        imagediffrence = bank.redusebankbalance(txtbank.Text, txtbranch.Text, txtaccno.Text, CDbl(txtamt.Text.Trim), con1, trans)
                        If Trn_Type = "" Then
                            bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, CDate(dtpPaydate.Value.ToShortDateString), txtaccno.Text, CDbl(txtamt.Text), 0, 0, "pa" & lblid.Text.Trim, cbosuper.Text.Trim + "-Purchase Account,Cash through bank", txtfyear.Text.Trim, con1, trans)
                        Else
                            bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, CDate(dtpPaydate.Value.ToShortDateString), txtaccno.Text, CDbl(txtamt.Text), 0, 0, "op" & lblid.Text.Trim, cbosuper.Text.Trim + "-Other Payment Account,Cash through bank", txtfyear.Text.Trim, con1, trans)
                        End If

                    End If

                    ' These totals fields are shown again before the form is reset.
                    txtGtotal.Visible = True
                    Label19.Visible = True
                    Label12.Visible = True
                    txtBAmt.Visible = True

                    ' The commit happens only when k = 1. Every write above since BeginTransaction
                    ' becomes permanent together.
                    trans.Commit()
                    con1.Close()
                    MsgBox("Payment modified sucessfully to the database", MsgBoxStyle.Information, "Purchase Accounts")
                    btnmodify.Enabled = False
                    ' The form is cleared, set back to cash mode and reloaded through
                    ' fetchdetails, so the shown balances come from the committed data.
                    Call clear1()
                    rb1.Checked = True
                    Call fetchdetails()
                    If Trn_Type <> "" Then
                        ' For other payments, the receipt amount is shown. For a debtor, the total
                        ' is replaced by GetActualAmt, and the balance and grand total become
                        ' total plus paid: example 3000 + 500 = 3500.
                        txtRctAmt.Text = GetRctAmount()
                        lblRctAmt.Visible = True
                        txtRctAmt.Visible = True
                        If CheckIsDebtor Then
                            txttotalamt.Text = GetActualAmt()
                            txtBalance.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                            txtGtotal.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                        End If
                    Else
                        txtRctAmt.Text = "0.00"
                        lblRctAmt.Visible = False
                        txtRctAmt.Visible = False
                    End If
                    ' lblid is replaced by op.gen_id after the reload, so it no longer holds the
                    ' id of the payment just modified.
                    lblid.Text = op.gen_id
                Else
                    ' Reached when any stage returned something other than 1. Nothing is committed
                    ' in that case.
                    MsgBox("Failed to modify data", MsgBoxStyle.Information, "Purchase Accounts")
                End If
            End If
        Catch ex As SqlException
            ' Any SQL error in the handler closes this form and returns the user to the login
            ' form.
            Me.Close()
            login.Show()
        End Try
    End Sub
End Class
