' Exports the form's report grids to Excel workbooks and wires a few filter and navigation events.
' printxls_odbc appends each grid row to the Sheet1 table of an existing workbook through the
' Excel ODBC driver, taking rows from Dgv or dgv1 depending on CheckBox1. printxls and printxls1
' instead drive Excel through COM: they copy headers and cells of Dgv or dgv1 into a new workbook,
' save it to a fixed path, open it, and free the COM objects through releaseObject. The combo and
' checkbox handlers rerun btnSearch_Click so the grids follow the changed filter.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.IO
Imports Microsoft.Office
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Office.Interop

Partial Public Class gstBilltaxrepo
    Inherits System.Windows.Forms.Form

    Sub printxls_odbc(ByVal Path As String)
        ' Dir is everything before the last backslash, e.g. "C:\out\r.xls" gives "C:\out", so Path
        ' must contain at least one backslash.
        Dim Dir As String = Path.Substring(0, Path.LastIndexOf("\"))
        Dim Cs As String = "Dsn=Excel Files;dbq=" & Path & ";defaultdir=" & Dir & ";driverid=1046;maxbuffersize=2048;pagetimeout=5"
        Dim Con As OdbcConnection = New OdbcConnection(Cs)
        Dim Sql As String
        Dim i As Integer
        Dim Cmd As OdbcCommand
        Dim result As Integer = 0


        Dim srDt As String
        Dim dstx As String

        ' One connection is opened here, shared by every row's insert command, and closed only
        ' after both branches finish.
        Con.Open()

        ' Unchecked exports Dgv, reading cells by column name; checked exports dgv1, reading cells
        ' by position.
        If CheckBox1.Checked = False Then
            For i = 0 To Dgv.Rows.Count - 1
                srDt = Dgv.Rows(i).Cells(4).Value
                If srDt <> "" Then
                    dstx = srDt.Replace("'", "")
                Else
                    dstx = ""
                End If

                ' Cell 5 with single quotes removed becomes the Address value; a Nothing cell
                ' compares equal to "" in VB, so it also becomes "".
                Dim sadds As String = Dgv.Rows(i).Cells(5).Value
                Dim sadd As String
                If sadds <> "" Then
                    sadd = sadds.Replace("'", "")
                Else
                    sadd = ""
                End If

                ' Cell 4 with quotes removed is sent as Distributer.
                Dim slou As String = Dgv.Rows(i).Cells(4).Value
                Dim sloc As String
                If slou <> "" Then
                    sloc = slou.Replace("'", "")
                Else
                    sloc = ""
                End If

                ' The seventeen placeholders are positional, so the value array below must list
                ' values in exactly this column order; the sheet's first row must carry these
                ' column names.
                Sql = "INSERT INTO [Sheet1$] (SlNo,BNo,BillDate,Tin,Distributer,Address,State,GSTIN,Taxable,CGST,SGST,IGST,TaxAmt,NetAmount,Discount,Freight,KFC) " & _
                "VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

                Cmd = New OdbcCommand(Sql, Con)
                For Each cellValue As Object In New Object() {Dgv.Rows(i).Cells("colSlNo").Value, _
                    Dgv.Rows(i).Cells("colPNo").Value, Dgv.Rows(i).Cells("colDate").Value, _
                    Dgv.Rows(i).Cells("colTin").Value, sloc, sadd, _
                    Dgv.Rows(i).Cells("colstate1").Value, Dgv.Rows(i).Cells("colGst").Value, _
                    Dgv.Rows(i).Cells("colTaxable").Value, Dgv.Rows(i).Cells("colCGST").Value, _
                    Dgv.Rows(i).Cells("colSGST").Value, Dgv.Rows(i).Cells("colIGST").Value, _
                    Dgv.Rows(i).Cells("colTaxAmt").Value, Dgv.Rows(i).Cells("colNetAmount").Value, _
                    Dgv.Rows(i).Cells("colDiscount").Value, Dgv.Rows(i).Cells("colFright").Value, _
                    Dgv.Rows(i).Cells("colcess").Value}
                    ' Concatenating with "" turns every value into a string, with Nothing becoming
                    ' "", so all columns go in as text; ODBC binds by position, so the "?" name is
                    ' not used for matching.
                    Cmd.Parameters.AddWithValue("?", "" & cellValue)
                Next
                ' Each grid row produces one insert; result is overwritten on every pass.
                result = Cmd.ExecuteNonQuery
                Cmd.Dispose()
            Next
        Else
            Dim dcj As String
            Dim dcjtx As String
            Dim sdtx As String
            For j = 0 To dgv1.Rows.Count - 1
                dcj = dgv1.Rows(j).Cells(2).Value
                If dcj <> "" Then
                    dcjtx = dcj.Replace("'", "")
                Else
                    dcjtx = ""
                End If

                ' Cell 2 feeds Customer and cell 3 feeds Place; cell 4 is not in the value array,
                ' so cells 5 to 17 fill State through Type.
                Dim spla As String = dgv1.Rows(j).Cells(3).Value
                Dim splatx As String
                If spla <> "" Then
                    splatx = spla.Replace("'", "")
                Else
                    splatx = ""
                End If

                sdtx = "INSERT INTO [Sheet1$] (SaleDate,InvoiceNo,Customer,Place,State,GST_NO,Taxable,CGST,SGST,IGST,Netvalue,Discount,Freight,RoundOff,Cess,Grand_Total,Type) " & _
                "VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

                Cmd = New OdbcCommand(sdtx, Con)
                For Each cellValue As Object In New Object() {dgv1.Rows(j).Cells(0).Value, dgv1.Rows(j).Cells(1).Value, _
                    dcjtx, splatx, _
                    dgv1.Rows(j).Cells(5).Value, dgv1.Rows(j).Cells(6).Value, _
                    dgv1.Rows(j).Cells(7).Value, dgv1.Rows(j).Cells(8).Value, _
                    dgv1.Rows(j).Cells(9).Value, dgv1.Rows(j).Cells(10).Value, _
                    dgv1.Rows(j).Cells(11).Value, dgv1.Rows(j).Cells(12).Value, _
                    dgv1.Rows(j).Cells(13).Value, dgv1.Rows(j).Cells(14).Value, _
                    dgv1.Rows(j).Cells(15).Value, dgv1.Rows(j).Cells(16).Value, _
                    dgv1.Rows(j).Cells(17).Value}
                    Cmd.Parameters.AddWithValue("?", "" & cellValue)
                Next
                result = Cmd.ExecuteNonQuery

                Cmd.Dispose()
            Next
        End If

        Con.Close()
        Con.Dispose()
    End Sub

    Public Sub printxls()

        Dim Excel As New Excel.Worksheet
        Dim Missing As Object = Reflection.Missing.Value
        ' Creating the Application starts an Excel process, which must be quit and released at the
        ' end or it stays running.
        Dim xls1 As New Excel.Application
        Dim wbk As Excel.Workbook = xls1.Workbooks.Add(Missing)

        Excel = wbk.Sheets("sheet1")
        Dim strHeaderStyle As Excel.Style
        ' The workbook is new, so adding the style name "NewStyle" does not clash with an existing
        ' style.
        strHeaderStyle = wbk.Styles.Add("NewStyle")

        Dim Col As Integer
        Dim Row As Integer

        ' RowCount - 2 leaves out the grid's last row. Grid row 0 lands on sheet row 2 and grid
        ' column 0 on sheet column 1, because Excel is 1-based and row 1 holds the headers.
        For Row = 0 To Dgv.RowCount - 2
            For Col = 0 To Dgv.ColumnCount - 1
                ' The header row and its style are written inside the cell loop, so when the grid
                ' has one row or none the outer loop never runs and the sheet gets no headers.
                For Colnt As Integer = 1 To Dgv.Columns.Count
                    Excel.Cells(1, Colnt) = Dgv.Columns.Item(Colnt - 1).HeaderText
                    strHeaderStyle.Font.Bold = True
                    strHeaderStyle.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
                    Excel.Cells(1, Colnt).style = "NewStyle"
                Next
                ' An empty cell is written as a single space instead of being left blank.
                If Dgv.Rows(Row).Cells(Col).Value Is Nothing Then
                    Excel.Cells(Row + 2, Col + 1) = " "
                Else
                    Excel.Cells(Row + 2, Col + 1) = Dgv.Item(Col, Row).Value
                End If
            Next
        Next
        Excel.Rows.AutoFit()
        Excel.Columns.AutoFit()
        Excel.SaveAs("D:\GSTpurchasetaxtep.xls")
        wbk.Close()
        ' Excel is quit before its objects are released; the application, workbook and sheet are
        ' each released separately.
        xls1.Quit()
        releaseObject(xls1)
        releaseObject(wbk)
        releaseObject(Excel)
        Dim xltx As String
        Dim xsc As String = "D:\GSTpurchasetaxtep.xls"

        Dim strarr As String() = Split(xsc, "\")

        ' Rebuilds the path from its pieces, e.g. Left keeps "D:\", then "\" and the file name are
        ' added, giving "D:\\GSTpurchasetaxtep.xls".
        xltx = Strings.Left(xsc, Len(xsc) - Len(strarr(strarr.Length - 1))) & "\" & strarr(strarr.Length - 1)
        ' Opens the saved file with its associated program; unlike printxls1, a failure here is
        ' not caught.
        System.Diagnostics.Process.Start(xltx)
        MsgBox("You can find the file " & xltx)
    End Sub

    Private Sub releaseObject(ByVal obj As Object)
        Try
            ' ReleaseComObject drops the runtime wrapper's reference; the Finally forces a garbage
            ' collection whether or not the release threw.
            ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
    End Sub
    Private Sub cmbstate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbstate.SelectedIndexChanged
        ' Changing the state filter reruns the search immediately.
        btnSearch_Click(sender, e)
    End Sub
    Private Sub btnpri1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpri1.Click
        ' An empty or Nothing invoice cell in dgv1's first row is treated as having nothing to
        ' export.
        If dgv1.Rows(0).Cells(1).Value = "" Then
            MsgBox("There is no record to print", MsgBoxStyle.Information)
        Else
            printxls1()
        End If

    End Sub
    ''' <summary>
    ''' Same flow as printxls, applied to dgv1 and saved to a different fixed file.
    ''' </summary>
    Sub printxls1()
        Dim Excel As New Excel.Worksheet
        Dim Missing As Object = Reflection.Missing.Value
        Dim xls1 As New Excel.Application
        Dim wbk As Excel.Workbook = xls1.Workbooks.Add(Missing)

        Excel = wbk.Sheets("sheet1")
        Dim strHeaderStyle As Excel.Style
        strHeaderStyle = wbk.Styles.Add("NewStyle")

        Dim Col As Integer
        Dim Row As Integer

        For Row = 0 To dgv1.RowCount - 2
            For Col = 0 To dgv1.ColumnCount - 1
                For Colnt As Integer = 1 To dgv1.Columns.Count
                    Excel.Cells(1, Colnt) = dgv1.Columns.Item(Colnt - 1).HeaderText
                    strHeaderStyle.Font.Bold = True
                    strHeaderStyle.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
                    Excel.Cells(1, Colnt).style = "NewStyle"
                Next
                If dgv1.Rows(Row).Cells(Col).Value Is Nothing Then
                    Excel.Cells(Row + 2, Col + 1) = " "
                Else
                    Excel.Cells(Row + 2, Col + 1) = dgv1.Item(Col, Row).Value
                End If
            Next
        Next
        Excel.Rows.AutoFit()
        Excel.Columns.AutoFit()
        Excel.SaveAs("D:\GSTsalesTaxt_BillwiseRp.xls")
        wbk.Close()
        xls1.Quit()
        releaseObject(xls1)
        releaseObject(wbk)
        releaseObject(Excel)
        Dim xltx As String
        Dim xsc As String = "D:\GSTsalesTaxt_BillwiseRp.xls"

        Dim strarr As String() = Split(xsc, "\")

        xltx = Strings.Left(xsc, Len(xsc) - Len(strarr(strarr.Length - 1))) & "\" & strarr(strarr.Length - 1)
        ' Any error from opening the file is swallowed, so the message box below still appears.
        Try : System.Diagnostics.Process.Start(xltx) : Catch : End Try
        MsgBox("You can find the file " & xltx)
    End Sub
    Private Sub cmbinvty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbinvty.SelectedIndexChanged
        btnSearch_Click(sender, e)
    End Sub
    Private Sub btnclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclear.Click
        ' Setting SelectedIndex on the combos below can raise their change handlers, which rerun
        ' the search with the reset filters.
        dtfrom.Value = Now
        dtTo.Value = Now
        lblStatus.Text = ""
        pb1.Value = 0
        cmbDist.SelectedIndex = 0
        cmbinvty.SelectedIndex = 0
        cmbstate.SelectedIndex = 0
        cmbForm.SelectedIndex = 0
        cmbTin.SelectedIndex = 0
    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        btnSearch_Click(sender, e)
    End Sub

    Private Sub btncompo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncompo.Click
        ' This form closes before the composition report form is configured and shown.
        Me.Close()
        ' Trn_Type and the label text are set before Show, so the form already has them when it
        ' opens; its position is applied after it is shown.
        composition_tax_report.Trn_Type = "machine"
        composition_tax_report.Label3.Text = "Tax on Machine Sales"
        composition_tax_report.Show()
        composition_tax_report.Location = New Point(0, 25)
    End Sub

End Class
