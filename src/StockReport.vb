' Shows a Windows Forms grid of unsold machine stock, filtered by a stock-type code, a company and
' a model, and keeps a running total of the value column. The stock-type combo and the buttons
' call loadreport, which fills the grid and then refills the company list. Selecting that list's
' first entry fires the company handler, which refills the models, and the model selection in turn
' updates the count labels. Serial numbers can be edited in the grid, checked for duplicates and
' written to four tables in one transaction. The grid can also be exported to an Excel workbook,
' handed to a print form, or used to open the stamping form for one machine.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports excel = Microsoft.Office.Interop.Excel
Public Class StockReport
    ''' <summary>
    ''' Stock-type code built from the cboStocktype text: "op", "purchase", "MF", or "ALL" for any
    ''' other entry. The handlers that use it recompute it from the combo text first.
    ''' </summary>
    Dim stocktype As String
    Dim mac As New machinepurchaseentryclass
    Dim st As New machinestockclass
    Dim con As New connectionclass
    ''' <summary>
    ''' Separate connection used only by UpdateSlNos, so the serial-number transaction in trans runs
    ''' apart from the shared connections held by con.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    Dim trans As SqlTransaction
    ''' <summary>
    ''' Resets the filters and shows every stock type. On any error the form closes and the login
    ''' form is shown instead.
    ''' </summary>
    Public Sub StockReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cboStocktype.SelectedIndex = 0
            dgv1.Rows.Clear()
            lblCompanyNo.Text = ""
            LoadCompany("ALL")
            loadreport("All", "ALL")
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' With opt "All" the loaders run without a company or model filter, and any other opt, such as
    ''' "bycompany", filters by the current combo texts. The stocktype argument picks the loader:
    ''' "ALL", "purchase", or a specific code such as "op" or "MF" passed straight through. Example:
    ''' searching Purchased_Stock with chkbyPurchase unchecked calls
    ''' loadstockreportbysearchpurchase(company, model, mslno).
    ''' </summary>
    Public Sub loadreport(ByVal opt As String, ByVal stocktype As String)
        Try
            Dim mslno As String = ""
            Dim Ind As Integer
            Dim dtReport As New DataTable
            dgv1.Rows.Clear()
            lblStockValue.Text = ""
            ' The fragment is handed to the machinestockclass loaders as extra SQL, which keeps
            ' only serials starting with M-. The LoadByPurchModel path does not receive it.
            If chkmslno.Checked Then
                mslno = " and meslno like 'M-%'"
            End If
            ' The by-purchase checkbox takes precedence over opt. With the purchase type it always
            ' filters by company and purchase model, even when called for the unfiltered load.
            If chkbyPurchase.Checked = True And stocktype = "purchase" Then
                dtReport = LoadByPurchModel(cboCompany.Text.Trim, cboModel.Text.Trim)
            ElseIf opt = "All" Then
                If stocktype <> "ALL" And stocktype <> "purchase" Then
                    dtReport = st.loadstockreportBytype(stocktype, mslno)
                ElseIf stocktype = "purchase" Then
                    dtReport = st.loadstockreportpurchase(mslno)
                Else
                    dtReport = st.loadstockreport(mslno)
                End If
            Else
                If stocktype <> "ALL" And stocktype <> "purchase" Then
                    dtReport = st.loadstockreportbysearchBytype(cboCompany.Text.Trim, cboModel.Text.Trim, stocktype, mslno)
                ElseIf stocktype = "purchase" Then
                    dtReport = st.loadstockreportbysearchpurchase(cboCompany.Text.Trim, cboModel.Text.Trim, mslno)
                Else
                    dtReport = st.loadstockreportbysearch(cboCompany.Text.Trim, cboModel.Text.Trim, mslno)
                End If
            End If

            ' Items are read by position, in the order LoadByPurchModel selects them: make, model,
            ' serial, value, slno, machine id, reference number. Any exception stops the filling
            ' silently, and rows already added stay in the grid.
            For i As Integer = 0 To dtReport.Rows.Count - 1
                ' NewRowIndex is the user-add placeholder row, and Rows.Add inserts before it, so
                ' the added row takes that index. This depends on the grid still allowing
                ' user-added rows.
                Ind = dgv1.NewRowIndex
                dgv1.Rows.Add()
                dgv1.Rows(Ind).Cells(0).Value = dtReport.Rows(i).Item(0)
                dgv1.Rows(Ind).Cells(1).Value = dtReport.Rows(i).Item(1)
                dgv1.Rows(Ind).Cells(2).Value = dtReport.Rows(i).Item(2)
                dgv1.Rows(Ind).Cells("colVal").Value = dtReport.Rows(i).Item(3)
                ' Column 4 keeps a second copy of the loaded serial beside the editable one in
                ' column 2.
                dgv1.Rows(Ind).Cells(4).Value = dtReport.Rows(i).Item(2)
                dgv1.Rows(Ind).Cells(5).Value = dtReport.Rows(i).Item(4)
                dgv1.Rows(Ind).Cells(6).Value = dtReport.Rows(i).Item(5)
                ' A null or empty reference number is looked up from the purchase tables by
                ' machine id, and that lookup also supplies the model for column 8. A stored
                ' reference leaves column 8 empty.
                If Not IsDBNull(dtReport.Rows(i).Item(6)) Then
                    If dtReport.Rows(i).Item(6) = "" Then
                        dgv1.Rows(Ind).Cells(7).Value = FetchRefNo(dtReport.Rows(i).Item(5))
                        dgv1.Rows(Ind).Cells(8).Value = FetchModel(dtReport.Rows(i).Item(5))
                    Else
                        dgv1.Rows(Ind).Cells(7).Value = dtReport.Rows(i).Item(6)
                    End If
                Else
                    dgv1.Rows(Ind).Cells(7).Value = FetchRefNo(dtReport.Rows(i).Item(5))
                    dgv1.Rows(Ind).Cells(8).Value = FetchModel(dtReport.Rows(i).Item(5))
                End If
                ' Running total: Val reads the leading number of a text, so "" plus 1200 gives
                ' 1200, and then plus 800 gives 2000. Non-numeric values count as 0.
                lblStockValue.Text = Val(lblStockValue.Text) + Val(dgv1.Rows(Ind).Cells("colVal").Value)
            Next i
            ' Refilling the company list and selecting its first entry fires
            ' cboCompany_SelectedIndexChanged. As a result the company and model combos and their
            ' counts are reset after every load.
            LoadCompany(stocktype)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns unsold machines of one company whose purchase detail has the given model, and both
    ''' rows must have status 0. The shared connection is opened if closed, and it is closed
    ''' afterwards whatever state it was found in.
    ''' </summary>
    Public Function LoadByPurchModel(ByVal company As String, ByVal model As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("SELECT  " _
                                      & " m.company, " _
                                      & " m.Model,m.meslno,m.p_price,m.slno,m.machine_ID,m.refno" _
                                      & " FROM  " _
                                      & " machine_stock m inner join mechine_purchase_details p on p.machine_id=m.machine_id" _
                                      & " where m.status=0 and p.status=0  and m.soldstatus=0 and m.company=@company and p.model=@model", con.sqlcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = company
        da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 250).Value = model
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Finds a machine's bill number in two steps: the purchase number from the active details row,
    ''' then the bill number from the active master row. A missing purchase number is queried as an
    ''' empty string, a missing or empty bill number yields "op", and any exception returns Nothing.
    ''' </summary>
    Private Function FetchRefNo(ByVal MachineID As String) As String
        Try
            Dim refno As String
            Dim cmd As New SqlCommand("SELECT PurchaseNo FROM MECHINE_PURCHASE_DETAILS WHERE (status = 0) AND (machine_id = @machineID)", con.dupcon)
            cmd.Parameters.Add("@MachineID", SqlDbType.VarChar, 500).Value = MachineID
            Dim purchno As String = cmd.ExecuteScalar
            Dim cmd1 As New SqlCommand("SELECT billno FROM MECHINE_PURCHASE_master WHERE (status = 0) AND (purchaseno = @purchaseno)", con.dupcon)
            cmd1.Parameters.Add("@purchaseno", SqlDbType.VarChar, 500).Value = IIf(purchno = Nothing, "", purchno)
            refno = cmd1.ExecuteScalar
            If refno = Nothing Or refno = "" Then
                refno = "op"
            End If
            Return refno
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns the model from the machine's active purchase detail row. It gives Nothing when no
    ''' row matches or the query fails.
    ''' </summary>
    Private Function FetchModel(ByVal MachineID As String) As String
        Try
            Dim model As String
            Dim cmd As New SqlCommand("SELECT model FROM MECHINE_PURCHASE_DETAILS WHERE (status = 0) AND (machine_id = @machineID)", con.dupcon)
            cmd.Parameters.Add("@MachineID", SqlDbType.VarChar, 500).Value = MachineID
            model = cmd.ExecuteScalar
            Return model

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Fills the company combo from machinestockclass for the stock type. Selecting index 0 raises
    ''' the company change handler; on an empty list the assignment throws, the error is ignored and
    ''' no company is selected.
    ''' </summary>
    Sub LoadCompany(ByVal stocktype As String)
        Dim list As New ArrayList
        cboCompany.Items.Clear()

        list = st.LoadCompany(stocktype)
        For i As Integer = 0 To list.Count - 1

            cboCompany.Items.Add(list.Item(i))

        Next
        Try
            cboCompany.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Refills the models for the selected company and type. As with companies, an empty list
    ''' leaves the combo blank and the failed selection is ignored.
    ''' </summary>
    Sub Loadmodel(ByVal stocktype As String)
        Dim list As New ArrayList
        cboModel.Items.Clear()
        cboModel.Text = ""
        list = st.loadmodel(cboCompany.Text.Trim, stocktype)
        For i As Integer = 0 To list.Count - 1
            cboModel.Items.Add(list.Item(i))
        Next
        Try
            cboModel.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Maps the displayed stock type to its code, reloads the models for the new company and shows
    ''' how many machines that company has for the type.
    ''' </summary>
    Private Sub cboCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCompany.SelectedIndexChanged
        Try
            If cboStocktype.Text = "Opening_Stock" Then
                stocktype = "op"
            ElseIf cboStocktype.Text = "Purchased_Stock" Then
                stocktype = "purchase"
            ElseIf cboStocktype.Text = "Manufactured_Stock" Then
                stocktype = "MF"
            Else
                stocktype = "ALL"
            End If

            cboModel.Items.Clear()
            cboModel.Text = ""
            Loadmodel(stocktype)
            lblCompanyNo.Text = st.countcompany(cboCompany.Text.Trim, stocktype)
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try

    End Sub
    ''' <summary>
    ''' Shows the model count for the uppercased company and model. With chkbyPurchase unchecked the
    ''' count comes from machinestockclass; otherwise it comes from this form's countmodel, which
    ''' matches on the purchase-detail model.
    ''' </summary>
    Private Sub cboModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboModel.SelectedIndexChanged
        Try
            If cboStocktype.Text = "Opening_Stock" Then
                stocktype = "op"
            ElseIf cboStocktype.Text = "Purchased_Stock" Then
                stocktype = "purchase"
            ElseIf cboStocktype.Text = "Manufactured_Stock" Then
                stocktype = "MF"
            Else
                stocktype = "ALL"
            End If
            If chkbyPurchase.Checked = False Then
                lblNo.Text = st.countmodel(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, stocktype)
            Else
                lblNo.Text = countmodel(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, stocktype)
            End If

        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try

    End Sub

    ''' <summary>
    ''' Counts unsold active machines of a company whose active purchase detail has the model and
    ''' whose stocktype column is null. COUNT returns one row, so the loop keeps that value, and 0
    ''' is the default if nothing is read.
    ''' </summary>
    Function countmodel(ByVal company As String, ByVal model As String, ByVal stocktype As String) As Integer
        Dim cmdcount As New SqlCommand("select count(p.model) from machine_stock m inner join mechine_purchase_details p on m.machine_id=p.machine_id where p.status=0 and m.status=0 and m.company=@company and p.model=@model and soldstatus=0 and stocktype IS NULL", con.sqlcon)
        cmdcount.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmdcount.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        Dim count As Integer
        Dim cmdread As SqlDataReader = cmdcount.ExecuteReader

        While cmdread.Read
            count = cmdread(0)
        End While

        cmdread.Close()
        Return count
    End Function

    ''' <summary>
    ''' Stale counts are cleared as soon as the text changes, and the selection handlers fill them
    ''' again.
    ''' </summary>
    Private Sub cboCompany_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCompany.TextChanged
        lblCompanyNo.Text = ""
    End Sub

    Private Sub cboModel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboModel.TextChanged
        lblNo.Text = ""
    End Sub

    ''' <summary>
    ''' Uses the same mapping from combo text to code, then calls loadreport with an opt other than
    ''' "All" so the company and model filters apply.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        If cboStocktype.Text = "Opening_Stock" Then
            stocktype = "op"
        ElseIf cboStocktype.Text = "Purchased_Stock" Then
            stocktype = "purchase"
        ElseIf cboStocktype.Text = "Manufactured_Stock" Then
            stocktype = "MF"
        Else
            stocktype = "ALL"
        End If
        loadreport("bycompany", stocktype)
    End Sub

    ''' <summary>
    ''' If the index actually changes, the type handler has already loaded the report once before
    ''' this second load.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        cboStocktype.SelectedIndex = 0
        loadreport("All", "ALL")
    End Sub

    Private Sub cboModel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboModel.KeyDown
        If e.KeyCode = Keys.Enter Then btnSearch.Focus()
    End Sub

    ''' <summary>
    ''' Picks the type code and reloads without filters. For the three named types the edit button
    ''' goes back to its Edit caption, which abandons any pending Update state; for other entries
    ''' the caption is left as it is.
    ''' </summary>
    Private Sub cboStocktype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStocktype.SelectedIndexChanged

        If cboStocktype.Text = "Opening_Stock" Then
            BtnEdit.Text = "&Edit"
            stocktype = "op"
        ElseIf cboStocktype.Text = "Purchased_Stock" Then
            BtnEdit.Text = "&Edit"
            stocktype = "purchase"
        ElseIf cboStocktype.Text = "Manufactured_Stock" Then
            BtnEdit.Text = "&Edit"
            stocktype = "MF"
        Else
            stocktype = "ALL"
        End If
        loadreport("All", stocktype)
    End Sub

    ''' <summary>
    ''' On an empty grid row 0 is the placeholder. Its Nothing value compares equal to "" in Visual
    ''' Basic, so an empty report shows a message instead of exporting.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Dim statvalue As String = dgv1.Rows(0).Cells(0).Value
        If statvalue = "" Then
            MsgBox("There is no record to print", vbInformation)
            Exit Sub
        Else
            printxls()
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid to a new workbook. Headers go on sheet row 1 in a bold powder-blue style,
    ''' and each grid cell (column j, row i) goes to sheet cell (i+2, j+1), so grid row 0, column 0
    ''' lands in A2. RowCount - 2 stops before the placeholder row, and empty cells become a single
    ''' space.
    ''' </summary>
    Sub printxls()
        Dim xlWorkSheet As excel.Worksheet = New excel.Worksheet
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim xlApp As excel.Application = New excel.Application
        Dim xlWorkBook As excel.Workbook = xlApp.Workbooks.Add(misValue)
        xlWorkSheet = xlWorkBook.Sheets("sheet1")
        Dim style1 As excel.Style
        style1 = xlWorkSheet.Application.ActiveWorkbook.Styles.Add("NewStyle")
        Dim i, j As Integer
        For i = 0 To dgv1.RowCount - 2
            For j = 0 To dgv1.ColumnCount - 1
                ' Header cells and the style are set again on each pass, and data cell (i, j) is
                ' also written inside this loop, once per grid column.
                For k As Integer = 1 To dgv1.Columns.Count
                    xlWorkSheet.Cells(1, k) = dgv1.Columns(k - 1).HeaderText
                    style1.Font.Bold = True
                    style1.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
                    xlWorkSheet.Cells(1, k).style = "NewStyle"
                    If dgv1.Item(j, i).Value Is Nothing Then
                        xlWorkSheet.Cells(i + 2, j + 1) = " "
                    Else
                        xlWorkSheet.Cells(i + 2, j + 1) = dgv1.Item(j, i).Value.ToString()
                    End If
                Next
            Next
        Next

        xlWorkSheet.Rows.AutoFit()
        xlWorkSheet.Columns.AutoFit()
        ' The date-based file name is rebuilt from DateTime.Now for the save, the open and the
        ' message. The file goes to a fixed drive folder, and Excel is quit and its COM objects
        ' released before it is opened.
        xlWorkSheet.SaveAs("D:\StockValue-" & DateTime.Now.ToShortDateString() & " .xlsx")
        xlWorkBook.Close()
        xlApp.Quit()
        releaseObject(xlApp)
        releaseObject(xlWorkBook)
        releaseObject(xlWorkSheet)
        ' Opening the file is best effort: a failure is ignored, and the message still gives the
        ' file's location.
        Try : Process.Start("D:\StockValue-" & DateTime.Now.ToShortDateString() & " .xlsx") : Catch : End Try
        MsgBox("You can find the file D:\StockValue-" & DateTime.Now.ToShortDateString() & " .xlsx")
    End Sub
    ''' <summary>
    ''' Releases the runtime callable wrapper's reference to the COM object so Excel can exit. The
    ''' garbage collection in Finally runs whether or not the release threw.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' The btnstamp column opens Ovstamping prefilled for direct stamping from stock with this
    ''' row's make, model, serial and machine id, and rows with an empty serial are ignored.
    ''' Customer fields are blanked, the panchayath is left editable with "-", the count is set to 1
    ''' and the charge to 0.
    ''' </summary>
    Private Sub dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick
        If dgv1.Columns(e.ColumnIndex).Name = "btnstamp" Then
            If dgv1.CurrentRow.Cells(2).Value = "" Then
                Exit Sub
            End If
            Ovstamping.Show()
            Ovstamping.btnRemove.Visible = True
            Ovstamping.dgv1.Visible = False
            Ovstamping.txtCompany.Text = dgv1.CurrentRow.Cells(0).Value
            Ovstamping.txtModel.Text = dgv1.CurrentRow.Cells(1).Value
            Ovstamping.txtMeslno.Text = dgv1.CurrentRow.Cells(2).Value
            Ovstamping.name1 = ""
            Ovstamping.place = ""
            Ovstamping.phone = ""
            Ovstamping.cbopanchayath.Enabled = True
            Ovstamping.cbopanchayath.DropDownStyle = ComboBoxStyle.DropDown
            Ovstamping.cbopanchayath.Text = "-"
            Ovstamping.lblno.Text = 1
            Ovstamping.IsDirectStamping = "YES"
            Ovstamping.directstamping_from = "stock"
            Ovstamping.txtMachineID.Text = dgv1.CurrentRow.Cells("colMID").Value
            Dim dtcustdet As New DataTable
            Ovstamping.txtStampCharge.Text = 0

        End If

    End Sub

    ''' <summary>
    ''' Reads the Purch_Without_slno flag from companymaster. With several rows the last one read
    ''' wins; on error the message is shown and False is returned.
    ''' </summary>
    Private Function Purch_Without_Meslno() As Boolean
        Try
            Dim cmd As New SqlCommand("select Purch_Without_slno from companymaster ", con.sqlcon)
            Dim Mslno1 As Boolean
            Dim read As SqlDataReader = cmd.ExecuteReader
            While read.Read
                Mslno1 = read(0)
            End While
            read.Close()
            Return Mslno1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' A two-state button keyed on its caption. Edit asks for confirmation and unlocks the serial
    ''' column. Update rejects duplicates, asks to save, writes the changes, reloads the current
    ''' type and locks the column again.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click

        If BtnEdit.Text = "&Edit" Then
            If Not MsgBox("Do you want to edit Machine SlNo.?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                BtnEdit.Text = "&Update"
                dgv1.Columns("colSlno").ReadOnly = False
                MsgBox("You can change Slno In the table.", MsgBoxStyle.Information)
                dgv1.CurrentCell = dgv1.Rows(0).Cells("colSlno")
            Else
                Exit Sub
            End If
        Else
            If IsDup() Then
                Exit Sub
            End If
            If Not MsgBox("Do you want to Save?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                If UpdateSlNos() > 0 Then
                    MsgBox("Updated", MsgBoxStyle.Information)
                    BtnEdit.Text = "&Edit"
                End If
                ' After saving, only the three named types reload, so with any other type the grid
                ' keeps its edited values.
                If cboStocktype.Text = "Purchased_Stock" Then
                    loadreport("All", "purchase")
                ElseIf cboStocktype.Text = "Opening_Stock" Then
                    loadreport("All", "op")
                ElseIf cboStocktype.Text = "Manufactured_Stock" Then
                    loadreport("All", "MF")
                End If
            Else
                ' Declining the save reloads purchased stock and discards the grid edits.
                loadreport("All", "purchase")
            End If
            dgv1.Columns("colSlno").ReadOnly = True
            BtnEdit.Text = "&Edit"
        End If

    End Sub

    ''' <summary>
    ''' Writes every changed serial for the row's machine id to machine_stock,
    ''' mechine_purchase_details, stampingrequest and stamping_details, all in one transaction. Any
    ''' failure shows the message, rolls back every row and returns 0. Otherwise the result is the
    ''' machine_stock row count of the last changed row, so it is 0 when nothing changed and the
    ''' caller skips its Updated message.
    ''' </summary>
    Private Function UpdateSlNos() As Integer
        If con1.State = ConnectionState.Closed Then con1.Open()
        trans = con1.BeginTransaction
        Try
            Dim re As Integer
            For i = 0 To dgv1.Rows.Count - 1
                ' A row counts as changed when its trimmed serial differs from the stored old
                ' serial. Trim of a missing value gives "", so the placeholder row is skipped.
                If Not (Trim(dgv1.Rows(i).Cells("colSlno").Value) = Trim(dgv1.Rows(i).Cells("colOldSlNo").Value)) Then
                    Dim cmd As New SqlCommand("update machine_stock set meslno=@Newmeslno " _
                                                                 & " where machine_id=@machine_id and status=0  ", con1, trans)
                    cmd.Parameters.Add("@machine_id", SqlDbType.VarChar, 500).Value = Trim(dgv1.Rows(i).Cells("colMID").Value)
                    cmd.Parameters.Add("@Newmeslno", SqlDbType.VarChar, 500).Value = Trim(dgv1.Rows(i).Cells("colSlno").Value)
                    re = cmd.ExecuteNonQuery
                    Dim pd As New SqlCommand("update mechine_purchase_details set meslno=@Newmeslno " _
                                             & " where machine_id=@machine_id and status=0", con1, trans)
                    pd.Parameters.Add("@machine_id", SqlDbType.VarChar, 500).Value = Trim(dgv1.Rows(i).Cells("colMID").Value)
                    pd.Parameters.Add("@Newmeslno", SqlDbType.VarChar, 500).Value = Trim(dgv1.Rows(i).Cells("colSlno").Value)
                    pd.ExecuteNonQuery()
                    Dim sr As New SqlCommand("update stampingrequest set meslno=@Newmeslno " _
                                            & " where machine_id=@machine_id and status=0 ", con1, trans)
                    sr.Parameters.Add("@machine_id", SqlDbType.VarChar, 500).Value = Trim(dgv1.Rows(i).Cells("colMID").Value)
                    sr.Parameters.Add("@Newmeslno", SqlDbType.VarChar, 500).Value = Trim(dgv1.Rows(i).Cells("colSlno").Value)
                    sr.ExecuteNonQuery()
                    Dim sd As New SqlCommand("update stamping_details set meslno=@Newmeslno " _
                                             & " where machine_id=@machine_id and status=0", con1, trans)
                    sd.Parameters.Add("@machine_id", SqlDbType.VarChar, 500).Value = Trim(dgv1.Rows(i).Cells("colMID").Value)
                    sd.Parameters.Add("@Newmeslno", SqlDbType.VarChar, 500).Value = Trim(dgv1.Rows(i).Cells("colSlno").Value)
                    sd.ExecuteNonQuery()
                End If
            Next
            trans.Commit()
            con1.Close()
            Return re
        Catch ex As Exception
            MsgBox(ex.Message)
            trans.Rollback()
            con1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Blocks a save in two passes, returning True on the first hit. First, any two grid rows with
    ''' the same serial, make and model, compared case-insensitively, count as a duplicate, and the
    ''' later row gets focus. Then each row whose serial was changed is compared with every active
    ''' stamping_details record by company, model and serial.
    ''' </summary>
    Private Function IsDup() As Boolean
        Dim IsDupli As Boolean = False
        For i As Integer = 0 To dgv1.Rows.Count - 1
            For j As Integer = i + 1 To dgv1.Rows.Count - 1
                If UCase(dgv1.Rows(i).Cells("colSlno").Value) = UCase(dgv1.Rows(j).Cells("colSlno").Value) And UCase(dgv1.Rows(i).Cells("colManufacturar").Value) = UCase(dgv1.Rows(j).Cells("colManufacturar").Value) And UCase(dgv1.Rows(i).Cells("col").Value) = UCase(dgv1.Rows(j).Cells("col").Value) Then
                    MsgBox("Duplicate Machine Serial Number Exist", vbCritical)
                    dgv1.CurrentCell = dgv1.Rows(j).Cells("colSlno")
                    IsDupli = True
                    Return IsDupli
                End If
            Next
        Next
        If IsDupli = False Then
            ' Only columns 0 to 2 of this result (company, model, meslno) are compared.
            Dim da As New SqlDataAdapter("SELECT company, model, meslno,slno status FROM  stamping_details WHERE  (status = 0)", con.dupcon)
            Dim dtcompmod As New DataTable
            da.Fill(dtcompmod)
            For i As Integer = 0 To dtcompmod.Rows.Count - 1
                For j As Integer = 0 To dgv1.Rows.Count - 1
                    If UCase(dgv1.Rows(j).Cells("colSlno").Value) <> UCase(dgv1.Rows(j).Cells("colOldSlNo").Value) Then
                        If UCase(dtcompmod.Rows(i)(0)) = UCase(dgv1.Rows(j).Cells("colManufacturar").Value) And UCase(dtcompmod.Rows(i)(1)) = UCase(dgv1.Rows(j).Cells("col").Value) And UCase(dtcompmod.Rows(i)(2)) = UCase(dgv1.Rows(j).Cells("colSlno").Value) Then
                            MsgBox("Duplicate Machine Serial Number Exist", vbCritical)
                            IsDupli = True
                            dgv1.CurrentCell = dgv1.Rows(j).Cells("colSlno")
                            Return IsDupli
                        End If
                    End If

                Next
            Next
        End If
        Return IsDupli
    End Function

    ''' <summary>
    ''' Copies the make, model, serial, value and old serial of every row into a table for
    ''' puraccntprint, repeating the stock total and the type label on each row. Turning off
    ''' user-added rows first removes the placeholder, so Rows.Count is the data count.
    ''' </summary>
    Private Sub Btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt.Click
        If dgv1.Rows.Count > 0 Then
            dgv1.AllowUserToAddRows = False
            Dim d As New DataTable
            d.Columns.Add("Make")
            d.Columns.Add("Model")
            d.Columns.Add("Meslno")
            d.Columns.Add("Value")
            d.Columns.Add("Oldslno")
            d.Columns.Add("stockval")
            d.Columns.Add("stocktype")
            For i = 0 To dgv1.Rows.Count - 1
                d.Rows.Add()
                d.Rows(i)("Make") = dgv1.Rows(i).Cells("colManufacturar").Value
                d.Rows(i)("Model") = dgv1.Rows(i).Cells("col").Value
                d.Rows(i)("Meslno") = dgv1.Rows(i).Cells("colSlno").Value
                d.Rows(i)("Value") = dgv1.Rows(i).Cells("colVal").Value
                d.Rows(i)("Oldslno") = dgv1.Rows(i).Cells("colOldSlNo").Value
                d.Rows(i)("stockval") = lblStockValue.Text.ToUpper.Trim
                d.Rows(i)("stocktype") = cboStocktype.Text.ToUpper.Trim
            Next
            puraccntprint.stockvalue(d)
            puraccntprint.Show()
        End If
    End Sub

    ''' <summary>
    ''' Only the caption changes here. loadreport reads the checkbox itself on its next run.
    ''' </summary>
    Private Sub chkmslno_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkmslno.CheckedChanged
        If chkmslno.Checked Then
            chkmslno.Text = "Without Meslno"
        End If
    End Sub

    ''' <summary>
    ''' After a serial edit, asks machinepurchaseentryclass whether the make, model and new serial,
    ''' passed with the machine id, already exist. On "exist" the cell reverts to the old serial. An
    ''' edit in any column of a row whose serial is empty returns first.
    ''' </summary>
    Private Sub dgv1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellEndEdit
        If dgv1.CurrentRow.Cells("colSlno").Value = "" Then
            Exit Sub
        End If
        If dgv1.Columns(e.ColumnIndex).Name = "colSlno" Then
            If (mac.checkduplicate_slnochange(dgv1.CurrentRow.Cells("colManufacturar").Value, dgv1.CurrentRow.Cells("col").Value, dgv1.CurrentRow.Cells("colSlno").Value, dgv1.CurrentRow.Cells("colMID").Value)) = "exist" Then
                MsgBox("machine with this slno. already Exist in the stock..")
                dgv1.CurrentRow.Cells("colSlno").Value = dgv1.CurrentRow.Cells("colOldSlNo").Value
            End If
        End If
    End Sub
End Class
