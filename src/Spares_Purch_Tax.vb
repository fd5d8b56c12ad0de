' Lists spare-part purchase or sales bills with their tax, discount and freight for a date range,
' optionally filtered by distributer and tax rate. TrnTyp picks the purchase tables when it is
' "PUR" and the sales tables otherwise, and it must be set before the form loads, because Load,
' Autocomplete, the search routines, GetCount and the item-wise export all branch on it. Load
' fills the two filter combos from the database and then runs the search. Changing a date refills
' the combos, and the checkbox switches between a per-bill grid (Dgv) and an item-level grid
' (dgv1). Each search rebuilds its grid as data rows followed by footer rows, which the print
' routines copy into a DataTable for a preview form. Button1 gathers item-wise tax lines into
' DTALUVA and writes them to an Excel file through interop and ODBC.
Imports System.Data.SqlClient
''' <summary>
''' Each search clears and rebuilds its grid, so a result does not depend on an earlier run. Shared
''' state is limited to the two grids, the filter combos, the date pickers, TrnTyp and DTALUVA.
''' </summary>
Public Class Spares_Purch_Tax
    Dim con As New connectionclass()
    ''' <summary>
    ''' con1 is shared by Autocomplete and the four search routines. Each opens it only when it is
    ''' closed and closes it after its Fill. If a Fill throws inside a search routine, the Catch
    ''' shows the message and the connection stays open; the next routine then finds it open and
    ''' reuses it.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    Dim com As New companyregisteration
    Dim op As New operations()
    ''' <summary>
    ''' "PUR" selects the purchase tables and hides the composition button. Any other value, Nothing
    ''' included, selects the sales tables. It has to be assigned before Load runs.
    ''' </summary>
    Public TrnTyp As String
    ''' <summary>
    ''' Filled by Button1_Click and read row by row by printxls_odbcAluva. It is Public and kept
    ''' between exports. Only its rows are cleared before each fill, so the columns created by the
    ''' first fill stay in place.
    ''' </summary>
    Public DTALUVA As New DataTable
    ''' <summary>
    ''' Enter moves focus forward and Escape moves it back, by sending Tab or Shift+Tab keystrokes.
    ''' A form-level KeyDown only receives keys pressed in child controls when the form's KeyPreview
    ''' is on.
    ''' </summary>
    Private Sub Purch_Tax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Escape Then
            SendKeys.Send("+{tab}")
        End If
    End Sub

    Private Sub Purch_Tax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dtFrom.Focus()
        ' Setting both pickers can raise their ValueChanged handlers, which refill the combos. The
        ' explicit Autocomplete calls below make sure the lists match today's range either way.
        dtFrom.Value = Now
        dtTo.Value = Now
        Autocomplete(cmbTax)
        Autocomplete(cmbDist)
        ' Purchase mode hides the composition button. In sales mode both outcomes of the bill_type
        ' check show it, and the label is renamed for customers.
        If TrnTyp = "PUR" Then
            btncompo.Visible = False
        Else
            Dim dt5 As New DataTable
            dt5.Rows.Clear()
            dt5 = op.selecttype(com.fetch_company)
            ' Rows(0) needs the company lookup to return at least one row. An empty result raises
            ' an exception here, outside any Try.
            If dt5.Rows(0)("bill_type") <> "YES" Then
                btncompo.Visible = True
            Else
                btncompo.Visible = True
            End If
            lblCust.Text = "Customer :"
        End If


        ' Runs the first search straight away with both combos on "< ALL>", so the form opens with
        ' today's bills already listed.
        BtnSearch_Click(sender, e)
    End Sub
    ''' <summary>
    ''' The query is chosen from TrnTyp and the combo's Name. Any combo not named cmbTax gets the
    ''' distinct distributers from the master table. cmbTax gets the distinct tax rates from the
    ''' detail lines joined to their masters. Both lists are limited to status 0 and the picked
    ''' dates. The list always starts with "&lt; ALL&gt;", the exact text the search routines
    ''' compare against after Trim and ToUpper, so that literal has to stay the same in every place
    ''' it appears.
    ''' </summary>
    Private Sub Autocomplete(ByVal cmb As ComboBox)
        ' The connection is opened only if closed, so a connection left open by a failed search is
        ' reused rather than opened twice.
        If con1.State = ConnectionState.Closed Then
            con1.Open()
        End If
        Dim dt As New DataTable
        If TrnTyp = "PUR" Then
            If cmb.Name <> "cmbTax" Then
                Dim da1 As New SqlClient.SqlDataAdapter("select distinct distributer  from spares_purchase_master where status=0 and pdate between @Sdate and @Edate ", con1)
                ' ToShortDateString drops the time of day, so BETWEEN spans midnight of the From
                ' date to midnight of the To date. Rows on the To date are matched only when pdate
                ' carries no later time.
                da1.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                da1.Fill(dt)
            Else
                ' The purchase tax list checks only the master's status, while the sales tax list
                ' below also requires the detail line's status to be 0.
                Dim da1 As New SqlClient.SqlDataAdapter("select distinct tax  from spares_purchase_details d inner join spares_purchase_master h on h.purchaseno=D.purchaseno  where h.status=0 and h.pdate between @Sdate and @Edate ", con1)
                da1.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                da1.Fill(dt)
            End If

        Else
            If cmb.Name <> "cmbTax" Then
                Dim da1 As New SqlClient.SqlDataAdapter("select distinct distributer  from spares_sales_master where status=0 and pdate between @Sdate and @Edate ", con1)
                da1.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                da1.Fill(dt)
            Else
                Dim da1 As New SqlClient.SqlDataAdapter("select distinct tax  from spares_sales_details d inner join spares_sales_master h on h.purchaseno=D.purchaseno  where d.status=0 and h.status=0 and h.pdate between @Sdate and @Edate ", con1)
                da1.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                da1.Fill(dt)
            End If
        End If
        ' The connection is closed as soon as the table is filled, and the combo is built from the
        ' in-memory rows.
        con1.Close()
        cmb.Items.Clear()
        cmb.Items.Add("< ALL>")
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            If cmb.Name = "cmbTax" Then
                ' Tax rates are shown with two decimals: 5 becomes "5.00" and 12.5 becomes
                ' "12.50". The search routines turn the text back into a number with Val, which
                ' reads "12.50" as 12.5.
                cmb.Items.Add(Format(dt.Rows(i)(0), "0.00"))
            Else
                cmb.Items.Add(dt.Rows(i)(0))
            End If
        Next
        ' Selecting the first item resets the combo to "< ALL>" every time the list is rebuilt, so
        ' a filter chosen earlier is dropped on each date change.
        cmb.Text = cmb.Items(0)

    End Sub
    ''' <summary>
    ''' A new From date rebuilds both filter lists for the new range. The grid itself is refreshed
    ''' only by Search or by the checkbox.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtFrom.ValueChanged
        Autocomplete(cmbTax)
        Autocomplete(cmbDist)
    End Sub
    ''' <summary>
    ''' As with the From date, both lists are rebuilt and reset to "&lt; ALL&gt;".
    ''' </summary>
    Private Sub dtTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTo.ValueChanged
        Autocomplete(cmbTax)
        Autocomplete(cmbDist)
    End Sub

    Private Sub cmbTax_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTax.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' CheckBox1 selects the item-level grid dgv1 or the per-bill grid Dgv. The grid not in use is
    ''' hidden and emptied, so neither the Excel export nor the preview reads rows left over from
    ''' the other view.
    ''' </summary>
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        If TrnTyp = "PUR" Then
            If CheckBox1.Checked = True Then
                Dgv.Visible = False
                dgv1.Visible = True
                Dgv.Rows.Clear()
                PurchaseDetailed(dgv1)
            Else
                Dgv.Visible = True
                dgv1.Visible = False
                dgv1.Rows.Clear()
                Purchase()
            End If
        Else
            If CheckBox1.Checked = True Then
                ' In sales mode the detailed grid is filled before the visibility switch. The
                ' order makes no difference to the rows produced.
                SalesDetailed(dgv1)
                Dgv.Rows.Clear()
                Dgv.Visible = False
                dgv1.Visible = True
            Else
                Dgv.Visible = True
                dgv1.Visible = False
                dgv1.Rows.Clear()
                Sales()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the per-bill grid Dgv is checked and exported here, whichever view the checkbox shows.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' The confirmation comes before the emptiness check, so the user is asked even when there
        ' is nothing to export.
        If MsgBox("It's may take few minutes. Do you want to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If Dgv.Rows.Count <= 0 Then
            MsgBox("There is no record to print", MsgBoxStyle.Information)
        Else
            printxls()
        End If
    End Sub
    ''' <summary>
    ''' Writes Dgv into a new Excel workbook through COM interop. Grid headers go to row 1 in a bold
    ''' PowderBlue named style, and grid cell (row i, column j) goes to sheet row i+2, column j+1.
    ''' The file is saved at the root of drive D with the current short date in its name, then
    ''' opened with its associated program.
    ''' </summary>
    Sub printxls()

        ' Any failure inside, Excel not being installed included, ends the export without a
        ' message because the Catch block is empty.
        Try

            Dim i, j As Integer
            Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = New Microsoft.Office.Interop.Excel.Worksheet

            Dim missing As Object = System.Reflection.Missing.Value

            Dim xlApp As Microsoft.Office.Interop.Excel.Application
            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
            xlApp = New Microsoft.Office.Interop.Excel.Application

            'creating new WorkBook within Excel application
            xlWorkBook = xlApp.Workbooks.Add(missing)

            'creating new Excelsheet in workbook
            xlWorkSheet = xlWorkBook.Sheets("sheet1") 'sheet1 is name given to sheet , this is only accessing

            'applying style to the sheet
            Dim newStyle As Microsoft.Office.Interop.Excel.Style = xlWorkSheet.Application.ActiveWorkbook.Styles.Add("NewStyle")


            ' The row loop stops at RowCount - 2, so the grid's last row is not written to the
            ' sheet.
            For i = 0 To Dgv.RowCount - 2

                For j = 0 To Dgv.ColumnCount - 1
                    ' The header text and style are written again for every data cell. The sheet
                    ' still ends with one header row, but the number of COM calls grows with rows
                    ' times columns squared.
                    For k As Integer = 1 To Dgv.Columns.Count
                        ' Excel cells count from 1, so header k takes the text of grid column k -
                        ' 1.
                        xlWorkSheet.Cells(1, k) = Dgv.Columns(k - 1).HeaderText
                        newStyle.Font.Bold = True
                        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
                        xlWorkSheet.Cells(1, k).style = "NewStyle"

                        ' Empty grid cells are written as a single space rather than skipped.
                        If Dgv.Item(j, i).Value Is Nothing Then
                            xlWorkSheet.Cells(i + 2, j + 1) = " "
                        Else
                            xlWorkSheet.Cells(i + 2, j + 1) = Dgv.Item(j, i).Value.ToString()
                        End If


                    Next
                Next

            Next

            ' AutoFit runs after all values are written, so widths and heights match the final
            ' contents.
            xlWorkSheet.Rows.AutoFit()
            xlWorkSheet.Columns.AutoFit()


            ' The purchase and sales exports differ only in the prefix of the file name.
            If TrnTyp = "PUR" Then
                xlWorkSheet.SaveAs("D:\SparePurchaseTax " & Now.ToShortDateString & ".xlsx")

            Else
                xlWorkSheet.SaveAs("D:\SpareSalesTax " & Now.ToShortDateString & ".xlsx")
            End If

            ' Closing the workbook and quitting Excel before releasing the COM references lets the
            ' Excel process end. Without the releases it can stay in memory after the export.
            xlWorkBook.Close()
            xlApp.Quit()

            releaseObject(xlApp)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
            If TrnTyp = "PUR" Then
                MsgBox("You can find the file D:\SparePurchaseTax " & Now.ToShortDateString & ".xlsx")
                Process.Start("D:\SparePurchaseTax " & Format(Now.ToShortDateString, "dd-MMM-yyyyy") & ".xlsx")
            Else
                MsgBox("You can find the file D:\SpareSalesTax " & Now.ToShortDateString & ".xlsx")
                Process.Start("D:\SpareSalesTax " & Now.ToShortDateString & ".xlsx")
            End If

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Releases one COM wrapper, then forces a garbage collection in Finally, which runs whether or
    ''' not the release threw. Setting obj to Nothing clears only this method's copy because the
    ''' argument is passed ByVal; the caller's variable still holds the reference.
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
    ''' Fills the per-bill grid Dgv. With tax on "&lt; ALL&gt;" it reads one row per purchase
    ''' master. With a tax rate chosen it joins master to detail lines and returns one row per
    ''' matching line, so a bill with three lines at that rate appears three times. Both branches
    ''' end with the same four footer rows: underline, Total, Grand Total and a closing rule.
    ''' </summary>
    Private Sub Purchase()
        Try
            If cmbTax.Text.Trim.ToUpper = "< ALL>" Then
                If con1.State = ConnectionState.Closed Then
                    con1.Open()
                End If

                Dim dt As New DataTable
                Dim Sql As String
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    ' The distributer condition is added only when one is picked. The @DISTRIBUTER
                    ' parameter is still bound below, and SQL Server ignores a parameter the text
                    ' does not use.
                    Sql = "SELECT billno, PDATE, tin, DISTRIBUTER, place, tamt,  nettaxamt, ACTUALPRICE, discount, freight,gtotal FROM spares_PURCHASE_MASTER h where h.status=0 and h.pdate between @Sdate and @Edate and  DISTRIBUTER=@DISTRIBUTER  order by h.pdate asc"
                Else
                    Sql = "SELECT billno, PDATE, tin, DISTRIBUTER, place, tamt,  nettaxamt, ACTUALPRICE, discount,  freight,gtotal FROM spares_PURCHASE_MASTER h where h.status=0 and h.pdate between @Sdate and @Edate order by h.pdate asc "
                End If
                Dim da1 As New SqlClient.SqlDataAdapter(Sql, con1)
                da1.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                ' The name is upper-cased before binding, so matching stored names written in
                ' another case depends on the column's collation.
                da1.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                da1.Fill(dt)
                ' Closed before the grid is built, so the loop below works only on the DataTable.
                con1.Close()
                Dgv.Rows.Clear()
                Dim i As Integer
                Dim TaxAmt, TaxAble, NetAmt As Double
                Dim Discount, Fright, GTotal As Double
                ' Grid column 0 holds a running number starting at 1. Columns 1 to 10 take query
                ' columns 0 to 9 in order, and gtotal, the last query column, is not copied.
                For i = 0 To dt.Rows.Count - 1
                    Dgv.Rows.Add()
                    Dgv.Rows(i).Cells(0).Value = i + 1
                    Dgv.Rows(i).Cells(1).Value = dt.Rows(i)(0)
                    Dgv.Rows(i).Cells(2).Value = dt.Rows(i)(1)
                    Dgv.Rows(i).Cells(3).Value = dt.Rows(i)(2)
                    Dgv.Rows(i).Cells(4).Value = dt.Rows(i)(3)
                    Dgv.Rows(i).Cells(5).Value = dt.Rows(i)(4)
                    Dgv.Rows(i).Cells(6).Value = dt.Rows(i)(5)
                    Dgv.Rows(i).Cells(7).Value = dt.Rows(i)(6)
                    Dgv.Rows(i).Cells(8).Value = dt.Rows(i)(7)
                    ' Discount is shown with a leading minus, so Val reads it back as a negative
                    ' number and adding it lowers the Grand Total. A discount of 50 becomes
                    ' "-50.00", and Val gives -50.
                    Dgv.Rows(i).Cells(9).Value = "-" & Format(dt.Rows(i)(8), "0.00")
                    Dgv.Rows(i).Cells(10).Value = Format(dt.Rows(i)(9), "0.00")
                    ' Totals are read back from the grid cells by column name, not from the
                    ' DataTable. Where a cell was formatted, the sum uses the same two-decimal
                    ' text that is displayed.
                    TaxAmt = TaxAmt + Val(Dgv.Rows(i).Cells("colTaxAmt").Value)
                    TaxAble = TaxAble + Val(Dgv.Rows(i).Cells("colTaxable").Value)
                    Discount = Discount + Val(Dgv.Rows(i).Cells("colDiscount").Value)
                    Fright = Fright + Val(Dgv.Rows(i).Cells("colFright").Value)

                Next
                ' The footer is added only when at least one data row exists. Grand Total is
                ' NetAmt plus the discount and freight sums. For example, 1000 taxable and 50 tax
                ' give 1050; with the discount summed as -50 and freight of 20, the Grand Total is
                ' 1020.
                If Dgv.Rows.Count > 0 Then
                    NetAmt = TaxAmt + TaxAble
                    GTotal = NetAmt + Discount + Fright
                    Dgv.Rows.Add()
                    ' Footer cells are addressed by index, so reordering the grid's columns moves
                    ' these labels and totals with them.
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Total              ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = TaxAble
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = TaxAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = NetAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = Discount
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = Fright


                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Grand Total ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = GTotal

                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "==================="
                End If
            Else
                If con1.State = ConnectionState.Closed Then
                    con1.Open()
                End If

                Dim dt As New DataTable
                Dim Sql As String
                ' The fragment opens the WHERE clause. The distributer and tax tests are appended
                ' only for filters that are not "< ALL>", while both parameters are always bound
                ' below.
                Sql = " where h.pdate between @sdate and @edate and h.status=0 and d.status=0 "
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    Sql = Sql & " and DISTRIBUTER=@DISTRIBUTER "
                End If
                If cmbTax.Text.Trim.ToUpper <> "< ALL>" Then
                    Sql = Sql & " and tax=@Taxper "
                End If

                ' Taxable is purchasePrice times quantity per line, and netamt adds the line tax.
                ' Discount and freight come from the master and repeat on every line of the same
                ' bill. Ordering by the first column keeps lines with the same purchase number
                ' together.
                Dim da1 As New SqlClient.SqlDataAdapter("SELECT h.PURCHASENO, h.PDATE, tin, h.DISTRIBUTER, h.place, d.purchasePrice*d.quantity , d.taxamt, (d.purchasePrice * d.quantity) +d.taxamt AS netamt, h.discount, freight, tax FROM spares_PURCHASE_MASTER AS h inner JOIN spares_PURCHASE_DETAILS AS d on d.purchaseno=h.purchaseno   " & Sql & " order by 1", con1)
                da1.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                ' Val parses the combo text, so "12.50" binds as 12.5. Text that does not start
                ' with a number binds as 0.
                da1.SelectCommand.Parameters.Add("@Taxper", SqlDbType.Money).Value = Val(cmbTax.Text.Trim)
                da1.Fill(dt)
                con1.Close()
                Dgv.Rows.Clear()
                Dim i As Integer
                Dim TaxAmt, TaxAble, NetAmt As Double
                Dim Discount, Fright, GTotal As Double
                Dim PNo As String
                Dim Cnt As Integer

                For i = 0 To dt.Rows.Count - 1
                    PNo = dt.Rows(i)(0)
                    Dgv.Rows.Add()
                    ' GetCount supplies the number of live detail lines for the row. It is used
                    ' below to spread the master's freight over the bill's lines.
                    Cnt = GetCount(dt.Rows(i)(0), dt.Rows(i)(1))
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(0).Value = i + 1
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(1).Value = dt.Rows(i)(0)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(2).Value = dt.Rows(i)(1)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(3).Value = dt.Rows(i)(2)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(4).Value = dt.Rows(i)(3)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = dt.Rows(i)(4)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = dt.Rows(i)(5)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = dt.Rows(i)(6)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = dt.Rows(i)(7)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "-" & Format(dt.Rows(i)(8), "0.00")
                    ' Freight is divided by the line count, so the lines of one bill add back up
                    ' to its freight: 30 over 3 lines shows 10.00 on each. A count of 1, which
                    ' GetCount also returns on any error, leaves the freight whole.
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = Format(dt.Rows(i)(9) / Cnt, "0.00")
                    ' Rows(i) is the row just added, because the grid was cleared and the loop
                    ' adds exactly one row per pass.
                    TaxAmt = TaxAmt + Val(Dgv.Rows(i).Cells("colTaxAmt").Value)
                    TaxAble = TaxAble + Val(Dgv.Rows(i).Cells("colTaxable").Value)
                    Discount = Discount + Val(Dgv.Rows(i).Cells("colDiscount").Value)
                    Fright = Fright + Val(Dgv.Rows(i).Cells("colFright").Value)

                Next
                If Dgv.Rows.Count > 0 Then
                    NetAmt = TaxAmt + TaxAble
                    GTotal = NetAmt + Discount + Fright
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Total              ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = TaxAble
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = TaxAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = NetAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = Discount
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = Fright


                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Grand Total ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = GTotal

                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "==================="
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The Dgv parameter shadows the form's Dgv field, so everything here writes to the grid passed
    ''' in, which is dgv1 from BtnSearch. Each row is one detail line whose item text joins
    ''' category, item name and subcategory. Bill-level fields are written only on the first of
    ''' consecutive lines that share a purchase number, so each run of lines counts its bill's
    ''' discount and freight once.
    ''' </summary>
    Private Sub PurchaseDetailed(ByVal Dgv As DataGridView)
        Try
            If cmbTax.Text.Trim.ToUpper = "< ALL>" Then
                If con1.State = ConnectionState.Closed Then
                    con1.Open()
                End If

                Dim dt As New DataTable
                Dim Sql As String
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    ' Query columns by index: 0 bill number, 1 date, 2 TIN, 3 distributer, 4
                    ' place, 5 item text, 6 quantity, 7 price, 8 line tax, 12 discount, 13
                    ' freight, 15 purchase number used for grouping. Columns 9 to 11 and 14 are
                    ' fetched but not copied.
                    Sql = "SELECT h.billno, h.PDATE, h.tin, h.DISTRIBUTER, h.place,CATEGORY + ' - ' + itemname + ' - ' + SUBCATEGORY AS item, d.quantity, d.purchaseprice, d.taxamt, h.tamt,  h.nettaxamt, h.ACTUALPRICE, h.discount, h.freight,h.gtotal,h.purchaseno FROM spares_PURCHASE_MASTER h inner join  SPARES_PURCHASE_DETAILS AS d on d.purchaseno=h.purchaseno where h.status=0 and h.pdate between @Sdate and @Edate and d.status=0 and  h.DISTRIBUTER=@DISTRIBUTER  order by h.pdate asc"
                Else
                    Sql = "SELECT h.billno, h.PDATE, h.tin, h.DISTRIBUTER, h.place,CATEGORY + ' - ' + itemname + ' - ' + SUBCATEGORY AS item, d.quantity, d.purchaseprice, d.taxamt, h.tamt,  h.nettaxamt, h.ACTUALPRICE, h.discount, h.freight,h.gtotal,h.purchaseno FROM spares_PURCHASE_MASTER h inner join  SPARES_PURCHASE_DETAILS AS d on d.purchaseno=h.purchaseno where h.status=0 and h.pdate between @Sdate and @Edate and d.status=0 order by h.pdate asc "
                End If
                Dim da1 As New SqlClient.SqlDataAdapter(Sql, con1)
                da1.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                da1.Fill(dt)
                con1.Close()
                Dgv.Rows.Clear()
                Dim i As Integer
                Dim TaxAmt, TaxAble, NetAmt As Double
                Dim Discount, Fright, GTotal As Double
                Dim PNo As String
                For i = 0 To dt.Rows.Count - 1
                    Dgv.Rows.Add()
                    Dgv.Rows(i).Cells(0).Value = i + 1
                    ' PNo starts as Nothing, so the first row gets the bill fields. Later rows get
                    ' them only when the purchase number changes: for purchase numbers A, A, B the
                    ' bill fields appear on rows 1 and 3.
                    If PNo <> dt.Rows(i)(15) Then
                        Dgv.Rows(i).Cells(1).Value = dt.Rows(i)(0)
                        Dgv.Rows(i).Cells(2).Value = dt.Rows(i)(1)
                        Dgv.Rows(i).Cells(3).Value = dt.Rows(i)(2)
                        Dgv.Rows(i).Cells(4).Value = dt.Rows(i)(3)
                        Dgv.Rows(i).Cells(5).Value = dt.Rows(i)(4)
                        Dgv.Rows(i).Cells(12).Value = "-" & Format(dt.Rows(i)(12), "0.00")
                        Dgv.Rows(i).Cells(13).Value = Format(dt.Rows(i)(13), "0.00")
                    End If
                    PNo = dt.Rows(i)(15)

                    Dgv.Rows(i).Cells(6).Value = dt.Rows(i)(5)
                    Dgv.Rows(i).Cells(7).Value = dt.Rows(i)(6)
                    Dgv.Rows(i).Cells(8).Value = Format(dt.Rows(i)(7), "0.00")
                    ' Cell 9 is price times quantity, and cell 11 adds the line tax from cell 10.
                    ' Quantity 4 at 25.50 gives 102.00, and a tax of 12.24 then gives 114.24.
                    Dgv.Rows(i).Cells(9).Value = Format(Val(dt.Rows(i)(7)) * Val(dt.Rows(i)(6)), "0.00")
                    Dgv.Rows(i).Cells(10).Value = Format(dt.Rows(i)(8), "0.00")
                    Dgv.Rows(i).Cells(11).Value = Format(Val(Dgv.Rows(i).Cells(10).Value) + Val(Dgv.Rows(i).Cells(9).Value), "0.00")
                    ' TaxAmt sums cell 9, the price-times-quantity amount, and TaxAble sums cell
                    ' 10, the line tax. The footer writes each sum back under the column it came
                    ' from, and NetAmt adds both.
                    TaxAmt = TaxAmt + Val(Dgv.Rows(i).Cells(9).Value)
                    TaxAble = TaxAble + Val(Dgv.Rows(i).Cells(10).Value)
                    ' On rows without bill fields, cells 12 and 13 are empty, Val reads them as 0,
                    ' and they add nothing to the sums.
                    Discount = Discount + Val(Dgv.Rows(i).Cells(12).Value)
                    Fright = Fright + Val(Dgv.Rows(i).Cells(13).Value)

                Next
                If Dgv.Rows.Count > 0 Then
                    NetAmt = TaxAmt + TaxAble
                    GTotal = NetAmt + Discount + Fright
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(11).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(12).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(13).Value = "__________________"
                    ' Unlike the per-bill grid, the labels sit in cell 6 and the sums in cells 9
                    ' to 13, lining up with the item-level columns.
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "Total              ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = TaxAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = TaxAble
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(11).Value = NetAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(12).Value = Discount
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(13).Value = Fright


                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "Grand Total ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = GTotal

                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "==================="
                End If
            Else

                If con1.State = ConnectionState.Closed Then
                    con1.Open()
                End If

                Dim dt As New DataTable
                Dim Sql As String
                ' The base query already has WHERE with the date and status tests, so this
                ' fragment starts with AND. Repeating those tests changes nothing; only the
                ' distributer and tax additions narrow the result.
                Sql = " and h.pdate between @sdate and @edate and h.status=0 and d.status=0 "
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    Sql = Sql & " and DISTRIBUTER=@DISTRIBUTER "
                End If
                If cmbTax.Text.Trim.ToUpper <> "< ALL>" Then
                    Sql = Sql & " and tax=@Taxper "
                End If

                ' Ordering by the first column, the bill number, keeps lines with the same bill
                ' number together, so the bill fields tend to appear once per bill.
                Dim da1 As New SqlClient.SqlDataAdapter("SELECT h.billno, h.PDATE, h.tin, h.DISTRIBUTER, h.place,CATEGORY + ' - ' + itemname + ' - ' + SUBCATEGORY AS item, d.quantity, d.purchaseprice, d.taxamt, h.tamt,  h.nettaxamt, h.ACTUALPRICE, h.discount, h.freight,h.gtotal,h.purchaseno FROM spares_PURCHASE_MASTER h inner join  SPARES_PURCHASE_DETAILS AS d on d.purchaseno=h.purchaseno where h.status=0 and h.pdate between @Sdate and @Edate and d.status=0 " & Sql & " order by 1", con1)
                da1.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                da1.SelectCommand.Parameters.Add("@Taxper", SqlDbType.Money).Value = Val(cmbTax.Text.Trim)
                da1.Fill(dt)
                con1.Close()
                Dgv.Rows.Clear()
                Dim i As Integer
                Dim TaxAmt, TaxAble, NetAmt As Double
                Dim Discount, Fright, GTotal As Double
                Dim PNo As String
                For i = 0 To dt.Rows.Count - 1
                    Dgv.Rows.Add()
                    Dgv.Rows(i).Cells(0).Value = i + 1
                    If PNo <> dt.Rows(i)(15) Then
                        Dgv.Rows(i).Cells(1).Value = dt.Rows(i)(0)
                        Dgv.Rows(i).Cells(2).Value = dt.Rows(i)(1)
                        Dgv.Rows(i).Cells(3).Value = dt.Rows(i)(2)
                        Dgv.Rows(i).Cells(4).Value = dt.Rows(i)(3)
                        Dgv.Rows(i).Cells(5).Value = dt.Rows(i)(4)
                        Dgv.Rows(i).Cells(12).Value = "-" & Format(dt.Rows(i)(12), "0.00")
                        Dgv.Rows(i).Cells(13).Value = Format(dt.Rows(i)(13), "0.00")
                    End If
                    PNo = dt.Rows(i)(15)

                    Dgv.Rows(i).Cells(6).Value = dt.Rows(i)(5)
                    Dgv.Rows(i).Cells(7).Value = dt.Rows(i)(6)
                    Dgv.Rows(i).Cells(8).Value = Format(dt.Rows(i)(7), "0.00")
                    Dgv.Rows(i).Cells(9).Value = Format(Val(dt.Rows(i)(7)) * Val(dt.Rows(i)(6)), "0.00")
                    Dgv.Rows(i).Cells(10).Value = Format(dt.Rows(i)(8), "0.00")
                    Dgv.Rows(i).Cells(11).Value = Format(Val(Dgv.Rows(i).Cells(10).Value) + Val(Dgv.Rows(i).Cells(9).Value), "0.00")
                    TaxAmt = TaxAmt + Val(Dgv.Rows(i).Cells(9).Value)
                    TaxAble = TaxAble + Val(Dgv.Rows(i).Cells(10).Value)
                    Discount = Discount + Val(Dgv.Rows(i).Cells(12).Value)
                    Fright = Fright + Val(Dgv.Rows(i).Cells(13).Value)

                Next
                If Dgv.Rows.Count > 0 Then
                    NetAmt = TaxAmt + TaxAble
                    GTotal = NetAmt + Discount + Fright
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(11).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(12).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(13).Value = "__________________"
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "Total              ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = TaxAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = TaxAble
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(11).Value = NetAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(12).Value = Discount
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(13).Value = Fright


                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "Grand Total ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = GTotal

                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "==================="
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as PurchaseDetailed against the sales master and detail tables, with the same
    ''' column layout, grouping by purchase number and footer. Both therefore print the same way
    ''' through PrintDetails.
    ''' </summary>
    Private Sub SalesDetailed(ByVal Dgv As DataGridView)
        Try
            If cmbTax.Text.Trim.ToUpper = "< ALL>" Then
                If con1.State = ConnectionState.Closed Then
                    con1.Open()
                End If

                Dim dt As New DataTable
                Dim Sql As String
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    Sql = "SELECT h.billno, h.PDATE, h.tin, h.DISTRIBUTER, h.place,CATEGORY + ' - ' + itemname + ' - ' + SUBCATEGORY AS item, d.quantity, d.purchaseprice, d.taxamt, h.tamt,  h.nettaxamt, h.ACTUALPRICE, h.discount, h.freight,h.gtotal,h.purchaseno FROM spares_sales_MASTER h inner join  SPARES_sales_DETAILS AS d on d.purchaseno=h.purchaseno where h.status=0 and h.pdate between @Sdate and @Edate and d.status=0 and  h.DISTRIBUTER=@DISTRIBUTER order by h.pdate asc "
                Else
                    Sql = "SELECT h.billno, h.PDATE, h.tin, h.DISTRIBUTER, h.place,CATEGORY + ' - ' + itemname + ' - ' + SUBCATEGORY AS item, d.quantity, d.purchaseprice, d.taxamt, h.tamt,  h.nettaxamt, h.ACTUALPRICE, h.discount, h.freight,h.gtotal,h.purchaseno FROM spares_sales_MASTER h inner join  SPARES_sales_DETAILS AS d on d.purchaseno=h.purchaseno where h.status=0 and h.pdate between @Sdate and @Edate and d.status=0 order by h.pdate asc "
                End If
                Dim da1 As New SqlClient.SqlDataAdapter(Sql, con1)
                da1.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                da1.Fill(dt)
                con1.Close()
                Dgv.Rows.Clear()
                Dim i As Integer
                Dim TaxAmt, TaxAble, NetAmt As Double
                Dim Discount, Fright, GTotal As Double
                Dim PNo As String
                For i = 0 To dt.Rows.Count - 1
                    Dgv.Rows.Add()
                    Dgv.Rows(i).Cells(0).Value = i + 1
                    If PNo <> dt.Rows(i)(15) Then
                        Dgv.Rows(i).Cells(1).Value = dt.Rows(i)(0)
                        Dgv.Rows(i).Cells(2).Value = dt.Rows(i)(1)
                        Dgv.Rows(i).Cells(3).Value = dt.Rows(i)(2)
                        Dgv.Rows(i).Cells(4).Value = dt.Rows(i)(3)
                        Dgv.Rows(i).Cells(5).Value = dt.Rows(i)(4)
                        Dgv.Rows(i).Cells(12).Value = "-" & Format(dt.Rows(i)(12), "0.00")
                        Dgv.Rows(i).Cells(13).Value = Format(dt.Rows(i)(13), "0.00")
                    End If
                    PNo = dt.Rows(i)(15)


                    Dgv.Rows(i).Cells(6).Value = dt.Rows(i)(5)
                    Dgv.Rows(i).Cells(7).Value = dt.Rows(i)(6)
                    Dgv.Rows(i).Cells(8).Value = Format(dt.Rows(i)(7), "0.00")
                    Dgv.Rows(i).Cells(9).Value = Format(Val(dt.Rows(i)(7)) * Val(dt.Rows(i)(6)), "0.00")
                    Dgv.Rows(i).Cells(10).Value = Format(dt.Rows(i)(8), "0.00")
                    Dgv.Rows(i).Cells(11).Value = Format(Val(Dgv.Rows(i).Cells(10).Value) + Val(Dgv.Rows(i).Cells(9).Value), "0.00")
                    TaxAmt = TaxAmt + Val(Dgv.Rows(i).Cells(9).Value)
                    TaxAble = TaxAble + Val(Dgv.Rows(i).Cells(10).Value)
                    Discount = Discount + Val(Dgv.Rows(i).Cells(12).Value)
                    Fright = Fright + Val(Dgv.Rows(i).Cells(13).Value)
                Next
                If Dgv.Rows.Count > 0 Then
                    NetAmt = TaxAmt + TaxAble
                    GTotal = NetAmt + Discount + Fright
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(11).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(12).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(13).Value = "__________________"
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "Total              ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = TaxAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = TaxAble
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(11).Value = NetAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(12).Value = Discount
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(13).Value = Fright


                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "Grand Total ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = GTotal

                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "==================="
                End If
            Else

                If con1.State = ConnectionState.Closed Then
                    con1.Open()
                End If

                Dim dt As New DataTable
                Dim Sql As String
                Sql = " and h.pdate between @sdate and @edate and h.status=0 and d.status=0 "
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    Sql = Sql & " and DISTRIBUTER=@DISTRIBUTER "
                End If
                If cmbTax.Text.Trim.ToUpper <> "< ALL>" Then
                    Sql = Sql & " and tax=@Taxper "
                End If

                ' Same base text as the purchase version but on the sales tables. The appended
                ' fragment again begins with AND.
                Dim da1 As New SqlClient.SqlDataAdapter("SELECT h.billno, h.PDATE, h.tin, h.DISTRIBUTER, h.place,CATEGORY + ' - ' + itemname + ' - ' + SUBCATEGORY AS item, d.quantity, d.purchaseprice, d.taxamt, h.tamt,  h.nettaxamt, h.ACTUALPRICE, h.discount, h.freight,h.gtotal,h.purchaseno FROM spares_sales_MASTER h inner join  SPARES_sales_DETAILS AS d on d.purchaseno=h.purchaseno where h.status=0 and h.pdate between @Sdate and @Edate and d.status=0 " & Sql & " order by 1", con1)
                da1.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                da1.SelectCommand.Parameters.Add("@Taxper", SqlDbType.Money).Value = Val(cmbTax.Text.Trim)
                da1.Fill(dt)
                con1.Close()
                Dgv.Rows.Clear()
                Dim i As Integer
                Dim TaxAmt, TaxAble, NetAmt As Double
                Dim Discount, Fright, GTotal As Double
                Dim PNo As String
                For i = 0 To dt.Rows.Count - 1
                    Dgv.Rows.Add()
                    Dgv.Rows(i).Cells(0).Value = i + 1
                    If PNo <> dt.Rows(i)(15) Then
                        Dgv.Rows(i).Cells(1).Value = dt.Rows(i)(0)
                        Dgv.Rows(i).Cells(2).Value = dt.Rows(i)(1)
                        Dgv.Rows(i).Cells(3).Value = dt.Rows(i)(2)
                        Dgv.Rows(i).Cells(4).Value = dt.Rows(i)(3)
                        Dgv.Rows(i).Cells(5).Value = dt.Rows(i)(4)
                        Dgv.Rows(i).Cells(12).Value = "-" & Format(dt.Rows(i)(12), "0.00")
                        Dgv.Rows(i).Cells(13).Value = Format(dt.Rows(i)(13), "0.00")
                    End If
                    PNo = dt.Rows(i)(15)

                    Dgv.Rows(i).Cells(6).Value = dt.Rows(i)(5)
                    Dgv.Rows(i).Cells(7).Value = dt.Rows(i)(6)
                    Dgv.Rows(i).Cells(8).Value = Format(dt.Rows(i)(7), "0.00")
                    Dgv.Rows(i).Cells(9).Value = Format(Val(dt.Rows(i)(7)) * Val(dt.Rows(i)(6)), "0.00")
                    Dgv.Rows(i).Cells(10).Value = Format(dt.Rows(i)(8), "0.00")
                    Dgv.Rows(i).Cells(11).Value = Format(Val(Dgv.Rows(i).Cells(10).Value) + Val(Dgv.Rows(i).Cells(9).Value), "0.00")
                    TaxAmt = TaxAmt + Val(Dgv.Rows(i).Cells(9).Value)
                    TaxAble = TaxAble + Val(Dgv.Rows(i).Cells(10).Value)
                    Discount = Discount + Val(Dgv.Rows(i).Cells(12).Value)
                    Fright = Fright + Val(Dgv.Rows(i).Cells(13).Value)
                Next
                If Dgv.Rows.Count > 0 Then
                    NetAmt = TaxAmt + TaxAble
                    GTotal = NetAmt + Discount + Fright
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(11).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(12).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(13).Value = "__________________"
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "Total              ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = TaxAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = TaxAble
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(11).Value = NetAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(12).Value = Discount
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(13).Value = Fright


                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "Grand Total ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = GTotal

                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "==================="
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Per-bill sales report for Dgv. With tax on "&lt; ALL&gt;" each row is one sales master,
    ''' where taxable is nettaxamt and netamt is nettaxamt plus tamt, both computed in SQL. With a
    ''' rate chosen, rows are detail lines joined to their master, as in Purchase.
    ''' </summary>
    Private Sub Sales()
        Try
            If cmbTax.Text.Trim.ToUpper = "< ALL>" Then
                If con1.State = ConnectionState.Closed Then
                    con1.Open()
                End If

                Dim dt As New DataTable
                Dim Sql As String
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    Sql = "SELECT purchaseno, pdate,tin, distributer,place,tamt, nettaxamt AS taxable, (nettaxamt+tamt) netamt, discount, freight FROM spares_sales_master h where h.status=0 and h.pdate between @Sdate and @Edate and h.status=0 and DISTRIBUTER=@DISTRIBUTER order by h.pdate asc "
                Else
                    Sql = "SELECT purchaseno, pdate, tin, distributer,place, tamt ,nettaxamt AS taxable, (nettaxamt+tamt) netamt, discount,freight FROM spares_sales_master h where h.status=0 and h.pdate between @Sdate and @Edate and h.status=0 order by h.pdate asc "
                End If
                Dim da1 As New SqlClient.SqlDataAdapter(Sql, con1)
                da1.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                da1.Fill(dt)
                con1.Close()
                Dgv.Rows.Clear()
                Dim i As Integer
                Dim TaxAmt, TaxAble, NetAmt As Double
                Dim Discount, Fright, GTotal As Double
                For i = 0 To dt.Rows.Count - 1
                    Dgv.Rows.Add()
                    Dgv.Rows(i).Cells(0).Value = i + 1
                    Dgv.Rows(i).Cells(1).Value = dt.Rows(i)(0)
                    Dgv.Rows(i).Cells(2).Value = dt.Rows(i)(1)
                    ' A TIN shorter than 11 characters is shown as "99999999999". A null TIN
                    ' becomes an empty string through ToString, so the length test alone already
                    ' catches it.
                    Dgv.Rows(i).Cells(3).Value = IIf(Len(dt.Rows(i)(2).ToString) < 11 Or IsDBNull(dt.Rows(i)(2)), "99999999999", dt.Rows(i)(2))
                    Dgv.Rows(i).Cells(4).Value = dt.Rows(i)(3)
                    Dgv.Rows(i).Cells(5).Value = dt.Rows(i)(4)
                    Dgv.Rows(i).Cells(6).Value = dt.Rows(i)(5)
                    Dgv.Rows(i).Cells(7).Value = dt.Rows(i)(6)
                    Dgv.Rows(i).Cells(8).Value = dt.Rows(i)(7)
                    Dgv.Rows(i).Cells(9).Value = "-" & Format(dt.Rows(i)(8), "0.00")
                    Dgv.Rows(i).Cells(10).Value = Format(dt.Rows(i)(9), "0.00")
                    TaxAmt = TaxAmt + Val(Dgv.Rows(i).Cells("colTaxAmt").Value)
                    TaxAble = TaxAble + Val(Dgv.Rows(i).Cells("colTaxable").Value)
                    Discount = Discount + Val(Dgv.Rows(i).Cells("colDiscount").Value)
                    Fright = Fright + Val(Dgv.Rows(i).Cells("colFright").Value)

                Next
                If Dgv.Rows.Count > 0 Then
                    NetAmt = TaxAmt + TaxAble
                    GTotal = NetAmt + Discount + Fright
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Total              ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = TaxAble
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = TaxAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = NetAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = Discount
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = Fright


                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Grand Total ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = GTotal

                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "==================="
                End If
            Else
                If con1.State = ConnectionState.Closed Then
                    con1.Open()
                End If

                Dim dt As New DataTable
                Dim Sql As String
                Sql = " where h.pdate between @sdate and @edate and d.status=0 and h.status=0 "
                If cmbDist.Text.Trim.ToUpper <> "< ALL>" Then
                    Sql = Sql & " and DISTRIBUTER=@DISTRIBUTER "
                End If
                If cmbTax.Text.Trim.ToUpper <> "< ALL>" Then
                    ' The tax test is qualified as d.tax here, while Purchase uses the bare name
                    ' tax.
                    Sql = Sql & " and (d.tax)=@Taxper "
                End If

                Dim da1 As New SqlClient.SqlDataAdapter("SELECT h.purchaseno, h.pdate,  tin, h.DISTRIBUTER, h.place, d.purchasePrice*d.quantity as taxable, d.taxamt, (d.purchasePrice*quantity) + d.taxamt AS netamt, h.discount,freight, tax FROM spares_sales_MASTER AS h inner JOIN spares_sales_DETAILS AS d on d.purchaseno=h.purchaseno    " & Sql & "  order by 1", con1)
                da1.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
                da1.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
                da1.SelectCommand.Parameters.Add("@Taxper", SqlDbType.Money).Value = Val(cmbTax.Text.Trim)
                da1.Fill(dt)
                con1.Close()
                Dgv.Rows.Clear()

                Dim i As Integer
                Dim TaxAmt, TaxAble, NetAmt As Double
                Dim Discount, Fright, GTotal As Double
                Dim PNo As String
                Dim Cnt As Integer
                For i = 0 To dt.Rows.Count - 1
                    PNo = dt.Rows(i)(0)
                    Dgv.Rows.Add()
                    Cnt = GetCount(dt.Rows(i)(0), dt.Rows(i)(1))
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(0).Value = i + 1
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(1).Value = dt.Rows(i)(0)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(2).Value = dt.Rows(i)(1)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(3).Value = IIf(Len(dt.Rows(i)(2).ToString) < 11 Or IsDBNull(dt.Rows(i)(2)), "99999999999", dt.Rows(i)(2))
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(4).Value = dt.Rows(i)(3)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = dt.Rows(i)(4)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = dt.Rows(i)(5)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = dt.Rows(i)(6)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = dt.Rows(i)(7)
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "-" & Format(dt.Rows(i)(8), "0.00")
                    ' Freight is spread over the bill's lines using GetCount, as in Purchase: 30
                    ' over 3 lines shows 10.00 on each.
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = Format(dt.Rows(i)(9) / Cnt, "0.00")
                    TaxAmt = TaxAmt + Val(Dgv.Rows(i).Cells("colTaxAmt").Value)
                    TaxAble = TaxAble + Val(Dgv.Rows(i).Cells("colTaxable").Value)
                    Discount = Discount + Val(Dgv.Rows(i).Cells("colDiscount").Value)
                    Fright = Fright + Val(Dgv.Rows(i).Cells("colFright").Value)

                Next
                If Dgv.Rows.Count > 0 Then
                    NetAmt = TaxAmt + TaxAble
                    GTotal = NetAmt + Discount + Fright
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"
                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Total              ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = TaxAble
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = TaxAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = NetAmt
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = Discount
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = Fright


                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Grand Total ===> "
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = GTotal

                    Dgv.Rows.Add()
                    Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "==================="
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Counts live detail lines (status 0) that match the purchase number and distributer, in the
    ''' purchase or sales detail table chosen by TrnTyp. The command runs on con.dupcon(), and
    ''' ExecuteScalar needs that connection open. Any exception, a closed connection or a failed
    ''' conversion included, makes the function return 1, so a failure never yields a zero divisor.
    ''' </summary>
    Private Function GetCount(ByVal Pno As String, ByVal DISTRIBUTER As String) As Integer
        Try
            Dim da As SqlCommand
            Dim Sql As String
            If TrnTyp = "PUR" Then
                Sql = "select count(*) from spares_PURCHASE_DETAILS where status=0 and purchaseno=@pno and DISTRIBUTER=@DISTRIBUTER"
            Else
                Sql = "select count(*) from spares_sales_DETAILS where status=0 and purchaseno=@pno and DISTRIBUTER=@DISTRIBUTER"
            End If
            da = New SqlCommand(Sql, con.dupcon())
            da.Parameters.Add("@pno", SqlDbType.VarChar, 500).Value = Pno
            da.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 500).Value = DISTRIBUTER
            ' ExecuteScalar returns the count as an Object. Assigning it straight to an Integer
            ' depends on Option Strict being off.
            GetCount = da.ExecuteScalar
        Catch ex As Exception
            GetCount = 1
        End Try
        Return GetCount
    End Function

    Private Sub PanelEx1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelEx1.Click

    End Sub

    ''' <summary>
    ''' The checkbox decides which grid is printed, matching the one BtnSearch last filled.
    ''' </summary>
    Private Sub btnPrintNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNew.Click
        If CheckBox1.Checked = True Then
            PrintDetails(dgv1)
        Else
            Print()
        End If

    End Sub
    ''' <summary>
    ''' Copies every row of Dgv, footer rows included, into an 11-column table of grid cells 1 to 10
    ''' plus TrnTyp, and hands it to PrintPriview. The report key "PurchaseTax" is used in sales
    ''' mode too, and the running number in cell 0 is not copied.
    ''' </summary>
    Private Sub Print()
        Dim Dt As New DataTable
        Dt.Columns.Add("PNO")
        Dt.Columns.Add("Date")
        Dt.Columns.Add("TIN")
        Dt.Columns.Add("Distributor")
        Dt.Columns.Add("Address")
        Dt.Columns.Add("Taxable")
        Dt.Columns.Add("TaxAmt")
        Dt.Columns.Add("NetAmt")
        Dt.Columns.Add("Discount")
        Dt.Columns.Add("Frieght")
        Dt.Columns.Add("Trn_Type")
        For i As Integer = 0 To Dgv.Rows.Count - 1
            Dt.Rows.Add()
            Dt.Rows(i)(0) = Dgv.Rows(i).Cells(1).Value
            Dt.Rows(i)(1) = Dgv.Rows(i).Cells(2).Value
            Dt.Rows(i)(2) = Dgv.Rows(i).Cells(3).Value
            Dt.Rows(i)(3) = Dgv.Rows(i).Cells(4).Value
            Dt.Rows(i)(4) = Dgv.Rows(i).Cells(5).Value
            Dt.Rows(i)(5) = Dgv.Rows(i).Cells(6).Value
            Dt.Rows(i)(6) = Dgv.Rows(i).Cells(7).Value
            Dt.Rows(i)(7) = Dgv.Rows(i).Cells(8).Value
            Dt.Rows(i)(8) = Dgv.Rows(i).Cells(9).Value
            Dt.Rows(i)(9) = Dgv.Rows(i).Cells(10).Value
            Dt.Rows(i)(10) = TrnTyp
        Next
        ' PrintPriview is used through its default form instance, and its DtIncome and TrnType are
        ' set before Show.
        PrintPriview.DtIncome = Dt
        PrintPriview.TrnType = "PurchaseTax"
        PrintPriview.Show()
    End Sub
    ''' <summary>
    ''' Same as Print but for the item-level grid passed in: cells 1 to 13 plus TrnTyp fill 14
    ''' columns, under the report key "PurchaseTaxDetSpare".
    ''' </summary>
    Private Sub PrintDetails(ByVal dgv As DataGridView)
        Dim Dt As New DataTable
        Dt.Columns.Add("PNO")
        Dt.Columns.Add("Date")
        Dt.Columns.Add("TIN")
        Dt.Columns.Add("Distributor")
        Dt.Columns.Add("Address")
        Dt.Columns.Add("machine")
        Dt.Columns.Add("qty")
        Dt.Columns.Add("rate")
        Dt.Columns.Add("Taxable")
        Dt.Columns.Add("TaxAmt")
        Dt.Columns.Add("NetAmt")
        Dt.Columns.Add("Discount")
        Dt.Columns.Add("Frieght")
        Dt.Columns.Add("Trn_Type")
        For i As Integer = 0 To dgv.Rows.Count - 1
            Dt.Rows.Add()
            Dt.Rows(i)(0) = dgv.Rows(i).Cells(1).Value
            Dt.Rows(i)(1) = dgv.Rows(i).Cells(2).Value
            Dt.Rows(i)(2) = dgv.Rows(i).Cells(3).Value
            Dt.Rows(i)(3) = dgv.Rows(i).Cells(4).Value
            Dt.Rows(i)(4) = dgv.Rows(i).Cells(5).Value
            Dt.Rows(i)(5) = dgv.Rows(i).Cells(6).Value
            Dt.Rows(i)(6) = dgv.Rows(i).Cells(7).Value
            Dt.Rows(i)(7) = dgv.Rows(i).Cells(8).Value
            Dt.Rows(i)(8) = dgv.Rows(i).Cells(9).Value
            Dt.Rows(i)(9) = dgv.Rows(i).Cells(10).Value
            Dt.Rows(i)(10) = dgv.Rows(i).Cells(11).Value
            Dt.Rows(i)(11) = dgv.Rows(i).Cells(12).Value
            Dt.Rows(i)(12) = dgv.Rows(i).Cells(13).Value
            Dt.Rows(i)(13) = TrnTyp
        Next
        PrintPriview.DtIncome = Dt
        PrintPriview.TrnType = "PurchaseTaxDetSpare"
        PrintPriview.Show()
    End Sub

    ''' <summary>
    ''' Toggling between the per-bill and item-level views reruns the search at once with the
    ''' current filters.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        BtnSearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Close does not stop this method, so the lines after it still run. They open the composition
    ''' report's default instance with the "spare" type and its caption, placed at (0, 25).
    ''' </summary>
    Private Sub btncompo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncompo.Click
        Me.Close()
        composition_tax_report.Trn_Type = "spare"
        composition_tax_report.Label3.Text = "Tax on Spare Sales"
        composition_tax_report.Show()
        composition_tax_report.Location = New Point(0, 25)
    End Sub

    ''' <summary>
    ''' Builds an item-wise tax export for the picked dates. Per-item sums come from the detail
    ''' lines joined to the parts master. A header-only workbook is saved through Excel interop, the
    ''' rows are appended through the Excel ODBC driver, and the file is reopened to fit the columns
    ''' and then shown.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim athu As String


        If TrnTyp = "PUR" Then
            ' Unlike the grids, this range uses >= From and < To plus one day, so the whole To
            ' date is included: From the 1st and To the 5th cover midnight of the 1st up to, but
            ' not including, the 6th. Purchase lines are filtered on PDATE and sales lines on
            ' SALEDATE, both from the detail table.
            athu = " and D.PDATE >= @Sdate and D.PDATE < @Edate "
        Else
            athu = " and D.SALEDATE >= @Sdate and D.SALEDATE < @Edate "
        End If
        ' Rows are grouped by item, HSN, rate, batch and the exact CGST and SGST amounts, so lines
        ' of one item with different tax amounts stay separate. When SGST is 0 and CGST is not,
        ' the CGST sum moves to igstamt and cgstamt shows 0. So CGST 18 with SGST 0 gives cgstamt
        ' 0 and igstamt 18, while CGST 9 with SGST 9 gives 9 and 0. The purchase query returns an
        ' empty Cess.
        Dim Sql As String = "SELECT        m.hsn, d.itemcode, d.itemname, SUM(d.quantity) AS QTY, SUM(d.purchaseprice * d.quantity) AS TAXABLE, SUM(d.taxamt) AS TAXAMT, d.tax, CASE WHEN (D .SGSTAMT = 0 AND D .CGSTAMT != 0) THEN d .sgstamt ELSE SUM(d .cgstamt) END AS cgstamt, SUM(d.SGSTamt) AS sgstamt, CASE WHEN (D .SGSTAMT = 0 AND D .CGSTAMT != 0) THEN SUM(d .cgstamt) ELSE '0' END AS igstamt, '' as Cess, d.batchcode, SUM(d.purchaseprice * d.quantity + d.taxamt ) AS totamt  FROM  spares_Purchase_details AS d INNER JOIN  sparesmaster AS m ON m.itemcode = d.itemcode   WHERE        (d.status = 0) AND (m.status = 0) " & athu & "       GROUP BY d.itemcode, d.itemname, d.CGSTamt, d.SGSTamt,  m.hsn, d.tax, d.batchcode "


        ' The sales query reads the cess column, groups by it and adds it into totamt. Otherwise
        ' it matches the purchase query.
        Dim sales As String = "SELECT M.HSN, D.ITEMCODE,D.ITEMNAME,sum(D.QUANTITY) AS QTY,SUM(D.PURCHASEPRICE*D.QUANTITY) AS TAXABLE,SUM(D.TAXAMT) AS TAXAMT, D.TAX,CASE WHEN (D.SGSTAMT=0 and D.CGSTAMT!=0) then d.sgstamt else sum(d.cgstamt) END  as cgstamt,sum(d.sgstamt) as sgstamt,CASE WHEN (D.SGSTAMT=0 and D.CGSTAMT!=0) then sum(d.cgstamt) else '0' END  as igstamt,d.cess,d.batchcode,sum((d.purchaseprice*d.quantity)+d.taxamt+d.cess) as totamt from  spares_sales_details AS d INNER JOIN   sparesmaster AS m ON m.itemcode = d.itemcode WHERE     (d.status = 0) AND (m.status = 0) " & athu & " GROUP BY d.itemcode, d.itemname,  d.CGSTamt, d.SGSTamt, d.CESS, m.hsn, d.tax, d.batchcode "

        Dim da As SqlDataAdapter

        If TrnTyp = "PUR" Then
            da = New SqlDataAdapter(Sql, con.dupcon)
        Else
            da = New SqlDataAdapter(sales, con.dupcon)
        End If
        da.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
        ' Adding a day before the short-date conversion gives midnight after the To date, the
        ' exclusive upper bound for the < test.
        da.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.AddDays(1).ToShortDateString
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' Clearing keeps the columns from any earlier fill, and Fill adds the new rows to them.
        DTALUVA.Rows.Clear()
        da.Fill(DTALUVA)
        con.dupcon.Close()


        Dim i As Integer = 0

        Dim path As String


        ' Cancelling the dialog ends the export before Excel starts. DTALUVA keeps the rows just
        ' read.
        SaveFileDialog1.Filter = ("(Excel)|*.xls|All files (*.*)|*.*")
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            path = SaveFileDialog1.FileName.Trim
        Else
            Exit Sub
        End If

        ' This first pass only writes a styled header row and saves it. The Excel ODBC driver
        ' reads row 1 of a sheet as field names, so these header texts must match the column list
        ' of the INSERT in printxls_odbcAluva.
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = New Microsoft.Office.Interop.Excel.Worksheet
        Dim missing As Object = System.Reflection.Missing.Value

        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook

        ' A new Excel process is started for this pass and is quit and released after saving.
        xlApp = New Microsoft.Office.Interop.Excel.Application
        xlWorkBook = xlApp.Workbooks.Add(missing)


        'creating new Excelsheet in workbook
        xlWorkSheet = xlWorkBook.Sheets("sheet1") 'sheet1 is name given to sheet , this is only accessing

        'applying style to the sheet
        Dim newStyle As Microsoft.Office.Interop.Excel.Style = xlWorkSheet.Application.ActiveWorkbook.Styles.Add("NewStyle")


        ' i is the header column, starting at A. Each header is written, given the bold PowderBlue
        ' style and followed by a step one column right, ending with TAXRATE in column K.
        i = 1


        xlWorkSheet.Cells(1, i) = "HSN"
        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
        xlWorkSheet.Cells(1, i).style = "NewStyle"
        i = i + 1


        xlWorkSheet.Cells(1, i) = "DESCRIPTION"
        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
        xlWorkSheet.Cells(1, i).style = "NewStyle"
        i = i + 1


        xlWorkSheet.Cells(1, i) = "Qty"
        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
        xlWorkSheet.Cells(1, i).style = "NewStyle"
        i = i + 1


        xlWorkSheet.Cells(1, i) = "UNIT"
        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
        xlWorkSheet.Cells(1, i).style = "NewStyle"
        i = i + 1


        xlWorkSheet.Cells(1, i) = "TAXABLEAMT"
        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
        xlWorkSheet.Cells(1, i).style = "NewStyle"
        i = i + 1



        xlWorkSheet.Cells(1, i) = "CGST"
        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
        xlWorkSheet.Cells(1, i).style = "NewStyle"
        i = i + 1


        xlWorkSheet.Cells(1, i) = "SGST"
        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
        xlWorkSheet.Cells(1, i).style = "NewStyle"
        i = i + 1


        xlWorkSheet.Cells(1, i) = "IGST"
        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
        xlWorkSheet.Cells(1, i).style = "NewStyle"
        i = i + 1

        xlWorkSheet.Cells(1, i) = "KFC"
        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
        xlWorkSheet.Cells(1, i).style = "NewStyle"
        i = i + 1

        xlWorkSheet.Cells(1, i) = "TOTAMOUNT"
        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
        xlWorkSheet.Cells(1, i).style = "NewStyle"
        i = i + 1

        xlWorkSheet.Cells(1, i) = "TAXRATE"
        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
        xlWorkSheet.Cells(1, i).style = "NewStyle"

        ' A1:K1 covers exactly the eleven header columns.
        xlWorkSheet.Range("A1:K1").EntireColumn.AutoFit()


        ' The workbook is saved, closed and released before the ODBC driver opens the same file.
        xlWorkSheet.SaveAs(path)
        xlWorkBook.Close()
        xlApp.Quit()

        releaseObject(xlApp)
        releaseObject(xlWorkBook)
        releaseObject(xlWorkSheet)

        ' The order matters. Rows are first appended to the saved header file, then title reopens
        ' it to fit the columns to the new data, and only then is the file opened for the user.
        printxls_odbcAluva(path)
        title(path)
        System.Diagnostics.Process.Start(path)
    End Sub
    ''' <summary>
    ''' Opens the saved file in a visible Excel instance, auto-fits columns A to S, saves in place
    ''' and releases the COM objects, so the widths fit the rows added through ODBC.
    ''' </summary>
    Sub title(ByVal path As String)
        Dim misValue As Object = System.Reflection.Missing.Value

        Dim xlApp1 As Microsoft.Office.Interop.Excel._Application
        Dim path1 As String = path
        xlApp1 = New Microsoft.Office.Interop.Excel.Application
        xlApp1.Visible = True
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = xlApp1.Workbooks.Open(path1)
        Dim xlWorkSheet1 As Microsoft.Office.Interop.Excel.Worksheet = xlWorkBook.Sheets(1)
        xlWorkSheet1.Range("A:S").Columns.AutoFit()
        xlWorkBook.Save()
        xlWorkBook.Close()
        xlApp1.Quit()
        releaseObject(xlApp1)
        releaseObject(xlWorkBook)
        releaseObject(xlWorkSheet1)
    End Sub

    ''' <summary>
    ''' Appends every DTALUVA row to Sheet1 of the file at path through an ODBC connection that uses
    ''' the "Excel Files" DSN. It then builds a separate, new workbook holding one line of totals.
    ''' </summary>
    Sub printxls_odbcAluva(ByVal path As String)

        ' The folder is everything before the last backslash: "C:\Data\tax.xls" gives "C:\Data". A
        ' path with no backslash makes LastIndexOf return -1, and Substring then throws.
        Dim folder As String = path.Substring(0, path.LastIndexOf("\"))

        Dim connString As String = _
         "Dsn=Excel Files;dbq=" + path + ";defaultdir=" + folder + ";driverid=1046;maxbuffersize=2048;pagetimeout=5"

        Dim conn As System.Data.Odbc.OdbcConnection = New System.Data.Odbc.OdbcConnection(connString)
        Dim y As Integer = Nothing
        Dim rr As Integer
        Dim count As Integer

        Dim sql As String
        Dim j As Integer


        conn.Open()

        ' rr is the last row index of DTALUVA and later serves as the sheet row for the totals
        ' line: with 5 data rows it is 4.
        rr = DTALUVA.Rows.Count - 1

        For j = 0 To DTALUVA.Rows.Count - 1

            ' ODBC parameters are positional, so the names given to AddWithValue are ignored and
            ' the order of the calls must follow the question marks. UNIT is filled with the fixed
            ' text 'Nos'.
            sql = "INSERT INTO [Sheet1$] (HSN,DESCRIPTION,Qty,UNIT,TAXABLEAMT,CGST,SGST,IGST,KFC,TOTAMOUNT,TAXRATE)" _
                     & "VALUES (?,?,?,'Nos',?,?,?,?,?,?,?)"

            Dim cmd As System.Data.Odbc.OdbcCommand = New System.Data.Odbc.OdbcCommand(sql, conn)
            ' Columns are looked up by name, and DataTable column lookups ignore case, so "Hsn"
            ' finds the query's hsn column. The cess value goes into the KFC header column.
            cmd.Parameters.AddWithValue("@Hsn", Convert.ToString(DTALUVA.Rows(j).Item("Hsn")))
            cmd.Parameters.AddWithValue("@Itemname", Convert.ToString(DTALUVA.Rows(j).Item("Itemname")))
            cmd.Parameters.AddWithValue("@Qty", Convert.ToString(DTALUVA.Rows(j).Item("Qty")))
            ' Taxable and totamt are passed as their database values, while the other fields are
            ' converted to strings first.
            cmd.Parameters.AddWithValue("@taxable", DTALUVA.Rows(j).Item("taxable"))
            cmd.Parameters.AddWithValue("@cgstAMT", Convert.ToString(DTALUVA.Rows(j).Item("cgstAMT")))
            cmd.Parameters.AddWithValue("@sgstAMT", Convert.ToString(DTALUVA.Rows(j).Item("sgstAMT")))
            cmd.Parameters.AddWithValue("@IGSTAMT", Convert.ToString(DTALUVA.Rows(j).Item("IGSTAMT")))
            cmd.Parameters.AddWithValue("@cess", Convert.ToString(DTALUVA.Rows(j).Item("cess")))
            cmd.Parameters.AddWithValue("@totamt", DTALUVA.Rows(j).Item("totamt"))
            cmd.Parameters.AddWithValue("@Tax", Convert.ToString(DTALUVA.Rows(j).Item("Tax")))
            ' ExecuteNonQuery returns the number of rows inserted by that call, and y keeps only
            ' the last one.
            y = cmd.ExecuteNonQuery()
            cmd.Dispose()
        Next


        ' The connection is closed and disposed once, after all inserts, so the file is free
        ' before title reopens it.
        conn.Close()
        conn.Dispose()

        'creating new Excel application
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = New Microsoft.Office.Interop.Excel.Worksheet
        Dim missing As Object = System.Reflection.Missing.Value

        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        xlApp = New Microsoft.Office.Interop.Excel.Application

        'creating new WorkBook within Excel application
        xlWorkBook = xlApp.Workbooks.Add(missing)

        'creating new Excelsheet in workbook
        xlWorkSheet = xlWorkBook.Sheets("sheet1") 'sheet1 is name given to sheet , this is only accessing


        Dim rng4 As Microsoft.Office.Interop.Excel.Range
        rng4 = xlApp.Range("B" & rr, "I" & rr)
        ' Compute with an empty filter sums the column over all rows of DTALUVA. The text joins
        ' "TotalTaxable:", that sum, "Total:" and the totamt sum with no separators.
        rng4.Value = "TotalTaxable:" & DTALUVA.Compute("sum(taxable)", "").ToString & "Total:" & DTALUVA.Compute("sum(totamt)", "").ToString

        'applying style to the sheet
        Dim newStyle As Microsoft.Office.Interop.Excel.Style = xlWorkSheet.Application.ActiveWorkbook.Styles.Add("NewStyle")


        With xlApp
        End With


        count = 1

        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)

        newStyle.Font.Bold = True
        newStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)

    End Sub

End Class
