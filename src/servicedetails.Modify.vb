' Saves an edit to an existing service job when Modify is clicked. It checks the user's right and
' the form inputs, then inside one database transaction rewrites the job's records: stored rows
' are deleted or reversed and written again from the grids and text boxes. Spare stock, service
' master rows, machine history, customer records, other-expense rows and the cash-in-hand figures
' are redone this way, keyed by the complaint number with prefixes such as "cm" and "SER". Rows in
' dgviewspare without a machine ID get new IDs counted up from the one generated at the start, and
' three separate counters must keep those IDs in step. After commit the form is cleared and
' reloaded.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Partial Public Class servicedetails
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Returns early with no change when the user lacks the modify right. Otherwise at most one
    ''' validation message is shown per click, and nothing is written unless every check passes.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Dim lmocreation As Integer
        Dim lmoexists As Integer
        Dim tamt As Double = 0
        Dim MaxpSL As Integer
        Dim res As Integer
        Dim cashst As Integer
        Dim custaddress As String
        Dim custphone As String
        Dim custname As String
        Dim lmes As Integer
        Dim custWithspare As Integer
        If User.Right_To_Mod_Trn = False Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim i As Integer
        Dim st As Integer
        Dim hp As Integer
        Dim hp2 As Integer
        Dim hp1 As Integer
        Dim exchange, withspare As String
        Dim hp3 As Integer
        Dim stmp As Integer
        Dim warn As Integer
        Dim agr As Integer
        Dim hp11 As Integer
        Dim hp12 As Integer
        Dim custtable1 As New DataTable
        Dim dt3, dt4 As New DataTable
        dt4.Rows.Clear()
        ' A fresh machine ID is generated on every click, before validation. Later loops derive
        ' new IDs from the text after its first character, so if the label reads "M105" the new
        ' machines become M106, M107 and so on.
        lblMachineID.Text = "M" & GenerateMachineID()

        ' Customer lookup by upper-cased name and place. When no row matches, the placeholders
        ' "-", "0" and "0" stand in, and these are later passed to insertcustomerrecordsService.
        dt4 = GetCustID(txtcustname.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper)
        If dt4.Rows.Count > 0 Then
            custname = IIf(IsDBNull(dt4.Rows(0)(0)) = False, dt4.Rows(0)(0), "-")
            custphone = IIf(IsDBNull(dt4.Rows(0)(0)) = False, dt4.Rows(0)(0), "0")
            custaddress = IIf(IsDBNull(dt4.Rows(0)(0)) = False, dt4.Rows(0)(0), "0")
        Else ' new customer name
            custname = "-"
            custphone = "0"
            custaddress = "0"
        End If
        ' The ElseIf chain stops at the first failed check, so the user sees one message per click
        ' and only the final Else writes anything. Bad numeric entries are cleared, or reset to 0
        ' for spare cost, before focus moves there.
        If txtcustname.Text.Trim = "" Then
            MsgBox("please select customer ", MsgBoxStyle.Information, "Customer")
            txtcustname.Focus()
        ElseIf txtPlace.Text.Trim = "" Then
            MsgBox("please select customer place ", MsgBoxStyle.Information, "Place")
            txtPlace.Focus()

        ElseIf rb1.Checked = False And rb2.Checked = False Then
            MsgBox("Please choose service type", MsgBoxStyle.Information, "Service Type")
        ElseIf txttotalamount.Text.Trim = "" Or IsNumeric(txttotalamount.Text) = False Then
            MsgBox("Please enter total amount", MsgBoxStyle.Information, "Total Amount")
            txttotalamount.Clear()
            txttotalamount.Focus()

        ElseIf txtservicecharge.Text.Trim = "" Or IsNumeric(txtservicecharge.Text) = False Then
            MsgBox("Please enter service charge", MsgBoxStyle.Information, "Service charge")
            txtservicecharge.Clear()
            txtservicecharge.Focus()

        ElseIf txtsparecost.Text.Trim = "" Or IsNumeric(txtsparecost.Text) = False Then
            MsgBox("Please enter spare cost", MsgBoxStyle.Information, "Service charge")
            txtsparecost.Text = "0"
            txtsparecost.Focus()
        ElseIf IsNumeric(txtverification.Text) = False Then
            MsgBox("Please enter the Verification fee", MsgBoxStyle.Information, "")
            txtverification.Clear()
            txtverification.Focus()
        ElseIf rbyes.Checked = True And dgviewspares.Rows.Count = 1 Then
            MsgBox("You are not added the spares details")
        ElseIf IsNumeric(txtIncentive.Text) = False Then
            MsgBox("Enter the Incentive", MsgBoxStyle.Information)
            txtIncentive.Focus()

        Else
            Dim servicetype As String
            If rb1.Checked = True Then
                servicetype = rb1.Text

            ElseIf rb2.Checked = True Then
                servicetype = rb2.Text
            End If
            ' withspare and exchange are stored as lower-case "yes"/"no" text, while the grid's
            ' colwithspare is compared against "Yes".
            If rbyes.Checked = True Then
                withspare = "yes"
            Else
                withspare = "no"
            End If
            If rbyes1.Checked = True Then
                exchange = "yes"
            Else
                exchange = "no"
            End If
            ' Only the first machine marked with a spare contract triggers the prompt. Answering
            ' Yes (6) unlocks the spare cost box and leaves, so the user can edit it and click
            ' again; answering No keeps the locked cost and goes on.
            For i = 0 To dgviewspare.Rows.Count - 1
                If txtsparecost.ReadOnly = True And dgviewspares.Rows.Count <> 1 And dgviewspare.Rows(i).Cells("colwithspare").Value = "Yes" Then
                    warn = MsgBox("Spare amc exits for (" & dgviewspare.Rows(i).Cells("cxolComapny").Value & "-" & dgviewspare.Rows(i).Cells("colModel").Value & "-" & dgviewspare.Rows(i).Cells("colslno").Value & ") machine. Do you want to change spare cost?", MsgBoxStyle.YesNo)
                    If warn = 6 Then
                        txtsparecost.ReadOnly = False
                        txtsparecost.Focus()
                        Exit Sub
                    Else
                        Exit For
                    End If
                End If
            Next
            ' The machines currently listed for this complaint are read before the transaction
            ' starts. Their customer records are removed further down and rewritten from the grid.
            custtable1 = ch.fetchServiceMachines(txtCmpNo.Text.Trim.ToUpper)
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            ' Writes that take con1 and trans share this transaction, so a failure part-way
            ' through rolls them back in the Catch.
            trans = con1.BeginTransaction
            Try


            ' If the cash state check returns 0, the state is changed before any amounts are
            ' touched.
            cashst = cash.checkcashstate(com.fetch_companyTrans(con1, trans), con1, trans)
            If cashst = 0 Then
                cash.changecashstate(com.fetch_companyTrans(con1, trans), con1, trans)
            End If
            ' Spare cost is the sum of column 6 across the spares rows, so rows of 150 and 250
            ' give 400. If the user unlocked the spare cost box, the typed value replaces that
            ' sum.
            For i = 0 To dgviewspares.Rows.Count - 2
                tamt = tamt + dgviewspares.Rows(i).Cells(6).Value
            Next i
            If txtsparecost.ReadOnly = False Then
                tamt = Val(txtsparecost.Text)
            End If

            ' An LMO entry for this panchayath, name and region is created with a new ID only when
            ' none exists; empty strings fill its two remaining fields.
            lmoexists = se1.checklmoexiststrans(txtpanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, con1, trans)

            If lmoexists = 0 Then
                lmocreation = lmo.AddLmoTrans(lmo.NEWLmo(), txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtpanchayath.Text.Trim.ToUpper, "", "", con1, trans)
            End If

            ' The service detail row identified by lblsno is updated with the new charges and the
            ' computed spare total, with "yes" passed as a fixed flag.
            st = updateservicedetails1(Val(txtservicecharge.Text), servicetype, withspare, tamt, Val(txttotalamount.Text), CInt(lblsno.Text.Trim()), Val(txtverification.Text), "yes", con1, trans)
            ' When sparereplace is "yes", the spares saved earlier for this complaint go back to
            ' stock first and are deleted only afterwards, since the restock loop reads them from
            ' the rows being removed.
            If sparereplace = "yes" Then
                dt3 = se.fetchsparedetails(txtCmpNo.Text.Trim, con1, trans)

                For i = 0 To dt3.Rows.Count - 1
                    hp = sp.updatestockService(dt3.Rows(i)(3), dt3.Rows(i)(4), dt3.Rows(i)(0), dt3.Rows(i)(1), dt3.Rows(i)(2), lblEngg.Text.Trim, con1, trans)

                Next
                deletesparedetails(txtCmpNo.Text.Trim, con1, trans)

            End If

            ' Each spares row takes its quantity out of stock by category, subcategory, spare and
            ' batch, and is saved against the complaint number. A modify therefore nets out as old
            ' spares back in and new spares out.
            If withspare = "yes" Then
                For i = 0 To dgviewspares.Rows.Count - 2
                    hp = sp.reducestockService(CStr(dgviewspares.Rows(i).Cells("colCategory").Value), CStr(dgviewspares.Rows(i).Cells("colSubCategory").Value), CStr(dgviewspares.Rows(i).Cells("colSpare").Value.ToString), CInt(dgviewspares.Rows(i).Cells("colqty").Value), CStr(dgviewspares.Rows(i).Cells("colBatchcode").Value), lblEngg.Text.Trim, con1, trans)
                    hp1 = insertsparedetails(dgviewspares.Rows(i).Cells("colcode").Value.ToString, dgviewspares.Rows(i).Cells("colSpare").Value.ToString, CDbl(dgviewspares.Rows(i).Cells("colqty").Value), CDbl(dgviewspares.Rows(i).Cells("colup").Value), CDbl(dgviewspares.Rows(i).Cells("coltax").Value), CDbl(dgviewspares.Rows(i).Cells("coltamt").Value), CStr(dgviewspares.Rows(i).Cells("colBatchcode").Value), txtCmpNo.Text.Trim, CStr(dgviewspares.Rows(i).Cells("colCategory").Value), CStr(dgviewspares.Rows(i).Cells("colSubCategory").Value), con1, trans)
                Next
            End If
            ' When stampingdetails is "yes", the stamping record for the selected machine is
            ' removed. A new one is written only when exchange (rbyes1) is chosen, reading the
            ' selected row's cells 7 to 9 by position.
            If stampingdetails = "yes" Then
                se.removestampingdeails(CStr(dgviewspare.CurrentRow.Cells("cxolComapny").Value), CStr(dgviewspare.CurrentRow.Cells("colModel").Value), CStr(dgviewspare.CurrentRow.Cells("colslno").Value))
            End If

            If rbyes1.Checked = True Then
                stmp = se.insertstampdetails(CStr(dgviewspare.CurrentRow.Cells(7).Value), CStr(dgviewspare.CurrentRow.Cells(8).Value), CStr(dgviewspare.CurrentRow.Cells(9).Value), txtcapacity.Text.Trim.ToUpper, dtpstamp.Value.ToShortDateString, txtpanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtcustname.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, txtStampingQuarter.Text.Trim, CStr(dgviewspare.CurrentRow.Cells("colMachineID").Value), con1, trans)
            End If

            ' Machine history under "cm" plus the complaint number is removed here and rebuilt in
            ' the loop further down, with one entry per grid row.
            MaxpSL = ch.Remove_machinehistory("cm" & txtCmpNo.Text.Trim.ToUpper, con1, trans)
            ' The selected row's service master entry is updated. Then each grid row is inserted
            ' again, with its existing machine ID or with a new one when the cell is empty.
            res = updatesevicemaster(txtCmpNo.Text.Trim, CStr(dgviewspare.CurrentRow.Cells("colsname").Value), txtcustname.Text.Trim, CStr(dgviewspare.CurrentRow.Cells("coladdress").Value), txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, txtcomplaint.Text.Trim.ToUpper, servicetype, withspare, Val(txtservicecharge.Text), Val(txtverification.Text), CDbl(txtsparecost.Text.Trim), CDbl(txttotalamount.Text.Trim), CDate(dtppDate.Text.Trim), txtStampingQuarter.Text.Trim, txtcapacity.Text.Trim, txtpanchayath.Text.Trim, txtlmo.Text.Trim, txtlmoregion.Text.Trim, CStr(dgviewspare.CurrentRow.Cells("cxolComapny").Value), CStr(dgviewspare.CurrentRow.Cells("colModel").Value), CStr(dgviewspare.CurrentRow.Cells("colslno").Value), exchange, CStr(dgviewspare.CurrentRow.Cells("colserviceno").Value), Val(txtIncentive.Text))
            Dim l As Integer
            For l = 0 To dgviewspare.Rows.Count - 1
                ' agr counts only rows without a machine ID, so with a generated M105 the first
                ' blank row gets M106 and the second M107. UpdateMachineID is called once for each
                ' such row.
                If dgviewspare.Rows(l).Cells("colMachineID").Value = "" Then
                    res = insertsevicemaster(txtCmpNo.Text.Trim, CStr(dgviewspare.Rows(l).Cells("colsname").Value), txtcustname.Text.Trim.ToUpper, CStr(dgviewspare.Rows(l).Cells("coladdress").Value), txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, txtcomplaint.Text.Trim.ToUpper, servicetype, withspare, Val(txtservicecharge.Text), Val(txtverification.Text), Val(txtsparecost.Text.Trim), CDbl(txttotalamount.Text.Trim), CDate(dtppDate.Text.Trim), txtStampingQuarter.Text.Trim, txtcapacity.Text.Trim, txtpanchayath.Text.Trim, txtlmo.Text.Trim, txtlmoregion.Text.Trim, CStr(dgviewspare.Rows(l).Cells("cxolComapny").Value), CStr(dgviewspare.Rows(l).Cells("colModel").Value), CStr(dgviewspare.Rows(l).Cells("colslno").Value), exchange, CStr(dgviewspare.Rows(l).Cells("colserviceno").Value), Val(txtIncentive.Text), "M" & lblMachineID.Text.Remove(0, 1) + 1 + agr)
                    agr += 1
                    UpdateMachineID()
                Else
                    res = insertsevicemaster(txtCmpNo.Text.Trim, CStr(dgviewspare.Rows(l).Cells("colsname").Value), txtcustname.Text.Trim.ToUpper, CStr(dgviewspare.Rows(l).Cells("coladdress").Value), txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, txtcomplaint.Text.Trim.ToUpper, servicetype, withspare, Val(txtservicecharge.Text), Val(txtverification.Text), Val(txtsparecost.Text.Trim), CDbl(txttotalamount.Text.Trim), CDate(dtppDate.Text.Trim), txtStampingQuarter.Text.Trim, txtcapacity.Text.Trim, txtpanchayath.Text.Trim, txtlmo.Text.Trim, txtlmoregion.Text.Trim, CStr(dgviewspare.Rows(l).Cells("cxolComapny").Value), CStr(dgviewspare.Rows(l).Cells("colModel").Value), CStr(dgviewspare.Rows(l).Cells("colslno").Value), exchange, CStr(dgviewspare.Rows(l).Cells("colserviceno").Value), Val(txtIncentive.Text), CStr(dgviewspare.Rows(l).Cells("colMachineID").Value))
                End If
            Next
            ' agr is reused here to hold the removal result, so it no longer counts IDs after this
            ' point. Columns 0 to 5 of each fetched machine row identify the record to remove.
            For p = 0 To custtable1.Rows.Count - 1

                agr = se1.RemoveCustomerRecords(custtable1.Rows(p)(0), custtable1.Rows(p)(1), custtable1.Rows(p)(2), custtable1.Rows(p)(3), custtable1.Rows(p)(4), custtable1.Rows(p)(5), con1, trans)
            Next
            ' lmes repeats the agr numbering, so each blank-ID row gets the same new ID in its
            ' history entry as in its service master entry. Both loops must walk the rows in the
            ' same order.
            For l = 0 To dgviewspare.Rows.Count - 1
                If dgviewspare.Rows(l).Cells("colMachineID").Value = "" Then
                    hp3 = ch.insertservicedetails(dgviewspare.Rows(l).Cells("cxolComapny").Value, dgviewspare.Rows(l).Cells("colModel").Value, dgviewspare.Rows(l).Cells("colslno").Value, dtppDate.Value.ToShortDateString(), txtcomplaint.Text.Trim, dgviewspare.Rows(l).Cells("colsname").Value, dtppDate.Value.ToShortDateString, Val(txttotalamount.Text.Trim), "cm" & txtCmpNo.Text.Trim, "M" & lblMachineID.Text.Remove(0, 1) + 1 + lmes, con1, trans)
                    lmes += 1
                Else
                    hp3 = ch.insertservicedetails(dgviewspare.Rows(l).Cells("cxolComapny").Value, dgviewspare.Rows(l).Cells("colModel").Value, dgviewspare.Rows(l).Cells("colslno").Value, dtppDate.Value.ToShortDateString(), txtcomplaint.Text.Trim, dgviewspare.Rows(l).Cells("colsname").Value, dtppDate.Value.ToShortDateString, Val(txttotalamount.Text.Trim), "cm" & txtCmpNo.Text.Trim, dgviewspare.Rows(l).Cells("colMachineID").Value, con1, trans)

                End If
            Next
            ' res holds the result of the last service master insert, and customer records are
            ' rewritten only when it is 1. Machines that checkduplicatecustomer reports as "exist"
            ' are skipped, with res kept at 1.
            If res = 1 Then

                For j As Integer = 0 To dgviewspare.Rows.Count - 1
                    Dim wapp As String = checkduplicatecustomer(dgviewspare.Rows(j).Cells("cxolComapny").Value, dgviewspare.Rows(j).Cells("colModel").Value, dgviewspare.Rows(j).Cells("colslno").Value, con1, trans)
                    If wapp <> "exist" Then
                        If dgviewspare.Rows(j).Cells("colMachineID").Value = "" Then
                            ' custWithspare is a third counter kept in step with agr and lmes for
                            ' blank-ID rows. custphone and custaddress come from the lookup at the
                            ' top.
                            res = insertcustomerrecordsService(txtcustname.Text.Trim.ToUpper, txtcustaddress.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim.ToUpper, custphone, custaddress, dgviewspare.Rows(j).Cells("cxolComapny").Value, dgviewspare.Rows(j).Cells("colModel").Value, dgviewspare.Rows(j).Cells("colslno").Value, "Service", dgviewspare.Rows(j).Cells("coladdress").Value, "0", "-", txtPlace.Text.Trim, txtphone.Text.Trim, "-", lblEngg.Text.Trim, custname, "M" & lblMachineID.Text.Remove(0, 1) + 1 + custWithspare, con1, trans)
                            custWithspare += 1
                        Else
                            res = insertcustomerrecordsService(txtcustname.Text.Trim.ToUpper, txtcustaddress.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim.ToUpper, custphone, custaddress, dgviewspare.Rows(j).Cells("cxolComapny").Value, dgviewspare.Rows(j).Cells("colModel").Value, dgviewspare.Rows(j).Cells("colslno").Value, "Service", dgviewspare.Rows(j).Cells("coladdress").Value, "0", "-", txtPlace.Text.Trim, txtphone.Text.Trim, "-", lblEngg.Text.Trim, custname, dgviewspare.Rows(j).Cells("colMachineID").Value, con1, trans)
                        End If

                    Else
                        res = 1
                    End If
                Next


            End If
            ' The other-expense entry for the complaint is deleted and then re-inserted as a
            ' credit with the new total, under a newly generated "ca" ID.
            hp11 = oe.deleteotherexpreport("cm" & txtCmpNo.Text.Trim, con1, trans)
            hp12 = oe.insertotherexpenseswithidduplicate("cm" & txtCmpNo.Text.Trim, dtppDate.Value.ToShortDateString, Val(txttotalamount.Text.Trim), txtcustname.Text.Trim.ToUpper & "-Service Charge by cash", "Credit", "Service", 0, "ca" & generate_otherexp_Id(), txtfyear.Text.Trim, con1, trans)
            Dim adretail As Integer
            ' A 0 from the cash status check means no cash-in-hand entry exists. The user is told
            ' and the whole transaction is undone; Exit Sub still runs the Finally block, which
            ' closes the connection.
            adretail = cash.cashstatuscheck(com.fetch_company, con1, trans)
            If adretail = 0 Then

                MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                ' This rolls back the transaction opened at 123 and leaves.
                trans.Rollback()
                con1.Close()
                Exit Sub
            Else
                ' Cash is corrected by reversal. The old total from txtmodTotal is subtracted and
                ' its "SER" transaction deleted, then the new total is added and recorded. For
                ' example, an old 500 and a new 650 leave cash-in-hand 150 higher.
                cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), Val(txtmodTotal.Text), con1, trans)
                cash.deletecashtrans(getcashid("SER" & txtCmpNo.Text.Trim, con1, trans), con1, trans)
                cash.addcashinhand(com.fetch_companyTrans(con1, trans), Val(txttotalamount.Text), con1, trans)
                cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtppDate.Value.ToShortDateString, CDbl(txttotalamount.Text.Trim), 0, "SER" & txtCmpNo.Text.Trim, txtcustname.Text.Trim.ToUpper & "-" & "Service Charge", txtfyear.Text.Trim, con1, trans)

            End If
            ' The complaint register and the printable complaint are updated from the selected
            ' grid row before commit.
            hp2 = se.updatecomplaintregister1(txtcno.Text.Trim, txtmeslno.Text.Trim, con1, trans)
            cr.updateprintcomplaint(dgviewspare.CurrentRow.Cells("colCust").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("coladdress").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colplace").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colphone").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("cxolComapny").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colModel").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colslno").Value.ToString.Trim, CDbl(txtservicecharge.Text.Trim), dtppDate.Value.ToShortDateString, Val(txtsparecost.Text), Val(txtIncentive.Text), con1, trans)
            trans.Commit()
            con1.Close()
            Catch ex As Exception
                ' A finished transaction no longer has a connection, so rollback runs only when
                ' trans is still live. The exception is then rethrown to the caller.
                If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
                Throw
            Finally
                ' Runs on every exit from the Try, including the early Exit Sub, so the connection
                ' always ends closed.
                con1.Close()
            End Try
            Dim localconstr As String
            localconstr = ""
            ' With a non-empty connection string, the background worker is started unless it is
            ' already running, and no completion message is shown. Otherwise the user gets the
            ' completion message here.
            localconstr = con.getconnstr()
            If localconstr <> "" Then
                ProgressBackgroundForOnline1.ProgressBar1.Value = 0
                If Not ProgressBackgroundForOnline1.BackgroundWorker1.IsBusy Then ProgressBackgroundForOnline1.BackgroundWorker1.RunWorkerAsync()
            Else

                MsgBox("The work has been completed ", MsgBoxStyle.Information, "Completed")
            End If


            ' The form is cleared and assignwork_Load is run again with the original sender and
            ' arguments.
            clear()


            assignwork_Load(sender, e)
        End If

    End Sub




End Class
