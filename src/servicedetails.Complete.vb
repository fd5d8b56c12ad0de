' Completes a service job from the form's customer, amount and machine-grid inputs, writing
' everything in one database transaction on con1. It validates the input, then reduces spare stock
' and records spares, stamp details, customer history, service master rows and missing customer
' records for each machine row. Last, it posts the charge as an other-expense entry, to cash in
' hand and as a cash transaction before committing. Most stages run only when the result code of
' the stage before them is 1, and GoTo jumps skip the spare or stamp stages when they do not
' apply. Machine rows without an ID receive IDs counted up from the one generated at the start.
Imports System.Data.SqlClient

Partial Public Class servicedetails
   Inherits System.Windows.Forms.Form

   Private Sub bntcompleted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntcompleted.Click
      Try

         ' The generated number gets an "M" prefix on the label, and later stages strip that
         ' prefix again to count upward from it for machines that have no ID yet.
         lblMachineID.Text = GenerateMachineID()
         lblMachineID.Text = "M" & lblMachineID.Text
         ' This check and the customer lookup below run after the machine ID is generated and
         ' before any form validation, so an early exit still leaves the label updated.
         If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
         End If
         Dim membershipupdate As Integer
         Dim i As String
         Dim a, b As String
         Dim oldservicecharge As String

         Dim newamc As String
         Dim j, k, n, o, p, q As Integer
         Dim verifiedstatus As String
         Dim RemoveNewCount As Integer
         Dim RemoveNewCountCompny As Integer
         Dim historycount, mastercount, custcount As Integer
         Dim stamprow, historyrow, custrow As Integer
         Dim sval As Integer

         Dim cmpnnum As Integer
         Dim totalamount As Double = 0
         Dim updateverification As Integer
         Dim updatestamp As Integer
         Dim ismlatexist As Integer
         Dim mlatid As Integer
         Dim slnostatus As String

         Dim dt As New DataTable
         Dim cashstatus As Integer
         Dim updatecomplaint As Integer
         Dim rec As Integer

         dt.Rows.Clear()
         dt = GetCustID(txtcustname.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper)

         If dt.Rows.Count > 0 Then
            ' All three values come from the first column of the first row returned for the
            ' customer name and place. When that value is null or no row is found, b falls back to
            ' "-" and the other two fall back to "0". They are later passed unchanged to the
            ' customer insert.
            b = IIf(Not (IsDBNull(dt.Rows(0).Item(0))), dt.Rows(0).Item(0), "-")
            oldservicecharge = IIf(Not (IsDBNull(dt.Rows(0).Item(0))), dt.Rows(0).Item(0), "0")
            a = IIf(Not (IsDBNull(dt.Rows(0).Item(0))), dt.Rows(0).Item(0), "0")
         Else
            b = "-"
            oldservicecharge = "0"
            a = "0"
         End If

         If txtcustname.Text.Trim = "" Then
            MsgBox("please select customer ", MsgBoxStyle.Information, "Customer")
            txtcustname.Focus()
            Exit Sub
         End If
         If txtPlace.Text.Trim = "" Then
            MsgBox("please select customer place ", MsgBoxStyle.Information, "Place")
            txtPlace.Focus()
            Exit Sub
         End If
         If rb1.Checked = False And rb2.Checked = False Then
            MsgBox("Please choose service type", MsgBoxStyle.Information, "Service Type")
            Exit Sub
         End If

         If txttotalamount.Text.Trim = "" Or Not IsNumeric(txttotalamount.Text) Then
            MsgBox("Please enter total amount", MsgBoxStyle.Information, "Total Amount")
            txttotalamount.Clear()
            txttotalamount.Focus()
            Exit Sub
         End If

         If txtservicecharge.Text.Trim = "" Or Not IsNumeric(txtservicecharge.Text) Then
            MsgBox("Please enter service charge", MsgBoxStyle.Information, "Service charge")
            txtservicecharge.Clear()
            txtservicecharge.Focus()
            Exit Sub
         End If


         ' A Yes on rbyes sets verifiedstatus to "yes", which is the branch that consumes spares,
         ' so that branch requires spare cost and spare rows.
         If rbyes.Checked = True And txtsparecost.Text.Trim = "" Then
            MsgBox("Please enter Spare Cost", MsgBoxStyle.Information, "Service charge")
            txtsparecost.Clear()
            txtsparecost.Focus()
            Exit Sub
         End If
         If Not IsNumeric(txtverification.Text) Then
            MsgBox("Please enter verification cost", MsgBoxStyle.Information, "Service charge")
            txtverification.Text = 0
            txtverification.Focus()
            Exit Sub
         End If
         ' The spares grid is treated as empty when it has exactly one row, matching the loops
         ' below that stop at Rows.Count - 2 and skip the last row.
         If rbyes.Checked = True And dgviewspares.Rows.Count = 1 Then
            MsgBox("You are not added the spares details")
            Exit Sub
         End If
         If txtIncentive.Visible = True And Not IsNumeric(txtIncentive.Text) Then
            MsgBox("Enter the Incentive", MsgBoxStyle.Information)
            txtIncentive.Focus()
            Exit Sub
         End If
         If rb1.Checked = True Then
            newamc = rb1.Text
         ElseIf rb2.Checked = True Then
            newamc = rb2.Text
         End If
         If rbyes.Checked = True Then
            verifiedstatus = "yes"
         Else
            verifiedstatus = "no"
         End If
         If rbyes1.Checked = True Then 'new machine
            slnostatus = "yes"
         Else
            slnostatus = "no"
         End If
         ' For each machine row marked as having a spare AMC, and only while spare cost is
         ' read-only and spares are entered, the user is asked about it. Answering No stops asking
         ' and keeps the computed cost. Answering Yes unlocks the spare cost box and returns so
         ' the user can type a value.
         For RemoveNewCount = 0 To dgviewspare.Rows.Count - 1
            If txtsparecost.ReadOnly = True And dgviewspares.Rows.Count <> 1 And dgviewspare.Rows(RemoveNewCount).Cells("colwithspare").Value = "Yes" Then
               If MsgBox("Spare amc exits in (" & dgviewspare.Rows(RemoveNewCount).Cells("cxolComapny").Value & "-" & dgviewspare.Rows(RemoveNewCount).Cells("colModel").Value & "-" & dgviewspare.Rows(RemoveNewCount).Cells("colslno").Value & ") machine. Do you want to change spare cost?", MsgBoxStyle.YesNo) = vbNo Then
                  Exit For
               Else
                  txtsparecost.ReadOnly = False
                  txtsparecost.Focus()
                  Exit Sub
               End If
            End If
         Next
         Try
            If con1.State = ConnectionState.Closed Then
               con1.Open()
            End If
            trans = con1.BeginTransaction
            ' When the company's cash state check returns 0, the state is changed inside the same
            ' transaction before any job data is written.
            cashstatus = cash.checkcashstate(com.fetch_companyTrans(con1, trans), con1, trans)
            If cashstatus = 0 Then
               cash.changecashstate(com.fetch_companyTrans(con1, trans), con1, trans)
            End If
            ' Spare cost is the sum of column 6 over every real spare row, for example 150 and 250
            ' give 400. If the user unlocked txtsparecost and typed 300, the next step replaces
            ' the sum with 300.
            For sval = 0 To dgviewspares.Rows.Count - 2
               totalamount = totalamount + dgviewspares.Rows(sval).Cells(6).Value
            Next

            If txtsparecost.ReadOnly = False Then
               totalamount = Val(txtsparecost.Text)
            End If

            ' The LMO/region/panchayath combination is added when no match exists. Otherwise
            ' mlatid is set to 1.
            ismlatexist = se1.checklmoexiststrans(txtpanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, con1, trans)
            If ismlatexist = 0 Then
               mlatid = lmo.AddLmoTrans(lmo.NEWLmo, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtpanchayath.Text.Trim.ToUpper, "", "", con1, trans)
            Else
               mlatid = 1
            End If
            ' The service details row is found by the receipt number in the first machine row and
            ' updated with the charges and verified flag. A result other than 1 skips every gated
            ' stage, so the job ends in the "failed" rollback.
            n = updateservicedetails1(Val(txtservicecharge.Text), newamc, verifiedstatus, totalamount, Val(txttotalamount.Text), dgviewspare.Rows(0).Cells("colRctNo").Value, txtverification.Text.Trim, "yes", con1, trans)

            If n = 1 Then

               ' When spares are used, stock is reduced first and the spare detail row is inserted
               ' only after its reduction succeeds. When no spares are used, control jumps
               ' straight to the stamp stage.
               If verifiedstatus = "yes" Then
                  For sval = 0 To dgviewspares.Rows.Count - 2
                     ' Column 5 of the spare row is passed to the stock reduction along with
                     ' category, subcategory, spare, batch code and engineer.
                     q = sp.reducestockService(dgviewspares.Rows(sval).Cells("colCategory").Value, dgviewspares.Rows(sval).Cells("colSubCategory").Value, dgviewspares.Rows(sval).Cells("colSpare").Value.ToString, dgviewspares.Rows(sval).Cells(5).Value, dgviewspares.Rows(sval).Cells("colBatchcode").Value, lblEngg.Text.Trim, con1, trans)
                     If q <= 0 Then Exit For

                     j = insertsparedetails(dgviewspares.Rows(sval).Cells("colcode").Value.ToString, dgviewspares.Rows(sval).Cells("colSpare").Value.ToString, dgviewspares.Rows(sval).Cells("colqty").Value, dgviewspares.Rows(sval).Cells("colup").Value, dgviewspares.Rows(sval).Cells("coltax").Value, dgviewspares.Rows(sval).Cells("coltamt").Value, dgviewspares.Rows(sval).Cells("colBatchcode").Value, txtCmpNo.Text.Trim, dgviewspares.Rows(sval).Cells("colCategory").Value, dgviewspares.Rows(sval).Cells("colSubCategory").Value, con1, trans)
                  Next
               Else
                  GoTo nospareusedservice
               End If
            End If

            ' q holds the result of the last reduceStockService call in the loop, which stops at
            ' the first spare whose stock reduction fails.
            If q > 0 Then
nospareusedservice:
               ' Stamp details are written only when rbyes1 is checked. Otherwise control jumps
               ' past them to the history stage.
               If rbyes1.Checked = True Then
                  For stamprow = 0 To dgviewspare.Rows.Count - 1
                     ' An empty colMachineID marks a new machine. Each of the four per-machine
                     ' loops keeps its own counter from zero, so the nth new row gets the same ID
                     ' in every table. With a label of "M105", the first new row is "M106" and the
                     ' second is "M107". Remove(0, 1) strips the "M", and adding the counter turns
                     ' the digits into a number.
                     If dgviewspare.Rows(stamprow).Cells("colMachineID").Value = "" Then

                        'entering stamp details
                        o = se.insertstampdetails(dgviewspare.Rows(stamprow).Cells(9).Value, dgviewspare.Rows(stamprow).Cells(10).Value, dgviewspare.Rows(stamprow).Cells(11).Value, txtcapacity.Text.Trim.ToUpper, dtpstamp.Value.ToShortDateString, txtpanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtcustname.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, txtStampingQuarter.Text.Trim, "M" & Val(lblMachineID.Text.Remove(0, 1) + RemoveNewCountCompny + 1), con1, trans)
                        RemoveNewCountCompny = RemoveNewCountCompny + 1
                     Else
                        ' Existing machines keep the ID already shown in the grid.
                        o = se.insertstampdetails(dgviewspare.Rows(stamprow).Cells(9).Value, dgviewspare.Rows(stamprow).Cells(10).Value, dgviewspare.Rows(stamprow).Cells(11).Value, txtcapacity.Text.Trim.ToUpper, dtpstamp.Value.ToShortDateString, txtpanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtcustname.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, txtStampingQuarter.Text.Trim, dgviewspare.Rows(stamprow).Cells("colMachineID").Value, con1, trans)
                     End If
                  Next
               Else
                  GoTo nomlmidentry
               End If
            End If

            ' o holds only the result of the last row's stamp insert.
            If o = 1 Then
               'entering customer history
nomlmidentry:
               ' One history row is inserted per machine, tagged with "cm" plus the complaint
               ' number and the total amount.
               For historyrow = 0 To dgviewspare.Rows.Count - 1
                  If dgviewspare.Rows(historyrow).Cells("colMachineID").Value = "" Then
                     k = ch.insertservicedetails(dgviewspare.Rows(historyrow).Cells("cxolComapny").Value, dgviewspare.Rows(historyrow).Cells("colModel").Value, dgviewspare.Rows(historyrow).Cells("colslno").Value, dtppDate.Value.ToShortDateString, txtcomplaint.Text.Trim, dgviewspare.Rows(historyrow).Cells("colsname").Value, dtppDate.Value.ToShortDateString, Val(txttotalamount.Text.Trim), "cm" & txtCmpNo.Text.Trim, "M" & Val(lblMachineID.Text.Remove(0, 1) + historycount + 1), con1, trans)
                     historycount = historycount + 1
                  Else
                     k = ch.insertservicedetails(dgviewspare.Rows(historyrow).Cells("cxolComapny").Value, dgviewspare.Rows(historyrow).Cells("colModel").Value, dgviewspare.Rows(historyrow).Cells("colslno").Value, dtppDate.Value.ToShortDateString, txtcomplaint.Text.Trim, dgviewspare.Rows(historyrow).Cells("colsname").Value, dtppDate.Value.ToShortDateString, Val(txttotalamount.Text.Trim), "cm" & txtCmpNo.Text.Trim, dgviewspare.Rows(historyrow).Cells("colMachineID").Value, con1, trans)
                  End If
               Next
            End If


            'Inserting the service details in servicemaster table 
            For cmpnnum = 0 To dgviewspare.Rows.Count - 1
               ' A service master row is written for every machine row whatever the earlier
               ' results were. After each new-machine row, UpdateMachineID is called.
               If dgviewspare.Rows(cmpnnum).Cells("colMachineID").Value = "" Then

                  rec = insertsevicemaster(txtCmpNo.Text.Trim.ToUpper, dgviewspare.Rows(cmpnnum).Cells("colsname").Value, txtcustname.Text.Trim.ToUpper, dgviewspare.Rows(cmpnnum).Cells("coladdress").Value, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, txtcomplaint.Text.Trim.ToUpper, newamc, verifiedstatus, txtservicecharge.Text.Trim, txtverification.Text.Trim, Val(txtsparecost.Text.Trim), txttotalamount.Text.Trim, dtppDate.Text.Trim, txtStampingQuarter.Text.Trim, txtcapacity.Text.Trim, txtpanchayath.Text.Trim, txtlmo.Text.Trim, txtlmoregion.Text.Trim, dgviewspare.Rows(cmpnnum).Cells("cxolComapny").Value, dgviewspare.Rows(cmpnnum).Cells("colModel").Value, dgviewspare.Rows(cmpnnum).Cells("colslno").Value, slnostatus, dgviewspare.Rows(cmpnnum).Cells("colserviceno").Value, Val(txtIncentive.Text), "M" & Val(lblMachineID.Text.Remove(0, 1) + mastercount + 1))
                  mastercount = mastercount + 1
                  UpdateMachineID()
               Else
                  rec = insertsevicemaster(txtCmpNo.Text.Trim.ToUpper, dgviewspare.Rows(cmpnnum).Cells("colsname").Value, txtcustname.Text.Trim.ToUpper, dgviewspare.Rows(cmpnnum).Cells("coladdress").Value, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, txtcomplaint.Text.Trim.ToUpper, newamc, verifiedstatus, txtservicecharge.Text.Trim, txtverification.Text.Trim, Val(txtsparecost.Text.Trim), txttotalamount.Text.Trim, dtppDate.Text.Trim, txtStampingQuarter.Text.Trim, txtcapacity.Text.Trim, txtpanchayath.Text.Trim, txtlmo.Text.Trim, txtlmoregion.Text.Trim, dgviewspare.Rows(cmpnnum).Cells("cxolComapny").Value, dgviewspare.Rows(cmpnnum).Cells("colModel").Value, dgviewspare.Rows(cmpnnum).Cells("colslno").Value, slnostatus, dgviewspare.Rows(cmpnnum).Cells("colserviceno").Value, Val(txtIncentive.Text), dgviewspare.Rows(cmpnnum).Cells("colMachineID").Value)

               End If
            Next
            ' k holds only the result of the last history insert. A value other than 1 leaves p at
            ' 0, which leads to the rollback below.
            If k = 1 Then
               For custrow = 0 To dgviewspare.Rows.Count - 1
                  ' Machines whose company, model and serial number already exist as a customer
                  ' record are counted as successes without inserting. The loop stops at the first
                  ' insert that does not return 1.
                  i = checkduplicatecustomer(dgviewspare.Rows(custrow).Cells("cxolComapny").Value, dgviewspare.Rows(custrow).Cells("colModel").Value, dgviewspare.Rows(custrow).Cells("colslno").Value, con1, trans)
                  If i <> "exist" Then

                     If dgviewspare.Rows(custrow).Cells("colMachineID").Value = "" Then
                        p = insertcustomerrecordsService(txtcustname.Text.Trim.ToUpper, txtcustaddress.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim.ToUpper, oldservicecharge, a, dgviewspare.Rows(custrow).Cells("cxolComapny").Value, dgviewspare.Rows(custrow).Cells("colModel").Value, dgviewspare.Rows(custrow).Cells("colslno").Value, "Service", dgviewspare.Rows(custrow).Cells("coladdress").Value, "0", "-", txtPlace.Text.Trim, txtphone.Text.Trim, "-", lblEngg.Text.Trim, b, "M" & Val(lblMachineID.Text.Remove(0, 1) + custcount + 1), con1, trans)
                        custcount = custcount + 1
                     Else
                        p = insertcustomerrecordsService(txtcustname.Text.Trim.ToUpper, txtcustaddress.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim.ToUpper, oldservicecharge, a, dgviewspare.Rows(custrow).Cells("cxolComapny").Value, dgviewspare.Rows(custrow).Cells("colModel").Value, dgviewspare.Rows(custrow).Cells("colslno").Value, "Service", dgviewspare.Rows(custrow).Cells("coladdress").Value, "0", "-", txtPlace.Text.Trim, txtphone.Text.Trim, "-", lblEngg.Text.Trim, b, dgviewspare.Rows(custrow).Cells("colMachineID").Value, con1, trans)
                     End If
                  Else
                     p = 1
                  End If
                  If p <> 1 Then Exit For
               Next
            End If
            If p = 1 Then
               ' The service charge is booked as a credit expense under "cm" plus the complaint
               ' number, using a freshly generated id with a "ca" prefix.
               n = oe.insertotherexpenseswithidduplicate("cm" & txtCmpNo.Text.Trim, dtppDate.Value.ToShortDateString, Val(txttotalamount.Text.Trim), txtcustname.Text.Trim.ToUpper & "-Service Charge by cash", "Credit", "Amc", 0, "ca" & generate_otherexp_Id(), txtfyear.Text.Trim, con1, trans)
               ' This re-check uses com.fetch_company rather than the transactional fetch. A
               ' result of 0 makes the user do the cash-in-hand entry first and discards the whole
               ' job.
               cashstatus = cash.cashstatuscheck(com.fetch_company, con1, trans)
               If cashstatus = 0 Then
                  MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                  trans.Rollback()
                  con1.Close()
                  Exit Sub
               End If
               ' The total amount is added to cash in hand and logged as a cash transaction
               ' referenced by "SER" plus the complaint number.
               cash.addcashinhand(com.fetch_companyTrans(con1, trans), Val(txttotalamount.Text), con1, trans)
               cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtppDate.Value.ToShortDateString, txttotalamount.Text.Trim, 0, "SER" & txtCmpNo.Text.Trim, txtcustname.Text.Trim.ToUpper & "-Service Charge", txtfyear.Text.Trim, con1, trans)
               updatecomplaint = se.updatecomplaintregisterNew(txtcno.Text.Trim, txtmeslno.Text.Trim, con1, trans)

               ' Only the grid's current row feeds the printable complaint update, even when
               ' several machines were serviced.
               cr.updateprintcomplaint(dgviewspare.CurrentRow.Cells("colCust").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("coladdress").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colplace").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colphone").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("cxolComapny").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colModel").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colslno").Value.ToString.Trim, txtservicecharge.Text.Trim, dtppDate.Value.ToShortDateString, Val(txtsparecost.Text), Val(txtIncentive.Text), con1, trans)
               trans.Commit()
               con1.Close()
               Dim exp As String = ""
               ' A non-empty connection string starts the progress form's background worker when
               ' it is idle, instead of showing the completion message.
               exp = con.getconnstr
               If exp <> "" Then
                  ProgressBackgroundForOnline1.ProgressBar1.Value = 0
                  If Not ProgressBackgroundForOnline1.BackgroundWorker1.IsBusy Then ProgressBackgroundForOnline1.BackgroundWorker1.RunWorkerAsync()
               Else
                  MsgBox("The work has been completed ", MsgBoxStyle.Information, "Completed")
               End If
               ' After commit, the form is cleared and its load handler is re-run so the work list
               ' reloads.
               clear()
               assignwork_Load(sender, e)
            Else
               ' Reached when a customer insert failed or an earlier stage left p at 0. All
               ' transactional work is rolled back.
               MsgBox("failed")
               trans.Rollback()

               con1.Close()
            End If
         Catch ex As Exception
            ' Any exception inside the transaction rolls back all inserts and stock changes made
            ' so far, unless it was already committed.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
            ' The connection is closed on failure so the next attempt reopens it and starts a
            ' fresh transaction.
            con1.Close()
            MsgBox("failed!..Try Again")
         End Try


      Catch sqlex As SqlException
         ' The inner handler catches every exception raised inside the transaction, so this
         ' handler only sees SqlExceptions from earlier calls such as machine ID generation or the
         ' customer lookup.
         Me.Close()
         login.Show()
      End Try
   End Sub
End Class
