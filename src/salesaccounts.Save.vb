' Records a sales-account receipt, or an "other receipt" when Trn_Type is set, from the form's
' payment fields. btnPay_Click first checks the user's right and validates the fields for the
' chosen payment mode: rb1 cash, rb2 cheque, rb3 cash through bank, and rb4 "Both" with its
' sub-options rb5 and rb6. It then checks the overdraft limit and opens one transaction on con1.
' Inside that transaction it writes the account entry, the cash-book line, the bank detail row,
' the sundry balance, and the cash or bank movements, each step gated on the previous one
' returning 1. It commits only when every step succeeds and otherwise rolls back, then refreshes
' the form and takes the next id.
Imports System.Data.SqlClient
Partial Public Class salesaccounts
    Inherits System.Windows.Forms.Form
#Region "save sales accounts"
    ''' <summary>
    ''' Two nested Try blocks are used. The inner one catches every exception raised during the
    ''' database work, so the outer SqlException handler only sees SQL errors thrown before the
    ''' transaction opens, such as those from the overdraft lookups.
    ''' </summary>
    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click

        'check right to add salesaccounts entry
        If User.Right_To_Add_Trn = False Then
            ' The rights check sits outside both Try blocks, so a refused user never opens the
            ' connection.
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Try

            ' The paid amount is required and must be numeric in every mode, including the
            ' cheque-only modes. This is what lets the later CDbl(txtPAmt.Text.Trim) calls convert
            ' without a format error.
            If txtPAmt.Text.Trim = "" Or IsNumeric(txtPAmt.Text) = False Then
                MsgBox("Please enter paid amount", MsgBoxStyle.Information, "Paid Amount")
                txtPAmt.Clear()
                txtPAmt.Focus()
                Exit Sub
            End If
            If txtGroup.Text.Trim = "" Then
                MsgBox("Please enter the group", MsgBoxStyle.Information, "")
                txtGroup.Clear()
                txtGroup.Focus()
                Exit Sub
            End If

            ' Each mode has its own set of required fields. Only the modes that carry a cheque
            ' (rb2 and rb5) demand a cheque number.
            If rb2.Checked = True Then

                If txtbank.Text.Trim = "" Then
                    MsgBox("Please select the bank name", MsgBoxStyle.Information)
                    txtbank.Focus()
                    Exit Sub
                End If
                If txtbranch.Text.Trim = "" Then
                    MsgBox("Please select the branch name", MsgBoxStyle.Information)
                    txtbranch.Focus()
                    Exit Sub
                End If
                If txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the account number", MsgBoxStyle.Information)
                    txtaccno.Focus()
                    Exit Sub
                End If
                If txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text) = False Then
                    MsgBox("Please enter the cheque amount", MsgBoxStyle.Information)
                    txtcamt.Focus()
                    Exit Sub
                End If
                ' A cheque number of "nill" is rejected the same way as an empty one.
                If txtcno.Text.Trim = "" Or txtcno.Text = "nill" Then
                    MsgBox("Please select the cheque number", MsgBoxStyle.Information)
                    txtcno.Focus()
                    Exit Sub
                End If

            ElseIf rb3.Checked = True Then

                ' Cash through bank needs the account details and an amount, but no cheque number.
                If txtbank.Text.Trim = "" Then
                    MsgBox("Please select the bank name", MsgBoxStyle.Information)
                    txtbank.Focus()
                    Exit Sub
                End If
                If txtbranch.Text.Trim = "" Then
                    MsgBox("Please select the branch name", MsgBoxStyle.Information)
                    txtbranch.Focus()
                    Exit Sub
                End If
                If txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the account number", MsgBoxStyle.Information)
                    txtaccno.Focus()
                    Exit Sub
                End If
                If txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text) = False Then
                    MsgBox("Please enter the cheque amount", MsgBoxStyle.Information)
                    txtcamt.Focus()
                    Exit Sub
                End If

            ElseIf rb5.Checked = True Then

                ' rb5 and rb6 are the sub-options of "Both". rb5 adds a cheque to the cash part,
                ' while rb6 pairs cash with a bank deposit. Both also require txtPAmt for the cash
                ' portion.
                If txtbank.Text.Trim = "" Then
                    MsgBox("Please select the bank name", MsgBoxStyle.Information)
                    txtbank.Focus()
                    Exit Sub
                End If
                If txtbranch.Text.Trim = "" Then
                    MsgBox("Please select the branch name", MsgBoxStyle.Information)
                    txtbranch.Focus()
                    Exit Sub
                End If
                If txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the account number", MsgBoxStyle.Information)
                    txtaccno.Focus()
                    Exit Sub
                End If
                If txtcno.Text.Trim = "" Or txtcno.Text = "nill" Then
                    MsgBox("Please select the cheque number", MsgBoxStyle.Information)
                    txtcno.Focus()
                    Exit Sub
                End If
                If txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text) = False Then
                    MsgBox("Please enter the cheque amount", MsgBoxStyle.Information)
                    txtcamt.Focus()
                    Exit Sub
                End If
                If txtPAmt.Text.Trim = "" Or IsNumeric(txtPAmt.Text) = False Then
                    MsgBox("Please enter the  amount", MsgBoxStyle.Information)
                    txtPAmt.Focus()
                    Exit Sub
                End If

            ElseIf rb6.Checked = True Then

                If txtbank.Text.Trim = "" Then
                    MsgBox("Please select the bank name", MsgBoxStyle.Information)
                    txtbank.Focus()
                    Exit Sub
                End If
                If txtbranch.Text.Trim = "" Then
                    MsgBox("Please select the branch name", MsgBoxStyle.Information)
                    txtbranch.Focus()
                    Exit Sub
                End If
                If txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the account number", MsgBoxStyle.Information)
                    txtaccno.Focus()
                    Exit Sub
                End If
                If txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text) = False Then
                    MsgBox("Please enter the cheque amount", MsgBoxStyle.Information)
                    txtcamt.Focus()
                    Exit Sub
                End If
                If txtPAmt.Text.Trim = "" Or IsNumeric(txtPAmt.Text) = False Then
                    MsgBox("Please enter the  amount", MsgBoxStyle.Information)
                    txtPAmt.Focus()
                    Exit Sub
                End If

            ElseIf rb1.Checked = True Then
                ' Cash only needs the paid amount, which was already checked above.
                If txtPAmt.Text.Trim = "" Or IsNumeric(txtPAmt.Text) = False Then
                    MsgBox("Please enter the  amount", MsgBoxStyle.Information)
                    txtPAmt.Focus()
                    Exit Sub
                End If
            End If

            ' These status variables start at 0, which the later steps treat as failure, so any
            ' step that is skipped leaves the chain unfinished and ends in a rollback.
            Dim cashstatus As Integer
            Dim bankstatus As Integer
            Dim status As Integer
            Dim ptype As String
            Dim totalamount As Integer
            Dim bankamount, bankcredit, balanceamount, creditamount As Double

            ' totalamount acts as a flag rather than a sum. It is 1 when a cheque is involved
            ' (rb2, or rb4 with rb5) and 0 otherwise, and it is passed on to the account and bank
            ' detail inserts.
            If rb1.Checked = True Then
                ptype = "Cash"
                totalamount = 0
            End If

            If rb2.Checked = True Then
                ptype = "Checque thru bank"
                totalamount = 1
            End If

            If rb3.Checked = True Then
                ptype = "Cash thru bank"
                totalamount = 0
            End If

            If rb4.Checked = True Then
                ptype = "Both"

                ' Under "Both", the sub-option decides the flag: the cheque variant rb5 gives 1
                ' and anything else gives 0.
                If rb5.Checked = True Then

                    totalamount = 1

                Else
                    totalamount = 0

                End If
            End If
            Dim damount As Double

            ' creditamount is the cash part and damount is the bank or cheque part. For example,
            ' rb4 with a cheque amount of 3000 and a paid amount of 2000 gives damount 3000 and
            ' creditamount 2000. rb2 or rb3 with a cheque amount of 3000 gives damount 3000 and
            ' creditamount 0.
            If rb1.Checked = True Then
                damount = 0
                creditamount = Val(txtPAmt.Text.Trim)
            ElseIf rb4.Checked = True Then
                damount = Val(txtcamt.Text.Trim)
                creditamount = Val(txtPAmt.Text.Trim)
            Else
                creditamount = 0
                damount = Val(txtcamt.Text.Trim)
            End If
            ' The overdraft check runs only for rb2 and rb3, before any transaction is opened. The
            ' two fetch calls take no bank or account arguments.
            If rb2.Checked = True Or rb3.Checked = True Then
                bankamount = bank.fetchdebitamountduplicate
                bankcredit = bank.fetchcreditamountduplicate

                ' balanceamount is credits minus debits. For example, credits of 100000 and debits
                ' of 950000 give -850000, which is blocked because 850000 >= 800000.
                balanceamount = bankcredit - bankamount
                If balanceamount < 0 Then

                    If -(balanceamount) >= 800000 Then
                        MsgBox("Your OD limit is 800000 only", MsgBoxStyle.Information, "Bank_Details")
                        Exit Sub

                    End If

                End If


            End If

            ' Every write from here to the commit shares con1 and trans, so a failure at any point
            ' can undo the whole entry.
            Try

                'open connection
                con1.Open()
                'begin transaction
                trans = con1.BeginTransaction()
                ' For cash modes, a cash state of 0 is switched through changecashstate before any
                ' cash is posted.
                If rb1.Checked = True Or rb4.Checked = True Then
                    'check the cashstatus
                    cashstatus = cash.Checkcashstate(com.fetch_company, con1, trans)
                    'if active
                    If cashstatus = 0 Then


                        'change the status
                        cash.changecashstate(com.fetch_company, con1, trans)
                    End If
                End If
                ' For bank-deposit modes, the named bank, branch and account are switched the same
                ' way when their state is 0.
                If rb3.Checked = True Or rb6.Checked = True Then
                    bankstatus = bank.checkbankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                    If bankstatus = 0 Then
                        bank.changebankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                    End If
                End If
                'insert the first entry


                If rb2.Checked = True Or rb5.Checked = True Then


                    ' checking the cheque number is duplicated
                    Dim Type As String
                    ' The duplicate-cheque check runs inside the transaction. Because the early
                    ' Exit Sub bypasses the commit, it must roll back and close the connection
                    ' itself.
                    Type = bank.duplication_check_dup(txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, lblid.Text.Trim, con1, trans)
                    If Type = "Exist" Then


                        MsgBox("Invalid Cheque", MsgBoxStyle.Information, "Sales Account")
                        trans.Rollback()
                        con1.Close()
                        Exit Sub

                    End If

                End If




                ' An empty Trn_Type selects the sales-account insert. Otherwise
                ' insertsalesaccountRCT is used, which also takes the lblTyp flag and the party's
                ' leading code.
                If Trn_Type = "" Then


                    status = mac.insertsalesaccount(0, dtpPaydate.Value.ToShortDateString.Trim, cbosuper.Text.Trim.ToUpper, 0, ptype, Val(txtcamt.Text.Trim), txtcno.Text.Trim, dtpcdate.Value.ToShortDateString, CDbl(txtPAmt.Text.Trim), txtbank.Text.Trim.ToUpper, lblid.Text.Trim, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, totalamount, txtGroup.Text.Trim.ToUpper, con1, trans)


                Else
                    ' supvec(0) is the text before the first hyphen of the party name. For
                    ' example, "ABC-12" yields "ABC". A name with no hyphen yields the whole name.
                    Dim supvec() As String = Split(cbosuper.Text.Trim.ToUpper, "-")
                    status = insertsalesaccountRCT(0, dtpPaydate.Value.ToShortDateString.Trim, cbosuper.Text.Trim.ToUpper, 0, ptype, Val(txtcamt.Text.Trim), txtcno.Text.Trim, dtpcdate.Value.ToShortDateString, CDbl(txtPAmt.Text.Trim), txtbank.Text.Trim.ToUpper, lblid.Text.Trim, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, totalamount, txtGroup.Text.Trim.ToUpper, IIf(lblTyp.Text.Trim = "True", True, False), supvec(0), con1, trans)

                End If


                ' Every following step runs only when the one before it returned 1. status drives
                ' the cash-book line, total drives the bank row and the sundry update, and
                ' sundrystatus drives the cash and bank movements and the commit.
                If status = 1 Then

                    Dim total As Integer
                    Dim total1 As Integer
                    Dim sundrystatus As Integer
                    If Trn_Type = "" Then


                        ' Each cash-book line is keyed "sa" plus the party plus lblno, and gets a
                        ' fresh "ca" id from generate_otherexp_Id within the same transaction. The
                        ' amount depends on the mode: creditamount for rb1, damount for rb3, and
                        ' both added together for rb6.
                        If rb1.Checked = True Then
                            total = oe.insertotherexpenseswithidduplicate("sa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, creditamount, cbosuper.Text.Trim.ToUpper & " sales Accounts by cash", "Credit", "Sales Account", lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If

                        If rb3.Checked = True Then

                            total = oe.insertotherexpenseswithidduplicate("sa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, damount, cbosuper.Text.Trim.ToUpper & " sales Accounts by bank cash", "Credit", "Sales Account", lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)

                        End If


                        If rb6.Checked = True Then

                            total = oe.insertotherexpenseswithidduplicate("sa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, creditamount + damount, cbosuper.Text.Trim.ToUpper & " sales Accounts by both bank & cash", "Credit", "Sales Account", lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)

                        End If

                        ' For the cheque-plus-cash option, only the cash part goes into the cash
                        ' book. The cheque part is carried by the bank detail row.
                        If rb5.Checked = True Then

                            total = oe.insertotherexpenseswithidduplicate("sa" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, creditamount, cbosuper.Text.Trim.ToUpper & " sales Accounts by cash", "Credit", "Sales Account", lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If


                        ' A cheque-only receipt writes no cash-book line, so total is set to 1
                        ' directly to let the chain continue.
                        If rb2.Checked = True Then
                            total = 1

                        End If
                    Else
                        ' This mirrors the sales branch, using the "or" prefix and "Other Receipts
                        ' Account" labels.
                        If rb1.Checked = True Then


                            total = oe.insertotherexpenseswithidduplicate("or" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, creditamount, cbosuper.Text.Trim.ToUpper & " Other Receipts Accounts by cash", "Credit", "Other Receipts Account", lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If

                        If rb3.Checked = True Then

                            total = oe.insertotherexpenseswithidduplicate("or" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, damount, cbosuper.Text.Trim.ToUpper & " Other Receipts Accounts by bank cash", "Credit", "Other Receipts Account", lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)

                        End If


                        If rb6.Checked = True Then

                            total = oe.insertotherexpenseswithidduplicate("or" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, creditamount + damount, cbosuper.Text.Trim.ToUpper & " Other Receipts Accounts by both bank & cash", "Credit", "Other Receipts Account", lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)

                        End If

                        If rb5.Checked = True Then

                            total = oe.insertotherexpenseswithidduplicate("or" & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, creditamount, cbosuper.Text.Trim.ToUpper & " Other Receipts Accounts by cash", "Credit", "Other Receipts Account", lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If


                        If rb2.Checked = True Then
                            total = 1

                        End If
                    End If
                    ' The bank detail row is written for every mode, including cash only, where
                    ' damount is 0. total1 marks deposits made through the bank (rb3, rb6), and
                    ' totalamount marks cheques.
                    If total = 1 Then
                        If rb3.Checked = True Then
                            total1 = 1
                        ElseIf rb6.Checked = True Then
                            total1 = 1
                        Else
                            total1 = 0
                        End If
                        If Trn_Type = "" Then
                            total = bank.insertdetailsordinary_dup("sa" & cbosuper.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-Through Sales Accounts", damount, "Credit", txtbank.Text.Trim.ToUpper, dtpcdate.Value.ToShortDateString, txtcno.Text.Trim, 0, "False", total1, totalamount, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, "Sales Account", 0, txtfyear.Text.Trim, lblid.Text.Trim, con1, trans)

                        Else
                            total = bank.insertdetailsordinary_dup("or" & cbosuper.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-Through Other Receipts Accounts", damount, "Credit", txtbank.Text.Trim.ToUpper, dtpcdate.Value.ToShortDateString, txtcno.Text.Trim, 0, "False", total1, totalamount, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, "Other Receipts Account", 0, txtfyear.Text.Trim, lblid.Text.Trim, con1, trans)

                        End If

                    End If

                    ' The party's sundry balance is updated from txtBAmt. The category passed is
                    ' "Debtor" for sales, and for other receipts it is "Rct_Debtor" or
                    ' "Pmt_Creditor" depending on CheckIsCreditor.
                    If total = 1 Then

                        If Trn_Type = "" Then

                            sundrystatus = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, Val(txtBAmt.Text.Trim), "Debtor", con1, trans)

                        Else
                            If CheckIsCreditor = False Then
                                sundrystatus = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, Val(txtBAmt.Text), "Rct_Debtor", con1, trans)
                            Else
                                sundrystatus = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, Val(txtBAmt.Text), "Pmt_Creditor", con1, trans)
                            End If
                        End If

                    End If


                    'check the balance in cash book

                    If sundrystatus = 1 Then

                        Dim cashstatus1 As Integer


                        ' Cash posting requires a cash-in-hand record. If Cashstatuscheck returns
                        ' 0, the whole entry is rolled back and the user is asked to make that
                        ' entry first.
                        If rb1.Checked = True Or rb4.Checked = True Then


                            cashstatus1 = cash.Cashstatuscheck(com.fetch_companyTrans(con1, trans), con1, trans)
                            If cashstatus1 = 0 Then

                                MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                                trans.Rollback()
                                con1.Close()
                                Exit Sub

                            End If

                            ' The full paid amount is added to cash in hand and logged as a cash
                            ' transaction. Its reference is "sa" or "or" plus lblid, matching the
                            ' account type.
                            cash.Addcashinhand(com.fetch_company, txtPAmt.Text, con1, trans)
                            'insert the cash transaction entry

                            If Trn_Type = "" Then

                                cash.Addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString, CDbl(txtPAmt.Text.Trim), 0, "sa" & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-Sales Account", txtfyear.Text.Trim, con1, trans)
                            Else
                                cash.Addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString, CDbl(txtPAmt.Text.Trim), 0, "or" & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-Other Receipt Account", txtfyear.Text.Trim, con1, trans)


                            End If
                        End If


                        ' Only bank deposits (rb3, rb6) update the bank balance and the bank
                        ' transaction table here. Cheque amounts are recorded only through the
                        ' bank detail row written above.
                        If rb3.Checked = True Or rb6.Checked = True Then

                            ' txtcamt was checked to be numeric for rb3 and rb6 during validation,
                            ' so CDbl receives a number here.
                            bank.addbankbalance1(txtaccno.Text.Trim, CDbl(txtcamt.Text.Trim), txtbank.Text.Trim, txtbranch.Text.Trim, con1, trans)

                            ' should add the datas in the bank transaction table
                            If Trn_Type = "" Then
                                bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text.Trim, 0, CDbl(txtcamt.Text.Trim), 0, "sa" & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-Sales Accounts by cash through bank", txtfyear.Text.Trim, con1, trans)

                            Else
                                bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text.Trim, 0, CDbl(txtcamt.Text.Trim), 0, "or" & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-Other Receipts Accounts by cash through bank", txtfyear.Text.Trim, con1, trans)

                            End If


                        End If
                        'commit the transaction
                        trans.Commit()
                        'close the connection
                        con1.Close()
                        ' The form is cleared and the grid rebound only after the commit and close
                        ' have succeeded.
                        MsgBox("Payment added sucessfully to the database", MsgBoxStyle.Information, "Purchase Accounts")
                        'CLEAR THE FORM ITEMS
                        clear1()

                        'bind all the vallues in the grid
                        fetchdetails()

                        'fetch the receipt amount to text box
                        If Not Trn_Type = "" Then
                            ' For other receipts, the receipt total is reloaded and shown. For a
                            ' creditor, the balance and grand total are the actual amount plus the
                            ' paid amount; for example, 5000 plus 1500 gives 6500.
                            txtRctAmt.Text = GetRctAmount()
                            lblRctAmt.Visible = True
                            txtRctAmt.Visible = True

                            If CheckIsCreditor = True Then
                                txttotalamt.Text = GetActualAmt()
                                txtBalance.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                                txtGtotal.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                            End If

                            changes()
                        Else
                            txtRctAmt.Text = "0.00"
                            lblRctAmt.Visible = False
                            txtRctAmt.Visible = False
                        End If


                        ' A new id is generated only after a successful save, so a failed or
                        ' rolled-back entry keeps its current id.
                        lblid.Text = op.gen_id_SA

                    Else
                        ' When the sundry update fails, the entry is rolled back without any
                        ' message to the user.
                        trans.Rollback()
                        con1.Close()
                    End If
                Else
                    ' When the account insert does not return 1, nothing from this entry is kept.
                    trans.Rollback()
                    con1.Close()
                End If


            Catch ex As Exception
                ' After a commit or rollback, trans.Connection becomes Nothing. This guard
                ' therefore rolls back only a transaction that is still open.
                If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
                con1.Close()
                MsgBox("Failed..!")
            End Try

        Catch ex As SqlException

            ' A SqlException raised before the transaction opens closes this form and returns the
            ' user to the login screen.
            Me.Close()
            login.Show()
        End Try
    End Sub
#End Region
End Class
