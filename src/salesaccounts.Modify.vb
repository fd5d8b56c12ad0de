Imports System.Data.SqlClient
Partial Public Class salesaccounts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes a receipt chosen with Select, as purchaseaccounts' Modify does for a payment: the bank
    ''' book row, the salesaccounts row and the balance, the ledger row, and cash in hand or the bank
    ''' balance, which give back the receipt's old amounts (txtmod*) and take the new ones.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        Try
            If (User.Right_To_Mod_Trn = False) Then
                MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If MsgBox("Do you want to modify data?", MsgBoxStyle.YesNo, "Sales Accounts") = MsgBoxResult.Yes Then
                If txtPAmt.Text.Trim = "" Or IsNumeric(txtPAmt.Text) = False Then
                    MsgBox("Please enter paid amount", MsgBoxStyle.Information, "Paid Amount")
                    txtPAmt.Focus()
                    Exit Sub
                End If
                If rb1.Checked = False And txtbank.Text.Trim = "" Then
                    MsgBox("Please select the bank name", MsgBoxStyle.Information)
                    txtbank.Focus()
                    Exit Sub
                End If
                If rb1.Checked = False And txtbranch.Text.Trim = "" Then
                    MsgBox("Please select the branch name", MsgBoxStyle.Information)
                    txtbranch.Focus()
                    Exit Sub
                End If
                If rb1.Checked = False And txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the account number", MsgBoxStyle.Information)
                    txtaccno.Focus()
                    Exit Sub
                End If
                If rb1.Checked = False And IsNumeric(txtcamt.Text) = False Then
                    MsgBox("Please enter the cheque amount", MsgBoxStyle.Information)
                    txtcamt.Focus()
                    Exit Sub
                End If
                ' paymode is 1 when a cheque is involved (rb2, or rb4 with rb5); crmode marks cash
                ' through the bank (rb3, rb6). mamtdr is the bank part and mamtcr the cash part.
                Dim pauid As String = "Cash"
                Dim paymode, crmode As Integer
                Dim mamtdr As Double = Val(txtcamt.Text.Trim)
                Dim mamtcr As Double = Val(txtPAmt.Text.Trim)
                If rb1.Checked = True Then mamtdr = 0
                If rb2.Checked = True Then pauid = "Checque thru bank"
                If rb3.Checked = True Then pauid = "Cash thru bank"
                If rb4.Checked = True Then pauid = "Both"
                If rb2.Checked = True Or rb3.Checked = True Then mamtcr = 0
                If rb2.Checked = True Or (rb4.Checked = True And rb5.Checked = True) Then paymode = 1
                If rb3.Checked = True Or rb6.Checked = True Then crmode = 1
                If rb2.Checked = True Or rb5.Checked = True Then
                    If txtcno.Text.Trim = "" Or txtcno.Text = "nill" Then
                        MsgBox("Please select the cheque number", MsgBoxStyle.Information)
                        txtcno.Focus()
                        Exit Sub
                    End If
                    ' The receipt's own cheque (same sid) is not a duplicate.
                    If bank.duplication_check_dup_sid(txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, lblid.Text.Trim) = "Exist" Then
                        MsgBox("Cheque Already Entered", MsgBoxStyle.Information, "Sales Account")
                        txtcno.Text = ""
                        txtcno.Focus()
                        Exit Sub
                    End If
                End If
                ' The bank's credits less its debits, refused when overdrawn by 800000 or more.
                If rb2.Checked = True Or rb3.Checked = True Then
                    Dim balanceamount As Double = bank.fetchcreditamountduplicate - bank.fetchdebitamountduplicate
                    If -(balanceamount) >= 800000 Then
                        MsgBox("Your OD limit is 800000 only", MsgBoxStyle.Information, "Bank_Details")
                        Exit Sub
                    End If
                End If
                ' The keys and the account Pay wrote: "sa" and Sales Account, or "or" and Other
                ' Receipts Account when Trn_Type is set.
                Dim pre As String = IIf(Trn_Type = "", "sa", "or")
                Dim acc As String = IIf(Trn_Type = "", "Sales Account", "Other Receipts Account")
                Dim name As String = cbosuper.Text.Trim.ToUpper
                Dim i, j, k, e1 As Integer
                ' Everything to the commit runs on con1 in one transaction, but the salesaccounts
                ' row, which salesaccountsclass changes on its own connection.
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
                If (rb2.Checked = True Or rb5.Checked = True) AndAlso bank.getcancelstate(txtbank.Text.Trim, txtcno.Text.Trim, con1, trans) = "True" Then
                    MsgBox("Cancelled cheque No can't be modified!", MsgBoxStyle.Information)
                    txtcno.Text = ""
                    txtcno.Focus()
                    con1.Close()
                    Exit Sub
                End If
                ' Pay writes the bank book row in every mode, keyed by the receipt's sid.
                If bank.check_duplication_sid_bankdetails(lblid.Text.Trim, con1, trans) = "exist" Then
                    j = bank.update_bank_details_SalesAccount_sid(pre & name, dtpPaydate.Value.ToShortDateString, name & "-Through " & acc & "s", mamtdr, "Credit", lblid.Text.Trim, txtcno.Text.Trim, txtbank.Text.Trim.ToUpper, crmode, paymode, dtpcdate.Value.ToShortDateString, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, txtfyear.Text.Trim, con1, trans)
                Else
                    j = bank.insertdetailsordinary_dup(pre & name, dtpPaydate.Value.ToShortDateString, name & "-Through " & acc & "s", mamtdr, "Credit", txtbank.Text.Trim.ToUpper, dtpcdate.Value.ToShortDateString, txtcno.Text.Trim, 0, "False", crmode, paymode, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, acc, 0, txtfyear.Text.Trim, lblid.Text.Trim, con1, trans)
                End If
                If j = 1 Then
                    i = pa.updatepurchaseaccount(lblno.Text.Trim, pauid, mamtdr, txtcno.Text.Trim, dtpcdate.Value.ToShortDateString, Val(txtPAmt.Text.Trim), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, paymode, dtpPaydate.Value.ToShortDateString, txtGroup.Text.Trim.ToUpper)
                End If
                If i = 1 Then
                    ' The balance is recomputed from the party's rows, the changed one included.
                    If Trn_Type = "" Then
                        k = sun.modifysundrydetailswithoutid("", name, sun.getbalancesalesaccounts(name, "Debtor", con1, trans), "Debtor", con1, trans)
                    ElseIf CheckIsCreditor = False Then
                        k = sun.modifysundrydetailswithoutid("", name, sun.getbalancesalesaccounts(name, "Rct_Debtor", con1, trans), "Rct_Debtor", con1, trans)
                    Else
                        Dim pmamt As Double = sun.getbalancepurchaseaccounts(name, "Pmt_Creditor", con1, trans) + Math.Abs(sun.getbalancesalesaccounts(name, "Pmt_Creditor", con1, trans))
                        k = sun.modifysundrydetailswithoutid("", name, pmamt, "Pmt_Creditor", con1, trans)
                    End If
                End If
                If k = 1 Then
                    ' A passed cheque keeps its ledger row and only the cash part changes; otherwise
                    ' the receipt's ledger row is written again for the new mode, as Pay writes it
                    ' (none for a cheque alone).
                    Dim id As String = pre & name & lblno.Text.Trim
                    If bank.getchequestatus(txtbank.Text.Trim, txtbranch.Text.Trim, txtaccno.Text.Trim, txtcno.Text.Trim, con1, trans) = "True" Then
                        e1 = oe.modifyotherexpenseswithidordinary(id, dtpPaydate.Value.ToShortDateString, mamtcr, name & " " & acc & "s by cash", "Credit", acc, txtoeid.Text.Trim, con1, trans)
                    Else
                        e1 = oe.deleteotherexpreport(id, con1, trans)
                        If rb1.Checked = True Or rb5.Checked = True Then
                            e1 = oe.insertotherexpenseswithidduplicate(id, dtpPaydate.Value.ToShortDateString, mamtcr, name & " " & acc & "s by cash", "Credit", acc, lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        ElseIf rb3.Checked = True Or rb6.Checked = True Then
                            e1 = oe.insertotherexpenseswithidduplicate(id, dtpPaydate.Value.ToShortDateString, mamtcr + mamtdr, name & " " & acc & "s by " & IIf(rb3.Checked, "bank cash", "both bank & cash"), "Credit", acc, lblid.Text, "ca" + generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
                        End If
                    End If
                    ' The old cash part leaves cash in hand before the new one comes in. For
                    ' example, with 5000 in hand, an old receipt of 700 and a new one of 800, cash
                    ' goes to 4300 here and to 5100 below.
                    If Val(txtmodpamt.Text) <> 0 Then
                        cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), Val(txtmodpamt.Text), con1, trans)
                        Dim cashid As String = cash.getcashid(pre & lblid.Text.Trim, con1, trans)
                        If cashid <> Nothing Then
                            cash.deletecashtrans(cashid, con1, trans)
                        End If
                    End If
                    If rb1.Checked = True Or rb4.Checked = True Then
                        cash.addcashinhand(com.fetch_companyTrans(con1, trans), mamtcr, con1, trans)
                        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpPaydate.Value.ToShortDateString, mamtcr, 0, pre & lblid.Text.Trim, name & "-" & acc, txtfyear.Text.Trim, con1, trans)
                    End If
                    ' An old bank amount without a cheque was cash through the bank: it leaves the
                    ' old account and its bank transaction is removed.
                    If (txtcheque.Text.Trim = "" Or txtcheque.Text.Trim = "nill") And Val(txtmodchamt.Text) <> 0 Then
                        bank.redusebankbalance1(txtmodacno.Text.Trim, Val(txtmodchamt.Text), con1, trans)
                        bank.deletetrans(pre & lblid.Text.Trim, con1, trans)
                    End If
                    If rb3.Checked = True Or rb6.Checked = True Then
                        bank.addbankbalance1(txtaccno.Text.Trim, mamtdr, txtbank.Text.Trim, txtbranch.Text.Trim, con1, trans)
                        bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, con1, trans), txtbank.Text.Trim.ToUpper, txtbranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text.Trim, 0, mamtdr, 0, pre & lblid.Text.Trim, name & "-" & acc & "s by cash through bank", txtfyear.Text.Trim, con1, trans)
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
                    fetchdetails()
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
End Class
