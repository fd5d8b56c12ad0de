' Windows form that builds a spare-parts purchase-tax report in a grid and can export it to Excel.
' On load, the tax-rate combo is filled from the shared TaxClass instance. Each Add click appends
' a pair of columns for the chosen rate. A search fills one row per purchase in the date range and
' financial year, queries figures only for rate columns already added, and appends a grand total
' row. Printing copies headers and rows into a new Excel sheet, saves it to a fixed path and opens
' it.
Imports System.Resources
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Public Class sparetax
    ''' <summary>
    ''' Data access object shared by the load and search code.
    ''' </summary>
    Dim t As New TaxClass
    Private Sub sparetax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadtaxduplicate1()
    End Sub
    Public Sub loadtaxduplicate1()
        Try
            Dim dts As New DataTable
            Dim dt As Integer = 0
            dts.Rows.Clear()
            cbotax.Items.Clear()
            dts = t.loadtaxduplicate_pur_spare
            For i As Integer = 0 To dts.Rows.Count - 1
                cbotax.Items.Add(dts.Rows(i).Item(0))
            Next
            ' Selecting the first rate gives cbotax.Text a value for the Add button; with no rows
            ' this throws and the empty Catch leaves the combo empty.
            cbotax.SelectedIndex = 0

        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        For i = 0 To dgv.Columns.Count - 1
            ' Column names are "col" plus the combo text, so a rate already added is refused
            ' rather than creating a duplicate column name.
            If dgv.Columns(i).Name.ToString = "col" & cbotax.Text Then
                MsgBox("Tax already entered please enter another one", MsgBoxStyle.Information)
                Return
            End If
        Next
        ' Each rate gets two columns, e.g. rate 5 gives col5 (Purchase@5%) and Pur5input (Input
        ' tax@5%); btnSearch_Click finds them by these name patterns.
        dgv.Columns.Add("col" & cbotax.Text, "Purchase@" & cbotax.Text & "%")
        dgv.Columns("col" & cbotax.Text).Width = 200
        dgv.Columns.Add("Pur" & cbotax.Text & "input", "Input tax@" & cbotax.Text & "%")
        dgv.Columns("Pur" & cbotax.Text & "input").Width = 200
    End Sub

    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        Dim str As String = dgv.Rows(0).Cells(0).Value
        ' In VB a Nothing value also compares equal to "", so an empty first cell blocks the
        ' export.
        If str = "" Then
            MsgBox("There is no record to print", MsgBoxStyle.Information)
        Else
            printxls()
        End If
    End Sub
    Sub printxls()
        'Process for Excel Sheet print
        Dim oExcel As Object
        Dim oBook As Object
        Dim oSheet As Object
        'Start a new workbook in Excel.
        oSheet = New Microsoft.Office.Interop.Excel.Worksheet()
        Dim misValue As Object = System.Reflection.Missing.Value
        oExcel = New Microsoft.Office.Interop.Excel.Application
        oBook = oExcel.Workbooks.Add(misValue)

        'Add table headers going cell by cell.    
        oSheet = oBook.Sheets("sheet1")

        Dim style1 As Microsoft.Office.Interop.Excel.Style
        style1 = oSheet.Application.ActiveWorkbook.Styles.Add("NewStyle")


        Dim i As Integer
        Dim j As Integer
        ' Rows run only to RowCount - 2, so the last grid row is not exported; data starts at
        ' sheet row 2 because row 1 holds the headers.
        For i = 0 To dgv.RowCount - 2
            For j = 0 To dgv.ColumnCount - 1
                ' The header row is written and given the bold PowderBlue NewStyle; it is
                ' rewritten for every data cell with the same result.
                For k As Integer = 1 To dgv.Columns.Count
                    oSheet.Cells(1, k) = Me.dgv.Columns(k - 1).HeaderText
                    style1.Font.Bold = True
                    style1.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.PowderBlue)
                    oSheet.Cells(1, k).style = "NewStyle"

                Next
                ' Empty grid cells become a single space in the sheet.
                If dgv(j, i).Value Is Nothing = True Then
                    oSheet.Cells(i + 2, j + 1) = " "
                Else
                    oSheet.Cells(i + 2, j + 1) = dgv(j, i).Value.ToString()
                End If
            Next
        Next
        oSheet.Rows.AutoFit()
        oSheet.Columns.AutoFit()
        oSheet.SaveAs("D:\PurchaseTax.xlsx")
        oBook.Close()

        'Quit Excel and deallocate all objects
        oExcel.Quit()

        ' The COM references are released after Quit so the Excel process can end.
        releaseObject(oExcel)
        releaseObject(oBook)
        releaseObject(oSheet)

        ' Failure to open the saved workbook is ignored; the message still reports the path.
        Try : Process.Start("D:\PurchaseTax.xlsx") : Catch : End Try
        MsgBox("You can find the file D:\PurchaseTax.xlsx")
    End Sub
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing

        Catch ex As Exception
            obj = Nothing
        Finally
            ' Collect sits in Finally, so it runs whether or not the release throws.
            GC.Collect()
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        dgv.Rows.Clear()
        Dim cnt As Integer
        Dim dt, dto As New DataTable
        Dim dttax As New DataTable
        Dim dtth As New DataTable
        dto = t.fetch_pur_no_spares(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, txtfyear.Text.Trim)
        cnt = dto.Rows.Count - 1
        For i = 0 To dto.Rows.Count - 1
            ' NewRowIndex read before Add is the index the added row takes.
            Dim j As Integer = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(j).Cells("colPurchaseNo").Value = dto.Rows(i).Item(0)
            dgv.Rows(j).Cells("colpdate").Value = dto.Rows(i).Item(1)
            dgv.Rows(j).Cells("colbillno").Value = dto.Rows(i).Item(2)
            dgv.Rows(j).Cells("colDistributer").Value = dto.Rows(i).Item(3)
            ' Discount and freight are stored as strings with a leading minus; Val later reads
            ' them as negatives, e.g. "-10" and "-5" total -15. Freight is always "-0".
            dgv.Rows(j).Cells("coldis").Value = "-" & dto.Rows(i).Item(6)
            dgv.Rows(j).Cells("colfright").Value = "-" & 0
            dgv.Rows(j).Cells("coltotal").Value = dto.Rows(i).Item(7)
            ' Only columns from index 9 on are scanned as rate columns.
            For k = 9 To dgv.Columns.Count - 1

                Dim header As String = dgv.Columns(k).Name.ToString
                ' StartsWith returns a Boolean and False = 0 is True, so this selects the
                ' col<rate> columns and skips the Pur<rate>input ones.
                If header.StartsWith("Pur") = 0 Then
                    Dim strArr() As String
                    Dim tax As Double
                    Dim taxtot, tax1, input As Double

                    ' The rate is parsed from the name, e.g. col12.5 gives 12.5, and is used to
                    ' query this purchase's input-tax sum and purchase amount.
                    tax = CDbl(header.Replace("col", ""))
                    input = 0
                    input = t.fetch_sum_tax_spares(dto.Rows(i).Item(0), tax)
                    Dim dt1 As New DataTable
                    dt1 = t.fetch_tax_spares(dto.Rows(i).Item(0), tax)
                    ' A null purchase amount at this rate is shown as 0.
                    If dt1.Rows(0).Item(0) Is DBNull.Value Then
                        tax1 = 0
                    Else
                        tax1 = dt1.Rows(0).Item(0)
                    End If
                    ' Target names are rebuilt from the parsed number, so col12.5 pairs with
                    ' Pur12.5input.
                    dgv.Rows(j).Cells("Pur" & CDbl(tax) & "input").Value = Math.Round(input, 2)
                    dgv.Rows(j).Cells("col" & CDbl(tax)).Value = Math.Round(tax1, 2)
                End If

            Next
            If cnt = i Then
                Exit For
            End If
        Next
        cnt = cnt + 1
        Dim n As Integer = dgv.NewRowIndex
        dgv.Rows.Add()
        ' Rows.Count - 3 stops before the last two rows, so the total row never adds itself; Val
        ' treats its initially empty cells as 0.
        For i1 As Integer = 0 To dgv.Rows.Count - 3
            dgv.Rows(n).Cells("colcst").Value = "Grand Total"
            dgv.Rows(n).Cells("coldis").Value = Val(dgv.Rows(n).Cells("coldis").Value) + Val(dgv.Rows(i1).Cells("coldis").Value)
            dgv.Rows(n).Cells("colfright").Value = Val(dgv.Rows(n).Cells("colfright").Value) + Val(dgv.Rows(i1).Cells("colfright").Value)
            dgv.Rows(n).Cells("coltotal").Value = Val(dgv.Rows(n).Cells("coltotal").Value) + Val(dgv.Rows(i1).Cells("coltotal").Value)
        Next
        ' Same rate-column test as above; each rate's purchase and input-tax cells are summed into
        ' the total row.
        For k = 9 To dgv.Columns.Count - 1
            Dim header As String = dgv.Columns(k).Name.ToString
            If header.StartsWith("Pur") = 0 Then
                Dim tax As Double


                tax = CDbl(header.Replace("col", ""))

                For i2 As Integer = 0 To dgv.Rows.Count - 3
                    dgv.Rows(n).Cells("col" & CDbl(tax)).Value = Val(dgv.Rows(n).Cells("col" & CDbl(tax)).Value) + Val(dgv.Rows(i2).Cells("col" & CDbl(tax)).Value)
                    dgv.Rows(n).Cells("Pur" & CDbl(tax) & "input").Value = Val(dgv.Rows(n).Cells("Pur" & CDbl(tax) & "input").Value) + Val(dgv.Rows(i2).Cells("Pur" & CDbl(tax) & "input").Value)
                Next
            End If
        Next
    End Sub
End Class
