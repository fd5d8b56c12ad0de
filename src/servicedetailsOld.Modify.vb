' Re-saves an existing service record from this form inside one SQL transaction on con1. The
' Modify handler validates the fields, re-stocks and replaces spare rows, rewrites stamping,
' machine-history, service-master, customer, expense and cash-in-hand entries, then commits and
' may start a background online update. con1 and trans are form-level state: they are opened
' before the first write and closed in Finally, and getcashid and most helpers receive them so
' their work joins the same transaction. The combo handlers cascade category, then subcategory,
' then spare lists for the engineer in the selected dgviewspare row, and AutoCompleteFields loads
' textbox suggestions over the separate dupcon connection.
Imports System.Data.SqlClient

Partial Public Class servicedetailsOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Users without Right_To_Mod_Trn only get a message, and nothing is read or written.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If User.Right_To_Mod_Trn = False Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
        Else
            Dim chk As Integer
            Dim tbal As Double
            Dim stock As Integer
            Dim ad As Integer
            Dim expid As Integer
            Dim updatetrans As Integer
            Dim rcashid As Integer
            Dim updatestamping As Integer
            Dim updatecustomer As Integer
            Dim updatemaster As Integer
            Dim updatecrm As Integer
            Dim updateserv As Integer
            Dim rtype As String
            Dim warranty As String
            Dim dt As DataTable
            Dim engstatus As String
            Dim chk1 As String

            Dim oldmachineid As Integer

            tbal = 0

            dt = New DataTable
            ' The checks run in order and stop at the first failing field, which gets a message
            ' and usually focus. No database work starts until every check passes.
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
                MsgBox("Please enter service charge", MsgBoxStyle.Information, "Service charge")
                txtsparecost.Clear()
                txtsparecost.Focus()
            ElseIf txtverification.Text.Trim = "" Or IsNumeric(txtverification.Text) = False Then
                MsgBox("Please enter verification fee", MsgBoxStyle.Information, "Service charge")
                txtverification.Clear()
                txtverification.Focus()
            ElseIf rbyes.Checked = True And dgviewspares.Rows.Count = 1 Then
                MsgBox("You are not added the spares details")
            ElseIf IsNumeric(txtIncentive.Text) = False Then
                MsgBox("Enter the Incentive", MsgBoxStyle.Information)
                txtIncentive.Focus()
            Else
                ' Validation has already made sure one service-type button is checked, so rtype
                ' always gets that button's caption.
                If rb1.Checked = True Then
                    rtype = rb1.Text
                ElseIf rb2.Checked = True Then
                    rtype = rb2.Text
                End If

                If rbyes.Checked = True Then
                    warranty = "yes"
                Else
                    warranty = "no"
                End If

                If rbyes1.Checked = True Then
                    engstatus = "yes"
                Else
                    engstatus = "no"
                End If

                ' From here until Commit, every call that takes con1 and trans writes into this
                ' single transaction, so a failure undoes all of it together.
                con1.Open()
                trans = con1.BeginTransaction
                Try
                ' When checkcashstate returns 0, changecashstate is called before any other write.
                chk = cash.checkcashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                If chk = 0 Then
                    cash.changecashstate(com.fetch_companyTrans(con1, trans), con1, trans)
                End If
                '''''''''''''''''''calculate total spare cost

                For i = 0 To dgviewspares.Rows.Count - 2
                    ' tbal sums column 6 of each real spare row. For example, with two spares
                    ' worth 150 and 250 plus the entry row (Count = 3), i runs 0..1 and tbal
                    ' becomes 400.
                    tbal = tbal + dgviewspares.Rows(i).Cells(6).Value
                Next
                ''''''''''''''''''''''''''''''''''''''''checking lmo details exist or not
                chk = se1.checklmoexiststrans(txtpanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, con1, trans)
                ' When the panchayath, LMO and region combination is not found (chk = 0), it is
                ' added within the same transaction so the stamping insert further down can use
                ' it.
                If chk = 0 Then
                    chk = lmo.AddLmoTrans(lmo.NEWLmo, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtpanchayath.Text.Trim.ToUpper, "", "", con1, trans)
                End If
                '''''''''''''''''''update service details
                chk = se.updateservicedetails1(Val(txtservicecharge.Text), rtype, warranty, tbal, Val(txttotalamount.Text), lblsno.Text.Trim, txtverification.Text.Trim, "yes", con1, trans)

                '''''''''If spare replace is yes,then add the old spare into stock

                If sparereplace = "yes" Then
                    ' The spare rows already stored for this complaint are read back, and each
                    ' row's columns 3, 4, 0, 1 and 2 are passed to updatestockService under the
                    ' engineer in lblEngg.
                    dt = se.fetchsparedetails(txtComplaintRegno.Text.Trim, con1, trans)
                    For i = 0 To dt.Rows.Count - 1
                        stock = sp.updatestockService(dt.Rows(i)(3), dt.Rows(i)(4), dt.Rows(i)(0), dt.Rows(i)(1), dt.Rows(i)(2), lblEngg.Text.Trim, con1, trans)
                    Next
                    ' The stored spare rows are deleted only after they have been re-stocked, so
                    ' the warranty loop below can insert the grid's rows as their replacement.
                    deletesparedetails(txtComplaintRegno.Text.Trim, con1, trans)
                End If
                '''''''''''''''''''''subtract stock 
                If warranty = "yes" Then

                    ' For each spare row, stock is reduced and a spare-detail row is inserted that
                    ' is keyed by the complaint number. This runs only for warranty services.
                    For i = 0 To dgviewspares.Rows.Count - 2
                        stock = sp.reducestockService(dgviewspares.Rows(i).Cells("colCategory").Value, dgviewspares.Rows(i).Cells("colSubCategory").Value, dgviewspares.Rows(i).Cells("colSpare").Value.ToString(), dgviewspares.Rows(i).Cells("colqty").Value, dgviewspares.Rows(i).Cells("colBatchcode").Value, lblEngg.Text.Trim, con1, trans)
                        expid = insertsparedetails(dgviewspares.Rows(i).Cells("colcode").Value.ToString(), dgviewspares.Rows(i).Cells("colSpare").Value.ToString(), dgviewspares.Rows(i).Cells("colqty").Value, dgviewspares.Rows(i).Cells("colup").Value, dgviewspares.Rows(i).Cells("coltax").Value, dgviewspares.Rows(i).Cells("coltamt").Value, dgviewspares.Rows(i).Cells("colBatchcode").Value, txtComplaintRegno.Text.Trim, dgviewspares.Rows(i).Cells("colCategory").Value, dgviewspares.Rows(i).Cells("colSubCategory").Value, con1, trans)
                    Next

                End If

                ' When stampingdetails is "yes", the existing stamping entry for the selected
                ' machine is removed by company, model and serial number before any new one is
                ' inserted.
                If stampingdetails = "yes" Then
                    se.removestampingdeails(dgviewspare.CurrentRow.Cells("cxolComapny").Value, dgviewspare.CurrentRow.Cells("colModel").Value, dgviewspare.CurrentRow.Cells("colslno").Value)

                End If
                '''''''''''insert into stamping details
                If rbyes1.Checked = True Then
                    'insert stamping
                    If lblOldMachineId.Text = "" Then

                        ' With no old machine id, the stamping row is inserted and UpdateMachineID
                        ' is then called. Otherwise only the insert runs. Grid columns 7, 8 and 9
                        ' are passed as the machine's company, model and serial.
                        oldmachineid = se.insertstampdetails(dgviewspare.CurrentRow.Cells(7).Value, dgviewspare.CurrentRow.Cells(8).Value, dgviewspare.CurrentRow.Cells(9).Value, txtcapacity.Text.Trim.ToUpper, dtpstamp.Value.ToShortDateString, txtpanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtcustname.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, txtStampingQuarter.Text.Trim, dgviewspare.CurrentRow.Cells("colMachineID").Value, con1, trans)

                        UpdateMachineID()

                    Else
                        oldmachineid = se.insertstampdetails(dgviewspare.CurrentRow.Cells(7).Value, dgviewspare.CurrentRow.Cells(8).Value, dgviewspare.CurrentRow.Cells(9).Value, txtcapacity.Text.Trim.ToUpper, dtpstamp.Value.ToShortDateString, txtpanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtcustname.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, txtStampingQuarter.Text.Trim, dgviewspare.CurrentRow.Cells("colMachineID").Value, con1, trans)
                    End If

                End If
                '''''''''''''''''''update service page2
                updateserv = ch.updateservicedetails_machinehistory(dgviewspare.CurrentRow.Cells("cxolComapny").Value, dgviewspare.CurrentRow.Cells("colModel").Value, dgviewspare.CurrentRow.Cells("colslno").Value, dgviewspare.CurrentRow.Cells("colcomplaintdate").Value, txtcomplaint.Text.Trim, dgviewspare.CurrentRow.Cells("colsname").Value, dtppDate.Value.ToShortDateString(), Val(txttotalamount.Text.Trim), "cm" + txtComplaintRegno.Text.Trim, con1, trans)

                ' A result of exactly 1 from updatesevicemaster gates the customer step below. Any
                ' other value skips it and leaves updatecustomer unset.
                updatemaster = updatesevicemaster(txtComplaintRegno.Text.Trim, dgviewspare.CurrentRow.Cells("colsname").Value, txtcustname.Text.Trim, dgviewspare.CurrentRow.Cells("coladdress").Value, txtPlace.Text.Trim, txtphone.Text.Trim, txtcomplaint.Text.Trim, rtype, warranty, txtservicecharge.Text.Trim, txtverification.Text.Trim, txtsparecost.Text.Trim, txttotalamount.Text.Trim, dtpstamp.Text.Trim, txtStampingQuarter.Text.Trim, txtcapacity.Text.Trim, txtpanchayath.Text.Trim, txtlmo.Text.Trim, txtlmoregion.Text.Trim, dgviewspare.CurrentRow.Cells("cxolComapny").Value, dgviewspare.CurrentRow.Cells("colModel").Value, dgviewspare.CurrentRow.Cells("colslno").Value, engstatus, dgviewspare.CurrentRow.Cells("colserviceno").Value, Val(txtIncentive.Text))

                ''''''''''''''''''insert customer
                If updatemaster = 1 Then

                    ' The customer record is inserted only when checkduplicatecustomer does not
                    ' return "exist" for this machine's company, model and serial, which prevents
                    ' a second record for the same machine.
                    chk1 = checkduplicatecustomer(dgviewspare.CurrentRow.Cells("cxolComapny").Value, dgviewspare.CurrentRow.Cells("colModel").Value, dgviewspare.CurrentRow.Cells("colslno").Value, con1, trans)

                    If chk1 <> "exist" Then
                        updatecustomer = se1.insertcustomerrecords(txtcustname.Text.Trim.ToUpper, txtcustaddress.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim.ToUpper, 0, 0, dgviewspare.CurrentRow.Cells(7).Value, dgviewspare.CurrentRow.Cells(8).Value, dgviewspare.CurrentRow.Cells(9).Value, "Service", dgviewspare.CurrentRow.Cells("coladdress").Value, "0", "-", txtPlace.Text.Trim, txtphone.Text.Trim, "-", con1, trans)
                    Else
                        updatecustomer = 1
                    End If
                End If
                ' Earlier expense rows keyed "cm" plus the complaint number are deleted first, so
                ' the insert that follows replaces the entry instead of adding a second one on
                ' every modification.
                updatetrans = oe.deleteotherexpreport("cm" + txtComplaintRegno.Text.Trim, con1, trans)
                ' The expense is recorded under the same "cm" key with the new total, and "ca" is
                ' put in front of the generated other-expense id.
                expid = oe.insertotherexpenseswithidduplicate("cm" + txtComplaintRegno.Text.Trim, dtppDate.Value.ToShortDateString, Val(txttotalamount.Text.Trim), txtcustname.Text.Trim.ToUpper + "-Service Charge by cash", "Credit", "Service", 0, "ca" + generate_otherexp_Id, txtfyear.Text.Trim, con1, trans)
                ''''''''''''''''''''''''''''''''''''
                'check cashinhand

                chk = cash.cashstatuscheck(com.fetch_company, con1, trans)
                ' If the cash-in-hand entry is missing, every write so far is rolled back. Exit
                ' Sub still runs Finally, which closes con1.
                If chk = 0 Then
                    trans.Rollback()
                    MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                    Exit Sub
                End If

                ' The old total (txtmodTotal) is subtracted before the new total is added. For
                ' example, with an old 500 and a new 650, cash in hand ends 150 higher.
                cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), Val(txtmodTotal.Text), con1, trans)
                ' Between those two steps, the earlier cash transaction is located by the "SER"
                ' plus complaint-number key that getcashid looks up, and then deleted.
                cash.deletecashtrans(getcashid("SER" + txtComplaintRegno.Text.Trim, con1, trans), con1, trans)
                cash.addcashinhand(com.fetch_companyTrans(con1, trans), Val(txttotalamount.Text), con1, trans)

                ' The new cash transaction uses the same "SER" key, so a later modification can
                ' find it again through getcashid.
                cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtppDate.Value.ToShortDateString, txttotalamount.Text.Trim, 0, "SER" + txtComplaintRegno.Text.Trim, txtcustname.Text.Trim.ToUpper + "-Service Charge", txtfyear.Text.Trim, con1, trans)


                ' Marks the complaint register entry identified by txtcno and txtmeslno within the
                ' transaction.
                updatecrm = se.updatecomplaintregister1(txtcno.Text.Trim, txtmeslno.Text.Trim, con1, trans)

                '''''''''''''''''''''''Print details into complaint register''''''''''''''''''
                cr.updateprintcomplaint(dgviewspare.CurrentRow.Cells("colCust").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("coladdress").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colplace").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colphone").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("cxolComapny").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colModel").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colslno").Value.ToString.Trim, txtservicecharge.Text.Trim, dtppDate.Value.ToShortDateString, Val(txtsparecost.Text), Val(txtIncentive.Text), con1, trans)

                ' con1 is also closed in Finally, which covers both this path and the rollback
                ' path.
                trans.Commit()
                con1.Close()
                Catch ex As Exception
                    ' After a commit or rollback, SqlTransaction.Connection becomes Nothing, so
                    ' this rolls back only a transaction that is still pending. The exception is
                    ' then rethrown to the caller.
                    If trans.Connection IsNot Nothing Then trans.Rollback()
                    Throw
                Finally
                    con1.Close()
                End Try
                '''''''''''''''''''''''''online transaction trigger'''''''''''''''''''
                Dim stroff As String = ""
                ' A non-empty online connection string triggers the background update. Otherwise
                ' the user simply gets a completion message.
                stroff = con.getconnstr()
                If stroff <> "" Then

                    With ProgressBackgroundForOnline1
                        .Label5.Text = "Online Connection attained!.. updatation started.."
                        .ProgressBar1.Value = 0
                        ' The IsBusy check avoids the InvalidOperationException that
                        ' RunWorkerAsync throws while the worker is still running.
                        If Not .BackgroundWorker1.IsBusy Then .BackgroundWorker1.RunWorkerAsync()
                    End With

                Else
                    MsgBox("The work has been completed ", MsgBoxStyle.Information, "Completed")

                End If


                ' The form is cleared and its load handler is run again, so the grids reflect the
                ' committed data.
                clear()
                assignwork_Load(sender, e)
            End If


        End If

    End Sub
    ''' <summary>
    ''' Returns the cashid of the matching status-0 row in cashtransactionhistory. With several
    ''' matches the last one read wins, and with none the function returns Nothing. It must run on
    ''' con1 inside trans so it can see rows written earlier in the same transaction.
    ''' </summary>
    Function getcashid(ByVal payid As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        Dim cmd As SqlCommand
        cmd = New SqlCommand("select cashid from cashtransactionhistory where  status=0 and payid=@payid", con1, trans)
        cmd.Parameters.Add("@payid", SqlDbType.VarChar, 200).Value = payid
        Dim dr5 As SqlDataReader
        dr5 = cmd.ExecuteReader
        While dr5.Read
            getcashid = dr5(0)
        End While
        dr5.Close()

    End Function
    ''' <summary>
    ''' Refills cmbCategory from sp.LoadCategoryByEng for the given engineer and selects the first
    ''' entry. EngName has no declared type, so any value from a grid cell can be passed.
    ''' </summary>
    Public Sub LoadCategory(EngName)

        Dim aryMonths As New ArrayList
        aryMonths.Clear()
        Me.cmbCategory.Items.Clear()
        Me.cmbCategory.Text = ""
        aryMonths = sp.LoadCategoryByEng(EngName)

        For x As Integer = 0 To aryMonths.Count - 1
            Me.cmbCategory.Items.Add(aryMonths.Item(x))
        Next

        Try
            ' On an empty list, SelectedIndex = 0 throws, and the empty Catch leaves the combo
            ' with no selection.
            Me.cmbCategory.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Refills cmbSubcategory for the category text currently in cmbCategory (trimmed and
    ''' upper-cased) and the given engineer. It also blanks cmbspare, so a spare from an older
    ''' subcategory does not stay shown.
    ''' </summary>
    Public Sub LoadSubCategory(ByVal EngName As String)

        Dim aryMonths As New ArrayList
        aryMonths.Clear()
        Me.cmbSubcategory.Items.Clear()
        Me.cmbSubcategory.Text = ""
        Me.cmbspare.Text = ""
        aryMonths = sp.LoadSubCategoryByEng(Me.cmbCategory.Text.Trim.ToUpper, EngName)

        For x As Integer = 0 To aryMonths.Count - 1
            Me.cmbSubcategory.Items.Add(aryMonths.Item(x))
        Next

        Try
            ' As in LoadCategory, an empty list leaves the combo with no selection instead of
            ' raising an error.
            Me.cmbSubcategory.SelectedIndex = 0
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Enter moves forward to the subcategory combo, and Escape moves back to the warranty radio
    ''' button.
    ''' </summary>
    Private Sub cmbCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbSubcategory.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.rbyes.Focus()
        End If
    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged


        Try
            ' The engineer comes from the colsname cell of the selected dgviewspare row. The empty
            ' Catch absorbs the failure when no row is selected.
            LoadSubCategory(dgviewspare.CurrentRow.Cells("colsname").Value)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmbCategory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategory.TextChanged
        ' Typing a category clears the dependent selections. The subcategory list is reloaded only
        ' when an item is selected.
        Me.cmbSubcategory.Text = ""
        Me.cmbspare.Text = ""
    End Sub
    ''' <summary>
    ''' Enter moves forward to the spare combo, and Escape moves back to the category combo.
    ''' </summary>
    Private Sub cmbSubcategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbSubcategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbspare.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.cmbCategory.Focus()
        End If
    End Sub

    Private Sub cmbSubcategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSubcategory.SelectedIndexChanged
        ' Loads the spare list for the chosen subcategory, using the engineer in the selected
        ' dgviewspare row.
        loadspares(dgviewspare.CurrentRow.Cells("colsname").Value)


    End Sub

    Private Sub cmbSubcategory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSubcategory.TextChanged
        ' Editing the subcategory text clears the chosen spare, so it cannot point at another
        ' subcategory.
        Me.cmbspare.Text = ""
    End Sub

    Private Sub lblsno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblsno.Click

    End Sub

    Private Sub txtComplaintRegno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComplaintRegno.TextChanged

    End Sub
    Private Sub txtquantity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtquantity.TextChanged


    End Sub
    ''' <summary>
    ''' Reads every receiptno from servicemaster in ascending order into a DataTable and makes it
    ''' the textbox's suggest-and-append autocomplete source.
    ''' </summary>
    Private Function AutoCompleteFields(ByVal TxtBox As TextBox)

        Dim dt As New DataTable
        Dim sql As String
        Dim sqlDAAutoComplete As SqlDataAdapter
        Dim acsc As AutoCompleteStringCollection

        sql = " select receiptno from servicemaster order by 1"

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        sqlDAAutoComplete = New SqlDataAdapter(sql, con.dupcon)

        sqlDAAutoComplete.Fill(dt)


        acsc = New AutoCompleteStringCollection()

        acsc.Clear()

        Try

            For i As Integer = 0 To dt.Rows.Count - 1

                acsc.Add(dt.Rows(i).Item(0))


            Next

        Catch ex As SqlException


            MsgBox(ex.Message)
        End Try
        con.dupcon.Close()

        ' The collection is assigned even when it is empty, which replaces any earlier
        ' suggestions.
        TxtBox.AutoCompleteCustomSource = acsc

        TxtBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        TxtBox.AutoCompleteSource = AutoCompleteSource.CustomSource


    End Function

    ''' <summary>
    ''' The category and subcategory lists are reloaded for the selected row's engineer only while
    ''' btnModify is enabled, so they follow the engineer shown while a record is being modified.
    ''' </summary>
    Private Sub lblEngg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEngg.TextChanged

        If btnModify.Enabled = True Then
            LoadCategory(dgviewspare.CurrentRow.Cells("colsname").Value)
            LoadSubCategory(dgviewspare.CurrentRow.Cells("colsname").Value)
        End If
    End Sub

End Class
