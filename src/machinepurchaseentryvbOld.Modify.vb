' Rewrites a saved machine purchase, identified by the number in txtsearch, using the values
' currently on the form. It first checks the payment fields for the selected option and compares
' the amounts with the cash and bank balances. It refuses to go on if a listed machine is stamped
' or a stock transfer exists. It then opens one SqlTransaction on con1 and runs a fixed chain of
' steps: reverse the old stock and stamping, rewrite the master, details, account, bank, creditor,
' cash and expense records, and commit. Each step runs only if the return code of the step before
' it shows success, and any exception rolls the transaction back.
Imports System.Data.SqlClient
Partial Public Class machinepurchaseentryvbOld
    Inherits System.Windows.Forms.Form
#Region "Modify button"
    ''' <summary>
    ''' The text "mpu" plus the purchase number is the reference key that ties this purchase's bank,
    ''' cash, cheque and expense rows together. txtmodpamt and txtmodchamt hold amounts that are
    ''' added back to the available cash and bank balance when the new amounts are checked.
    ''' txtmodpamt is also returned to cash in hand during the save.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        Dim pdate As Date
        Dim mode As String
        Dim pmaster As Integer
        Dim balamt As Double
        Dim Lupdate As Double
        Dim pid As Integer
        Dim pdels As Integer
        Dim purchasepricemod As Integer
        Dim balancedelete As Integer
        Dim sundryupdate As Integer
        Dim oeid As String
        Dim expid As Integer
        Dim cbalancede As Double
        Dim batt As Double
        Dim bankupdate As Integer
        Dim delstock As Integer
        Dim insid As Integer
        Dim checknumber As Integer
        Dim chequestatus As String
        Dim sname As String
        Dim delstamp As Integer
        Dim reduce As Integer
        Dim pmode As Integer

        ' The permission check comes first, so a user without the right causes no machine-ID
        ' generation and no database reads.
        If User.Right_To_Mod_Trn = False Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If



        ' The label holds "M" plus a base number; every later use strips the first character and
        ' adds row+1, so with "M100" grid rows 0, 1 and 2 get IDs 101, 102 and 103 in stamping,
        ' stock and details alike.
        lblMachineID.Text = "M" & GenerateMachineID()
        Dim dtlast As New DataTable
        ' In this validation chain, each failing check shows a message, moves focus and leaves the
        ' If without saving. Only a branch that reaches GoTo custom, or the final Else, goes on to
        ' the save.
        If txtInvoiceNo.Text.Trim = "" Then
            MsgBox("Please enter the bill no", 64, "Invoice No")
            txtInvoiceNo.Focus()
        ElseIf txtRemarks.Text.Trim = "" Then
            MsgBox("Please enter remarks if any", 64, "Remarks")
            txtRemarks.Focus()
        ElseIf txtSalesman.Text.Trim = "" Then
            MsgBox("Please enter mode of delivery", 64, "Salesman")
            txtSalesman.Focus()
        ElseIf txtDistributer.Text.Trim = "" Then
            MsgBox("Please enter distributer's name", 64, "Distributer")
            txtDistributer.Focus()
        ElseIf txtplace.Text.Trim = "" Then
            MsgBox("Please enter distributer's place", 64, "Place")
            txtplace.Focus()

        ElseIf IsNumeric(txtPAmt.Text.Trim) = False Then
            MsgBox("Please enter paid amount", 64, "Paid Amount")
            txtPAmt.Clear()
            txtPAmt.Focus()
        ElseIf dgv.Rows(0).Cells(2).Value = "" Then
            MsgBox("Please make a purchase", 64, "Machine Purchase")
            cbocompany.Focus()
        ElseIf rb1.Checked = True Then
            Dim modamt As Double
            If txtmodpamt.Text.Trim = "" Then
                modamt = 0
            Else
                modamt = Val(txtmodpamt.Text.Trim)
            End If
            Dim dtcash As New DataTable
            dtcash = cash.getcashinhand(com.fetch_company())
            ' The cash balance shown is rounded to a whole number before the comparison, so a
            ' balance of 499.6 is compared as 500.
            txtcashbal.Text = Math.Round(dtcash.Rows(0)(0))
            txtPAmt.Enabled = True
            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text) + modamt Then
                MsgBox("Paid amount should be less than cash balance!", 64)
                txtPAmt.Text = ""
                txtPAmt.Focus()
            Else
                GoTo custom
            End If
        ElseIf rb2.Checked = True Then
            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!")
                cbobank.Focus()
            ElseIf cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!")
                cbobranch.Focus()
            ElseIf cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!")
                cboaccno.Focus()
            ElseIf txtcno.Text.Trim = "" Or txtcno.Text = "nill" Then
                MsgBox("Please enter the cheque no!", 64)
                txtcno.Focus()
            ElseIf txtchamt.Text.Trim = "" Then
                MsgBox("Please enter the cheque amount!", 64)
                txtchamt.Focus()
            ElseIf Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("cheque amount greater than the grand total!", 64)
                txtPAmt.Text = ""
                txtPAmt.Focus()
            Else
                GoTo custom
            End If
        ElseIf rb3.Checked = True Then
            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!")
                cbobank.Focus()
            ElseIf cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!")
                cbobranch.Focus()
            ElseIf cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!")
                cboaccno.Focus()
            ElseIf txtchamt.Text.Trim = "" Then
                MsgBox("Please enter the cheque amount!", 64)
                txtchamt.Focus()
            ElseIf Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("cheque amount grater than the grand total!", 64)
                txtPAmt.Text = ""
                txtPAmt.Focus()
            Else
                GoTo custom
            End If
        ElseIf rb6.Checked = True Then
            Dim modamt As Double
            If txtmodpamt.Text.Trim = "" Then
                modamt = 0
            Else
                modamt = Val(txtmodpamt.Text.Trim)
            End If
            Dim dtcash As New DataTable
            Dim dtbank As New DataTable
            dtcash = cash.getcashinhand(com.fetch_company())
            txtcashbal.Text = Math.Round(dtcash.Rows(0)(0))
            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) + modamt Then
                MsgBox("Paid amount should be less than cash balance!", 64)
                txtPAmt.Text = ""
                txtPAmt.Focus()
            ElseIf cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!")
                cbobank.Focus()
            ElseIf cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!")
                cbobranch.Focus()
            ElseIf cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!")
                cboaccno.Focus()
            ElseIf Val(txtPAmt.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("paid amount grater than the grand total!", 64)
                txtPAmt.Text = ""
                txtPAmt.Focus()
            Else
                GoTo custom
            End If
        ElseIf rb5.Checked = True Then
            Dim modamt As Double
            If txtmodpamt.Text.Trim = "" Then
                modamt = 0
            Else
                modamt = Val(txtmodpamt.Text.Trim)
            End If
            Dim dtcash As New DataTable
            dtcash = cash.getcashinhand(com.fetch_company())
            txtcashbal.Text = Math.Round(dtcash.Rows(0)(0))
            If Val(txtPAmt.Text.Trim) > Val(txtcashbal.Text.Trim) + modamt Then
                MsgBox("Paid amount should be less than cash balance!", 64)
                txtPAmt.Text = ""
                txtPAmt.Focus()
            ElseIf cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank!")
                cbobank.Focus()
            ElseIf cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!")
                cbobranch.Focus()
            ElseIf cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!")
                cboaccno.Focus()
            ElseIf txtcno.Text.Trim = "" Or txtcno.Text.Trim = "nill" Then
                MsgBox("Please select the accno!")
                txtcno.Focus()
            ElseIf Val(txtPAmt.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("paid amount grater than the grand total!", 64)
                txtPAmt.Text = ""
                txtPAmt.Focus()
            Else
                GoTo custom
            End If
        Else
' The label is reached by GoTo from a passing option branch, or directly when all checks passed
' and none of rb1, rb2, rb3, rb6 or rb5 is checked.
custom:
            ' mode is the text stored on the master and in the bank rows, and pmode is the numeric
            ' flag: rb1 gives "Cash"/0, rb2 gives the cheque text/1, rb3 gives "Cash thru bank"/0,
            ' and rb4 gives "Both" with pmode 1 only when rb5 is also checked.
            If rb1.Checked = True Then
                mode = "Cash"
                pmode = 0
            End If
            If rb2.Checked = True Then
                mode = "Checque thru bank"
                pmode = 1
            End If
            If rb3.Checked = True Then
                mode = "Cash thru bank"
                pmode = 0
            End If
            If rb4.Checked = True Then
                mode = "Both"
                If rb5.Checked = True Then
                    pmode = 1
                Else
                    pmode = 0
                End If
            End If
            If rb2.Checked = True Or rb3.Checked = True Then
                cbalancede = bank.fetchdebitamountduplicate()
                balamt = bank.fetchcreditamountduplicate()
                Lupdate = balamt - cbalancede
            End If

            ' The name is looked up from the stored purchase before anything is rewritten, so
            ' later the creditor balance can be recomputed for this name as well as for the name
            ' now in txtDistributer.
            sname = mac.fetchname(txtsearch.Text.Trim())

            Dim dtview As New DataTable


            ' The balance of the chosen bank, branch and account is read for every payment option;
            ' when the query returns no row, the IndexOutOfRangeException is caught and the
            ' balance becomes 0.
            dtview = bank.getbal_dupe(cbobank.Text.Trim().ToUpper, cbobranch.Text.Trim().ToUpper, cboaccno.Text.Trim().ToUpper)
            Try
                txtcbal.Text = dtview.Rows(0)(0)
            Catch ex As IndexOutOfRangeException
                txtcbal.Text = 0
            End Try

            ' As with cash, the earlier cheque amount is added to the balance; with a balance of
            ' 200, an earlier cheque of 300 and a new cheque of 450, 450 > 500 is false and the
            ' check passes.
            If Val(txtchamt.Text) > Val(txtcbal.Text) + Val(txtmodchamt.Text) Then
                MsgBox("No sufficient Bank balance")
                Exit Sub
            End If


            ' The loop stops at Count-2, so the last grid row is never checked; the same bound is
            ' used by every grid loop below.
            For i = 0 To dgv.Rows.Count - 2
                Dim status1 As Integer
                status1 = 0
                status1 = checkstampstatus(dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(4).Value)
                If status1 = 1 Then
                    ' MsgBox with only an OK button returns OK, which converts to True, so any
                    ' stamped machine ends the method here, before the transaction starts.
                    If MsgBox("The machine with slno " & dgv.Rows(i).Cells(4).Value & "is either Stamped or Request send to Lmo ! This Purchase cannot be modified") Then
                        Exit Sub
                    End If
                End If
            Next

            For i = 0 To dgv.Rows.Count - 2
                Dim status1 As String = "No"
                status1 = checksoldstatus(dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(4).Value)
                If status1 = "exist" Then
                    If MsgBox("The machine with slno " & dgv.Rows(i).Cells(4).Value & "is either sold or returned ! This Purchase cannot be modified") = vbYes Then
                        Exit Sub
                    End If
                End If
            Next
            ' An existing stock transfer blocks the change before any connection is opened.
            If IsTransferExist() Then
                MsgBox("Stock Transfer Exist... You can't Modify", MsgBoxStyle.Information)
                Exit Sub
            End If

            Try
            con1.Open()

            ' Every call below that receives con1 and trans takes part in this single transaction,
            ' so a thrown exception undoes all of them together in the Catch.
            trans = con1.BeginTransaction()



            'TRANSACTION BEGAN


            If rb1.Checked = True Or rb4.Checked = True Then
                ' For rb1 or rb4, when the cash state check returns 0, the state is changed inside
                ' the same transaction before any cash is moved.
                Dim cashstatus As Integer
                cashstatus = cash.checkcashstate(com.fetch_company(), con1, trans)
                If cashstatus = 0 Then
                    cash.changecashstate(com.fetch_company(), con1, trans)
                End If


            End If
            ' For rb3 or rb6, the same state check and change are made for the chosen bank
            ' account.
            If rb3.Checked = True Or rb6.Checked = True Then
                    Dim bankstatus As Integer
                    bankstatus = bank.checkbankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
                    If bankstatus = 0 Then
                        bank.changebankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
                    End If
            End If
            '*******************************Chequeno Track with Transaction ******************************************************************



            Dim ret As Integer
            ' The duplicate-cheque check is given this purchase's own reference, so the cheque
            ' already stored for it is not reported as a duplicate. A return of 1 closes con1, and
            ' SqlConnection.Close rolls back the pending transaction.
            ret = bank.duplication_check_origin11(txtcno.Text.Trim(), cbobank.Text.Trim().ToUpper(), "mpu" + txtsearch.Text.Trim(), con1, trans)
            If ret = 1 Then
                    MsgBox("Cheque Number already entered!", MsgBoxStyle.Information)
                    con1.Close()
                    Exit Sub
            End If

            Dim cancelstate As String


            ' The cancel state comes back as text and is compared with "True". A cancelled cheque
            ' aborts the save; any other result resets the cancel state stored for this purchase
            ' reference.
            cancelstate = bank.getcancelstate(cbobank.Text.Trim(), txtcno.Text.Trim(), con1, trans)

                If cancelstate = "True" Then
                    MsgBox("Cancelled cheque No can't be modified!", MsgBoxStyle.Information)
                    txtcno.Text = ""
                    txtcno.Focus()
                    con1.Close()
                    Exit Sub
                Else
                    bank.changecancelstate("mpu" + txtsearch.Text.Trim().ToUpper, con1, trans)

                End If

                For i = 0 To dgv.Rows.Count - 2
                    Dim status As Integer
                    status = mac.checkstampstatus(dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(4).Value, con1, trans)
                    If status = 1 Then
                        If MsgBox("The machine with slno " & dgv.Rows(i).Cells(4).Value & "is either sold or returned ! This Purchase cannot be modified") = vbYes Then
                            Exit Sub
                        End If
                    End If
                Next
                dtlast.Rows.Clear()
                For i = 0 To dgv.Rows.Count - 2
                    Dim status As Integer
                    status = mac.checkstampstatus(dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(4).Value, con1, trans)
                    If status = 1 Then
                        If MsgBox("The machine with slno " & dgv.Rows(i).Cells(4).Value & "is stamped,Do you want to unstamp the machine") = vbYes Then
                            Dim ustamp As Integer
                            ustamp = mac.unstampmachine(dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(4).Value)
                            GoTo here
                        Else
                            GoTo here
                        End If
                    End If
                Next
                Dim arrMachine, arrmodel, arrsl As New ArrayList
here:
                ' The machines stored for this purchase (status 0) are read before the details are
                ' deleted, so the old stock and stamping can be reversed. The parameter is BigInt,
                ' so txtsearch must hold a number.
                Dim command As New SqlCommand("select company,model,meslno from mechine_purchase_details where status=0 and purchaseno=@pno", con1, trans)
                command.Parameters.Add("@pno", SqlDbType.BigInt, 100).Value = txtsearch.Text.Trim
                Dim reader As SqlDataReader = command.ExecuteReader
                Do While reader.Read
                    arrMachine.Add(reader(0))
                    arrmodel.Add(reader(1))
                    arrsl.Add(reader(2))
                Loop
                reader.Close()

                ' reduce and delstamp keep only the last machine's return values, and the master
                ' rewrite depends on them. When the purchase has no stored machines, both stay 0
                ' and the chain of steps does not start.
                For p As Integer = 0 To arrMachine.Count - 1
                    reduce = mac.reducestock(arrMachine(p), arrmodel(p), arrsl(p), con1, trans)
                    delstamp = mac.deletefromstamping(arrMachine(p), arrmodel(p), arrsl(p), con1, trans)
                Next


                ' From here on each step runs only if the step before it returned success, in this
                ' order: master, details deleted, account, stamping, bank, creditor, stock, new
                ' details, supplier balance, cash and expenses. A zero anywhere leads to the
                ' "failed" message instead of the commit.
                If reduce > 0 And delstamp > 0 Then

                    ' The master's total is txtTAmt plus txtNetTax, while the grand total,
                    ' discount and freight are passed separately.
                    pmaster = mac.modifypurchasemaster(txtsearch.Text.Trim(), txtInvoiceNo.Text.Trim(), txtDistributer.Text.Trim(), txtplace.Text.Trim(), txtSalesman.Text.Trim(), Val(txtTAmt.Text.Trim()) + Val(txtNetTax.Text.Trim()), CDbl(txtPAmt.Text.Trim()), CDbl(txtBAmt.Text.Trim()), txtRemarks.Text.Trim(), dtppDate.Value.ToShortDateString.Trim(), mode, txtcno.Text, Val(txtchamt.Text), Val(txtdiscount.Text.Trim()), Val(txtTAmt.Text.Trim()), Val(txtNetTax.Text.Trim()), Val(txtGtotal.Text.Trim()), cbobank.Text.Trim().ToUpper, Val(txtFright.Text), pmode, cbobranch.Text.Trim().ToUpper, cboaccno.Text.Trim().ToUpper, txtTIN.Text.Trim, txtgst.Text.Trim.ToUpper, cmbstate.Text.Trim.ToUpper, txtst_code.Text.Trim.ToUpper, txttcgst.Text, txttsgst.Text, con1, trans)
                End If

                If pmaster = 1 Then
                    pdels = mac.Deletepurchasedetails(txtsearch.Text.Trim(), con1, trans)
                End If
                If pdels > 0 Then
                    ' The account amount is tax plus amount minus discount plus freight; for
                    ' example 180 + 1000 - 50 + 20 gives 1150.
                    purchasepricemod = mac.updatepurchaseaccount("mpu" + txtsearch.Text.Trim(), dtppDate.Value.ToShortDateString.Trim(), txtDistributer.Text.Trim().ToUpper, Val(txtNetTax.Text.Trim()) + Val(txtTAmt.Text.Trim()) - Val(txtdiscount.Text.Trim()) + Val(txtFright.Text.Trim()), mode, Val(txtchamt.Text.Trim()), txtcno.Text.Trim(), dtpchdate.Value.ToShortDateString(), txtPAmt.Text.Trim(), cbobank.Text.Trim().ToUpper(), cbobranch.Text.Trim(), cboaccno.Text.Trim(), pmode, con1, trans)
                End If
                If purchasepricemod = 1 Then
                    For row As Integer = 0 To dgv.Rows.Count - 2
                        ' Each grid row gets a stamping row with the capacity of its company and
                        ' model and the ID base+row+1; pid keeps only the last row's result.
                        pid = mac.insertstamping(dgv.Rows(row).Cells(2).Value, dgv.Rows(row).Cells(3).Value, dgv.Rows(row).Cells(4).Value, mac.fetchcapacity(dgv.Rows(row).Cells(2).Value, dgv.Rows(row).Cells(3).Value, con1, trans), Val((CDbl(lblMachineID.Text.Remove(0, 1)) + 1) + row), con1, trans)
                    Next
                End If
                If pid = 1 Then
                    ' The two branches differ only in the narration suffix ("-Machine Purchase" or
                    ' "-Purchase"). In both, iii is 1 for rb3 or rb6 and 0 otherwise, and an
                    ' existing bank row for the reference is modified, else a new one is inserted.
                    oeid = bank.duplication_dup_in_bank("mpu" + txtsearch.Text.Trim().ToUpper, 1, con1, trans)
                    If oeid = "exist" Then
                        Dim iii As Integer

                        If rb3.Checked = True Then
                            iii = 1
                        Else
                            If rb6.Checked Then
                                iii = 1
                            Else
                                iii = 0
                            End If

                        End If
                        Dim stat As String
                        stat = bank.duplication_dup_in_bank_status("mpu" + txtsearch.Text.Trim().ToUpper, con1, trans)
                        If stat = "exist" Then
                            bankupdate = bank.modifybankdetailsusingid_dup("mpu" + txtsearch.Text.Trim().ToUpper, dtppDate.Value.ToShortDateString, txtDistributer.Text.Trim().ToUpper + "-Machine Purchase", Val(txtchamt.Text.Trim()), "Debit", txtcno.Text.Trim(), cbobank.Text.Trim().ToUpper(), dtpcdate.Value.ToShortDateString(), pmode, iii, cbobranch.Text, cboaccno.Text.Trim, txtfyear.Text.Trim, 0, con1, trans)
                        Else
                            bankupdate = bank.insertdetailsordinary_dup("mpu" + txtsearch.Text.Trim().ToUpper, dtppDate.Value.ToShortDateString, txtDistributer.Text.Trim().ToUpper + "-Machine Purchase", Val(txtchamt.Text.Trim()), "Debit", cbobank.Text.Trim().ToUpper(), dtpcdate.Value.ToShortDateString(), txtcno.Text.Trim(), 1, "False", iii, pmode, cbobranch.Text, cboaccno.Text, "Purchase", 0, txtfyear.Text.Trim, 0, con1, trans)
                        End If

                    Else
                        Dim iii As Integer


                        If rb3.Checked = True Then
                            iii = 1
                        Else
                            If rb6.Checked Then
                                iii = 1
                            Else
                                iii = 0
                            End If
                        End If
                        Dim stat As String
                        stat = bank.duplication_dup_in_bank_status("mpu" + txtsearch.Text.Trim().ToUpper, con1, trans)
                        If stat = "exist" Then
                            bankupdate = bank.modifybankdetailsusingid_dup("mpu" + txtsearch.Text.Trim().ToUpper, dtppDate.Value.ToShortDateString, txtDistributer.Text.Trim().ToUpper + "-Purchase", Val(txtchamt.Text.Trim()), "Debit", txtcno.Text.Trim(), cbobank.Text.Trim().ToUpper(), dtpcdate.Value.ToShortDateString(), pmode, iii, cbobranch.Text.Trim(), cboaccno.Text.Trim(), txtfyear.Text.Trim, 0, con1, trans)
                        Else
                            bankupdate = bank.insertdetailsordinary_dup("mpu" + txtsearch.Text.Trim().ToUpper, dtppDate.Value.ToShortDateString, txtDistributer.Text.Trim().ToUpper + "-Purchase", Val(txtchamt.Text.Trim()), "Debit", cbobank.Text.Trim().ToUpper(), dtpcdate.Value.ToShortDateString(), txtcno.Text.Trim(), 1, "False", iii, pmode, cbobranch.Text, cboaccno.Text, "Purchase", 0, txtfyear.Text.Trim, 0, con1, trans)
                        End If

                    End If

                End If
                ' The creditor balance of the distributor named on the form is recomputed from the
                ' purchase accounts and written back.
                If bankupdate = 1 Then

                    batt = sun.getbalancepurchaseaccounts(txtDistributer.Text.Trim().ToUpper, "Creditor", con1, trans)
                    balancedelete = sun.modifysundrydetailswithoutid("", txtDistributer.Text.Trim().ToUpper(), batt, "Creditor", con1, trans)
                End If

                If balancedelete = 1 Then
                    For row As Integer = 0 To dgv.Rows.Count - 2
                        ' Stock rows use the same base+row+1 IDs as the stamping rows, so both
                        ' rows for one grid row share an ID; UpdateMachineID is called once per
                        ' row.
                        delstock = mac.insertstock(dgv.Rows(row).Cells(2).Value, dgv.Rows(row).Cells(3).Value, dgv.Rows(row).Cells(4).Value, dtppDate.Value.ToShortDateString(), dgv.Rows(row).Cells("colPrice").Value, dgv.Rows(row).Cells("colSprice").Value, dgv.Rows(row).Cells("coltaxamt").Value, dgv.Rows(row).Cells("colStax").Value, CInt(CDbl(lblMachineID.Text.Remove(0, 1)) + row + 1), dgv.Rows(row).Cells("colCGST").Value, dgv.Rows(row).Cells("colSGST").Value, cmbstate.Text.ToUpper.Trim, con1, trans)
                        UpdateMachineID()
                    Next


                End If
                If delstock > 0 Then

                    For row As Integer = 0 To dgv.Rows.Count - 2
                        ' The new detail rows reuse the same IDs and carry the GST percentages and
                        ' amounts from the named grid columns.
                        insid = mac.insertpurchaseentrydetails(txtsearch.Text.Trim(), dgv.Rows(row).Cells(2).Value, dgv.Rows(row).Cells(3).Value, dgv.Rows(row).Cells(4).Value, dgv.Rows(row).Cells(6).Value, dgv.Rows(row).Cells(5).Value, dgv.Rows(row).Cells("colchoice").Value, dgv.Rows(row).Cells("colstate").Value, dtppDate.Value.ToShortDateString(), dgv.Rows(row).Cells("colSprice").Value, dgv.Rows(row).Cells("colStax").Value, CInt(CDbl(lblMachineID.Text.Remove(0, 1)) + row + 1), dgv.Rows(row).Cells("colCGST").Value, dgv.Rows(row).Cells("colSGST").Value, dgv.Rows(row).Cells("colCGSTp").Value, dgv.Rows(row).Cells("colcgstamtp").Value, dgv.Rows(row).Cells("colSGSTp").Value, dgv.Rows(row).Cells("colsgstamtp").Value, con1, trans)
                    Next
                End If
                If delstock > 0 Then
                    ' The balance is recomputed for the name read from the stored purchase, which
                    ' keeps that party's balance up to date when the distributor name has changed.
                    batt = sun.getbalancepurchaseaccounts(sname, "Creditor", con1, trans)

                    sundryupdate = sun.modifysundrydetailswithoutid("", sname, batt, "Creditor", con1, trans)

                End If
                ' CDbl on an empty txtmodpamt throws, which lands in the Catch and rolls
                ' everything back. A nonzero earlier payment is returned to cash in hand, and its
                ' cash transaction, found through the purchase reference, is deleted.
                If CDbl(txtmodpamt.Text.Trim()) <> 0 Then
                    cash.addcashinhand(com.fetch_companyTrans(con1, trans), CDbl(txtmodpamt.Text.Trim()), con1, trans)

                    cash.deletecashtrans(getcashid("mpu" + txtsearch.Text.Trim(), con1, trans), con1, trans)

                End If
                If sundryupdate = 1 Then

                    If rb1.Checked = True Or rb4.Checked = True Then

                        ' The new cash payment is taken from cash in hand and recorded as a cash
                        ' transaction under the same "mpu" reference.
                        cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), CDbl(txtPAmt.Text), con1, trans)
                        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtppDate.Value.ToShortDateString(), 0, CDbl(txtPAmt.Text.Trim()), "mpu" + txtsearch.Text.Trim(), txtDistributer.Text.Trim().ToUpper + "-Machine Purchase", txtfyear.Text.Trim, con1, trans)

                    End If
                    ' When txtcheque is "nill", or is empty while txtmodacno is filled, the bank
                    ' transaction for this reference is deleted and the earlier cheque amount is
                    ' added back to the account in txtmodacno.
                    If txtcheque.Text = "nill" Or (txtcheque.Text = "" And txtmodacno.Text <> "") Then
                        bank.deletetrans("mpu" + txtsearch.Text.Trim().ToUpper, con1, trans)


                        bank.addbankbalance(txtmodacno.Text.Trim(), txtmodchamt.Text.Trim())

                    End If
                    ' For rb3 and rb6 the cheque amount is taken from the chosen account and a
                    ' matching bank transaction is added under the purchase reference.
                    If rb3.Checked = True Or rb6.Checked = True Then
                        checknumber = bank.redusebankbalance(cbobank.Text, cbobranch.Text, cboaccno.Text, CDbl(txtchamt.Text.Trim), con1, trans)

                        bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(cbobank.Text.Trim().ToUpper, cbobranch.Text.Trim().ToUpper, con1, trans), cbobank.Text.Trim().ToUpper, cbobranch.Text.Trim().ToUpper, dtppDate.Value.ToShortDateString, cboaccno.Text, CDbl(txtchamt.Text), 0, 0, "mpu" + txtsearch.Text, txtDistributer.Text.Trim().ToUpper + "-Purchase by cash through bank", txtfyear.Text.Trim, con1, trans)

                    End If

                    ' The cheque status is text that is compared with "True" and "False". The
                    ' three tests below decide whether the existing other-expense report for this
                    ' reference is deleted, or deleted and rewritten with the paid amount and
                    ' txtoeid.
                    chequestatus = bank.getchequestatus(cbobank.Text.Trim(), cbobranch.Text.Trim(), cboaccno.Text.Trim(), txtcno.Text.Trim(), con1, trans)
                    If CDbl(txtmodpamt.Text.Trim()) <> 0 And chequestatus = "False" Then
                        checknumber = oe.deleteotherexpreport("mpu" + txtsearch.Text.Trim(), con1, trans)
                    End If


                    If txtcheque.Text = "nill" And txtmodacno.Text <> "" And chequestatus = "False" Then
                        checknumber = oe.deleteotherexpreport("mpu" + txtsearch.Text.Trim(), con1, trans)
                    End If
                    If txtcheque.Text.Trim() <> "nill" And chequestatus = "True" Then
                        checknumber = oe.deleteotherexpreport("mpu" + txtsearch.Text.Trim(), con1, trans)
                        expid = oe.modifyotherexpenseswithidordinary("mpu" + txtsearch.Text.Trim(), dtppDate.Value.ToShortDateString(), CDbl(txtPAmt.Text.Trim()), txtDistributer.Text.Trim().ToUpper + "-Machine Purchase through bank Cash(both)", "Debit", "Purchase", txtoeid.Text.Trim(), con1, trans)
                    End If
                    ' rb1, rb3 and rb6 record paid plus cheque amount as one new expense entry,
                    ' while rb5 records only the paid amount, and only when the cheque status is
                    ' "False". Each new ID is "ca" followed by a generated number.
                    If rb1.Checked = True Then

                        expid = oe.insertotherexpenseswithidduplicate("mpu" + txtsearch.Text.Trim(), dtppDate.Value.ToShortDateString(), Val(txtPAmt.Text.Trim()) + Val(txtchamt.Text.Trim()), txtDistributer.Text.Trim().ToUpper + "-Machine Purchase by cash", "Debit", "Purchase", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim(), con1, trans)
                    End If
                    If rb3.Checked = True Then

                        expid = oe.insertotherexpenseswithidduplicate("mpu" + txtsearch.Text.Trim(), dtppDate.Value.ToShortDateString(), Val(txtPAmt.Text.Trim()) + Val(txtchamt.Text.Trim()), txtDistributer.Text.Trim().ToUpper + "-Machine Purchase through bank(Cash)", "Debit", "Purchase", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim(), con1, trans)
                    End If
                    If rb5.Checked = True And chequestatus = "False" Then

                        expid = oe.insertotherexpenseswithidduplicate("mpu" + txtsearch.Text.Trim(), dtppDate.Value.ToShortDateString(), Val(txtPAmt.Text.Trim()), txtDistributer.Text.Trim().ToUpper + "-Machine Purchase through bank Cash(both) ", "Debit", "Purchase", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim(), con1, trans)
                    End If
                    If rb6.Checked = True Then
                        expid = oe.insertotherexpenseswithidduplicate("mpu" + txtsearch.Text.Trim(), dtppDate.Value.ToShortDateString(), Val(txtPAmt.Text.Trim()) + Val(txtchamt.Text.Trim()), txtDistributer.Text.Trim().ToUpper + "-Machine Purchase by cash(both)", "Debit", "Purchase", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim(), con1, trans)

                    End If
                    For sb As Integer = 0 To dgv.Rows.Count - 2
                        bankupdate = mac.updatestockstatuspur(dgv.Rows(sb).Cells("colManufacturar").Value, dgv.Rows(sb).Cells("col").Value, con1, trans)
                    Next
                    ' The machine count is stored on the purchase together with the choice and
                    ' state from the form.
                    Dim mach As Integer = getMachineNos()
                    updateMachinePurchase_byCount(txtsearch.Text.Trim, mach, cmbchoice.Text.Trim, cmbstate.Text.Trim, con1, trans)

                    ' The success message is shown before Commit, so the commit happens only after
                    ' the user closes it; the form is then refreshed.
                    MsgBox("Purchase modified sucessfully to the database", MsgBoxStyle.Information, "Purchase entry")
                    trans.Commit()
                    con1.Close()


                    btnrefresh_Click(sender, e)
                Else
                    MsgBox("failed")
                End If
            Catch ex As Exception
                ' Any exception inside the Try rolls back every call that used trans and closes
                ' the connection, so the stored purchase stays as it was before the save.
                trans.Rollback()
                con1.Close()
                MsgBox("Failed....")
            End Try

        End If
    End Sub
#End Region
End Class
