' Handles the Modify and Delete buttons of the receipt form. Both work against a stored receipt
' and undo or redo its effect on cash in hand, bank balances, cash and bank transaction rows and
' expense report rows. Both open the shared con1 connection and store a SqlTransaction in the
' shared trans field, then commit, or roll back on failure. Modify validates the form according to
' the receipt mode radio buttons, rewrites the payment row, reverses the old cash and bank
' postings and posts the new ones. Delete removes the payment row and reverses its bank and cash
' effects.
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class Receipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Modify needs the Right_To_Mod_Trn permission. It then checks the required fields, derives
    ''' the mode, the amounts and the cheque status from the radio buttons, and performs every
    ''' database step inside one transaction.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        Dim paymentmode As Integer
        Dim modeofreceipt As String
        If User.Right_To_Mod_Trn = False Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
        Else
            ' The validation chain depends on which button is checked: rb1 is cash, rb2 is cheque
            ' through bank, rb3 is cash through bank, and rb4 is both, with rb5 or rb6 as its
            ' sub-choice. Each failed check shows a message, focuses the field and falls through
            ' to Exit Sub. Each passing branch jumps to label a.
            If cbostation.Text.Trim = "" Then
                MsgBox("Please select the station!")
                cbostation.Focus()
            ElseIf rb1.Checked = True Then
                If txtPayment.Text.Trim = "" Then
                    MsgBox("Please enter the amount!")
                    txtPayment.Focus()
                Else
                    GoTo a
                End If
            ElseIf rb2.Checked = True Then
                If txtcamt.Text.Trim = "" Then
                    MsgBox("Please enter the cheque amount!")
                    txtcamt.Focus()
                ElseIf txttobank.Text.Trim = "" Then
                    MsgBox("Please select the bank!")
                    txttobank.Focus()
                ElseIf cbobranch.Text.Trim = "" Then
                    MsgBox("Please select the branch!")
                    cbobranch.Focus()
                ElseIf txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the accno!")
                    txtaccno.Focus()
                ElseIf txtbank.Text.Trim = "" Then
                    MsgBox("Please enter the bank name!")
                    txtbank.Focus()
                ElseIf txtcno.Text.Trim = "" Or txtcno.Text.Trim = "Nil" Then
                    MsgBox("Please enter the cheque no!")
                    txtcno.Focus()
                Else
                    GoTo a
                End If
            ElseIf rb3.Checked = True Then
                ' Cash through bank needs the bank details but no cheque number.
                If txtcamt.Text.Trim = "" Then
                    MsgBox("Please enter the cheque amount!")
                    txtcamt.Focus()
                ElseIf txttobank.Text.Trim = "" Then
                    MsgBox("Please select the bank!")
                    txttobank.Focus()
                ElseIf cbobranch.Text.Trim = "" Then
                    MsgBox("Please select the branch!")
                    cbobranch.Focus()
                ElseIf txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the accno!")
                    txtaccno.Focus()
                ElseIf txtbank.Text.Trim = "" Then
                    MsgBox("Please enter the bank name!")
                    txtbank.Focus()
                Else
                    GoTo a
                End If
            ElseIf rb4.Checked = True And rb5.Checked = True Then
                If txtcamt.Text.Trim = "" Then
                    MsgBox("Please enter the cheque amount!")
                    txtcamt.Focus()
                ElseIf txtPayment.Text.Trim = "" Then
                    MsgBox("Please enter the amount!")
                    txtPayment.Focus()
                ElseIf txttobank.Text.Trim = "" Then
                    MsgBox("Please select the bank!")
                    txttobank.Focus()
                ElseIf cbobranch.Text.Trim = "" Then
                    MsgBox("Please select the branch!")
                    cbobranch.Focus()
                ElseIf txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the accno!")
                    txtaccno.Focus()
                ElseIf txtbank.Text.Trim = "" Then
                    MsgBox("Please enter the bank name!")
                    txtbank.Focus()
                ElseIf txtcno.Text.Trim = "" Or txtcno.Text.Trim = "Nil" Then
                    MsgBox("Please enter the cheque no!")
                    txtcno.Focus()
                Else
                    GoTo a
                End If
            ElseIf rb4.Checked = True And rb6.Checked = True Then
                If txtcamt.Text.Trim = "" Then
                    MsgBox("Please enter the cheque amount!")
                    txtcamt.Focus()
                ElseIf txtPayment.Text.Trim = "" Then
                    MsgBox("Please enter the amount!")
                    txtPayment.Focus()
                ElseIf txttobank.Text.Trim = "" Then
                    MsgBox("Please select the bank!")
                    txttobank.Focus()
                ElseIf cbobranch.Text.Trim = "" Then
                    MsgBox("Please select the branch!")
                    cbobranch.Focus()
                ElseIf txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the accno!")
                    txtaccno.Focus()
                ElseIf txtbank.Text.Trim = "" Then
                    MsgBox("Please enter the bank name!")
                    txtbank.Focus()
                Else
                    GoTo a
                End If
            Else
                GoTo a
            End If
            ' Reached only after a validation message, because every branch that passes its checks
            ' leaves through GoTo a.
            Exit Sub
a:
            ' Maps the buttons to the stored receipt text and a payment mode flag. rb1 and rb3
            ' give 0, rb2 gives 1, and rb4 gives 1 with rb5 or 0 with rb6.
            If rb1.Checked = True Then
                modeofreceipt = "Cash"
                paymentmode = 0
            End If
            If rb2.Checked = True Then
                modeofreceipt = "Checque thru bank"
                paymentmode = 1
            End If
            If rb3.Checked = True Then
                modeofreceipt = "Cash thru bank"
                paymentmode = 0
            End If
            If rb4.Checked = True Then
                modeofreceipt = "Both"
                If rb5.Checked = True Then
                    paymentmode = 1
                Else
                    paymentmode = 0
                End If
            End If
            Dim camount As Double
            Dim paymentamt As Double
            ' Val reads the leading number and returns 0 for empty text. For example, rb4 with
            ' txtcamt "2000" and txtPayment "500" gives camount 2000 and paymentamt 500, while rb1
            ' with "500" gives paymentamt 500 and camount 0.
            If rb1.Checked = True Then
                camount = 0
                paymentamt = Val(txtPayment.Text.Trim)
            ElseIf rb4.Checked = True Then
                camount = Val(txtcamt.Text.Trim)
                paymentamt = Val(txtPayment.Text.Trim)
            Else
                paymentamt = 0
                camount = Val(txtcamt.Text.Trim)
            End If
            ' chstatus is 1 for the modes whose bank part counts as cash already in the bank (rb3,
            ' and rb4 with rb6). It is 0 otherwise.
            Dim chstatus As Integer
            If rb3.Checked = True Then
                chstatus = 1
            ElseIf rb6.Checked = True Then
                chstatus = 1
            Else
                chstatus = 0
            End If
            Dim rwaffected As Integer
            Dim rptexpeffect As Integer
            Dim bankstatechange As Integer
            Dim cashstatechange As Integer
            Dim checkcancel As Integer
            Dim bankupdated As Integer
            Try
                ' Opens the shared connection and begins a transaction on it. Every path below
                ' must close con1 before leaving.
                con1.Open()
                trans = con1.BeginTransaction

                '----128 bank begin
                If rb3.Checked = True Or rb6.Checked = True Then
                    ' For bank-cash modes, the bank state for the upper-cased bank, branch and
                    ' account is checked first, and changebankstate runs only when the check
                    ' returns 0.
                    bankstatechange = bank.checkbankstate(txttobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                    If bankstatechange = 0 Then
                        bank.changebankstate(txttobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                    End If
                End If
                '----128 bank end

                '----CASHSTATESTART
                If rb1.Checked = True Or rb4.Checked = True Then
                    ' Cash and "both" modes ensure the company's cash state in the same way before
                    ' any cash posting.
                    cashstatechange = cash.checkcashstate(fetch_company(), con1, trans)
                    If cashstatechange = 0 Then
                        cash.changecashstate(fetch_company(), con1, trans)
                    End If
                End If
                '----CASHSTATEEND


                If rb2.Checked = True Or rb5.Checked = True Then
                    Dim checkcheqnoeffect As Integer
                    Dim chkcancelcheque As String
                    ' Applies only to cheque receipts. A result of 1 means the cheque number is
                    ' already recorded for that bank, and the modify stops.
                    checkcheqnoeffect = duplication_check_origin1(txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, txtid.Text.Trim)
                    If checkcheqnoeffect = 1 Then
                        MsgBox("Cheque Number already entered!", MsgBoxStyle.Information)
                        ' Closing the connection here ends the open transaction without committing
                        ' it, so nothing from the bank or cash state steps above is kept.
                        con1.Close()
                        Exit Sub
                    Else
                        chkcancelcheque = getcancelstate(txttobank.Text.Trim, txtcno.Text.Trim)
                        ' getcancelstate returns text, and only the exact string "True" blocks the
                        ' change.
                        If chkcancelcheque = "True" Then
                            MsgBox("Cancelled cheque No can't be modified!", MsgBoxStyle.Information)
                            txtcno.Text = ""
                            txtcno.Focus()
                            con1.Close()
                            Exit Sub

                        End If
                    End If
                End If

                ' Rewrites the payment row, passing the cheque date as a short date string, the
                ' payment date as a DateTime, both amounts, the mode flags and two trailing zeros.
                ' All later postings run only if at least one row changed.
                rwaffected = modifypayment(txtid.Text.Trim, cbostation.Text.Trim, txtincharge.Text.Trim, txtbank.Text.Trim, modeofreceipt, txtcno.Text.Trim, dtpcdate.Value.ToShortDateString, dtpPaydate.Value, paymentamt, camount, txttobank.Text.Trim, txtaccno.Text.Trim, paymentmode, chstatus, cbobranch.Text.Trim, 0, 0)



                If rwaffected > 0 Then

                    Dim ooor As Integer
                    Dim rwaffectedchkdeposit As Integer
                    Dim status As String
                    Dim cleared As Integer

                    ' The cheque status text is compared against both "False"/"0" and "True"/"1",
                    ' so the checks below accept either a boolean or a numeric form.
                    status = getchequestatus(txttobank.Text.Trim, cbobranch.Text.Trim, txtaccno.Text.Trim, txtcno.Text.Trim)
                    ' And binds tighter than Or, so this delete runs when cash in hand is non-zero
                    ' and the status is "False", or whenever the status is "0".
                    If txtcinhand.Text.Trim <> 0 And status = "False" Or status = "0" Then
                        rptexpeffect = deleteotherexpreport(txtid.Text.Trim) 'if check is not cleare for submittxted exp then delete the exp report
                    End If
                    If txtcheque.Text.Trim = "Nil" And txt2.Text.Trim <> 0 And status = "False" Or status = "0" Then
                        rptexpeffect = deleteotherexpreport(txtid.Text.Trim) 'if check is not cleare for submittxted exp then delete the exp report and payment pass book
                    End If
                    ' A cleared cheque keeps its expense report row, which is rewritten in place
                    ' using the existing id in txtoeid instead of being deleted.
                    If txtcheque.Text.Trim <> "Nil" And status = "True" Or status = "1" Then
                        ooor = modifyotherexpenseswithidordinary(txtid.Text.Trim, dtpPaydate.Value.ToShortDateString, txtPayment.Text.Trim, "Amt given By" + txtincharge.Text.Trim.ToUpper + "cash", "Credit", "Receipt", txtoeid.Text.Trim)
                    End If
                    ' New expense report rows get an id formed from "ca" and generate_otherexp_Id,
                    ' and are tagged with the financial year from txtfyear.
                    If rb1.Checked = True Then
                        ooor = insertotherexpenseswithidordinary(txtid.Text.Trim, dtpPaydate.Value.ToShortDateString, txtPayment.Text.Trim, "Amt given By" + txtincharge.Text.Trim.ToUpper + "cash", "Credit", "Receipt", "ca" + generate_otherexp_Id(), txtfyear.Text.Trim)
                    End If
                    If rb3.Checked = True Then
                        ooor = insertotherexpenseswithidordinary(txtid.Text.Trim, dtpPaydate.Value.ToShortDateString, txtcamt.Text.Trim, "Amt given By" + txtincharge.Text.Trim.ToUpper + "(Cash through Bank)", "Credit", "Receipt", "ca" + generate_otherexp_Id(), txtfyear.Text.Trim)
                    End If
                    ' This insert runs only when rb5 is checked and status is "False" or "0".
                    If rb5.Checked = True And (status = "False" Or status = "0") Then
                        ooor = insertotherexpenseswithidordinary(txtid.Text.Trim, dtpPaydate.Value.ToShortDateString, txtPayment.Text.Trim, "Amt given By" + txtincharge.Text.Trim.ToUpper + "-cheque of amt" + txtcamt.Text.Trim + "dated on:" + dtpcdate.Value.ToShortDateString + "& Cash of amt:" + txtPayment.Text.Trim, "Credit", "Receipt", "ca" + generate_otherexp_Id(), txtfyear.Text.Trim)
                    End If
                    If rb6.Checked = True Then
                        ' The rb6 row records the combined total. For example, a cash amount of
                        ' 300 and a bank amount of 200 give 500.
                        ooor = insertotherexpenseswithidordinary(txtid.Text.Trim, dtpPaydate.Value.ToShortDateString, Val(txtPayment.Text.Trim) + Val(txtcamt.Text.Trim), "Amt given By " + txtincharge.Text.Trim.ToUpper + "(Bankcash & cash)", "Credit", "Receipt", "ca" + generate_otherexp_Id(), txtfyear.Text.Trim)
                    End If

                    '--delete cash transaction and cash in hand start
                    If (txtcinhand.Text.Trim <> 0) Then

                        ' txtcinhand holds the cash previously recorded for this receipt. That
                        ' amount is taken back out of cash in hand before the new cash amount is
                        ' added below.
                        cashstatechange = updatecashstatusfordelete(fetch_company(), txtcinhand.Text.Trim)

                        Dim cashtransid As String
                        cashtransid = getcashid(txtid.Text.Trim)

                        ' The cash transaction row is deleted only when getcashid found one. An
                        ' empty or missing id leaves cash transactions untouched.
                        If IsDBNull(cashtransid) Or cashtransid = "" Or cashtransid Is Nothing Then
                        Else
                            cleared = delete_cashtrans(cashtransid)
                        End If

                    End If
                    '--delete cash transaction and cash in hand end

                    If (txtcheque.Text.Trim = "Nil" And txt2.Text.Trim <> 0) Then
                        ' An entry with no cheque and a non-zero txt2 has its bank transaction
                        ' removed, and modifybalance takes that amount from the selected row's
                        ' bank, branch and account (txt1).
                        Dim transid As String
                        transid = gettransid(txtid.Text.Trim)
                        deletetrans(transid)
                        ' dgv1 must have a current row, and txt2 must be numeric for CDbl.
                        ' Otherwise an exception jumps to the Catch, which rolls back.
                        ooor = modifybalance(dgv1.CurrentRow.Cells("coltobank").Value, dgv1.CurrentRow.Cells("colbranch").Value, txt1.Text.Trim, CDbl(txt2.Text.Trim))
                    End If

                    '133-INSERT CASH TRANSACTION AND UPDATE CASH IN HAND---START

                    If rb1.Checked = True Then
                        'cashinhand
                        cashstatechange = updatecashstatus(fetch_company(), paymentamt)
                        ' Pure cash adds the new cash amount to cash in hand and records a cash
                        ' transaction that uses the station name in its description.
                        addcashtransaction(generate_cashTrasaction_Id(), dtpPaydate.Value.ToShortDateString, txtPayment.Text.Trim, 0, txtid.Text.Trim, cbostation.Text.Trim + "Receipt", txtfyear.Text.Trim)
                    End If

                    If rb3.Checked = True Then
                        'banktransaction & bank_balance
                        bankupdated = updatebalance(txttobank.Text.Trim, cbobranch.Text.Trim, txtaccno.Text.Trim, camount)
                        ' Cash through bank raises the account balance by camount and records a
                        ' bank transaction, with the amount in the second of the three amount
                        ' arguments.
                        addTransation(generate_Trasaction_Id, getBankId(txttobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper), txttobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text, 0, txtcamt.Text.Trim, 0, txtid.Text.Trim, cbostation.Text.Trim.ToUpper + "-Receipt as Cash", txtfyear.Text.Trim)
                    End If

                    If rb5.Checked = True Or rb6.Checked = True Then
                        'cashinhand
                        cashstatechange = updatecashstatus(fetch_company(), paymentamt)
                        ' Both rb5 and rb6 post their cash part to cash in hand. Only rb6 posts
                        ' its bank part below, and cheque amounts get no balance update in this
                        ' method.
                        addcashtransaction(generate_cashTrasaction_Id(), dtpPaydate.Value.ToShortDateString, txtPayment.Text.Trim, 0, txtid.Text.Trim, cbostation.Text.Trim.ToUpper + "Receipt", txtfyear.Text.Trim)
                    End If
                    If rb6.Checked = True Then
                        'banktransaction & bank_balance
                        bankupdated = updatebalance(txttobank.Text.Trim, cbobranch.Text.Trim, txtaccno.Text.Trim, camount)
                        addTransation(generate_Trasaction_Id, getBankId(txttobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper), txttobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text.Trim, 0, txtcamt.Text.Trim, 0, txtid.Text.Trim, cbostation.Text.Trim.ToUpper + "-Receipt as Cash", txtfyear.Text.Trim)
                    End If
                    '133-INSERT CASH TRANSACTION AND UPDATE CASH IN HAND---END


                    If rwaffected > 0 Then
                        ' After the commit, the grid is reloaded and the refresh handler resets
                        ' the form.
                        trans.Commit()
                        con1.Close()
                        MsgBox(" Payment details Modified successfully!", MsgBoxStyle.Information)
                        loadgrid()
                        btnrefresh_Click(sender, e)
                    Else
                        MsgBox("Failed  to modify!", MsgBoxStyle.Information)
                    End If
                Else
                    trans.Rollback()
                    con1.Close()
                    MsgBox("Failed  to modify!", MsgBoxStyle.Information)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                ' After a commit or rollback, SqlTransaction.Connection becomes Nothing. This test
                ' therefore skips a second rollback on a finished transaction.
                If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                    trans.Rollback()
                End If
                con1.Close()
                MsgBox("Failed..")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Delete needs the Right_To_Del_Trn permission and a Yes answer, and it runs all of its steps
    ''' in one transaction on con1.
    ''' </summary>
    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        If User.Right_To_Del_Trn = False Then
            MsgBox("You Have No Right To Delete Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Do you want to delete?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim netcashinhand As Double
            ' Deleting a receipt takes its cash back out of cash in hand, so the delete is refused
            ' when the cash amount exceeds the current balance. For example, with a balance of
            ' 1200, a receipt of 1500 is rejected.
            If Val(txtPayment.Text) > 0 Then
                Dim dt10 As New DataTable
                dt10 = cash.getcashinhand(com.fetch_company)
                ' The first cell of the getcashinhand result is rounded with Math.Round, which
                ' rounds halves to even, so 1200.5 becomes 1200.
                netcashinhand = Round(dt10.Rows(0).Item(0))
                If Val(txtPayment.Text.Trim) > Val(netcashinhand) Then
                    MsgBox("Negative cash balance!", MsgBoxStyle.Critical)
                    txtPayment.Text = ""
                    txtPayment.Focus()
                    Exit Sub
                End If
            End If
            If cbostation.Text = "" Then
                MsgBox("Please select the station!")
                cbostation.Focus()
            Else

                Dim CAMOUNT As Double
                Dim PAYMENTAMT As Double
                ' The amounts are derived exactly as in Modify, so the reversal uses the same
                ' split between the cheque amount and the cash amount.
                If rb1.Checked = True Then
                    CAMOUNT = 0
                    PAYMENTAMT = Val(txtPayment.Text.Trim)
                ElseIf rb4.Checked = True Then
                    CAMOUNT = Val(txtcamt.Text.Trim)
                    PAYMENTAMT = Val(txtPayment.Text.Trim)
                Else
                    PAYMENTAMT = 0
                    CAMOUNT = Val(txtcamt.Text.Trim)
                End If


                Dim chstatus As Integer
                If rb3.Checked = True Then
                    chstatus = 1
                ElseIf rb6.Checked = True Then
                    chstatus = 1
                Else
                    chstatus = 0
                End If

                Try
                    Dim paymntid As Integer
                    Dim recpexpeffect As Integer

                    Dim bankcredited As Integer
                    Dim netbalance As Integer
                    Dim tid As String
                    Dim deletransation As Integer
                    ' The connection and transaction are opened only after all validation, so
                    ' early exits above need no cleanup.
                    con1.Open()
                    trans = con1.BeginTransaction

                    '---delete cash transaction and cash in hand start
                    Dim cashstatechange As Integer
                    Dim cashtransid As String
                    Dim cleared As Integer
                    '---delete cash transaction and cash in hand end

                    paymntid = deletepayment(txtid.Text.Trim)
                    If paymntid > 0 Then
                        If rb2.Checked = True Or rb3.Checked = True Or rb4.Checked = True Then
                            recpexpeffect = deleteotherexpreport(txtid.Text.Trim)
                            ' Bank-related modes remove the expense report and pass both amounts
                            ' to updatebalance1 to reverse the bank side.
                            bankcredited = updatebalance1(txttobank.Text.Trim, cbobranch.Text, txtaccno.Text, CAMOUNT, PAYMENTAMT)
                            ' Failure to find or delete the bank transaction is swallowed, so a
                            ' receipt without one can still be deleted.
                            Try
                                tid = gettransid(txtid.Text.Trim)
                                deletransation = deletetrans(tid)
                            Catch ex As Exception

                            End Try
                        End If
                        ' rb4 runs both this block and the bank block above, so
                        ' deleteotherexpreport is called twice for a "both" receipt.
                        If rb1.Checked = True Or rb4.Checked = True Then
                            Dim updcash As Integer
                            recpexpeffect = deleteotherexpreport(txtid.Text.Trim)
                            ' The cash amount is taken back out of the company's cash in hand, and
                            ' the linked cash transaction row is removed.
                            updcash = updatecashstatusfordelete(com.fetch_company(), PAYMENTAMT)
                            '133-DELETE CASH TRANSACTION END---START
                            cashtransid = getcashid(txtid.Text)
                            cleared = delete_cashtrans(cashtransid)
                            '133-DELETE CASH TRANSACTION END---END
                        End If

                        If paymntid > 0 Then
                            trans.Commit()
                            con1.Close()
                            MsgBox("Payment details deleted successfully!", MsgBoxStyle.Information)
                            loadgrid()
                            btnrefresh_Click(sender, e)
                        End If
                    Else
                        trans.Rollback()
                        con1.Close()
                        MsgBox("Failed to delete!", MsgBoxStyle.Information)
                    End If
                Catch ex As Exception
                    ' This uses the same guard as Modify, so a rollback is attempted only while
                    ' the transaction is still live on its connection.
                    If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                        trans.Rollback()
                    End If
                    con1.Close()
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            Exit Sub
        End If
    End Sub
End Class
