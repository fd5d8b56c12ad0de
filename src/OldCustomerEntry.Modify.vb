' Saves edits made in the old-customer entry form. It checks the edited customer and machine
' fields, then rewrites the customer, stamping and machine-history records in one SQL transaction
' on con1. The fetch functions read rows or single values for the machine named by the company,
' model and serial fields. Each of them opens the shared connection only if it is closed, and
' closes it after the fill. In btnModify_Click, each step's row count gates the next step, and
' only a positive final count commits. The CustType value decides which steps really run and which
' are passed over by setting their count to 1.
Imports System.Data.SqlClient
Partial Public Class OldCustomerEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns every active (status 0) customer_records row that matches the brand, model and
    ''' serial currently typed in the form. An empty table means no active record matches.
    ''' </summary>
    Public Function fetchcustomerdetails() As DataTable
        Dim tb As New DataTable
        Dim da As New SqlDataAdapter("select address,tin,cst,slno,custid from customer_records where company=@company and model=@model and meslno=@slno and status=0", con.sqlcon())
        da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = cbocompany.Text.Trim()
        da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = cbomodel.Text.Trim()
        da.SelectCommand.Parameters.Add("@slno ", SqlDbType.VarChar, 200).Value = txtslnom.Text.Trim()
        ' The connection is opened only when closed, and closed right after the fill, so each
        ' fetch leaves it closed for the next caller.
        If con.sqlcon().State = ConnectionState.Closed Then con.sqlcon().Open()
        da.Fill(tb)
        con.sqlcon().Close()

        Return tb
    End Function
    ''' <summary>
    ''' Reads the certificate number from the first active stamping_details row for the form's
    ''' current machine. When several rows match, the one returned is whichever the server yields
    ''' first.
    ''' </summary>
    Public Function fetchcertificateno() As String
        Dim tb As New DataTable
        Dim da As New SqlDataAdapter("select certno from stamping_details where company=@company and model=@model and meslno=@slno and status=0", con.sqlcon())
        da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = cbocompany.Text.Trim()
        da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = cbomodel.Text.Trim()
        da.SelectCommand.Parameters.Add("@slno ", SqlDbType.VarChar, 200).Value = txtslnom.Text.Trim()
        If con.sqlcon().State = ConnectionState.Closed Then con.sqlcon().Open()
        da.Fill(tb)
        con.sqlcon().Close()
        ' Only the first row's first column is used, so the value returned is the certno of that
        ' row.
        If tb.Rows.Count > 0 Then
            Return tb.Rows(0).Item(0)
        End If
    End Function
    ''' <summary>
    ''' Same lookup as the certificate fetch, but for the stamp date of the form's current machine.
    ''' </summary>
    Public Function fetchStampingDate() As Date

        Dim tb As New DataTable
        Dim da As New SqlDataAdapter("select stampdate from stamping_details where company=@company and model=@model and meslno=@slno and status=0", con.sqlcon())
        da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = cbocompany.Text.Trim()
        da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = cbomodel.Text.Trim()
        da.SelectCommand.Parameters.Add("@slno ", SqlDbType.VarChar, 200).Value = txtslnom.Text.Trim()
        If con.sqlcon().State = ConnectionState.Closed Then con.sqlcon().Open()
        da.Fill(tb)
        con.sqlcon().Close()
        ' The stored stampdate goes back as a Date through implicit conversion from the row item.
        If tb.Rows.Count > 0 Then
            Return tb.Rows(0).Item(0)
        Else

            ' With no matching row, this fixed string is converted to a Date and returned, so
            ' callers get a date value even for an unstamped machine.
            Return "01-Jan-1999"
        End If
    End Function
    ''' <summary>
    ''' Returns the capacity stored in stamping_details for the form's current machine.
    ''' </summary>
    Public Function fetchCapasity() As String
        Dim tb As New DataTable
        Dim da As New SqlDataAdapter("select capacity    from stamping_details where company=@company and model=@model and meslno=@slno and status=0", con.sqlcon())
        da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = cbocompany.Text.Trim()
        da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = cbomodel.Text.Trim()
        da.SelectCommand.Parameters.Add("@slno ", SqlDbType.VarChar, 200).Value = txtslnom.Text.Trim()
        If con.sqlcon().State = ConnectionState.Closed Then con.sqlcon().Open()
        da.Fill(tb)
        con.sqlcon().Close()
        If tb.Rows.Count > 0 Then
            Return tb.Rows(0).Item(0)
        Else
            ' No active stamping row gives an empty string rather than a database value.
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Unlike the other fetches, the machine is passed in rather than read from the form, so it can
    ''' look up any machine. All matching active rows come back with their LMO, region, panchayath,
    ''' capacity, date and custid.
    ''' </summary>
    Public Function fetchLmoDetails(ByVal Company As String, ByVal Model As String, ByVal MEslno As String) As DataTable
        Dim tb As New DataTable
        Dim da As New SqlDataAdapter("select panchayath,lmo,lmoregion,capacity,stampdate,custid from stamping_details where company=@company and model=@model and meslno=@slno and status=0", con.sqlcon())
        da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = Company
        da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = Model
        da.SelectCommand.Parameters.Add("@slno ", SqlDbType.VarChar, 200).Value = MEslno
        If con.sqlcon().State = ConnectionState.Closed Then con.sqlcon().Open()
        da.Fill(tb)
        con.sqlcon().Close()
        Return tb
    End Function
    ''' <summary>
    ''' Runs the modify as three stages: permission and field checks, then pre-transaction lookups
    ''' and prompts, then the transactional rewrite. Any check that fails shows a message and leaves
    ''' with Exit Sub before con1 is opened.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Try
            ' Users without the modify-master right are stopped before any field is checked.
            If User.Right_To_Mod_Mst = False Then
                MsgBox("You have no right to Modify master", vbCritical)
                Exit Sub
            End If
            ' This ElseIf chain stops at the first empty field and puts focus there. The CustType
            ' branches below are reached only when every earlier test has passed.
            If txtcnamem.Text.Trim() = "" Then
                MsgBox("Enter the customer name")
                txtcnamem.Focus()
                Exit Sub
            ElseIf txtaddress.Text.Trim() = "" Then
                MsgBox("Enter the customer Address")
                txtaddress.Focus()
                Exit Sub
            ElseIf txtplace.Text.Trim() = "" Then
                MsgBox("Enter the customer Place")
                txtplace.Focus()
                Exit Sub
            ElseIf txtphone.Text.Trim() = "" Then
                MsgBox("Enter the customer Phone")
                txtphone.Focus()
                Exit Sub
            ElseIf txttin.Text.Trim() = "" Then
                MsgBox("Enter the customer Tin")
                txttin.Focus()
                Exit Sub
            ElseIf txtcst.Text.Trim() = "" Then
                MsgBox("Enter the customer Cst")
                txtcst.Focus()
                Exit Sub
            ElseIf cbocompany.Text.Trim() = "" Then
                MsgBox("Enter the Machine Brand")
                cbocompany.Focus()
                Exit Sub
            ElseIf cbomodel.Text.Trim() = "" Then
                MsgBox("Enter the Machine Model")
                cbomodel.Focus()
                Exit Sub
            ElseIf txtslnom.Text.Trim() = "" Then
                MsgBox("Enter the Machine Serial no.")
                txtslnom.Focus()
                Exit Sub
            ElseIf cbopanchayath.Text.Trim() = "" Then
                MsgBox("Enter the panjayath")
                cbopanchayath.Focus()
                Exit Sub
            ElseIf txtlmo.Text.Trim() = "" Then
                MsgBox("Enter the Machine lmo")
                txtlmo.Focus()
                Exit Sub
            ElseIf txtlmoregion.Text.Trim() = "" Then
                MsgBox("Enter the Machine Lmoregion")
                txtlmoregion.Focus()
                Exit Sub
            ElseIf txtcerno.Text.Trim() = "" Then
                MsgBox("Enter the certificate no")
                txtcerno.Focus()
                Exit Sub
            ElseIf (CDate(dtpStampDate.Text.Trim()) > Date.Today) Then
                MsgBox("The stamping Date can not exceed from current date")
                dtpStampDate.Text = Date.Today
                dtpStampDate.Focus()
                Exit Sub
            ElseIf (txtCustID.Text.Trim = "") Then
                MsgBox("Enter the customer ID")
                txtCustID.Focus()
                Exit Sub
            ElseIf ((txtCustID.Text.Trim <> "-") And (CustIDAlreadyExist())) Then
                MsgBox("This Customer ID Already Exist")
                txtCustID.Clear()
                txtCustID.Focus()
                Exit Sub

                ''Start               CHECK MACHINE IS ALREADY IN AMC OR IN SERVICE OR IN EXEL

            ElseIf CustType = "Amc" Or CustType = "Service" Or CustType = "Exel" Then


                ' For machines brought in from AMC, Service or Exel, the company, model and serial
                ' must match the original values held in the labels. Only customer-side fields may
                ' change for these types.
                If lblCom.Text.ToUpper.Trim <> cbocompany.Text.ToUpper.Trim Then
                    MsgBox("You can't change Company Name...! It Exist from " + CustType, MsgBoxStyle.Information)
                    Exit Sub
                End If

                If lblModel.Text.ToUpper.Trim <> cbomodel.Text.ToUpper.Trim Then
                    MsgBox("You can't change Model...! It Exist from " + CustType, MsgBoxStyle.Information)
                    Exit Sub
                End If

                If lblMeSlno.Text.ToUpper.Trim <> txtslnom.Text.ToUpper.Trim Then
                    MsgBox("You can't change MeslNo...! It Exist from " + CustType, MsgBoxStyle.Information)
                    Exit Sub
                End If
                If (txtCustID.Text.Trim <> "-") And (CustIDAlreadyExist()) Then
                    MsgBox("This Customer ID Already Exist")
                    txtCustID.Clear()
                    txtCustID.Focus()
                    Exit Sub
                End If
                ''***   "CUSTYPE" IS A PUBLIC VARIIABLE CONTAINING THE CUSTOMER TYPE FROM WHERE THE ENTRY IS CALLED

            ElseIf CustType = "Old customer" Or CustType = "New Customer" Then

                'CHECK MACHINE IS ALREADY IN AMC OR IN SERVICE OR IN EXEL

                If AmcExist() Then
                    MsgBox("Amc exist you can't Modify Machine Details", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' This repeats the CustType test of the outer branch, so the service check runs
                ' for the same two types as the AMC check.
                If CustType = "Old customer" Or CustType = "New Customer" Then
                    If ServiceExist() Then
                        MsgBox("Service exist you can't Modify Machine Details", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                End If

            Else

            End If
            Dim chklmo, chkduplicateadd As String
            ' The brand and model must exist as a pair; the "notexist" result stops the save.
            chklmo = checkmachinedetails(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper())
            If chklmo = "notexist" Then
                MsgBox("Such Brand or Model does not Exist")
                cbocompany.Focus()
                Exit Sub
            End If

            'CHECK CUSTOMER DETAILS IS EXIST OR NOT
            chkduplicateadd = cs.check_nameplacecombination(txtcnamem.Text.ToUpper.Trim(), txtplace.Text.ToUpper.Trim())
            ' A name and place pair that already exists is only a warning. The user can choose to
            ' continue and save it anyway.
            If chkduplicateadd = "exist" Then
                If MsgBox("This Customer  already exist ! Do you want to  proceed ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If


            'check duplicate form the stock
            'can change only if the slno does not exist in the machine history only
            If checkduplicateformodify(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtslnom.Text.Trim().ToUpper(), txtmodslno.Text.Trim().ToUpper()) = "exist" Then
                MsgBox("machine with this slno. already Exist in the stock..")
                txtslnom.Clear()
                txtslnom.Focus()
                Exit Sub
            End If

            'CUSTOMERID UPDATION  IF CUSTOMER ID CHANGED

            Dim COM As String = lblCustID.Text.Trim()
            ' An empty lblCustID means there is no earlier ID to compare, so no change prompt is
            ' shown.
            If COM <> "" Then
                If UCase(COM) <> txtCustID.Text.Trim.ToUpper Then
                    If MsgBox("CustID is changed... Do you want to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The AMC and complaint rows take the new ID inside the transaction below.
                    Else
                        ' Declining puts the original ID back in the text box. For example, if the
                        ' label holds C10 and the box c11, answering No restores C10, so the
                        ' upper-cased comparison inside the transaction finds them equal and the
                        ' ID cascade is skipped.
                        txtCustID.Text = COM

                    End If
                End If

            End If

            ''''''' **** CHECK THE GIVEN PLACE,Panchayath,LMO ALREADY EXIST OR NOT
            ''''''' *** IF NOT ADD TO LMO_DETAILS BUT WHATEVER INDEX NUMBER SHEADER OF LMO TABLE TO STAMP_DETAILS

            Dim chkplaceindx As Integer = se.checklmoexists(cbopanchayath.Text.Trim().ToUpper(), txtlmo.Text.Trim().ToUpper(), txtlmoregion.Text.Trim().ToUpper())
            ' A zero from checklmoexists means this panchayath, LMO and region combination is new.
            ' It is added before the transaction, so it stays even if the later transaction rolls
            ' back.
            If chkplaceindx = 0 Then
                Dim indx As Integer = lmo.AddLmo(lmo.NEWLmo(), txtlmo.Text.Trim().ToUpper(), txtlmoregion.Text.Trim().ToUpper(), cbopanchayath.Text.Trim().ToUpper(), "", "")
            End If


            'To modify the previous details 
            Dim checkindex As String = op.checkduplicatecustomer(cbocompany.Text.Trim, cbomodel.Text.Trim, txtslnom.Text.Trim)


            Try
                ' All writes from here until Commit share con1 and trans. Every data call below is
                ' given both, except removefromstamping.
                con1.Open()
                trans = con1.BeginTransaction()
                ' A confirmed ID change reaches the AMC and complaint rows inside this transaction.
                If COM <> "" AndAlso UCase(COM) <> txtCustID.Text.Trim.ToUpper Then UpdateCustIDAmcService()


                Dim updcustrec As Integer

                ' AMC, Service and Exel machines keep their customer_records untouched. The count
                ' is set to 1 so the chain below goes on.
                If CustType = "Service" Or CustType = "Amc" Or CustType = "Exel" Then

                    updcustrec = 1
                Else

                    ' The old record is located by the label values, that is, the machine as it
                    ' was loaded, not the edited fields.
                    updcustrec = ms.updatecustomerrecords(lblCom.Text.Trim().ToUpper(), lblModel.Text.Trim().ToUpper(), lblMeSlno.Text.Trim().ToUpper(), con1, trans)

                End If

                Dim delfromstamp As Integer
                ' A zero count here leaves every later count at its default 0, which leads to the
                ' rollback branch.
                If updcustrec > 0 Then
                    delfromstamp = mac.deletefromstamping(txtmodcompany.Text.Trim().ToUpper(), txtmodmodel.Text.Trim().ToUpper(), txtmodslno.Text.Trim().ToUpper(), con1, trans)
                    ' deletefromstamping still runs for these types, but its count is replaced by
                    ' 1. For example, with CustType "Amc" a delete that affects 0 rows still lets
                    ' the chain go on.
                    If CustType = "Amc" Then
                        delfromstamp = 1
                    ElseIf CustType = "Service" Then
                        delfromstamp = 1
                    ElseIf CustType = "Exel" Then
                        delfromstamp = 1
                    End If


                End If

                Dim inscustrec As Integer
                If delfromstamp > 0 Then
                    If CustType = "Amc" Then

                        inscustrec = 1
                    ElseIf CustType = "Service" Then

                        inscustrec = 1

                    ElseIf CustType = "Exel" Then

                        inscustrec = 1
                    Else

                        ' A fresh customer record is inserted with the edited values and type "Old
                        ' customer". It is tied to the same machine ID in lblMachineID.
                        inscustrec = ms.insertcustomerrecordsSales(txtcnamem.Text.Trim.ToUpper(), txtaddress.Text.Trim.ToUpper(), txtplace.Text.Trim.ToUpper(), txtphone.Text.Trim(), txttin.Text.Trim(), txtcst.Text.Trim(), cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtslnom.Text.Trim().ToUpper(), "Old customer", txtaddress.Text.Trim(), "0", "-", txtplace.Text.Trim(), txtphone.Text.Trim(), "0", txtCustID.Text.Trim(), lblMachineID.Text, txtgst.Text.Trim(), con1, trans)

                    End If


                End If
                Dim machisthiscode As Integer
                If inscustrec > 0 Then
                    ' The machine code and capacity are looked up inside the same transaction,
                    ' using the edited brand and model, before the stamping row is inserted.
                    machisthiscode = mac.insertstampingwithcode(mac.getcode(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), con1, trans), cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtslnom.Text.Trim().ToUpper(), mac.fetchcapacity(cbocompany.Text.Trim(), cbomodel.Text.Trim(), con1, trans), lblMachineID.Text, con1, trans)

                End If

                Dim updstampdetail As Integer
                If machisthiscode > 0 Then
                    ' The stamp date is passed as the picker's text, together with the LMO fields,
                    ' certificate number, quarter and customer ID.
                    updstampdetail = sc.updatestampingdetails1(cbocompany.Text.Trim(), cbomodel.Text.Trim(), txtslnom.Text.Trim(), dtpStampDate.Text.Trim(), cbopanchayath.Text.Trim(), txtlmo.Text.Trim(), txtlmoregion.Text.Trim(), txtcerno.Text.Trim(), txtStampingQuarter.Text.Trim(), txtCustID.Text.Trim(), con1, trans)
                End If
                Dim remmachi As Integer
                If updstampdetail > 0 Then
                    If CustType = "Amc" Then
                        remmachi = removefromstamping(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtslnom.Text.Trim().ToUpper(), txtcnamem.Text.Trim().ToUpper(), txtplace.Text.Trim().ToUpper(), txtphone.Text.Trim(), "Amc")
                    ElseIf CustType = "Service" Then
                        remmachi = removefromstamping(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtslnom.Text.Trim().ToUpper(), txtcnamem.Text.Trim().ToUpper(), txtplace.Text.Trim().ToUpper(), txtphone.Text.Trim(), "Service")
                    ElseIf CustType = "Exel" Then
                        remmachi = removefromstamping(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtslnom.Text.Trim().ToUpper(), txtcnamem.Text.Trim().ToUpper(), txtplace.Text.Trim().ToUpper(), txtphone.Text.Trim(), "exel")
                    Else
                        ' IIf sends "old" only for "Old customer". Every other type that reaches
                        ' this branch is passed as "new".
                        remmachi = removefromstamping(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtslnom.Text.Trim().ToUpper(), txtcnamem.Text.Trim().ToUpper(), txtplace.Text.Trim().ToUpper(), txtphone.Text.Trim(), IIf(CustType = "Old customer", "old", "new"))
                    End If

                End If

                Dim machhist As Integer


                If remmachi > 0 Then
                    'To update the company,model,meslno according to the lastentry on the latest machine history slno.Otherwise always it'll be updated with the last machine history slno.')
                    machhist = updateservicedetails_machinehistory(con1, trans)

                    ' Zero means no active history row matched the original machine. A new history
                    ' row is then inserted, with a "OC" prefix on the lblcno value as its
                    ' reference.
                    If machhist = 0 Then
                        machhist = ch.insertstampingdetails(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtslnom.Text.Trim().ToUpper(), dtpStampDate.Text, txtlmo.Text.Trim().ToUpper(), txtlmoregion.Text.Trim().ToUpper(), cbopanchayath.Text.Trim().ToUpper(), txtcerno.Text.Trim(), "OC" + lblcno.Text.Trim(), lblMachineID.Text, con1, trans)
                    End If

                End If

                Dim updcustid As Integer
                If machhist > 0 Then

                    ' For Service and AMC, the customer ID is also updated on the record found by
                    ' the original label values. Its count does not decide the commit.
                    If (CustType = "Service" Or CustType = "Amc") Then
                        updcustid = Me.updatecustomerCustID(lblCom.Text.Trim().ToUpper(), lblModel.Text.Trim.ToUpper(), lblMeSlno.Text.Trim.ToUpper(), txtcnamem.Text.ToUpper().Trim(), txtplace.Text.Trim.ToUpper(), con1, trans)

                    End If

                    ' Commit happens only when machhist is positive, so every earlier step in the
                    ' chain must have returned a positive count.
                    trans.Commit()
                    con1.Close()

                    'Below is to update the stamp details 
                    Dim connstringstore As String = ""
                    connstringstore = con.getconnstr()
                    ' The AlterTable.copyclick call runs after the commit, so it cannot undo the
                    ' saved changes. It is made only when a connection string is available.
                    If connstringstore <> "" Then
                        AlterTable.copyclick("")


                    End If


                    MsgBox("Successfully Modified the customer details")

                    ' The report reloads in Service or Amc mode. Every other type, Exel included,
                    ' reloads with "load".
                    If CustType = "Service" Then

                        Call loadreport("Service")
                    ElseIf CustType = "Amc" Then

                        Call loadreport("Amc")
                    Else

                        Call loadreport("load")
                    End If



                    clear()
                    btnModify.Enabled = False
                    btnRemove.Enabled = False
                    ' After a save, Submit stays disabled for Service and AMC entries. It is
                    ' enabled again for other types, Exel included.
                    If CustType = "Service" Or CustType = "Amc" Then
                        BtnSubmit.Enabled = False
                    Else
                        BtnSubmit.Enabled = True
                    End If
                Else
                    ' Reached when any step in the chain returned zero. All writes made through
                    ' trans are undone.
                    trans.Rollback()
                    con1.Close()
                    MsgBox("Failed", MsgBoxStyle.Information)

                End If

            Catch ex As Exception
                MsgBox(ex.Message)
                ' After a commit or rollback, SqlTransaction.Connection is Nothing. Rollback is
                ' therefore tried only while the transaction is still pending.
                If trans.Connection IsNot Nothing Then trans.Rollback()
                con1.Close()
            End Try
        Catch ex As Exception
            ' The outer handler covers failures before the transaction starts, such as the CDate
            ' parse or the lookup calls.
            MsgBox(ex.Message)
            con1.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Changes the history row with the highest slno among the active rows that match the original
    ''' company, model and serial from the labels. That row takes the edited values. It returns the
    ''' count of affected rows, 1 or 0.
    ''' </summary>
    Public Function updateservicedetails_machinehistory(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        '' To update the company,model,meslno according to the lastentry on the latest machine history slno.Otherwise always it'll be updated with the last machine history slno.')

        Dim da As New SqlCommand("update machine_history set company=@company , model=@model , meslno=@meslno where slno=(select max(slno) from machine_history where  status=0 and company=@company1 and model=@model1 and meslno=@meslno1 )", con1, trans)
        ' The new values are upper-cased, while the match values from the labels are only trimmed.
        da.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = cbocompany.Text.Trim().ToUpper()
        da.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = cbomodel.Text.Trim().ToUpper()
        da.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = txtslnom.Text.Trim().ToUpper()
        da.Parameters.Add("@company1", SqlDbType.VarChar, 500).Value = lblCom.Text.Trim()
        da.Parameters.Add("@model1", SqlDbType.VarChar, 500).Value = lblModel.Text.Trim()
        da.Parameters.Add("@meslno1", SqlDbType.VarChar, 500).Value = lblMeSlno.Text.Trim()

        ' When the subquery finds no row, max returns NULL, nothing is updated and 0 is returned.
        ' The caller then falls back to inserting a history row.
        Dim n As Object = da.ExecuteNonQuery()
        Return n
    End Function

End Class
