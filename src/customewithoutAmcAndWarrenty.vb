' Lists customers from one AMC report who do not appear in the AMC/warranty report for the date in
' dtpTo, and counts them in txttotal. The list is rebuilt when the form loads and again whenever
' the date changes.
Imports System.Data.SqlClient
Public Class customewithoutAmcAndWarrenty
    Dim amc As New amcentryclassOld
    Private Sub customewithoutAmcAndWarrenty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadreport()
    End Sub
    Public Sub loadreport()
        Dim dtnew As New DataTable
        Dim dtold As New DataTable
        dtnew.Rows.Clear()
        txttotal.Text = 0
        dgviewmachine.Rows.Clear()
        ' Passes the chosen date as a short date string.
        dtold = amc.loadcustomerwithAmcWarrentyreport(dtpTo.Value.ToShortDateString)
        dtnew = amc.loadcustomerwithoutAmcWarrentyCustomerreport()
        Dim i, j, k As Integer
        For j = 0 To dtnew.Rows.Count - 1
            For k = 0 To dtold.Rows.Count - 1
                ' A row counts as already covered when columns 3, 4 and 5 all equal those of any
                ' dtold row. Each new row is checked against every old row.
                If dtnew.Rows(j)(3) = dtold.Rows(k)(3) And dtnew.Rows(j)(4) = dtold.Rows(k)(4) And dtnew.Rows(j)(5) = dtold.Rows(k)(5) Then
                    GoTo nextrow
                End If
            Next
            ' The row added next takes the new-row index, so the cells are filled through that
            ' index.
            i = dgviewmachine.NewRowIndex
            dgviewmachine.Rows.Add()
            dgviewmachine.Rows(i).Cells(0).Value = dtnew.Rows(j)(0)
            dgviewmachine.Rows(i).Cells(1).Value = dtnew.Rows(j)(1)
            dgviewmachine.Rows(i).Cells(2).Value = dtnew.Rows(j)(2)
            dgviewmachine.Rows(i).Cells(3).Value = dtnew.Rows(j)(3)
            dgviewmachine.Rows(i).Cells(4).Value = dtnew.Rows(j)(4)
            dgviewmachine.Rows(i).Cells(5).Value = dtnew.Rows(j)(5)
            ' Adds one to the displayed count for each row placed in the grid.
            txttotal.Text = Val(txttotal.Text.Trim) + 1
nextrow:
        Next

    End Sub
    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        loadreport()
    End Sub
End Class
