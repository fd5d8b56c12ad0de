' Builds machine purchase or machine sales tax reports for a date range, with optional
' distributor/customer and tax-rate filters, then exports them to Excel or hands them to a print
' preview. TrnTyp picks the tables throughout: "PUR" means the purchase tables and any other value
' means the sales tables. Changing either date refills the two filter combos through Autocomplete.
' The search button, which also runs at load and when CheckBox1 toggles, calls one of four
' builders: summary or detailed, for purchase or sales. Each builder opens the shared con1, fills
' a DataTable, closes it, writes grid cells by index and appends footer rows.
Imports System.Data.SqlClient
Public Class Machine_Purch_Tax
    ''' <summary>
    ''' The connectionClass instance supplies two things: dupconstr becomes the connection string of
    ''' con1, and GetCount runs on its dupcon instead of con1.
    ''' </summary>
    Dim con As New connectionClass
    ''' <summary>
    ''' Autocomplete and all four report builders use this one connection. Each opens it only if it
    ''' is Closed and closes it right after Fill, so none of them leaves it open for the next.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Load and every builder read this value, so the caller must set it before the form is shown.
    ''' Only the exact text "PUR" selects the purchase branches.
    ''' </summary>
    Public TrnTyp As String
    ''' <summary>
    ''' Enter is turned into Tab and Escape into Shift+Tab, so the user moves focus forward and back
    ''' with the keyboard. A form-level KeyDown only sees keys typed in child controls when the
    ''' form's KeyPreview is on.
    ''' </summary>
    Private Sub Purch_Tax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{tab}") : Exit Sub
        If e.KeyCode = Keys.Escape Then SendKeys.Send("+{tab}") : Exit Sub
    End Sub

    ''' <summary>
    ''' The order of steps matters here. The dates must be set before the combos are filled, and the
    ''' combos and bill type must be set before the first search reads them.
    ''' </summary>
    Private Sub Purch_Tax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFrom.Focus()
        ' Assigning the pickers can raise ValueChanged, which refills both combos. The explicit
        ' Autocomplete calls below then fill them again for the same range.
        dtFrom.Value = Now
        dtTo.Value = Now
        Autocomplete(cmbTax)
        Autocomplete(cmbDist)
        ' Index 0 means no bill-type filter in the sales queries. It has to be set before
        ' BtnSearch_Click runs, or SelectedIndex would be -1 and the sales summary would add a
        ' bill-type filter.
        cmbBillType.SelectedIndex = 0
        ' Running the search at load shows today's report at once, with both filters on "< All>".
        BtnSearch_Click(sender, e)
        ' Only the sales summary queries use the bill type, so purchase mode disables both the
        ' control and its label.
        If TrnTyp = "PUR" Then
            lblBillType.Enabled = False
            cmbBillType.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Fills a filter combo with the distinct values found between the two dates. The query is
    ''' chosen by TrnTyp and by whether the combo's Name is "cmbTax". Any other combo gets the
    ''' distributor list in purchase mode or the customer list in sales mode.
    ''' </summary>
    Private Sub Autocomplete(ByVal cmb As ComboBox)
        If con1.State = ConnectionState.Closed Then con1.Open()
        Dim dt As New DataTable
        If TrnTyp = "PUR" Then
            ' The choice rests on the control's Name string. A combo renamed in the designer would
            ' fall into the other branch without any error.
            If cmb.Name <> "cmbTax" Then
                Dim sdp As New SqlDataAdapter("select distinct distributer  from mechine_purchase_master where status=0 and pdate between @Sdate and @Edate ", con1)
                ' ToShortDateString drops the time, and the DateTime parameter turns the text back
                ' into a date at midnight. The range therefore runs from midnight of the from-day
                ' to midnight of the to-day. Every query in this form binds its dates the same
                ' way.
                sdp.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                sdp.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                sdp.Fill(dt)
            Else
                ' Purchase rates are not stored, so they are derived per detail line as
                ' taxamt*100/price. For example, price 200 with taxamt 10 gives 5. Purchase and
                ' PurchaseDetails filter on the same expression, so a rate listed here can match
                ' exactly.
                Dim sda As New SqlDataAdapter("select distinct (taxamt*100/price) as taxper  from mechine_purchase_details d inner join mechine_purchase_master h on h.purchaseno=D.purchaseno  where h.status=0 and h.pdate between @Sdate and @Edate ", con1)
                sda.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                sda.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                sda.Fill(dt)
            End If
        Else
            If cmb.Name <> "cmbTax" Then
                Dim sdp As New SqlDataAdapter("select distinct customer  from machine_sale_master where status=0 and saledate between @Sdate and @Edate ", con1)
                sdp.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                sdp.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                sdp.Fill(dt)
            Else
                ' Sales lines store taxper directly. Both the header and the line must have status
                ' 0 before a rate is offered.
                Dim sda As New SqlDataAdapter("select distinct taxper  from machine_sale_details d inner join machine_sale_master h on h.invoiceno=D.invoiceno  where d.status=0 and h.status=0 and h.saledate between @Sdate and @Edate ", con1)
                sda.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                sda.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                sda.Fill(dt)
            End If
        End If

        ' The connection is closed before the combo is filled, because filling the combo only
        ' needs the DataTable.
        con1.Close()
        cmb.Items.Clear()
        ' "< All>" always sits at index 0. The builders compare the trimmed, upper-cased text
        ' against "< ALL>" to mean no filter, so the spacing inside this literal must stay as it
        ' is.
        cmb.Items.Add("< All>")
        For i As Integer = 0 To dt.Rows.Count - 1
            If cmb.Name = "cmbTax" Then
                ' Rates are shown with two decimals, so 5 becomes "5.00". The builders pass Val of
                ' this text, which gives 5 again, as @Taxper.
                cmb.Items.Add(Format(dt.Rows(i).Item(0), "0.00"))
            Else
                cmb.Items.Add(dt.Rows(i).Item(0))
            End If
        Next
        ' Every refill resets the text to "< All>". A filter the user picked is therefore dropped
        ' whenever either date changes.
        cmb.Text = cmb.Items.Item(0)
    End Sub

    ''' <summary>
    ''' Either date change refreshes both lists, so they offer only values present in the new range.
    ''' The report itself is not rebuilt until the next search.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtFrom.ValueChanged
        Autocomplete(cmbTax)
        Autocomplete(cmbDist)
    End Sub

    Private Sub dtTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTo.ValueChanged
        Autocomplete(cmbTax)
        Autocomplete(cmbDist)
    End Sub

    Private Sub cmbTax_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTax.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' CheckBox1 chooses the layout. When it is checked, the detailed builder writes one row per
    ''' machine line into dgv1. When it is clear, the summary builder writes into Dgv. Only the grid
    ''' that was filled stays visible.
    ''' </summary>
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        If TrnTyp = "PUR" Then
            If CheckBox1.Checked Then
                dgv1.Visible = True
                Me.Dgv.Visible = False
                PurchaseDetails(dgv1)
            Else
                Me.Dgv.Visible = True
                Me.dgv1.Visible = False
                Purchase()

            End If
        Else
            If CheckBox1.Checked Then
                Dgv.Visible = False
                dgv1.Visible = True
                SalesDetailed(dgv1)
            Else
                ' Only the sales summary path changes the first-number header and the filter
                ' label. The purchase path leaves the designer text in place.
                Sales()
                Me.Dgv.Visible = True
                Me.dgv1.Visible = False
                Me.Dgv.Columns("colPNo").HeaderText = "BNo."
                Me.Label4.Text = "Customer :"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The user confirms first, and only then is Dgv checked for rows. Only Dgv is exported, even
    ''' when dgv1 is the visible grid.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        If MsgBox("It's may take few minutes. Do you want to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If Dgv.Rows.Count <= 0 Then MsgBox("There is no record to print", MsgBoxStyle.Information) : Return
        printxls()
    End Sub
    ''' <summary>
    ''' Starts Excel through interop and copies Dgv into sheet1. Headers go in row 1 and data from
    ''' row 2. The workbook is saved under D:, Excel is closed, its COM objects are released, and
    ''' the file is opened with the shell. Any exception is caught and dropped with no message.
    ''' </summary>
    Sub printxls()
        Try
            ' This new worksheet object is replaced a few lines below by sheet1 of the added
            ' workbook.
            Dim xlWorkSheet1 As Microsoft.Office.Interop.Excel.Worksheet = New Microsoft.Office.Interop.Excel.Worksheet
            Dim misValue As Object = System.Reflection.Missing.Value
            Dim appXL As Microsoft.Office.Interop.Excel.Application
            Dim wbXl As Microsoft.Office.Interop.Excel.Workbook


            appXL = New Microsoft.Office.Interop.Excel.Application
            wbXl = appXL.Workbooks.Add(misValue)

            xlWorkSheet1 = CType(wbXl.Sheets("sheet1"), Microsoft.Office.Interop.Excel.Worksheet)

            ' The named style "NewStyle" is added to the new workbook. Header cells take it on,
            ' which makes them bold with a PowderBlue fill set through an OLE colour.
            Dim X1 As Microsoft.Office.Interop.Excel.Style = wbXl.Application.ActiveWorkbook.Styles.Add("NewStyle")

            ' The loop stops at RowCount - 2, so the grid's last row is not written to the sheet.
            For i As Integer = 0 To Dgv.RowCount - 2
                For j As Integer = 0 To Dgv.ColumnCount - 1
                    ' Because the header row is written inside the cell loop, it is rewritten for
                    ' every data cell. The data cell below is written Columns.Count times with the
                    ' same i and j, which ends the same as a single write.
                    For k As Integer = 1 To Dgv.Columns.Count
                        'use worksheet .cell(row,column) = datagrid.row(i).column(j)
                        xlWorkSheet1.Cells(1, k) = Dgv.Columns(k - 1).HeaderText
                        X1.Font.Bold = True
                        X1.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
                        xlWorkSheet1.Cells(1, k).style = "NewStyle"

                        ' An empty grid cell is written as a single space instead of being left
                        ' unset.
                        If Dgv.Item(j, i).Value Is Nothing Then
                            xlWorkSheet1.Cells(i + 2, j + 1) = " "
                        Else
                            xlWorkSheet1.Cells(i + 2, j + 1) = Dgv.Item(j, i).Value.ToString
                        End If
                    Next


                Next
            Next

            ' AutoFit runs after all writes, so rows and columns are sized to the final contents.
            xlWorkSheet1.Rows.AutoFit()
            xlWorkSheet1.Columns.AutoFit()
            If TrnTyp = "PUR" Then
                ' The file name is built from a prefix and today's short date. The same expression
                ' is rebuilt for the message and for Process.Start, so all three must stay in
                ' step.
                xlWorkSheet1.SaveAs("D:\PurchaseTax " & Now.ToShortDateString & ".xlsx")
            Else
                xlWorkSheet1.SaveAs("D:\SalesTax " & Now.ToShortDateString & ".xlsx")
            End If

            ' The workbook is closed and Excel quits before the COM references are released, so
            ' the Excel process can end.
            wbXl.Close()

            appXL.Quit()
            Call releaseObject(appXL)
            Call releaseObject(wbXl)
            Call releaseObject(xlWorkSheet1)
            If TrnTyp = "PUR" Then
                MsgBox("You can find the file D:\PurchaseTax " & Now.ToShortDateString & ".xlsx")
                Process.Start("D:\PurchaseTax " & Now.ToShortDateString & ".xlsx")
            Else
                MsgBox("You can find the file D:\SalesTax " & Now.ToShortDateString & ".xlsx")
                Process.Start("D:\SalesTax " & Now.ToShortDateString & ".xlsx")
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' ReleaseComObject drops the runtime wrapper's reference. Setting obj to Nothing clears only
    ''' this ByVal copy. GC.Collect in Finally runs whether or not the release threw.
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
    ''' Builds the purchase summary in Dgv. With the tax filter on "&lt; All&gt;", it reads one
    ''' header row per bill. Otherwise it joins detail lines, keeps only the chosen rate and writes
    ''' one row per line, with the header's discount and freight split across that bill's lines.
    ''' Both branches end with the same footer rows.
    ''' </summary>
    Private Sub Purchase()
        Try
            Dim dt As DataTable, sdp As SqlDataAdapter, Pno As String, Cnt As Integer
            If cmbTax.Text.Trim.ToUpper = "< ALL>" Then

                If con1.State = ConnectionState.Closed Then con1.Open()
                dt = New DataTable
                Dim selcqry As String
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    ' The loop reads columns by position: 0 billno, 1 pdate, 2 tin, 3 distributer,
                    ' 4 place, 5 tamt, 6 nettaxamt, 7 actualprice, 8 discount, 9 fright. gtotal at
                    ' 10 is not read. Reordering the select changes what lands in each grid cell.
                    selcqry = "SELECT billno, PDATE, tin, DISTRIBUTER, place, tamt,  nettaxamt, ACTUALPRICE, discount,fright,gtotal FROM MECHINE_PURCHASE_MASTER h where h.status=0 and h.pdate between @Sdate and @Edate and  DISTRIBUTER=@DISTRIBUTER"
                Else
                    selcqry = "SELECT billno, PDATE,  tin, DISTRIBUTER, place, tamt,  nettaxamt, ACTUALPRICE, discount,fright,gtotal FROM MECHINE_PURCHASE_MASTER h where h.status=0 and h.pdate between @Sdate and @Edate "
                End If
                sdp = New SqlDataAdapter(selcqry, con1)
                sdp.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                sdp.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                ' @DISTRIBUTER is added even when the query text does not use it, and SQL Server
                ' accepts a declared parameter the text never uses. The value is upper-cased, so
                ' the match depends on the column's collation or on names being stored in upper
                ' case.
                sdp.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                sdp.Fill(dt)
                con1.Close()
                ' The grid is cleared only after Fill succeeds. If the query throws, control jumps
                ' to the Catch and the previous report stays on screen.
                Dgv.Rows.Clear()

                Dim gtaxable As Double
                Dim gtaxamt As Double
                Dim discount As Double
                Dim fright As Double
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dgv.Rows.Add()
                    ' Cell 0 is a running serial number starting at 1. The bill number goes to
                    ' cell 1, the date to cell 2 and the tin to cell 3.
                    Dgv.Rows(i).Cells(0).Value = i + 1
                    Dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                    ' A tin shorter than 11 characters is replaced by the fixed eleven-nines text,
                    ' and the next line does the same for a null tin. IIf evaluates both arms,
                    ' which is harmless here because both are plain values.
                    If Not IsDBNull(dt.Rows(i).Item(2)) Then Dgv.Rows(i).Cells(3).Value = IIf(Len(dt.Rows(i).Item(2)) < 11, "99999999999", dt.Rows(i).Item(2))
                    If IsDBNull(dt.Rows(i).Item(2)) Then Dgv.Rows(i).Cells(3).Value = "99999999999"
                    Dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                    Dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(3)
                    Dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(4)
                    Dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(5)
                    Dgv.Rows(i).Cells(7).Value = dt.Rows(i).Item(6)
                    Dgv.Rows(i).Cells(8).Value = dt.Rows(i).Item(7)
                    ' The discount is shown with a leading minus, so 50 appears as "-50.00". Val
                    ' reads that back as -50, so the discount is subtracted when the totals add
                    ' it.
                    Dgv.Rows(i).Cells(9).Value = "-" & Format(dt.Rows(i).Item(8), "0.00")
                    Dgv.Rows(i).Cells(10).Value = Format(dt.Rows(i).Item(9), "0.00")


                    ' Totals are read back from the grid by column name, not from the DataTable.
                    ' They therefore depend on the designer columns colTaxAmt, colTaxable,
                    ' colDiscount and colFright lining up with the cells filled above. Val parses
                    ' the text, including any minus sign.
                    gtaxamt += Val(Dgv.Rows(i).Cells("colTaxAmt").Value)
                    gtaxable = gtaxable + Val(Dgv.Rows(i).Cells("colTaxable").Value)
                    discount += Val(Dgv.Rows(i).Cells("colDiscount").Value)
                    fright += Val(Dgv.Rows(i).Cells("colFright").Value)
                Next
                ' The footer is added only if the query returned rows, because until now the grid
                ' holds only data rows.
                If Dgv.Rows.Count > 0 Then
                    Dim tax, Total As Double
                    ' tax adds the taxable and tax sums, and Total adds the signed discount and
                    ' the freight. For example, taxable 1000, tax 50, discount shown as -20 and
                    ' freight 30 give tax 1050 and Total 1060.
                    tax = gtaxamt + gtaxable
                    Total = tax + discount + fright
                    Dgv.Rows.Add()

                    ' The underscore row, the Total row, the Grand Total row and the closing "==="
                    ' row are ordinary grid rows. Print copies all of them as data, while printxls
                    ' leaves out the last one.
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"

                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Total              ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = gtaxable
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = gtaxamt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = tax
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = discount
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = fright
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Grand Total ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = Total
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "==================="
                End If

            Else


                If con1.State = ConnectionState.Closed Then con1.Open()
                Dim selcqry As String
                dt = New DataTable
                ' The WHERE clause is built from fragments. Every branch keeps status 0 on both
                ' the header and the line, and the optional filters are appended as needed.
                selcqry = " where h.pdate between @sdate and @edate and h.status=0 and d.status=0 "
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    selcqry += " and DISTRIBUTER=@DISTRIBUTER "
                End If
                If cmbTax.Text.Trim.ToUpper <> "< ALL>" Then
                    ' The rate is compared with the same taxamt*100/Price expression that
                    ' Autocomplete listed, so a rate picked from the combo can match.
                    selcqry += " and (d.taxamt * 100 / d.Price)=@Taxper "
                End If
                ' ORDER BY 1 sorts by purchaseno, so all lines of one purchase come out next to
                ' each other.
                Dim sda As New SqlDataAdapter("SELECT h.PURCHASENO, h.PDATE, tin, h.DISTRIBUTER, h.place, d.Price, d.taxamt, d.Price + d.taxamt AS netamt, h.discount, h.fright, d.taxamt * 100 / d.Price AS taxper FROM MECHINE_PURCHASE_MASTER AS h inner JOIN MECHINE_PURCHASE_DETAILS AS d on d.purchaseno=h.purchaseno   " & selcqry & " order by 1", con1)
                sda.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                sda.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                sda.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                ' Val turns the combo text "5.00" into 5. The parameter is always added, and the
                ' text uses it only when a rate is chosen.
                sda.SelectCommand.Parameters.Add("@Taxper", SqlDbType.Money).Value = Val(cmbTax.Text.Trim)
                sda.Fill(dt)
                con1.Close()
                Dgv.Rows.Clear()
                Dim gtaxable As Double
                Dim gtaxamt As Double
                Dim discount As Double
                Dim fright As Double
                For i As Integer = 0 To dt.Rows.Count - 1

                    Pno = dt.Rows(i).Item(0)
                    Dgv.Rows.Add()
                    ' GetCount returns how many live detail lines the purchase has, and the header
                    ' discount and freight are divided by it. For example, a discount of 60 over 3
                    ' lines shows "-20.00" on each. Cnt counts every live line of the purchase, so
                    ' under a rate filter only the matching lines' shares are shown and summed.
                    Cnt = GetCount(dt.Rows(i).Item(0))
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(0).Value = i + 1
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(1).Value = dt.Rows(i).Item(0)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(2).Value = dt.Rows(i).Item(1)
                    ' These lines index Rows(i) while their neighbours use the last row. Exactly
                    ' one row is added per i after the clear, so both point at the same row.
                    If Not IsDBNull(dt.Rows(i).Item(2)) Then Dgv.Rows(i).Cells(3).Value = IIf(Len(dt.Rows(i).Item(2)) < 11, "99999999999", dt.Rows(i).Item(2))
                    If IsDBNull(dt.Rows(i).Item(2)) Then Dgv.Rows(i).Cells(3).Value = "99999999999"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(4).Value = dt.Rows(i).Item(3)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = dt.Rows(i).Item(4)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = dt.Rows(i).Item(5)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = dt.Rows(i).Item(6)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = dt.Rows(i).Item(7)
                    ' Val is applied before dividing, and Cnt is at least 1 here. That holds
                    ' because each row comes from a live detail line of the same purchase, and
                    ' GetCount falls back to 1 on error.
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "-" & Format((Val(dt.Rows(i).Item(8)) / Cnt), "0.00")
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = Format((Val(dt.Rows(i).Item(9)) / Cnt), "0.00")



                    gtaxamt += Val(Dgv.Rows(i).Cells("colTaxAmt").Value)
                    gtaxable = gtaxable + Val(Dgv.Rows(i).Cells("colTaxable").Value)
                    discount += Val(Dgv.Rows(i).Cells("colDiscount").Value)
                    fright += Val(Dgv.Rows(i).Cells("colFright").Value)
                Next
                If Dgv.Rows.Count > 0 Then
                    Dim tax, Total As Double
                    tax = gtaxamt + gtaxable
                    Total = tax + discount + fright
                    Dgv.Rows.Add()

                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"

                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Total              ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = gtaxable
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = gtaxamt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = tax
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = discount
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = fright
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Grand Total ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = Total
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "==================="
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Fills the given grid (dgv1) with one row per purchased machine line. With the tax filter on
    ''' "&lt; All&gt;", the header fields appear only on the first line of each purchase. In the
    ''' filtered branch every line repeats them. The footer is then built from the summed columns.
    ''' </summary>
    Private Sub PurchaseDetails(ByVal dgv As DataGridView)
        Try
            Dim dt As DataTable, sdp As SqlDataAdapter, Pno As String, Cnt As Integer

            If cmbTax.Text.Trim.ToUpper = "< ALL>" Then

                If con1.State = ConnectionState.Closed Then con1.Open()
                dt = New DataTable
                Dim selcqry As String
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    ' The columns are read by position: 0 billno, 1 pdate, 2 tin, 3 distributer, 4
                    ' place, 5 the joined company-model-MeSlno text, 6 price, 7 taxamt, 8
                    ' netvalue, 9 discount, 10 fright, 11 gtotal, 12 purchaseno.
                    selcqry = "SELECT h.billno, h.PDATE, tin, DISTRIBUTER, place, Company + ' - ' + Model + ' - ' + MeSlno AS Expr1, Price, TaxAmt,Price+TaxAmt netvalue, discount,fright,gtotal,h.purchaseno FROM MECHINE_PURCHASE_MASTER h inner join MECHINE_PURCHASE_details d on h.purchaseno=d.purchaseno where h.status=0 and h.pdate between @Sdate and @Edate and  DISTRIBUTER=@DISTRIBUTER "
                Else
                    selcqry = "SELECT h.billno, h.PDATE, tin, DISTRIBUTER, place, Company + ' - ' + Model + ' - ' + MeSlno AS Expr1, Price, TaxAmt,Price+TaxAmt netvalue, discount,fright,gtotal,h.purchaseno FROM MECHINE_PURCHASE_MASTER h inner join MECHINE_PURCHASE_details d on h.purchaseno=d.purchaseno where h.status=0 and h.pdate between @Sdate and @Edate "

                End If
                sdp = New SqlDataAdapter(selcqry, con1)
                sdp.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                sdp.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                sdp.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                sdp.Fill(dt)
                con1.Close()
                dgv.Rows.Clear()
                Dim Taxable, gtaxable As Double
                Dim gtaxamt As Double
                Dim discount As Double
                Dim fright As Double
                Dim billno As String
                For i As Integer = 0 To dt.Rows.Count - 1
                    dgv.Rows.Add()
                    dgv.Rows(i).Cells(0).Value = i + 1
                    ' billno starts as Nothing, so the first row always writes the header fields.
                    ' The lines of one purchase must arrive one after another, because this query
                    ' has no ORDER BY; if they do not, the header fields are written again.
                    If billno <> dt.Rows(i).Item(12) Then
                        dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                        dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                        If Not IsDBNull(dt.Rows(i).Item(2)) Then dgv.Rows(i).Cells(3).Value = IIf(Len(dt.Rows(i).Item(2)) < 11, "99999999999", dt.Rows(i).Item(2))
                        If IsDBNull(dt.Rows(i).Item(2)) Then dgv.Rows(i).Cells(3).Value = "99999999999"
                        dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(3)
                        dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(4)
                        ' In this layout the discount goes to cell 10 and the freight to cell 11,
                        ' both without a minus sign.
                        dgv.Rows(i).Cells(10).Value = Format(dt.Rows(i).Item(9), "0.00")
                        dgv.Rows(i).Cells(11).Value = Format(dt.Rows(i).Item(10), "0.00")
                    End If
                    billno = dt.Rows(i).Item(12)

                    dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(5)
                    dgv.Rows(i).Cells(7).Value = Format(dt.Rows(i).Item(6), "0.00")
                    dgv.Rows(i).Cells(8).Value = Format(dt.Rows(i).Item(7), "0.00")
                    dgv.Rows(i).Cells(9).Value = Format(dt.Rows(i).Item(8), "0.00")
                    ' purchaseno is written to cell 12 on every line, including the lines that
                    ' carry no header fields.
                    dgv.Rows(i).Cells(12).Value = dt.Rows(i).Item(12)

                    ' Each accumulator sums one cell. Taxable sums cell 7 (price), gtaxable cell 8
                    ' (line tax), discount cell 9 (netvalue), gtaxamt cell 10 (header discount,
                    ' once per purchase) and fright cell 11 (freight, once per purchase). The
                    ' names do not match the contents, so go by the cell numbers.
                    Taxable += Val(dgv.Rows(i).Cells(7).Value)
                    gtaxable += Val(dgv.Rows(i).Cells(8).Value)
                    discount += Val(dgv.Rows(i).Cells(9).Value)
                    gtaxamt += Val(dgv.Rows(i).Cells(10).Value)
                    fright += Val(dgv.Rows(i).Cells(11).Value)
                Next
                If dgv.Rows.Count > 0 Then
                    Dim tax, Total As Double
                    ' tax is price plus line tax. Total then subtracts the discount sum held in
                    ' gtaxamt and adds freight. For example, price 1000, tax 50, discount 20 and
                    ' freight 30 give 1050 - 20 + 30 = 1060.
                    tax = Taxable + gtaxable
                    Total = tax - gtaxamt + fright
                    dgv.Rows.Add()

                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(10).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(11).Value = "__________________"

                    dgv.Rows.Add()
                    ' Cell 9 of the Total row shows the computed price-plus-tax figure, not the
                    ' summed netvalue column. The two agree, because netvalue is Price+TaxAmt.
                    dgv.Rows(dgv.Rows.Count - 1).Cells(6).Value = "Total              ===> "
                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = Taxable
                    dgv.Rows(dgv.Rows.Count - 1).Cells(8).Value = gtaxable
                    dgv.Rows(dgv.Rows.Count - 1).Cells(9).Value = tax
                    dgv.Rows(dgv.Rows.Count - 1).Cells(10).Value = gtaxamt
                    dgv.Rows(dgv.Rows.Count - 1).Cells(11).Value = fright
                    dgv.Rows.Add()
                    dgv.Rows(dgv.Rows.Count - 1).Cells(6).Value = "Grand Total ===> "
                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = Total
                    dgv.Rows.Add()
                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = "==================="
                End If

            Else


                If con1.State = ConnectionState.Closed Then con1.Open()


                Dim selcqry As String
                dt = New DataTable
                ' In this filtered branch every line repeats the header fields, including discount
                ' and freight. Their totals therefore count the header amounts once for each
                ' matching line.
                selcqry = " where h.pdate between @sdate and @edate and h.status=0 and d.status=0 "
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    selcqry += " and DISTRIBUTER=@DISTRIBUTER "
                End If
                If cmbTax.Text.Trim.ToUpper <> "< ALL>" Then
                    selcqry += " and (d.taxamt * 100 / d.Price)=@Taxper "
                End If
                ' The select is the same as in the unfiltered branch, with the built WHERE
                ' appended and ORDER BY 1 sorting by billno.
                Dim sda As New SqlDataAdapter("SELECT h.billno, h.PDATE, tin, DISTRIBUTER, place, Company + ' - ' + Model + ' - ' + MeSlno AS Expr1, Price, TaxAmt,Price+TaxAmt netvalue, discount,fright,gtotal,h.purchaseno FROM MECHINE_PURCHASE_MASTER h inner join MECHINE_PURCHASE_details d on h.purchaseno=d.purchaseno   " & selcqry & " order by 1", con1)
                sda.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                sda.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                sda.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                sda.SelectCommand.Parameters.Add("@Taxper", SqlDbType.Money).Value = Val(cmbTax.Text.Trim)
                sda.Fill(dt)
                con1.Close()
                dgv.Rows.Clear()
                Dim Taxable, utaxable As Double
                Dim utaxamt As Double
                Dim discount As Double
                Dim fright As Double
                dgv.Rows.Clear()
                For i As Integer = 0 To dt.Rows.Count - 1
                    dgv.Rows.Add()
                    dgv.Rows(i).Cells(0).Value = i + 1
                    dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                    dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                    If Not IsDBNull(dt.Rows(i).Item(2)) Then dgv.Rows(i).Cells(3).Value = IIf(Len(dt.Rows(i).Item(2)) < 11, "99999999999", dt.Rows(i).Item(2))
                    If IsDBNull(dt.Rows(i).Item(2)) Then dgv.Rows(i).Cells(3).Value = "99999999999"
                    dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(3)
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(4)


                    dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(5)
                    dgv.Rows(i).Cells(7).Value = Format(dt.Rows(i).Item(6), "0.00")
                    dgv.Rows(i).Cells(8).Value = Format(dt.Rows(i).Item(7), "0.00")
                    dgv.Rows(i).Cells(9).Value = Format(dt.Rows(i).Item(8), "0.00")
                    dgv.Rows(i).Cells(10).Value = Format(dt.Rows(i).Item(9), "0.00")
                    dgv.Rows(i).Cells(11).Value = Format(dt.Rows(i).Item(10), "0.00")
                    dgv.Rows(i).Cells(12).Value = dt.Rows(i).Item(12)

                    ' The sums read the same cells as in the branch above. utaxable holds line
                    ' tax, discount holds netvalue and utaxamt holds the header discount.
                    Taxable += Val(dgv.Rows(i).Cells(7).Value)
                    utaxable += Val(dgv.Rows(i).Cells(8).Value)
                    discount += Val(dgv.Rows(i).Cells(9).Value)
                    utaxamt += Val(dgv.Rows(i).Cells(10).Value)
                    fright += Val(dgv.Rows(i).Cells(11).Value)

                Next
                If dgv.Rows.Count > 0 Then
                    Dim tax, Total As Double
                    ' This gives the same result as the unfiltered branch: price plus tax, minus
                    ' discount, plus freight.
                    tax = Taxable + utaxable
                    Total = tax - utaxamt + fright
                    dgv.Rows.Add()

                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(10).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(11).Value = "__________________"

                    dgv.Rows.Add()
                    dgv.Rows(dgv.Rows.Count - 1).Cells(6).Value = "Total              ===> "
                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = Taxable
                    dgv.Rows(dgv.Rows.Count - 1).Cells(8).Value = utaxable
                    dgv.Rows(dgv.Rows.Count - 1).Cells(9).Value = tax
                    dgv.Rows(dgv.Rows.Count - 1).Cells(10).Value = utaxamt
                    dgv.Rows(dgv.Rows.Count - 1).Cells(11).Value = fright
                    dgv.Rows.Add()
                    dgv.Rows(dgv.Rows.Count - 1).Cells(6).Value = "Grand Total ===> "
                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = Total
                    dgv.Rows.Add()
                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = "==================="
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Builds the sales summary in Dgv. The structure matches Purchase, but it reads the sales
    ''' tables, and the bill type filters only the branch where the tax filter is "&lt; All&gt;". In
    ''' the rate-filtered branch, the header discount and freight are split across each invoice's
    ''' lines with GetCount.
    ''' </summary>
    Private Sub Sales()
        Try
            Dim dt As DataTable, sdp As SqlDataAdapter, Pno As String, Cnt As Integer, qy As String
            If cmbTax.Text.Trim.ToUpper = "< ALL>" Then

                If con1.State = ConnectionState.Closed Then con1.Open()
                dt = New DataTable
                Dim selcqry As String
                ' qy is added only when a bill type other than index 0 is chosen. @billtype is
                ' then "8" for index 1 and "8b" for any other index.
                If cmbBillType.SelectedIndex <> 0 Then qy = " and [type]=@billtype"
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    ' Taxable is computed in SQL as total - taxamt. The columns are read by
                    ' position: 0 invoiceno, 1 saledate, 2 tin, 3 customer, 4 address, 5 taxable,
                    ' 6 taxamt, 7 netamt, 8 discount, 9 fright.
                    selcqry = "SELECT invoiceno, saledate, tin, customer,address, total - taxamt AS taxable, taxamt, netamt, discount, fright FROM machine_sale_master h where h.status=0 and h.saledate between @Sdate and @Edate and h.status=0 and customer=@DISTRIBUTER "
                Else
                    selcqry = "SELECT invoiceno, saledate, tin, customer,address, total - taxamt AS taxable, taxamt, netamt, discount, fright FROM machine_sale_master h where h.status=0 and h.saledate between @Sdate and @Edate and h.status=0 "

                End If
                selcqry = selcqry & qy
                sdp = New SqlDataAdapter(selcqry, con1)
                sdp.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                sdp.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                sdp.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                sdp.SelectCommand.Parameters.Add("@billtype", SqlDbType.VarChar, 550).Value = IIf(cmbBillType.SelectedIndex = 1, "8", "8b")
                sdp.Fill(dt)
                con1.Close()
                Dgv.Rows.Clear()


                Dim gtaxable As Double
                Dim gtaxamt As Double
                Dim discount As Double
                Dim fright As Double
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dgv.Rows.Add()
                    Dgv.Rows(i).Cells(0).Value = i + 1
                    Dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                    Dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                    ' DBNull.ToString gives an empty string of length 0, so a null tin already
                    ' fails the length test. Or evaluates both sides in any case.
                    Dgv.Rows(i).Cells(3).Value = IIf(Len(dt.Rows(i).Item(2).ToString) < 11 Or IsDBNull(dt.Rows(i).Item(2)), "99999999999", dt.Rows(i).Item(2))
                    Dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(3)
                    Dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(4)

                    Dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(5)
                    Dgv.Rows(i).Cells(7).Value = dt.Rows(i).Item(6)
                    Dgv.Rows(i).Cells(8).Value = dt.Rows(i).Item(7)
                    ' The discount is negated in text form as in Purchase, so Val makes it
                    ' negative and the Grand Total adds it as a subtraction.
                    Dgv.Rows(i).Cells(9).Value = "-" & Format(dt.Rows(i).Item(8), "0.00")
                    Dgv.Rows(i).Cells(10).Value = Format(dt.Rows(i).Item(9), "0.00")


                    gtaxamt += Val(Dgv.Rows(i).Cells("colTaxAmt").Value)
                    gtaxable = gtaxable + Val(Dgv.Rows(i).Cells("colTaxable").Value)
                    discount += Val(Dgv.Rows(i).Cells("colDiscount").Value)
                    fright += Val(Dgv.Rows(i).Cells("colFright").Value)
                Next
                If Dgv.Rows.Count > 0 Then
                    Dim tax, Total As Double
                    tax = gtaxamt + gtaxable
                    ' Total is taxable plus tax plus the negative discount plus freight. For
                    ' example, 1000 + 50 - 20 + 30 = 1060.
                    Total = tax + discount + fright
                    Dgv.Rows.Add()

                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"

                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Total              ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = gtaxable
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = gtaxamt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = tax
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = discount
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = fright
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Grand Total ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = Total
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "==================="
                End If

            Else


                If con1.State = ConnectionState.Closed Then con1.Open()


                Dim selcqry As String
                dt = New DataTable
                ' This branch filters on the stored d.taxper and ignores the bill type.
                selcqry = " where h.saledate between @sdate and @edate and d.status=0 and h.status=0 "
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    selcqry += " and customer=@DISTRIBUTER "
                End If
                If cmbTax.Text.Trim.ToUpper <> "< ALL>" Then
                    selcqry += " and (d.taxper)=@Taxper "
                End If
                ' The address column comes from h.place here, not h.address as in the summary
                ' branch. ORDER BY 1 sorts by invoice number.
                Dim sda As New SqlDataAdapter("SELECT h.invoiceno, h.saledate,  tin, h.customer, h.place, d.Price, d.taxamt, d.Price + d.taxamt AS netamt, h.discount, h.fright, taxper FROM MaCHINE_sale_MASTER AS h inner JOIN MaCHINE_sale_DETAILS AS d on d.invoiceno=h.invoiceno    " & selcqry & "  order by 1", con1)
                sda.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                sda.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                sda.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                sda.SelectCommand.Parameters.Add("@Taxper", SqlDbType.Money).Value = Val(cmbTax.Text.Trim)
                sda.Fill(dt)
                con1.Close()
                Dgv.Rows.Clear()
                Dim gtaxable As Double
                Dim gtaxamt As Double
                Dim discount As Double
                Dim fright As Double
                For i As Integer = 0 To dt.Rows.Count - 1

                    Pno = dt.Rows(i).Item(0)
                    ' As in Purchase, the header discount and freight are divided by the count of
                    ' live lines on the invoice. This division uses the raw values without Val.
                    Cnt = GetCount(dt.Rows(i).Item(0))
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(0).Value = i + 1

                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(1).Value = dt.Rows(i).Item(0)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(2).Value = dt.Rows(i).Item(1)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(3).Value = IIf(Len(dt.Rows(i).Item(2).ToString) < 11 Or IsDBNull(dt.Rows(i).Item(2)), "99999999999", dt.Rows(i).Item(2))
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(4).Value = dt.Rows(i).Item(3)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = dt.Rows(i).Item(4)


                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = dt.Rows(i).Item(5)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = dt.Rows(i).Item(6)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = dt.Rows(i).Item(7)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "-" & Format((dt.Rows(i).Item(8) / Cnt), "0.00")
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = Format((dt.Rows(i).Item(9) / Cnt), "0.00")


                    gtaxamt += Val(Dgv.Rows(i).Cells("colTaxAmt").Value)
                    gtaxable = gtaxable + Val(Dgv.Rows(i).Cells("colTaxable").Value)
                    discount += Val(Dgv.Rows(i).Cells("colDiscount").Value)
                    fright += Val(Dgv.Rows(i).Cells("colFright").Value)
                Next
                If Dgv.Rows.Count > 0 Then
                    Dim tax, Total As Double
                    tax = gtaxamt + gtaxable
                    Total = tax + discount + fright
                    Dgv.Rows.Add()

                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"

                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Total              ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = gtaxable
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = gtaxamt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = tax
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = discount
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = fright
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Grand Total ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = Total
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "==================="
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the given grid (dgv1) with one row per sold machine line, writing the invoice header
    ''' fields only on the first line of each invoice. The two branches place the footer and total
    ''' cells differently, so each is read on its own terms.
    ''' </summary>
    Private Sub SalesDetailed(ByVal dgv As DataGridView)
        Try
            Dim dt As DataTable, sdp As SqlDataAdapter, Pno As String, Cnt As Integer, qy As String
            If Me.cmbTax.Text.Trim.ToUpper = "< ALL>" Then

                If con1.State = ConnectionState.Closed Then con1.Open()
                dt = New DataTable
                Dim selcqry As String
                If Me.cmbBillType.SelectedIndex <> 0 Then qy = " and [type]=@billtype"
                If Me.cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    ' The columns are read by position: 5 the machine description, 6 taxable as
                    ' netvalue - taxamt, 7 line taxamt, 8 header netamt, 9 discount, 10 fright, 11
                    ' d.invoiceno. The bill-type filter applies only in this branch.
                    selcqry = "SELECT h.invoiceno,h.saledate, h.tin, h.customer,h.address,company+' - '+model +' - '+ meslno,d.netvalue-d.taxamt AS taxable, d.taxamt, h.netamt, h.discount, h.fright,d.invoiceno FROM machine_sale_master h inner join  machine_sale_details d on d.invoiceno=h.invoiceno  where h.status=0 and d.status=0 and h.saledate between @Sdate and @Edate and h.customer=@DISTRIBUTER "
                Else
                    selcqry = "SELECT h.invoiceno,h.saledate, h.tin, h.customer,h.address,company+' - '+model +' - '+ meslno,d.netvalue-d.taxamt AS taxable, d.taxamt, h.netamt, h.discount, h.fright,d.invoiceno FROM machine_sale_master h inner join  machine_sale_details d on d.invoiceno=h.invoiceno  where h.status=0 and d.status=0 and h.saledate between @Sdate and @Edate "
                End If
                selcqry = selcqry & qy
                sdp = New SqlDataAdapter(selcqry, con1)
                sdp.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                sdp.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                sdp.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                sdp.SelectCommand.Parameters.Add("@billtype", SqlDbType.VarChar, 550).Value = IIf(cmbBillType.SelectedIndex = 1, "8", "8b")
                sdp.Fill(dt)
                con1.Close()
                dgv.Rows.Clear()


                Dim Taxable, gtaxable As Double
                Dim gtaxamt As Double
                Dim discount As Double
                Dim fright As Double
                Dim pno1 As String
                For i As Integer = 0 To dt.Rows.Count - 1
                    dgv.Rows.Add()
                    dgv.Rows(i).Cells(0).Value = i + 1
                    ' pno1 tracks the invoice of the previous row. The header cells, including
                    ' netamt, the negated discount and freight, are written only when the invoice
                    ' changes, so the lines of one invoice must arrive together.
                    If pno1 <> dt.Rows(i).Item(11) Then
                        pno1 = dt.Rows(i).Item(11)
                        dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                        dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                        dgv.Rows(i).Cells(3).Value = IIf(Len(dt.Rows(i).Item(2).ToString) < 11 Or IsDBNull(dt.Rows(i).Item(2)), "99999999999", dt.Rows(i).Item(2))
                        dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(3)
                        dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(4)
                        dgv.Rows(i).Cells(9).Value = dt.Rows(i).Item(8)
                        dgv.Rows(i).Cells(10).Value = "-" & Format(dt.Rows(i).Item(9), "0.00")
                        dgv.Rows(i).Cells(11).Value = Format(dt.Rows(i).Item(10), "0.00")
                    End If
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(5)
                    dgv.Rows(i).Cells(7).Value = dt.Rows(i).Item(6)
                    dgv.Rows(i).Cells(8).Value = dt.Rows(i).Item(7)
                    ' The line's invoice number goes to cell 12 on every row.
                    dgv.Rows(i).Cells(12).Value = dt.Rows(i).Item(11)

                    ' Each accumulator sums one cell. Taxable sums cell 8 (line tax), gtaxable
                    ' cell 7 (line taxable), discount cell 10 (negated discount) and gtaxamt cell
                    ' 11 (freight). Discount and freight are filled only on an invoice's first
                    ' line, so each invoice adds them once.
                    Taxable += Val(dgv.Rows(i).Cells(8).Value)
                    gtaxable += Val(dgv.Rows(i).Cells(7).Value)
                    discount += Val(dgv.Rows(i).Cells(10).Value)
                    gtaxamt += Val(dgv.Rows(i).Cells(11).Value)
                Next
                If dgv.Rows.Count > 0 Then
                    Dim tax, Total As Double
                    ' Total is taxable plus tax plus the negative discount plus freight. For
                    ' example, 1000 + 50 - 20 + 30 = 1060.
                    tax = Taxable + gtaxable
                    Total = tax + discount + gtaxamt
                    dgv.Rows.Add()

                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(10).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(11).Value = "__________________"

                    dgv.Rows.Add()
                    dgv.Rows(dgv.Rows.Count - 1).Cells(6).Value = "Total              ===> "
                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = gtaxable
                    dgv.Rows(dgv.Rows.Count - 1).Cells(8).Value = Taxable
                    dgv.Rows(dgv.Rows.Count - 1).Cells(9).Value = tax
                    dgv.Rows(dgv.Rows.Count - 1).Cells(10).Value = discount
                    dgv.Rows(dgv.Rows.Count - 1).Cells(11).Value = gtaxamt
                    dgv.Rows.Add()
                    dgv.Rows(dgv.Rows.Count - 1).Cells(6).Value = "Grand Total ===> "
                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = Total
                    dgv.Rows.Add()
                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = "==================="
                End If

            Else


                If con1.State = ConnectionState.Closed Then con1.Open()


                Dim selcqry As String
                dt = New DataTable
                selcqry = ""
                ' The filtered branch starts from the same select with no ORDER BY, adds customer
                ' and rate filters as needed, and leaves out the bill type.
                selcqry = "SELECT h.invoiceno,h.saledate, h.tin, h.customer,h.address,company+' - '+model +' - '+ meslno,d.netvalue-d.taxamt AS taxable, d.taxamt, h.netamt, h.discount, h.fright,d.invoiceno FROM machine_sale_master h inner join  machine_sale_details d on d.invoiceno=h.invoiceno  where h.status=0 and d.status=0 and h.saledate between @Sdate and @Edate "
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    selcqry += " and customer=@DISTRIBUTER "
                End If
                If cmbTax.Text.Trim.ToUpper <> "< ALL>" Then
                    selcqry += " and (d.taxper)=@Taxper "
                End If
                Dim sda As New SqlDataAdapter(selcqry, con1)
                sda.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                sda.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                sda.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                sda.SelectCommand.Parameters.Add("@Taxper", SqlDbType.Money).Value = Val(cmbTax.Text.Trim)
                sda.Fill(dt)
                con1.Close()
                dgv.Rows.Clear()
                Dim Taxable, gtaxable As Double
                Dim gtaxamt As Double
                Dim discount As Double
                Dim fright As Double
                For i As Integer = 0 To dt.Rows.Count - 1

                    dgv.Rows.Add()
                    ' pno is the Pno declared at the top, because Visual Basic names ignore case.
                    ' On continuation lines the serial number and all header cells stay blank.
                    If pno <> dt.Rows(i).Item(0) Then
                        pno = dt.Rows(i).Item(0)

                        dgv.Rows(dgv.Rows.Count - 1).Cells(0).Value = i + 1


                        dgv.Rows(dgv.Rows.Count - 1).Cells(1).Value = dt.Rows(i).Item(0)
                        dgv.Rows(dgv.Rows.Count - 1).Cells(2).Value = dt.Rows(i).Item(1)
                        dgv.Rows(dgv.Rows.Count - 1).Cells(3).Value = IIf(Len(dt.Rows(i).Item(2).ToString) < 11 Or IsDBNull(dt.Rows(i).Item(2)), "99999999999", dt.Rows(i).Item(2))
                        dgv.Rows(dgv.Rows.Count - 1).Cells(4).Value = dt.Rows(i).Item(3)
                        dgv.Rows(dgv.Rows.Count - 1).Cells(5).Value = dt.Rows(i).Item(4)
                        ' In this branch cell 9 holds netamt, cell 10 the negated discount, and
                        ' cell 11 the freight, which is written on every line.
                        dgv.Rows(dgv.Rows.Count - 1).Cells(9).Value = Format(dt.Rows(i).Item(8), "0.00")
                        dgv.Rows(dgv.Rows.Count - 1).Cells(10).Value = "-" & Format(dt.Rows(i).Item(9), "0.00")
                    End If
                    dgv.Rows(dgv.Rows.Count - 1).Cells(6).Value = dt.Rows(i).Item(5)
                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = dt.Rows(i).Item(6)
                    dgv.Rows(dgv.Rows.Count - 1).Cells(8).Value = dt.Rows(i).Item(7)
                    dgv.Rows(dgv.Rows.Count - 1).Cells(11).Value = dt.Rows(i).Item(10)
                    ' The sums here use different cells from the other branch. Taxable sums cell 7
                    ' (line taxable), gtaxable cell 8 (line tax), discount cell 9 (netamt, once
                    ' per invoice) and gtaxamt cell 10 (negated discount, once per invoice).
                    ' Freight is not summed.
                    Taxable += Val(dgv.Rows(i).Cells(7).Value)
                    gtaxable += Val(dgv.Rows(i).Cells(8).Value)
                    discount += Val(dgv.Rows(i).Cells(9).Value)
                    gtaxamt += Val(dgv.Rows(i).Cells(10).Value)
                Next
                If dgv.Rows.Count > 0 Then
                    Dim tax, Total As Double
                    ' Total adds the netamt sum and the negative discount sum to taxable plus tax.
                    tax = Taxable + gtaxable
                    Total = tax + discount + gtaxamt
                    dgv.Rows.Add()

                    dgv.Rows(dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    dgv.Rows(dgv.Rows.Count - 1).Cells(10).Value = "__________________"

                    dgv.Rows.Add()
                    dgv.Rows(dgv.Rows.Count - 1).Cells(5).Value = "Total              ===> "
                    dgv.Rows(dgv.Rows.Count - 1).Cells(6).Value = gtaxable
                    dgv.Rows(dgv.Rows.Count - 1).Cells(7).Value = Taxable
                    dgv.Rows(dgv.Rows.Count - 1).Cells(8).Value = tax
                    dgv.Rows(dgv.Rows.Count - 1).Cells(9).Value = discount
                    dgv.Rows(dgv.Rows.Count - 1).Cells(10).Value = gtaxamt
                    dgv.Rows.Add()
                    dgv.Rows(dgv.Rows.Count - 1).Cells(5).Value = "Grand Total ===> "
                    dgv.Rows(dgv.Rows.Count - 1).Cells(6).Value = Total
                    dgv.Rows.Add()
                    dgv.Rows(dgv.Rows.Count - 1).Cells(6).Value = "==================="
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Counts live detail lines (status 0) for one purchase number or invoice number, chosen by
    ''' TrnTyp. It runs on con.dupcon rather than con1, so it works while con1 is open inside a
    ''' builder's loop. Any exception returns 1, so a failed count leaves the header discount and
    ''' freight undivided.
    ''' </summary>
    Private Function GetCount(ByVal Pno As String) As Integer
        Try
            Dim cmd As SqlCommand, Qry As String
            If TrnTyp = "PUR" Then
                Qry = "select count(*) from MECHINE_PURCHASE_DETAILS where status=0 and PURCHASENO=@pno"
            Else
                Qry = "select count(*) from MaCHINE_sale_DETAILS where status=0 and invoiceno=@pno"
            End If
            cmd = New SqlCommand(Qry, con.dupcon)
            cmd.Parameters.Add("@pno", SqlDbType.VarChar, 500).Value = Pno
            ' Assigning to the function name sets the value that the final Return passes back.
            ' ExecuteScalar's count is converted to Integer.
            GetCount = cmd.ExecuteScalar
        Catch ex As Exception
            Return 1
        End Try
        Return GetCount

    End Function

    ''' <summary>
    ''' Previews whichever grid matches the current CheckBox1 state.
    ''' </summary>
    Private Sub btnPrintNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNew.Click
        If CheckBox1.Checked Then
            Print(dgv1)
        Else
            Print(Dgv)
        End If

    End Sub
    ''' <summary>
    ''' Copies a grid into a 12-column DataTable and gives it to PrintPriview. In detail mode, cells
    ''' 1 through 11 map to columns 0 through 10. In summary mode the "machine" column stays empty
    ''' and cells 6 through 10 go to Taxable through Frieght. Trn_Type carries TrnTyp on every row.
    ''' </summary>
    Private Function Print(ByVal dgv As DataGridView)
        Dim dt As New DataTable
        dt.Columns.Add("PNO")
        dt.Columns.Add("Date")
        dt.Columns.Add("TIN")
        dt.Columns.Add("Distributor")
        dt.Columns.Add("Address")
        dt.Columns.Add("machine")
        dt.Columns.Add("Taxable")
        dt.Columns.Add("TaxAmt")
        dt.Columns.Add("NetAmt")
        dt.Columns.Add("Discount")
        dt.Columns.Add("Frieght")
        dt.Columns.Add("Trn_Type")
        ' Footer rows are copied too, so the preview receives the separator, Total and Grand Total
        ' rows as ordinary rows.
        For i As Integer = 0 To dgv.Rows.Count - 1
            dt.Rows.Add()
            If CheckBox1.Checked Then
                dt.Rows(i).Item(0) = dgv.Rows(i).Cells(1).Value
                dt.Rows(i).Item(1) = dgv.Rows(i).Cells(2).Value
                dt.Rows(i).Item(2) = dgv.Rows(i).Cells(3).Value
                dt.Rows(i).Item(3) = dgv.Rows(i).Cells(4).Value
                dt.Rows(i).Item(4) = dgv.Rows(i).Cells(5).Value
                dt.Rows(i).Item(5) = dgv.Rows(i).Cells(6).Value
                dt.Rows(i).Item(6) = dgv.Rows(i).Cells(7).Value
                dt.Rows(i).Item(7) = dgv.Rows(i).Cells(8).Value
                dt.Rows(i).Item(8) = dgv.Rows(i).Cells(9).Value
                dt.Rows(i).Item(9) = dgv.Rows(i).Cells(10).Value
                dt.Rows(i).Item(10) = dgv.Rows(i).Cells(11).Value
                dt.Rows(i).Item(11) = TrnTyp


            Else
                dt.Rows(i).Item("PNO") = dgv.Rows(i).Cells(1).Value
                dt.Rows(i).Item("Date") = dgv.Rows(i).Cells(2).Value
                dt.Rows(i).Item("TIN") = dgv.Rows(i).Cells(3).Value
                dt.Rows(i).Item("Distributor") = dgv.Rows(i).Cells(4).Value
                dt.Rows(i).Item("Address") = dgv.Rows(i).Cells(5).Value
                dt.Rows(i).Item("Taxable") = dgv.Rows(i).Cells(6).Value
                dt.Rows(i).Item("TaxAmt") = dgv.Rows(i).Cells(7).Value
                dt.Rows(i).Item("NetAmt") = dgv.Rows(i).Cells(8).Value
                dt.Rows(i).Item("Discount") = dgv.Rows(i).Cells(9).Value
                dt.Rows(i).Item("Frieght") = dgv.Rows(i).Cells(10).Value
                dt.Rows(i).Item("Trn_Type") = TrnTyp


            End If
        Next
        ' The table and TrnType are set on PrintPriview before Show. TrnType only distinguishes
        ' detail from summary, so the purchase-or-sales difference reaches the preview through the
        ' Trn_Type column.
        PrintPriview.DtIncome = dt
        If CheckBox1.Checked Then
            PrintPriview.TrnType = "PurchaseTaxDet"
        Else
            PrintPriview.TrnType = "PurchaseTax"
        End If

        PrintPriview.Show()
    End Function

    ''' <summary>
    ''' Toggling the checkbox rebuilds the report in the other layout right away, using the current
    ''' filters.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        BtnSearch_Click(sender, e)

    End Sub

    Private Sub dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick

    End Sub

    Private Sub Dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv.CellContentClick

    End Sub
End Class
