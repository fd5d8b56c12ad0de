' Saves an annual maintenance contract for one customer and every machine listed in the grid, as a
' single database transaction. The click handler first checks the user's right and the form
' fields, then asks the amc object whether each machine conflicts with an existing contract, stock
' item, other customer or unexpired period. It then opens the shared connection con1, starts the
' shared transaction trans and passes both to every insert and update. Each stage's return value
' gates the next: machine rows, then customer records, then the expense entry, then cash. Only
' when the last cash step returns a positive count is the work committed; otherwise it is rolled
' back.
Imports System.Data.SqlClient

Partial Public Class amccreation
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrenew.Click

        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The label is refilled on every click, before validation. Its numeric part, after the
        ' leading "M", is the base for the IDs given to grid rows that have no machine ID yet.
        lblMachineID.Text = "M" & GenerateMachineID()

        If txtcnamem.Text.Trim = "" Then
            MsgBox("Please enter customer name", MsgBoxStyle.Information, "Customer")
            txtcnamem.Focus()
            Exit Sub
        End If

        If txtplace.Text.Trim = "" Then
            MsgBox("Please enter customer place", MsgBoxStyle.Information, "Place")
            txtplace.Focus()
            Exit Sub
        End If

        If Dgv1.Rows.Count = 0 Then
            MsgBox("Please enter machine details", MsgBoxStyle.Information)
            txtcompanym.Focus()
            Exit Sub
        End If


        ' IsNumeric follows the current culture, so this is the first gate; the second check below
        ' rejects zero and negative amounts.
        If Not IsNumeric(txtamount.Text.Trim) Then
            MsgBox("Please enter amc amount", MsgBoxStyle.Information, "Amc Amount")
            txtamount.Clear()
            txtamount.Focus()
            Exit Sub
        End If

        ' Rewrites the amount in invariant form because Val, used for it from here on, reads only
        ' a period as the decimal point. In a culture with a comma decimal, "1,5" becomes 1.5 and
        ' is written back as "1.5", so Val reads 1.5 and not 1.
        txtamount.Text = CDbl(txtamount.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture)

        If Val(txtamount.Text.Trim) <= 0 Then
            MsgBox("Please enter amc amount", MsgBoxStyle.Information, "Amc Amount")
            txtamount.Clear()
            txtamount.Focus()
            Exit Sub
        End If

        If rbnew.Checked = True Then

            ' A phone number is required only when rbnew is checked; for other entries it may stay
            ' empty and is passed on as it is.
            If txtphone.Text.Trim = "" Or Not IsNumeric(txtphone.Text.Trim) Then
                MsgBox("Please enter customer phone", MsgBoxStyle.Information, "Phone")
                txtphone.Clear()
                txtphone.Focus()
                Exit Sub
            End If

        End If

        Dim dttin As New DataTable
        dttin.Rows.Clear()

        ' Looks up the customer's tin and cst by upper-cased name and place. When the first row
        ' has nulls, empty strings are kept; when no row is found, both become 0.
        dttin = GetTinCst(txtcnamem.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper)

        If dttin.Rows.Count > 0 Then
            tin = IIf(Not IsDBNull(dttin.Rows(0).Item(0)), dttin.Rows(0).Item(0), "")
            cst = IIf(Not IsDBNull(dttin.Rows(0).Item(1)), dttin.Rows(0).Item(1), "")
        Else
            tin = 0
            cst = 0
        End If

        ' Each check below scans the rows in grid order and stops the whole save at the first row
        ' it flags, so at most one conflict is shown per click. Nothing has been written yet at
        ' this point.
        For i As Integer = 0 To Dgv1.Rows.Count - 1
            If amc.IsDupAmc(txtcnamem.Text.Trim, txtplace.Text.Trim, txtphone.Text.Trim, Dgv1.Rows(i).Cells("colCompany").Value, Dgv1.Rows(i).Cells("colModelm").Value, Dgv1.Rows(i).Cells("colMSl").Value, dtpdate.Value.ToShortDateString, "") = True Then
                MsgBox("Customer with this machine(" & Dgv1.Rows(i).Cells("colCompany").Value & "-" & Dgv1.Rows(i).Cells("colModelm").Value & "-" & Dgv1.Rows(i).Cells("colMSl").Value & ") amc is already exist", MsgBoxStyle.Critical, "")
                Exit Sub
            End If
        Next

        For i As Integer = 0 To Dgv1.Rows.Count - 1
            If amc.IsDupAmcCheck(txtcnamem.Text.Trim, txtplace.Text.Trim, txtphone.Text.Trim, Dgv1.Rows(i).Cells("colCompany").Value, Dgv1.Rows(i).Cells("colModelm").Value, Dgv1.Rows(i).Cells("colMSl").Value, dtpdate.Value.ToShortDateString, "") = True Then
                MsgBox("Customer with this machine(" & Dgv1.Rows(i).Cells("colCompany").Value & "-" & Dgv1.Rows(i).Cells("colModelm").Value & "-" & Dgv1.Rows(i).Cells("colMSl").Value & ") amc is already exist", MsgBoxStyle.Critical, "")
                Exit Sub
            End If
        Next

        For i As Integer = 0 To Dgv1.Rows.Count - 1
            If amc.IsDupStock(Dgv1.Rows(i).Cells("colCompany").Value, Dgv1.Rows(i).Cells("colModelm").Value, Dgv1.Rows(i).Cells("colMSl").Value) = True Then
                MsgBox("This machine(" & Dgv1.Rows(i).Cells("colCompany").Value & "-" & Dgv1.Rows(i).Cells("colModelm").Value & "-" & Dgv1.Rows(i).Cells("colMSl").Value & ") is already exist in stock", MsgBoxStyle.Critical, "")
                Exit Sub
            End If
        Next

        For i As Integer = 0 To Dgv1.Rows.Count - 1
            If amc.IsDupMachine(txtcnamem.Text.Trim, txtplace.Text.Trim, txtphone.Text.Trim, Dgv1.Rows(i).Cells("colCompany").Value, Dgv1.Rows(i).Cells("colModelm").Value, Dgv1.Rows(i).Cells("colMSl").Value) = True Then
                MsgBox("This machine(" & Dgv1.Rows(i).Cells("colCompany").Value & "-" & Dgv1.Rows(i).Cells("colModelm").Value & "-" & Dgv1.Rows(i).Cells("colMSl").Value & ")  is already exist for another customer", MsgBoxStyle.Critical, "")
                Exit Sub
            End If
        Next

        For i As Integer = 0 To Dgv1.Rows.Count - 1
            ' Unlike the duplicate checks above, this one also passes the contract number typed in
            ' txtAmcNo.
            If amc.IsCheckAmcDueDate(txtcnamem.Text.Trim, txtplace.Text.Trim, txtphone.Text.Trim, Dgv1.Rows(i).Cells("colCompany").Value, Dgv1.Rows(i).Cells("colModelm").Value, Dgv1.Rows(i).Cells("colMSl").Value, dtpdate.Value.ToShortDateString, txtAmcNo.Text.Trim) = True Then
                MsgBox("Amc period not over for (" & Dgv1.Rows(i).Cells("colCompany").Value & " - " & Dgv1.Rows(i).Cells("colModelm").Value & " - " & Dgv1.Rows(i).Cells("colMSl").Value & ") !", MsgBoxStyle.Information, "")
                Exit Sub
            End If
        Next

        Dim dt As New DataTable
        ' A save needs at least one company-details row; with none, it stops before any
        ' transaction is opened.
        dt = com.fetchcompanydetails

        'Company DETAils
        If dt.Rows.Count = 0 Then
            MsgBox("Please set company details")
            Exit Sub
        End If

        ' A blank txtSCustID is stored as "-" and that value is passed to the contract and
        ' customer inserts.
        If txtSCustID.Text.Trim = "" Then
            txtSCustID.Text = "-"
        End If


        If MsgBox("Do you want to submit the Amc Details", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Dim type As String
            ' The contract type saved with each machine is the caption of whichever of rb1 and rb2
            ' is chosen, with rb2 used whenever rb1 is not checked.
            If rb1.Checked = True Then
                type = rb1.Text
            Else
                type = rb2.Text
            End If


                Dim icount, mcount, ret, unitamount, scount As Integer
                Dim custret, expret, cashret As Integer


                Try
                ' con1 and trans are shared form-level objects, so the connection is opened only
                ' if it is closed. Every call from here on gets both so its work falls inside this
                ' transaction.
                If con1.State = ConnectionState.Closed Then
                    con1.Open()
                End If
                trans = con1.BeginTransaction
                lblSlNo.Text = generate_Id()

                'check any vouchers passed on the current date
                Dim stat As Integer = cash.cashstatuscheck(com.fetch_company, con1, trans)
                    ' A zero from the cash status check rolls back at once, before any contract
                    ' data is written.
                    If stat = 0 Then
                        MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                        trans.Rollback()
                        con1.Close()
                        Exit Sub
                    End If

                    'check any vouchers passed on the current date
                    Dim stat1 As Integer = cash.checkcashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                    ' When checkcashstate returns 0, changecashstate is called in the same
                    ' transaction before the contract rows are written.
                    If stat1 = 0 Then
                        cash.changecashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                    End If

                    Dim a As New ArrayList
                    a.Clear()

                    ' getslno is called for every row first, so a(i) holds each machine's result
                    ' before any writes change it. Zero sends the row to insertamc; any other
                    ' value sends it to updateamc.
                    For i As Integer = 0 To Dgv1.Rows.Count - 1
                        a.Add(getslno(Dgv1.Rows(i).Cells("colCompany").Value, Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value)))

                    Next

                    ' icount and mcount, like scount further down, start at zero and rise only for
                    ' rows without a machine ID. So the nth such row gets the same generated ID in
                    ' all three inserts: with the label at "M105", the first gets M106 and the
                    ' second M107.
                    icount = 0
                    mcount = 0

                    For i As Integer = 0 To Dgv1.Rows.Count - 1

                        If a(i) = 0 Then

                            If Dgv1.Rows(i).Cells("colMachineID").Value <> "" Then
                                ' The total amount is split evenly over the grid rows, so 900 over
                                ' 3 machines passes 300 per machine, while the full amount is
                                ' passed as well.
                                ret = insertamc(Trim(Dgv1.Rows(i).Cells("colCompany").Value), Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value), txtcnamem.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, dtpdate.Value.ToShortDateString, Val(txtamount.Text) / Val(Dgv1.Rows.Count), type, "With Amc", txtAddress.Text.Trim, txtSCustID.Text.Trim, txtAmcNo.Text.Trim, Val(txtamount.Text), chkStatus.CheckState, Dgv1.Rows(i).Cells("colMachineID").Value, Dgv1.Rows(i).Cells("colOldorNew").Value, con1, trans)
                            Else
                                ret = insertamc(Trim(Dgv1.Rows(i).Cells("colCompany").Value), Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value), txtcnamem.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, dtpdate.Value.ToShortDateString, Val(txtamount.Text) / Val(Dgv1.Rows.Count), type, "With Amc", txtAddress.Text.Trim, txtSCustID.Text.Trim, txtAmcNo.Text.Trim, Val(txtamount.Text), chkStatus.CheckState, "M" & Val(lblMachineID.Text.Remove(0, 1) + icount + 1), Dgv1.Rows(i).Cells("colOldorNew").Value, con1, trans)
                                UpdateMachineID()
                                icount = icount + 1
                            End If

                            ' Detail rows are written only when insertamc returns 1, and
                            ' unitamount keeps the last detail result. Later customer inserts
                            ' require it to be above zero.
                            If ret = 1 Then
                                If Dgv1.Rows(i).Cells("colMachineID").Value <> "" Then
                                    unitamount = insertamcdetails(Dgv1.Rows(i).Cells("colCompany").Value, Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value), dtpdate.Value.ToShortDateString, type, Dgv1.Rows(i).Cells("colMachineID").Value, con1, trans)
                                Else
                                    unitamount = insertamcdetails(Dgv1.Rows(i).Cells("colCompany").Value, Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value), dtpdate.Value.ToShortDateString, type, "M" & Val(lblMachineID.Text.Remove(0, 1) + mcount + 1), con1, trans)
                                    mcount = mcount + 1
                                End If
                            End If

                        Else

                            ' For rows getslno already knows, the contract is updated in place
                            ' with the same per-machine share, and a positive result sets
                            ' unitamount to 1.
                            ret = updateamc(Dgv1.Rows(i).Cells("colCompany").Value, Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value), dtpdate.Value.ToShortDateString, Val(txtamount.Text.Trim) / Val(Dgv1.Rows.Count), type, "With Amc", con1, trans)

                            If ret > 0 Then
                                unitamount = 1
                            End If
                        End If

                    Next i

                    'CHECK DUE DATE INCREASE OR NOT
                    Dim a1 As New ArrayList
                    Dim chk As String


                    ' a1 gets one entry per row: the row's colsl value when checkduplicatecustomer
                    ' does not answer "EXIST" (checked without case), or "E" when it does.
                    For i As Integer = 0 To Dgv1.Rows.Count - 1
                        chk = checkduplicatecustomer(Trim(Dgv1.Rows(i).Cells("colCompany").Value), Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value))
                        If chk.ToUpper <> "EXIST" Then
                            a1.Add(Trim(Dgv1.Rows(i).Cells("colsl").Value))
                        Else
                            a1.Add("E")
                        End If
                    Next

                    ' Each a1 entry is compared with the first cell of every row. A match, with
                    ' unitamount above zero, inserts a customer record. Any other pairing calls
                    ' the due-date update instead, so that update can run several times in one
                    ' save.
                    For z As Integer = 0 To a1.Count - 1
                        For i As Integer = 0 To Dgv1.Rows.Count - 1
                            If Trim(a1(z)) = Trim(Dgv1.Rows(i).Cells(0).Value) And unitamount > 0 Then
                                If Dgv1.Rows(i).Cells("colMachineID").Value = "" Then
                                    ' Rows without a machine ID use scount to rebuild the same
                                    ' generated ID given to insertamc and insertamcdetails; rows
                                    ' with one pass their own.
                                    custret = insertcustomerrecordsSales(txtcnamem.Text.Trim.ToUpper, txtAddress.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, tin, cst, Trim(Dgv1.Rows(i).Cells("colCompany").Value), Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value), "Amc", txtAddress.Text.Trim, "0", "-", txtplace.Text.Trim, txtphone.Text.Trim, "0", txtSCustID.Text.Trim, "M" & Val(lblMachineID.Text.Remove(0, 1) + scount + 1), con1, trans)
                                    scount = scount + 1

                                Else
                                    custret = insertcustomerrecordsSales(txtcnamem.Text.Trim.ToUpper, txtAddress.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, tin, cst, Trim(Dgv1.Rows(i).Cells("colCompany").Value), Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value), "Amc", txtAddress.Text.Trim, "0", "-", txtplace.Text.Trim, txtphone.Text.Trim, "0", txtSCustID.Text.Trim, Dgv1.Rows(i).Cells("colMachineID").Value, con1, trans)
                                End If

                            Else
                                custret = se.updatecustomerrecordsDueDate(dtpdate.Value.ToShortDateString, txtcnamem.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, Dgv1.Rows(z).Cells("colCompany").Value, Dgv1.Rows(z).Cells("colModelm").Value, Dgv1.Rows(z).Cells("colMSl").Value, con1, trans)
                            End If
                        Next
                    Next z

                    If a1.Count = 0 Then
                        custret = 1
                    End If

                    ' custret holds only the result of the last customer insert or update in the
                    ' loops. If it is not positive, expret stays 0, no cash entries are written
                    ' and the save is rolled back below.
                    If custret > 0 Then
                        ' One expense entry is written for the whole contract, with the full
                        ' amount, a "ca" prefixed ID and the financial year from txtfyear.
                        expret = oe.insertotherexpenseswithidduplicate("amc1", dtpdate.Value.ToShortDateString, Val(txtamount.Text.Trim), txtcnamem.Text.Trim.ToUpper & "-Amc by cash", "Credit", "Amc", 0, "ca" & generate_otherexp_Id(), txtfyear.Text.Trim, con1, trans)
                    End If

                    If expret > 0 Then
                        ' The cash balance and the cash transaction both use the same amount.
                        ' The transaction insert runs only if the balance update succeeded.
                        cashret = cash.addcashinhand(com.fetch_companyTrans(con1, trans), txtamount.Text, con1, trans)
                        If cashret > 0 Then
                            cashret = cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpdate.Value.ToShortDateString, txtamount.Text.Trim, 0, 0, txtcnamem.Text.Trim.ToUpper & "-Amc Entry", txtfyear.Text.Trim, con1, trans)
                        End If
                    End If

                    ' Commit depends only on the final cash step. A zero anywhere earlier in the
                    ' chain leaves cashret at 0 and undoes every contract, detail and customer
                    ' write from this click.
                    If cashret > 0 Then

                        trans.Commit()
                        con1.Close()
                        MsgBox("Amc Done Successfully", MsgBoxStyle.Information, "Amc")
                        ' Answering No only reloads the form. Answering Yes prints first, then
                        ' clears the fields and reloads, so printing runs while the saved values
                        ' are still on screen.
                        If MsgBox("Do you want to print?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            amccreation_Load(sender, e)
                            Exit Sub
                        Else
                            btnprint_Click(sender, e)
                            clear()
                            amccreation_Load(sender, e)
                        End If
                    Else
                        trans.Rollback()
                        con1.Close()
                        MsgBox("Amc Failed", MsgBoxStyle.Information, "Amc")
                    End If

                Catch ex As Exception
                    ' Any exception before the commit rolls back the whole transaction and closes
                    ' the connection. The error is shown but not rethrown.
                    MsgBox(ex.Message)
                    ' A SqlTransaction drops its Connection once it has been committed or rolled
                    ' back, so this check keeps the handler from rolling back a transaction that
                    ' has already ended, for example when printing throws after the commit.
                    If trans.Connection IsNot Nothing Then
                        trans.Rollback()
                    End If
                    con1.Close()
                End Try

        End If

    End Sub

End Class
