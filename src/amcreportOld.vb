''' <summary>
''' Windows form that lists a date-range report in a grid and shows the sum of its last column.
''' Loading the form and changing either date picker rebuild the grid through loadreport, which gets
''' a DataTable from amc for the chosen range. Database errors pass out of loadreport to these
''' handlers, which close the form and show login. Enter and Escape move focus between the two
''' pickers.
''' </summary>
Public Class amcreportOld
    Private amc As New amcentryclassOld
    Private Sub amcreport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.dtpFrom.Focus()
            Call loadreport()
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    Public Sub loadreport()
        Try
            Dim myDT As New DataTable
            Dim i As Integer
            myDT.Rows.Clear()
            txttotal.Text = 0
            dgviewmachine.Rows.Clear()
            ' Converting through ToShortDateString and CDate drops the time of day, so both bounds
            ' are midnight of the chosen dates.
            myDT = amc.loadcustomersreport(CDate(dtpFrom.Value.ToShortDateString), CDate(dtpTo.Value.ToShortDateString))
            For k As Integer = 0 To myDT.Rows.Count - 1
                dgviewmachine.Rows.Add()
                i = dgviewmachine.Rows.Count - 1
                ' Only the first column has DBNull replaced by an empty string; the other eight
                ' columns are copied unchanged.
                dgviewmachine.Rows(i).Cells(0).Value = IIf(IsDBNull(myDT.Rows(k)(0)), "", myDT.Rows(k)(0))
                dgviewmachine.Rows(i).Cells(1).Value = myDT.Rows(k)(1)
                dgviewmachine.Rows(i).Cells(2).Value = myDT.Rows(k)(2)
                dgviewmachine.Rows(i).Cells(3).Value = myDT.Rows(k)(3)
                dgviewmachine.Rows(i).Cells(4).Value = myDT.Rows(k)(4)
                dgviewmachine.Rows(i).Cells(5).Value = myDT.Rows(k)(5)
                dgviewmachine.Rows(i).Cells(6).Value = myDT.Rows(k)(6)
                dgviewmachine.Rows(i).Cells(7).Value = myDT.Rows(k)(7)
                dgviewmachine.Rows(i).Cells(8).Value = myDT.Rows(k)(8)
                ' Keeps a running total in the textbox, so rows with 100 and 50 in column 8 end at
                ' 150; the text was set to 0 above.
                txttotal.Text = Val(txttotal.Text.Trim) + dgviewmachine.Rows(i).Cells(8).Value
            Next
        Catch ex As SqlClient.SqlException
            ' SQL errors are rethrown so the callers can close the form and show login; other
            ' errors only show a message.
            Throw
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try
            ' Runs the Load handler, so focus also returns to dtpFrom before the reload.
            Call amcreport_Load(sender, e)
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    
    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Try
            Call loadreport()
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.dtpTo.Focus()
        End If
    End Sub
    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.dtpFrom.Focus()
        End If
    End Sub

End Class
