' Records a receipt entered on the Receipt form. The Pay button checks the inputs for the chosen
' payment mode and works out a mode label, status flags and cash and cheque amounts. It then
' writes everything inside one SQL transaction on con1: it marks bank or cash state, inserts a
' payment row, adds a receipt entry, and posts to the bank balance or to cash in hand.
' inserttopayment, updatebalance, modifybalance and updatecashstatus all use the form's shared
' con1 and trans, so they only work between BeginTransaction and Commit. The duplicate-cheque
' checks and insertbankbalance use the separate con.dupcon connection and run outside that
' transaction.
Imports System.Data.SqlClient

Partial Public Class Receipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a chain of checks where each radio-button block validates its own fields and jumps to
    ''' cashup. If rb4 is checked without rb5 or rb6, or no listed button is checked, control
    ''' reaches cashup without the amount and bank checks.
    ''' </summary>
    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
        Dim sta As Integer
        Dim mode As String

        ' Holds the 0 or non-zero result of checkbankstate or checkcashstate, and 0 triggers the
        ' matching change call.
        Dim accboth As Integer
        ' res is the payment insert's row count and gates the commit, rid is the receipt-entry
        ' result that gates posting, and res2 keeps updatebalance's count.
        Dim res, res1, res2, rid As Integer
        Dim res4 As Integer
        ' Sent to inserttopayment as the cashstate and bankstate bits. As locals they start at 0
        ' unless set below.
        Dim flgchno, flgtobank As Integer

        ' Without the add-transaction right nothing is validated or written.
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)

        Else

            ' Purpose and name are required for every mode, before any mode-specific check.
            If cbostation.Text.Trim = "" Then
                MsgBox("Please select the Purpose!")
                cbostation.Focus()
                Return
            End If
            If txtincharge.Text.Trim = "" Then
                MsgBox("Please select the Name!")
                txtincharge.Focus()
                Return
            End If


            ' Cash only, so the cash amount is the single field that must be numeric.
            If rb1.Checked = True Then
                If txtPayment.Text.Trim = "" Or Not IsNumeric(txtPayment.Text) Then
                    MsgBox("Please enter the amount!")
                    txtPayment.Focus()
                    Return
                End If
                GoTo cashup
            End If

            ' Cheque through bank needs the cheque amount, deposit bank, branch, account number,
            ' issuing bank and a cheque number. The literal "Nil" counts as no cheque number.
            If rb2.Checked = True Then
                If txtcamt.Text.Trim = "" Or Not IsNumeric(txtcamt.Text) Then
                    MsgBox("Please enter the cheque amount!")
                    txtcamt.Focus()
                    Return
                End If
                If txttobank.Text.Trim = "" Then
                    MsgBox("Please select the bank!")
                    txttobank.Focus()
                    Return
                End If
                If cbobranch.Text.Trim = "" Then
                    MsgBox("Please select the branch!")
                    cbobranch.Focus()
                    Return
                End If
                If txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the accno!")
                    txtaccno.Focus()
                    Return
                End If
                If txtbank.Text.Trim = "" Then
                    MsgBox("Please enter the bank name!")
                    txtbank.Focus()
                    Return
                End If
                If txtcno.Text.Trim = "" Or txtcno.Text.Trim = "Nil" Then
                    MsgBox("Please enter the cheque no!")
                    txtcno.Focus()
                    Return
                End If
                GoTo cashup
            End If
            ' Cash through bank asks for the same details as the cheque mode, except for the
            ' cheque number.
            If rb3.Checked = True Then
                If txtcamt.Text.Trim = "" Or Not IsNumeric(txtcamt.Text) Then
                    MsgBox("Please enter the cheque amount!")
                    txtcamt.Focus()
                    Return
                End If
                If txttobank.Text.Trim = "" Then
                    MsgBox("Please select the bank!")
                    txttobank.Focus()
                    Return
                End If
                If cbobranch.Text.Trim = "" Then
                    MsgBox("Please select the branch!")
                    cbobranch.Focus()
                    Return
                End If
                If txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the accno!")
                    txtaccno.Focus()
                    Return
                End If
                If txtbank.Text.Trim = "" Then
                    MsgBox("Please enter the bank name!")
                    txtbank.Focus()
                    Return
                End If
                GoTo cashup
            End If
            ' Both with cheque (rb5) needs both amounts, all bank details and a cheque number.
            If rb4.Checked = True And rb5.Checked = True Then
                If txtcamt.Text.Trim = "" Or Not IsNumeric(txtcamt.Text) Then
                    MsgBox("Please enter the cheque amount!")
                    txtcamt.Focus()
                    Return
                End If
                If txtPayment.Text.Trim = "" Or Not IsNumeric(txtPayment.Text) Then
                    MsgBox("Please enter the amount!")
                    txtPayment.Focus()
                    Return
                End If

                If txttobank.Text.Trim = "" Then
                    MsgBox("Please select the bank!")
                    txttobank.Focus()
                    Return
                End If
                If cbobranch.Text.Trim = "" Then
                    MsgBox("Please select the branch!")
                    cbobranch.Focus()
                    Return
                End If
                If txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the accno!")
                    txtaccno.Focus()
                    Return
                End If
                If txtbank.Text.Trim = "" Then
                    MsgBox("Please enter the bank name!")
                    txtbank.Focus()
                    Return
                End If
                If txtcno.Text.Trim = "" Or txtcno.Text.Trim = "Nil" Then
                    MsgBox("Please enter the cheque no!")
                    txtcno.Focus()
                    Return
                End If
                GoTo cashup
            End If

            ' Both with cash through bank (rb6) needs both amounts and the bank details, but no
            ' cheque number.
            If rb4.Checked = True And rb6.Checked = True Then
                If txtcamt.Text.Trim = "" Or Not IsNumeric(txtcamt.Text.Trim) Then
                    MsgBox("Please enter the cheque amount!")
                    txtcamt.Focus()
                    Return
                End If
                If txtPayment.Text.Trim = "" Or Not IsNumeric(txtPayment.Text.Trim) Then
                    MsgBox("Please enter the amount!")
                    txtPayment.Focus()
                    Return
                End If
                If txttobank.Text.Trim = "" Then
                    MsgBox("Please select the bank!")
                    txttobank.Focus()
                    Return
                End If
                If cbobranch.Text.Trim = "" Then
                    MsgBox("Please select the branch!")
                    cbobranch.Focus()
                    Return
                End If
                If txtaccno.Text.Trim = "" Then
                    MsgBox("Please select the accno!")
                    txtaccno.Focus()
                    Return
                End If
                If txtbank.Text.Trim = "" Then
                    MsgBox("Please enter the bank name!")
                    txtbank.Focus()
                    Return
                End If
                GoTo cashup
            End If
' Later blocks overwrite earlier ones, so rb4 must come last. With rb4 and rb5, rb5 first sets
' "Checque thru bank" and sta 1, then rb4 changes mode to "Both" and keeps sta 1. With rb4 and rb6
' the result is "Both" with sta 0.
cashup:
            If rb1.Checked = True Then
                mode = "Cash"
                sta = 0
            End If
            If rb2.Checked = True Then
                mode = "Checque thru bank"
                sta = 1
            End If
            If rb3.Checked = True Then
                mode = "Cash thru bank"
                sta = 0
            End If
            If rb5.Checked = True Then
                mode = "Checque thru bank"
                sta = 1
            End If
            If rb6.Checked = True Then
                mode = "Cash thru bank"
                sta = 0
            End If
            If rb4.Checked = True Then
                mode = "Both"
                If rb5.Checked = True Then
                    sta = 1
                Else
                    sta = 0
                End If

            End If
            ' Cash-only gives camt 0 and paidamt from txtPayment, and rb4 takes both fields. The
            ' remaining modes (rb2, rb3) set paidamt 0 and take only the cheque amount. Val reads
            ' the leading number, so "1500" gives 1500.0.
            Dim camt, am, paidamt As Double
            If rb1.Checked = True Then
                camt = 0
                paidamt = Val(txtPayment.Text.Trim)
            ElseIf rb4.Checked = True Then
                camt = Val(txtcamt.Text.Trim)
                paidamt = Val(txtPayment.Text.Trim)
            Else
                paidamt = 0
                camt = Val(txtcamt.Text.Trim)
            End If
            ' Resulting flags are as follows. rb3 or rb6 gives flgchno 1 and flgtobank 1. rb2
            ' gives flgchno 0 and flgtobank 1. rb1 and rb4 with rb5 give both flags 0.
            If rb3.Checked = True Then
                flgchno = 1
                flgtobank = 1

            ElseIf rb6.Checked = True Then
                flgchno = 1
                flgtobank = 1
            Else

                If rb2.Checked = True Then
                    flgtobank = 1

                Else
                    flgchno = 0
                End If
            End If
            ' Every write from here to Commit shares con1 and trans, so a failure in any of them
            ' rolls back the whole receipt.
            Try

                con1.Open()
                trans = con1.BeginTransaction
                ' Cash through bank, alone or as part of Both, touches the bank account's state
                ' first. It is keyed by upper-cased bank, branch and account number.
                If rb3.Checked = True Or rb6.Checked = True Then
                    accboth = bank.checkbankstate(txttobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                    If accboth = 0 Then
                        bank.changebankstate(txttobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, txtaccno.Text.Trim.ToUpper, con1, trans)
                    End If
                End If
                ' Cash and Both modes touch the company's cash state. The rb4-with-rb6 case can
                ' run both this and the bank step above.
                If rb1.Checked = True Or rb4.Checked = True Then
                    accboth = cash.checkcashstate(com.fetch_company, con1, trans)
                    If accboth = 0 Then
                        cash.changecashstate(com.fetch_company, con1, trans)
                    End If

                End If

                ' pid becomes the payment row's id. The receipt entry and the postings below use
                ' txtid.Text instead.
                Dim pid As String
                pid = generateid()

                ' The cheque date is passed as a short date string into a Date parameter, so its
                ' time part is dropped. The branch is upper-cased but not trimmed, and sta goes
                ' into checkstate.
                res = inserttopayment(pid, cbostation.Text.ToUpper.Trim, txtincharge.Text.Trim, txtbank.Text.ToUpper.Trim, mode, txtcno.Text.Trim, dtpcdate.Value.ToShortDateString, dtpPaydate.Value, paidamt, camt, txttobank.Text.ToUpper.Trim, txtaccno.Text.Trim, sta, flgchno, cbobranch.Text.ToUpper, flgtobank, txtfyear.Text.Trim)
                If res > 0 Then
                    ' Picks the amount and description of the receipt entry by mode. rb5 records
                    ' only the cash amount, while rb6 records the sum, so 500 cash plus 2000 bank
                    ' gives 2500. rb2 matches no branch, which leaves rid at 0 and skips all
                    ' posting.
                    If rb1.Checked = True Then
                        rid = insertotherexpenseswithidordinary(txtid.Text.Trim, dtpPaydate.Value.ToShortDateString, txtPayment.Text.Trim, "Amt given By " + txtincharge.Text.Trim.ToUpper, "Credit", "Receipt", "ca" + generate_otherexp_Id, txtfyear.Text.Trim)
                    ElseIf rb3.Checked = True Then
                        rid = insertotherexpenseswithidordinary(txtid.Text.Trim, dtpPaydate.Value.ToShortDateString, txtcamt.Text.Trim, "Amt given By " + txtincharge.Text.Trim.ToUpper + "Through Bank(Cash)", "Credit", "Receipt", "ca" + generate_otherexp_Id, txtfyear.Text.Trim)
                    ElseIf rb5.Checked = True Then
                        rid = insertotherexpenseswithidordinary(txtid.Text.Trim, dtpPaydate.Value.ToShortDateString, Val(txtPayment.Text.Trim), "Amt given By " + txtincharge.Text.Trim.ToUpper + "-cheque of amt:" + txtcamt.Text.Trim + "dated on:" + dtpcdate.Value.ToShortDateString + " & Cash of amt:" + txtPayment.Text.Trim, "Credit", "Receipt", "ca" + generate_otherexp_Id, txtfyear.Text.Trim)
                    ElseIf rb6.Checked = True Then
                        rid = insertotherexpenseswithidordinary(txtid.Text.Trim, dtpPaydate.Value.ToShortDateString, Val(txtPayment.Text.Trim) + Val(txtcamt.Text.Trim), "Amt given By " + txtincharge.Text.Trim.ToUpper + "(Bankcash & Cash)", "Credit", "Receipt", "ca" + generate_otherexp_Id, txtfyear.Text.Trim)
                    End If
                    ' Bank posting and cash posting are separate tests, so rb4 with rb6 does both.
                    ' For example, 2000 is added to the bank balance and 500 to cash in hand.
                    If rid > 0 Then
                        If rb3.Checked = True Or rb6.Checked = True Then
                            ' Looks up the bank id from upper-cased bank and branch, and records
                            ' the cheque-amount text as the bank transaction's amount.
                            addTransation(generate_Trasaction_Id, getBankId(txttobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper), txttobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, dtpPaydate.Value.ToShortDateString, txtaccno.Text, 0, txtcamt.Text, 0, txtid.Text, cbostation.Text.Trim + "-Receipt as Cash", txtfyear.Text.Trim)
                            ' Adds camt to the matching active balance row. The count in res2 does
                            ' not affect the commit.
                            res2 = updatebalance(txttobank.Text.Trim, cbobranch.Text, txtaccno.Text, camt)
                        End If
                        If rb1.Checked = True Or rb4.Checked = True Then

                            ' Adds paidamt to the company's cash in hand through the same
                            ' transaction, then logs a cash transaction with the cash-amount text.
                            res4 = updatecashstatus(fetch_company, paidamt)
                            addcashtransaction(generate_cashTrasaction_Id, dtpPaydate.Value.ToShortDateString, txtPayment.Text.Trim, 0, txtid.Text.Trim, cbostation.Text.Trim.ToUpper + "Receipt", txtfyear.Text.Trim)
                        End If

                    End If
                    ' Commit depends only on the payment insert. A receipt whose entry returned
                    ' rid 0 is still committed, just without postings.
                    If res > 0 Then
                        trans.Commit()
                        con1.Close()
                        MsgBox("Receipt details Added successfully!", MsgBoxStyle.Information)
                        ' Runs after con1 is closed, reloading the grid and then resetting the
                        ' form through the refresh handler.
                        loadgrid()
                        btnrefresh_Click(sender, e)
                    Else
                        MsgBox("Failed  to add!", MsgBoxStyle.Information)
                    End If
                End If
            Catch ex As Exception
                ' A committed or rolled-back SqlTransaction has no Connection, so an error after
                ' Commit (for example in loadgrid) does not attempt a second rollback.
                If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                    trans.Rollback()
                End If
                MsgBox(ex.Message)
                con1.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns 1 when an active (status 0) payment already has this cheque number and bank name,
    ''' and 0 otherwise. The query already filters on both values, so the loop only re-checks them,
    ''' and the last row read decides. It opens con.dupcon if it is closed and always closes it
    ''' afterwards.
    ''' </summary>
    Public Function duplication_check_origin(ByVal chno As String, ByVal bank As String) As Integer
        Dim cmd As SqlCommand
        Dim reder As SqlDataReader
        Dim sql As String
        Dim flg As Integer
        sql = "select chno,bankname from payment where status=0 and bankname=@bankname and chno=@chno  "

        cmd = New SqlCommand(sql, con.dupcon)
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bank
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        reder = cmd.ExecuteReader()
        If reder.HasRows Then
            While reder.Read()
                If chno = reder.Item(0) And bank = reder.Item(1) Then
                    flg = 1
                Else
                    flg = 0
                End If
            End While
        Else

            flg = 0
        End If
        reder.Close()
        con.dupcon.Close()
        Return flg
    End Function
    ''' <summary>
    ''' Same check, but it ignores the payment whose id is given, so a row being edited does not
    ''' count as its own duplicate. Unlike the version above, it neither opens nor closes
    ''' con.dupcon, so the caller must open it first.
    ''' </summary>
    Public Function duplication_check_origin1(ByVal chno As String, ByVal bank As String, ByVal id As String) As Integer
        Dim cmd As SqlCommand
        Dim reder As SqlDataReader
        Dim sql As String
        Dim flg As Integer
        sql = "select chno,bankname from payment where status=0 and bankname=@bankname and chno=@chno and id<>@id  "

        cmd = New SqlCommand(sql, con.dupcon)
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        reder = cmd.ExecuteReader()
        If reder.HasRows Then
            While reder.Read()
                If chno = reder.Item(0) And bank = reder.Item(1) Then
                    flg = 1
                Else
                    flg = 0
                End If
            End While
        Else

            flg = 0
        End If
        reder.Close()

        Return flg
    End Function

    ''' <summary>
    ''' Writes one payment row and returns the affected-row count, which is 1 on success. It must
    ''' run while con1 is open with trans begun, as btnPay_Click arranges. The integer status
    ''' arguments go into bit columns, where 0 is false and any other value is true.
    ''' </summary>
    Public Function inserttopayment(ByVal id As String, ByVal stationname As String, ByVal incharge As String, ByVal bankname As String, ByVal mode As String, ByVal chno As String, ByVal chdate As Date, ByVal pdate As Date, ByVal paidamt As Double, ByVal camt As Double, ByVal tobank As String, ByVal accno As String, ByVal checkstate As Integer, ByVal cashstate As Integer, ByVal place As String, ByVal bankstate As Integer, ByVal fyear As String) As Integer

        Dim cmd As SqlCommand
        Dim res As Integer
        cmd = New SqlCommand("insert into payment(id,stationname,incharge,bankname,mode,chno,chdate,pdate,paidamt,camt,tobank,accno,checkstate,cashstate,place,bankstate,fina_year)values(@id,@stationname,@incharge,@bankname,@mode,@chno,@chdate,@pdate,@paidamt,@camt,@tobank,@accno,@checkstate,@cashstate,@place,@bankstate,@fina_year)", con1, trans)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@stationname", SqlDbType.VarChar, 500).Value = stationname
        cmd.Parameters.Add("@incharge", SqlDbType.VarChar, 500).Value = incharge
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 8).Value = chdate
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 8).Value = pdate
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 500).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 500).Value = camt
        cmd.Parameters.Add("@tobank", SqlDbType.VarChar, 500).Value = tobank
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 10).Value = checkstate
        cmd.Parameters.Add("@cashstate", SqlDbType.Bit, 10).Value = cashstate
        cmd.Parameters.Add("@bankstate", SqlDbType.Bit, 10).Value = bankstate
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        res = cmd.ExecuteNonQuery()
        Return res

    End Function

    ''' <summary>
    ''' Inserts a bankbalance row on con.dupcon, outside the payment transaction. It opens that
    ''' connection if needed and closes it afterwards, so its write is not undone by a rollback on
    ''' con1.
    ''' </summary>
    Public Function insertbankbalance(ByVal pid As String, ByVal stationname As String, ByVal mode As String, ByVal bankname As String, ByVal chno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal camt As Double, ByVal bname As String, ByVal place As String, ByVal accno As String, ByVal fyear As String) As Integer

        Dim cmd As SqlCommand
        Dim res As Integer
        cmd = New SqlCommand("insert into bankbalance(pid,stationname,mode,bankname,chno,chdate,paidamt,camt,bname,place,accno,fina_year)values(@pid,@stationname,@mode,@bankname,@chno,@chdate,@paidamt,@camt,@bname,@place,@accno,@fina_year)", con.dupcon)
        cmd.Parameters.Add("@pid", SqlDbType.VarChar, 500).Value = pid
        cmd.Parameters.Add("@stationname", SqlDbType.VarChar, 500).Value = stationname
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 8).Value = chdate
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 500).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 500).Value = camt
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        res = cmd.ExecuteNonQuery()
        con.dupcon.Close()
        Return res

    End Function
    ''' <summary>
    ''' Increases camt on every active balance row matching bank, place and account number, inside
    ''' the current transaction. It returns the number of rows changed, which is 0 when no row
    ''' matches.
    ''' </summary>
    Public Function updatebalance(ByVal bname As String, ByVal place As String, ByVal accno As String, ByVal camt As Double) As Integer

        Dim cmd As SqlCommand
        Dim res As Integer
        cmd = New SqlCommand("update balance set camt=camt+@camt where status=0 and bname=@bname and place=@place and accno=@accno", con1, trans)
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@camt", SqlDbType.Money, 500).Value = camt
        res = cmd.ExecuteNonQuery()
        Return res

    End Function
    ''' <summary>
    ''' Mirror of updatebalance that subtracts the amount instead. For example, a row holding 5000
    ''' with camt 1200 ends at 3800, and the method returns the matched-row count.
    ''' </summary>
    Public Function modifybalance(ByVal bname As String, ByVal place As String, ByVal accno As String, ByVal camt As Double) As Integer

        Dim cmd As SqlCommand
        Dim res As Integer
        ' Matches bank, place and account number, as updatebalance does, so only that bank's
        ' active balance row is reduced.
        cmd = New SqlCommand("update balance set camt=camt-@camt where status=0 and bname=@bname and place=@place and accno=@accno", con1, trans)
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@camt", SqlDbType.Money, 500).Value = camt
        res = cmd.ExecuteNonQuery()
        Return res

    End Function
    ''' <summary>
    ''' Delegates to cash.addcashinhand on the form's con1 and trans, so the cash-in-hand change
    ''' commits or rolls back together with the payment row.
    ''' </summary>
    Public Function updatecashstatus(ByVal company As String, ByVal cashinhand As Double) As Integer
        Return cash.addcashinhand(company, cashinhand, con1, trans)
    End Function
End Class
