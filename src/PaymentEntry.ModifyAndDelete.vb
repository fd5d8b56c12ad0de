Imports System.Data.SqlClient
Partial Public Class PaymentEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ledger helper shared by generate_otherexp_Id, insertotherexpenseswithidordinary and
    ''' deleteotherexpreport. It is created once with the form and reused for every save, modify and
    ''' delete.
    ''' </summary>
    Dim oe As New otherexpensesclass

    ''' <summary>
    ''' Cash, bank and ledger calls of the save, modify and delete: each runs on con1 inside trans
    ''' through cashclass, bankdetailsclass and otherexpensesclass.
    ''' </summary>
    Function fetch_company() As String
        Return com.fetch_company
    End Function
    Function cashstatuscheck(ByVal company As String) As Integer
        ' A result of 0 makes btnmodify roll back before anything is written and ask for a
        ' cash-in-hand entry first.
        Return cash.cashstatuscheck(company, con1, trans)
    End Function
    Function generate_otherexp_Id() As String
        ' The id is generated on con1 inside trans, so it sees rows written earlier in the same
        ' transaction. postpayment prefixes "ca" to it before storing.
        Return oe.generate_otherexp_Id("Payment", con1, trans)
    End Function
    Function insertotherexpenseswithidordinary(ByVal id As String, ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal type As String, ByVal oeid As String, ByVal fyear As String) As Integer
        ' The "ordinary" wrapper only adds a fixed 0 as the seventh argument and the con1/trans
        ' pair. The fyear text comes from txtfyear.
        Return oe.insertotherexpenseswithidduplicate(id, paydate, amount, purpose, amounttype, type, 0, oeid, fyear, con1, trans)
    End Function
    Function deleteotherexpreport(ByVal id As String) As Integer
        ' reversepayment calls this for every mode once a live row is found, so ledger rows for a
        ' cheque voucher are removed too.
        Return oe.deleteotherexpreport(id, con1, trans)
    End Function
    ''' <summary>
    ''' Takes a withdrawal out of the bank balance. Arguments come in PaymentEntry's order: bank,
    ''' account, branch.
    ''' </summary>
    Function updatebalance(ByVal bname As String, ByVal accno As String, ByVal place As String, ByVal camt As Double) As Integer
        ' The callee takes branch before account, so this wrapper swaps them. For example,
        ' postpayment passes cbobank, cboaccno, cbobranch, and these reach redusebankbalance as
        ' bank, branch, account.
        Return bank.redusebankbalance(bname, place, accno, camt, con1, trans)
    End Function
    Function updatecashstatus(ByVal company As String, ByVal amount As Double) As Integer
        ' Used only for a Self cash withdrawal, where the amount drawn from the bank is added to
        ' cash in hand.
        Return cash.addcashinhand(company, amount, con1, trans)
    End Function
    Function addTransation(ByVal transid As String, ByVal Bid As String, ByVal BankName As String, ByVal Branch As String, ByVal TransDate As Date, ByVal acNo As String, ByVal WithDrawamt As Double, ByVal PayAmt As Double, ByVal TotBal As Double, ByVal payid As String, ByVal particular As String, ByVal fyear As String) As Integer
        ' postpayment passes 0 for PayAmt and TotBal, so only the withdrawn amount is recorded.
        Return bank.addTransation(transid, Bid, BankName, Branch, TransDate, acNo, WithDrawamt, PayAmt, TotBal, payid, particular, fyear, con1, trans)
    End Function
    Function generate_Trasaction_Id() As String
        Return bank.generate_Trasaction_Id(con1, trans)
    End Function
    Function getBankId(ByVal bankname As String, ByVal branch As String) As String
        ' postpayment passes bank and branch upper-cased and trimmed here, matching what it passes
        ' to addTransation.
        Return bank.getBankId(bankname, branch, con1, trans)
    End Function
    Function addcashtransaction(ByVal cashid As String, ByVal cashdate As Date, ByVal cashinc As Double, ByVal cashexp As Double, ByVal payid As String, ByVal particular As String, ByVal fyear As String) As Integer
        ' cashinc and cashexp are used one at a time: a Self withdrawal records income, and a
        ' cash-in-hand payment records expense.
        Return cash.addcashtransaction(cashid, cashdate, cashinc, cashexp, payid, particular, fyear, con1, trans)
    End Function
    Function generate_cashTrasaction_Id() As String
        Return cash.generate_cashTrasaction_Id(con1, trans)
    End Function

    ''' <summary>
    ''' Passed flag of this voucher's cheque ("True"/"False"), from withdraw; Nothing when none.
    ''' </summary>
    Function getchequestatus(ByVal bname As String, ByVal place As String, ByVal accno As String, ByVal chno As String) As String
        Dim cn As SqlConnection = con.dupcon
        Dim cmd As New SqlCommand("select chequestatus from withdraw where status=0 and bname=@bname and place=@place and accno=@accno and chno=@chno", cn)
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        Dim val As String
        Dim dr As SqlDataReader = cmd.ExecuteReader
        ' If several live rows share bank, branch, account and cheque number, the last non-null
        ' value read is kept. With no rows, or only NULLs, val stays Nothing.
        While dr.Read
            If Not dr.Item(0) Is DBNull.Value Then val = dr.Item(0)
        End While
        dr.Close()
        cn.Close()
        Return val
    End Function

    ''' <summary>
    ''' Builds txtpurpose's suggestions from the distinct purposes in withdraw. Load calls it just
    ''' before autocompleteIncharge.
    ''' </summary>
    Public Sub autocompletePurpose()
        Dim collectinmy As New AutoCompleteStringCollection
        Try
            Dim cn As SqlConnection = con.dupcon
            Dim myread As SqlDataReader = New SqlCommand("select distinct(purpose) from  withdraw ", cn).ExecuteReader
            Do While myread.Read
                ' NULL purposes are skipped, so the list holds only text.
                If Not myread.Item(0) Is DBNull.Value Then collectinmy.Add(myread.Item(0))
            Loop
            myread.Close()
            cn.Close()
            ' Only SqlException is caught. Any other exception reaches the caller, which is Load.
            txtpurpose.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtpurpose.AutoCompleteCustomSource = collectinmy
            txtpurpose.AutoCompleteMode = AutoCompleteMode.Append
        Catch mysqlexp As SqlException
        End Try
    End Sub

    ''' <summary>
    ''' Takes back what the saved voucher posted, read from its withdraw row: a cash withdrawal goes
    ''' back into the bank (and out of cash in hand when it was for Self), a cash-in-hand payment back
    ''' into cash in hand; its history and ledger rows are deleted. An unpassed cheque posted nothing.
    ''' </summary>
    Private Function reversepayment(ByVal id As String) As Integer
        ' Reads the stored row on con1 inside trans, so it sees the voucher as it is before
        ' modifydetails changes it. status=0 keeps a soft-deleted voucher from being reversed
        ' twice.
        Dim cmd As New SqlCommand("select mode,bname,place,accno,amount,paymode from withdraw where id=@id and status=0", con1, trans)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)
        ' No live row means nothing to undo. btndelete treats this 0 as failure and rolls back.
        If dt.Rows.Count = 0 Then Return 0
        Dim r As DataRow = dt.Rows(0)
        ' mode holds what btnmodify or Save stored: "Cash", "Cheque" or "Cinhand". A "Cheque" row
        ' matches neither branch, so only its ledger rows are removed below.
        If r("mode") = "Cash" Then
            ' Argument order here is account, amount, bank, branch, which differs from
            ' updatebalance's order.
            bank.addbankbalance1(r("accno"), r("amount"), r("bname"), r("place"), con1, trans)
            bank.deletetrans(id, con1, trans)
            If r("paymode") = "Self" Then
                ' Only a Self withdrawal raised cash in hand when it was posted, so only then is
                ' the amount taken back out and its cash history row deleted.
                cash.subtractcashinhand(fetch_company(), r("amount"), con1, trans)
                ' The cash transaction id is looked up by voucher id before the delete, because
                ' that row is keyed by its own id.
                cash.deletecashtrans(cash.getcashid(id, con1, trans), con1, trans)
            End If
        ElseIf r("mode") = "Cinhand" Then
            ' A cash-in-hand payment came out of cash in hand, so the stored amount is added back.
            cash.addcashinhand(fetch_company(), r("amount"), con1, trans)
            cash.deletecashtrans(cash.getcashid(id, con1, trans), con1, trans)
        End If
        deleteotherexpreport(id)
        ' Returns 1 whenever a row was found. The results of the reversal calls are not checked.
        Return 1
    End Function

    ''' <summary>
    ''' Posts the edited voucher the way Save does for its mode.
    ''' </summary>
    Private Sub postpayment(ByVal id As String, ByVal amount As Double)
        ' One ledger id is generated up front and shared by the Debit row and, for Self, the
        ' Credit row, so both carry the same "ca" id.
        If rb1.Checked = True Then
            Dim otherexpid As String = generate_otherexp_Id()
            ' The short date string is turned back into a Date for the parameter, so any time of
            ' day is dropped.
            insertotherexpenseswithidordinary(id, wdate.Value.ToShortDateString(), amount, "for " + txtpurpose.Text.Trim + "-Cash from Bank", "Debit", "Payment", "ca" + otherexpid, txtfyear.Text.Trim())
            updatebalance(cbobank.Text, cboaccno.Text, cbobranch.Text, amount)
            ' Bank and branch are upper-cased for the bank history, while updatebalance above gets
            ' the combo text as typed. The particular text joins without spaces: purpose "rent"
            ' with pay mode "Self" gives "for RENTasSelf-Payment as cash".
            addTransation(generate_Trasaction_Id(), getBankId(cbobank.Text.Trim.ToUpper(), cbobranch.Text.Trim.ToUpper()), cbobank.Text.Trim.ToUpper(), cbobranch.Text.Trim.ToUpper(), wdate.Value.ToShortDateString(), cboaccno.Text, amount, 0, 0, id, "for " + txtpurpose.Text.Trim.ToUpper() + "as" + cbopay.Text + "-Payment as cash", txtfyear.Text.Trim())
            ' For Self, the bank withdrawal also becomes cash in hand and is logged as cash income
            ' with 0 expense.
            If cbopay.Text = "Self" Then
                updatecashstatus(fetch_company(), amount)
                insertotherexpenseswithidordinary(id, wdate.Value.ToShortDateString(), amount, "for " + txtpurpose.Text.Trim + "-Cash to cash in hand(Self)", "Credit", "Payment", "ca" + otherexpid, txtfyear.Text.Trim())
                addcashtransaction(generate_cashTrasaction_Id(), wdate.Value.ToShortDateString(), amount, 0, id, "for " + txtpurpose.Text.Trim.ToUpper() + "-Payment as cash", txtfyear.Text.Trim())
            End If
        ElseIf rb3.Checked = True Then
            ' A cash-in-hand payment is logged as expense with 0 income, the mirror of the Self
            ' case. This branch draws a fresh ledger id.
            updatecashstatusfordelete(fetch_company(), amount)
            addcashtransaction(generate_cashTrasaction_Id(), wdate.Value.ToShortDateString(), 0, amount, id, "for " + txtpurpose.Text.Trim.ToUpper() + "-Payment as cash", txtfyear.Text.Trim())
            ' A cheque voucher (rbc2) reaches neither branch, so an edited cheque posts nothing
            ' here.
            insertotherexpenseswithidordinary(id, wdate.Value.ToShortDateString(), amount, "for " + txtpurpose.Text.Trim.ToUpper() + "-From cash in hand", "Debit", "Payment", "ca" + generate_otherexp_Id(), txtfyear.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Validates the form, then in one transaction undoes the old posting, rewrites the row and
    ''' posts the new values. Any failure rolls all of it back.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        If txtid.Text.Trim = "" Then
            MsgBox("Click Select Button Corresponding to the Record to Modify", MsgBoxStyle.Information)
            Exit Sub
        ElseIf txtpurpose.Text.Trim = "" Then
            MsgBox("Please enter the purpose!", MsgBoxStyle.Information)
            txtpurpose.Focus()
            Exit Sub
        ElseIf txtincharge.Text.Trim = "" Then
            MsgBox("Please enter the person name!", MsgBoxStyle.Information)
            txtincharge.Focus()
            Exit Sub
        ElseIf cbopay.Text.Trim = "" Then
            MsgBox("Please select the pay  mode!", MsgBoxStyle.Information)
            cbopay.Focus()
            Exit Sub
        ElseIf rb1.Checked = False And rbc2.Checked = False And rb3.Checked = False Then
            MsgBox("Please select the mode of withdrawal!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The amount box is checked only for the two cash modes. Cheque mode checks txtchamt below
        ' instead.
        If (rb1.Checked = True Or rb3.Checked = True) And Not IsNumeric(txtamt.Text.Trim) Then
            MsgBox("Please enter the amount!", MsgBoxStyle.Information)
            txtamt.Focus()
            Exit Sub
        End If
        ' Bank, branch and account are required for bank cash and cheque modes, but not for cash
        ' in hand.
        If rb1.Checked = True Or rbc2.Checked = True Then
            If cbobank.Text.Trim = "" Then
                MsgBox("Please select the bank name!", MsgBoxStyle.Information)
                cbobank.Focus()
                Exit Sub
            ElseIf cbobranch.Text.Trim = "" Then
                MsgBox("Please select the branch!", MsgBoxStyle.Information)
                cbobranch.Focus()
                Exit Sub
            ElseIf cboaccno.Text.Trim = "" Then
                MsgBox("Please select the account no!", MsgBoxStyle.Information)
                cboaccno.Focus()
                Exit Sub
            End If
        End If
        If rbc2.Checked = True Then
            If txtchno.Text.Trim = "" Then
                MsgBox("Please enter the cheque no!", MsgBoxStyle.OkOnly)
                txtchno.Focus()
                Exit Sub
            ElseIf txtchamt.Text.Trim = "" Or Not IsNumeric(txtchamt.Text.Trim) Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtchamt.Focus()
                Exit Sub
            ElseIf duplication_check_origin1(txtchno.Text.Trim(), cbobank.Text.Trim(), txtid.Text.Trim) = 1 Then
                MsgBox("Invalid Cheque!Already entered", MsgBoxStyle.Information, "Sales Account")
                Exit Sub
            End If
        End If
        ' These defaults fit bank cash. Cheque mode leaves camount at 0 and sets checkstate to 1.
        ' Cash-in-hand mode keeps cheque at "Nil" and writes "Nil" into the bank combos, so the
        ' row stores "Nil" for bank, branch and account.
        Dim mode As String = "Cash"
        Dim checkstate As Integer = 0
        Dim camount, chamount As Double
        Dim cheque As String = "Nil"
        If rb1.Checked = True Then
            camount = Val(txtamt.Text.Trim)
        ElseIf rbc2.Checked = True Then
            mode = "Cheque"
            checkstate = 1
            chamount = Val(txtchamt.Text.Trim)
            cheque = txtchno.Text.Trim
        Else
            mode = "Cinhand"
            camount = Val(txtamt.Text.Trim)
            cbobank.Text = "Nil"
            cbobranch.Text = "Nil"
            cboaccno.Text = "Nil"
        End If
        Try
            con1.Open()
            trans = con1.BeginTransaction
            ' Cash in hand must already exist before a cash-in-hand voucher is posted. The
            ' rollback and exit happen before anything is written.
            If rb3.Checked = True And cashstatuscheck(fetch_company()) = 0 Then
                trans.Rollback()
                con1.Close()
                MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                Exit Sub
            End If
            If rb1.Checked = True Or rbc2.Checked = True Then
                ' When the check returns 0, changebankstate runs in the same transaction before
                ' any posting, so a later failure rolls it back as well.
                If bank.checkbankstate(cbobank.Text.Trim.ToUpper(), cbobranch.Text.Trim.ToUpper(), cboaccno.Text.Trim.ToUpper(), con1, trans) = 0 Then
                    bank.changebankstate(cbobank.Text.Trim.ToUpper(), cbobranch.Text.Trim.ToUpper(), cboaccno.Text.Trim.ToUpper(), con1, trans)
                End If
            Else
                If cash.checkcashstate(fetch_company(), con1, trans) = 0 Then
                    cash.changecashstate(fetch_company(), con1, trans)
                End If
            End If
            ' This must run before modifydetails, because it reads the old mode, bank and amount
            ' from the row. After the update it would reverse the new values instead. Its result
            ' is not checked.
            reversepayment(txtid.Text.Trim)
            ' postpayment runs only if a live row was updated. A cancelled or unknown id rolls
            ' back the reversal too.
            If modifydetails(txtid.Text.Trim, txtpurpose.Text.Trim, txtincharge.Text.Trim, mode, cbobank.Text.Trim, cboaccno.Text.Trim, cheque, chdate.Value.ToShortDateString(), wdate.Value.ToShortDateString(), camount, chamount, cbobranch.Text, cbopay.Text, checkstate) > 0 Then
                postpayment(txtid.Text.Trim, camount)
                trans.Commit()
                con1.Close()
                MsgBox("Payment details modified successfully!", MsgBoxStyle.Information)
                loadgrid()
                ' Commit comes first, then the grid reloads and the form is reset through the
                ' refresh handler.
                btnrefresh_Click(sender, e)
            Else
                trans.Rollback()
                con1.Close()
            End If
        Catch ex As Exception
            ' After Commit or Rollback, trans.Connection is Nothing. This guard skips a second
            ' rollback when the error comes after commit, for example from loadgrid.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        If txtid.Text.Trim = "" Then
            MsgBox("Click Select Button Corresponding to the Record to Delete", MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            con1.Open()
            trans = con1.BeginTransaction
            ' And evaluates both sides, so deletedetails runs even when reversepayment returns 0.
            ' The rollback then undoes it.
            If reversepayment(txtid.Text.Trim) > 0 And deletedetails(txtid.Text.Trim) > 0 Then
                trans.Commit()
                con1.Close()
                MsgBox("Payment details deleted successfully!", MsgBoxStyle.Information)
                loadgrid()
                btnrefresh_Click(sender, e)
            Else
                trans.Rollback()
                con1.Close()
            End If
        Catch ex As Exception
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Cash in hand: no bank or cheque; the balance box shows the cash in hand.
    ''' </summary>
    Private Sub rb3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        ' Cash-in-hand mode uses only the amount box. Bank and cheque fields are cleared so stale
        ' values are not saved.
        If rb3.Checked = True Then
            txtamt.Enabled = True
            txtchno.Enabled = False
            txtchamt.Enabled = False
            cbobank.Enabled = False
            cbobranch.Enabled = False
            cboaccno.Enabled = False
            chdate.Enabled = False
            cbobank.Text = ""
            cbobranch.Text = ""
            cboaccno.Text = ""
            txtchno.Text = ""
            txtchamt.Text = ""
            txtamt.Text = ""
            txtcbal.Text = ""
            Dim dt As DataTable = cash.getcashinhand(fetch_company())
            If dt.Rows.Count > 0 Then
                ' The cash in hand is rounded for display, e.g. 500.456 shows 500.46. A NULL value
                ' leaves the box empty.
                If Not dt.Rows(0)(0) Is DBNull.Value Then txtcbal.Text = Math.Round(dt.Rows(0)(0), 2)
            End If
        End If
    End Sub

    Private Sub cbobranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobranch.SelectedIndexChanged
        ' Account and balance are cleared before the account list reloads for the newly chosen
        ' branch.
        Me.txtcbal.Text = ""
        cboaccno.Text = ""
        loadaccno()
    End Sub

    Private Sub cboaccno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboaccno.SelectedIndexChanged
        ' getbal fills txtcbal. With no balance row it returns Nothing and the box stays empty
        ' from the earlier clear.
        getbal(cbobank.Text, cbobranch.Text, cboaccno.Text)
    End Sub

    Private Sub cboaccno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboaccno.Click
        ' The account list is loaded on click only when it is empty, for example after the branch
        ' was typed rather than picked.
        If cboaccno.Items.Count = 0 Then loadaccno()
    End Sub

    Private Sub cbopay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbopay.SelectedIndexChanged

    End Sub

    Private Sub txtamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtamt.TextChanged

    End Sub

    Private Sub txtincharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtincharge.TextChanged

    End Sub

    ''' <summary>
    ''' Enter moves on through purpose, name, pay mode, withdraw mode, bank, branch, account,
    ''' amount or cheque, date and Save; Escape moves back.
    ''' </summary>
    Private Sub txtpurpose_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpurpose.KeyDown
        If e.KeyCode = Keys.Enter Then txtincharge.Focus()
    End Sub
    Private Sub txtincharge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtincharge.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbopay.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtpurpose.Focus()
        End If
    End Sub
    Private Sub cbopay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbopay.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves to whichever withdraw mode is currently selected.
            If rb1.Checked = True Then
                rb1.Focus()
            ElseIf rbc2.Checked = True Then
                rbc2.Focus()
            Else
                rb3.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            txtincharge.Focus()
        End If
    End Sub
    ''' <summary>
    ''' One handler serves both rb1 and rbc2, since both modes go on to the bank combo.
    ''' </summary>
    Private Sub rb1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rb1.KeyDown, rbc2.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbobank.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbopay.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Cash in hand has no bank fields, so Enter goes straight to the amount.
    ''' </summary>
    Private Sub rb3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rb3.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtamt.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbopay.Focus()
        End If
    End Sub
    Private Sub cbobank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbobank.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbobranch.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbopay.Focus()
        End If
    End Sub
    Private Sub cbobranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbobranch.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboaccno.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbobank.Focus()
        End If
    End Sub
    Private Sub cboaccno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboaccno.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Cheque mode continues with the cheque number. The other modes go to the amount.
            If rbc2.Checked = True Then
                txtchno.Focus()
            Else
                txtamt.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            cbobranch.Focus()
        End If
    End Sub
    Private Sub txtchno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtchno.KeyDown
        If e.KeyCode = Keys.Enter Then
            chdate.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cboaccno.Focus()
        End If
    End Sub
    Private Sub chdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chdate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtchamt.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtchno.Focus()
        End If
    End Sub
    Private Sub txtchamt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtchamt.KeyDown
        If e.KeyCode = Keys.Enter Then
            wdate.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            chdate.Focus()
        End If
    End Sub
    Private Sub txtamt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtamt.KeyDown
        If e.KeyCode = Keys.Enter Then
            wdate.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape goes back to rb3 in cash-in-hand mode, skipping the disabled bank fields.
            If rb3.Checked = True Then
                rb3.Focus()
            Else
                cboaccno.Focus()
            End If
        End If
    End Sub
    Private Sub wdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles wdate.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Save is the target while it is enabled. Otherwise Modify gets the focus, as after a
            ' record is selected for editing.
            If btnsave.Enabled = True Then
                btnsave.Focus()
            Else
                btnmodify.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape returns to whichever amount box the current mode uses.
            If rbc2.Checked = True Then
                txtchamt.Focus()
            Else
                txtamt.Focus()
            End If
        End If
    End Sub
    Private Sub btnsave_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnsave.KeyDown
        ' Only Escape is handled, so Enter on Save keeps the button's normal click.
        If e.KeyCode = Keys.Escape Then wdate.Focus()
    End Sub
End Class
