' Validates and saves a payment withdrawal entered on the PaymentEntry form, and holds the
' database helpers the save uses. The save handler checks the form fields in a fixed order and
' picks the withdrawal kind from rb1, rbc2 or rb3. It then opens con1 and starts a transaction on
' it, which the state checks, the cheque duplicate check and the cash-in-hand subtraction share.
' After the main record is inserted, it writes follow-up ledger, balance and transaction rows for
' that kind. It commits only when the insert reports rows, and then reloads the form. Some helpers
' instead use con.dupcon, opening it if it is closed and closing it afterwards.
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class PaymentEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in a fixed order: validate, work out mode and amounts, open the connection and
    ''' transaction, run the state and duplicate checks, insert the record, write follow-up rows,
    ''' then commit or roll back. Any failed check shows a message and leaves through Exit Sub. A
    ''' failed check before the Try leaves the connection unopened.
    ''' </summary>
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click

        ' Only the first failing check in this ElseIf chain is reported, and focus moves to that
        ' control so the user can correct one field at a time.
        If txtpurpose.Text.Trim = "" Then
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
        ElseIf rb1.Checked = True Then
            If Not IsNumeric(txtamt.Text.Trim) Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtamt.Focus()
                Exit Sub
            ElseIf Val(txtamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
                MsgBox("Withdrawal amount must be less than current balance!", MsgBoxStyle.Information)
                txtamt.Text = ""
                txtamt.Focus()
                Exit Sub
            Else


            End If
        ElseIf rb3.Checked = True Then
            If Not IsNumeric(txtamt.Text.Trim) Then
                MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                txtamt.Focus()
                Exit Sub
            ElseIf Val(txtamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
                MsgBox("Withdrawal amount must be less than current balance!", MsgBoxStyle.Information)
                txtamt.Text = ""
                txtamt.Focus()
                Exit Sub

            Else
            End If
        ElseIf rb1.Checked = False And rbc2.Checked = False And rb3.Checked = False Then
            MsgBox("Please select the mode of withdrawal!", MsgBoxStyle.Information)
            Exit Sub
        Else
        End If

        ' The condition is true unless rb3 is checked while rb1 is not. The inner blocks then
        ' require the bank fields for rb1 or rbc2.
        If rb1.Checked = True Or rb3.Checked = False Then
            If rb1.Checked = True Then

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
                ElseIf txtamt.Text.Trim = "" Or Not IsNumeric(txtamt.Text.Trim) Then
                    MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                    txtamt.Focus()

                    Exit Sub
                End If
            End If
            ' rbc2 needs a cheque number and takes its amount from txtchamt rather than txtamt.
            If rbc2.Checked = True Then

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
                ElseIf txtchno.Text.Trim = "" Then
                    MsgBox("Please enter the cheque no!", MsgBoxStyle.OkOnly)
                    txtchno.Focus()
                    Exit Sub
                ElseIf txtchamt.Text.Trim = "" Or Not IsNumeric(txtchamt.Text.Trim) Then
                    MsgBox("Please enter the amount!", MsgBoxStyle.Information)
                    txtchamt.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' mode is stored as text in the record. intiallimit is 1 only for rbc2. othertranstype is
        ' set to 1 for rb1 and rbc2 and keeps its default of 0 for rb3.
        Dim mode As String
        Dim othertranstype As Integer
        Dim intiallimit As Integer = 0
        Dim camount, chamount As Double
        Dim cheque As String

        If rb1.Checked = True Then
            mode = "Cash"
            intiallimit = 0
            othertranstype = 1
        End If

        If rbc2.Checked = True Then
            mode = "Cheque"
            intiallimit = 1
            othertranstype = 1
        End If

        If rb3.Checked = True Then
            mode = "Cinhand"
            intiallimit = 0

        End If


        ' Exactly one of camount and chamount carries the amount. The other is 0, and the cheque
        ' number is "Nil" when no cheque is used.
        If rb1.Checked = True Then
            chamount = 0
            camount = Val(txtamt.Text.Trim)
            cheque = "Nil"

        ElseIf rbc2.Checked = True Then
            chamount = Val(txtchamt.Text.Trim)
            cheque = txtchno.Text.Trim()
            camount = 0

        ElseIf rb3.Checked = True Then
            chamount = 0
            cheque = "Nil"
            camount = Val(txtamt.Text.Trim)
            ' rb3 has no bank, so the bank, branch and account boxes are set to "Nil", and those
            ' values are written into the inserted record.
            cbobank.Text = "Nil"
            cbobranch.Text = "Nil"
            cboaccno.Text = "Nil"
        End If

        Try
            ' con1 and trans stay open through every step below that receives them. Each exit path
            ' must roll back or commit and then close con1.
            con1.Open()

            trans = con1.BeginTransaction
            Dim bankdrawstatus As Integer
            Dim bankstatus As Integer
            Dim insertstatus As Integer
            Dim tempchno As String
            Dim id As String

            Dim cashinhandstatus As Integer
            If rb1.Checked = True Or rbc2.Checked = True Then

                ' The bank state is checked first. When the check returns 0, changebankstate is
                ' called with the same bank, branch and account (all upper-cased) inside the same
                ' transaction.
                bankstatus = bank.checkbankstate(cbobank.Text.Trim.ToUpper(), cbobranch.Text.Trim.ToUpper(), cboaccno.Text.Trim.ToUpper(), con1, trans)
                If bankstatus = 0 Then
                    bank.changebankstate(cbobank.Text.Trim.ToUpper(), cbobranch.Text.Trim.ToUpper(), cboaccno.Text.Trim.ToUpper(), con1, trans)
                End If
            End If



            If rb3.Checked = True Then
                ' For rb3 the company's cash state is checked the same way, with fetch_company
                ' supplying the key.
                cashinhandstatus = cash.checkcashstate(fetch_company(), con1, trans)
                If cashinhandstatus = 0 Then
                    cash.changecashstate(fetch_company(), con1, trans)
                End If

            End If


            If rbc2.Checked = True Then
                ' A result of 1 means an active withdraw row already has this cheque number for
                ' this bank. The transaction is then rolled back and nothing is saved.
                tempchno = duplication_check_origin(txtchno.Text.Trim(), cbobank.Text.Trim())
                If tempchno = "1" Then
                    MsgBox("Invalid Cheque!Already entered", MsgBoxStyle.Information, "Sales Account")
                    trans.Rollback()
                    con1.Close()
                    Exit Sub
                Else
                End If
            Else
            End If
            ' The id is generated before the cash-in-hand check, so a rollback there leaves that
            ' id unused by this save.
            id = generateid()
            If rb3.Checked = True Then

                ' For rb3, a result of 0 from cashstatuscheck aborts the save and asks the user to
                ' make a cash-in-hand entry first.
                Dim cinhandstatuscheck As Integer = cashstatuscheck(fetch_company())
                If cinhandstatuscheck = 0 Then
                    MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                    trans.Rollback()
                    con1.Close()
                    Exit Sub
                End If
            End If
            ' Dates are passed as short-date strings in the current culture. The returned count
            ' decides both whether the follow-up rows are written and whether the transaction
            ' commits.
            insertstatus = insertdetails(id, txtpurpose.Text.Trim, txtincharge.Text.Trim, cbobank.Text.Trim, cboaccno.Text.Trim, mode, cheque, chdate.Value.ToShortDateString(), wdate.Value.ToShortDateString(), camount, chamount, cbobranch.Text, cbopay.Text, intiallimit, othertranstype, txtfyear.Text.Trim)
            If insertstatus > 0 Then
                If rb1.Checked = True Then
                    ' The debit ledger row, and for Self the matching credit row, share the oeid
                    ' "ca" plus this generated number. The follow-up rows use the text in txtid,
                    ' while the withdrawal record gets the id from generateid.
                    Dim otherexpid = generate_otherexp_Id()
                    insertotherexpenseswithidordinary(txtid.Text.Trim(), wdate.Value.ToShortDateString(), txtamt.Text.Trim, "for " + txtpurpose.Text.Trim + "-Cash from Bank", "Debit", "Payment", "ca" + otherexpid, txtfyear.Text.Trim())

                    ' camount is passed to updatebalance, and its result goes into bankdrawstatus.
                    ' For example, a 1500 cash withdrawal passes 1500, and the bank transaction
                    ' below records chamount + camount = 0 + 1500.
                    bankdrawstatus = updatebalance(cbobank.Text, cboaccno.Text, cbobranch.Text, camount)

                    addTransation(generate_Trasaction_Id(), getBankId(cbobank.Text.Trim.ToUpper(), cbobranch.Text.Trim.ToUpper()), cbobank.Text.Trim.ToUpper(), cbobranch.Text.Trim.ToUpper(), wdate.Value.ToShortDateString(), cboaccno.Text, (chamount + camount), 0, 0, txtid.Text.Trim(), "for " + txtpurpose.Text.Trim.ToUpper() + "as" + cbopay.Text + "-Payment as cash", txtfyear.Text.Trim())
                    ' Only the pay choice "Self" moves the cash into cash in hand. It adds a
                    ' credit ledger row and a cash transaction with the amount in the first amount
                    ' slot. "Other" writes nothing more.
                    If cbopay.Text = "Self" Then
                        cashinhandstatus = updatecashstatus(fetch_company(), camount)
                        insertotherexpenseswithidordinary(txtid.Text.Trim(), wdate.Value.ToShortDateString(), txtamt.Text.Trim, "for " + txtpurpose.Text.Trim + "-Cash to cash in hand(Self)", "Credit", "Payment", "ca" + otherexpid, txtfyear.Text.Trim())

                        Call addcashtransaction(generate_cashTrasaction_Id(), wdate.Value.ToShortDateString(), txtamt.Text.Trim, 0, txtid.Text.Trim(), "for " + txtpurpose.Text.Trim.ToUpper() + "-Payment as cash", txtfyear.Text.Trim())
                    ElseIf cbopay.Text = "Other" Then

                    End If


                ElseIf rbc2.Checked = True Then
                    ' For a cheque withdrawal, the only follow-up is deleting the ledger report
                    ' for txtid, and only when txtcheque reads "Nil".
                    If txtcheque.Text = "Nil" Then
                        Dim delstatus As Integer = deleteotherexpreport(txtid.Text.Trim)
                    End If

                ElseIf rb3.Checked = True Then
                    Dim check As Integer
                    ' The amount text is converted to Double for the call. The subtraction runs
                    ' through con1 and trans, so it is undone if the save rolls back.
                    cashinhandstatus = updatecashstatusfordelete(fetch_company(), txtamt.Text.Trim)
                    ' This cash transaction puts the amount in the second amount slot, where the
                    ' Self path above uses the first.
                    Call addcashtransaction(generate_cashTrasaction_Id(), wdate.Value.ToShortDateString(), 0, txtamt.Text.Trim, txtid.Text.Trim(), "for " + txtpurpose.Text.Trim.ToUpper() + "-Payment as cash", txtfyear.Text.Trim())
                    ' The ledger report for txtid is deleted before a new debit row is written.
                    ' When txtcheque is "Nil", the new row is written only if the delete removed
                    ' at least one row.
                    Dim delstatus As Integer = deleteotherexpreport(txtid.Text.Trim)
                    If txtcheque.Text = "Nil" Then
                        If delstatus > 0 Then
                            check = CBool(bankdrawstatus = insertotherexpenseswithidordinary(txtid.Text.Trim(), wdate.Value.ToShortDateString(), txtamt.Text.Trim, "for " + txtpurpose.Text.Trim.ToUpper() + "-From cash in hand", "Debit", "Payment", "ca" + generate_otherexp_Id(), txtfyear.Text.Trim))
                        End If
                    Else

                        check = CBool(bankdrawstatus = insertotherexpenseswithidordinary(txtid.Text.Trim(), wdate.Value.ToShortDateString(), txtamt.Text.Trim, "for " + txtpurpose.Text.Trim.ToUpper() + "-From cash in hand", "Debit", "Payment", "ca" + generate_otherexp_Id(), txtfyear.Text.Trim))

                    End If


                End If

            End If

            ' On success, the transaction is committed and con1 is closed before the grid reloads.
            ' The refresh handler then clears and reinitialises the form.
            If insertstatus > 0 Then
                trans.Commit()
                con1.Close()
                MsgBox("Payment details added successfully!", MsgBoxStyle.Information)
                Call loadgrid()

                btnrefresh_Click(sender, e)

            Else
                ' An insert that affected no rows rolls back any bank or cash state changes made
                ' earlier in the transaction.
                trans.Rollback()
                con1.Close()
            End If
        Catch ex As Exception
            ' Any exception rolls back every step of the save and the error is shown to the user.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
            con1.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try

    End Sub

    ''' <summary>
    ''' Inserts one other_expenses row on con.dupcon, separate from con1 and trans. It returns the
    ''' number of rows affected and does not take a financial year.
    ''' </summary>
    Public Function insertotherexpenseswithidordinary_self(ByVal id As String, ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal type As String, ByVal oeid As String) As Integer

        Dim query As String = "INSERT INTO other_expenses(id,pdate,amount,purpose,amounttype,type,oeid)VALUES(@id,@pdate, @amount,@purpose,@amounttype,@type,@oeid)"
        Dim cmd2 As New SqlCommand(query, con.dupcon)
        cmd2.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = paydate
        cmd2.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd2.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd2.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd2.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd2.Parameters.Add("@type", SqlDbType.VarChar, 100).Value = type
        cmd2.Parameters.Add("@oeid", SqlDbType.VarChar, 100).Value = oeid
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
        Dim DbOP As Integer
        DbOP = cmd2.ExecuteNonQuery
        con.dupcon.Close()
        Return DbOP
    End Function
    ''' <summary>
    ''' Runs inside the save's open transaction, so it may be called only while con1 is open and
    ''' trans is active, as it is during the rb3 save path.
    ''' </summary>
    Public Function updatecashstatusfordelete(ByVal company As String, ByVal cashinhand As Double) As Integer
        Return cash.subtractcashinhand(company, cashinhand, con1, trans)
    End Function
    ''' <summary>
    ''' Subtracts camt from the stored camt of every active row matching bank, account and place,
    ''' outside any transaction. For example, 5000 minus 1500 leaves 3500. It returns 0 when no row
    ''' matches.
    ''' </summary>
    Public Function updatebankbalance(ByVal bname As String, ByVal accno As String, ByVal place As String, ByVal camt As Double) As Integer
        Dim cmd As New SqlCommand("update bankbalance set camt=camt-@camt where status=0 and bname=@bname and accno=@accno and place=@place", con.dupcon)
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@camt", SqlDbType.Money, 500).Value = camt
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
        Dim i As Integer = cmd.ExecuteNonQuery()
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Same check as duplication_check_origin but on con.dupcon, and it excludes the row with the
    ''' given id. A record can therefore keep its own cheque number when it is saved again.
    ''' </summary>
    Function duplication_check_origin1(ByVal chno As String, ByVal bankname As String, ByVal id As String) As Integer

        Dim temp As Integer
        Dim temp1 As Integer

        Dim qry As String = "select chno,bname from withdraw where status=0 and  chno=@chno and bname=@bname and id<>@id  "
        Dim dr As SqlDataReader
        Dim cmd As New SqlCommand(qry, con.dupcon)


        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bankname
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
        dr = cmd.ExecuteReader

        If dr.HasRows = True Then
            While dr.Read
                If dr(0) = "Nil" Then
                    dr.Close()
                    Exit Function
                End If

                If chno = dr(0) And String.Equals(bankname, dr(1).ToString(), StringComparison.OrdinalIgnoreCase) Then
                    temp1 = 1
                Else
                    temp1 = 0

                End If
            End While
        Else
            temp1 = 0
        End If
        dr.Close()
        con.dupcon.Close()
        temp = temp1
        Return temp

    End Function
    ''' <summary>
    ''' Runs on con1 inside the save transaction, so that it sees rows written earlier in that
    ''' transaction. The last row read sets the result. A row counts only if its cheque number
    ''' matches chno exactly and its bank name matches ignoring case.
    ''' </summary>
    Function duplication_check_origin(ByVal chno As String, ByVal bankname As String) As Integer

        Dim temp As Integer
        Dim temp1 As Integer

        Dim qry As String = "select chno,bname from withdraw where status=0 and  chno=@chno and bname=@bname  "
        Dim dr As SqlDataReader
        Dim cmd As New SqlCommand(qry, con1, trans)


        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bankname
        dr = cmd.ExecuteReader

        If dr.HasRows = True Then
            While dr.Read
                ' A stored cheque number of "Nil" ends the check with the Integer default 0, so
                ' "Nil" is never reported as a duplicate.
                If dr(0) = "Nil" Then
                    dr.Close()
                    Exit Function
                End If

                If chno = dr(0) And String.Equals(bankname, dr(1).ToString(), StringComparison.OrdinalIgnoreCase) Then
                    temp1 = 1
                Else
                    temp1 = 0

                End If
            End While
        Else
            temp1 = 0
        End If
        dr.Close()

        temp = temp1
        Return temp

    End Function
    ''' <summary>
    ''' Resets the form after a save or on demand. It clears the inputs, reruns the load handler,
    ''' re-enables Save and GroupBox1, and blanks the summary labels.
    ''' </summary>
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        clear()
        PaymentEntry_Load(sender, e)
        btnsave.Enabled = True

        paymode.Text = ""
        payamt.Text = ""
        accno.Text = ""
        txtcheque.Text = ""
        chamt.Text = ""

        GroupBox1.Enabled = True
    End Sub

End Class
