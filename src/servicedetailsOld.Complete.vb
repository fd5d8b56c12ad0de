' Completes a service job from the form: the click handler checks the user's add right, validates
' the entered fields, then writes the job's records in one database transaction on con1. Within
' it, the service details update gates the spare stock reductions and spare rows, which gate the
' stamping and customer-history inserts, which gate the customer record, expense, cash and
' complaint-register writes. The transaction is committed only when that chain reaches its end;
' otherwise it is rolled back. The machine in the selected dgviewspare row keeps its existing
' machine ID or gets a newly generated one. After a commit, if an online connection string exists,
' the newest rows of several tables are queued for a background worker to copy, and the form is
' cleared and reloaded.
Partial Public Class servicedetailsOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each Integer status below (sdid, sp1, sprid, x, chid, ch1) starts at 0 and becomes 1 or
    ''' positive only through a successful step, so a skipped or failed step leaves the next gate
    ''' closed.
    ''' </summary>
    Private Sub bntcompleted_Click(sender As Object, e As EventArgs) Handles bntcompleted.Click
        Dim sdid As Integer
        Dim sp1 As Integer
        Dim ch1 As Integer
        Dim oe1 As Integer
        Dim cq As String
        Dim cid As String
        Dim x As Integer
        Dim sid As Integer
        Dim sprid As Integer
        Dim chid As Integer
        Dim spdid As Integer
        Dim smid As Integer
        Dim hs As String
        Dim cregid As Integer
        Dim cashst As Integer
        Dim totalcost As Double
        Dim lmoid As Integer
        Dim lmco As Integer
        Dim scheck As String
        'Checking the rights of the Logged in User 
        Try


            If User.Right_To_Add_Trn = False Then
                MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
                Exit Sub
            End If
            totalcost = 0

            ' A new machine ID is generated on every click, before any input is checked. It is
            ' used only when FetchMachineID finds no ID for the selected row's company, model and
            ' colslno values.
            lblMachineID.Text = "M" & GenerateMachineID()
            lblOldMachineId.Text = ""
            lblOldMachineId.Text = FetchMachineID(dgviewspare.CurrentRow.Cells("cxolComapny").Value, dgviewspare.CurrentRow.Cells("colModel").Value, dgviewspare.CurrentRow.Cells("colslno").Value)

            ' The chosen ID goes into the grid cell that the later inserts read, so the stamping,
            ' customer-history, service-master and customer records all carry the same ID. The
            ' cell is changed even if a check below then stops the save.
            If lblOldMachineId.Text = "" Then
                dgviewspare.CurrentRow.Cells("colMachineID").Value = lblMachineID.Text
            Else
                dgviewspare.CurrentRow.Cells("colMachineID").Value = lblOldMachineId.Text
            End If

            ' The checks run in order and only the first failing one shows a message. Nothing is
            ' written to the database unless every check passes.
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
            ElseIf rbyes.Checked = True And txtsparecost.Text.Trim = "" Then
                MsgBox("Please enter Spare Cost", MsgBoxStyle.Information, "Service charge")
                txtsparecost.Clear()
                txtsparecost.Focus()
            ElseIf txtverification.Text.Trim = "" Or IsNumeric(txtverification.Text) = False Then
                MsgBox("Please enter verification fee", MsgBoxStyle.Information, "")
                txtverification.Clear()
                txtverification.Focus()
            ElseIf rbyes.Checked = True And dgviewspares.Rows.Count = 1 Then
                MsgBox("You are not added the spares details")
            ElseIf txtIncentive.Visible = True And IsNumeric(txtIncentive.Text) = False Then
                MsgBox("Enter the Incentive", MsgBoxStyle.Information)
                txtIncentive.Focus()
            ElseIf txtComplaintRegno.Text.Trim = "" Then
                MsgBox("Enter the complaint number", MsgBoxStyle.Information)
            Else
                'rb buttons 
                If rb1.Checked = True Then
                    cq = rb1.Text
                ElseIf rb2.Checked = True Then
                    cq = rb2.Text
                End If

                ' hs and scheck become the "yes"/"no" strings the later calls receive. hs also
                ' decides whether spare stock is reduced and spare rows are written.
                If rbyes.Checked = True Then
                    hs = "yes"
                Else
                    hs = "no"
                End If

                If rbyes1.Checked = True Then
                    scheck = "yes"
                Else
                    scheck = "no"
                End If

                ' con1 and trans are fields shared with the rest of the class. The calls below
                ' that take them as arguments run inside this one transaction.
                If con1.State = ConnectionState.Closed Then
                    con1.Open()
                End If

                trans = con1.BeginTransaction
                ' If the company's cash state is 0, changecashstate switches it before any job
                ' record is written.
                cashst = cash.checkcashstate(com.fetch_companyTrans(con1, trans), con1, trans)


                If cashst = 0 Then
                    cash.changecashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                End If
                ' Sums column 6 of each spare row into totalcost. For example, two spares of 150
                ' and 50 plus the last row give a count of 3, so sid runs 0 to 1 and the total is
                ' 200.
                For sid = 0 To dgviewspares.Rows.Count - 2
                    totalcost = totalcost + dgviewspares.Rows(sid).Cells(6).Value
                Next
                lmoid = se1.checklmoexiststrans(txtpanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, con1, trans)

                ' If the lookup returns 0 for this panchayath, LMO and region triple, a new LMO
                ' master row is added before the service details are updated.
                If lmoid = 0 Then
                    'inserting lmomaster
                    lmco = lmo.AddLmoTrans(lmo.NEWLmo, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtpanchayath.Text.Trim.ToUpper, "", "", con1, trans)
                End If

                sdid = se.updateservicedetails1(Val(txtservicecharge.Text), cq, hs, totalcost, Val(txttotalamount.Text), lblsno.Text.Trim, Val(txtverification.Text.Trim), "yes", con1, trans)
                ' Only a return of exactly 1 opens the rest of the chain. Any other value leaves
                ' sprid and chid at 0, which ends in a rollback and the "failed" message.
                If sdid = 1 Then
                    sp1 = 1
                End If
                If sp1 = 1 Then


                    If hs = "yes" Then
                        'sparedetails
                        For sid = 0 To dgviewspares.Rows.Count - 2
                            ' The loop stops at the first row whose stock reduction fails, so the
                            ' check after this loop sees that failure.
                            sprid = sp.reducestockService(dgviewspares.Rows(sid).Cells("colCategory").Value, dgviewspares.Rows(sid).Cells("colSubCategory").Value, dgviewspares.Rows(sid).Cells("colSpare").Value.ToString, dgviewspares.Rows(sid).Cells(5).Value, dgviewspares.Rows(sid).Cells("colBatchcode").Value, lblEngg.Text.Trim, con1, trans)
                            If sprid <= 0 Then Exit For
                            ''sparedetails
                            spdid = insertsparedetails(dgviewspares.Rows(sid).Cells("colcode").Value.ToString, dgviewspares.Rows(sid).Cells("colSpare").Value.ToString, dgviewspares.Rows(sid).Cells("colqty").Value, dgviewspares.Rows(sid).Cells("colup").Value, dgviewspares.Rows(sid).Cells("coltax").Value, dgviewspares.Rows(sid).Cells("coltamt").Value, dgviewspares.Rows(sid).Cells("colBatchcode").Value, txtComplaintRegno.Text.Trim, dgviewspares.Rows(sid).Cells("colCategory").Value, dgviewspares.Rows(sid).Cells("colSubCategory").Value, con1, trans)
                        Next

                    End If

                    ' sprid is still positive here only if every spare row's stock reduction
                    ' succeeded. With hs = "no" the spare step is skipped and this gate opens on
                    ' its own.
                    If sprid > 0 Or hs = "no" Then
                        'machine_histoy
                        If rbyes1.Checked = True Then
                            ' Stamping details are written only when rbyes1 is checked. In that
                            ' case only a return of 1 lets the customer-history insert run.
                            x = se.insertstampdetails(dgviewspare.CurrentRow.Cells("cxolComapny").Value, dgviewspare.CurrentRow.Cells("colModel").Value, dgviewspare.CurrentRow.Cells("colslno").Value, txtcapacity.Text.Trim.ToUpper, dtpstamp.Value.ToShortDateString, txtpanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtcustname.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, txtStampingQuarter.Text.Trim, dgviewspare.CurrentRow.Cells("colMachineID").Value, con1, trans)

                        End If

                        'end stamp design
                        If rbyes1.Checked = False Or x = 1 Then
                            'Customer History
                            chid = ch.insertservicedetails(dgviewspare.CurrentRow.Cells("cxolComapny").Value, dgviewspare.CurrentRow.Cells("colModel").Value, dgviewspare.CurrentRow.Cells("colslno").Value, dtppDate.Value.ToShortDateString, txtcomplaint.Text.Trim, dgviewspare.CurrentRow.Cells("colsname").Value, dtppDate.Value.ToShortDateString, Val(txttotalamount.Text.Trim), "cm" & txtComplaintRegno.Text.Trim, dgviewspare.CurrentRow.Cells("colMachineID").Value, con1, trans)
                        End If
                    End If
                End If

                'engineer history

                If lblOldMachineId.Text = "" Then
                    ' The service master row is written whether or not the chain above succeeded.
                    ' UpdateMachineID runs only in this branch, where the newly generated ID was
                    ' used.
                    smid = insertsevicemaster(txtComplaintRegno.Text.Trim, dgviewspare.CurrentRow.Cells("colsname").Value, txtcustname.Text.Trim, dgviewspare.CurrentRow.Cells("coladdress").Value, txtPlace.Text.Trim, txtphone.Text.Trim, txtcomplaint.Text.Trim, cq, hs, Val(txtservicecharge.Text.Trim), Val(txtverification.Text.Trim), Val(txtsparecost.Text.Trim), CDbl(txttotalamount.Text.Trim), CDate(dtpstamp.Text.Trim), txtStampingQuarter.Text.Trim, txtcapacity.Text.Trim, txtpanchayath.Text.Trim, txtlmo.Text.Trim, txtlmoregion.Text.Trim, dgviewspare.CurrentRow.Cells("cxolComapny").Value, dgviewspare.CurrentRow.Cells("colModel").Value, dgviewspare.CurrentRow.Cells("colslno").Value, scheck, dgviewspare.CurrentRow.Cells("colserviceno").Value, Val(txtIncentive.Text), dgviewspare.CurrentRow.Cells("colMachineID").Value)

                    UpdateMachineID()
                Else
                    smid = insertsevicemaster(txtComplaintRegno.Text.Trim, dgviewspare.CurrentRow.Cells("colsname").Value, txtcustname.Text.Trim, dgviewspare.CurrentRow.Cells("coladdress").Value, txtPlace.Text.Trim, txtphone.Text.Trim, txtcomplaint.Text.Trim, cq, hs, Val(txtservicecharge.Text.Trim), Val(txtverification.Text.Trim), Val(txtsparecost.Text.Trim), CDbl(txttotalamount.Text.Trim), CDate(dtpstamp.Text.Trim), txtStampingQuarter.Text.Trim, txtcapacity.Text.Trim, txtpanchayath.Text.Trim, txtlmo.Text.Trim, txtlmoregion.Text.Trim, dgviewspare.CurrentRow.Cells("cxolComapny").Value, dgviewspare.CurrentRow.Cells("colModel").Value, dgviewspare.CurrentRow.Cells("colslno").Value, scheck, dgviewspare.CurrentRow.Cells("colserviceno").Value, Val(txtIncentive.Text), dgviewspare.CurrentRow.Cells("colMachineID").Value)
                End If

                ' A chid other than 1 leaves ch1 at 0, which sends the job to the rollback branch.
                If chid = 1 Then
                    ' checks if there is a duplicate entry in the custome history table------------------except related to services
                    cid = checkduplicatecustomer(dgviewspare.CurrentRow.Cells("cxolComapny").Value, dgviewspare.CurrentRow.Cells("colModel").Value, dgviewspare.CurrentRow.Cells("colslno").Value, con1, trans)
                    ' If checkduplicatecustomer reports "exist" for this company, model and
                    ' colslno, no customer record is added and ch1 is set to 1 directly.
                    If cid <> "exist" Then
                        ch1 = se1.insertcustomerrecordsService(txtcustname.Text.Trim.ToUpper, txtcustaddress.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim.ToUpper, 0, 0, dgviewspare.CurrentRow.Cells("cxolComapny").Value, dgviewspare.CurrentRow.Cells("colModel").Value, dgviewspare.CurrentRow.Cells("colslno").Value, "Service", dgviewspare.CurrentRow.Cells("coladdress").Value, "0", "-", txtPlace.Text.Trim, txtphone.Text.Trim, "-", lblEngg.Text.Trim, dgviewspare.CurrentRow.Cells("colMachineID").Value, con1, trans)
                    Else
                        ch1 = 1
                    End If
                End If
                If ch1 = 1 Then
                    ' The expense, cash-in-hand and cash transaction records all use the total
                    ' amount. The complaint number is prefixed "cm" here and "SER" in the cash
                    ' transaction.
                    oe1 = oe.insertotherexpenseswithidduplicate("cm" & txtComplaintRegno.Text.Trim, dtppDate.Value.ToShortDateString, Val(txttotalamount.Text.Trim), txtcustname.Text.Trim.ToUpper & "-Service Charge by cash", "Credit", "Amc", 0, "ca" & generate_otherexp_Id, txtfyear.Text.Trim, con1, trans)
                    ' This check uses com.fetch_company rather than the transactional lookup. A
                    ' state of 0 stops the job, rolls back every write so far and asks for the
                    ' cash-in-hand entry.
                    cashst = cash.cashstatuscheck(com.fetch_company, con1, trans)
                    If cashst = 0 Then
                        MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                        trans.Rollback()
                        con1.Close()
                        Exit Sub
                    End If
                    cash.addcashinhand(com.fetch_companyTrans(con1, trans), Val(txttotalamount.Text), con1, trans)
                    cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtppDate.Value.ToShortDateString, CDbl(txttotalamount.Text.Trim), 0, "SER" & txtComplaintRegno.Text.Trim, txtcustname.Text.Trim.ToUpper & "-Service Charge", txtfyear.Text.Trim, con1, trans)
                    cregid = se.updatecomplaintregister1(txtcno.Text.Trim, txtmeslno.Text.Trim, con1, trans)

                    cr.updateprintcomplaint(dgviewspare.CurrentRow.Cells("colCust").Value.ToString.Trim(), dgviewspare.CurrentRow.Cells("coladdress").Value.ToString.Trim(), dgviewspare.CurrentRow.Cells("colplace").Value.ToString.Trim(), dgviewspare.CurrentRow.Cells("colphone").Value.ToString.Trim(), dgviewspare.CurrentRow.Cells("cxolComapny").Value.ToString.Trim(), dgviewspare.CurrentRow.Cells("colModel").Value.ToString.Trim(), dgviewspare.CurrentRow.Cells("colslno").Value.ToString.Trim(), CDbl(txtservicecharge.Text.Trim), dtppDate.Value.ToShortDateString, Val(txtsparecost.Text), Val(txtIncentive.Text), con1, trans)

                    ' The commit comes only after every write in the chain. The online copy below
                    ' therefore reads rows that are already committed.
                    trans.Commit()
                    con1.Close()

                    'onlinecopy
                    Dim strconn As String
                    strconn = ""
                    strconn = con.getconnstr
                    ' If the connection string is empty, the online copy is skipped and the
                    ' completion message is shown instead.
                    If strconn <> "" Then
                        ProgressBackgroundForOnline1.Label5.Text = "Online Connection attained!.. removing started.."
                        ' Each copy but the spares' takes the row with the highest slno or id, on the
                        ' expectation that it is the row this job just wrote; the spares' copy takes
                        ' every spare row of this complaint number.
                        ProgressBackgroundForOnline1.onlinecopy("Complaint_records", " where slno=(Select MAX(Slno) from Complaint_records )")
                        ProgressBackgroundForOnline1.ProgressBar1.Value = 0

                        ProgressBackgroundForOnline1.onlinecopy("customer_records", " where slno=(Select MAX(Slno) from customer_records )")
                        ProgressBackgroundForOnline1.ProgressBar1.Value = 0

                        ProgressBackgroundForOnline1.onlinecopy("Eng_Stock", " Where id=(Select MAX(id) from Eng_Stock)")
                        ProgressBackgroundForOnline1.ProgressBar1.Value = 0

                        ProgressBackgroundForOnline1.onlinecopy("machine_history", " Where slno=(Select MAX(Slno) from machine_history)")
                        ProgressBackgroundForOnline1.ProgressBar1.Value = 0

                        ProgressBackgroundForOnline1.onlinecopy("Service_details", " Where slno=(Select MAX(Slno) from Service_details)")
                        ProgressBackgroundForOnline1.ProgressBar1.Value = 0

                        ProgressBackgroundForOnline1.onlinecopy("SERVICE_ENGINEER_DETAILS", " Where slno=(Select MAX(Slno) from SERVICE_ENGINEER_DETAILS)")
                        ProgressBackgroundForOnline1.ProgressBar1.Value = 0

                        ProgressBackgroundForOnline1.onlinecopy("ServiceMaster", " Where slno=(Select MAX(Slno) from ServiceMaster)")
                        ProgressBackgroundForOnline1.ProgressBar1.Value = 0

                        ' Spare rows are selected by receipt number. Single quotes in the
                        ' complaint number are doubled so it fits inside the SQL string literal.
                        ProgressBackgroundForOnline1.onlinecopy("SEVICESPARE_DETAILS", " Where receiptno='" & txtComplaintRegno.Text.Trim.Replace("'", "''") & "'")
                        ProgressBackgroundForOnline1.ProgressBar1.Value = 0

                        ' The queued copies are started on the worker only when it is idle. If it
                        ' is already busy, this call does not start it again.
                        If Not ProgressBackgroundForOnline1.BackgroundWorker1.IsBusy Then ProgressBackgroundForOnline1.BackgroundWorker1.RunWorkerAsync()

                    Else
                        MsgBox("The work has been completed ", MsgBoxStyle.Information, "Completed")
                    End If
                    ' Clearing and reloading run in both branches, after the connection has been
                    ' closed.
                    clear()
                    assignwork_Load(sender, e)

                Else
                    ' This branch is reached when any gate in the chain stayed closed, so every
                    ' write made in this transaction is undone.
                    trans.Rollback()
                    con1.Close()
                    MsgBox("failed")
                End If
            End If

        Catch ex As SqlClient.SqlException
            ' After Commit or Rollback, a SqlTransaction's Connection is Nothing, so this test
            ' prevents a second rollback. It also covers the case where trans was never started.
            ' Only SqlException is caught here; conversion errors from CDbl or CDate are not
            ' handled. After a SQL error, the form closes and the login form is shown.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Me.Close()
            login.Show()
        End Try
    End Sub
End Class
