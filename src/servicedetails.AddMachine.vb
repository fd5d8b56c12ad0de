' Handles the machine-entry part of the service details form: cascading category, subcategory and
' spare lists, company and model lists, lookups of receipt and complaint numbers, and adding
' machines as rows of the dgviewspare grid. A change to lblEngg's text loads categories. Selecting
' the first category loads subcategories, and selecting a subcategory loads spares; each of these
' steps reads the engineer from the colsname cell of the grid's current row. Adding a machine runs
' a chain of checks against several tables before a grid row is written and then filled with AMC
' data. Database work goes through con.sqlcon, con.dupcon, con1, or a connection and transaction
' passed in, and most helpers open a connection only when it is closed and close it afterwards.
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class servicedetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads cashid from status=0 rows for the pay id using the caller's connection and
    ''' transaction, so it must run while that transaction is open. When several rows match, the
    ''' last one read wins, and when none match the result is Nothing.
    ''' </summary>
    Public Function getcashid(ByVal payid As String, con1 As SqlConnection, trans As SqlTransaction) As String
        Dim cmd1 As New SqlCommand("select cashid from cashtransactionhistory where  status=0 and payid=@payid", con1, trans)
        cmd1.Parameters.Add("@payid", SqlDbType.VarChar, 200).Value = payid

        Dim cashid As String
        Dim dr As SqlDataReader = cmd1.ExecuteReader
        While (dr.Read())
            cashid = dr(0)

        End While
        dr.Close()
        Return (cashid)
    End Function
    ''' <summary>
    ''' Refills cmbCategory with the categories sp returns for the given engineer; EngName has no
    ''' declared type, so whatever object is passed goes straight to sp. Clearing the text raises
    ''' cmbCategory_TextChanged, which blanks the subcategory and spare boxes before the new list
    ''' arrives.
    ''' </summary>
    Sub LoadCategory(ByVal EngName)
        Dim al As New ArrayList
        al.Clear()
        cmbCategory.Items.Clear()

        cmbCategory.Text = ""
        al = sp.LoadCategoryByEng(EngName)
        For i As Integer = 0 To al.Count - 1
            cmbCategory.Items.Add(al.Item(i))
        Next
        ' Selecting index 0 raises cmbCategory_SelectedIndexChanged, which loads subcategories and
        ' in turn spares; on an empty list the assignment throws and is ignored, leaving nothing
        ' selected.
        Try
            cmbCategory.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills cmbSubcategory for the category now shown in cmbCategory (trimmed and upper-cased) and
    ''' the given engineer, after blanking the subcategory and spare text.
    ''' </summary>
    Sub LoadSubCategory(ByVal EngName As String)
        Dim al As New ArrayList
        al.Clear()
        cmbSubcategory.Items.Clear()

        cmbSubcategory.Text = ""
        cmbspare.Text = ""
        al = sp.LoadSubCategoryByEng(cmbCategory.Text.Trim.ToUpper, EngName)
        For i As Integer = 0 To al.Count - 1
            cmbSubcategory.Items.Add(al.Item(i))
        Next
        ' Setting index 0 raises cmbSubcategory_SelectedIndexChanged synchronously, so an
        ' exception from loadspares there is swallowed by this Catch too; an empty list throws
        ' here and is ignored.
        Try
            cmbSubcategory.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbSubcategory.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            rbyes.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The engineer comes from the colsname cell of the grid's current row, not from lblEngg; with
    ''' no current row the lookup throws and no subcategories load.
    ''' </summary>
    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged
        Try
            LoadSubCategory(dgviewspare.CurrentRow.Cells("colsname").Value)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any edit to the category, including the blanking done in LoadCategory, discards the
    ''' dependent subcategory and spare text.
    ''' </summary>
    Private Sub cmbCategory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.TextChanged
        cmbSubcategory.Text = ""
        cmbspare.Text = ""
    End Sub
    Private Sub cmbSubcategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbSubcategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbspare.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cmbCategory.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Has no Try of its own; when raised from LoadSubCategory, its exceptions end up in that
    ''' method's Catch.
    ''' </summary>
    Private Sub cmbSubcategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubcategory.SelectedIndexChanged
        loadspares(dgviewspare.CurrentRow.Cells("colsname").Value)
    End Sub

    Private Sub cmbSubcategory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubcategory.TextChanged
        cmbspare.Text = ""
    End Sub

    Private Sub lblsno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblsno.Click

    End Sub

    Private Sub txtComplaintRegno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtquantity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtquantity.TextChanged

    End Sub


    ''' <summary>
    ''' Attaches a suggest-and-append list to the given text box: txtCmpNo gets complaint numbers
    ''' whose state is Yes, and any other box gets status-0 receipt numbers. It returns no value and
    ''' closes con.dupcon afterwards even if the connection was already open on entry.
    ''' </summary>
    Private Function AutoCompleteFields(ByVal TxtBox As TextBox)
        Dim dtable As New DataTable
        Dim SqCmdBuilder As SqlDataAdapter
        Dim Autoc As AutoCompleteStringCollection
        Dim i As Integer
        Dim Cmd As String
        If TxtBox.Name = "txtCmpNo" Then
            Cmd = " select cno from complaint_records where state='Yes' order by 1"
        Else
            Cmd = " select receiptno from servicemaster where status=0 order by 1"
        End If
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
        SqCmdBuilder = New SqlClient.SqlDataAdapter(Cmd, con.dupcon)
        SqCmdBuilder.Fill(dtable)
        Autoc = New AutoCompleteStringCollection()
        Autoc.Clear()
        ' The Try covers only the copy loop; an error from Fill above goes to the caller instead.
        Try
            For i = 0 To dtable.Rows.Count - 1
                Autoc.Add(dtable.Rows(i)(0))
            Next
        Catch odbcex As SqlClient.SqlException
            MsgBox(odbcex.Message)
        End Try
        con.dupcon.Close()
        TxtBox.AutoCompleteCustomSource = Autoc
        TxtBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        TxtBox.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Function
    ''' <summary>
    ''' Switches the form to lookup mode: shows cmbSearch, makes txtCmpNo read-only and lists
    ''' status-0 receipt numbers to pick from. Picking one runs loadreportformodify through
    ''' cmbSearch_SelectedIndexChanged.
    ''' </summary>
    Private Sub FindEntry()
        Dim dtable As New DataTable
        cmbSearch.Visible = True
        cmbSearch.Focus()


        txtCmpNo.ReadOnly = True
        ' Casting receiptno to integer makes the order numeric, so 9 sorts before 10, and GROUP BY
        ' lists each receipt number once even when it has several rows.
        Dim StrCmd As String = " SELECT receiptno FROM  (SELECT        CAST(receiptno AS integer) AS receiptno FROM SERVICEMASTER WHERE (status = 0) GROUP BY receiptno) AS t ORDER BY receiptno "
        dtable.Rows.Clear()
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
        Dim dadapter = New SqlClient.SqlDataAdapter(StrCmd, con.dupcon)
        dadapter.Fill(dtable)
        cmbSearch.Items.Clear()
        Try
            For i = 0 To dtable.Rows.Count - 1
                cmbSearch.Items.Add(dtable.Rows(i)(0))
            Next
        Catch Ex As SqlClient.SqlException
            MsgBox(Ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Every change to the engineer label reloads the whole category, subcategory and spare chain.
    ''' </summary>
    Private Sub lblEngg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEngg.TextChanged
        LoadCategory(lblEngg.Text.Trim.ToUpper)
    End Sub
    ''' <summary>
    ''' Returns the qty stored in sevicespare_details for the category, subcategory, spare, batch
    ''' code and receipt number now shown on the form. If no row matches it returns 0, and if
    ''' several match only the first counts.
    ''' </summary>
    Private Function OldQty() As Integer
        If con1.State = ConnectionState.Closed Then con1.Open()
        Dim odldqty As Integer
        Dim da As SqlDataAdapter
        Dim dt1 As New DataTable
        da = New SqlDataAdapter(" select qty from sevicespare_details where category=@category and subcategory=@subcategory and spare=@itemname and batchcode=@batchcode and receiptno=@cno ", con1)
        da.SelectCommand.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = cmbCategory.Text.Trim.ToUpper

        da.SelectCommand.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = cmbSubcategory.Text.Trim.ToUpper

        da.SelectCommand.Parameters.Add("@Itemname", SqlDbType.VarChar, 500).Value = cmbspare.Text.Trim.ToUpper
        da.SelectCommand.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = cbobcode.Text.Trim.ToUpper
        da.SelectCommand.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = txtCmpNo.Text.Trim

        da.Fill(dt1)
        con1.Close()
        If dt1.Rows.Count > 0 Then
            odldqty = dt1.Rows(0)(0)
        End If
        Return odldqty
    End Function

    ''' <summary>
    ''' Enter jumps to bntcompleted when it is enabled, otherwise to btnModify.
    ''' </summary>
    Private Sub txtIncentive_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIncentive.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bntcompleted.Enabled Then
                bntcompleted.Focus()
            Else
                btnModify.Focus()
            End If
        End If
    End Sub

    Private Sub txtIncentive_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIncentive.TextChanged

    End Sub

    Private Sub txtfyear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfyear.TextChanged

    End Sub
    ''' <summary>
    ''' Returns the show_incentive flag from companymaster, taking the last row read; no rows, or an
    ''' error after its message box, give False.
    ''' </summary>
    Private Function Enable_Incentive() As Boolean
        Dim status As Boolean
        Try
            If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
            Dim cmd As New SqlCommand("select show_incentive from companymaster ", con.sqlcon)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            While dr.Read
                status = dr(0)
            End While
            dr.Close()
            con.dupcon.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return status
    End Function
    ''' <summary>
    ''' On Enter, Button1 is enabled only while txtCmpNo is editable, and LoadComplaint runs only in
    ''' that case, so in the read-only lookup mode set by FindEntry the complaint is not reloaded.
    ''' Categories reload either way, and their errors are ignored.
    ''' </summary>
    Private Sub txtCmpNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCmpNo.KeyDown

        If e.KeyCode = Keys.Enter Then
            If txtCmpNo.ReadOnly Then
                Button1.Enabled = False
            Else
                Button1.Enabled = True
            End If
            If Not txtCmpNo.ReadOnly Then LoadComplaint()
            Try
                LoadCategory(lblEngg.Text.Trim.ToUpper)
            Catch ex As Exception

            End Try
        End If

    End Sub
    Private Sub txtCmpNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCmpNo.LostFocus

    End Sub

    Private Sub txtCmpNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCmpNo.TextChanged

    End Sub


    Private Sub cboCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCompany.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboModel.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtphone.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears and reloads the model list for the chosen company; a SqlException closes this form
    ''' and shows the login form.
    ''' </summary>
    Private Sub cboCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCompany.SelectedIndexChanged

        Try
            cboModel.Text = ""
            cboModel.Items.Clear()
            autocompletemodel()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub


    ''' <summary>
    ''' Fills cboModel with the models mac returns for the upper-cased company text and preselects
    ''' the first; on an empty list the selection throws, and the error is ignored.
    ''' </summary>
    Sub autocompletemodel()
        Dim al As New ArrayList
        cboModel.Items.Clear()
        cboModel.Text = ""
        al = mac.Autocompletemodel(cboCompany.Text.Trim.ToUpper)
        For i As Integer = 0 To al.Count - 1
            cboModel.Items.Add(al.Item(i))
        Next
        Try
            cboModel.SelectedIndex = 0
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Forwards each text change to the selection handler, so typing in the company box reloads the
    ''' models on every keystroke.
    ''' </summary>
    Private Sub cboCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCompany.TextChanged
        cboCompany_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub cboModel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboModel.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSlNo.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cboCompany.Focus()
        End If
    End Sub

    Private Sub cboModel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboModel.Leave

    End Sub

    Private Sub cboModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboModel.SelectedIndexChanged

    End Sub

    Private Sub txtSlNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnAmcAdd.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cboModel.Focus()
        End If
    End Sub


    Private Sub txtSlNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Returns "exist" when a status-0 row in stamping_details, or failing that in
    ''' customer_records, has the same company, model and serial number but both a different name
    ''' and a different place; otherwise it returns "notexist". A row that shares either the name or
    ''' the place with the given customer does not count. Example: a machine recorded for name A at
    ''' place P, checked for name B at place P, gives "notexist".
    ''' </summary>
    Function checkduplicate(ByVal company As String, ByVal model As String, ByVal slno As String, ByVal CName As String, ByVal Place As String) As String
        Dim dt As New DataTable

        Dim msg As String = "notexist"
        Dim da As New SqlDataAdapter("select company,model,meslno from stamping_details where status=0 and (company = @company) AND (model = @model) AND (meslno = @meslno) AND (name <> @name) AND (place <> @place) ", con.sqlcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = slno
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = CName
        da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = Place

        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        con.sqlcon.Close()
        If dt.Rows.Count > 0 Then
            msg = "exist"
        End If
        ' customer_records is queried only when stamping_details found nothing.
        If msg <> "exist" Then
            Dim dt1 As New DataTable
            msg = "notexist"
            Dim da1 As New SqlDataAdapter("select company,model,meslno from customer_records where status=0  and (company = @company) AND (model = @model) AND (meslno = @meslno) AND (name <> @name) AND (place <> @place)", con.sqlcon)
            da1.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            da1.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            da1.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = slno
            da1.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = CName
            da1.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = Place
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da1.Fill(dt1)
            con.sqlcon.Close()
            If dt1.Rows.Count > 0 Then
                msg = "exist"
            End If
        End If
        Return msg
    End Function
    ''' <summary>
    ''' Adds the machine typed into the company, model and serial boxes as a new grid row. The three
    ''' empty-field checks only show a message and set focus, then fall through to the shared tail
    ''' below. Every later check (unknown company/model, checkduplicate, a duplicate already in the
    ''' grid, and the three amc checks) shows a message and leaves with Exit Sub.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmcAdd.Click
        Dim j As Integer
        Try
            lblOldMachineId.Text = ""
            ' The machine id is looked up before any validation, so the label is filled even when
            ' a later check rejects the entry.
            lblOldMachineId.Text = FetchMachineID(cboCompany.Text.Trim, cboModel.Text.Trim, txtSlNo.Text.Trim)
            If cboCompany.Text.Trim = "" Then
                MsgBox("Please select the company", MsgBoxStyle.Information)
                cboCompany.Focus()
            ElseIf cboModel.Text.Trim = "" Then
                MsgBox("Please select the Model", MsgBoxStyle.Information)
                cboModel.Focus()
            ElseIf txtSlNo.Text.Trim = "" Then
                MsgBox("Please enter the machine slno", MsgBoxStyle.Information)
                txtSlNo.Focus()

            ElseIf Company_ModelAndMeslnoCheck1(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper) = "The Machine does not exist!,Please try another model" Then
                MsgBox("Company/Model Does not Exist", MsgBoxStyle.Information)
                cboCompany.Focus()
                Exit Sub

            ElseIf checkduplicate(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, txtSlNo.Text.Trim.ToUpper, txtcustname.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper) = "exist" Then
                MsgBox("machine with this slno. already Exist for another customer", MsgBoxStyle.Information)
                txtSlNo.Focus()
                Exit Sub
            Else
                ' Compares against rows already in the grid, so the same company, model and serial
                ' number cannot be added to it twice.
                For j = 0 To dgviewspare.Rows.Count - 1
                    If cboCompany.Text.Trim.ToUpper = dgviewspare.Rows(j).Cells("cxolComapny").Value _
                        And cboModel.Text.Trim.ToUpper = dgviewspare.Rows(j).Cells("colModel").Value _
                        And txtSlNo.Text.Trim.ToUpper = dgviewspare.Rows(j).Cells("colslno").Value Then
                        MsgBox("Machine Already Exist ", MsgBoxStyle.Information)
                        txtSlNo.Focus()
                        Exit Sub
                    End If
                Next
                ' The stock check runs first, then the two customer checks; each one stops the add
                ' when it finds a match.
                If amc.IsDupStock(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, txtSlNo.Text.Trim.ToUpper) Then
                    MsgBox("This machine is already exist in stock", MsgBoxStyle.Critical, "")
                    Exit Sub
                End If
                If amc.IsDupMachine(txtcustname.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, txtSlNo.Text.Trim.ToUpper) Then
                    MsgBox("This machine is already exist for another customer", MsgBoxStyle.Critical, "")
                    Exit Sub
                End If
                If amc.IsDupMachineCustomerRecords(txtcustname.Text.Trim.ToUpper, txtPlace.Text.Trim.ToUpper, txtphone.Text.Trim, cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, txtSlNo.Text.Trim.ToUpper) Then
                    MsgBox("This machine is already exist for another customer", MsgBoxStyle.Critical, "")
                    Exit Sub
                End If

                Dim dt, dtloadReport As New DataTable
                ' Its first row is read before Rows.Add, so an empty report throws into the Catch
                ' without leaving a half-filled row.
                dtloadReport = loadreport(txtCmpNo.Text.Trim.ToUpper)
                Dim serviceno As Object = dtloadReport.Rows(0)(0)
                dgviewspare.Rows.Add()
                j = dgviewspare.Rows.Count - 1
                ' Column 0 holds the Remove text, and columns 1 to 6 and 10 to 17 are written by
                ' index, so reordering grid columns changes where each value lands.
                dgviewspare.Rows(j).Cells(0).Value = "Remove"
                dgviewspare.Rows(j).Cells("cxolComapny").Value = cboCompany.Text.Trim.ToUpper()
                dgviewspare.Rows(j).Cells("colModel").Value = cboModel.Text.Trim.ToUpper()
                dgviewspare.Rows(j).Cells("colslno").Value = txtSlNo.Text.Trim.ToUpper()
                dgviewspare.Rows(j).Cells(1).Value = serviceno
                dgviewspare.Rows(j).Cells(2).Value = lblEngg.Text.ToUpper.Trim
                dgviewspare.Rows(j).Cells(3).Value = txtcustname.Text.ToUpper.Trim()
                dgviewspare.Rows(j).Cells(4).Value = txtcustaddress.Text.ToUpper.Trim
                dgviewspare.Rows(j).Cells(5).Value = txtPlace.Text.ToUpper.Trim()
                dgviewspare.Rows(j).Cells(6).Value = txtphone.Text.ToUpper.Trim()
                dgviewspare.Rows(j).Cells(10).Value = txtcomplaint.Text.ToUpper.Trim()
                dgviewspare.Rows(j).Cells(11).Value = txtCmpNo.Text.ToUpper.Trim()
                dgviewspare.Rows(j).Cells(15).Value = DtCmpDate.Value.ToShortDateString
                dgviewspare.Rows(j).Cells(16).Value = lblTYpe.Text.Trim.ToUpper
                dgviewspare.Rows(j).Cells("colRctNo").Value = lblRctNo.Text.Trim
                dgviewspare.Rows(j).Cells("colMachineID").Value = lblOldMachineId.Text.Trim
                ' Nill is the default AMC end date, kept when no AMC_DETAILS row matches.
                dgviewspare.Rows(j).Cells(12).Value = "Nill"

                ' Looks up the status-0 AMC contract for this customer, place and machine.
                ' Company, model and serial number are read by index from cells 7, 8 and 9 of the
                ' new row, not from the text boxes. Fill opens and closes con.dupcon itself when
                ' it is closed.
                Dim AMCdate As New SqlDataAdapter("SELECT  todate, withspare, amcstatus FROM   AMC_DETAILS WHERE        (status = 0) AND (company = @company) AND (model = @MODEL) AND (meslno = @meslno) AND (customer = @customer) AND (place = @place)", con.dupcon)
                AMCdate.SelectCommand.Parameters.Add("@Customer", SqlDbType.VarChar, 500).Value = txtcustname.Text.Trim.ToUpper
                AMCdate.SelectCommand.Parameters.Add("@Place", SqlDbType.VarChar, 500).Value = txtPlace.Text.Trim.ToUpper
                AMCdate.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = dgviewspare.Rows(j).Cells(7).Value
                AMCdate.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 500).Value = dgviewspare.Rows(j).Cells(8).Value
                AMCdate.SelectCommand.Parameters.Add("@MeslNo", SqlDbType.VarChar, 500).Value = dgviewspare.Rows(j).Cells(9).Value
                AMCdate.Fill(dt)
                If dt.Rows.Count > 0 Then
                    ' A todate equal to 01-jan-1900 is shown as Nill, the same as the no-contract
                    ' case. Only the first matching row is used, with withspare going to cell 13
                    ' and amcstatus to cell 14.
                    If dt.Rows(0)(0) = "01-jan-1900" Then
                        dgviewspare.Rows(j).Cells(12).Value = "Nill"
                    Else
                        dgviewspare.Rows(j).Cells(12).Value = dt.Rows(0)(0)
                    End If
                    dgviewspare.Rows(j).Cells(13).Value = dt.Rows(0)(1)
                    dgviewspare.Rows(j).Cells(14).Value = dt.Rows(0)(2)
                End If
            End If
            ' Also reached after the three empty-field checks, which do not exit. The serial box
            ' is cleared, and the engineer, customer, complaint, date, type and receipt fields are
            ' rewritten on every row, so all rows follow the form's current header values.
            txtSlNo.Text = ""
            cboCompany.Focus()
            For j = 0 To dgviewspare.Rows.Count - 1
                dgviewspare.Rows(j).Cells(2).Value = lblEngg.Text.ToUpper.Trim
                dgviewspare.Rows(j).Cells(3).Value = txtcustname.Text.ToUpper.Trim()
                dgviewspare.Rows(j).Cells(4).Value = txtcustaddress.Text.ToUpper.Trim
                dgviewspare.Rows(j).Cells(5).Value = txtPlace.Text.ToUpper.Trim()
                dgviewspare.Rows(j).Cells(6).Value = txtphone.Text.ToUpper.Trim()
                dgviewspare.Rows(j).Cells(11).Value = txtCmpNo.Text.Trim.ToUpper()
                dgviewspare.Rows(j).Cells(15).Value = DtCmpDate.Value.ToShortDateString
                dgviewspare.Rows(j).Cells(16).Value = lblTYpe.Text
                dgviewspare.Rows(j).Cells(17).Value = lblRctNo.Text
            Next

        Catch odbcex As Exception
            MsgBox(odbcex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Returns an empty string when mechine_details has a status-0 row for the company and model,
    ''' and the fixed not-exist message otherwise; the serial number plays no part.
    ''' </summary>
    Function Company_ModelAndMeslnoCheck1(ByVal company As String, ByVal model As String) As String
        Dim res As String = ""
        Dim cmd As New SqlClient.SqlCommand("select * from mechine_details where status=0 and company=@company and model=@model ", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim dr As SqlDataReader = cmd.ExecuteReader
        If dr.HasRows = False Then
            res = "The Machine does not exist!,Please try another model"
        End If
        dr.Close()
        con.sqlcon.Close()
        Return res
    End Function
    ''' <summary>
    ''' Leaving the search box hides it again, which ends the lookup mode that FindEntry started.
    ''' </summary>
    Private Sub cmbSearch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSearch.Leave
        cmbSearch.Visible = False
    End Sub
    ''' <summary>
    ''' Each selection runs loadreportformodify before the list is hidden.
    ''' </summary>
    Private Sub cmbSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSearch.SelectedIndexChanged
        loadreportformodify()
        cmbSearch.Visible = False
    End Sub
End Class
