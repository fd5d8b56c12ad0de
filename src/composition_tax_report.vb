' Shows a one-percent tax listing for machine sales, spare sales or completed services within a
' date range, and exports it to an Excel file. btnSearch_Click picks the source table from
' Trn_Type, fills dgv1 with date, invoice number, net value and tax rows, and then appends an
' underline row and a totals row. Load and both date pickers rerun the search. btnpri1_Click saves
' a workbook holding only the grid's header row and closes Excel; printxls_odbc then appends the
' grid rows through the ODBC Excel driver before the file is opened. printxlsnew_sales instead
' writes headers and cells directly through Excel automation.
Imports System.Windows.Forms.Control
Imports System.Drawing.Color
Imports Microsoft.Office.Interop
Imports System.Data.Odbc
Imports System.IO

Imports System.Data.SqlClient

Public Class composition_tax_report
    ''' <summary>
    ''' Must hold machine, spare or service before the form loads, because Load runs the search
    ''' straight away and this value picks the source table and its columns.
    ''' </summary>
    Public Trn_Type As String
    Dim con As New connectionclass
    Dim con1 As New SqlConnection(con.dupconstr)
    Dim com As New companyregisteration
    Dim op As New operations
    Dim state As String
    ''' <summary>
    ''' Setting either date picker can raise its ValueChanged handler, which also runs the search,
    ''' so loading may query more than once.
    ''' </summary>
    Private Sub composition_tax_report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtfrom.Value = Now
        dtTo.Value = Now

        btnSearch_Click(sender, e)
    End Sub
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            Dim sql As String
            If Trn_Type = "machine" Then
                ' Tax is the net amount times 1/100, so a net of 2500 gives 25. Rows are ordered
                ' by the invoice number without its first character, cast to int, so M9 sorts
                ' before M105. UCase uppercases the whole statement, literals included.
                sql = UCase("SELECT invoiceno, saledate as date, netamt as netvalue, netamt * 1 / 100 as tax  FROM machine_sale_master h where h.status=0 and h.saledate between @Sdate and @Edate and h.status=0 order by  CAST(SUBSTRING(h.invoiceNo, 2, LEN(h.invoiceNo)) AS int)")
            ElseIf Trn_Type = "spare" Then
                sql = UCase("SELECT purchaseno as invoiceno, pdate as date,gtotal AS netvalue,gtotal * 1 / 100 as tax  FROM spares_sales_master h where h.status=0 and h.pdate between @Sdate and @Edate and h.status=0 order by  purchaseno")
            ElseIf Trn_Type = "service" Then
                ' Service receipts get an S prefix for display but are still ordered by the bare
                ' receipt number as an int, and only rows marked completed are listed.
                sql = UCase("SELECT ('S' + receiptno) as invoiceno, servicedate as date,totamt AS netvalue,totamt * 1 / 100 as tax  FROM service_details h where h.status=0 and h.servicedate between @Sdate and @Edate and h.status=0 and h.completed='yes' order by  CAST(receiptno AS int)")
            Else

            End If

            Dim sep As String = ""
            Dim order As String = " order by  CAST(SUBSTRING(h.invoiceNo, 2, LEN(h.invoiceNo)) AS int)"
            sql = sql + sep
            Dim dt As New DataTable()
            Dim da As New SqlDataAdapter(sql, con.dupcon)
            ' ToShortDateString drops the time, so the range runs from midnight of the from-date
            ' to midnight of the to-date.
            da.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtfrom.Value.ToShortDateString()
            da.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString()

            da.Fill(dt)
            dgv1.Rows.Clear()
            Dim str1 As String = ""
            Dim str3 As String = ""
            Dim dt1 As New DataTable()
            Dim dt2 As New DataTable()

            dt2 = op.selecttype(com.fetch_company)
            Dim tot As Double
            Dim tot1 As Double
            ' The loop index is replaced by the grid's NewRowIndex, and that same index is used to
            ' read dt, so grid rows and result rows stay paired only while rows are added in
            ' order.
            For row As Integer = 0 To dt.Rows.Count - 1 Step +1
                row = dgv1.NewRowIndex
                dgv1.Rows.Add()
                dgv1.Rows(row).Cells("coldate").Value = dt.Rows(row).Item("date")
                dgv1.Rows(row).Cells("colinvno").Value = dt.Rows(row).Item("invoiceno")
                dgv1.Rows(row).Cells("colgrandtot").Value = dt.Rows(row).Item("netvalue")
                dgv1.Rows(row).Cells("coltax").Value = dt.Rows(row).Item("tax")
                ' Val reads back the cell just written, so the running totals add up exactly what
                ' is displayed.
                tot = tot + Val(dgv1.Rows(row).Cells("colgrandtot").Value)
                tot1 = tot1 + Val(dgv1.Rows(row).Cells("coltax").Value)
            Next
            ' Two extra rows are added. The third-from-last row gets underline text and the
            ' second-from-last gets the totals, under the grand-total and tax columns.
            dgv1.Rows.Add(2)
            dgv1.Rows(dgv1.Rows.Count - 3).Cells("colgrandtot").Value = "_____________________"
            dgv1.Rows(dgv1.Rows.Count - 3).Cells("coltax").Value = "_________"
            dgv1.Rows(dgv1.Rows.Count - 2).Cells(1).Value = "Total ==>"
            dgv1.Rows(dgv1.Rows.Count - 2).Cells(2).Value = tot
            dgv1.Rows(dgv1.Rows.Count - 2).Cells(3).Value = tot1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnpri1_Click(sender As Object, e As EventArgs) Handles btnpri1.Click
        ' The export only proceeds on OK; cancelling leaves the grid untouched and writes nothing.
        SaveFileDialog1.Filter = "(Excel)|*.xls|All files (*.*)|*.*"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Path As String = SaveFileDialog1.FileName.Trim()
            Dim xlapp As Excel.Application
            Dim xlwkbk As Excel.Workbook
            Dim xlwksht As New Excel.Worksheet
            Dim misval As Object = System.Reflection.Missing.Value
            xlapp = New Excel.ApplicationClass
            xlwkbk = xlapp.Workbooks.Add(misval)
            xlwksht = CType(xlwkbk.Sheets.Item("sheet1"), Excel.Worksheet)
            Dim styl As Excel.Style
            styl = xlwksht.Application.ActiveWorkbook.Styles.Add("NewStyle")
            ' Only the header row is written here. The style is shared, so every header cell ends
            ' up bold on PowderBlue.
            For j As Integer = 1 To dgv1.Columns.Count
                xlwksht.Cells(1, j) = dgv1.Columns(j - 1).HeaderText
                styl.Font.Bold = True
                styl.Interior.Color = Drawing.ColorTranslator.ToOle(Drawing.Color.PowderBlue)
                xlwksht.Cells(1, j).style = "NewStyle"
            Next
            xlwksht.Range("A1:I1").EntireColumn.AutoFit()
            Try
                xlwksht.SaveAs(Path)
            Finally
                xlwkbk.Close(False)
                xlapp.Quit()

                releaseObject(xlapp)
                releaseObject(xlwkbk)
                releaseObject(xlwksht)
            End Try
            ' The ODBC driver treats Sheet1 as a table whose column names come from row 1, so the
            ' grid headers must read Bill_Date, InvoiceNo, Grand_Total and Tax_Amount for the
            ' insert to match.
            printxls_odbc(Path)
            System.Diagnostics.Process.Start(Path)
        Else
            Exit Sub
        End If
    End Sub
    Public Sub printxls_odbc(ByVal Path As String)

        Dim extenddir As String
        ' Keeps the folder part: C:\r\tax.xls gives C:\r. A path with no backslash makes
        ' LastIndexOf return -1, and Substring then throws before the Try.
        extenddir = Path.Substring(0, Path.LastIndexOf("\"))

        Dim constr As String = "Dsn=Excel Files;dbq=" & Path & ";defaultdir=" & extenddir & ";driverid=1046;maxbuffersize=2048;pagetimeout=5"

        Dim con As New OdbcConnection(constr)
        Dim i As Integer = 0
        Dim n As Integer
        Try
        con.Open()

        ' Every grid row is inserted, including the underline and totals rows, one command per
        ' row.
        For i = 0 To dgv1.Rows.Count - 1

            Dim strsql As String
            strsql = "INSERT INTO [Sheet1$] (Bill_Date,InvoiceNo,Grand_Total,Tax_Amount) VALUES (?,?,?,?)"
            Dim cmd As New OdbcCommand(strsql, con)
            ' Appending an empty string turns a Nothing cell into an empty string, so each
            ' parameter is always a string.
            cmd.Parameters.AddWithValue("@Bill_Date", CStr(dgv1.Rows(i).Cells("coldate").Value & ""))
            cmd.Parameters.AddWithValue("@InvoiceNo", CStr(dgv1.Rows(i).Cells("colinvno").Value & ""))
            cmd.Parameters.AddWithValue("@Grand_Total", CStr(dgv1.Rows(i).Cells("colgrandtot").Value & ""))
            cmd.Parameters.AddWithValue("@Tax_Amount", CStr(dgv1.Rows(i).Cells("coltax").Value & ""))
            n = cmd.ExecuteNonQuery
            cmd.Dispose()

        Next
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            con.Close()
            con.Dispose()
        End Try

    End Sub
    Public Sub printxlsnew_sales(ByVal path As String)

        Dim xlapp As Excel.Application
        Dim xlwkbk As Excel.Workbook
        Dim xlwksht As New Excel.Worksheet

        Dim misval As Object = System.Reflection.Missing.Value
        xlapp = New Excel.ApplicationClass
        xlwkbk = xlapp.Workbooks.Add(misval)
        xlwksht = CType(xlwkbk.Sheets.Item("sheet1"), Excel.Worksheet)
        Dim styl As Excel.Style
        styl = xlwksht.Application.ActiveWorkbook.Styles.Add("NewStyle")
        Dim i As Integer
        Dim j As Integer

        Dim dgvcolcount = dgv1.ColumnCount - 1
        ' Grid row i goes to Excel row i+2 and column j to j+1, because row 1 holds headers; grid
        ' cell (0,0) lands in A2. The last grid row is not copied.
        For i = 0 To dgv1.RowCount - 2
            For j = 0 To dgvcolcount
                For k = 1 To dgv1.Columns.Count
                    xlwksht.Cells(1, k) = dgv1.Columns(k - 1).HeaderText
                    styl.Font.Bold = True
                    styl.Interior.Color = Drawing.ColorTranslator.ToOle(Drawing.Color.PowderBlue)
                    xlwksht.Cells(1, k).style = "NewStyle"

                    ' Empty cells are written as a single space rather than left untouched.
                    If dgv1.Item(j, i).Value Is Nothing Then
                        xlwksht.Cells(i + 2, j + 1) = " "
                    Else
                        xlwksht.Cells(i + 2, j + 1) = dgv1.Item(j, i).Value
                    End If

                Next


            Next


        Next

        xlwksht.Rows.AutoFit()
        xlwksht.Columns.AutoFit()
        xlwksht.SaveAs(path)
        xlwkbk.Close()
        xlapp.Quit()
        releaseObject(xlapp)
        releaseObject(xlwkbk)
        releaseObject(xlwksht)
        System.Diagnostics.Process.Start(path)
        MsgBox("You can find the file " & path, MsgBoxStyle.Information)

    End Sub
    ''' <summary>
    ''' Failures to release are swallowed, so cleanup never interrupts the export. GC.Collect runs
    ''' in every case.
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
    ''' Both pickers rerun the full search on every change, so the grid always reflects the current
    ''' range.
    ''' </summary>
    Private Sub dtfrom_ValueChanged(sender As Object, e As EventArgs) Handles dtfrom.ValueChanged
        btnSearch_Click(sender, e)

    End Sub
    Private Sub dtTo_ValueChanged(sender As Object, e As EventArgs) Handles dtTo.ValueChanged
        btnSearch_Click(sender, e)

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellContentClick

    End Sub
End Class
