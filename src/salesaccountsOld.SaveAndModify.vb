Imports System.Data.SqlClient
Partial Public Class salesaccountsOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts one receipt, as salesaccounts' Pay does: the salesaccounts row (typ 0 against the
    ''' customer's sales, typ 1 for a ledger when Trn_Type is set), the ledger and bank book rows,
    ''' the customer's or ledger's balance, and cash in hand or the bank balance, in one transaction.
    ''' </summary>
    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            If checkentry() = False Then
                Exit Sub
            End If
            Dim totalamount As Integer
            Dim ptype As String = receiptmode(totalamount)
            ' damount is the bank part and creditamount the cash part of the receipt.
            Dim damount, creditamount As Double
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
            Dim status, total, total1, sundrystatus As Integer
            Try
                con1.Open()
                trans = con1.BeginTransaction()
                If rb1.Checked = True Or rb4.Checked = True Then
                    If cash.checkcashstate(com.fetch_company, con1, trans) = 0 Then
                        cash.changecashstate(com.fetch_company, con1, trans)
                    End If
                End If
                If rb3.Checked = True Or rb6.Checked = True Then
                    If bank.checkbankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans) = 0 Then
                        bank.changebankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                    End If
                End If
                If rb2.Checked = True Or rb5.Checked = True Then
                    If bank.duplication_check_dup(txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, lblid.Text.Trim, con1, trans) = "Exist" Then
                        MsgBox("Cheque Already Entered", MsgBoxStyle.Information, "Sales Account")
                        txtcno.Text = ""
                        txtcno.Focus()
                        con1.Close()
                        Exit Sub
                    End If
                End If
                If Trn_Type = "" Then
                    status = mac.insertsalesaccount(0, dtpPaydate.Value.ToShortDateString.Trim, cbosuper.Text.Trim.ToUpper, 0, ptype, damount, txtcno.Text.Trim, dtpcdate.Value.ToShortDateString, CDbl(txtPAmt.Text.Trim), txtbank.Text.Trim.ToUpper, lblid.Text.Trim, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, totalamount, txtNarration.Text.Trim, con1, trans)
                Else
                    status = mac.insertsalesaccountRCT(0, dtpPaydate.Value.ToShortDateString.Trim, cbosuper.Text.Trim.ToUpper, 0, ptype, damount, txtcno.Text.Trim, dtpcdate.Value.ToShortDateString, CDbl(txtPAmt.Text.Trim), txtbank.Text.Trim.ToUpper, lblid.Text.Trim, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, totalamount, txtNarration.Text.Trim, con1, trans)
                End If
                ' Each step runs only when the one before it returned 1.
                If status = 1 Then
                    total = insertledger(damount, creditamount, con1, trans)
                End If
                If total = 1 Then
                    ' total1 marks cash deposited through the bank (rb3, rb6).
                    If rb3.Checked = True Or rb6.Checked = True Then
                        total1 = 1
                    Else
                        total1 = 0
                    End If
                    total = bank.insertdetailsordinary_dup(prefix() & cbosuper.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-Through " & accountname() & "s", damount, "Credit", txtbank.Text.Trim.ToUpper, dtpcdate.Value.ToShortDateString, txtcno.Text.Trim, 0, "False", total1, totalamount, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, accountname(), 0, txtfyear.Text.Trim, lblid.Text.Trim, con1, trans)
                    If total = 1 Then
                        ' The balance written is the one the screen shows after this receipt.
                        If Trn_Type = "" Then
                            sundrystatus = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, Val(txtBAmt.Text.Trim), "Debtor", con1, trans)
                        ElseIf CheckIsCreditor = False Then
                            sundrystatus = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, Val(txtBAmt.Text), "Rct_Debtor", con1, trans)
                        Else
                            sundrystatus = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, Val(txtBAmt.Text), "Pmt_Creditor", con1, trans)
                        End If
                    End If
                End If
                If sundrystatus = 1 Then
                    If rb1.Checked = True Or rb4.Checked = True Then
                        If cash.cashstatuscheck(com.fetch_companyTrans(con1, trans), con1, trans) = 0 Then
                            MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                            trans.Rollback()
                            con1.Close()
                            Exit Sub
                        End If
                        cash.addcashinhand(com.fetch_company, txtPAmt.Text, con1, trans)
                        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString, CDbl(txtPAmt.Text.Trim), 0, prefix() & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-" & accountname(), txtfyear.Text.Trim, con1, trans)
                    End If
                    ' Only cash through the bank raises the bank balance; a cheque does when it is passed.
                    If rb3.Checked = True Or rb6.Checked = True Then
                        bank.addbankbalance1(txtaccno.Text.Trim, CDbl(txtcamt.Text.Trim), txtbank.Text.Trim, txtbranch.Text.Trim, con1, trans)
                        bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text.Trim, 0, CDbl(txtcamt.Text.Trim), 0, prefix() & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-" & accountname() & "s by cash through bank", txtfyear.Text.Trim, con1, trans)
                    End If
                    trans.Commit()
                    con1.Close()
                    MsgBox("Payment added sucessfully to the database", MsgBoxStyle.Information, "Sales Accounts")
                    clear1()
                    fetchdetails()
                    showreceiptamount()
                    lblid.Text = op.gen_id_SA
                    lblno.Text = pa.fetchslno()
                Else
                    trans.Rollback()
                    con1.Close()
                    MsgBox("Failed..!")
                End If
            Catch ex As Exception
                If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
                con1.Close()
                MsgBox("Failed..!")
            End Try
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Changes a receipt chosen with Select, as purchaseaccountsOld's Modify does for a payment: the
    ''' bank book row, the salesaccounts row and the balance, the ledger row, and cash in hand or the
    ''' bank balance, which give back the receipt's old amounts and take the new ones.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        Try
            If (User.Right_To_Mod_Trn = False) Then
                MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If MsgBox("Do you want to modify data?", MsgBoxStyle.YesNo, "Sales Accounts") = MsgBoxResult.Yes Then
                If checkentry() = False Then
                    Exit Sub
                End If
                Dim paymode As Integer
                Dim pauid As String = receiptmode(paymode)
                Dim mamtdr, mamtcr As Double
                If rb1.Checked = True Then
                    mamtdr = 0
                    mamtcr = Val(txtPAmt.Text.Trim)
                ElseIf rb4.Checked = True Then
                    mamtdr = Val(txtcamt.Text.Trim)
                    mamtcr = Val(txtPAmt.Text.Trim)
                Else
                    mamtdr = Val(txtcamt.Text.Trim)
                    mamtcr = 0
                End If
                Dim crmode As Integer
                If rb3.Checked = True Or rb6.Checked = True Then
                    crmode = 1
                Else
                    crmode = 0
                End If
                If rb2.Checked = True Or rb5.Checked = True Then
                    ' The receipt's own cheque (same sid) is not a duplicate.
                    If bank.duplication_check_dup_sid(txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, lblid.Text.Trim) = "Exist" Then
                        MsgBox("Cheque Already Entered", MsgBoxStyle.Information, "Sales Account")
                        txtcno.Text = ""
                        txtcno.Focus()
                        Exit Sub
                    End If
                End If
                Dim i, j, k, e1 As Integer
                ' Everything from here to the commit runs on con1 in one transaction, but the
                ' salesaccounts row, which salesaccountsclass changes on its own connection.
                con1.Open()
                trans = con1.BeginTransaction
                If rb3.Checked = True Or rb6.Checked = True Then
                    If bank.checkbankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans) = 0 Then
                        bank.changebankstate(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                    End If
                End If
                If rb1.Checked = True Or rb4.Checked = True Then
                    If cash.checkcashstate(com.fetch_company, con1, trans) = 0 Then
                        cash.changecashstate(com.fetch_company, con1, trans)
                    End If
                End If
                If rb2.Checked = True Or rb5.Checked = True Then
                    If bank.getcancelstate(txtbank.Text.Trim, txtcno.Text.Trim, con1, trans) = "True" Then
                        MsgBox("Cancelled cheque No can't be modified!", MsgBoxStyle.Information)
                        txtcno.Text = ""
                        txtcno.Focus()
                        con1.Close()
                        Exit Sub
                    End If
                End If
                ' Pay writes the bank book row in every mode, keyed by the receipt's sid.
                If bank.check_duplication_sid_bankdetails(lblid.Text.Trim, con1, trans) = "exist" Then
                    j = bank.update_bank_details_SalesAccount_sid(prefix() & cbosuper.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-Through " & accountname() & "s", mamtdr, "Credit", lblid.Text.Trim, txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, crmode, paymode, dtpcdate.Value.ToShortDateString, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, txtfyear.Text.Trim, con1, trans)
                Else
                    j = bank.insertdetailsordinary_dup(prefix() & cbosuper.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, cbosuper.Text.Trim.ToUpper & "-Through " & accountname() & "s", mamtdr, "Credit", txtbank.Text.Trim.ToUpper, dtpcdate.Value.ToShortDateString, txtcno.Text.Trim, 0, "False", crmode, paymode, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, accountname(), 0, txtfyear.Text.Trim, lblid.Text.Trim, con1, trans)
                End If
                If j = 1 Then
                    i = pa.updatepurchaseaccount(lblno.Text.Trim, pauid, mamtdr, txtcno.Text.Trim, dtpcdate.Value.ToShortDateString, Val(txtPAmt.Text.Trim), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, paymode, dtpPaydate.Value.ToShortDateString, txtNarration.Text.Trim)
                End If
                If i = 1 Then
                    ' The balance is recomputed from the party's rows, the changed one included.
                    If Trn_Type = "" Then
                        k = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, sun.getbalancesalesaccounts(cbosuper.Text.Trim.ToUpper, "Debtor", con1, trans), "Debtor", con1, trans)
                    ElseIf CheckIsCreditor = False Then
                        k = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, sun.getbalancesalesaccounts(cbosuper.Text.Trim.ToUpper, "Rct_Debtor", con1, trans), "Rct_Debtor", con1, trans)
                    Else
                        Dim pmamt As Double = sun.getbalancepurchaseaccounts(cbosuper.Text.Trim.ToUpper, "Pmt_Creditor", con1, trans)
                        pmamt = pmamt + Math.Abs(sun.getbalancesalesaccounts(cbosuper.Text.Trim.ToUpper, "Pmt_Creditor", con1, trans))
                        k = sun.modifysundrydetailswithoutid("", cbosuper.Text.Trim.ToUpper, pmamt, "Pmt_Creditor", con1, trans)
                    End If
                End If
                If k = 1 Then
                    ' A passed cheque keeps its ledger row and only the cash part changes; otherwise
                    ' the receipt's ledger row is written again for the new mode.
                    If bank.getchequestatus(txtbank.Text.Trim, txtbranch.Text.Trim, txtaccno.Text.Trim, txtcno.Text.Trim, con1, trans) = "True" Then
                        e1 = oe.modifyotherexpenseswithidordinary(prefix() & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, dtpPaydate.Value.ToShortDateString, Val(txtPAmt.Text.Trim), cbosuper.Text.Trim.ToUpper & " " & accountname() & "s by cash", "Credit", accountname(), txtoeid.Text.Trim, con1, trans)
                    Else
                        e1 = oe.deleteotherexpreport(prefix() & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim, con1, trans)
                        e1 = insertledger(mamtdr, mamtcr, con1, trans)
                    End If
                    ' The old cash part leaves cash in hand before the new one comes in. For
                    ' example, with 5000 in hand, an old receipt of 1200 and a new one of 1500,
                    ' cash goes to 3800 here and to 5300 below.
                    If Val(txtmodpamt.Text) <> 0 Then
                        cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), txtmodpamt.Text.Trim, con1, trans)
                        Dim cashid As String = cash.getcashid(prefix() & lblid.Text.Trim, con1, trans)
                        If cashid <> Nothing Then
                            cash.deletecashtrans(cashid, con1, trans)
                        End If
                    End If
                    If rb1.Checked = True Or rb4.Checked = True Then
                        cash.addcashinhand(com.fetch_companyTrans(con1, trans), txtPAmt.Text, con1, trans)
                        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString, CDbl(txtPAmt.Text.Trim), 0, prefix() & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-" & accountname(), txtfyear.Text.Trim, con1, trans)
                    End If
                    ' An old bank amount without a cheque was cash through the bank: it leaves the
                    ' old account and its bank transaction is removed.
                    If (txtcheque.Text.Trim = "" Or txtcheque.Text.Trim = "nill") And Val(txtmodchamt.Text) <> 0 Then
                        bank.redusebankbalance1(txtmodacno.Text.Trim, Val(txtmodchamt.Text), con1, trans)
                        bank.deletetrans(prefix() & lblid.Text.Trim, con1, trans)
                    End If
                    If rb3.Checked = True Or rb6.Checked = True Then
                        bank.addbankbalance1(txtaccno.Text.Trim, CDbl(txtcamt.Text.Trim), txtbank.Text.Trim, txtbranch.Text.Trim, con1, trans)
                        bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text.Trim, 0, CDbl(txtcamt.Text.Trim), 0, prefix() & lblid.Text.Trim, cbosuper.Text.Trim.ToUpper & "-" & accountname() & "s by cash through bank", txtfyear.Text.Trim, con1, trans)
                    End If
                    txtGtotal.Visible = True
                    Label19.Visible = True
                    Label12.Visible = True
                    txtBAmt.Visible = True
                    trans.Commit()
                    con1.Close()
                    MsgBox("Payment modified sucessfully to the database", MsgBoxStyle.Information, "Sales Accounts")
                    btnmodify.Enabled = False
                    clear1()
                    rb1.Checked = True
                    fetchdetails()
                    showreceiptamount()
                    lblid.Text = op.gen_id_SA
                    lblno.Text = pa.fetchslno()
                Else
                    con1.Close()
                    MsgBox("Failed to modify data", MsgBoxStyle.Information, "Sales Accounts")
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' The checks of Pay and Modify: a customer or ledger, a paid amount (0 when nothing is paid in
    ''' cash), the bank fields and amount the mode needs, and the overdraft limit for rb2 and rb3.
    ''' </summary>
    Private Function checkentry() As Boolean
        If cbosuper.Text.Trim = "" Then
            MsgBox("Please enter the " & IIf(Trn_Type = "", "customer", "ledger") & " name!", MsgBoxStyle.Information, "Customer")
            cbosuper.Focus()
            Return False
        End If
        If txtPAmt.Text.Trim = "" Or IsNumeric(txtPAmt.Text) = False Then
            MsgBox("Please enter paid amount", MsgBoxStyle.Information, "Paid Amount")
            txtPAmt.Clear()
            txtPAmt.Focus()
            Return False
        End If
        If rb1.Checked = False Then
            If txtbank.Text.Trim = "" Then
                MsgBox("Please select the bank name", MsgBoxStyle.Information)
                txtbank.Focus()
                Return False
            End If
            If txtbranch.Text.Trim = "" Then
                MsgBox("Please select the branch name", MsgBoxStyle.Information)
                txtbranch.Focus()
                Return False
            End If
            If txtaccno.Text.Trim = "" Then
                MsgBox("Please select the account number", MsgBoxStyle.Information)
                txtaccno.Focus()
                Return False
            End If
            If (rb2.Checked = True Or rb5.Checked = True) And (txtcno.Text.Trim = "" Or txtcno.Text = "nill") Then
                MsgBox("Please select the cheque number", MsgBoxStyle.Information)
                txtcno.Focus()
                Return False
            End If
            If txtcamt.Text.Trim = "" Or IsNumeric(txtcamt.Text) = False Then
                MsgBox("Please enter the cheque amount", MsgBoxStyle.Information)
                txtcamt.Focus()
                Return False
            End If
        End If
        ' The bank's credits less its debits, refused when overdrawn by 800000 or more.
        If rb2.Checked = True Or rb3.Checked = True Then
            Dim balanceamount As Double = bank.fetchcreditamountduplicate - bank.fetchdebitamountduplicate
            If -(balanceamount) >= 800000 Then
                MsgBox("Your OD limit is 800000 only", MsgBoxStyle.Information, "Bank_Details")
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' The pay mode stored for the chosen button; checkstate is 1 when a cheque is involved (rb2,
    ''' or rb4 with rb5).
    ''' </summary>
    Private Function receiptmode(ByRef checkstate As Integer) As String
        checkstate = 0
        If rb2.Checked = True Then
            checkstate = 1
            Return "Checque thru bank"
        ElseIf rb3.Checked = True Then
            Return "Cash thru bank"
        ElseIf rb4.Checked = True Then
            If rb5.Checked = True Then
                checkstate = 1
            End If
            Return "Both"
        End If
        Return "Cash"
    End Function

    ''' <summary>
    ''' The receipt's ledger row by mode: the cash part for rb1 and rb5, the bank cash for rb3, both
    ''' for rb6. A cheque alone (rb2) writes none, and 1 is returned so that posting goes on.
    ''' </summary>
    Function insertledger(ByVal damount As Double, ByVal creditamount As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim id As String = prefix() & cbosuper.Text.Trim.ToUpper & lblno.Text.Trim
        Dim purpose As String = cbosuper.Text.Trim.ToUpper & " " & accountname() & "s by "
        If rb1.Checked = True Or rb5.Checked = True Then
            Return oe.insertotherexpenseswithidduplicate(id, dtpPaydate.Value.ToShortDateString, creditamount, purpose & "cash", "Credit", accountname(), lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
        ElseIf rb3.Checked = True Then
            Return oe.insertotherexpenseswithidduplicate(id, dtpPaydate.Value.ToShortDateString, damount, purpose & "bank cash", "Credit", accountname(), lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
        ElseIf rb6.Checked = True Then
            Return oe.insertotherexpenseswithidduplicate(id, dtpPaydate.Value.ToShortDateString, creditamount + damount, purpose & "both bank & cash", "Credit", accountname(), lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
        ElseIf rb2.Checked = True Then
            Return 1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' A bank mode lists the banks, as purchaseaccountsOld's modes do: the bank box takes only
    ''' listed names, for a new receipt and for one that Select loads.
    ''' </summary>
    Private Sub rb2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged, rb3.CheckedChanged, rb4.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            loadbankname_dupe()
        End If
    End Sub

    Sub loadbankname_dupe()
        Dim dt As DataTable = bank.getbankname1_dupe()
        txtbank.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            txtbank.Items.Add(dt.Rows(i)(0))
        Next
    End Sub

    ''' <summary>
    ''' The key prefix and the account of this screen's entries: sales accounts, or other receipts
    ''' when Trn_Type is set.
    ''' </summary>
    Function prefix() As String
        Return IIf(Trn_Type = "", "sa", "or")
    End Function

    Function accountname() As String
        Return IIf(Trn_Type = "", "Sales Account", "Other Receipts Account")
    End Function

    Function generate_otherexp_Id(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        Return oe.generate_otherexp_Id(accountname(), con1, trans)
    End Function

    ''' <summary>
    ''' After a receipt is saved or changed, a ledger's receipt figures are shown again as Enter on
    ''' the name shows them.
    ''' </summary>
    Sub showreceiptamount()
        If Trn_Type <> "" Then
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
    End Sub
End Class
