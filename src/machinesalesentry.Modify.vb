' Rewrites a saved machine sale from the form's current contents after a permission check and a
' long run of field and payment checks. All database work runs inside one transaction on con1.
' Invoice numbers starting with A or B go through the machine-master path, and all others through
' the DC-queue path. In both paths the old machines are first returned to stock and stamping, and
' then sale, account and debtor rows are rebuilt from the grid dgv. A shared bank, stock,
' customer, cash and other-expense sequence follows, in which each step's affected-row count gates
' the next. The transaction commits only when that chain reaches the sales-details step, and any
' exception rolls it back and is rethrown.
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The handler returns nothing; its result is the set of rows changed in the database. Every
    ''' validation exit happens before BeginTransaction, so a rejected form leaves the database
    ''' untouched. Exits that happen after the transaction starts close con1 without committing.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click

        ' The right is checked first, so a user without it never reaches validation or ID
        ' generation.
        If User.Right_To_Mod_Trn = False Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' These Integers hold affected-row counts from successive data calls. Each starts at 0, so
        ' a step that is skipped leaves its counter at 0, and every later step gated on that
        ' counter is skipped as well.
        Dim i, n, q, r, s, t, u, v, w, x, y, z, aa, ab, ac, ad, ae, l, w1 As Integer
        Dim p As String
        Dim aq As String
        Dim o, g As Integer
        Dim dt1 As New DataTable
        ' One AMC id is generated here and reused for every grid row inserted by insertamcdetails.
        ' It is generated even when a later check exits the sub.
        Dim a As String = amccreation.generateAMC_Id()

        If txtName.Text.Trim = "" Then
            MsgBox("Please enter customer name /shop name !", MsgBoxStyle.Information, "Customer Name")
            txtName.Focus()

            Exit Sub
        End If

        If txtaddress.Text.Trim = "" Then
            MsgBox("Please enter Customer's Address / shop Address!", MsgBoxStyle.Information, "Shop Address")
            txtaddress.Focus()
            Exit Sub
        End If

        ' The phone number must be non-empty and numeric. Rejected text is cleared before focus
        ' returns to the box, unlike the name and address checks, which keep what was typed.
        If txtPhone.Text.Trim = "" Or IsNumeric(txtPhone.Text.Trim) = False Then
            MsgBox("Please enter customer's phone/mobile number!", MsgBoxStyle.Information, "Customer Phone")
            txtPhone.Clear()
            txtPhone.Focus()
            Exit Sub
        End If


        If txtplace.Text.Trim = "" Then
            MsgBox("Please enter Customer's place!", MsgBoxStyle.Information, "Place")
            txtplace.Focus()
            Exit Sub
        End If

        If txtcst.Text.Trim = "" Then
            MsgBox("Please enter Customer's cst!", MsgBoxStyle.Information, "Cst")
            txtcst.Focus()
            Exit Sub
        End If
        If txttin.Text.Trim = "" Then
            MsgBox("Please enter Customer's tin!", MsgBoxStyle.Information, "Tin")
            txttin.Focus()
            Exit Sub
        End If


        ' An empty tax, cess, total, grand total or balance box is treated as "no machine added",
        ' and each of these moves focus to cboCompany.
        If txtTaxAmt.Text.Trim = "" Then
            MsgBox("Please Add a mechine for Sale !", MsgBoxStyle.Information, "Add Mechine")
            cboCompany.Focus()
            Exit Sub
        End If

        If txtCess.Text.Trim = "" Then
            MsgBox("Please Add a Cess for Sale !", MsgBoxStyle.Information, "Add Mechine")
            cboCompany.Focus()
            Exit Sub
        End If
        If txtTotal.Text.Trim = "" Then
            MsgBox("Please Add a mechine for Sale !", MsgBoxStyle.Information, "Add Mechine")
            cboCompany.Focus()
            Exit Sub
        End If
        If txtGtot.Text.Trim = "" Then
            MsgBox("Please Add a mechine for Sale !", MsgBoxStyle.Information, "Add Mechine")
            cboCompany.Focus()
            Exit Sub
        End If

        ' This emptiness test does not trim the text. The numeric test for the paid amount comes
        ' later, after the discount emptiness check.
        If txtPaidAmt.Text = "" Then
            MsgBox("Please enter paid amount !", MsgBoxStyle.Information, "Paid Amount")
            txtPaidAmt.Focus()
            Exit Sub
        End If



        ' A numeric cheque amount is required for every pay mode, including cash. A cash-only sale
        ' therefore has to carry 0 here.
        If txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text) = False Then
            MsgBox("please enter Cheque amount  ", MsgBoxStyle.Information, "Cheque Amount")
            txtcamt.Clear()
            txtcamt.Focus()
            Exit Sub

        End If


        If txtdiscount.Text.Trim = "" Then
            MsgBox("Please enter discount amount!", MsgBoxStyle.Information, "Discount")
            txtdiscount.Focus()
            Exit Sub
        End If

        If IsNumeric(txtPaidAmt.Text.Trim) = False Then
            MsgBox("Please enter paidamount in numbers!", MsgBoxStyle.Information, "Paid Amount")
            txtPaidAmt.Clear()
            txtPaidAmt.Focus()
            Exit Sub
        End If

        If IsNumeric(txtdiscount.Text.Trim) = False Then
            MsgBox("Please enter discount in numbers!", MsgBoxStyle.Information, "Discount Amount")
            txtdiscount.Clear()
            txtdiscount.Focus()
            Exit Sub
        End If

        If txtBalAmt.Text.Trim = "" Then
            MsgBox("Please Add a mechine for Sale !", MsgBoxStyle.Information, "Add Mechine")
            cboCompany.Focus()
            Exit Sub
        End If
        If cboSaleType.Text.Trim = "" Then
            MsgBox("please select a sale type", MsgBoxStyle.Information, "Sale Type")
            cboSaleType.Focus()
            Exit Sub
        End If

        ' A blank value in cell 2 of the grid's first row also counts as "no machine added".
        If dgv.Rows(0).Cells(2).Value = "" Then
            MsgBox("Please Add a mechine for Sale !", MsgBoxStyle.Information, "Add Mechine")
            cboCompany.Focus()
            Exit Sub
        End If
        If rbopt1.Checked = False And rbopt2.Checked = False Then
            MsgBox("Please select a form type!", MsgBoxStyle.Information, "Form Type")
            rbopt1.Focus()
            Exit Sub
        End If

        If cboexecutive.Text.Trim = "" Then
            MsgBox("Please enter Sales Executive!", MsgBoxStyle.Information, "Exicutive")
            txtdiscount.Focus()
            Exit Sub
        End If
        ' Each pay mode has its own checks. Cash (rb1) only caps paid plus cheque amount at
        ' txtBillAmt: for example, a bill of 10000 with 6000 paid and a 5000 cheque totals 11000
        ' and is rejected. The rb2/rb5 modes require bank, branch, account, cheque number and
        ' amount. The rb3/rb6 modes require the same except the cheque number. rb4 by itself adds
        ' no check here.
        If rb1.Checked = True Then
            If Val(txtPaidAmt.Text) + Val(txtcamt.Text) > Val(txtBillAmt.Text) Then
                MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                txtPaidAmt.Focus()
                Exit Sub
            End If
        ElseIf rb2.Checked = True Or rb5.Checked = True Then
            If cbobank.Text = "" Then
                MsgBox("Please select the bank name", MsgBoxStyle.Information)
                cbobank.Focus()
                Exit Sub
            Else
                If cbobranch.Text.Trim = "" Then
                    MsgBox("please select the branch name", MsgBoxStyle.Information)
                    cbobranch.Focus()
                    Exit Sub
                Else
                    If cboaccno.Text.Trim = "" Then
                        MsgBox("please select the account number", MsgBoxStyle.Information)
                        cboaccno.Focus()
                        Exit Sub
                    Else
                        ' The text "nill" is rejected in the same way as an empty cheque number.
                        If txtcno.Text.Trim = "" Or txtcno.Text = "nill" Then
                            MsgBox("please enter the cheque number", MsgBoxStyle.Information)
                            txtcno.Focus()
                            Exit Sub
                        Else
                            If txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text) = False Then
                                MsgBox("please enter the cheque amount", MsgBoxStyle.Information)
                                txtcamt.Clear()
                                txtcamt.Focus()
                                Exit Sub
                            Else
                                If Val(txtPaidAmt.Text) + Val(txtcamt.Text) > Val(txtBillAmt.Text) Then
                                    MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                                    txtcamt.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        ElseIf rb3.Checked = True Or rb6.Checked = True Then
            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank name", MsgBoxStyle.Information)
                cbobank.Focus()
                Exit Sub
            Else
                If cbobranch.Text.Trim = "" Then
                    MsgBox("please select the branch name", MsgBoxStyle.Information)
                    cbobranch.Focus()
                    Exit Sub
                Else
                    If cboaccno.Text.Trim = "" Then
                        MsgBox("please select the account number", MsgBoxStyle.Information)
                        cboaccno.Focus()
                        Exit Sub
                    Else
                        If txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text) = False Then
                            MsgBox("please enter the cheque amount", MsgBoxStyle.Information)
                            txtcamt.Clear()
                            txtcamt.Focus()
                            Exit Sub
                        Else
                            If Val(txtPaidAmt.Text.Trim) + Val(txtcamt.Text.Trim) > Val(txtBillAmt.Text.Trim) Then
                                MsgBox("Paid amount should be less than or equal to the total amount!", MsgBoxStyle.Information)
                                txtPaidAmt.Focus()
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Dim str, str1 As String


        ' A name and place combination that already exists only raises a warning; answering Yes
        ' continues with the modification.
        Dim x12 As String = cs.check_nameplacecombination(txtName.Text.ToUpper.Trim, txtplace.Text.ToUpper.Trim)
        If x12 = "exist" Then
            If MsgBox("This Customer  already exist ! Do you want to  proceed ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' The bill amount is recomputed independently of txtBillAmt as total + tax + freight −
        ' discount, where Val turns blank boxes into 0. For example, 20000 + 3600 + 400 − 1000 =
        ' 23000, so paying 15000 in cash plus a 9000 cheque (24000) is refused.
        Dim billamt As Double = Val(txtTotal.Text) + Val(txtTaxAmt.Text) + Val(txtFright.Text) - Val(txtdiscount.Text)
        If Val(txtPaidAmt.Text) + Val(txtcamt.Text) > billamt Then
            MsgBox("Paid amount should be less than bill amount..Thi bill Amount is Rs " & billamt & "/-")
            txtPaidAmt.Focus()
            Exit Sub
        End If

        ' The instalment may not exceed the balance. Both values go through Val, so a blank
        ' instalment counts as 0 and passes.
        If Val(txtinstallamt.Text) > Val(txtBalAmt.Text) Then
            MsgBox("The Instalment Amount should be lessthan or equal to Balance Amount")
            txtinstallamt.Clear()
            txtinstallamt.Focus()
            Exit Sub
        End If

        ' Exceeding the credit limit is a soft stop: Yes continues. A blank limit is read by Val
        ' as 0, so any positive balance raises the prompt.
        If Val(txtBalAmt.Text) > Val(txtCreditLimit.Text) Then
            If MsgBox("The Credit Limit of " & txtName.Text & " Is  ' " & txtCreditLimit.Text & "/- '..   Do you want to Continue..?..", MsgBoxStyle.YesNo, "Credit limit Exceeds..") = MsgBoxResult.No Then

                txtPaidAmt.Focus()
                Exit Sub


            End If


        End If

        ' Validation has already forced one of the two option buttons, so p is always "8" or "8b"
        ' from here on.
        If rbopt1.Checked = True Then
            p = "8"
        ElseIf rbopt2.Checked = True Then
            p = "8b"
        End If
        ' These are separate Ifs, not ElseIf. loc is 1 for the cheque modes (rb2, or rb4 with rb5)
        ' and 0 otherwise. If none of rb1 to rb4 is checked, paymode stays Nothing.
        Dim paymode As String
        Dim loc As Integer
        If rb1.Checked = True Then
            paymode = "Cash"
            loc = 0
        End If
        If rb2.Checked = True Then
            paymode = "Checque thru bank"
            loc = 1
        End If
        If rb3.Checked = True Then
            paymode = "Cash thru bank"
            loc = 0
        End If
        If rb4.Checked = True Then
            paymode = "Both"
            If rb5.Checked = True Then
                loc = 1
            Else
                loc = 0
            End If
        End If

        ' The id is stored in txtoeid because the later other-expense modification reads it from
        ' that box. It must therefore be set before that step runs.
        Dim s1 As String = getoeid("S" & txtInvoiceNo.Text.Trim)
        txtoeid.Text = s1

        ' The same connection and transaction are passed to every data call below, so all of the
        ' writes commit or roll back together.
        If con1.State = ConnectionState.Closed Then
            con1.Open()

        End If
        trans = con1.BeginTransaction()
        Try

        ' For cash and "Both" sales, the company's cash state is switched whenever checkcashstate
        ' reports 0.
        If rb1.Checked = True Or rb4.Checked = True Then
            Dim id As Integer
            id = cash.checkcashstate(com.fetch_company(), con1, trans)
            If id = 0 Then
                cash.changecashstate(com.fetch_company(), con1, trans)

            End If
        End If
        ' For cash-through-bank modes, the bank state is checked and, when 0, changed for the
        ' upper-cased bank, branch and account.
        If rb3.Checked = True Or rb6.Checked = True Then
            Dim id As Integer
            id = bank.checkbankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
            If id = 0 Then
                bank.changebankstate(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, con1, trans)
            End If
        End If

        ' In cheque modes the cheque is checked against other sales, with this invoice's "ms" key
        ' passed along. A result of 1 aborts the whole modification before anything is committed.
        If rb2.Checked = True Or rb5.Checked = True Then
            str = bank.duplication_check_dup_sales(txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, "ms" & txtInvoiceNo.Text.Trim.ToUpper, con1, trans)
            If str = 1 Then
                MsgBox("Invalid cheque", MsgBoxStyle.Information, "Sales Entry")
                txtcno.Text = ""
                txtcno.Focus()
                con1.Close()
                Exit Sub
            End If
        End If
        ' This check runs for every pay mode using whatever is in txtcno, not only for cheque
        ' modes.
        i = bank.duplication_check_origin11(txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, "ms" & txtInvoiceNo.Text.Trim, con1, trans)
        If i = 1 Then
            MsgBox("Cheque Number already entered!", MsgBoxStyle.Information)
            con1.Close()
            Exit Sub
        End If

        ' getcancelstate returns text, and only the exact string "True" blocks the modification.
        Dim cancel_state As String = bank.getcancelstate(cbobank.Text.Trim, txtcno.Text.Trim, con1, trans)
        If cancel_state = "True" Then
            MsgBox("Cancelled cheque No can't modified!", MsgBoxStyle.Information)
            txtcno.Text = ""
            txtcno.Focus()
            con1.Close()

            Exit Sub
        End If
        ' The cancel state keyed by this invoice's "ms" id is changed on every modification,
        ' whatever the pay mode.
        bank.changecancelstate("ms" & txtInvoiceNo.Text.Trim.ToUpper, con1, trans)

        ' Only the first character decides the path: A, a, B or b use the machine master, and
        ' anything else uses the DC queue. An empty invoice number makes Substring throw inside
        ' the Try, which rolls the transaction back.
        If txtInvoiceNo.Text.Trim().ToString().Substring(0, 1) = "A" Or txtInvoiceNo.Text.Trim().ToString().Substring(0, 1) = "a" Or txtInvoiceNo.Text.Trim().ToString().Substring(0, 1) = "B" Or txtInvoiceNo.Text.Trim().ToString().Substring(0, 1) = "b" Then
            Dim name, paybill As String
            ' The name is read before the master update runs. Its value is used later to recompute
            ' that debtor's balance.
            name = se.fetchname(txtInvoiceNo.Text.Trim)
            ' The instalment pay value is the typed payday when the first mode item is selected,
            ' and the picker's short date otherwise.
            If cbomode.SelectedIndex = 0 Then
                paybill = txtpayday.Text
            Else
                paybill = DateTimePicker1.Value.ToShortDateString.ToString
            End If
            ' This is the master update for the invoice. The phone and total values are each
            ' passed twice. Its row count q gates the reversal steps that follow.
            q = se.updatemachinemaster(txtInvoiceNo.Text.Trim, p, txtName.Text.Trim, txtaddress.Text.Trim, txtplace.Text, txtPhone.Text.Trim, txtPhone.Text.Trim, txtcst.Text.Trim, txttin.Text.Trim, dtpPaydate.Value.ToShortDateString.Trim, cboSaleType.Text.Trim, Val(txtTaxAmt.Text), Val(txtCess.Text.Trim), Val(txtTotal.Text.Trim), Val(txtdiscount.Text.Trim), Val(txtGtot.Text.Trim), Val(txtPaidAmt.Text.Trim), Val(txtTotal.Text.Trim), Val(txtBalAmt.Text.Trim), txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtpanchayath.Text.Trim.ToUpper, cboexecutive.Text.Trim, lblno.Text.Trim, paymode, txtcno.Text.Trim, Val(txtcamt.Text.Trim), cbobank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString(), cbowaranty.Text.Trim, Val(txtoldbalance.Text.Trim), cboexchange.Text.Trim, cbomode.Text.Trim, paybill, Val(txtinstallamt.Text.Trim), cmbchoice.Text.Trim, cmbstate.Text.Trim, Val(txtFright.Text), loc, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, txtCustID.Text.Trim, Val(txtcgstt.Text), Val(txtsgstt.Text), txtgst.Text.Trim.ToUpper, cmbstate.Text.Trim.ToUpper, txtst_code.Text.Trim.ToUpper, cmbadv.Text.Trim, txttcs.Text.Trim, 0, con1, trans)

            If q > 0 Then
                ' The machines previously saved on this invoice are loaded, with items 0–2 of each
                ' row identifying one machine. Each is returned to stock and old stamping, and its
                ' AMC, customer and history rows are updated, so the old sale is undone before the
                ' grid is written back.
                dt1 = se.fetchmachinefromdetails(txtInvoiceNo.Text.Trim, con1, trans)

                For i = 0 To dt1.Rows.Count - 1
                    x = se.addintostock(dt1.Rows(i).Item(0), dt1.Rows(i).Item(1), dt1.Rows(i).Item(2), con1, trans)
                    y = se.addintostampingold(dt1.Rows(i).Item(0), dt1.Rows(i).Item(1), dt1.Rows(i).Item(2), con1, trans)
                    z = se.updateamcdetails(dt1.Rows(i).Item(0), dt1.Rows(i).Item(1), dt1.Rows(i).Item(2), con1, trans)
                    aa = se.updatecustomerrecords(dt1.Rows(i).Item(0), dt1.Rows(i).Item(1), dt1.Rows(i).Item(2), con1, trans)
                    l = ch.updateMachinehistory(dt1.Rows(i).Item(0), dt1.Rows(i).Item(1), dt1.Rows(i).Item(2), con1, trans)
                    If x <= 0 Or y <= 0 Or aa <= 0 Then Exit For
                Next
            End If
            ' The loop stops at the first pass whose x, y or aa is 0, so those counts are tested.
            ' z may be 0, which lets the sale proceed when no warranty rows were
            ' updated.
            If x > 0 And y > 0 And z >= 0 And aa > 0 Then
                ' The old sales-report rows are deleted only after a successful reversal. When dt1
                ' has no rows, x, y and aa stay 0, so ab stays 0 and none of the following writes
                ' in this branch run.
                ab = se.Deletesalesreport(txtInvoiceNo.Text.Trim, con1, trans)
            End If

            If ab > 0 Then
                ' The loop stops at Rows.Count − 2, which leaves out the grid's last row. For
                ' example, with 4 rows it visits indexes 0 to 2.
                For g = 0 To dgv.Rows.Count - 2
                    ' A blank cell 11 selects the insert without stamp details. Otherwise cell 12
                    ' and cell 11, converted to a DateTime, are also passed. ac keeps only the
                    ' last row's count.
                    If dgv.Rows(g).Cells(11).Value.ToString = "" Then
                        ac = se.insertsalereport2(txtInvoiceNo.Text.Trim, dgv.Rows(g).Cells(1).Value, dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, dgv.Rows(g).Cells(7).Value, dgv.Rows(g).Cells(8).Value, dgv.Rows(g).Cells(9).Value, dgv.Rows(g).Cells(10).Value, dgv.Rows(g).Cells(13).Value, dgv.Rows(g).Cells(5).Value, dgv.Rows(g).Cells(6).Value, dgv.Rows(g).Cells("colmin").Value, dgv.Rows(g).Cells("colmax").Value, dgv.Rows(g).Cells("Colsensi").Value, cmbchoice.Text.Trim, cmbstate.Text.Trim, dtpPaydate.Value.ToShortDateString(), dgv.Rows(g).Cells("colClass").Value, dgv.Rows(g).Cells("colMachineID").Value, dgv.Rows(g).Cells("colLmo").Value, dgv.Rows(g).Cells("colOffice").Value, dgv.Rows(g).Cells("colCircle").Value, dgv.Rows(g).Cells("colCGST").Value, dgv.Rows(g).Cells("colcgstamt").Value, dgv.Rows(g).Cells("colSGST").Value, dgv.Rows(g).Cells("colsgstamt").Value, dgv.Rows(g).Cells("colcess").Value, con1, trans)
                    Else
                        ac = se.insertsalereport(txtInvoiceNo.Text.Trim, dgv.Rows(g).Cells(1).Value, dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, dgv.Rows(g).Cells(7).Value, dgv.Rows(g).Cells(8).Value, dgv.Rows(g).Cells(9).Value, dgv.Rows(g).Cells(10).Value, dgv.Rows(g).Cells(13).Value, dgv.Rows(g).Cells(12).Value, Convert.ToDateTime(dgv.Rows(g).Cells(11).Value.ToString()), dgv.Rows(g).Cells(5).Value, dgv.Rows(g).Cells(6).Value, dgv.Rows(g).Cells("colmin").Value, dgv.Rows(g).Cells("colmax").Value, dgv.Rows(g).Cells("Colsensi").Value, cmbchoice.Text.Trim, cmbstate.Text.Trim, dtpPaydate.Value.ToShortDateString(), dgv.Rows(g).Cells("colClass").Value, dgv.Rows(g).Cells("colMachineID").Value, dgv.Rows(g).Cells("colLmo").Value, dgv.Rows(g).Cells("colOffice").Value, dgv.Rows(g).Cells("colCircle").Value, dgv.Rows(g).Cells("colCGST").Value, dgv.Rows(g).Cells("colcgstamt").Value, dgv.Rows(g).Cells("colSGST").Value, dgv.Rows(g).Cells("colsgstamt").Value, dgv.Rows(g).Cells("colcess").Value, con1, trans)
                    End If
                Next
            End If

            If ac > 0 Then
                For g = 0 To dgv.Rows.Count - 2
                    ' The warranty end is the pay date plus cell 6 in years; a value of 2 ends it
                    ' two years after the pay date. Every row shares the AMC id a generated at the
                    ' start.
                    ad = insertamcdetails(dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, txtName.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtPhone.Text.Trim.ToUpper, 0, dtpPaydate.Value.ToShortDateString(), "Under Warranty", "", dtpPaydate.Value.AddYears(dgv.Rows(g).Cells(6).Value), dgv.Rows(g).Cells(13).Value, txtaddress.Text.Trim.ToUpper, a, dgv.Rows(g).Cells("colMachineID").Value, con1, trans)
                Next
            End If
            If ad > 0 Then
                ' The sales account amount excludes tax: total − discount + freight. For example,
                ' 20000 − 1000 + 400 = 19400.
                ae = se.updatesalesaccount("ms" & txtInvoiceNo.Text.Trim, dtpPaydate.Value.ToShortDateString(), txtName.Text.Trim.ToUpper, Val(txtTotal.Text.Trim) - Val(txtdiscount.Text.Trim) + Val(txtFright.Text.Trim), paymode, Val(txtcamt.Text.Trim), txtcno.Text.Trim, dtpchdate.Value.ToShortDateString(), Val(txtPaidAmt.Text.Trim), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, loc, txtCustID.Text.Trim, con1, trans)

            End If

            If ae > 0 Then
                ' The exact text "Weekly" stores the typed payday, and any other mode stores the
                ' pay date.
                If cbomode.Text = "Weekly" Then
                    n = se.modifybalancepayment(txtName.Text.Trim.ToUpper, cboexecutive.Text.Trim, cbomode.Text.Trim, txtpayday.Text.Trim, "ms" & txtInvoiceNo.Text.Trim, Val(txtinstallamt.Text), con1, trans)
                Else
                    n = se.modifybalancepayment(txtName.Text.Trim.ToUpper, cboexecutive.Text.Trim, cbomode.Text.Trim, dtpPaydate.Value.ToShortDateString(), "ms" & txtInvoiceNo.Text.Trim, Val(txtinstallamt.Text), con1, trans)
                End If
            End If

            If n > 0 Then
                ' The debtor lookup reports an existing name only through this exact message text.
                ' A match updates the debtor row; any other reply inserts a new one.
                str1 = sun.checkduplicationsundrydetails(txtName.Text.Trim.ToUpper, "Debtor", con1, trans)
                If str1 = "The name is already entered !,Please enter another one" Then
                    u = sun.modifysundrydetailsSales(txtInvoiceNo.Text.Trim, txtName.Text.Trim.ToUpper, Val(txtBalAmt.Text.Trim), "Debtor", txtCustID.Text.Trim, con1, trans)
                Else
                    u = sun.insertsundrydetailsSales(txtInvoiceNo.Text.Trim, txtName.Text.Trim.ToUpper, Val(txtBalAmt.Text.Trim), "Debtor", txtCustID.Text.Trim, con1, trans)
                End If

            End If

            If u > 0 Then

                ' The debtor's balance is recomputed from the sales accounts under the name read
                ' before the master update, then written back with an empty invoice key.
                Dim rt As Double = sun.getbalancesalesaccounts(name, "Debtor", con1, trans)
                w = sun.modifysundrydetailsSales("", name, rt, "Debtor", txtCustID.Text.Trim, con1, trans)

            End If
            ' Both invoice branches reach the label below whatever their step counts were. From
            ' there, q is reassigned by the bank step, and the later chain depends on that and on w.
            If w > 0 Then
                GoTo ok

            End If


        Else
            ' For DC entries, the warranty end date uses cell 6 of the grid's first row only,
            ' not each row.
            q = se.updatedcqueuemasterentry(txtInvoiceNo.Text, dtpPaydate.Value.ToShortDateString(), txtName.Text, txtaddress.Text, txtplace.Text, txtPhone.Text, txtPhone.Text, cboSaleType.Text, 0, Val(txtTaxAmt.Text), Val(txtCess.Text), Val(txtTotal.Text), Val(txtdiscount.Text), Val(txtGtot.Text), Val(txtPaidAmt.Text), Val(txtTotal.Text), Val(txtBalAmt.Text), cboexecutive.Text.Trim, dtpPaydate.Value.AddYears(dgv.Rows(0).Cells(6).Value), p, lblno.Text.Trim, paymode, txtcno.Text.Trim, Val(txtcamt.Text.Trim), cbobank.Text.Trim, dtpchdate.Value.ToShortDateString(), Val(txtoldbalance.Text.Trim), cboexchange.Text.Trim, Val(txtFright.Text), cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, loc, con1, trans)
            If q > 0 Then

                ' DC detail rows with a DBNull item 3 are returned through the old stamping call.
                ' Otherwise items 3–5 are passed to addintostamping.
                dt1 = se.fetchmachinefromdcdetails(txtInvoiceNo.Text.Trim, con1, trans)


                For i = 0 To dt1.Rows.Count - 1
                    x = se.addintostock(dt1.Rows(i).Item(0), dt1.Rows(i).Item(1), dt1.Rows(i).Item(2), con1, trans)

                    If IsDBNull(dt1.Rows(i).Item(3)) = True Then
                        y = se.addintostampingold(dt1.Rows(i).Item(0), dt1.Rows(i).Item(1), dt1.Rows(i).Item(2), con1, trans)
                    Else
                        y = se.addintostamping(dt1.Rows(i).Item(0), dt1.Rows(i).Item(1), dt1.Rows(i).Item(2), dt1.Rows(i).Item(3), dt1.Rows(i).Item(4), dt1.Rows(i).Item(5), con1, trans)

                    End If
                Next
            End If

            ' x and y come only from the last loop pass, so a failure on an earlier row does not
            ' stop this step.
            If x > 0 And y > 0 Then

                z = se.updatedcqueue(txtInvoiceNo.Text.Trim, con1, trans)

            End If

            If z > 0 Then


                For g = 0 To dgv.Rows.Count - 2
                    ' The four characters starting at index 7 of cell 11's text are passed on.
                    ' Text shorter than 11 characters throws, which triggers the rollback.
                    If dgv.Rows(g).Cells(11).Value.ToString = "" Then
                        aa = se.dcqueueentry2(txtInvoiceNo.Text, dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, dgv.Rows(g).Cells(5).Value, dgv.Rows(g).Cells(6).Value, dtpPaydate.Value.ToShortDateString(), dgv.Rows(g).Cells(7).Value, dgv.Rows(g).Cells(8).Value, dgv.Rows(g).Cells(9).Value, dgv.Rows(g).Cells(1).Value, dgv.Rows(g).Cells(10).Value, dgv.Rows(g).Cells("colmin").Value, dgv.Rows(g).Cells("colmax").Value, dgv.Rows(g).Cells("Colsensi").Value, con1, trans)
                    Else
                        aa = se.dcqueueentry(txtInvoiceNo.Text, dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, dgv.Rows(g).Cells(5).Value, dgv.Rows(g).Cells(6).Value, dtpPaydate.Value.ToShortDateString(), dgv.Rows(g).Cells(7).Value, dgv.Rows(g).Cells(8).Value, dgv.Rows(g).Cells(9).Value, dgv.Rows(g).Cells(1).Value, dgv.Rows(g).Cells(10).Value, dgv.Rows(g).Cells("colStampDate").Value, dgv.Rows(g).Cells(11).Value.ToString.Substring(7, 4), dgv.Rows(g).Cells(12).Value, dgv.Rows(g).Cells("colmin").Value, dgv.Rows(g).Cells("colmax").Value, dgv.Rows(g).Cells("Colsensi").Value, con1, trans)
                    End If
                Next

            End If

            If aa > 0 Then

                For g = 0 To dgv.Rows.Count - 2
                    ' The DC accounts are updated once per grid row with the same paid amount each
                    ' time. ab keeps the last row's count.
                    ab = se.updatedcaccounts(txtInvoiceNo.Text.Trim, txtName.Text.Trim.ToUpper, Val(txtPaidAmt.Text.Trim), dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, con1, trans)
                Next
            End If
            If ab > 0 Then
                ae = se.updatesalesaccount("ms" & txtInvoiceNo.Text.Trim, dtpPaydate.Value.ToShortDateString(), txtName.Text.Trim.ToUpper, Val(txtTotal.Text.Trim) - Val(txtdiscount.Text.Trim) + Val(txtFright.Text.Trim), paymode, Val(txtcamt.Text.Trim), txtcno.Text.Trim, dtpchdate.Value.ToShortDateString(), Val(txtPaidAmt.Text.Trim), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, loc, txtCustID.Text.Trim, con1, trans)

            End If

            If ae > 0 Then
                If cbomode.Text = "Weekly" Then
                    n = se.modifybalancepayment(txtName.Text.Trim.ToUpper, cboexecutive.Text.Trim, cbomode.Text.Trim, txtpayday.Text.Trim, "ms" & txtInvoiceNo.Text.Trim, Val(txtinstallamt.Text), con1, trans)
                Else
                    n = se.modifybalancepayment(txtName.Text.Trim.ToUpper, cboexecutive.Text.Trim, cbomode.Text.Trim, dtpPaydate.Value.ToShortDateString(), "ms" & txtInvoiceNo.Text.Trim, Val(txtinstallamt.Text), con1, trans)
                End If
            End If

            If n > 0 Then
                str1 = sun.checkduplicationsundrydetails(txtName.Text.Trim.ToUpper, "Debtor", con1, trans)
                If str1 = "The name is already entered !,Please enter another one" Then
                    u = sun.modifysundrydetailsSales(txtInvoiceNo.Text.Trim, txtName.Text.Trim.ToUpper, Val(txtBalAmt.Text.Trim), "Debtor", txtCustID.Text.Trim, con1, trans)
                Else
                    u = sun.insertsundrydetailsSales(txtInvoiceNo.Text.Trim, txtName.Text.Trim.ToUpper, Val(txtBalAmt.Text.Trim), "Debtor", txtCustID.Text.Trim, con1, trans)
                End If
            End If

            If u > 0 Then
                ' In this path the balance is recomputed under the name as currently typed, not
                ' under a previously stored one.
                Dim rt As Double = sun.getbalancesalesaccounts(txtName.Text.Trim.ToUpper, "Debtor", con1, trans)
                w = sun.modifysundrydetailsSales("", txtName.Text.Trim.ToUpper, rt, "Debtor", txtCustID.Text.Trim, con1, trans)
            End If

            If w > 0 Then GoTo ok

        End If
' o is always 1, so the bank step runs for both paths. If the bank row keyed "ms" plus the invoice
' exists it is modified, otherwise it is inserted. tranman/tran is 1 for rb3 or rb6. The two outer
' branches differ only in the insert's ninth argument (1 versus 0) and in trimming.
ok:
        o = 1
        If o > 0 Then
            aq = bank.duplication_dup_in_bank("ms" & txtInvoiceNo.Text.Trim.ToUpper, 1, con1, trans)
            If aq = "exist" Then
                Dim tranman As Integer

                If rb3.Checked = True Then
                    tranman = 1
                ElseIf rb6.Checked = True Then
                    tranman = 1
                Else
                    tranman = 0
                End If
                Dim ns As String = bank.duplication_dup_in_bank_status("ms" & txtInvoiceNo.Text.Trim.ToUpper, con1, trans)
                If ns = "exist" Then
                    q = bank.modifybankdetailsusingid_dup("ms" & txtInvoiceNo.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString(), txtName.Text.Trim.ToUpper & "-Sales", Val(txtcamt.Text.Trim), "Credit", txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString(), loc, tranman, cbobranch.Text, cboaccno.Text.Trim, txtfyear.Text.Trim, 0, con1, trans)
                Else
                    q = bank.insertdetailsordinary_dup("ms" & txtInvoiceNo.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString(), txtName.Text.Trim.ToUpper & "-Sales", Val(txtcamt.Text.Trim), "Credit", cbobank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString(), txtcno.Text.Trim, 1, "False", tranman, loc, cbobranch.Text, cboaccno.Text, "Sales", 0, txtfyear.Text.Trim, 0, con1, trans)
                End If
            Else
                Dim tran As Integer
                If rb3.Checked = True Then
                    tran = 1
                ElseIf rb6.Checked = True Then
                    tran = 1
                Else
                    tran = 0
                End If

                Dim ns As String = bank.duplication_dup_in_bank_status("ms" & txtInvoiceNo.Text.Trim.ToUpper, con1, trans)
                If ns = "exist" Then
                    q = bank.modifybankdetailsusingid_dup("ms" & txtInvoiceNo.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString(), txtName.Text.Trim.ToUpper & "-Sales", Val(txtcamt.Text.Trim), "Credit", txtcno.Text.Trim, cbobank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString(), loc, tran, cbobranch.Text.Trim, cboaccno.Text.Trim, txtfyear.Text.Trim, 0, con1, trans)
                Else
                    q = bank.insertdetailsordinary_dup("ms" & txtInvoiceNo.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString(), txtName.Text.Trim.ToUpper & "-Sales", Val(txtcamt.Text), "Credit", cbobank.Text.Trim.ToUpper, dtpchdate.Value.ToShortDateString(), txtcno.Text.Trim, 0, "False", tran, loc, cbobranch.Text, cboaccno.Text, "Sales", 0, txtfyear.Text.Trim, 0, con1, trans)
                End If
            End If
        End If

        ' q now holds the bank step's count, and w comes from the debtor balance write. Both must
        ' be positive for the new grid machines to leave stock.
        If q > 0 And w > 0 Then

            For g = 0 To dgv.Rows.Count - 2
                r = se.removefromstock(dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, con1, trans)
            Next
        End If
        If r > 0 Then

            For g = 0 To dgv.Rows.Count - 2
                ' Each machine is taken out of stamping, and the customer, place, phone, LMO,
                ' panchayath and region are recorded against it.
                s = se.removefromstamping(dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, txtName.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtPhone.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtpanchayath.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, con1, trans)
            Next
        End If


        If s > 0 Then

            For g = 0 To dgv.Rows.Count - 2
                ' One customer record is inserted per grid row, tagged "Sales" and carrying the
                ' machine id. t keeps the last row's count.
                t = se.insertcustomerrecordsSales(txtName.Text.Trim.ToUpper, txtaddress.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtPhone.Text.Trim.ToUpper, txttin.Text.Trim.Trim.ToUpper, txtcst.Text.Trim.ToUpper, dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, "Sales", txtaddress.Text.Trim, "0", "-", txtplace.Text.Trim, txtPhone.Text.Trim, "0", "-", dgv.Rows(g).Cells("colMachineID").Value, txtgst.Text.Trim, con1, trans)
            Next
        End If
        If t > 0 Then

            For g = 0 To dgv.Rows.Count - 2
                ' v gates the final section, including the commit. If v is 0 the user sees
                ' "failed", and con1 closes without committing.
                v = ch.insertsalesdetails(dgv.Rows(g).Cells(2).Value, dgv.Rows(g).Cells(3).Value, dgv.Rows(g).Cells(4).Value, dtpPaydate.Value.ToShortDateString(), cboexecutive.Text.Trim, cboSaleType.Text.Trim, macid, uid, companyname, con1, trans)
            Next
        End If



        ' The old cash receipt is reversed before the new one is added, so the net change in cash
        ' in hand is the new amount minus the old. For example, an old 5000 and a new 7000 give
        ' −5000 + 7000 = +2000.
        If txtmodpamt.Text.ToUpper <> 0 Then
            cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), txtmodpamt.Text.Trim, con1, trans)
            cash.deletecashtrans(getcashid("ms" & txtInvoiceNo.Text.Trim, con1, trans), con1, trans)
        End If

        If rb1.Checked = True Or rb4.Checked = True Then

            ' The paid amount is re-added to cash in hand, with a fresh cash transaction, only for
            ' cash and "Both" sales.
            cash.addcashinhand(com.fetch_companyTrans(con1, trans), txtPaidAmt.Text, con1, trans)
            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString(), txtPaidAmt.Text.Trim, 0, "ms" & txtInvoiceNo.Text.Trim, txtName.Text.Trim.ToUpper & "-Machine Sales", txtfyear.Text.Trim, con1, trans)
        End If

        ' And binds tighter than Or, so this reads: cheque text is "nill", or (it is empty and
        ' txtmodacno is not empty). The same grouping applies to the condition at 591.
        If txtcheque.Text = "nill" Or txtcheque.Text = "" And txtmodacno.Text <> "" Then
            ' The bank transaction stored under the "ms" key is deleted, and the previous cheque
            ' amount is taken back out of the previously used account.
            bank.deletetrans("ms" & txtInvoiceNo.Text.Trim.ToUpper, con1, trans)
            bank.redusebankbalance1(txtmodacno.Text.Trim, txtmodchamt.Text.Trim, con1, trans)
        End If


        If rb3.Checked = True Or rb6.Checked = True Then

            ' The cheque amount is added to the selected account, and a matching bank transaction
            ' is recorded. w1 is reused later as a loop index.
            w1 = bank.addbankbalance1(cboaccno.Text, txtcamt.Text.Trim, cbobank.Text, cbobranch.Text, con1, trans)
            bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, con1, trans), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString(), cboaccno.Text, 0, txtcamt.Text, 0, "ms" & txtInvoiceNo.Text, txtName.Text.Trim.ToUpper & "-Sales by cash through bank", txtfyear.Text.Trim, con1, trans)
        End If


        If v > 0 Then
            Dim s2 As String
            Dim ogid As Integer
            ' The cheque status comes back as text, and the branches below compare it to "True"
            ' and "False".
            s2 = bank.getchequestatus(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, txtcno.Text.Trim, con1, trans)

            ' When an earlier paid amount exists and the cheque status is "False", the old
            ' other-expense report rows are removed.
            If txtmodpamt.Text <> 0 And s2 = "False" Then
                w1 = oe.deleteotherexpreport("ms" & txtInvoiceNo.Text.Trim, con1, trans)
            End If
            If txtcheque.Text = "nill" Or txtcheque.Text.Trim = "" And txtmodacno.Text <> "" And s2 = "False" Then
                w1 = oe.deleteotherexpreport("ms" & txtInvoiceNo.Text.Trim, con1, trans)

            End If

            ' No text equals both "nill" and "", so the parenthesised test always holds. This line
            ' therefore runs whenever s2 is "True", and it updates the record whose id was stored
            ' in txtoeid.
            If (txtcheque.Text.Trim <> "nill" Or txtcheque.Text <> "") And s2 = "True" Then
                ogid = oe.modifyotherexpenseswithidordinary("ms" & txtInvoiceNo.Text.Trim, dtpPaydate.Value.ToShortDateString(), txtPaidAmt.Text.Trim, txtName.Text.Trim.ToUpper & "-Sales through bank Cash(both)", "Credit", "Sales", txtoeid.Text.Trim(), con1, trans)
            End If


            ' A new other-expense entry is written for the sum of paid and cheque amounts, with an
            ' id of "ca" plus a generated number. The same pattern repeats for rb3 and rb6.
            If rb1.Checked = True Then
                ogid = oe.insertotherexpenseswithidduplicate("ms" & txtInvoiceNo.Text.Trim, dtpPaydate.Value.ToShortDateString(), Val(txtPaidAmt.Text.Trim) + Val(txtcamt.Text.Trim), txtName.Text.Trim.ToUpper & "-Sales by cash", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
            End If

            If rb3.Checked = True Then
                ogid = oe.insertotherexpenseswithidduplicate("ms" & txtInvoiceNo.Text.Trim, dtpPaydate.Value.ToShortDateString(), Val(txtPaidAmt.Text.Trim) + Val(txtcamt.Text.Trim), txtName.Text.Trim.ToUpper & "-Sales through bank(Cash)", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
            End If


            ' rb5 records only the cash part, and only when the cheque status is "False".
            If rb5.Checked = True And s2 = "False" Then
                ogid = oe.insertotherexpenseswithidduplicate("ms" & txtInvoiceNo.Text.Trim, dtpPaydate.Value.ToShortDateString(), Val(txtPaidAmt.Text.Trim), txtName.Text.Trim.ToUpper & "-Sales through both(cash) ", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
            End If


            If rb6.Checked = True Then
                ogid = oe.insertotherexpenseswithidduplicate("ms" & txtInvoiceNo.Text.Trim, dtpPaydate.Value.ToShortDateString(), Val(txtPaidAmt.Text.Trim) + Val(txtcamt.Text.Trim), txtName.Text.Trim.ToUpper & "-Sales by both(bank & cash)", "Credit", "Sales", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
            End If

            ' Stamped sales also update the machine count and the name and address used for
            ' printing.
            If cboSaleType.Text = "Stamped" Then

                Dim final_MachineNo As Integer = getMachineNos()

                updateSales_byCount(txtInvoiceNo.Text.Trim, final_MachineNo, cmbchoice.Text.Trim, cmbstate.Text.Trim, txtNameInPrint.Text.Trim, txtAddressInPrint.Text.Trim, con1, trans)

            End If

            ' The stock status is updated for each grid row except the last, using the
            ' manufacturer and "col" cells.
            For w1 = 0 To dgv.Rows.Count - 2
                ae = mac.updatestockstatuspur(dgv.Rows(w1).Cells("colManufacturar").Value, dgv.Rows(w1).Cells("col").Value, con1, trans)

            Next


            ' Commit comes after every write, so a failure anywhere above is rolled back in the
            ' Catch.
            trans.Commit()
            con1.Close()


            Dim constring As String = ""
            constring = con.getconnstr()

            ' A non-empty connection string starts the background worker, but only when it is
            ' idle; otherwise the success message is shown. Disabling Modify and Submit afterwards
            ' prevents the same edit from being posted twice.
            If constring <> "" Then
                ProgressBackgroundForOnline1.ProgressBar1.Value = 0
                If Not ProgressBackgroundForOnline1.BackgroundWorker1.IsBusy Then ProgressBackgroundForOnline1.BackgroundWorker1.RunWorkerAsync()

            Else
                MsgBox("Modified successfully", MsgBoxStyle.Information, "Insertion success")
            End If
            btnSubmit.Enabled = False
            btnprint.Enabled = True
            btnReprint.Enabled = False
            btnclear.Enabled = True
            btnprint.Focus()
            btnmodify.Enabled = False
        Else
            MsgBox("failed")
            con1.Close()
        End If
        Catch ex As Exception
            ' Rollback runs only while the transaction still has a connection, and Throw re-raises
            ' the original exception with its stack trace intact.
            If trans.Connection IsNot Nothing Then trans.Rollback()
            con1.Close()
            Throw
        End Try

    End Sub


End Class
