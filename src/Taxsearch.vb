' Builds a purchase tax report form. On load, a combo box is filled with tax rates, and each Add
' click appends a pair of columns for the chosen rate. Search fills one grid row per purchase in
' the chosen date range and financial year, followed by a grand total row. Search finds the rate
' columns by their "col<rate>" and "Pur<rate>input" names, so the names created in the add handler
' must match what Search looks for. Print copies the grid into a new Excel workbook through COM
' interop, saves it, releases the COM objects and tries to open the file.
Imports Microsoft.Office.Interop

Public Class Taxsearch
    Dim t As New TaxClass
    Private Sub Taxsearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call loadtaxduplicate1()
    End Sub
    ''' <summary>
    ''' Refills cbotax from the first column of each returned row. Any exception, including
    ''' selecting index 0 when no rows came back, is swallowed so the form still loads.
    ''' </summary>
    Sub loadtaxduplicate1()
        Try
            Dim dt As New DataTable
            Dim count As Integer = 0
            dt.Rows.Clear()
            cbotax.Items.Clear()
            Dim macid As Integer = t.update_macid()
            dt = t.loadtaxduplicate_pur()
            For count = 0 To dt.Rows.Count - 1
                cbotax.Items.Add(dt.Rows(count).Item(0))
            Next
            cbotax.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        ' A rate whose column already exists is refused, because Search reads and writes cells by
        ' these column names.
        For i = 0 To dgv.Columns.Count - 1
            If dgv.Columns(i).Name.ToString = "col" & cbotax.Text Then
                MsgBox("Tax already entered please enter another one", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' Each rate gets two columns. For rate 5, these are "col5" headed "Purchase@5%" and
        ' "Pur5input" headed "Input tax@5%".
        dgv.Columns.Add("col" & cbotax.Text, "Purchase@" & cbotax.Text & "%")
        dgv.Columns("col" & cbotax.Text).Width = 200

        dgv.Columns.Add("Pur" & cbotax.Text & "input", "Input tax@" & cbotax.Text & "%")
        dgv.Columns("Pur" & cbotax.Text & "input").Width = 200
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        dgv.Rows.Clear()
        Dim dt As New DataTable
        Dim dtp As New DataTable
        Dim dts As New DataTable
        Dim dtd As New DataTable
        Dim rowcount As Integer
        ' The dates are passed as short date strings, so they follow the current culture's date
        ' format.
        dtp = t.fetch_pur_no(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, txtfyear.Text.Trim)
        rowcount = dtp.Rows.Count - 1
        For i = 0 To dtp.Rows.Count - 1
            Dim n As Integer = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(n).Cells("colPurchaseNo").Value = dtp.Rows(i).Item(0)
            dgv.Rows(n).Cells("colpdate").Value = dtp.Rows(i).Item(1)
            dgv.Rows(n).Cells("colbillno").Value = dtp.Rows(i).Item(2)
            dgv.Rows(n).Cells("colDistributer").Value = dtp.Rows(i).Item(3)
            dgv.Rows(n).Cells("coldis").Value = "-" & dtp.Rows(i).Item(6)
            dgv.Rows(n).Cells("colfright").Value = "-" & dtp.Rows(i).Item(7)
            dgv.Rows(n).Cells("coltotal").Value = dtp.Rows(i).Item(8)

            ' Columns from index 9 on are treated as rate columns. Only the "col" ones are
            ' processed here, and each one also fills its "Pur...input" partner.
            For j = 9 To dgv.Columns.Count - 1
                Dim abc As String = dgv.Columns(j).Name.ToString
                If abc.StartsWith("Pur") = False Then
                    ' The rate comes from an implicit string-to-Double conversion, so "col12.5"
                    ' gives 12.5.
                    Dim te As Double = abc.Replace("col", "")
                    Dim sum As Double = 0
                    sum = t.fetch_sum_tax(dtp.Rows(i).Item(0), te)
                    Dim dz As New DataTable
                    dz = t.fetch_tax(dtp.Rows(i).Item(0), te)
                    Dim sum1 As Double
                    ' A null value from the query counts as zero.
                    If dz.Rows(0).Item(0) Is DBNull.Value Then
                        sum1 = 0
                    Else
                        sum1 = dz.Rows(0).Item(0)
                    End If
                    dgv.Rows(n).Cells("Pur" & te & "input").Value = Math.Round(sum, 2)
                    ' The purchase cell holds the fetched value minus the input tax. For example,
                    ' a sum1 of 105 and a sum of 5 give 100 here and 5 in the input column.
                    dgv.Rows(n).Cells("col" & te).Value = Math.Round(sum1 - sum, 2)
                End If
            Next
            If rowcount = i Then
                Exit For
            End If
        Next

        rowcount += 1

        ' Appends the grand total row after the purchase rows.
        Dim n1 As Integer = dgv.NewRowIndex
        dgv.Rows.Add()
        ' Rows.Count - 3 skips the last two rows, which are the new totals row and the grid's
        ' blank new row. Val reads a blank cell as 0. Discount and freight were stored with a
        ' leading "-", so "-10" and "-5" sum to -15.
        For i = 0 To dgv.Rows.Count - 3
            dgv.Rows(n1).Cells("colcst").Value = "Grand Total"
            dgv.Rows(n1).Cells("coldis").Value = Val(dgv.Rows(n1).Cells("coldis").Value) + Val(dgv.Rows(i).Cells("coldis").Value)
            dgv.Rows(n1).Cells("colfright").Value = Val(dgv.Rows(n1).Cells("colfright").Value) + Val(dgv.Rows(i).Cells("colfright").Value)
            dgv.Rows(n1).Cells("coltotal").Value = Val(dgv.Rows(n1).Cells("coltotal").Value) + Val(dgv.Rows(i).Cells("coltotal").Value)
        Next
        ' Totals each rate's purchase and input tax columns over the same purchase rows.
        For j = 9 To dgv.Columns.Count - 1
            Dim abc As String = dgv.Columns(j).Name.ToString
            If abc.StartsWith("Pur") = False Then
                Dim te As Double = abc.Replace("col", "")
                For i = 0 To dgv.Rows.Count - 3
                    dgv.Rows(n1).Cells("col" & te).Value = Val(dgv.Rows(n1).Cells("col" & te).Value) + Val(dgv.Rows(i).Cells("col" & te).Value)
                    dgv.Rows(n1).Cells("Pur" & te & "input").Value = Val(dgv.Rows(n1).Cells("Pur" & te & "input").Value) + Val(dgv.Rows(i).Cells("Pur" & te & "input").Value)
                Next
            End If
        Next
    End Sub

    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        ' In VB, a Nothing cell compares equal to "", so a grid holding only its blank new row
        ' reports that there is nothing to print.
        Dim abc As String = dgv.Rows(0).Cells(0).Value
        If abc = "" Then
            MsgBox("There is no record to print", MsgBoxStyle.Information)
            Exit Sub
        Else
            Call printxls()
        End If
    End Sub

    ''' <summary>
    ''' Writes the headers to sheet row 1 and every grid row except the trailing new row from sheet
    ''' row 2 on, with null cells written as a space. It then autofits the sheet, saves it, closes
    ''' Excel and releases the COM objects.
    ''' </summary>
    Sub printxls()
        Dim excel As Microsoft.Office.Interop.Excel.Worksheet = New Microsoft.Office.Interop.Excel.WorksheetClass
        Dim missing = System.Reflection.Missing.Value
        Dim excelApp As New Excel.ApplicationClass()
        Dim workbook As Excel.Workbook = excelApp.Workbooks.Add(missing)
        excel = DirectCast(workbook.Sheets("sheet1"), Microsoft.Office.Interop.Excel.Worksheet)
        ' Adds a workbook style named NewStyle, with bold text and a powder-blue fill, which is
        ' applied to each header cell.
        Dim headerStyle As Excel.Style = DirectCast(DirectCast(DirectCast(excel, Microsoft.Office.Interop.Excel.Worksheet).Application, Excel.Application).ActiveWorkbook, Excel.Workbook).Styles.Add("NewStyle")
        For i As Integer = 0 To dgv.RowCount - 2
            For j As Integer = 0 To dgv.ColumnCount - 1
                For k As Integer = 1 To dgv.Columns.Count
                    excel.Cells(1, k) = dgv.Columns(k - 1).HeaderText
                    headerStyle.Font.Bold = True
                    headerStyle.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
                    excel.Cells(1, k).style = "NewStyle"
                    If dgv.Item(j, i).Value Is Nothing Then
                        excel.Cells(i + 2, j + 1) = " "
                    Else
                        excel.Cells(i + 2, j + 1) = dgv.Item(j, i).Value.ToString()
                    End If
                Next
            Next
        Next

        excel.Rows.AutoFit()
        excel.Columns.AutoFit()
        excel.SaveAs("D:\PurchaseTax.xlsx")
        workbook.Close()
        excelApp.Quit()
        releaseObject(excelApp)
        releaseObject(workbook)
        releaseObject(excel)
        ' Opening the saved file is best effort: a failure is ignored and the message below still
        ' appears.
        Try : System.Diagnostics.Process.Start("D:\PurchaseTax.xlsx") : Catch : End Try
        MsgBox("You can find the file D:\PurchaseTax.xlsx")

    End Sub
    ''' <summary>
    ''' Releases one COM reference and then always forces a garbage collection, even if the release
    ''' fails. Setting obj to Nothing changes only this local ByVal copy.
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
