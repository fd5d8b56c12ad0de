' Builds a sales-tax report for spares: the form loads tax rates into a combo box, lets the user
' add a pair of grid columns per rate, fills one grid row per sale in a date range plus a grand
' total row, and exports the grid to an Excel workbook. The grid's column names carry the state
' between handlers: btnadd creates "col"+rate and "Pur"+rate+"input" columns, and btnSearch
' derives each rate to query back from those names. Rates therefore need to be added before
' searching for their amounts to appear. All data comes through the single TaxClass instance t.
Imports System.Data.SqlClient
Imports System.IO
Public Class saletaxspares
    Dim t As TaxClass = New TaxClass()
    Private Sub saletaxspares_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        loadtaxduplicate1()
    End Sub

    ''' <summary>
    ''' Adds the first column of each returned row to cbotax and selects the first entry; any
    ''' exception, including selecting index 0 when no rates come back, is swallowed and leaves the
    ''' combo as it stands.
    ''' </summary>
    Public Sub loadtaxduplicate1()

        Try
            Dim dt As DataTable = New DataTable
            Dim indext As Integer = 0
            dt.Rows.Clear()
            cbotax.Items.Clear()
            dt = t.loadtaxduplicate_sales_spare()

            For indext = 0 To dt.Rows.Count - 1
                cbotax.Items.Add(dt.Rows(indext).Item(0))

            Next indext
            cbotax.SelectedIndex = 0


        Catch ex As Exception


        End Try
    End Sub
  
    ''' <summary>
    ''' Only the "col" name is checked for duplicates, which is enough because both columns of a
    ''' pair are always added together. Example: rate 5 adds "col5" (header "Purchase@5%") and
    ''' "Pur5input" (header "Input tax@5%").
    ''' </summary>
    Private Sub btnadd_Click(sender As System.Object, e As System.EventArgs) Handles btnadd.Click
        Dim i As Integer
        For i = 0 To dgv.Columns.Count - 1
            If dgv.Columns(i).Name.ToString = "col" & cbotax.Text Then
                MsgBox("Tax already entered please enter another one", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        dgv.Columns.Add("col" & cbotax.Text, "Purchase@" & cbotax.Text & "%")
        dgv.Columns("col" & cbotax.Text).Width = 200
        dgv.Columns.Add("Pur" & cbotax.Text & "input", "Input tax@" & cbotax.Text & "%")
        dgv.Columns("Pur" & cbotax.Text & "input").Width = 200
    End Sub
    
    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        Dim index, j, k As Integer
        Dim colname As String
        dgv.Rows.Clear()
        Dim count As Integer
        Dim dt3 As New DataTable
        Dim dt4 As New DataTable
        Dim sum, pi As Double
        Dim it As Integer
        Dim pcod As Double
        Dim temp As Integer
        Dim sum1 As Double
        Dim dt11 As DataTable
        Dim pitax As String
        Dim ai As Double
        Dim aitax As Double
        Dim ptax As Double
        Dim dt2 As DataTable = New DataTable
        Dim dt5 As DataTable = New DataTable
        ' Dates go to the query as culture-dependent short date strings, and the financial year is
        ' trimmed.
        dt3 = t.fetch_sales_no_spares(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, txtfyear.Text.Trim)
        ' count holds the last sale index and is -1 when no sales come back, so the loop is
        ' skipped and only the total row is built.
        count = dt3.Rows.Count - 1

        For index = 0 To dt3.Rows.Count - 1
            ' NewRowIndex is the blank new row's index, which the row added next takes over, so
            ' temp addresses the row being filled.
            temp = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(temp).Cells("colPurchaseNo").Value = dt3.Rows(index).Item(0)
            dgv.Rows(temp).Cells("colpdate").Value = dt3.Rows(index).Item(1)
            dgv.Rows(temp).Cells("colbillno").Value = dt3.Rows(index).Item(2)
            dgv.Rows(temp).Cells("colDistributer").Value = dt3.Rows(index).Item(3)

            ' Discount and freight are stored as text with a leading minus; freight is always
            ' "-0".
            dgv.Rows(temp).Cells("coldis").Value = ("-" & dt3.Rows(index).Item(6))
            dgv.Rows(temp).Cells("colfright").Value = "-" & 0
            dgv.Rows(temp).Cells("coltotal").Value = dt3.Rows(index).Item(7)
            
            ' Columns from index 9 on are the added tax pairs; "Pur" columns are skipped here
            ' because each is filled alongside its "col" partner.
            For j = 9 To dgv.Columns.Count - 1
                colname = dgv.Columns(j).Name.ToString
                If colname.StartsWith("Pur") = True Then

                Else
                    ' Strips "col" and converts implicitly to Double, e.g. "col5" gives 5, which
                    ' turns back into "5" when building "Pur5input".
                    pcod = colname.Replace("col", "")
                    pi = 0
                    pi = t.fetch_sum_tax_spares_sales(dt3.Rows(index).Item(0), pcod)
                  
                    dt11 = New DataTable
                    dt11 = t.fetch_tax_spares_sales(dt3.Rows(index).Item(0), pcod)
                    ' A DBNull total becomes 0, so the cell shows 0 rather than staying blank.
                    If dt11.Rows(0).Item(0) Is DBNull.Value = True Then
                        sum1 = 0
                    Else
                        sum1 = dt11.Rows(0).Item(0)
                    End If

                    dgv.Rows(temp).Cells("Pur" & pcod & "input").value = Math.Round(pi, 2)
                    dgv.Rows(temp).Cells("col" & pcod).value = Math.Round(sum1, 2)

                End If

            Next

            ' On the last sale, control jumps to alfa, which is where the loop ends anyway.
            If index = count Then
                GoTo alfa
            End If
        Next
alfa:   count = count + 1
        ' count is overwritten with the index of the grand total row about to be added.
        count = dgv.NewRowIndex
        dgv.Rows.Add()
        ' After the total row is added, Rows holds the data rows, the total row and the blank new
        ' row, so 0 to Count-3 covers the data rows only. With 4 sales, Count is 6 and it runs 0
        ' to 3. Val("-12.5") yields -12.5, so the discount total comes out negative.
        For it = 0 To dgv.Rows.Count - 3
            dgv.Rows(count).Cells("colcst").Value = "Grand Total"
            dgv.Rows(count).Cells("coldis").Value = Val(dgv.Rows(count).Cells("coldis").Value) + Val(dgv.Rows(it).Cells("coldis").Value)
            dgv.Rows(count).Cells("colfright").Value = Val(dgv.Rows(count).Cells("colfright").Value) + Val(dgv.Rows(it).Cells("colfright").Value)
            dgv.Rows(count).Cells("coltotal").Value = Val(dgv.Rows(count).Cells("coltotal").Value) + Val(dgv.Rows(it).Cells("coltotal").Value)
        Next

        ' Sums every tax pair into the total row using the same name derivation as above.
        For j = 9 To dgv.Columns.Count - 1
            colname = dgv.Columns(j).Name.ToString
            If colname.StartsWith("Pur") = True Then

            Else
                ptax = colname.Replace("col", "")
                For k = 0 To dgv.Rows.Count - 3
                    dgv.Rows(count).Cells("col" & ptax).Value = Val(dgv.Rows(count).Cells("col" & ptax).Value) + Val(dgv.Rows(k).Cells("col" & ptax).Value)
                    dgv.Rows(count).Cells("Pur" & ptax & "input").Value = Val(dgv.Rows(count).Cells("Pur" & ptax & "input").Value) + Val(dgv.Rows(k).Cells("Pur" & ptax & "input").Value)
                Next
            End If

        Next

    End Sub

    Private Sub btnprint_Click(sender As System.Object, e As System.EventArgs) Handles btnprint.Click
        Dim x As String
        Dim index, j, count As Integer
        ' An empty first cell converts to "", so an empty grid shows a message instead of
        ' exporting.
        x = dgv.Rows(0).Cells(0).Value
        If x = "" Then
            MsgBox("There is no record to print", MsgBoxStyle.Information)
            Exit Sub
        End If

        printxls()

    End Sub
    ''' <summary>
    ''' Writes headers to row 1 in a bold powder-blue style and each grid row from row 2. RowCount-2
    ''' leaves out the blank new row but keeps the total row. Empty cells become a space.
    ''' </summary>
    Public Sub printxls()
        Dim xlapp As Microsoft.Office.Interop.Excel.Application
        Dim xlWorkbook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlworksheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim myStyle As Microsoft.Office.Interop.Excel.Style
        ' Missing.Value as the template gives a default new workbook.
        Dim misvalue As Object = System.Reflection.Missing.Value
        Dim index, j, count As Integer
        xlworksheet = New Microsoft.Office.Interop.Excel.Worksheet
        xlapp = New Microsoft.Office.Interop.Excel.Application
        xlWorkbook = xlapp.Workbooks.Add(misvalue)
        xlworksheet = CType(xlWorkbook.Sheets("sheet1"), Microsoft.Office.Interop.Excel.Worksheet)
        myStyle = xlWorkbook.Styles.Add("NewStyle")

        For index = 0 To dgv.RowCount - 2
            For j = 0 To dgv.ColumnCount - 1
                For count = 1 To dgv.Columns.Count
                    xlworksheet.Cells(1, count) = dgv.Columns(count - 1).HeaderText
                    myStyle.Font.Bold = True
                    myStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
                    xlworksheet.Cells(1, count).style = "NewStyle"
                    If dgv.Item(j, index).Value Is Nothing Then
                        xlworksheet.Cells(index + 2, j + 1) = " "
                    Else
                        xlworksheet.Cells(index + 2, j + 1) = dgv.Item(j, index).Value.ToString()
                    End If
                Next
               
            Next
        Next
        xlworksheet.Rows.AutoFit()
        xlworksheet.Columns.AutoFit()
        xlworksheet.SaveAs("D:\PurchaseTax.xlsx")
        xlWorkbook.Close()
        xlapp.Quit()
        releaseObject(xlapp)
        releaseObject(xlWorkbook)
        releaseObject(xlworksheet)

        ' A failure to open the saved file is ignored, and the message still reports its location.
        Try : System.Diagnostics.Process.Start("D:\PurchaseTax.xlsx") : Catch : End Try
        MsgBox("You can find the file D:\PurchaseTax.xlsx")
    End Sub
    ''' <summary>
    ''' Releases the COM reference. Setting obj to Nothing clears only the ByVal parameter.
    ''' GC.Collect runs whether or not the release throws.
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
End Class
