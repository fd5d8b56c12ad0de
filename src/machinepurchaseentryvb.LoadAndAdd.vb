' Drives the machine purchase entry form: on load it fills lookups, autocomplete sources, the
' state list, the financial year and the stored mac/uid pair, and the Add button validates one
' model line and expands it into one grid row per unit. Each database helper here shares
' con.sqlcon, opening it only if it is closed and closing it after reading, so callers must not
' expect it to stay open. Grid totals are recomputed from every row on each add, then changes()
' runs on those sums.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class machinepurchaseentryvb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Whenever the form itself takes focus, focus moves straight to the purchase date picker.
    ''' </summary>
    Private Sub machinepurchaseentryvb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        dtppDate.Focus()
    End Sub

    Private Sub machinepurchaseentryvb_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        ' dt holds the selecttype result for the current company; only its first cell is used, as
        ' the state for a Local purchase.
        dt = op.selecttype(com.fetch_company)
        lblPNo.Text = mac.fetchpno

        Dim d As String
        ' The code from checkdemo1 is stored in d and not read again in this method.
        d = checkdemo1()
        autocompletedistributer()
        autocompleteplace()
        autocompletesalesman()
        autocompleteremarks()
        autocompletebank()
        autocompletecompany()
        btnPurchase.Enabled = True
        rb1.Checked = True

        btnmodify.Enabled = False
        dtppDate.Focus()

        ' Index 0 is forced first so the Local/other branch below always sees a defined choice.
        cmbchoice.SelectedIndex = 0
        If cmbchoice.Text = "Local" Then
            ' Throws if selecttype returned no rows, since row 0 is read without a count check.
            cmbstate.Text = dt.Rows(0).Item(0)
        Else
            cmbstate.Text = ""
            Dim arr5 As New ArrayList
            Dim i8 As Integer
            ' For a non-local choice the state box is refilled with every distinct state already
            ' recorded on active purchase detail rows.
            arr5 = loadstate()
            cmbstate.Items.Clear()
            For i8 = 0 To arr5.Count - 1
                cmbstate.Items.Add(arr5(i8))
            Next
        End If


        Dim dtt As New DataTable
        dtt = fc.fetch_fina_year

        Try
            ' Shows the year as first and second column joined by a slash; with no financial year
            ' row, the IndexOutOfRangeException is caught and the user is told to set one.
            txtfyear.Text = dtt.Rows(0).Item(0) & "/" & dtt.Rows(0).Item(1)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try

        Dim dt6 As New DataTable
        companyname1 = com.fetch_company

        ' macid starts as this machine's address but is replaced below when the database already
        ' holds a mac/uid pair.
        macid = macclass.getMacAddress()
        dt6 = op.fetch_mac_uid(com.fetch_dbname)
        If dt6.Rows.Count > 0 Then
            macid = dt6.Rows(0).Item(0)
            uid = dt6.Rows(0).Item(1)

        End If
        ' Rights are applied for the user name shown on the master form, trimmed.
        User.SetUserRights(master1.lblUser.Text.Trim)

    End Sub

    ''' <summary>
    ''' Returns the distinct state values from MECHINE_PURCHASE_DETAILS rows with status 0, in
    ''' reader order; an empty table gives an empty list.
    ''' </summary>
    Public Function loadstate() As ArrayList
        Dim arr5 As New ArrayList
        Dim cmd5 As New SqlCommand("select distinct(state) from MECHINE_PURCHASE_DETAILS where status=0 ", con.sqlcon)
        Dim rd5 As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        rd5 = cmd5.ExecuteReader()
        While rd5.Read
            arr5.Add(rd5(0))
        End While
        rd5.Close()
        con.sqlcon.Close()

        Return arr5

    End Function
    ''' <summary>
    ''' Reads every code row but keeps only the last one read; with no rows cd is never assigned and
    ''' Nothing is returned.
    ''' </summary>
    Public Function checkdemo1() As String
        Dim cd As String
        Dim cmd5 As New SqlCommand("select code from demotable", con.sqlcon)
        Dim rd5 As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        rd5 = cmd5.ExecuteReader()
        While rd5.Read
            cd = rd5(0)
        End While
        rd5.Close()
        con.sqlcon.Close()

        Return cd


    End Function



    ''' <summary>
    ''' Adds the machine and spares purchase counts, shows the sum, and calls changedstatuslogin
    ''' once the sum reaches 30; for example 18 + 12 = 30 triggers it, 29 does not.
    ''' </summary>
    Public Sub checkdemo()
        Dim check1, check2, ctotal As Integer
        check1 = mac.getcountpurchasemastermachine()
        check2 = mac.getcountpurchasemasterspares()
        ctotal = check1 + check2
        MsgBox(ctotal)
        If ctotal >= 30 Then
            Dim int3 As Integer
            int3 = mac.changedstatuslogin()
        End If
    End Sub

    ''' <summary>
    ''' Same threshold rule as checkdemo, but counting machine and spares stock instead of
    ''' purchases.
    ''' </summary>
    Public Sub checkstock()
        Dim check1, check2, ctotal As Integer
        check1 = mac.getcountstockmachine()
        check2 = mac.getcountstockspares()
        ctotal = check1 + check2
        MsgBox(ctotal)
        If ctotal >= 30 Then
            Dim int3 As Integer
            int3 = mac.changedstatuslogin()
        End If
    End Sub

    Public Sub autocompletebank()
        Dim accol As New AutoCompleteStringCollection
        accol = mac.autocompletebankname()
        txtbank.AutoCompleteCustomSource = accol
        txtbank.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtbank.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub

    Public Sub autocompletedistributer()
        Dim accol As New AutoCompleteStringCollection
        ' Distributor uses Suggest only, so it lists matches without filling in the rest of the
        ' text as the other boxes do.
        accol = mac.AutocompleteDistributer(0)
        txtDistributer.AutoCompleteCustomSource = accol
        txtDistributer.AutoCompleteMode = AutoCompleteMode.Suggest
        txtDistributer.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

    Public Sub autocompleteplace()
        Dim accol As New AutoCompleteStringCollection
        accol = mac.AutoCompleteplace()
        txtplace.AutoCompleteCustomSource = accol
        txtplace.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtplace.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

    Public Sub autocompleteremarks()
        Dim accol As New AutoCompleteStringCollection
        accol = mac.AutoCompleteRemarks()
        txtRemarks.AutoCompleteCustomSource = accol
        txtRemarks.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtRemarks.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub


    Public Sub autocompletesalesman()
        Dim accol As New AutoCompleteStringCollection
        accol = mac.AutoCompleteSalesman()
        txtSalesman.AutoCompleteCustomSource = accol
        txtSalesman.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtSalesman.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub


    ''' <summary>
    ''' Rebuilds the manufacturer list and selects the first entry; with an empty list the exception
    ''' from SelectedIndex = 0 is swallowed and nothing is selected.
    ''' </summary>
    Public Sub autocompletecompany()
        Dim arr As New ArrayList
        cbocompany.Items.Clear()
        arr = mac.Autocompletecompany()
        For i = 0 To arr.Count - 1
            cbocompany.Items.Add(arr(i))
        Next
        Try
            cbocompany.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clears the models and reloads only those for the current manufacturer, matched on its
    ''' trimmed upper-case text, then selects the first if any.
    ''' </summary>
    Public Sub autocompletemodel()
        Dim arr As New ArrayList
        cbomodel.Items.Clear()
        cbomodel.Text = ""
        arr = mac.Autocompletemodel(cbocompany.Text.Trim.ToUpper)
        For i = 0 To arr.Count - 1
            cbomodel.Items.Add(arr(i))
        Next
        Try
            cbomodel.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The machine ID is regenerated on every click, before and regardless of validation.
        lblMachineID.Text = "M" & GenerateMachineID()   'generate unique machine id
        Try
            txtNetAmt.Text = 0
            Dim k As Integer
            Dim A() As String
            ' Checks run in order and stop at the first failure, focusing the offending box:
            ' manufacturer, model, numeric qty, numeric tax, nonzero qty, positive purchase price,
            ' positive selling price, numeric sale tax.
            If cbocompany.Text.Trim = "" Then
                MsgBox("Please select a manufacturar's name", MsgBoxStyle.Information, "Select Manufacturar")
                cbocompany.Focus()

            ElseIf cbomodel.Text.Trim = "" Then
                MsgBox("Please select a mechine model", MsgBoxStyle.Information, "Select Model")
                cbomodel.Focus()
            ElseIf Not IsNumeric(txtQty.Text) Then
                MsgBox("Please enter valid Qty ", MsgBoxStyle.Information, "Mechine Qty")
                txtQty.Focus()
            ElseIf Not IsNumeric(txttax.Text.Trim.Trim) Then
                MsgBox("Please enter tax percent", MsgBoxStyle.Information, "Tax Amount")
                txttax.Clear()
                txttax.Focus()

            ElseIf Val(txtQty.Text) = 0 Then
                MsgBox("Please enter the Qty ", MsgBoxStyle.Information, "Mechine Qty")
                txtQty.Focus()
                MsgBox("Please enter the Starting SlNo", MsgBoxStyle.Information)

            ElseIf Not IsNumeric(txtPPrice.Text.Trim) Then
                MsgBox("Please enter the purchase price", MsgBoxStyle.Information, "Purchase Price")
                txtPPrice.Clear()
                txtPPrice.Focus()
            ElseIf Val(txtPPrice.Text.Trim) <= 0 Then
                MsgBox("Please enter the purchase price", MsgBoxStyle.Information, "Purchase Price")
                txtPPrice.Clear()
                txtPPrice.Focus()
            ElseIf Not IsNumeric(txtSPrice.Text.Trim) Then
                MsgBox("Please enter the selling price", MsgBoxStyle.Information, "Selling Price")
                txtSPrice.Clear()
                txtSPrice.Focus()
            ElseIf Val(txtSPrice.Text.Trim) <= 0 Then
                MsgBox("Please enter the selling price", MsgBoxStyle.Information, "Selling Price")
                txtSPrice.Clear()
                txtSPrice.Focus()
            ElseIf Not IsNumeric(txtStax.Text.Trim) Then
                MsgBox("Please enter the sale tax", MsgBoxStyle.Information, "Selling Price")
                txtStax.Clear()
                txtStax.Focus()
            Else
                '***********************CHECK COMPANY,MODEL AND SL_NO ******************************


                Dim l As String
                l = mac.Company_ModelAndMeslnoCheck1(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper)

                ' The result is matched against this exact message text, so any change to that
                ' string in the check method disables this guard.
                If l = "The Machine does not exist!,Please try another model" Then
                    MsgBox("The Machine does not exist!,Please try another model", MsgBoxStyle.Information, "Invalid")
                    cbocompany.Focus()
                    Exit Sub
                End If
                Dim arr4 As New ArrayList

                ' Builds the serial numbers this add would create, using the same format as the
                ' grid rows below so they can be compared directly.
                For i1 As Integer = 0 To Val(txtQty.Text) - 1
                    arr4.Add(lblPNo.Text & "-" & Mid(cbocompany.Text, 1, 2) & "-" & Mid(cbomodel.Text, 1, 2) & "-" & txtPPrice.Text.Trim & "-" & i1 + 1)
                Next


                Dim i, j, existind As Integer

                ' Count - 2 skips the grid's trailing new-entry row; a row is a duplicate only
                ' when manufacturer, model (column "col") and serial all match.
                For i = 0 To dgv.Rows.Count - 2
                    For j = 0 To arr4.Count - 1
                        If cbocompany.Text.Trim.ToUpper = dgv.Rows(i).Cells("colManufacturar").Value And cbomodel.Text.Trim.ToUpper = dgv.Rows(i).Cells("col").Value And arr4(j) = dgv.Rows(i).Cells("colSlno").Value Then
                            MsgBox("Item Already Exist", MsgBoxStyle.Critical, "Duplicate Entry")
                            Exit Sub
                        End If
                    Next
                Next

                ' Val comparison: 800 selling against 1000 purchase asks for confirmation, and No
                ' aborts the add.
                If Val(txtSPrice.Text) < Val(txtPPrice.Text) Then
                    If MsgBox("The selling price is less than the purchase price ..Do you want to proceed..", MsgBoxStyle.YesNo, "Selling Price") = MsgBoxResult.No Then
                        txtSPrice.Focus()
                        Exit Sub
                    End If

                End If

                For i = 0 To Val(txtQty.Text) - 1
                    ' NewRowIndex names the placeholder row, and Rows.Add inserts before it, so
                    ' existind is the index of the row just added; this needs the grid to keep its
                    ' new-entry row.
                    existind = dgv.NewRowIndex()
                    dgv.Rows.Add()
                    dgv.Rows(existind).Cells(1).Value = existind + 1
                    dgv.Rows(existind).Cells(2).Value = cbocompany.Text.ToUpper
                    dgv.Rows(existind).Cells(3).Value = cbomodel.Text.ToUpper
                    ' Serial is PNo-first two letters of manufacturer-first two of
                    ' model-price-unit number, e.g. PNo 12, SINGER, ZX100, 4500, first unit gives
                    ' 12-SI-ZX-4500-1.
                    dgv.Rows(existind).Cells(4).Value = lblPNo.Text & "-" & Mid(cbocompany.Text, 1, 2) & "-" & Mid(cbomodel.Text, 1, 2) & "-" & txtPPrice.Text.Trim & "-" & i + 1
                    dgv.Rows(existind).Cells(5).Value = Val(txtPPrice.Text)
                    ' Purchase tax per unit is price times rate over 100, e.g. 1000 at 5 gives 50.
                    dgv.Rows(existind).Cells(6).Value = ((dgv.Rows(existind).Cells(5).Value * Val(txttax.Text.Trim)) / 100)
                    dgv.Rows(existind).Cells("colchoice").Value = cmbchoice.Text.Trim
                    dgv.Rows(existind).Cells("colstate").Value = cmbstate.Text.Trim

                    dgv.Rows(existind).Cells("colSprice").Value = txtSPrice.Text.Trim
                    dgv.Rows(existind).Cells("colStax").Value = txtStax.Text.Trim
                    ' This form takes the purchase tax as one rate, so the purchase CGST/SGST split
                    ' is 0; the sale split is the CGST/SGST boxes.
                    dgv.Rows(existind).Cells("colCGSTp").Value = 0
                    dgv.Rows(existind).Cells("colcgstamtp").Value = 0
                    dgv.Rows(existind).Cells("colSGSTp").Value = 0
                    dgv.Rows(existind).Cells("colsgstamt").Value = 0
                    dgv.Rows(existind).Cells("colCGST").Value = Val(txtcgst.Text)
                    dgv.Rows(existind).Cells("colSGST").Value = Val(txtsgst.Text)

                Next

                ' All totals are zeroed first because the loop below sums every grid row again
                ' rather than adding only the new ones.
                txtTAmt.Text = 0
                txtdiscount.Text = 0
                txtNetTax.Text = 0
                txtGtotal.Text = 0
                txtFright.Text = 0
                txttcgst.Text = 0
                txttsgst.Text = 0

                For i = 0 To dgv.Rows.Count - 2

                    ' Column 5 is the unit purchase price and column 6 the per-unit tax, so qty 3
                    ' at 1000 with 5% adds 3000 to the total and 150 to net tax.
                    txtTAmt.Text = Val(txtTAmt.Text) + dgv.Rows(i).Cells(5).Value                                                   'TOTOAL AMOUNT
                    txtNetAmt.Text = Val(txtNetAmt.Text) + dgv.Rows(i).Cells("colPrice").Value                                      'NET AMOUNT
                    txtNetTax.Text = Val(txtNetTax.Text) + dgv.Rows(i).Cells(6).Value                                               ' NET TAXT

                Next
                changes()

                txtPAmt.Text = 0


                ' Serial-row numbers are rewritten from 1 so they stay sequential over the whole
                ' grid.
                For i = 0 To dgv.Rows.Count - 2
                    dgv.Rows(i).Cells(1).Value = i + 1
                Next


                cbocompany.Focus()
            End If
        Catch es As SqlException
            MsgBox(es.Message, MsgBoxStyle.Critical, "Database Error")
        End Try
    End Sub

    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub rb2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub rb3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Counts machine rows by leaving out the grid's new-entry row.
    ''' </summary>
    Public Function getMachineNos() As Integer
        Dim i As Integer = 0
        i = dgv.RowCount - 1
        Return i
    End Function




End Class
