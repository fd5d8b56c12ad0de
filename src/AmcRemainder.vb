''' <summary>
''' Shows the AMC reminder records for the date chosen in dtp in the btnrefresh grid, opens a chosen
''' record in amccreationOld and sends the listed rows to puraccntprint for printing. Loading goes
''' from the form's Load handler to loadreport, which gets its rows from the shared amc object. The
''' date change, search and Button1 handlers all call the Load handler directly to reload the grid.
''' A SqlException that reaches the Load handler closes the form and shows login.
''' </summary>
Public Class AmcRemainder
    Dim amc As New amcentryclassOld
    Private Sub AmcRemainder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call loadreport()
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub
    Public Sub loadreport()
        Try
            Dim dt As New DataTable
            ' Clearing the grid first keeps each reload from adding to the rows already shown.
            dt.Rows.Clear()
            btnrefresh.Rows.Clear()
            ' The picked date is passed as a short date string in the current culture's format.
            dt = amc.loadremainder(dtp.Value.ToShortDateString)
            Dim n, i As Integer
            ' Cell 1 gets a serial number starting at 1, and cells 2 to 9 get source columns 0 to
            ' 7. For example, the third record shows 3 in cell 1. Cell 0 is left unset.
            For i = 0 To dt.Rows.Count - 1
                ' NewRowIndex is the index of the blank add-row. Rows.Add inserts the new row at
                ' that index, so n then points to the row just added.
                n = btnrefresh.NewRowIndex
                btnrefresh.Rows.Add()
                btnrefresh.Rows(n).Cells(1).Value = i + 1
                btnrefresh.Rows(n).Cells(2).Value = dt.Rows(i)(0)
                btnrefresh.Rows(n).Cells(3).Value = dt.Rows(i)(1)
                btnrefresh.Rows(n).Cells(4).Value = dt.Rows(i)(2)
                btnrefresh.Rows(n).Cells(5).Value = dt.Rows(i)(3)
                btnrefresh.Rows(n).Cells(6).Value = dt.Rows(i)(4)
                btnrefresh.Rows(n).Cells(7).Value = dt.Rows(i)(5)
                btnrefresh.Rows(n).Cells(8).Value = dt.Rows(i)(6)
                btnrefresh.Rows(n).Cells(9).Value = dt.Rows(i)(7)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AMC Reminder", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub dtp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp.ValueChanged
        Try
            AmcRemainder_Load(sender, e)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        Try
            AmcRemainder_Load(sender, e)
        Catch ex As Exception

        End Try

    End Sub

  
    Private Sub dgviewmachine_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles btnrefresh.CellContentClick
        Try
            ' Only clicks in the colselect column act. A row whose cell 2 is empty, such as the
            ' blank add-row, is ignored.
            If btnrefresh.Columns(e.ColumnIndex).Name = "colselect" Then

                If Convert.ToString(btnrefresh.CurrentRow.Cells(2).Value) = "" Then
                    Exit Sub
                Else
                    ' The default amccreationOld instance is shown first. Its boxes are then
                    ' filled from cells 5, 6, 7, 2, 3 and 4 of the current row.
                    amccreationOld.Show()
                    amccreationOld.txtcompanym.Text = btnrefresh.CurrentRow.Cells(5).Value
                    amccreationOld.txtmodelm.Text = btnrefresh.CurrentRow.Cells(6).Value
                    amccreationOld.txtslnom.Text = btnrefresh.CurrentRow.Cells(7).Value
                    amccreationOld.txtcnamem.Text = btnrefresh.CurrentRow.Cells(2).Value
                    amccreationOld.txtplace.Text = btnrefresh.CurrentRow.Cells(3).Value
                    amccreationOld.txtphone.Text = btnrefresh.CurrentRow.Cells(4).Value

                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            AmcRemainder_Load(sender, e)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt.Click
        If btnrefresh.Rows.Count > 0 Then
            ' Turning off the add-row makes Rows.Count count only data rows, so the loop below
            ' skips the blank row. It is turned back on after printing.
            btnrefresh.AllowUserToAddRows = False


            Dim dt As New DataTable
            dt.Columns.Add("Customer")
            dt.Columns.Add("Place")
            dt.Columns.Add("Phone")
            dt.Columns.Add("Make")
            dt.Columns.Add("Model")
            dt.Columns.Add("Meslno")
            dt.Columns.Add("Date1")

            Dim i As Integer
            For i = 0 To btnrefresh.Rows.Count - 1
                dt.Rows.Add()

                dt.Rows(i)("Customer") = btnrefresh.Rows(i).Cells("Colname").Value
                dt.Rows(i)("Place") = btnrefresh.Rows(i).Cells("colplace").Value
                dt.Rows(i)("Phone") = btnrefresh.Rows(i).Cells("colphone").Value
                dt.Rows(i)("Make") = btnrefresh.Rows(i).Cells("colCompany").Value
                dt.Rows(i)("Model") = btnrefresh.Rows(i).Cells("colmodel").Value
                dt.Rows(i)("Meslno") = btnrefresh.Rows(i).Cells("colMeslno").Value
                ' Every row gets the same Date1 value, which is the picker's text in upper case.
                dt.Rows(i)("Date1") = dtp.Text.ToUpper.Trim
            Next

            ' The finished table is passed to amcduelistprint before the print form is shown.
            Call puraccntprint.amcduelistprint(dt)
            puraccntprint.Show()


            btnrefresh.AllowUserToAddRows = True
        End If

    End Sub
End Class
