' Handles the purchase button on the spare purchase form, checking the user's add right, the
' header fields, the item grid and the chosen payment mode before writing anything. Payment mode
' comes from the radio buttons: rb1 cash, rb2 cheque through bank, rb3 cash through bank, and rb4
' a combined mode whose variant is rb5 (cheque plus cash) or rb6 (bank cash plus cash). Once
' validation passes, one connection and one transaction are opened. The master row, the detail
' rows, stock, the purchase account, other expenses, bank details, the creditor, and cash or bank
' balances are then written in a chain, where each stage runs only when the one before it reported
' success. The transaction is committed only when the creditor stage returns 1. Otherwise it is
' rolled back.
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class SPARESPURCHASEENTRY
    Inherits System.Windows.Forms.Form


#Region "purchase_add"

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        ' The permission check comes before anything else, so a user without the add right changes
        ' nothing on screen, not even the refreshed cash balance.
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Refreshes txtcashbal from the current company's cash in hand, rounded to a whole number.
        ' Any error is swallowed, so the box keeps its previous value and the later cash-balance
        ' check uses that value.
        Try
            Dim tb As New DataTable
            tb = cash.getcashinhand(fetch_company())
            txtcashbal.Text = Math.Round(tb.Rows(0)(0))
        Catch ex As Exception

        End Try

        ' Required header fields are checked in screen order. The first empty one gets a message
        ' and focus, and the handler stops, so only one problem is reported per click.
        If txtInvoiceNo.Text.Trim = "" Then
            MsgBox("Please enter the bill no", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Invoice No")
            txtInvoiceNo.Focus()
            Exit Sub
        End If


        If txtRemarks.Text.Trim = "" Then
            MsgBox("Please enter remarks if any", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Remarks")
            txtRemarks.Focus()
            Exit Sub
        End If
        If txtSalesman.Text.Trim = "" Then
            MsgBox("Please enter salesman's details", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Salesman")
            txtSalesman.Focus()
            Exit Sub
        End If
        If txtDistributer.Text.Trim = "" Then
            MsgBox("Please enter distributer's name", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Distributer")
            txtDistributer.Focus()
            Exit Sub
        End If
        If txtplace.Text.Trim = "" Then
            MsgBox("Please enter distributer's place", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Place")
            txtplace.Focus()
            Exit Sub
        End If

        ' The paid amount must be numeric in every payment mode, including cheque-only modes, so 0
        ' has to be typed rather than left blank.
        If txtpaidamount.Text.Trim = "" Or Not IsNumeric(txtpaidamount.Text) Then
            MsgBox("Please enter paid amount", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Paid Amount")
            txtpaidamount.Clear()
            txtpaidamount.Focus()
            Exit Sub
        End If
        ' An empty third cell in the first grid row is read as "no items entered".
        If dgv.Rows(0).Cells(2).Value = "" Then
            MsgBox("Please make a purchase", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Machine Purchase")
            cmbItemname.Focus()
            Exit Sub
        End If
        Dim familytotal As Double
        ' Bill total is item amount plus tax plus freight minus discount. Example: 1000 + 180 + 50
        ' - 30 = 1200. Paying 700 cash with a 600 cheque gives 1300 > 1200, so both boxes are
        ' reset to 0 and the save stops.
        familytotal = Val(txtTAmt.Text) + Val(txtNetTax.Text) + Val(txtFrieght.Text) - Val(txtdiscount.Text)

        'validation for payment amount 
        If Val(txtpaidamount.Text) + Val(txtchamt.Text) > familytotal Then
            MsgBox("This Bill Amount is " & familytotal & "..Paid Amount Should be less than Bill Amount", MsgBoxStyle.OkOnly)
            txtpaidamount.Text = 0
            txtchamt.Text = 0
            txtpaidamount.Focus()
            Exit Sub
        End If


        ' Each payment mode checks its own bank fields. The paid checks against txtBillAmt differ
        ' between modes: only rb2 and rb3 add freight to the paid sum, while rb5 and rb6 compare
        ' paid plus cheque alone.
        If (rb2.Checked) Then '(Cheque thru bank )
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

            ' The literal "nill" is rejected in the same way as an empty cheque number.
            If txtcno.Text = "nill" Or txtcno.Text.Trim = "" Then
                MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                txtcno.Focus()
                Exit Sub
            End If
            If txtchamt.Text.Trim = "" Or Not IsNumeric(txtchamt.Text.Trim) Then
                MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                txtchamt.Focus()
                Exit Sub
            End If
            If Val(txtpaidamount.Text.Trim) + Val(txtchamt.Text.Trim) + Val(txtFrieght.Text) > Val(txtBillAmt.Text.Trim) Then
                MsgBox("paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtchamt.Focus()
                Exit Sub
            End If

        ElseIf (rb3.Checked) Then '(Cash Thru Bank)
            ' Cash through bank needs bank, branch, account and an amount but no cheque number.
            ' The amount may not exceed the balance shown in txtcbal.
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

            If txtchamt.Text.Trim = "" Or Not IsNumeric(txtchamt.Text.Trim) Then
                MsgBox("Please enter the cheque amount!", MsgBoxStyle.Information)
                txtchamt.Focus()
                Exit Sub
            End If
            If Val(txtpaidamount.Text.Trim) + Val(txtchamt.Text.Trim) + Val(txtFrieght.Text) > Val(txtBillAmt.Text.Trim) Then
                MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtpaidamount.Focus()
                Exit Sub
            End If

            'bank balance checking

            If Val(txtchamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
                ' The cheque amount box is cleared here, while the later shared bank-balance check
                ' sets it to 0.
                MsgBox("Paid amount should be less than bank balance!", MsgBoxStyle.Information)
                txtchamt.Text = ""
                txtchamt.Focus()
                Exit Sub
            End If
        ElseIf (rb5.Checked) Then '(Both cash Thru Bank and Cheque)
            ' For cheque-plus-cash, both the cheque amount and the paid amount must be numeric,
            ' and together they may not exceed txtBillAmt.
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
            If txtcno.Text.Trim = "nill" Or txtcno.Text.Trim = "" Then
                MsgBox("Please enter the cheque no!", MsgBoxStyle.Information)
                txtcno.Focus()
                Exit Sub
            End If
            If cboaccno.Text.Trim = "" Then
                MsgBox("Please select the accno!", MsgBoxStyle.OkOnly)
                cboaccno.Focus()
                Exit Sub
            End If
            If txtchamt.Text.Trim = "" Or Not IsNumeric(txtchamt.Text.Trim) Then
                MsgBox("Please enter the amount !", MsgBoxStyle.OkOnly)
                txtchamt.Focus()
                Exit Sub
            End If

            If txtpaidamount.Text.Trim = "" Or Not IsNumeric(txtpaidamount.Text.Trim) Then
                MsgBox("Please enter the amount !", MsgBoxStyle.OkOnly)
                txtpaidamount.Focus()
                Exit Sub
            End If
            If Val(txtpaidamount.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtpaidamount.Focus()
                Exit Sub
            End If

        ElseIf (rb6.Checked) Then '(both cash thru bank and cash )
            ' For bank-cash-plus-cash, no cheque number is asked for. The bank-balance limit for
            ' this mode is checked after the branch, at the shared bank check below.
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

            If txtchamt.Text.Trim = "" Or Not IsNumeric(txtchamt.Text.Trim) Then
                MsgBox("Please enter the amount !", MsgBoxStyle.OkOnly)
                txtchamt.Focus()
                Exit Sub
            End If
            If Val(txtpaidamount.Text) + Val(txtchamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtpaidamount.Focus()
                Exit Sub
            End If
        End If


        ' Applies in every mode: the hand-cash part may not exceed the cash in hand loaded at the
        ' top of the handler.
        If Val(txtpaidamount.Text.Trim) > Val(txtcashbal.Text.Trim) Then
            MsgBox("Paid Amount Should be lessthan cash balance")
            txtpaidamount.Text = 0
            txtpaidamount.Focus()
            Exit Sub
        End If

        ' Modes rb3 and rb6 take money straight from the bank balance, so their bank amount is
        ' limited by txtcbal.
        If rb3.Checked Or rb6.Checked Then ' bank paid cheked
            If Val(txtchamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
                MsgBox("Bank Amount Should be lessthan Bank balance")
                txtchamt.Text = 0
                txtchamt.Focus()
                Exit Sub
            End If
        End If

        ' The method text and the cheque flag ch are passed to the master and account inserts. ch
        ' is 1 only for the cheque modes rb2 and rb5. If no radio button matches, method stays
        ' Nothing and ch stays 0.
        Dim method As String
        Dim ch, cpuchamt As Integer
        If rb1.Checked Then 'cash thru hand
            method = "Cash"
            ch = 0
        End If
        If rb2.Checked Then 'cheque thru bank
            method = "Checque thru bank"
            ch = 1
            cpuchamt = 1
        End If
        If rb3.Checked Then 'cash thru bank
            method = "Cash thru bank"
            ch = 0
            cpuchamt = 1
        End If
        If rb4.Checked Then 'both 
            method = "Both"
            If rb5.Checked Then
                ch = 1
                cpuchamt = 1
            ElseIf rb6.Checked Then
                ch = 0
                cpuchamt = 1
            End If
        End If

        'od check for cheque  thru bank and cash thru bank

        Dim cdebit As Double
        Dim ccredit As Double
        Dim bal As Double
        If (rb2.Checked = True Or rb3.Checked = True) Then

            ' Overdraft guard for rb2 and rb3: balance is total credit minus total debit. Example:
            ' credit 100000 and debit 950000 give bal = -850000, and 850000 >= 800000 blocks the
            ' save. A deficit of 799999 is still allowed.
            cdebit = bank.fetchdebitamountduplicate
            ccredit = bank.fetchcreditamountduplicate()
            bal = ccredit - cdebit

            If bal < 0 Then

                If -bal >= 800000 Then
                    MsgBox("Your OD limit is 800000 only", MsgBoxStyle.Information, "Bank_Details")
                    Exit Sub
                End If
            End If

        End If

        Try
            ' Every insert and update below receives con1 and trans, so all of them either commit
            ' together or roll back together.
            con1.Open()
            trans = con1.BeginTransaction
            '---------------------------------------all check statuses---------------------------------------------
            Dim checkstatus As Integer
            If rb1.Checked = True Or rb4.Checked = True Then
                ' When the cash state check returns 0, changecashstate is called inside the same
                ' transaction before any cash is moved.
                checkstatus = cash.checkcashstate(fetch_company, con1, trans)
                If checkstatus = 0 Then
                    cash.changecashstate(fetch_company, con1, trans)

                End If
            End If

            If rb3.Checked = True Or rb6.Checked = True Then
                Dim ckbankstate As Int32
                ' The bank account is identified by upper-cased bank, branch and account number,
                ' and its state is changed when the check returns 0.
                ckbankstate = bank.checkbankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
                If ckbankstate = 0 Then
                    bank.changebankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
                End If
            End If

            If rb2.Checked = True Or rb5.Checked = True Then
                Dim b1 As Integer
                ' The cheque is checked against the bank, using "spu" plus the purchase number as
                ' the reference. A result of 1 rolls back and closes the connection before
                ' anything has been written.
                b1 = bank.duplication_check_dup_sales(txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, "spu" & lblPNo.Text.Trim, con1, trans)
                If b1 = 1 Then
                    MsgBox("Invalid cheque", MsgBoxStyle.Information, "PurchaseEntry")
                    trans.Rollback()
                    con1.Close()
                    Exit Sub
                End If
            End If
            Dim bankid As Integer

            ' bankid is 1 only for the modes that draw bank cash (rb3, rb6) and is passed to the
            ' bank details insert.
            If (rb3.Checked = True) Then
                bankid = 1

            ElseIf rb6.Checked = True Then
                bankid = 1

            Else
                bankid = 0

            End If

            Dim ck, cp As Integer
            ' ck must be 1 for the detail rows to be written. The first amount argument is item
            ' amount plus tax, without freight or discount. CDbl on txtBAmt and the CGST/SGST
            ' totals throws on non-numeric text, which the Catch turns into a rollback.
            ck = sp.insertpurchasemaster(lblPNo.Text.Trim, txtInvoiceNo.Text.Trim, txtDistributer.Text.Trim.ToUpper, txtplace.Text.Trim, txtSalesman.Text.Trim, Val(txtTAmt.Text.Trim) + Val(txtNetTax.Text.Trim), CDbl(txtpaidamount.Text.Trim), CDbl(txtBAmt.Text.Trim), txtRemarks.Text.Trim, dtppDate.Value.ToShortDateString.Trim, method, txtcno.Text, Val(txtchamt.Text), dtpcdate.Value.ToShortDateString, Val(txtdiscount.Text.Trim), Val(txtTAmt.Text.Trim), Val(txtNetTax.Text.Trim), Val(txttotalamount.Text.Trim), cbobank.Text.Trim.ToUpper, Val(txtoldbalance.Text.Trim), cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, ch, txtTIN.Text.Trim, Val(txtFrieght.Text), txtgst.Text.Trim.ToUpper, cmbstate.Text.Trim.ToUpper, txtst_code.Text.Trim.ToUpper, cmbadv.Text.Trim, CDbl(txtcgstt.Text), CDbl(txtsgstt.Text), con1, trans)

            Dim Item_detail As Integer
            If ck = 1 Then
                Dim counter As Integer = 0

                ' Runs to Count - 2, so the last grid row is never written. A failed row stops the
                ' loop, and Item_detail then decides whether the stock step runs.
                For counter = 0 To dgv.Rows.Count - 2
                    ' The CDbl conversions of the grid GST cells throw on empty cells, which also
                    ' ends in the Catch rollback.
                    Item_detail = sp.insertpurchasedetails(lblPNo.Text, Val(dgv.Rows(counter).Cells("colslno").Value), dgv.Rows(counter).Cells("colCategory").Value.ToString(), dgv.Rows(counter).Cells("colSubCategory").Value.ToString(), dgv.Rows(counter).Cells("colitemname").Value, dgv.Rows(counter).Cells("colitemcode").Value, dgv.Rows(counter).Cells("colquantity").Value, dgv.Rows(counter).Cells("colactualamount").Value, dgv.Rows(counter).Cells("coltaxamt").Value, dgv.Rows(counter).Cells("colSprice").Value, dgv.Rows(counter).Cells("colSaletax").Value, dgv.Rows(counter).Cells("colBcode").Value, dgv.Rows(counter).Cells("coltax").Value, dtppDate.Value.ToShortDateString, CDbl(dgv.Rows(counter).Cells("colCGST").Value), CDbl(dgv.Rows(counter).Cells("colSGST").Value), CDbl(dgv.Rows(counter).Cells("colcgstamt").Value), CDbl(dgv.Rows(counter).Cells("colsgstamt").Value), con1, trans)
                    If Item_detail <= 0 Then Exit For
                Next

            End If
            '--------------STOCK details update------------------------------------------

            Dim Stockstatus As Integer
            ' Stock is touched only when the last detail insert returned more than 0. Each row
            ' either updates an existing stock entry or inserts a new one, depending on
            ' itemcheckinstock.
            If Item_detail > 0 Then
                Dim counter As Integer = 0
                Dim itemcs As Integer

                For counter = 0 To dgv.Rows.Count - 2
                    ' itemcheckinstock looks up the row by item name, category, subcategory and
                    ' code. The value 1 sends the row to updatestock with its quantity, and
                    ' anything else sends it to sp.insertstock with prices, tax and the state.
                    itemcs = itemcheckinstock(dgv.Rows(counter).Cells("colitemname").Value, dgv.Rows(counter).Cells("colCategory").Value, dgv.Rows(counter).Cells("colSubcategory").Value, dgv.Rows(counter).Cells("colBcode").Value, con1, trans)
                    '-------------- check if Stock_INFO details insert is 1---------------------------
                    If itemcs = 1 Then
                        'if the  the stock details is already in the db then it is updated
                        Stockstatus = updatestock(dgv.Rows(counter).Cells("colitemname").Value.ToString(), dgv.Rows(counter).Cells("colCategory").Value, dgv.Rows(counter).Cells("colSubcategory").Value, dgv.Rows(counter).Cells("colquantity").Value, dgv.Rows(counter).Cells("colBcode").Value, con1, trans)
                    Else
                        'else a new entry is made  in Stock_info table
                        Stockstatus = sp.insertstock(dgv.Rows(counter).Cells("colitemname").Value.ToString(), dgv.Rows(counter).Cells("colquantity").Value, dgv.Rows(counter).Cells("colSaletax").Value, dgv.Rows(counter).Cells("colactualamount").Value, dgv.Rows(counter).Cells("colSprice").Value, dgv.Rows(counter).Cells("colBcode").Value, dgv.Rows(counter).Cells("coltax").Value, dgv.Rows(counter).Cells("colCategory").Value, dgv.Rows(counter).Cells("colSubCategory").Value, CDbl(dgv.Rows(counter).Cells("colCGST").Value), CDbl(dgv.Rows(counter).Cells("colSGST").Value), cmbstate.Text.Trim.ToUpper, con1, trans)
                    End If

                Next
            End If
            '-------------------------------All Account insertion-----------------------------
            If Stockstatus > 0 Then
                ' Stockstatus holds the result of the last grid row only. The account amount
                ' repeats the bill total formula: tax + items + freight - discount.
                cp = sp.insertpurchaseaccount("spu" & lblPNo.Text.Trim, dtppDate.Value.ToShortDateString.Trim, txtDistributer.Text.Trim.ToUpper, Val(txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) + Val(txtFrieght.Text) - Val(txtdiscount.Text.Trim), method, Val(txtchamt.Text.Trim), txtcno.Text.Trim, dtpcdate.Value.ToShortDateString, CDbl(txtpaidamount.Text.Trim), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, ch, con1, trans)
            End If


            '-------------------------otherexpense------------------------
            Dim othe As Integer
            ' Other expense rows use the "spu" reference and a "ca" prefixed new id. rb1, rb3 and
            ' rb6 book paid plus cheque amount, rb5 books only the paid amount, and rb2 writes no
            ' expense row and just sets othe to 1 so the chain continues.
            If cp = 1 Then
                If rb3.Checked = True Then
                    othe = oe.insertotherexpenseswithidduplicate("spu" & lblPNo.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString, Val(txtpaidamount.Text.Trim) + Val(txtchamt.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Machine Purchase through bank(Cash)", "Debit", "Purchase", 0, "ca" & generate_otherexp_Id(), txtfyear.Text.Trim(), con1, trans)
                End If
                If rb6.Checked = True Then
                    othe = oe.insertotherexpenseswithidduplicate("spu" & lblPNo.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString, Val(txtpaidamount.Text.Trim) + Val(txtchamt.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Machine Purchase through bank(bankcash & Cash)", "Debit", "Purchase", 0, "ca" & generate_otherexp_Id(), txtfyear.Text.Trim(), con1, trans)
                End If
                If rb1.Checked = True Then
                    othe = oe.insertotherexpenseswithidduplicate("spu" & lblPNo.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString, Val(txtpaidamount.Text.Trim) + Val(txtchamt.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Machine Purchase by cash", "Debit", "Purchase", 0, "ca" & generate_otherexp_Id(), txtfyear.Text.Trim(), con1, trans)
                End If
                If rb5.Checked = True Then
                    othe = oe.insertotherexpenseswithidduplicate("spu" & lblPNo.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString, Val(txtpaidamount.Text.Trim), txtDistributer.Text.Trim.ToUpper & "-Purchase through bank Cash(both) ", "Debit", "Purchase", 0, "ca" & generate_otherexp_Id(), txtfyear.Text.Trim(), con1, trans)
                End If
                If rb2.Checked = True Then
                    othe = 1
                End If
            End If

            Dim bd As Integer
            ' The bank details row is written for every mode that gets this far, using the cheque
            ' amount, bankid and ch. For cash-only payments that amount is whatever txtchamt
            ' holds.
            If othe = 1 Then
                '----------------------------bankdetails-----------------------------
                bd = bank.insertdetailsordinary_dup("spu" & lblPNo.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString, txtDistributer.Text.Trim.ToUpper & "-Purchase", Val(txtchamt.Text.Trim), "Debit", cbobank.Text.Trim.ToUpper, dtpcdate.Value.ToShortDateString, txtcno.Text.Trim, 1, "False", bankid, ch, cbobranch.Text.Trim, cboaccno.Text.Trim, "Purchase", 0, txtfyear.Text.Trim(), 0, con1, trans)
            End If

            '----------------------------sundry debtors---------------------------

            Dim ix As Integer
            If bd = 1 Then
                Dim m As String
                ' The duplicate check's result is matched against its exact message text. On a
                ' match the existing creditor is modified, otherwise a new creditor is inserted,
                ' both with txtBAmt.
                m = sun.checkduplicationsundrydetails(txtDistributer.Text.Trim.ToUpper, "Creditor", con1, trans)
                If m = "The name is already entered !,Please enter another one" Then
                    ix = sun.modifysundrydetailswithoutid(lblPNo.Text.Trim, txtDistributer.Text.Trim.ToUpper, Val(txtBAmt.Text.Trim), "Creditor", con1, trans)
                Else
                    ix = sun.insertsundrydetails(lblPNo.Text.Trim(), txtDistributer.Text.Trim.ToUpper, Val(txtBAmt.Text.Trim), "Creditor", con1, trans)
                End If

            End If
            ' Only ix = 1 leads to the balance updates and the commit. Any earlier stage that
            ' failed leaves ix at 0 and falls through to the rollback below.
            If ix = 1 Then
                'update cash in hand
                If rb1.Checked Or rb4.Checked = True Then
                    Dim ccash As Integer
                    ' A result of 0 means no cash-in-hand entry exists. The whole purchase is
                    ' rolled back and the user is asked to make that entry first.
                    ccash = cash.cashstatuscheck(fetch_company, con1, trans)
                    If ccash = 0 Then
                        MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                        trans.Rollback()
                        con1.Close()
                        Exit Sub
                    Else
                        ' Cash in hand is reduced by the paid amount, and a matching cash
                        ' transaction is recorded under the "spu" reference.
                        cash.subtractcashinhand(fetch_company(), CDbl(txtpaidamount.Text), con1, trans)
                        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtppDate.Value.ToShortDateString, 0, CDbl(txtpaidamount.Text.Trim), "spu" & lblPNo.Text.Trim, txtDistributer.Text.Trim.ToUpper & "-Spare Purchase", txtfyear.Text.Trim(), con1, trans)
                    End If
                End If
                If rb3.Checked = True Or rb6.Checked = True Then
                    ' Only rb3 and rb6 reduce the bank balance and log a bank transaction, both
                    ' with the cheque amount. The cheque modes rb2 and rb5 change no bank balance
                    ' here.
                    bank.redusebankbalance(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, CDbl(txtchamt.Text.Trim), con1, trans)
                    'banktransaction insert
                    bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, con1, trans), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, dtppDate.Value.ToShortDateString, cboaccno.Text.Trim, CDbl(txtchamt.Text.Trim), 0, 0, "spu" & lblPNo.Text, txtDistributer.Text.Trim.ToUpper & "-Purchase by cash through bank", txtfyear.Text.Trim(), con1, trans)
                End If
                ' After the commit the form is cleared and reloaded through PURCHASEENTRY_Load,
                ' which prepares it for the next purchase.
                trans.Commit()
                con1.Close()

                MsgBox("Purchase added successfully to the database", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Added")
                allclear()
                PURCHASEENTRY_Load(sender, e)
            Else
                trans.Rollback()
                con1.Close()
                MsgBox("Failed to add", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Add")
            End If
        Catch ex As Exception
            ' A committed or rolled-back SqlTransaction has no Connection. The guard therefore
            ' rolls back only a transaction that is still open, then closes the connection and
            ' shows the error text.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region


End Class
