' Builds a GST purchase report in a grid from machine purchase records and exports grid data to
' Excel workbooks through COM interop. LoadPurchase runs one parameterised query filtered by
' dates, distributor, invoice type and state, copies each row into Dgv, splits tax into CGST, SGST
' or IGST, and appends total rows. btnPrint_Click picks Dgv or dgv1 from Trn_Type and hands it to
' printxls, which writes, saves, closes Excel and opens the file. btnPrintNew_Click writes only a
' header row, closes Excel, then passes the saved path to printxls_odbc. Changing dates or filters
' reruns btnSearch_Click so the grid tracks the controls.
Imports System.Data.SqlClient

Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class gstBilltaxrepo
    Inherits System.Windows.Forms.Form

    Private Sub LoadPurchase()
        Try
            Dim SQL As String
            ' Result columns are read by position below: 0 bill number, 1 date, 2 GST number, 3
            ' distributor, 4 place, 5 item text, 6 price, 7 tax, 8 net value, 9 discount, 10
            ' freight, 13 CGST, 14 SGST, 15 customer state.
            SQL = UCase("SELECT h.billno, h.PDATE, tin, DISTRIBUTER, place, Company + ' - ' + Model + ' - ' + MeSlno AS Expr1, Price, TaxAmt,Price+TaxAmt netvalue, discount,fright,gtotal,h.purchaseno,CGST,SGST,cu_state,cu_gst FROM MECHINE_PURCHASE_MASTER h inner join MECHINE_PURCHASE_details d on h.purchaseno=d.purchaseno where h.status=0 and h.pdate between @Sdate and @Edate ")
            Dim WHERE As String = ""
            ' Index 0 of the distributor list adds no distributor filter.
            If Not cmbDist.SelectedIndex = 0 Then WHERE = WHERE & " and DISTRIBUTER=@dist"
            ' B2B keeps rows that have a customer GST number, B2C keeps rows with none, and any
            ' other choice leaves both in.
            If cmbinvty.Text = "B2B" Then
                WHERE = WHERE & " and (cu_gst IS NOT null and cu_gst<>'') "
            ElseIf cmbinvty.Text = "B2C" Then
                WHERE = WHERE & " and (cu_gst IS null or cu_gst='') "
            End If
            ' Intra State locks the state list to the company state, so the later state filter
            ' repeats the same condition; Inter State lets the user pick a state and retitles grid
            ' column 11 as IGST.
            If cmbTin.Text = "Intra State" Then
                cmbstate.Enabled = False
                WHERE = WHERE & " and cu_state=@com_state"
                cmbstate.Text = state.ToUpper
            ElseIf cmbTin.Text = "Inter State" Then
                WHERE = WHERE & " and cu_state<>@com_state"
                cmbstate.Enabled = True
                Dgv.Columns(11).HeaderText = "IGST"
            Else
                cmbstate.Enabled = False
                cmbstate.SelectedIndex = 0
            End If
            If Not cmbstate.Text = "All" Then
                WHERE = WHERE & " and cu_state=@cu_state"
            End If
            SQL = SQL + WHERE
            Dim da As SqlDataAdapter = Nothing
            Dim dt, dta As System.Data.DataTable
            dt = New System.Data.DataTable
            da = New SqlDataAdapter(SQL, con.dupcon())
            ' Every parameter is added whatever the WHERE text holds; ToShortDateString drops the
            ' time of day before the value becomes a DateTime.
            da.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtfrom.Value.ToShortDateString
            da.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
            da.SelectCommand.Parameters.Add("@com_state", SqlDbType.VarChar, 200).Value = state
            da.SelectCommand.Parameters.Add("@cu_state", SqlDbType.VarChar, 200).Value = cmbstate.Text
            da.SelectCommand.Parameters.AddWithValue("@dist", cmbDist.Text.Trim)
            da.Fill(dt)
            Dim j As Integer
            Dim da1, dp1 As String
            Dim dtb As String
            da1 = ""
            dp1 = ""

            Dim ta, Nettot, fritax, ta1, td As Double
            Dim dtpdf As Date

            Dim dis23, fri, ft As Double
            ta = 0
            ta1 = 0
            dis23 = 0
            fri = 0
            ft = 0
            Dgv.Rows.Clear()
            dta = New System.Data.DataTable
            For j = 0 To dt.Rows.Count - 1
                ' The supply type comes from comparing the customer state with the company state.
                ' When cu_state is null, dtb stays empty and the bill's own CGST and SGST are shown.
                dtb = ""
                If Not IsDBNull(dt.Rows(j)(15)) Then
                    If dt.Rows(j)(15) = state Then
                        dtb = "Intra State"
                    Else
                        dtb = "Inter State"
                    End If
                End If
                Dgv.Rows.Add()
                Dgv.Rows(j).Cells(0).Value = j + 1
                Dgv.Rows(j).Cells(1).Value = dt.Rows(j)(0)
                If Not IsDBNull(dt.Rows(j)(2)) Then
                    ' A missing GST number, or one shorter than 11 characters, is shown as eleven
                    ' nines, so "12345" becomes "99999999999".
                    Dgv.Rows(j).Cells(3).Value = IIf(Len(dt.Rows(j)(2)) < 11, "99999999999", dt.Rows(j)(2))
                End If
                If IsDBNull(dt.Rows(j)(2)) Then Dgv.Rows(j).Cells(3).Value = "99999999999"
                Dgv.Rows(j).Cells("colpdate").Value = dt.Rows(j)(1)
                Dgv.Rows(j).Cells(4).Value = dt.Rows(j)(3)
                Dgv.Rows(j).Cells(5).Value = dt.Rows(j)(4)
                Dgv.Rows(j).Cells(6).Value = dt.Rows(j)(5)
                Dgv.Rows(j).Cells(7).Value = dt.Rows(j)(6)
                Dgv.Rows(j).Cells("coltax").Value = dt.Rows(j)(7)
                ' Net value is shown negated with two decimals, so 1180 appears as "-1180.00";
                ' this column is not summed below.
                Dgv.Rows(j).Cells("colnet").Value = "-" & Format(dt.Rows(j)(8), "0.00")
                Dgv.Rows(j).Cells("coldis23").Value = Format(dt.Rows(j)(9), "0.00")
                Dgv.Rows(j).Cells("colfri").Value = Format(dt.Rows(j)(10), "0.00")
                ' For an inter-state bill the whole tax amount moves to IGST, so tax 180 gives
                ' CGST 0, SGST 0, IGST 180; otherwise the stored CGST and SGST are kept.
                If dtb = "Inter State" Then
                    Dgv.Rows(j).Cells("colCGST").Value = 0.0
                    Dgv.Rows(j).Cells("colSGST").Value = 0.0
                    Dgv.Rows(j).Cells("colIGST").Value = dt.Rows(j)(7)

                Else
                    Dgv.Rows(j).Cells("colCGST").Value = dt.Rows(j)(13)
                    Dgv.Rows(j).Cells("colSGST").Value = dt.Rows(j)(14)
                    Dgv.Rows(j).Cells("colIGST").Value = 0.0
                End If

                ' Totals are read back from the grid cells with Val, so the formatted "0.00"
                ' strings add up as numbers and empty cells count as zero.
                ta += Val(Dgv.Rows(j).Cells("coltax").Value)
                ta1 += Val(Dgv.Rows(j).Cells("coltaxa").Value)
                dis23 += Val(Dgv.Rows(j).Cells("coldis23").Value)
                fri += Val(Dgv.Rows(j).Cells("colfri").Value)
            Next
            ' Four rows are appended after the data: an underline row, the column totals, the
            ' grand total and a closing line.
            If Dgv.Rows.Count > 0 Then
                Nettot = ta + ta1
                ' Grand total adds discount and freight to the tax sum, so tax 180, discount 10
                ' and freight 20 give 210.
                td = Nettot + dis23 + fri
                Dgv.Rows.Add()
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = "__________________"
                Dgv.Rows.Add()
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Total              ===> "
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = ta1
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(7).Value = ta
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(8).Value = Nettot
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(9).Value = dis23
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(10).Value = fri

                Dgv.Rows.Add()
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Grand Total ===> "
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = td

                Dgv.Rows.Add()
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(6).Value = "==================="
            End If
        Catch ex As Exception
            ' Any failure while querying or filling clears the form and shows only the error text.
            Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        lblStatus.Text = ""
        Dim strPath As String
        SaveFileDialog1.Filter = "(Excel)|*.xls|All files (*.*)|*.*" 'sets the wild card for what files will be listed inthe dialog box
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then 'does the dialog box and checks to see if the user clicked the ok or cancel button
            strPath = SaveFileDialog1.FileName.Trim
        Else
            Exit Sub 'If they choose cancel then exit the sub
        End If

        If strPath = "" Then 'Check the variable to make sure the just for some reason the output is not blank 
            MsgBox("Invalid Path", MsgBoxStyle.Information) 'If it was blank let them know
            ' An empty path reopens the save dialog by calling this handler again.
            btnPrint_Click(sender, e)
            Exit Sub
        End If
        ' Purchase reports export Dgv; every other Trn_Type exports dgv1.
        If Trn_Type = "PUR" Then
            ' An empty bill number in the first row is taken to mean the grid holds no data.
            If Dgv.Rows(0).Cells(1).Value = "" Then
                MsgBox("There is no record to print", MsgBoxStyle.Information)
                Exit Sub
            Else

                printxls(Dgv, strPath)
            End If
        Else
            If dgv1.Rows(0).Cells(1).Value = "" Then
                MsgBox("There is no record to print", MsgBoxStyle.Information)
                Exit Sub
            Else

                printxls(dgv1, strPath)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid headers to Excel row 1 and each grid cell to the row below, with grid column
    ''' j going to Excel column j+1; the last grid row is not exported.
    ''' </summary>
    Public Sub printxls(ByVal dgv As DataGridView, ByVal Path As String)


        pb1.Maximum = dgv.Rows.Count
        Dim m_xlApp As Excel.Application
        Dim m_xlBook As Excel.Workbook
        Dim m_xlWorksheet1 As New Excel.Worksheet
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim i As Integer
        Dim j As Integer
        Dim sstyle As Excel.Style

        m_xlApp = New Excel.ApplicationClass
        m_xlBook = m_xlApp.Workbooks.Add(misValue)
        m_xlWorksheet1 = CType(m_xlBook.Sheets("sheet1"), Excel.Worksheet)

        ' The header style is created once per new workbook and then applied to each header cell
        ' by name.
        sstyle = m_xlApp.ActiveWorkbook.Styles.Add("NewStyle") ' define style for the header row
        lblStatus.Text = "Initializing Excel..."
        For i = 0 To dgv.RowCount - 2
            For j = 0 To dgv.ColumnCount - 1
                For k As Integer = 1 To dgv.Columns.Count
                    m_xlWorksheet1.Cells(1, k) = dgv.Columns(k - 1).HeaderText
                    sstyle.Font.Bold = True
                    sstyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
                    m_xlWorksheet1.Cells(1, k).style = "NewStyle"
                    ' Empty cells are written as a single space so that the worksheet cell is
                    ' filled.
                    If dgv.Item(j, i).Value Is Nothing Then
                        m_xlWorksheet1.Cells(i + 2, j + 1) = " "
                    Else
                        m_xlWorksheet1.Cells(i + 2, j + 1) = dgv.Item(j, i).Value
                    End If
                Next k
            Next
            lblStatus.Text = CStr(i) & " records added..."
            pb1.Increment(1)
        Next i
        lblStatus.Text = "Configuring Excel... "


        m_xlWorksheet1.Rows.AutoFit()
        m_xlWorksheet1.Columns.AutoFit()
        ' The Finally block closes the workbook without saving and quits Excel even if SaveAs
        ' throws, then releases the COM objects so no Excel process is left running.
        Try
            m_xlWorksheet1.SaveAs(Path)
        Finally
            m_xlBook.Close(False)
            m_xlApp.Quit()
            releaseObject(m_xlApp) 'releases the excel.exe process from mid memory
            releaseObject(m_xlBook)
            releaseObject(m_xlWorksheet1)
        End Try

        ' A failure to open the saved file is ignored, since the file is already written.
        Try : Process.Start(Path) : Catch : End Try

        ' The progress bar is pushed to its maximum so the status can read Completed whatever
        ' count the loop reached.
        For i = pb1.Value To pb1.Maximum
            pb1.Increment(1)
        Next
        If pb1.Value = pb1.Maximum Then lblStatus.Text = "Completed..."
        MsgBox("You can find the file " & Path, MsgBoxStyle.Information)

    End Sub
    ''' <summary>
    ''' Each date or filter change reruns the search so the grid never shows results for stale
    ''' criteria.
    ''' </summary>
    Private Sub dtfrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtfrom.ValueChanged
        btnSearch_Click(sender, e)
    End Sub
    Private Sub dtTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTo.ValueChanged
        btnSearch_Click(sender, e)
    End Sub
    Private Sub cmbDist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDist.SelectedIndexChanged
        btnSearch_Click(sender, e)
    End Sub

    Private Sub cmbTin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTin.SelectedIndexChanged
        btnSearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Exports only a header row to Excel, then lets printxls_odbc fill the saved file.
    ''' </summary>
    Private Sub btnPrintNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNew.Click
        SaveFileDialog1.Filter = "(Excel)|*.xls|All files (*.*)|*.*"
        Dim strPath As String
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then 'does the dialog box and checks to see if the user clicked the ok or cancel button
            strPath = SaveFileDialog1.FileName.Trim
        Else
            Exit Sub
        End If


        Dim m_xlApp As Excel.Application
        Dim m_xlBook As Excel.Workbook
        Dim m_xlWorksheet1 As New Excel.Worksheet
        Dim misValue As Object = System.Reflection.Missing.Value

        Dim k As Integer
        Dim i As Integer
        Dim j As Integer
        Dim sstyle As Excel.Style

        m_xlApp = New Excel.ApplicationClass
        m_xlBook = m_xlApp.Workbooks.Add(misValue)
        m_xlWorksheet1 = CType(m_xlBook.Sheets("sheet1"), Excel.Worksheet)

        Try
        sstyle = m_xlApp.ActiveWorkbook.Styles.Add("NewStyle") ' define style for the header row
        Dim xlCol As Integer
        ' Unchecked exports the visible Dgv columns packed to the left: if columns 0 and 2 are
        ' visible and 1 is hidden, their headers land in Excel columns 1 and 2; checked exports
        ' every dgv1 column.
        If CheckBox1.Checked = False Then
            xlCol = 1
            For c As Integer = 1 To Dgv.Columns.Count
                If Dgv.Columns(c - 1).Visible = True Then
                    m_xlWorksheet1.Cells(1, xlCol) = Dgv.Columns(c - 1).HeaderText
                    sstyle.Font.Bold = True
                    sstyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
                    m_xlWorksheet1.Cells(1, xlCol).style = "NewStyle"
                    xlCol += 1
                End If
            Next c
        Else
            For c As Integer = 1 To dgv1.Columns.Count
                m_xlWorksheet1.Cells(1, c) = dgv1.Columns(c - 1).HeaderText
                sstyle.Font.Bold = True
                sstyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
                m_xlWorksheet1.Cells(1, c).style = "NewStyle"
            Next c
        End If

        If CheckBox1.Checked = False Then
            m_xlWorksheet1.Range("A1:R1").EntireColumn.AutoFit()
        Else
            m_xlWorksheet1.Range("A1:I1").EntireColumn.AutoFit()
        End If

        m_xlWorksheet1.SaveAs(strPath)
        Finally
            m_xlBook.Close(False)
            m_xlApp.Quit()
            releaseObject(m_xlApp) 'releases the excel.exe process from mid memory

            releaseObject(m_xlBook)
            releaseObject(m_xlWorksheet1)
        End Try

        ' Runs only after the Finally block, so Excel has closed and released the workbook before
        ' printxls_odbc opens the same path.
        printxls_odbc(strPath)

        Process.Start(strPath)

    End Sub

End Class
