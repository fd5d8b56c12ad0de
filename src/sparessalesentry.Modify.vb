' Saves edits to an existing spares sale when the modify button is pressed. It first checks the
' user's right to modify, the header fields and the fields the chosen payment mode needs. It then
' runs one SQL transaction on con1/trans that puts back the stock of the old detail rows, rewrites
' the master and detail records, takes stock out for the grid rows, and updates the sales account,
' bank record, debtor balance, cash, bank balance and other-expense entries. Each stage runs only
' when the previous helper returned a positive or expected value. The ledger, bank and cash
' records are linked by the key "sse" plus the invoice or search number. Only the final c4 = 1
' branch commits; the Finally block always closes the connection.
Imports System.Data.SqlClient
Partial Public Class sparessalesentry
    Inherits System.Windows.Forms.Form

    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        ' The permission check comes before any validation or database work, so a user without the
        ' modify right never opens a connection.
        If User.Right_To_Mod_Trn = False Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim dta As New DataTable
        Dim testvariable As Integer
        Dim dupval As Integer
        Dim custype As String
        ' Only the first failing check in this ElseIf chain reports and focuses its control, so
        ' the user fixes one field at a time.
        If txtInvoiceNo.Text.Trim = "" Then
            MsgBox("Please enter the bill no", MsgBoxStyle.Information, "Invoice No")
            txtInvoiceNo.Focus()
        ElseIf txtRemarks.Text.Trim = "" Then
            MsgBox("Please enter remarks if any", MsgBoxStyle.Information, "Remarks")
            txtRemarks.Focus()
        ElseIf txtSalesman.Text.Trim = "" Then
            MsgBox("Please enter salesman's details", MsgBoxStyle.Information, "Salesman")
            txtSalesman.Focus()
        ElseIf txtDistributer.Text.Trim = "" Then
            MsgBox("Please enter distributer's name", MsgBoxStyle.Information, "Distributer")
            txtDistributer.Focus()
        ElseIf txtplace.Text.Trim = "" Then
            MsgBox("Please enter distributer's place", MsgBoxStyle.Information, "Place")
            txtplace.Focus()
        ElseIf txtpaidamount.Text.Trim = "" Or IsNumeric(txtpaidamount.Text) = False Then
            MsgBox("Please enter paid amount", MsgBoxStyle.Information, "Paid Amount")
            txtpaidamount.Clear()
            txtpaidamount.Focus()
        ElseIf dgv.Rows(0).Cells(2).Value = "" Then
            MsgBox("Please make a purchase", MsgBoxStyle.Information, "Machine Purchase")
            cmbItemname.Focus()
        Else
            Dim priv_id As Integer
            Dim trv_id As Integer
            Dim bank_id As Integer
            Dim modval As Integer
            Dim upd As Integer
            Dim bankres As Integer
            Dim c4 As Integer
            Dim res As Integer
            Dim oeval As Integer

            dta = New DataTable
            ' The current cash-in-hand for the company is shown rounded to a whole number before
            ' the amounts are compared.
            dta = cash.getcashinhand(com.fetch_company)
            txtcashbal.Text = Math.Round(dta.Rows(0).Item(0))

            Dim tot As Double
            ' Bill total = amount + tax + cess + freight - discount, rounded to 4 places. For
            ' example 1000 + 180 + 10 + 50 - 40 = 1200, so paid 800 with cheque 500 (1300) is
            ' rejected, while 700 + 500 passes.
            tot = Math.Round(Val(txtTAmt.Text) + Val(txtNetTax.Text) + Val(txtcess.Text) + Val(txtFreight.Text) - Val(txtdiscount.Text), 4)
            If Math.Round(Val(txtpaidamount.Text) + Val(txtcamt.Text), 4) > tot Then
                MsgBox("This Bill Amount is " & (tot) & "..Paid Amount Should be less than Bill Amount")
                txtpaidamount.Focus()
                Exit Sub
            End If
            ' Cheque through bank: bank, branch, account, a real cheque number (not blank or the
            ' "nill" placeholder) and a numeric cheque amount are required.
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
                ElseIf txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text.Trim) = False Then
                    MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                    txtcamt.Focus()
                    Exit Sub
                ElseIf Val(txtpaidamount.Text) + Val(txtcamt.Text) > Val(txttotalamount.Text) Then
                    MsgBox("paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                    txtpaidamount.Focus()
                    Exit Sub
                End If
            ElseIf rb3.Checked = True Then 'for only cash through bank,no need for cheque no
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
                ElseIf txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text.Trim) = False Then
                    MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                    txtcamt.Focus()
                    Exit Sub
                ElseIf Val(txtpaidamount.Text) + Val(txtcamt.Text) > Val(txttotalamount.Text) Then
                    MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                    txtpaidamount.Focus()
                    Exit Sub
                End If
            ElseIf rb5.Checked = True Then
                If cbobank.Text.Trim = "" Then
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
                ElseIf txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text.Trim) = False Then 'if the radio button cheque thru bank,but remaining bill amount paid by cash,and nothing paid by cheque to the bank
                    MsgBox("Please enter the amount !")
                    txtcamt.Focus()
                    Exit Sub
                ElseIf txtpaidamount.Text.Trim = "" Or IsNumeric(txtpaidamount.Text.Trim) = False Then  'if the radio button cheque thru bank,but remaining bill amount paid by cash,and nothing paid by cheque to the bank
                    MsgBox("Please enter the amount !")
                    txtpaidamount.Focus()
                    Exit Sub
                ElseIf Val(txtpaidamount.Text) + Val(txtcamt.Text) > Val(txttotalamount.Text) Then
                    MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                    txtpaidamount.Focus()
                    Exit Sub
                End If
            ElseIf rb6.Checked = True Then 'for only cash through bank,no need for cheque no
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
                ElseIf txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text.Trim) = False Then
                    MsgBox("Please enter the amount !")
                    txtcamt.Focus()
                    Exit Sub
                ElseIf Val(txtpaidamount.Text) + Val(txtcamt.Text) > Val(txttotalamount.Text) Then
                    MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                    txtpaidamount.Focus()
                    Exit Sub
                End If
            Else
                'no checking is required if the method of sale is on credit.
            End If
            ' Payment mode maps to custype and trv_id: rb1 gives Cash/0, rb2 gives cheque/1, rb3
            ' gives cash thru bank/0, and rb4 gives Both with trv_id 1 only when rb5 is also
            ' checked. If none of rb1 to rb4 is checked, custype stays Nothing and trv_id stays 0.
            If rb1.Checked = True Then 'cash 
                custype = "Cash"
                trv_id = 0
            End If
            If rb2.Checked = True Then 'Checque thru bank
                custype = "Checque thru bank"
                trv_id = 1
            End If
            If rb3.Checked = True Then 'cash through bank
                custype = "Cash thru bank"
                trv_id = 0
            End If
            If rb4.Checked = True Then
                custype = "Both"
                If rb5.Checked = True Then
                    trv_id = 1
                Else : trv_id = 0
                End If
            End If
            Try
            con1.Open()
            ' Every helper below receives con1 and trans, so all of their writes belong to this
            ' single transaction.
            trans = con1.BeginTransaction
            ' The duplicate-cheque check is keyed on the old sale ("sse" plus the search number).
            ' On a hit the connection closes without a commit and nothing is saved.
            dupval = bank.duplication_check_origin11(txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, "sse" & txtsearch.Text.Trim, con1, trans)
            If dupval = 1 Then
                MsgBox("Cheque Number already entered!", MsgBoxStyle.Information)
                txtcno.Clear()
                con1.Close()
                Exit Sub
            End If
            'checking the cancel state of cheque
            Dim str As String
            ' The cancel state comes back as the string "True" or another value, not a Boolean.
            str = bank.getcancelstate(cbobank.Text.Trim, txtcno.Text.Trim, con1, trans)
            If str = "True" Then
                MsgBox("Cancelled cheque No can't be modified!", MsgBoxStyle.Information)
                txtcno.Text = ""
                txtcno.Focus()
                con1.Close()
                Exit Sub
            Else 'change the cancel state of the cheque to false
                ' The cancel flag is reset for the record keyed by the uppercased search number
                ' before any further writes.
                bank.changecancelstate("sse" & txtsearch.Text.Trim.ToUpper, con1, trans)
            End If

            If rb1.Checked = True Then 'cash 
                Dim c As Integer
                ' For cash sales, the company's cash state is switched on when the helper reports
                ' 0.
                c = cash.checkcashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                If c = 0 Then
                    cash.changecashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                End If
            End If

            If rb3.Checked = True Or rb6.Checked = True Then 'cash thru bank 
                Dim f As Integer
                ' For either cash-through-bank mode, the account is looked up by uppercased bank,
                ' branch and account number, and its state is switched on when it reads 0.
                f = bank.checkbankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
                If f = 0 Then
                    bank.changebankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
                End If
            End If
            ''''duplicate check for sales
            If rb2.Checked = True Or rb5.Checked = True Then
                ' The second cheque check uses the new invoice number, while the earlier one used
                ' the search number, so both the old and the new keys are tested.
                testvariable = bank.duplication_check_dup_sales(txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, "sse" & txtInvoiceNo.Text.Trim.ToUpper, con1, trans)
                If testvariable = 1 Then
                    MsgBox("Invalid cheque", MsgBoxStyle.Information, "Sales Entry")
                    txtcno.Text = ""
                    txtcno.Focus()
                    con1.Close()
                    Exit Sub
                End If
            End If
            Dim arrayitemname As New ArrayList
            Dim arrayquantity As New ArrayList
            Dim arraybatchcode As New ArrayList
            Dim arraycategory As New ArrayList
            Dim arraysubcategory As New ArrayList
            Dim salesman As String

            Dim i1 As Integer
            Dim c3 As Integer

            salesman = sp.fetchname(txtsearch.Text.Trim)

            ' Reads the old detail lines still marked status 0 for this sale, so their quantities
            ' can be put back into stock before the new lines are saved.
            Dim c2 As New SqlCommand("select itemname,quantity,batchcode,category,subcategory from spares_sales_details where status=0 and purchaseno=@pno", con1, trans)
            c2.Parameters.Add("@pno", SqlDbType.VarChar, 300).Value = txtsearch.Text.Trim
            Dim dr As SqlDataReader
            dr = c2.ExecuteReader
            While (dr.Read)
                arrayitemname.Add(dr.Item(0))
                arrayquantity.Add(dr.Item(1))
                arraybatchcode.Add(dr.Item(2))
                arraycategory.Add(dr.Item(3))
                arraysubcategory.Add(dr.Item(4))

            End While
            ' The reader must be closed before updatestock runs other commands on the same
            ' connection, because an open reader blocks further commands there.
            dr.Close()
            'add lines 11-3-2016
            For j = 0 To arrayitemname.Count - 1 Step 1
                c3 = sp.updatestock(arraycategory(j), arraysubcategory(j), arrayitemname(j), arrayquantity(j), arraybatchcode(j), con1, trans)
            Next

            If c3 > 0 Then
                ' The amount passed first is amount plus tax. The CDbl conversions of paid,
                ' balance, TDS and cess throw on non-numeric text, and because there is no Catch
                ' the exception leaves the method after Finally closes the connection. The date
                ' round-trips through ToShortDateString to drop the time part.
                modval = sp.modifypurchasemaster(txtsearch.Text.Trim, txtInvoiceNo.Text.Trim, txtDistributer.Text.Trim, txtplace.Text.Trim, txtSalesman.Text.Trim, Val(txtTAmt.Text.Trim) + Val(txtNetTax.Text.Trim), CDbl(txtpaidamount.Text.Trim), CDbl(txtBAmt.Text.Trim), txtRemarks.Text.Trim, CDate(dtppDate.Value.ToShortDateString.Trim), custype, txtcno.Text, Val(txtcamt.Text), Val(txtdiscount.Text.Trim), Val(txtTAmt.Text.Trim), Val(txtNetTax.Text.Trim), Val(txttotalamount.Text.Trim), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim, trv_id, txtTin.Text.Trim, Val(txtFreight.Text), Val(txtcgstt.Text), Val(txtsgstt.Text), txtgst.Text.Trim.ToUpper, cmbstate.Text.Trim.ToUpper, txtst_code.Text.Trim.ToUpper, cmbadv.Text.Trim, 0, CDbl(txttds.Text.Trim), CDbl(txtcess.Text), con1, trans)
            End If
            If modval = 1 Then
                ' The result of this call on the old detail rows decides whether the grid lines
                ' are inserted again.
                upd = sp.updatepurchasedetails(txtsearch.Text.Trim, con1, trans)
            End If

            If upd > 0 Then
                Dim k As Integer
                ' The loop stops one short of the last grid row; with 4 rows, k runs 0 to 2.
                For k = 0 To dgv.Rows.Count - 2 Step 1
                    ' priv_id keeps only the last insert's result, and that result alone gates the
                    ' stock reduction.
                    priv_id = sp.insertpurchasedetails(txtInvoiceNo.Text, dgv.Rows(k).Cells("colslno").Value, dgv.Rows(k).Cells("colitemname").Value.ToString, dgv.Rows(k).Cells("colitemcode").Value.ToString, dgv.Rows(k).Cells("colquantity").Value, dgv.Rows(k).Cells("colactualamount").Value, dgv.Rows(k).Cells("coltaxamt").Value, dgv.Rows(k).Cells("coltax").Value, dgv.Rows(k).Cells("colBatchcode").Value, dtppDate.Value, dgv.Rows(k).Cells("ColCategory").Value, dgv.Rows(k).Cells("colSubCategory").Value, dgv.Rows(k).Cells("colCGST").Value, dgv.Rows(k).Cells("colcgstamt").Value, dgv.Rows(k).Cells("colSGST").Value, dgv.Rows(k).Cells("colsgstamt").Value, dgv.Rows(k).Cells("colcess").Value, con1, trans)
                Next
            End If
           
            If priv_id > 0 Then
                Dim k As Integer
                For k = 0 To dgv.Rows.Count - 2 Step 1
                    ' Stock is taken out for each new grid line after the old quantities were put
                    ' back, so the net change equals the difference between the old and new sale.
                    ' Only the last result is kept in i1.
                    i1 = sp.reducestock(dgv.Rows(k).Cells("colitemname").Value.ToString, dgv.Rows(k).Cells("colCategory").Value.ToString, dgv.Rows(k).Cells("colSubcategory").Value.ToString, dgv.Rows(k).Cells("colquantity").Value, dgv.Rows(k).Cells("colBatchcode").Value, con1, trans)
                Next k
            End If
            If i1 > 0 Then
                ' The sales account entry is keyed "sse" plus the new invoice number; a return of
                ' 1 is needed to go on to the bank records.
                bank_id = sp.updatesalesaccount("sse" & txtInvoiceNo.Text.Trim, CDate(dtppDate.Value.ToShortDateString.Trim), txtDistributer.Text.Trim.ToUpper, CDbl(txttotalamount.Text.Trim), custype, Val(txtcamt.Text.Trim), txtcno.Text.Trim, CDate(dtpchdate.Value.ToShortDateString), CDbl(txtpaidamount.Text.Trim), cbobank.Text.Trim.ToUpper, con1, trans)
            End If
            If bank_id = 1 Then
                Dim arr As String
                Dim amntarr As Integer
                Dim arr1 As String 'duplicate 14/8/2015
                Dim trans_type As Integer
                ' The helper signals an existing bank record by returning the string "exist".
                arr = bank.duplication_dup_in_bank("sse" & txtInvoiceNo.Text.Trim.ToUpper, 1, con1, trans)

                If arr = "exist" Then

                    ' trans_type is 1 for the two cash-through-bank modes and 0 otherwise.
                    If rb3.Checked = True Then 'cash thru bank
                        trans_type = 1
                    ElseIf rb6.Checked = True Then '16-6-2017 both credit
                        trans_type = 1
                    Else 'cash credit
                        trans_type = 0
                    End If

                    ' An existing status record is modified in place; otherwise a new bank detail
                    ' row is inserted.
                    arr1 = bank.duplication_dup_in_bank_status("sse" & txtInvoiceNo.Text.Trim.ToUpper, con1, trans)

                    If arr1 = "exist" Then ''////////////////change 31-3-2016 : changed the cheque table
                        bankres = bank.modifybankdetailsusingid_dup("sse" & txtInvoiceNo.Text.Trim.ToUpper, CDate(dtppDate.Value.ToShortDateString), txtDistributer.Text.Trim.ToUpper & "-Sales", Val(txtcamt.Text.Trim), "Credit", txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, CDate(dtpchdate.Value.ToShortDateString), trv_id, trans_type, cbobranch.Text, cboaccno.Text.Trim, txtfyear.Text.Trim, 0, con1, trans)

                    Else
                        ' Here the insert passes 1 in the position where the branch for no
                        ' existing record passes 0; every other argument differs only in trimming.
                        bankres = bank.insertdetailsordinary_dup("sse" & txtInvoiceNo.Text.Trim.ToUpper, CDate(dtppDate.Value.ToShortDateString), txtDistributer.Text.Trim.ToUpper & "-Sales", Val(txtcamt.Text.Trim), "Credit", cbobank.Text.Trim.ToUpper, CDate(dtpchdate.Value.ToShortDateString), txtcno.Text.Trim, 1, "False", trans_type, trv_id, cbobranch.Text, cboaccno.Text, "Sales", 0, txtfyear.Text.Trim, 0, con1, trans)
                    End If
                Else
                    ' amntarr follows the same mapping as trans_type: 1 for rb3 or rb6, else 0.
                    If rb3.Checked = True Then   ''trans status from bankdetails table
                        amntarr = 1

                    ElseIf rb6.Checked = True Then
                        amntarr = 1

                    Else
                        amntarr = 0
                    End If
                    arr1 = bank.duplication_dup_in_bank_status("sse" & txtInvoiceNo.Text.Trim.ToUpper, con1, trans)

                    If arr1 = "exist" Then
                        bankres = bank.modifybankdetailsusingid_dup("sse" & txtInvoiceNo.Text.Trim.ToUpper, CDate(dtppDate.Value.ToShortDateString), txtDistributer.Text.Trim.ToUpper & "-Sales", Val(txtcamt.Text.Trim), "Credit", txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, CDate(dtpchdate.Value.ToShortDateString), trv_id, amntarr, cbobranch.Text.Trim, cboaccno.Text.Trim, txtfyear.Text.Trim, 0, con1, trans)
                    Else
                        bankres = bank.insertdetailsordinary_dup("sse" & txtInvoiceNo.Text.Trim.ToUpper, CDate(dtppDate.Value.ToShortDateString), txtDistributer.Text.Trim.ToUpper & "-Sales", Val(txtcamt.Text), "Credit", cbobank.Text.Trim.ToUpper, CDate(dtpchdate.Value.ToShortDateString), txtcno.Text.Trim, 0, "False", amntarr, trv_id, cbobranch.Text, cboaccno.Text, "Sales", 0, txtfyear.Text.Trim, 0, con1, trans)
                    End If
                End If
            End If
            If bankres = 1 Then
                'now we are checking the account is sales account or not .if it is sales account then only reduce the balance from sales account so the selected account is ledger account
                Dim bal As Double
                ' The debtor's balance is recomputed inside the transaction and written back to
                ' the sundry record; a result of 1 is needed for the final stage and the commit.
                bal = sun.getbalancesalesaccounts(txtDistributer.Text.Trim.ToUpper, "Debtor", con1, trans)
                c4 = sun.modifysundrydetailswithoutid("", txtDistributer.Text.Trim.ToUpper, bal, "Debtor", con1, trans) 'duplicate 14/8/2015

            End If
            ' txtmodpamt holds the earlier paid amount. When it is non-zero, it is taken back out
            ' of cash in hand and its cash transaction is deleted before the new amount is posted.
            If CDbl(txtmodpamt.Text.Trim) <> 0 Then
                cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), CDbl(txtmodpamt.Text.Trim), con1, trans)
                cash.deletecashtrans(getcashid("sse" & txtsearch.Text.Trim), con1, trans)
            End If
            ' Cash and Both modes add the new paid amount to cash in hand and record a cash
            ' transaction under the new invoice key.
            If rb1.Checked = True Or rb4.Checked = True Then
                cash.addcashinhand(com.fetch_companyTrans(con1, trans), CDbl(txtpaidamount.Text), con1, trans)
                cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), CDate(dtppDate.Value.ToShortDateString), CDbl(txtpaidamount.Text.Trim), 0, "sse" & txtInvoiceNo.Text.Trim, txtDistributer.Text.Trim.ToUpper & "-Spares Sales", txtfyear.Text.Trim, con1, trans)
            End If
            ' When the earlier cheque text is "nill", or it is blank while an earlier account
            ' number exists, the old bank transaction is deleted and the earlier cheque amount is
            ' taken off that account's balance.
            If txtcheque.Text = "nill" Or (txtcheque.Text = "" And txtmodacno.Text <> "") Then
                bank.deletetrans("sse" & txtInvoiceNo.Text.Trim.ToUpper, con1, trans)
                bank.redusebankbalance1(txtmodacno.Text.Trim, CDbl(txtmodchamt.Text.Trim), con1, trans) '7-9-2016 changed previously : reducebankbal.
            End If
            ' The two cash-through-bank modes add the bank amount to the chosen account and log a
            ' bank transaction under the new invoice key.
            If rb3.Checked = True Or rb6.Checked = True Then
                res = bank.addbankbalance1(cboaccno.Text, CDbl(txtcamt.Text.Trim), cbobank.Text, cbobranch.Text, con1, trans) '7-9-2016 changed previously : addbankbal.
                bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, con1, trans), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, CDate(dtppDate.Value.ToShortDateString), cboaccno.Text, 0, CDbl(txtcamt.Text), 0, "sse" & txtInvoiceNo.Text, txtDistributer.Text.Trim.ToUpper & "-Sales by cash through bank", txtfyear.Text.Trim, con1, trans)
            End If
            ' All other-expense updates and the commit happen only inside this branch. When c4 is
            ' not 1, nothing is committed, and the connection closes with the transaction still
            ' open, which rolls it back.
            If c4 = 1 Then
                Dim strs As String
                strs = bank.getchequestatus(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, txtcno.Text.Trim, con1, trans)
                ' The cheque status is also compared as the string "False" or "True".
                If CDbl(txtmodpamt.Text.Trim) <> 0 And strs = "False" Then
                    res = oe.deleteotherexpreport("sse" & txtInvoiceNo.Text.Trim, con1, trans)

                End If
                ' VB's And binds tighter than Or, so "nill" alone triggers the delete; the
                ' blank-text case also needs an earlier account number and strs = "False".
                If txtcheque.Text = "nill" Or txtcheque.Text.Trim = "" And txtmodacno.Text <> "" And strs = "False" Then
                    res = oe.deleteotherexpreport("sse" & txtInvoiceNo.Text.Trim, con1, trans)
                End If
                ' By the same precedence, any cheque text other than "nill" is enough here, and
                ' strs = "True" only matters when the text equals "nill".
                If txtcheque.Text.Trim <> "nill" Or txtcheque.Text <> "" And strs = "True" Then
                    oeval = oe.modifyotherexpenseswithidordinary("sse" & txtInvoiceNo.Text.Trim, CDate(dtppDate.Value.ToShortDateString), CDbl(txtpaidamount.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Sales through bank Cash(both)", "Credit", "Sales", txtoeid.Text.Trim, con1, trans) '16-6-2017

                End If
                If rb1.Checked = True Then
                    ' Cash, cash-through-bank and rb6 post paid plus bank amount as a new entry
                    ' whose id is "ca" plus a generated number. The rb5 entry below posts only the
                    ' paid amount, and only when the cheque status is "False".
                    oeval = oe.insertotherexpenseswithidduplicate("sse" & txtInvoiceNo.Text.Trim, CDate(dtppDate.Value.ToShortDateString), Val(txtpaidamount.Text.Trim) + Val(txtcamt.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Sales by cash", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                End If
                If rb3.Checked = True Then
                    oeval = oe.insertotherexpenseswithidduplicate("sse" & txtInvoiceNo.Text.Trim, CDate(dtppDate.Value.ToShortDateString), Val(txtpaidamount.Text.Trim) + Val(txtcamt.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Sales through bank(Cash)", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                End If
                If rb5.Checked = True And strs = "False" Then
                    oeval = oe.insertotherexpenseswithidduplicate("sse" & txtInvoiceNo.Text.Trim, CDate(dtppDate.Value.ToShortDateString), Val(txtpaidamount.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Sales through bank Cash(both) ", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans) '16-6-2017
                End If
                If rb6.Checked = True Then
                    oeval = oe.insertotherexpenseswithidduplicate("sse" & txtInvoiceNo.Text.Trim, CDate(dtppDate.Value.ToShortDateString), Val(txtpaidamount.Text.Trim) + Val(txtcamt.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Sales by cash(both)", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)

                End If

                ' The commit is reached only after every gated stage above has succeeded in turn.
                trans.Commit()
                con1.Close()
                MsgBox("Sales modified sucessfully to the database", MsgBoxStyle.Information, "Purchase entry")
                ' The refresh handler is called after the commit to reset the form.
                btnrefresh_Click(sender, e)
            Else


            End If


            Finally
                ' Runs on every path, including exceptions, so the connection is always closed;
                ' any uncommitted work is rolled back at this point.
                con1.Close()
            End Try
        End If
    End Sub
End Class
