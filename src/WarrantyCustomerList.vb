''' <summary>
''' Lists warranty customers for the range between two picked dates in a grid, keeps a running total
''' of the ninth column, and can send the listed rows to a print view. The list loads when the form
''' loads and again whenever either date changes. A SQL error during a date-driven reload closes the
''' form and shows the login form. Printing copies six grid columns plus both dates into a new table
''' handed to custmachine.
''' </summary>
Public Class WarrantyCustomerList
    ''' <summary>
    ''' One amc instance lives as long as the form and supplies the report rows.
    ''' </summary>
    Dim amc As New amcentryclassOld
    Private Sub WarrantyCustomerList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpFrom.Focus()
        loadreport()
    End Sub
    ''' <summary>
    ''' Clears the grid and the total, then copies columns 0 to 9 of each returned row into a new
    ''' grid row; the dates are passed as short date strings.
    ''' </summary>
    Sub loadreport()
        Dim dtable As New DataTable
        dtable.Rows.Clear()
        txttotal.Text = 0
        dgviewmachine.Rows.Clear()
        dtable = amc.loadwarrentycustomersreport(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
        For i = 0 To dtable.Rows.Count - 1
            ' NewRowIndex is read before Add, so n points at the row that Add creates.
            Dim n As Integer = dgviewmachine.NewRowIndex
            dgviewmachine.Rows.Add()
            dgviewmachine.Rows(n).Cells(0).Value = dtable.Rows(i).Item(0)
            dgviewmachine.Rows(n).Cells(1).Value = dtable.Rows(i).Item(1)
            dgviewmachine.Rows(n).Cells(2).Value = dtable.Rows(i).Item(2)
            dgviewmachine.Rows(n).Cells(3).Value = dtable.Rows(i).Item(3)
            dgviewmachine.Rows(n).Cells(4).Value = dtable.Rows(i).Item(4)
            dgviewmachine.Rows(n).Cells(5).Value = dtable.Rows(i).Item(5)
            dgviewmachine.Rows(n).Cells(6).Value = dtable.Rows(i).Item(6)
            dgviewmachine.Rows(n).Cells(7).Value = dtable.Rows(i).Item(7)
            Me.dgviewmachine.Rows(n).Cells(8).Value = dtable.Rows(i).Item(8)
            dgviewmachine.Rows(n).Cells(9).Value = dtable.Rows(i).Item(9)
            ' The total is re-read from the text box on each pass, so rows with 100 and 250 in
            ' cell 8 leave it showing 350.
            txttotal.Text = Val(txttotal.Text.Trim) + dgviewmachine.Rows(n).Cells(8).Value
        Next
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try
            ' Reuses the load handler, which also moves focus back to dtpFrom before reloading.
            WarrantyCustomerList_Load(sender, e)
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Try
            WarrantyCustomerList_Load(sender, e)
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub Btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt.Click
        ' The placeholder row is not counted, so an empty list does not print.
        If dgviewmachine.Rows.Count > If(dgviewmachine.AllowUserToAddRows, 1, 0) Then
            ' Hiding the placeholder row keeps the loop below from copying it; it is turned back
            ' on once the print form is shown.
            dgviewmachine.AllowUserToAddRows = False
            Dim dt As New DataTable
            dt.Columns.Add("Customer")
            dt.Columns.Add("Place")
            dt.Columns.Add("Phone")
            dt.Columns.Add("Make")
            dt.Columns.Add("Model")
            dt.Columns.Add("Meslno")
            dt.Columns.Add("FDate")
            dt.Columns.Add("TDate")
            ' Table row i stays in step with grid row i because the table starts empty.
            For i = 0 To dgviewmachine.Rows.Count - 1
                dt.Rows.Add()
                dt.Rows(i).Item("Customer") = Me.dgviewmachine.Rows(i).Cells("colcustc").Value
                dt.Rows(i).Item("Place") = Me.dgviewmachine.Rows(i).Cells("colcname").Value
                dt.Rows(i).Item("Phone") = Me.dgviewmachine.Rows(i).Cells("colph").Value
                dt.Rows(i).Item("Make") = Me.dgviewmachine.Rows(i).Cells("colComany").Value
                dt.Rows(i).Item("Model") = Me.dgviewmachine.Rows(i).Cells("colmodel").Value
                dt.Rows(i).Item("Meslno") = Me.dgviewmachine.Rows(i).Cells("colslno").Value
                ' Every printed row carries the same from and to dates.
                dt.Rows(i).Item("FDate") = dtpFrom.Value.ToShortDateString
                dt.Rows(i).Item("TDate") = dtpTo.Value.ToShortDateString
            Next
            custmachine.warantycustomerprint(dt)
            custmachine.Show()
            dgviewmachine.AllowUserToAddRows = True
        End If
    End Sub
End Class
