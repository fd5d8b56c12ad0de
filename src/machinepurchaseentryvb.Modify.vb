' Handles the Modify button on the machine purchase form by rewriting an existing purchase, keyed
' by the purchase number in txtsearch. It checks the required fields, the payment mode and the
' amounts against cash and bank balances, and refuses to continue if a listed machine is stamped
' or a stock transfer exists. It then works through one chain of steps inside a single
' SqlTransaction on con1. The old stock and stamping rows are removed, the master is updated, the
' old details are deleted, the account is updated, and stamping and stock are inserted again.
' After that the bank, cash and creditor entries are adjusted. Each step runs only when the step
' before it reported success, and only the end of the chain commits. Rows in other tables that
' belong to this purchase are found by the key "mpu" plus the purchase number.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Partial Public Class machinepurchaseentryvb
    Inherits System.Windows.Forms.Form

#Region "btn_update_click"

    ''' <summary>
    ''' The checks run in this order: rights, required text fields, paid amount, the grid, then the
    ''' mode-specific checks. The first check that fails shows a message, focuses the control and
    ''' leaves before any database work starts. The grid loops stop at Rows.Count - 2, which skips
    ''' the trailing new-row placeholder.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click

        Dim pamt, bamt As Double
        Dim billamt, cheque, balchamt As Double
        Dim flag As Integer
        Dim otherid As Integer
        Dim payid As Integer
        Dim mst As Integer
        Dim det1 As Integer
        Dim det2 As Integer
        Dim cashtype As Integer
        Dim cheque_status As String
        Dim cheque_paid_status As Integer
        Dim server As String
        Dim server1 As Integer
        Dim po_sal As Integer
        Dim st1, st2 As String
        Dim canceldup As Integer
        Dim state As String
        Dim udpcst As Integer
        Dim stamp_status As Integer
        Dim count As Integer
        Dim count1 As Integer
        Dim detid, maxprid, maxstid As Integer
        Dim prcount As Integer
        Dim mpcs As Integer
        Dim ret As Integer
        Dim billtype As String
        Dim spect5 As String
        Dim pureturnid As Integer

        Dim trtype As String
        Dim entype As Integer
        Dim paidamount As Double
        Dim tablecash As DataTable
        Dim tablebank As DataTable
        Dim search_bank As Boolean
        Dim bankbalance As DataTable
        Dim bal As String
        Dim total_count, sold_count As Integer
        Dim bankid As Integer
        Dim sold_status As String
        Dim sunupdate As Integer
        Dim sbalance As Double

        ' rights checking
        If User.Right_To_Mod_Trn = False Then

            ' Rights are checked first, so a user without modify rights does not even get a new
            ' machine ID generated.
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)

            Exit Sub
        End If

        'machine id generation
        lblMachineID.Text = "M" & GenerateMachineID()

        Dim dup As New DataTable

        ' Remarks, salesman and distributor fields are required in the same way as the bill
        ' number. A value made only of spaces counts as empty because each field is trimmed first.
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

        ' The paid amount must be numeric, so "0" is needed for a purchase with no cash part.
        ' Non-numeric text is cleared so the user retypes it.
        If IsNumeric(txtPAmt.Text.Trim) = False Then
            MsgBox("Please enter paid amount", MsgBoxStyle.Information, "Paid Amount")
            txtPAmt.Clear()
            txtPAmt.Focus()
            Exit Sub
        End If

        ' This only checks the company cell of the first grid row. An unfilled cell holds Nothing,
        ' which VB compares as equal to "", so a purchase with no machines is caught here.
        If dgv.Rows(0).Cells(2).Value = "" Then
            MsgBox("Please make a purchase", MsgBoxStyle.Information, "Machine Purchase")
            cbocompany.Focus()
            Exit Sub
        End If


        ' In cash-only mode the new paid amount may use the current cash in hand plus the cash
        ' this purchase paid before (txtmodpamt). That old payment is added back to cash later in
        ' the transaction. Example: with 5000 in hand and 2000 paid before, 7000 is accepted and
        ' 7500 is rejected.
        If rb1.Checked = True Then

            If txtmodpamt.Text.Trim = "" Then

                pamt = 0
            Else

                pamt = Val(txtmodpamt.Text.Trim)
            End If
            Dim table11 As New DataTable
            table11 = cash.getcashinhand(com.fetch_company())
            ' The cash balance is rounded to a whole number before it is compared, so paise-level
            ' differences do not decide the check.
            txtcashbal.Text = Math.Round(table11.Rows(0).Item(0))
            txtPAmt.Enabled = True

            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text) + pamt Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If

        ElseIf rb2.Checked = True Then

            ' Cheque mode needs bank, branch, account and a cheque number. "nill" is treated the
            ' same as a blank cheque number.
            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!", MsgBoxStyle.OkOnly)
                cbobank.Focus()
                Exit Sub

            End If

            If cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!", MsgBoxStyle.OkOnly)
                cbobranch.Focus()
                Exit Sub

            End If

            If cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!", MsgBoxStyle.OkOnly)
                cboaccno.Focus()
                Exit Sub

            End If

            If txtcno.Text.Trim = "" Or txtcno.Text = "nill" Then
                MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                txtcno.Focus()
                Exit Sub
            End If

            If txtchamt.Text.Trim = "" Then
                MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                txtchamt.Focus()
                Exit Sub
            End If

            ' The cheque alone may equal the bill amount but may not exceed it.
            If Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("cheque amount greater than the grand total!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If

        ElseIf rb3.Checked = True Then
            ' Cash-through-bank mode needs the same bank account fields as cheque mode, but no
            ' cheque number.
            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!", MsgBoxStyle.OkOnly)
                cbobank.Focus()
                Exit Sub

            End If

            If cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!", MsgBoxStyle.OkOnly)
                cbobranch.Focus()
                Exit Sub

            End If

            If cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!", MsgBoxStyle.OkOnly)
                cboaccno.Focus()
                Exit Sub

            End If

            If txtchamt.Text.Trim = "" Then
                MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                txtchamt.Focus()
                Exit Sub
            End If

            If Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("cheque amount grater than the grand total!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If

        ElseIf rb6.Checked = True Then

            ' This mode has both a cash part and a bank part. The cash part uses the same limit as
            ' cash-only mode, and then cash plus cheque must not exceed the bill.
            If txtmodpamt.Text.Trim = "" Then

                pamt = 0
            Else

                pamt = Val(txtmodpamt.Text.Trim)
            End If
            Dim table111 As New DataTable
            Dim dupcash As New DataTable
            table111 = cash.getcashinhand(com.fetch_company())
            txtcashbal.Text = Math.Round(table111.Rows(0).Item(0))

            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) + pamt Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If

            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!", MsgBoxStyle.OkOnly)
                cbobank.Focus()
                Exit Sub

            End If

            If cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!", MsgBoxStyle.OkOnly)
                cbobranch.Focus()
                Exit Sub

            End If

            If cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!", MsgBoxStyle.OkOnly)
                cboaccno.Focus()
                Exit Sub

            End If

            ' Example: bill 10000, cash 4000, cheque 6500. The total of 10500 is over the bill, so
            ' it is rejected and the paid amount is cleared.
            If Val(txtPAmt.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("paid amount grater than the grand total!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If

        ElseIf rb5.Checked = True Then 'Both  cash through cheque

            ' This branch repeats the checks for rb6 and also requires a cheque number that is not
            ' blank or "nill".
            If txtmodpamt.Text.Trim = "" Then

                pamt = 0
            Else

                pamt = Val(txtmodpamt.Text.Trim)
            End If
            Dim table112 As New DataTable
            table112 = cash.getcashinhand(com.fetch_company())
            txtcashbal.Text = Math.Round(table112.Rows(0).Item(0))

            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) + pamt Then
                MsgBox("Paid amount should be less than cash balance!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If

            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!", MsgBoxStyle.OkOnly)
                cbobank.Focus()
                Exit Sub

            End If

            If cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!", MsgBoxStyle.OkOnly)
                cbobranch.Focus()
                Exit Sub

            End If

            If cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!", MsgBoxStyle.OkOnly)
                cboaccno.Focus()
                Exit Sub

            End If

            If txtcno.Text.Trim = "" Or txtcno.Text.Trim = "nill" Then
                MsgBox("Please select the accno!", MsgBoxStyle.OkOnly)
                txtcno.Focus()
                Exit Sub

            End If

            If Val(txtPAmt.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("paid amount grater than the grand total!", MsgBoxStyle.Information)
                txtPAmt.Text = ""
                txtPAmt.Focus()
                Exit Sub
            End If

        End If

        'type of cash
        If rb1.Checked = True Then
            ' trtype is the text stored as the payment mode, and entype is 1 for cheque-based
            ' payment and 0 for cash-based payment. Under rb4 ("Both") the choice between rb5 and
            ' rb6 decides entype.
            trtype = "Cash"
            entype = 0
        End If

        If rb2.Checked = True Then
            trtype = "Checque thru bank"
            entype = 1
        End If

        If rb3.Checked = True Then
            trtype = "Cash thru bank"
            entype = 0
        End If

        If rb4.Checked = True Then
            trtype = "Both"
            If rb5.Checked = True Then
                entype = 1
            Else
                entype = 0
            End If

        End If

        If rb2.Checked = True Or rb3.Checked = True Then
            'total credit and debit transaction of the selected bank
            Dim creditdupe, debitdupe As Double
            debitdupe = bank.fetchdebitamountduplicate()

            creditdupe = bank.fetchcreditamountduplicate()
            ' The bank-wide difference between credits and debits goes into sbalance. It is
            ' replaced later by the creditor balance before it is written anywhere.
            sbalance = creditdupe - debitdupe

        End If

        Dim sno As String
        ' This is fetched from the stored purchase number before the transaction starts. It is
        ' used near the end to recompute a creditor balance for the name it returns, next to the
        ' one done for the distributor typed now.
        sno = mac.fetchname(txtsearch.Text.Trim())

        Dim bankbal As New DataTable
        ' The balance of the selected bank, branch and account is looked up in upper case, the
        ' same form in which bank names are written later.
        bankbal = bank.getbal_dupe(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper)

        Try
            ' An account with no balance row gives an empty table. Reading row 0 then throws
            ' IndexOutOfRangeException, and the balance is taken as 0.
            txtcbal.Text = CStr(bankbal.Rows(0)(0))
        Catch ex As IndexOutOfRangeException

            txtcbal.Text = CStr(0)
        End Try

        ' The old cheque amount (txtmodchamt) is counted as available because it is credited back
        ' to the old account later. Example: balance 3000 and old cheque 2000 allow a new cheque
        ' of 4500 but reject 5500. This runs for every payment mode.
        If Val(txtchamt.Text) > Val(txtcbal.Text) + Val(txtmodchamt.Text) Then
            MsgBox("No sufficient Bank balance")

            Exit Sub

        End If


        For i = 0 To dgv.Rows.Count - 2

            stamp_status = 0
            ' Each machine is identified by the company, model and serial number in cells 2, 3 and
            ' 4. A status of 1 means it is stamped or sent for stamping.
            stamp_status = checkstampstatus(dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(4).Value)

            If stamp_status = 1 Then
                ' An OK-only MsgBox returns a nonzero result, which the If treats as True, so any
                ' stamped machine ends the handler here.
                If MsgBox("The machine with slno " & dgv.Rows(i).Cells(4).Value & "is either Stamped or Request send to Lmo ! This Purchase cannot be modified") Then
                    Exit Sub
                End If

            End If

        Next i


        For i = 0 To dgv.Rows.Count - 2

            state = "No"
            ' checksoldstatus reports "exist" for a machine that is sold or returned, and the
            ' message names its serial number.
            state = checksoldstatus(dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(4).Value)

            If state = "exist" Then
                If MsgBox("The machine with slno " & dgv.Rows(i).Cells(4).Value & "is either sold or returned ! This Purchase cannot be modified") = MsgBoxResult.Yes Then
                    Exit Sub
                End If

            End If
        Next i

        ' A purchase whose machines have been moved by a stock transfer is refused before any
        ' connection is opened.
        If IsTransferExist() Then
            MsgBox("Stock Transfer Exist... You can't Modify", vbInformation)
            Exit Sub
        End If


        Try

            ' Every data call from here on takes con1 and trans, so their changes are committed or
            ' rolled back together.
            con1.Open()

            trans = con1.BeginTransaction()
            If rb1.Checked = True Or rb4.Checked = True Then

                ' When checkcashstate returns 0 for the company, changecashstate is called for it
                ' before any cash amount is touched. The bank block below does the same for the
                ' selected account.
                cashtype = cash.checkcashstate(com.fetch_company(), con1, trans)

                If cashtype = 0 Then
                    cash.changecashstate(com.fetch_company(), con1, trans)
                End If

            End If

            If rb3.Checked = True Or rb6.Checked = True Then


                Dim search_bank_dupe As Integer
                search_bank_dupe = bank.checkbankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)

                If search_bank_dupe = 0 Then
                    bank.changebankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
                End If

            End If

            'duplication checking
            cheque_paid_status = bank.duplication_check_origin11(txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, "mpu" & txtsearch.Text.Trim, con1, trans)

            ' duplication_check_origin11 is given the cheque number, bank and this purchase's key,
            ' so the purchase's own cheque is not counted. A result of 1 means another entry
            ' already uses the number. Closing the connection without a commit discards the
            ' transaction.
            If cheque_paid_status = 1 Then
                MsgBox("Cheque Number already entered!", MsgBoxStyle.Information)
                con1.Close()
                Exit Sub
            End If

            'Cancelled cheque checking
            cheque_status = bank.getcancelstate(cbobank.Text.Trim, txtcno.Text.Trim, con1, trans)

            ' getcancelstate returns the text "True" for a cancelled cheque, not a Boolean.
            ' Otherwise changecancelstate is called with this purchase's key.
            If cheque_status = "True" Then
                MsgBox("Cancelled cheque No can't be modified!", MsgBoxStyle.Information)
                txtcno.Text = ""
                txtcno.Focus()
                con1.Close()
                Exit Sub
            Else
                'change the cancel status of the cheque in bank table
                bank.changecancelstate("mpu" & txtsearch.Text.Trim.ToUpper, con1, trans)  'move the cheque no. with it's current status
            End If

            For i = 0 To dgv.Rows.Count - 2

                ' This repeats the stamp check on the transaction's connection.
                stamp_status = mac.checkstampstatus(dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(4).Value, con1, trans)

                If stamp_status = 1 Then
                    If MsgBox("The machine with slno " & dgv.Rows(i).Cells(4).Value & "is either sold or returned ! This Purchase cannot be modified") = MsgBoxResult.Yes Then
                        Exit Sub
                    End If

                End If

            Next i


            'stamping checking if the machine is already stamped

            dup.Rows.Clear()

            For i = 0 To dgv.Rows.Count - 2

                ' Only the first stamped machine is handled, because both answers leave the loop.
                ' unstampmachine is called with the grid values but without con1 and trans.
                stamp_status = mac.checkstampstatus(dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(4).Value, con1, trans)

                If stamp_status = 1 Then
                    If MsgBox("The machine with slno " & dgv.Rows(i).Cells(4).Value & "is stamped,Do you want to unstamp the machine") = MsgBoxResult.Yes Then
                        flag = mac.unstampmachine(dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(4).Value)
                        Exit For

                    Else
                        Exit For

                    End If
                End If
            Next i
            Dim company As New ArrayList
            Dim model As New ArrayList
            Dim slno As New ArrayList
            ' Only detail rows with status 0 for this purchase are read. Their company, model and
            ' serial number go into three lists that share the same index.
            Dim cmd1 As New SqlCommand("select company,model,meslno from mechine_purchase_details where status=0 and purchaseno=@pno", con1, trans)
            cmd1.Parameters.Add("@pno", SqlDbType.BigInt, 100).Value = txtsearch.Text.Trim

            Dim dr As SqlDataReader = cmd1.ExecuteReader
            While (dr.Read = True)
                company.Add(dr(0))
                model.Add(dr(1))
                slno.Add(dr(2))
            End While

            ' The reader is closed before the next commands because one connection cannot run
            ' another command while a data reader is open on it.
            dr.Close()
            Dim id As Integer

            ' count and count1 keep only the last machine's results. If the purchase has no
            ' status-0 rows, both stay 0, the master update below is skipped and the whole chain
            ' ends in "failed".
            For id = 0 To company.Count - 1
                count = mac.reducestock(company.Item(id), model.Item(id), slno.Item(id), con1, trans)
                count1 = mac.deletefromstamping(company.Item(id), model.Item(id), slno.Item(id), con1, trans)
            Next id


            'purchase master

            If count > 0 And count1 > 0 Then

                ' The amount passed ahead of the paid and balance amounts is the taxable amount
                ' plus the tax. Example: 10000 + 1800 gives 11800, while discount and freight are
                ' passed separately.
                mst = mac.modifypurchasemaster(txtsearch.Text.Trim, txtInvoiceNo.Text.Trim, txtDistributer.Text.Trim, txtplace.Text.Trim, txtSalesman.Text.Trim,
                Val(txtTAmt.Text.Trim) + Val(txtNetTax.Text.Trim), txtPAmt.Text.Trim, txtBAmt.Text.Trim, txtRemarks.Text.Trim,
                dtppDate.Value.ToShortDateString.Trim, trtype, txtcno.Text, Val(txtchamt.Text), Val(txtdiscount.Text.Trim), Val(txtTAmt.Text.Trim),
                Val(txtNetTax.Text.Trim), Val(txtGtotal.Text.Trim), cbobank.Text.Trim.ToUpper, Val(txtFright.Text), entype,
                 cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, txtTIN.Text.Trim, txtgst.Text.Trim.ToUpper, cmbstate.Text.Trim.ToUpper, txtst_code.Text.Trim.ToUpper, txttcgst.Text, txttsgst.Text, con1, trans)

            End If

            ' The old detail rows are deleted only after the master update returns exactly 1. Each
            ' later step also tests the result of the step before it.
            If mst = 1 Then
                'delete purchse details if master update success 
                det1 = mac.Deletepurchasedetails(txtsearch.Text.Trim, con1, trans)
            End If

            'supplier update

            'to update the particulars if the billing details changes

            If det1 > 0 Then
                ' The account amount is tax + taxable amount - discount + freight. Example: 1800 +
                ' 10000 - 500 + 200 = 11500.
                payid = mac.updatepurchaseaccount("mpu" + txtsearch.Text.Trim, dtppDate.Value.ToShortDateString.Trim, txtDistributer.Text.Trim.ToUpper, Val(txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) -
                                                  Val(txtdiscount.Text.Trim) + Val(txtFright.Text.Trim), trtype, Val(txtchamt.Text.Trim), txtcno.Text.Trim, dtpchdate.Value.ToShortDateString,
                                                  txtPAmt.Text.Trim, cbobank.Text.Trim.ToUpper,
                                                   cbobranch.Text.Trim, cboaccno.Text.Trim, entype, con1, trans)


            End If

            If payid = 1 Then

                Dim ct As Double

                For z = 0 To dgv.Rows.Count - 2

                    ' New machine numbers come from the label generated at the start. With "M105",
                    ' Remove(0, 1) gives "105", and "+ 1 + z" adds numerically, so row z gets 106
                    ' + z. The stock and detail inserts below compute the same numbers.
                    mpcs = mac.insertstamping(dgv.Rows(z).Cells(2).Value, dgv.Rows(z).Cells(3).Value, dgv.Rows(z).Cells(4).Value,
                                              mac.fetchcapacity(dgv.Rows(z).Cells(2).Value, dgv.Rows(z).Cells(3).Value, con1, trans), Val(lblMachineID.Text.Remove(0, 1) + 1 + z), con1, trans)

                Next z

            End If


            'stamping machine

            If mpcs = 1 Then

                Dim airtel, bsnl As Integer


                Dim search As String

                ' The key is checked in the bank records. Both branches set the same flag: 1 when
                ' rb3 or rb6 is chosen (cash through bank), otherwise 0.
                search = bank.duplication_dup_in_bank("mpu" + txtsearch.Text.Trim.ToUpper, 1, con1, trans)

                If search = "exist" Then
                    If rb3.Checked = True Then
                        bsnl = 1

                    Else

                        If rb6.Checked = True Then
                            bsnl = 1

                        Else
                            bsnl = 0

                        End If
                    End If

                    ' If a bank entry already exists under this key it is modified, otherwise a
                    ' new debit entry is inserted. The two outer branches differ only in the
                    ' description suffix.
                    cheque_status = bank.duplication_dup_in_bank_status("mpu" + txtsearch.Text.Trim.ToUpper, con1, trans)

                    If cheque_status = "exist" Then

                        ret = bank.modifybankdetailsusingid_dup("mpu" + txtsearch.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString,
                                                          txtDistributer.Text.Trim.ToUpper + "-Machine Purchase", Val(txtchamt.Text.Trim), "Debit", txtcno.Text.Trim, cbobank.Text.Trim.ToUpper,
                                                            dtpcdate.Value.ToShortDateString(), entype, bsnl, cbobranch.Text, cboaccno.Text.Trim, txtfyear.Text.Trim, 0, con1, trans)
                    Else
                        ret = bank.insertdetailsordinary_dup("mpu" + txtsearch.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString, txtDistributer.Text.Trim.ToUpper + "-Machine Purchase",
                                                                      Val(txtchamt.Text.Trim), "Debit", cbobank.Text.Trim.ToUpper, dtpcdate.Value.ToShortDateString(), txtcno.Text.Trim, 1, "False",
                                                                     bsnl, entype, cbobranch.Text, cboaccno.Text, "Purchase", 0, txtfyear.Text.Trim, 0, con1, trans)
                    End If
                Else
                    If rb3.Checked = True Then
                        airtel = 1

                    Else

                        If rb6.Checked = True Then
                            airtel = 1

                        Else
                            airtel = 0

                        End If
                    End If

                    cheque_status = bank.duplication_dup_in_bank_status("mpu" + txtsearch.Text.Trim.ToUpper, con1, trans)


                    If cheque_status = "exist" Then

                        ret = bank.modifybankdetailsusingid_dup("mpu" + txtsearch.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString,
                                                          txtDistributer.Text.Trim.ToUpper + "-Purchase", Val(txtchamt.Text.Trim), "Debit", txtcno.Text.Trim, cbobank.Text.Trim.ToUpper,
                                                            dtpcdate.Value.ToShortDateString(), entype, airtel, cbobranch.Text.Trim, cboaccno.Text.Trim, txtfyear.Text.Trim, 0, con1, trans)
                    Else

                        ret = bank.insertdetailsordinary_dup("mpu" + txtsearch.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString, txtDistributer.Text.Trim.ToUpper + "-Purchase",
                                                                      Val(txtchamt.Text.Trim), "Debit", cbobank.Text.Trim.ToUpper, dtpcdate.Value.ToShortDateString(), txtcno.Text.Trim, 1, "False",
                                                                     airtel, entype, cbobranch.Text, cboaccno.Text, "Purchase", 0, txtfyear.Text.Trim, 0, con1, trans)
                    End If
                End If


            End If

            'sunmodification
            If ret = 1 Then
                ' The creditor balance for the distributor typed now is recalculated and written
                ' back, and this gates the stock inserts.
                sbalance = sun.getbalancepurchaseaccounts(txtDistributer.Text.Trim.ToUpper, "Creditor", con1, trans)
                sunupdate = sun.modifysundrydetailswithoutid("", txtDistributer.Text.Trim.ToUpper, sbalance, "Creditor", con1, trans)

            End If
            If sunupdate = 1 Then

                ' The stock rows are inserted again from the grid with the same machine numbers as
                ' the stamping rows. UpdateMachineID is called once per row.
                For id = 0 To dgv.Rows.Count - 2
                    'machines quantity update to detail table
                    det2 = mac.insertstock(dgv.Rows(id).Cells(2).Value, dgv.Rows(id).Cells(3).Value, dgv.Rows(id).Cells(4).Value, dtppDate.Value.ToShortDateString,
                                          dgv.Rows(id).Cells("colPrice").Value, dgv.Rows(id).Cells("colSprice").Value, dgv.Rows(id).Cells("coltaxamt").Value,
                                          dgv.Rows(id).Cells("colStax").Value, lblMachineID.Text.Remove(0, 1) + id + 1,
                                          dgv.Rows(id).Cells("colCGST").Value,
                                            dgv.Rows(id).Cells("colSGST").Value,
                                            cmbstate.Text.ToUpper.Trim, con1, trans)
                    UpdateMachineID()
                Next id

            End If



            ' purchase detail table


            If det2 > 0 Then
                For id = 0 To dgv.Rows.Count - 2

                    ' Cells 6 and 5 are passed in that order. Only det2, from the last stock
                    ' insert, gates this loop, and prcount is not checked.
                    prcount = mac.insertpurchaseentrydetails(txtsearch.Text.Trim, dgv.Rows(id).Cells(2).Value,
                                                             dgv.Rows(id).Cells(3).Value, dgv.Rows(id).Cells(4).Value,
                                                             dgv.Rows(id).Cells(6).Value, dgv.Rows(id).Cells(5).Value, dgv.Rows(id).Cells("colchoice").Value,
                                                             dgv.Rows(id).Cells("colstate").Value, dtppDate.Value.ToShortDateString,
                                                             dgv.Rows(id).Cells("colSprice").Value, dgv.Rows(id).Cells("colStax").Value, lblMachineID.Text.Remove(0, 1) + id + 1, dgv.Rows(id).Cells("colCGST").Value,
                                                            dgv.Rows(id).Cells("colSGST").Value,
                                                            dgv.Rows(id).Cells("colCGSTp").Value,
                                                            dgv.Rows(id).Cells("colcgstamtp").Value,
                                                            dgv.Rows(id).Cells("colSGSTp").Value,
                                                            dgv.Rows(id).Cells("colsgstamt").Value,
                                                              con1, trans)

                Next

            End If

            'sunmodification
            If det2 > 0 Then

                ' The creditor balance is recomputed for the name fetched before the transaction.
                ' Its result, pureturnid, gates all payment bookings and the commit.
                sbalance = sun.getbalancepurchaseaccounts(sno, "Creditor", con1, trans)
                pureturnid = sun.modifysundrydetailswithoutid("", sno, sbalance, "Creditor", con1, trans)
            End If

            'cash transaction checking
            If Not txtmodpamt.Text.Trim = 0 Then

                ' The text is converted to a number for the comparison. A previous cash payment is
                ' added back to cash in hand, and its cash transaction, found through getcashid by
                ' the purchase key, is deleted.
                cash.addcashinhand(com.fetch_companyTrans(con1, trans), txtmodpamt.Text.Trim, con1, trans)
                cash.deletecashtrans(getcashid(("mpu" & txtsearch.Text.Trim), con1, trans), con1, trans)
            End If


            ' If this last gate is not 1, "failed" is shown and no commit is made.
            If pureturnid = 1 Then

                'cash transaction checking
                If rb1.Checked = True Or rb4.Checked = True Then
                    'insert the amount into the cash table
                    cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), txtPAmt.Text, con1, trans)
                    ' For cash or "Both", the new paid amount is taken from cash in hand and
                    ' recorded as a cash transaction under this purchase's key.
                    cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtppDate.Value.ToShortDateString, 0, txtPAmt.Text.Trim, "mpu" & txtsearch.Text.Trim, txtDistributer.Text.Trim.ToUpper + "-Machine Purchase", txtfyear.Text.Trim, con1, trans)
                End If


                'bank transaction cheking
                If txtcheque.Text = "nill" Or txtcheque.Text = "" And Not txtmodacno.Text = "" Then
                    ' And binds tighter than Or, so the test above is true when txtcheque is
                    ' "nill", or when it is empty and txtmodacno is not. The old bank transaction
                    ' is then deleted and the old cheque amount is added back to the old account.
                    bank.deletetrans("mpu" & txtsearch.Text.Trim.ToUpper, con1, trans)
                    bank.addbankbalance(txtmodacno.Text.Trim, txtmodchamt.Text.Trim)

                End If

                If rb3.Checked = True Or rb6.Checked = True Then
                    ' In cash-through-bank modes the cheque amount is taken off the selected
                    ' account and a transaction is recorded against the bank id looked up by name
                    ' and branch.
                    bankid = bank.redusebankbalance(cbobank.Text, cbobranch.Text, cboaccno.Text, txtchamt.Text.Trim, con1, trans)

                    bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, con1, trans), cbobank.Text.Trim.ToUpper,
                                       cbobranch.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString, cboaccno.Text, txtchamt.Text, 0, 0, "mpu" + txtsearch.Text, txtDistributer.Text.Trim.ToUpper + "-Purchase by cash through bank", txtfyear.Text.Trim, con1, trans)
                End If

                ' getchequestatus returns the text "True" or "False" for this cheque. It decides
                ' which of the records keyed by the purchase key are removed or replaced below.
                cheque_status = bank.getchequestatus(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, txtcno.Text.Trim, con1, trans)

                If Not txtmodpamt.Text.Trim = 0 And cheque_status = "False" Then

                    bankid = oe.deleteotherexpreport("mpu" & txtsearch.Text.Trim, con1, trans)

                End If

                If txtcheque.Text = "nill" And Not txtmodacno.Text = "" And cheque_status = "False" Then

                    bankid = oe.deleteotherexpreport("mpu" & txtsearch.Text.Trim, con1, trans)
                End If


                If Not txtcheque.Text.Trim = "nill" And cheque_status = "True" Then
                    bankid = oe.deleteotherexpreport("mpu" & txtsearch.Text.Trim, con1, trans)

                    ' When the cheque status is "True", only the cash part, txtPAmt, is passed
                    ' with txtoeid as the existing id.
                    otherid = oe.modifyotherexpenseswithidordinary("mpu" + txtsearch.Text.Trim, dtppDate.Value.ToShortDateString,
                                                         txtPAmt.Text.Trim, txtDistributer.Text.Trim.ToUpper + "-Machine Purchase through bank Cash(both)", "Debit", "Purchase", txtoeid.Text.Trim, con1, trans)

                End If

                If rb1.Checked = True Then
                    'when only cash is filledup

                    otherid = oe.insertotherexpenseswithidduplicate("mpu" + txtsearch.Text.Trim, dtppDate.Value.ToShortDateString, Val(txtPAmt.Text.Trim) + Val(txtchamt.Text.Trim),
                                                                    txtDistributer.Text.Trim.ToUpper + "-Machine Purchase by cash", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                End If

                If rb3.Checked = True Then

                    otherid = oe.insertotherexpenseswithidduplicate("mpu" + txtsearch.Text.Trim, dtppDate.Value.ToShortDateString, Val(txtPAmt.Text.Trim) + Val(txtchamt.Text.Trim),
                                                                    txtDistributer.Text.Trim.ToUpper + "-Machine Purchase through bank(Cash)", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)

                End If

                If rb5.Checked = True And cheque_status = "False" Then

                    ' With rb5 and an uncleared cheque, only the cash part is recorded here.
                    otherid = oe.insertotherexpenseswithidduplicate("mpu" + txtsearch.Text.Trim, dtppDate.Value.ToShortDateString, Val(txtPAmt.Text.Trim),
                                                                    txtDistributer.Text.Trim.ToUpper + "-Machine Purchase through bank Cash(both) ", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)

                End If
                If rb6.Checked = True Then

                    otherid = oe.insertotherexpenseswithidduplicate("mpu" & txtsearch.Text.Trim, dtppDate.Value.ToShortDateString, Val(txtPAmt.Text.Trim) + Val(txtchamt.Text.Trim),
                                                                    txtDistributer.Text.Trim.ToUpper + "-Machine Purchase by cash(both)", "Debit", "Purchase", 0, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                End If

                For g = 0 To dgv.Rows.Count - 2


                    ' The stock status is updated per grid row using the manufacturer and "col"
                    ' cells.
                    po_sal = mac.updatestockstatuspur(dgv.Rows(g).Cells("colManufacturar").Value, dgv.Rows(g).Cells("col").Value, con1, trans)
                Next

                Dim mp_count As Integer
                mp_count = getMachineNos()
                ' The machine count from getMachineNos is stored against this purchase number,
                ' together with the choice and state text.
                updateMachinePurchase_byCount(txtsearch.Text.Trim, mp_count, cmbchoice.Text.Trim, cmbstate.Text.Trim, con1, trans)

                ' The success message is shown before Commit. btnrefresh_Click then resets the
                ' form after the connection is closed.
                MsgBox("Purchase modified sucessfully to the database", MsgBoxStyle.Information, "Purchase entry")
                trans.Commit()
                con1.Close()
                btnrefresh_Click(sender, e)
            Else
                MsgBox("failed")
            End If


        Catch ex As Exception
            ' An exception in any step rolls back everything done on con1 inside trans, closes the
            ' connection and shows a generic failure message.
            trans.Rollback()
            con1.Close()
            MsgBox("Failed....")
        End Try

    End Sub

#End Region

End Class
