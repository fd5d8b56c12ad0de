' Fills the grid dgv with Amc records matched by a serial-number prefix or a customer-ID prefix.
' On load it prepares the form: autocomplete lists, the financial-year text, user rights and a
' fresh id in lblSlNo. When btnrenew is clicked it saves a new or renewed Amc. The save first
' validates input, then runs a short transaction on con1 that only checks and sets the cash state.
' It then inserts or updates the Amc record and its history, and finally, in a second transaction
' on the same con1 and trans, writes the customer record, an other-expense credit, cash in hand
' and a cash transaction. After a successful save the form is cleared and the Load handler is run
' again to reset it.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class amccreationOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears dgv and refills it from amc.fetchbymeslno, using the trimmed txtslno text plus "%" as
    ''' a prefix pattern. So "AB" matches every serial starting with AB, and an empty box matches
    ''' all rows. Items 0 to 5 go to cells 1 to 6, item 7 to cell 8 and item 8 to cell 9; cell 7
    ''' gets item 6 or "Warranty Exceeds". Any error is shown in a message box, and rows added
    ''' before the error stay in the grid.
    ''' </summary>
    Public Sub loadbymeslno()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = amc.fetchbymeslno(txtslno.Text.Trim & "%")
            Dim i, rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                ' rowindex is read from NewRowIndex before Add, and every cell written below for
                ' this record is addressed through that index.
                rowindex = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i).Item(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i).Item(4)
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i).Item(5)
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i).Item(7)
                ' The due date is read back from the grid's colduedate column with a late-bound
                ' comparison. A date before today shows "Warranty Exceeds" instead of item 6: a
                ' date of yesterday gives the text, while today itself still shows item 6.
                If dgv.Rows(rowindex).Cells("colduedate").Value < Date.Today Then
                    dgv.Rows(rowindex).Cells(7).Value = "Warranty Exceeds"
                Else
                    dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i).Item(6)
                End If
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i).Item(8)
                ' A DBNull customer ID is shown as "-" and a DBNull amount as "0.00", so these two
                ' columns never hold DBNull.
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(9)), "-", dt.Rows(i).Item(9))
                dgv.Rows(rowindex).Cells("colAmount").Value = IIf(IsDBNull(dt.Rows(i).Item(10)), "0.00", dt.Rows(i).Item(10))
                dgv.Rows(rowindex).Cells("colcSlNo").Value = dt.Rows(i).Item(11)
                dgv.Rows(rowindex).Cells("colSpare").Value = dt.Rows(i).Item(12)
                dgv.Rows(rowindex).Cells("colMachineID").Value = dt.Rows(i).Item(13)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Works like loadbymeslno but filters through amc.fetchbyCustID on the txtSsCustIDAmc prefix.
    ''' The column mapping is identical, so a change to one method's mapping must be made in both.
    ''' </summary>
    Public Sub loadbyCustID()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = amc.fetchbyCustID(txtSsCustIDAmc.Text.Trim & "%")
            Dim i, rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i).Item(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i).Item(4)
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i).Item(5)
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i).Item(7)
                If dgv.Rows(rowindex).Cells("colduedate").Value < Date.Today Then
                    dgv.Rows(rowindex).Cells(7).Value = "Warranty Exceeds"
                Else
                    dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i).Item(6)
                End If
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i).Item(8)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(9)), "-", dt.Rows(i).Item(9))
                dgv.Rows(rowindex).Cells("colAmount").Value = IIf(IsDBNull(dt.Rows(i).Item(10)), "0.00", dt.Rows(i).Item(10))
                dgv.Rows(rowindex).Cells("colcSlNo").Value = dt.Rows(i).Item(11)
                dgv.Rows(rowindex).Cells("colSpare").Value = dt.Rows(i).Item(12)
                dgv.Rows(rowindex).Cells("colMachineID").Value = dt.Rows(i).Item(13)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Also called directly after a successful save to reset the form, so everything here must be
    ''' safe to run more than once.
    ''' </summary>
    Private Sub amccreationOld_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            autocompletecompany()
            autocompletename()
            autocompleteplace()
            dtpdate.Value = Date.Today
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            rb1.Checked = True
            rbold.Checked = True
            txtsaledate.Visible = False
            txtguaranty.Visible = False
            txtcname.Focus()

            Dim dt_financial_year = New DataTable
            dt_financial_year = fc.fetch_fina_year()

            Try
                ' The text is built from the first row of the financial-year table as
                ' "item0/item1". An empty table makes Rows(0) throw IndexOutOfRangeException,
                ' which only prompts the user to set the year.
                txtfyear.Text = dt_financial_year.Rows(0).Item(0) & "/" & dt_financial_year.Rows(0).Item(1)
            Catch exp As IndexOutOfRangeException
                MsgBox("Please set the financial year", MsgBoxStyle.Information)
            End Try

        Catch ex As Exception
            ' Any other failure in the setup above closes this form and shows the login form.
            Me.Close()
            login.Show()
        End Try

        ' These steps sit after the outer Try, so they run even when the catch above has closed
        ' the form.
        User.SetUserRights(master1.lblUser.Text.Trim)
        grpnameall.Enabled = False
        grpplaceall.Enabled = False
        grpbrandall.Enabled = False
        lblSlNo.Text = generate_Id()
        ' The action buttons start disabled and lblMachineID starts empty, so a save is refused at
        ' the machine-id check until another handler sets a machine id.
        btnrenew.Enabled = False
        btnprint.Enabled = False
        btnRemove.Enabled = False
        lblMachineID.Text = ""
    End Sub

    ''' <summary>
    ''' Replaces the newly created collection with the one returned by amc.autocompletecompany and
    ''' sets txtcompanym to suggest and append from it.
    ''' </summary>
    Sub autocompletecompany()
        Dim coll As New AutoCompleteStringCollection
        coll = amc.autocompletecompany
        txtcompanym.AutoCompleteCustomSource = coll
        txtcompanym.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtcompanym.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

    Sub autocompletename()
        Dim coll As New AutoCompleteStringCollection
        coll = amc.autocompletename
        txtcnamem.AutoCompleteCustomSource = coll
        txtcnamem.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtcnamem.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

    Sub autocompleteplace()
        Dim coll As New AutoCompleteStringCollection
        coll = amc.autocompletename
        txtplace.AutoCompleteCustomSource = coll
        txtplace.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtplace.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

    ''' <summary>
    ''' The model list is filtered by the current txtcompanym text, so the suggestions are only
    ''' meaningful once a company has been entered.
    ''' </summary>
    Sub AutoCompleteModel()
        Dim coll As New AutoCompleteStringCollection
        coll = amc.autocompletemodel(txtcompanym.Text.Trim)
        txtmodelm.AutoCompleteCustomSource = coll
        txtmodelm.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtmodelm.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

    ''' <summary>
    ''' Handles btnrenew. The rights check runs before anything else. The ElseIf chain reports only
    ''' the first failing field and moves focus to it.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles btnrenew.Click
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            If lblMachineID.Text = "" Then
                MsgBox("Invalid MachineID", MsgBoxStyle.Information)
                Exit Sub
            End If
            If txtcnamem.Text.Trim = "" Then
                MsgBox("Please enter customer name", MsgBoxStyle.Information, "Customer")
                txtcnamem.Focus()
            ElseIf txtplace.Text.Trim = "" Then
                MsgBox("Please enter customer place", MsgBoxStyle.Information, "Place")
                txtplace.Focus()
            ElseIf txtphone.Text.Trim = "" Or IsNumeric(txtphone.Text.Trim) = False Then
                MsgBox("Please enter customer phone", MsgBoxStyle.Information, "Phone")
                txtphone.Clear()
                txtphone.Focus()
            ElseIf txtcompanym.Text.Trim = "" Then
                MsgBox("Please enter company", MsgBoxStyle.Information, "Company")
                txtcompanym.Focus()
            ElseIf txtmodelm.Text = "" Then
                MsgBox("Please enter model", MsgBoxStyle.Information, "Model")
                txtmodelm.Focus()
            ElseIf txtslnom.Text.Trim = "" Then
                MsgBox("Please enter machine slno", MsgBoxStyle.Information, "Machine Slno")
                txtslnom.Focus()
            ElseIf IsNumeric(txtamount.Text.Trim) = False Then
                MsgBox("Please enter amc amount", MsgBoxStyle.Information, "Amc Amount")
                txtamount.Clear()
                txtamount.Focus()
            ElseIf Val(txtamount.Text.Trim) <= 0 Then
                MsgBox("Please enter amc amount", MsgBoxStyle.Information, "Amc Amount")
                txtamount.Clear()
                txtamount.Focus()
            ElseIf amc.IsDupAmc(txtcnamem.Text.Trim, txtplace.Text.Trim, txtphone.Text.Trim, txtcompanym.Text.Trim, txtmodelm.Text.Trim, txtslnom.Text.Trim) Then
                MsgBox("Customer with this machine amc is already exist", MsgBoxStyle.Critical, "Amc Exist")
            Else
                ' Rewrites the amount with the invariant culture so later string uses see "." as
                ' the decimal separator. For example, 1500.5 entered in a culture that uses ","
                ' becomes "1500.5".
                txtamount.Text = CDbl(txtamount.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture)
                Dim Res As Integer
                Dim duplicate As String
                Dim rescashstatus As Integer
                Dim resincashTrans As Integer
                Dim result As Integer
                Dim cresult As Integer
                Dim inscresult As Integer
                Dim amccash_state As String
                Dim ResCash As Integer
                Dim dt As New DataTable
                dt = com.fetchcompanydetails
                ' A save needs at least one row of company details.
                If dt.Rows.Count = 0 Then
                    MsgBox("Please set company details")
                    Exit Sub
                End If
                ''''''''''''duplicate entry check'''''''''''

                If Rbnew.Checked = True Then
                    ' This block runs only in new-machine mode. It does the stock duplicate check,
                    ' the brand/model check and the Amc due-date check, and any hit aborts the
                    ' save.
                    duplicate = checkduplicate(txtcompanym.Text.Trim.ToUpper, txtmodel.Text.Trim.ToUpper, txtslno.Text.ToUpper)
                    If duplicate = "exist" Then
                        MsgBox("Machine Already In the Stock")
                        txtslno.Clear()
                        txtslno.Focus()


                        Exit Sub
                    End If
                    Dim check As String
                    check = checkmachinedetails(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper)

                    If check = "notexist" Then
                        MsgBox("Such Brand or Model does not Exist")
                        txtcompanym.Focus()
                        machinemaster.Show()
                        Exit Sub
                    End If

                    Dim amcentry As New amcentryclass
                    ' IsCheckAmcDueDate receives the uppercased machine and customer fields and
                    ' the chosen date as a short date string. True means the current period has
                    ' not ended.
                    If amcentry.IsCheckAmcDueDate(txtcnamem.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, dtpdate.Value.ToShortDateString, "") Then
                        MsgBox("Amc period not over for (" & txtcompanym.Text.Trim.ToUpper & " - " & txtmodelm.Text.Trim.ToUpper & " - " & txtslnom.Text.Trim.ToUpper & ") !", MsgBoxStyle.Information, "")
                        Exit Sub
                    End If

                End If

                '''''''''''''machine character check''''''''''''''''''''''
                If txtSCustID.Text.Trim = "" Then
                    ' A blank customer ID is stored as "-", the same marker the grid shows for a
                    ' null ID.
                    txtSCustID.Text = "-"
                End If

                Dim com_check As String
                ' This brand/model check runs in both modes. On failure it opens machinemaster
                ' with the uppercased company and model already filled in.
                com_check = checkmachinedetails(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper)
                If com_check = "notexist" Then
                    MsgBox("Such Brand or Model does not Exist in Machine Master")
                    machinemaster.Show()
                    machinemaster.txtcompany.Text = txtcompanym.Text.Trim.ToUpper
                    machinemaster.txtmodel.Text = txtmodelm.Text.Trim.ToUpper

                    Exit Sub
                End If

                If MsgBox("Do you want to submit the Amc Details", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    Dim amctype As String
                    ' amctype is the caption of the checked radio button; rb1 is checked by
                    ' default on load.
                    If rb1.Checked = True Then
                        amctype = rb1.Text
                    Else
                        amctype = rb2.Text
                    End If

                    Try
                        ' The first transaction only verifies the cash-in-hand entry and sets the
                        ' cash state. It is committed and closed before any Amc data is written,
                        ' and a zero from cashstatuscheck ends the save here.
                        If con1.State = ConnectionState.Closed Then
                            con1.Open()
                        End If
                        trans = con1.BeginTransaction

                        ' The id is generated again just before saving, replacing the one shown on
                        ' load.
                        lblSlNo.Text = generate_Id()

                        rescashstatus = cash.cashstatuscheck(com.fetch_company, con1, trans)

                        If rescashstatus = 0 Then
                            MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                            con1.Close()
                            Exit Sub
                        End If

                        ' When checkcashstate returns 0, changecashstate is called for the company
                        ' fetched inside the same transaction.
                        resincashTrans = cash.checkcashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                        If resincashTrans = 0 Then
                            cash.changecashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                        End If
                        trans.Commit()
                        con1.Close()

                    Catch ex As Exception
                        trans.Rollback()
                        con1.Close()
                        MsgBox(ex.Message, MsgBoxStyle.Information)
                        Exit Sub
                    End Try

                    Dim slno As Integer
                    Dim dateamccomp As Date
                    Dim fromdate As Date
                    Dim amccommission As Integer

                    ''''''''''''''''''''''''''''''''''''''amc insertion''''''''''''''''''''''''''''''''''''''''
                    slno = amc.getslno(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper)

                    If slno = 0 Then
                        Res = amc.insertamc(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, txtcnamem.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, dtpdate.Value.ToShortDateString, txtamount.Text, amctype, "With Amc", txtAddress.Text.Trim, txtSCustID.Text.Trim, lblMachineID.Text.Trim)

                    Else
                        dateamccomp = amc.getdate(slno)
                        fromdate = amc.fromdate(slno)

                        ' Renewal is allowed only when the stored date is strictly earlier than
                        ' the chosen date. For example, a stored date of 10 March with 10 March
                        ' chosen is rejected, and the form is cleared.
                        If dateamccomp >= dtpdate.Value Then
                            MsgBox("Amc period not over ! AMC renewal date is " & dateamccomp, MsgBoxStyle.Information, "Duplicate Entry")

                            clear()
                            Exit Sub
                        End If
                        Res = amc.updateamc(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, dtpdate.Value.ToShortDateString, txtamount.Text.Trim, amctype, "With Amc")

                    End If

                    ''''''''''''''''''customer history''''''''''
                    If Res = 1 Then
                        ' History is written only when the insert or update returned 1. Otherwise
                        ' amccommission keeps its default of 0, and "Amc Failed" is shown.
                        amccommission = ch.insertamcdetails(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, dtpdate.Value.ToShortDateString, amctype)
                    End If

                    If amccommission = 1 Then
                        ''''''''customer master insertion''''''''''''''
                        Try
                            ' The customer duplicate check runs before the connection is opened,
                            ' and an existing customer only skips the customer insert.
                            duplicate = checkduplicatecustomer(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper)

                            ' Open is called without a state check, which relies on the first
                            ' transaction having closed con1.
                            con1.Open()
                            trans = con1.BeginTransaction
                            If duplicate <> "exist" Then
                                ResCash = insertcustomerrecordsSales(txtcnamem.Text.Trim.ToUpper, txtAddress.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, 0, 0, txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, "Amc", txtAddress.Text.Trim, "0", "-", txtplace.Text.Trim, txtphone.Text.Trim, "0", txtSCustID.Text.Trim, con1, trans)
                            End If

                            ' Records the amount as a credit other-expense under "amc1", with an
                            ' id of "ca" followed by the generated other-expense id. Val turns the
                            ' amount text into a number.
                            result = oe.insertotherexpenseswithidduplicate("amc1", dtpdate.Value.ToShortDateString, Val(txtamount.Text.Trim), txtcnamem.Text.Trim.ToUpper & "-Amc by cash", "Credit", "Amc", 0, "ca" & generate_otherexp_Id, txtfyear.Text.Trim, con1, trans)

                            rescashstatus = cash.cashstatuscheck(com.fetch_company, con1, trans)

                            ' The cash status is checked again inside this transaction, and a zero
                            ' rolls back the customer and expense rows written above.
                            If rescashstatus = 0 Then
                                MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                                trans.Rollback()
                                con1.Close()
                                Exit Sub
                            End If

                            ' Cash in hand and the cash transaction use the same amount and are
                            ' committed together with the rows above.
                            cash.addcashinhand(com.fetch_companyTrans(con1, trans), txtamount.Text, con1, trans)

                            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpdate.Value.ToShortDateString, txtamount.Text.Trim, 0, 0, txtcnamem.Text.Trim.ToUpper & "-Amc Entry", txtfyear.Text.Trim, con1, trans)

                            trans.Commit()
                            con1.Close()

                        Catch ex As Exception
                            trans.Rollback()
                            con1.Close()
                            MsgBox(ex.Message, MsgBoxStyle.Information)
                            Exit Sub
                        End Try

                        MsgBox("Amc Done Successfully", MsgBoxStyle.Information, "Amc")
                        Dim prnt As Integer
                        prnt = MsgBox("Do you want to print?", MsgBoxStyle.YesNo)
                        ' Both answers end with clear and a reload. Printing calls btnprint_Click
                        ' before clear, while the form fields still hold the saved values.
                        If prnt = vbNo Then
                            clear()
                            amccreationOld_Load(sender, e)
                        Else
                            btnprint_Click(sender, e)
                            clear()
                            amccreationOld_Load(sender, e)
                        End If

                        ' This clear and reload then runs again whichever answer was given.
                        clear()
                        amccreationOld_Load(sender, e)

                    Else
                        MsgBox("Amc Failed", MsgBoxStyle.Information, "Amc")

                    End If

                End If
            End If


        Catch ex As SqlException

            ' Only a SqlException reaches this handler. Rollback is attempted only while trans
            ' still has a connection, because a committed or rolled-back SqlTransaction has a null
            ' Connection.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
    End Sub
End Class
