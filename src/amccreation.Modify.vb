' Handles the Modify button on the AMC form by replacing an existing AMC entry with the machines
' now listed in the grid. It first rejects entries whose service status is not "No", then checks
' every grid row for duplicates, stock and the AMC period, and only then validates the header
' fields. Inside one transaction on con1 it removes the entries listed by ModifyDetails, posts a
' debit cancellation expense and subtracts that total from cash in hand. It then inserts each new
' machine with its details and customer record, and posts a credit expense plus a cash addition
' for the new amount. New machine IDs come from the number in lblMachineID plus per-table
' counters, and the commit depends only on the final cash transaction succeeding.
Imports System.Data.SqlClient

Partial Public Class amccreation
    Inherits System.Windows.Forms.Form

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Dim id1 As String
        Dim id2 As Integer
        Dim tin As String
        Dim cst As String
        Dim idAmc As Integer
        Dim idDetails As Integer
        Dim idRecords As Integer
        lblMachineID.Text = ""
        ' The label holds "M" plus the generated number, and rows without a machine ID later take
        ' that number plus an offset. For example, with "M120" the first such row gets "M121" and
        ' the second gets "M122", because "120" + 0 + 1 is evaluated as a number.
        lblMachineID.Text = "M" & GenerateMachineID()


        ' Any status text other than "No" marks an entry that came from sales, so the handler
        ' stops here before any check or write.
        If lblServiceStatus.Text <> "No" Then
            MsgBox("This Amc Entry gets from sales. You can't Modify", MsgBoxStyle.Information)
        Else
            ' Each row is checked against existing AMC records for this customer, machine
            ' (company, model, serial), date and upper-cased AMC number. The first match shows a
            ' message and leaves the handler before anything is written.
            For i = 0 To Dgv1.Rows.Count - 1
                If amc.IsDupAmc(txtcnamem.Text.Trim, txtplace.Text.Trim, txtphone.Text.Trim, Dgv1.Rows(i).Cells("colCompany").Value, Dgv1.Rows(i).Cells("colModelm").Value, Dgv1.Rows(i).Cells("colMSl").Value, dtpdate.Value.ToShortDateString, txtAmcNo.Text.Trim.ToUpper) = True Then
                    MsgBox("Customer with this machine(" & Dgv1.Rows(i).Cells("colCompany").Value & "-" & Dgv1.Rows(i).Cells("colModelm").Value & "-" & Dgv1.Rows(i).Cells("colMSl").Value & ") amc is already exist", MsgBoxStyle.Critical, "")
                    Exit Sub
                End If
            Next

            For i = 0 To Dgv1.Rows.Count - 1
                ' This second duplicate check passes the AMC number trimmed but not upper-cased.
                If amc.IsDupAmcCheck(txtcnamem.Text.Trim, txtplace.Text.Trim, txtphone.Text.Trim, Dgv1.Rows(i).Cells("colCompany").Value, Dgv1.Rows(i).Cells("colModelm").Value, Dgv1.Rows(i).Cells("colMSl").Value, dtpdate.Value.ToShortDateString, txtAmcNo.Text.Trim) = True Then
                    MsgBox("Customer with this machine(" & Dgv1.Rows(i).Cells("colCompany").Value & "-" & Dgv1.Rows(i).Cells("colModelm").Value & "-" & Dgv1.Rows(i).Cells("colMSl").Value & ") amc is already exist", MsgBoxStyle.Critical, "")
                    Exit Sub
                End If
            Next


            For i = 0 To Dgv1.Rows.Count - 1
                ' A machine found in stock cannot be put under this AMC.
                If amc.IsDupStock(Dgv1.Rows(i).Cells("colCompany").Value, Dgv1.Rows(i).Cells("colModelm").Value, Dgv1.Rows(i).Cells("colMSl").Value) = True Then
                    MsgBox("This machine(" & Dgv1.Rows(i).Cells("colCompany").Value & "-" & Dgv1.Rows(i).Cells("colModelm").Value & "-" & Dgv1.Rows(i).Cells("colMSl").Value & ") is already exist in stock", MsgBoxStyle.Critical, "")
                    Exit Sub
                End If
            Next


            For i = 0 To Dgv1.Rows.Count - 1
                ' A machine already recorded for another customer blocks the whole modification.
                If amc.IsDupMachine(txtcnamem.Text.Trim, txtplace.Text.Trim, txtphone.Text.Trim, Dgv1.Rows(i).Cells("colCompany").Value, Dgv1.Rows(i).Cells("colModelm").Value, Dgv1.Rows(i).Cells("colMSl").Value) = True Then
                    MsgBox("This machine(" & Dgv1.Rows(i).Cells("colCompany").Value & "-" & Dgv1.Rows(i).Cells("colModelm").Value & "-" & Dgv1.Rows(i).Cells("colMSl").Value & ")  is already exist for another customer", MsgBoxStyle.Critical, "")
                    Exit Sub
                End If
            Next

            ' arrylist keeps, by grid row index, the serial number getslno returns, with zero
            ' meaning no existing record. The insert loop reuses the same index, so the grid row
            ' order must not change in between.
            Dim arrylist As New ArrayList
            arrylist.Clear()
            For i = 0 To Dgv1.Rows.Count - 1
                arrylist.Add(getslno(Dgv1.Rows(i).Cells("colCompany").Value, Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value)))
            Next


            Dim sn As Integer
            For i = 0 To Dgv1.Rows.Count - 1
                sn = getslno(Dgv1.Rows(i).Cells("colCompany").Value, Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value))
                If arrylist(i) = 0 Then

                Else
                    Dim d1, d2 As Date


                    d1 = amc.getdate(sn)
                    d2 = amc.fromdate(sn)

                    ' A row with an existing record is allowed only if its renewal date from
                    ' amc.getdate is earlier than the selected date. A renewal date equal to the
                    ' selected date still blocks the row.
                    If d1 >= dtpdate.Value Then
                        MsgBox("Amc period not over for(" & Dgv1.Rows(i).Cells("colCompany").Value & " - " & Dgv1.Rows(i).Cells("colModelm").Value & " - " & Dgv1.Rows(i).Cells("colMSl").Value & ")  ! AMC renewal date is " & d1, MsgBoxStyle.Information, "Duplicate Entry")
                        Exit Sub
                    End If
                End If
            Next

            Dim arrlist As New ArrayList
            ' arrlist collects each row's trimmed "colsl" value, and later these values are
            ' matched against the first cell of each row to decide which rows get customer
            ' records.
            For i = 0 To Dgv1.Rows.Count - 1
                id1 = checkduplicatecustomer(Trim(Dgv1.Rows(i).Cells("colCompany").Value), Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value))
                arrlist.Add(Trim(Dgv1.Rows(i).Cells("colsl").Value))
            Next

            ' The same trimid forms the "ca" expense id for both the cancellation posting and the
            ' new AMC posting.
            Dim trimid As String = generate_otherexp_Id()

            ' Header checks run only after all row checks pass. The phone must be numeric, and the
            ' amount must be numeric and greater than zero.
            If txtcnamem.Text.Trim = "" Then
                MsgBox("Please enter customer name", MsgBoxStyle.Information, "Customer")
                txtcnamem.Focus()
            ElseIf txtplace.Text.Trim = "" Then
                MsgBox("Please enter customer place", MsgBoxStyle.Information, "Place")
                txtplace.Focus()
            ElseIf Dgv1.Rows.Count = 0 Then
                MsgBox("Please enter machine details", MsgBoxStyle.Information)
                txtcompanym.Focus()
            ElseIf txtphone.Text.Trim = "" Or IsNumeric(txtphone.Text.Trim) = False Then
                MsgBox("Please enter customer phone", MsgBoxStyle.Information, "Phone")
                txtphone.Clear()
                txtphone.Focus()
            ElseIf IsNumeric(txtamount.Text.Trim) = False Then
                MsgBox("Please enter amc amount", MsgBoxStyle.Information, "Amc Amount")
                txtamount.Clear()
                txtamount.Focus()
            ElseIf Val(txtamount.Text.Trim) <= 0 Then
                MsgBox("Please enter amc amount", MsgBoxStyle.Information, "Amc Amount")
                txtamount.Clear()
                txtamount.Focus()
            Else
                ' CDbl parses the amount with the current culture and writes it back with a period
                ' separator, so later Val calls read it correctly. For example, "1500.50" becomes
                ' "1500.5".
                txtamount.Text = CDbl(txtamount.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture)

                Dim dt As New DataTable
                dt.Rows.Clear()
                dt = GetTinCst(txtcnamem.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper)

                If dt.Rows.Count > 0 Then
                    ' TIN and CST come from the first GetTinCst row, with null columns turned into
                    ' empty strings. When there is no match both become "0", because the variables
                    ' are String.
                    tin = IIf(IsDBNull(dt.Rows(0)(0)) = False, dt.Rows(0)(0), "")
                    cst = IIf(IsDBNull(dt.Rows(0)(1)) = False, dt.Rows(0)(1), "")
                Else
                    tin = 0
                    cst = 0
                End If

                Try
                    ' This cash state check and switch happen on a connection that is opened and
                    ' closed again before BeginTransaction below.
                    If con1.State = ConnectionState.Closed Then
                        con1.Open()
                    End If
                    Dim cashstatus As Integer
                    cashstatus = cash.checkcashstate(com.fetch_company, con1, trans)
                    If cashstatus = 0 Then
                        cash.changecashstate(com.fetch_company, con1, trans)
                    End If
                    con1.Close()

                    Dim dt12 As New DataTable
                    ' dt12 lists the entries being replaced. Columns 0 to 2 are passed where
                    ' company, model and serial go in getslno, and column 3 of the first row is
                    ' used as the total to reverse.
                    dt12 = ModifyDetails()
                    Dim totamount As Double
                    sn = 0

                    ' After this loop sn holds only the value for the last dt12 row. If that value
                    ' is zero, or dt12 is empty, the block writes nothing and shows no message.
                    For i = 0 To dt12.Rows.Count - 1
                        sn = amc.getslno(dt12.Rows(i).Item(0), dt12.Rows(i).Item(1), dt12.Rows(i).Item(2))
                    Next

                    If sn > 0 Then
                        For i = 0 To dt12.Rows.Count - 1

                            ' Any replaced entry whose visiting status reads "True" blocks the
                            ' change, and this happens before the transaction opens.
                            If getvisitingstatus(dt12.Rows(i).Item(0), dt12.Rows(i).Item(1), dt12.Rows(i).Item(2)).ToString = "True" Then
                                MsgBox("Can't Modify", MsgBoxStyle.Information)
                                Exit Sub
                            End If
                        Next
                        totamount = dt12.Rows(0).Item(3)

                        If con1.State = ConnectionState.Closed Then
                            con1.Open()
                        End If
                        ' Every write from here to Commit uses trans on con1, and each stopping
                        ' branch rolls back and closes con1.
                        trans = con1.BeginTransaction

                        Dim rmvamc As Integer
                        ' Only when removeamc reports removed rows are the old entries' details
                        ' and customer records updated. id2 keeps only the last updateamcdetails
                        ' result.
                        rmvamc = removeamc(con1, trans)
                        If rmvamc > 0 Then

                            rmvamc = 0
                            For i = 0 To dt12.Rows.Count - 1
                                id2 = updateamcdetails(dt12.Rows(i).Item(0), dt12.Rows(i).Item(1), dt12.Rows(i).Item(2), con1, trans)

                                rmvamc = se.updatecustomerrecordsNew(dt12.Rows(i).Item(0), dt12.Rows(i).Item(1), dt12.Rows(i).Item(2), con1, trans)

                            Next

                        End If

                        Dim crd1 As Integer

                        If id2 > 0 Then
                            ' The reversal is posted as a Debit expense with id "Amc0" and the old
                            ' total. If id2 is not positive, crd1 stays 0 and the Else branch at
                            ' the end rolls back with "Failed".
                            crd1 = oe.insertotherexpenseswithidduplicate("Amc" & 0, dtpdate.Value.ToShortDateString, totamount, txtcnamem.Text.Trim.ToUpper & "-Amc Cancellation", "Debit", "Amc", 0, "ca" & trimid, txtfyear.Text.Trim, con1, trans)
                        End If

                        Dim cashstatuscheck As Integer
                        Dim result As Integer
                        If crd1 > 0 Then
                            ' A cash-in-hand entry must already exist. Otherwise the transaction
                            ' is rolled back and the user is asked to make one.
                            cashstatuscheck = cash.cashstatuscheck(com.fetch_company, con1, trans)

                            If cashstatuscheck = 0 Then
                                MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                                trans.Rollback()
                                con1.Close()
                                Exit Sub
                            Else
                                cash.subtractcashinhand(com.fetch_company, totamount, con1, trans)

                                ' The old total goes in the amount position that the new entry's
                                ' cash transaction leaves at zero, and the new amount goes in the
                                ' position this call leaves at zero.
                                cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpdate.Value.ToShortDateString, 0, totamount, 0, txtcnamem.Text.Trim.ToUpper & "-Amc Cancellation", txtfyear.Text.Trim, con1, trans)

                            End If

                            Dim dtcom As New DataTable
                            dtcom = com.fetchcompanydetails()
                            ' Without company details the whole transaction is rolled back.
                            If dtcom.Rows.Count = 0 Then
                                MsgBox("Please set company details", vbOKOnly)
                                trans.Rollback()
                                con1.Close()
                                Exit Sub
                            End If
                            ' A blank customer ID is stored as "-".
                            If txtSCustID.Text.Trim = "" Then txtSCustID.Text = "-"
                            Dim nch As String
                            ' nch takes the text of rb1 when it is checked and the text of rb2 in
                            ' every other case, including when neither is checked.
                            If rb1.Checked Then
                                nch = rb1.Text
                            Else
                                nch = rb2.Text
                            End If
                            Dim customerID As Integer
                            Dim expID As Integer
                            Dim result2Sales As Integer
                            Dim result3 As Integer

                            Dim cashst As Integer
                            ' The cash state is checked again inside the transaction, this time
                            ' using the company fetched through trans.
                            cashst = cash.checkcashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                            If cashst = 0 Then
                                cash.changecashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                            End If

                            For i = 0 To Dgv1.Rows.Count - 1
                                ' Only rows that had no existing record at the start (arrylist
                                ' value 0) are inserted. A row that already has a machine ID keeps
                                ' it, and any other row gets the label number plus idAmc plus 1.
                                If arrylist(i) = 0 Then


                                    If Dgv1.Rows(i).Cells("colMachineID").Value <> "" Then

                                        ' Each row is given the total divided by the row count as
                                        ' its share, while the full amount is passed as well. For
                                        ' example, 3000 spread over 3 rows gives 1000 per row.
                                        customerID = insertamc(Trim(Dgv1.Rows(i).Cells("colCompany").Value), Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value), txtcnamem.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, dtpdate.Value.ToShortDateString, Val(txtamount.Text) / Val(Dgv1.Rows.Count), nch, "With Amc", txtAddress.Text.Trim, txtSCustID.Text.Trim, txtAmcNo.Text.Trim, Val(txtamount.Text), chkStatus.CheckState, Dgv1.Rows(i).Cells("colMachineID").Value, Dgv1.Rows(i).Cells("colOldorNew").Value, con1, trans)
                                    Else
                                        customerID = insertamc(Trim(Dgv1.Rows(i).Cells("colCompany").Value), Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value), txtcnamem.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, dtpdate.Value.ToShortDateString, Val(txtamount.Text) / Val(Dgv1.Rows.Count), nch, "With Amc", txtAddress.Text.Trim, txtSCustID.Text.Trim, txtAmcNo.Text.Trim, Val(txtamount.Text), chkStatus.CheckState, "M" & Val(lblMachineID.Text.Remove(0, 1) + idAmc + 1), Dgv1.Rows(i).Cells("colOldorNew").Value, con1, trans)
                                        idAmc = idAmc + 1
                                        UpdateMachineID()
                                    End If



                                    ' Details are inserted only when insertamc returns exactly 1.
                                    ' idDetails advances only here, so the details ID matches the
                                    ' AMC ID for a row only while every earlier insertamc returned
                                    ' 1.
                                    If customerID = 1 Then
                                        If Dgv1.Rows(i).Cells("colMachineID").Value <> "" Then
                                            expID = insertamcdetails(Dgv1.Rows(i).Cells("colCompany").Value, Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value), dtpdate.Value.ToShortDateString, nch, Dgv1.Rows(i).Cells("colMachineID").Value, con1, trans)
                                        Else
                                            expID = insertamcdetails(Dgv1.Rows(i).Cells("colCompany").Value, Trim(Dgv1.Rows(i).Cells("colModelm").Value), Trim(Dgv1.Rows(i).Cells("colMSl").Value), dtpdate.Value.ToShortDateString, nch, "M" & Val(lblMachineID.Text.Remove(0, 1) + idDetails + 1), con1, trans)
                                            idDetails = idDetails + 1
                                        End If

                                    End If




                                End If
                            Next

                            ' For each pair where the colsl value equals the row's first cell and
                            ' the last expID is positive, a customer record is inserted. Every
                            ' other pair sets result to 1, so result reflects only the last pair
                            ' compared.
                            For i = 0 To arrlist.Count - 1

                                For j = 0 To Dgv1.Rows.Count - 1
                                    If arrlist(i) = Dgv1.Rows(j).Cells(0).Value And expID > 0 Then
                                        If Dgv1.Rows(j).Cells("colMachineID").Value = "" Then
                                            ' idRecords counts only the rows that reach this
                                            ' branch, and it gives these rows their generated ID
                                            ' from the same label number.
                                            result = insertcustomerrecordsSales(txtcnamem.Text.Trim.ToUpper, txtAddress.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, tin, cst, Trim(Dgv1.Rows(j).Cells("colCompany").Value), Trim(Dgv1.Rows(j).Cells("colModelm").Value), Trim(Dgv1.Rows(j).Cells("colMSl").Value), "Amc", txtAddress.Text.Trim, "0", "-", txtplace.Text.Trim, txtphone.Text.Trim, "0", txtSCustID.Text.Trim, "M" & Val(lblMachineID.Text.Remove(0, 1) + idRecords + 1), con1, trans)
                                            idRecords = idRecords + 1
                                        Else
                                            result = insertcustomerrecordsSales(txtcnamem.Text.Trim.ToUpper, txtAddress.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, tin, cst, Trim(Dgv1.Rows(j).Cells("colCompany").Value), Trim(Dgv1.Rows(j).Cells("colModelm").Value), Trim(Dgv1.Rows(j).Cells("colMSl").Value), "Amc", txtAddress.Text.Trim, "0", "-", txtplace.Text.Trim, txtphone.Text.Trim, "0", txtSCustID.Text.Trim, Dgv1.Rows(j).Cells("colMachineID").Value, con1, trans)
                                        End If
                                    Else
                                        result = 1
                                    End If
                                Next
                            Next


                            If arrlist.Count = 0 Then
                                result = 1
                            End If

                            If result > 0 Then
                                ' The new amount is posted as a Credit expense with id "amc1",
                                ' using the same "ca" and trimid suffix as the cancellation.
                                result2Sales = oe.insertotherexpenseswithidduplicate("amc1", dtpdate.Value.ToShortDateString, Val(txtamount.Text.Trim), txtcnamem.Text.Trim.ToUpper & "-Amc by cash", "Credit", "Amc", 0, "ca" & trimid, txtfyear.Text.Trim, con1, trans)
                            End If


                            If result2Sales > 0 Then
                                ' Cash in hand is increased and an incoming cash transaction is
                                ' logged. result3 ends up holding only the addcashtransaction
                                ' return value.
                                result3 = cash.addcashinhand(com.fetch_companyTrans(con1, trans), txtamount.Text, con1, trans)

                                result3 = cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpdate.Value.ToShortDateString, txtamount.Text.Trim, 0, 0, txtcnamem.Text.Trim.ToUpper & "-Amc Entry", txtfyear.Text.Trim, con1, trans)
                            End If

                            If result3 > 0 Then
                                ' The commit depends only on result3. Afterwards the form is
                                ' cleared and reloaded through amccreation_Load.
                                trans.Commit()
                                con1.Close()
                                MsgBox("Amc Modified Successfully", MsgBoxStyle.Information, "Amc")

                                clear()

                                amccreation_Load(sender, e)

                            Else
                                trans.Rollback()
                                con1.Close()
                                MsgBox("Amc Failed", MsgBoxStyle.Information, "Amc")

                            End If


                        Else
                            trans.Rollback()
                            con1.Close()
                            MsgBox("Failed", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End If

                Catch ex As Exception
                    ' Any exception rolls back trans, closes con1 and shows the exception text.
                    trans.Rollback()
                    con1.Close()
                    MsgBox(ex.Message)
                End Try


            End If
        End If
    End Sub


End Class
