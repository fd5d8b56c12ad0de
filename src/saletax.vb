' Builds a purchase tax report in the dgv grid and exports it to Excel. On load, cbotax is filled
' with tax rates. Each Add press appends a pair of columns for the chosen rate, and Search then
' fills one row per purchase plus a grand total row. Column names carry the rate (col5 and
' Pur5input for rate 5), and Search parses the rate back out of them, so rates must be added
' before searching. Print copies the grid into a new workbook through COM interop, saves it and
' opens it.
Imports Microsoft.Office.Interop
Public Class saletax
    Dim t As New TaxClass
    Private Sub saletax_Load(sender As Object, e As EventArgs) Handles Me.Load
        loadtaxduplicate1()
    End Sub
    ''' <summary>
    ''' Fills cbotax with the first column of each row from loadtaxduplicate and selects the first
    ''' entry. Any exception is swallowed, including the one from selecting index 0 of an empty
    ''' list.
    ''' </summary>
    Sub loadtaxduplicate1()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            cbotax.Items.Clear()
            dt = t.loadtaxduplicate()
            For i = 0 To dt.Rows.Count - 1
                cbotax.Items.Add(dt.Rows(i).Item(0))
            Next
            cbotax.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        ' Matches on the exact column name, so each rate appears at most once; choosing 5 twice
        ' finds col5 and stops.
        For k = 0 To dgv.Columns.Count - 1
            If dgv.Columns(k).Name.ToString = "col" & cbotax.Text Then
                MsgBox("Tax already entered please enter another one", MsgBoxStyle.Information)
                Exit Sub
            Else
            End If
        Next
        ' Search treats every column from index 9 on whose name does not start with Pur as a rate
        ' column, so all other grid columns must stay below index 9.
        dgv.Columns.Add("col" & cbotax.Text, "Purchase@" & cbotax.Text & "%")
        dgv.Columns("col" & cbotax.Text).Width = 150
        dgv.Columns.Add("Pur" & cbotax.Text & "input", "Input tax@" & cbotax.Text & "%")
        dgv.Columns("Pur" & cbotax.Text & "input").Width = 150
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        dgv.Rows.Clear()
        Dim pcount, y, b As Integer
        Dim dt As New DataTable
        Dim pordergiven, sta_tax, discount As New DataTable
        ' Columns 0 to 3 and 6 to 8 of each returned row feed the fixed cells, and discount and
        ' freight are stored as text with a leading minus.
        pordergiven = t.fetch_pur_no_sales(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, txtfyear.Text.Trim)
        pcount = pordergiven.Rows.Count - 1
        For y = 0 To pordergiven.Rows.Count - 1
            ' NewRowIndex read before Add is the index the added row takes, so b addresses the row
            ' just added.
            b = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(b).Cells("colPurchaseNo").Value = pordergiven.Rows(y).Item(0)
            dgv.Rows(b).Cells("colpdate").Value = pordergiven.Rows(y).Item(1)
            dgv.Rows(b).Cells("colbillno").Value = pordergiven.Rows(y).Item(2)
            dgv.Rows(b).Cells("colDistributer").Value = pordergiven.Rows(y).Item(3)
            dgv.Rows(b).Cells("coldis").Value = "-" & pordergiven.Rows(y).Item(6)
            dgv.Rows(b).Cells("colfright").Value = "-" & pordergiven.Rows(y).Item(7)
            dgv.Rows(b).Cells("coltotal").Value = pordergiven.Rows(y).Item(8)
            For h = 9 To dgv.Columns.Count - 1
                Dim str As String = dgv.Columns(h).Name.ToString
                If (Not (str.StartsWith("Pur"))) Then
                    ' The rate comes from the column name: col12.5 becomes the string 12.5, which
                    ' is implicitly converted to the Double 12.5 and used to rebuild both column
                    ' names.
                    Dim tax As Double = str.Replace("col", "")
                    Dim taxp As Double = 0
                    Dim input As Double = 0
                    taxp = t.fetch_sum_tax_sales(pordergiven.Rows(y).Item(0), tax)

                    Dim vatdt As New DataTable
                    vatdt = t.fetch_tax_sales(pordergiven.Rows(y).Item(0), tax)
                    ' A DBNull first cell from fetch_tax_sales is treated as zero.
                    If vatdt.Rows(0).Item(0) Is DBNull.Value Then
                        input = 0
                    Else
                        input = vatdt.Rows(0).Item(0)
                    End If
                    dgv.Rows(b).Cells("Pur" & tax & "input").Value = Math.Round(taxp, 2)
                    dgv.Rows(b).Cells("col" & tax).Value = Math.Round(input, 2)
                End If

            Next
            If pcount = y Then
                Exit For
            End If
        Next
        pcount = pcount + 1
        ' The total row's index b is shared by both summing passes below.
        b = dgv.NewRowIndex
        dgv.Rows.Add()
        ' Count - 3 stops before the total row and the trailing new-row placeholder, so only
        ' purchase rows are summed. Val reads the text "-12" as -12, so the discount and freight
        ' totals stay negative.
        For f = 0 To dgv.Rows.Count - 3
            dgv.Rows(b).Cells("colcst").Value = "Grand Total"
            dgv.Rows(b).Cells("coldis").Value = Val(dgv.Rows(b).Cells("coldis").Value) + Val(dgv.Rows(f).Cells("coldis").Value)
            dgv.Rows(b).Cells("colfright").Value = Val(dgv.Rows(b).Cells("colfright").Value) + Val(dgv.Rows(f).Cells("colfright").Value)
            dgv.Rows(b).Cells("coltotal").Value = Val(dgv.Rows(b).Cells("coltotal").Value) + Val(dgv.Rows(f).Cells("coltotal").Value)
        Next

        ' Totals each rate's column pair in the same way, locating the pair from the rate parsed
        ' out of the purchase column name.
        For h = 9 To dgv.Columns.Count - 1
            Dim str As String = dgv.Columns(h).Name.ToString
            If (Not (str.StartsWith("Pur"))) Then
                Dim tax As Double = str.Replace("col", "")
                For s = 0 To dgv.Rows.Count - 3
                    dgv.Rows(b).Cells("col" & tax).Value = Val(dgv.Rows(b).Cells("col" & tax).Value) + Val(dgv.Rows(s).Cells("col" & tax).Value)
                    dgv.Rows(b).Cells("Pur" & tax & "input").Value = Val(dgv.Rows(b).Cells("Pur" & tax & "input").Value) + Val(dgv.Rows(s).Cells("Pur" & tax & "input").Value)
                Next
            End If

        Next
    End Sub

    Private Sub btnprint_Click(sender As Object, e As EventArgs) Handles btnprint.Click
        ' Only the first cell of the first row is checked, and a missing value also compares equal
        ' to the empty string.
        If (dgv.Rows(0).Cells(0).Value = "") Then
            MsgBox("There is no record to print", MsgBoxStyle.Information)
        Else
            printxls()
        End If
    End Sub

    Sub printxls()
        Dim xlApp As Excel.Application
        Dim xlWorkBook As Excel.Workbook
        Dim xlWorkSheet As Excel.Worksheet = New Excel.WorksheetClass
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim style As Excel.Style

        xlApp = New Excel.Application
        xlWorkBook = xlApp.Workbooks.Add(misValue)
        xlWorkSheet = xlWorkBook.Sheets("sheet1")

        style = xlWorkSheet.Application.ActiveWorkbook.Styles.Add("NewStyle") 'style name

        ' RowCount - 2 leaves out the new-row placeholder. Row 1 holds the headers, so grid cell
        ' (j, i) goes to sheet cell (i + 2, j + 1).
        For i As Integer = 0 To dgv.RowCount - 2
            For j As Integer = 0 To dgv.ColumnCount - 1

                For c As Integer = 1 To dgv.Columns.Count
                    xlWorkSheet.Cells(1, c) = dgv.Columns(c - 1).HeaderText

                    style.Font.Bold = True
                    style.Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.PowderBlue)
                    xlWorkSheet.Cells(1, c).style = "NewStyle"

                    ' Empty cells are written as a single space.
                    If dgv(j, i).Value Is Nothing Then
                        xlWorkSheet.Cells(i + 2, j + 1) = " "
                    Else
                        xlWorkSheet.Cells(i + 2, j + 1) = dgv(j, i).Value
                    End If
                Next
            Next
        Next

        xlWorkSheet.Rows.AutoFit()
        xlWorkSheet.Columns.AutoFit()

        ' Saves the sheet to a fixed path before closing the workbook and quitting Excel. The file
        ' is then opened with its associated program, and any launch error is ignored.
        xlWorkSheet.SaveAs("D:\vbexcel.xls")
        xlWorkBook.Close()
        xlApp.Quit()

        releaseObject(xlApp)
        releaseObject(xlWorkBook)
        releaseObject(xlWorkSheet)

        Try : System.Diagnostics.Process.Start("D:\vbexcel.xls") : Catch : End Try
        MsgBox("You can find the file D:\vbexcel.xls")

    End Sub
    ''' <summary>
    ''' Releases the COM reference and forces a collection. Setting obj to Nothing clears only this
    ''' ByVal copy.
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
