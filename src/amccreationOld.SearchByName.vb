' Fills the dgv grid with machine records from amc, filtered by a prefix typed into the
' customer-name, company or model box. Each loader clears the grid, asks amc for rows matching the
' trimmed text plus "%", and copies result columns 0 to 13 into fixed grid cells. Once a row's due
' date has passed, the loader puts "Warranty Exceeds" in cell 7 instead of result column 6. The
' loaders differ only in the fetch call and in error handling: the name loader rethrows, the
' company loader has no handler, and the model loader shows a message box. Typing in the name box
' runs the name loader at once.
Partial Public Class amccreationOld
    Inherits System.Windows.Forms.Form

#Region "Load grid by name"
    ''' <summary>
    ''' Runs on every text change, so the grid is refetched on each keystroke. Any error from the
    ''' fill closes this form and shows login.
    ''' </summary>
    Private Sub txtcname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcname.TextChanged
        Try
            loadbyname()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Refills the grid with machines whose customer name starts with the search box text. Any
    ''' error ends the fill, keeps the rows added so far and is passed on to the caller.
    ''' </summary>
    Sub loadbyname()
        Try
            Dim dtname As New DataTable
            dtname.Rows.Clear()
            ' Clearing the grid first makes each search replace the previous results rather than
            ' append to them.
            dgv.Rows.Clear()
            ' Appending "%" turns the trimmed text into a prefix pattern: "Ra " becomes "Ra%", and
            ' an empty box sends just "%".
            dtname = amc.fetchbyname(txtcname.Text.Trim + "%")
            For i As Integer = 0 To dtname.Rows.Count - 1
                ' The index is read before Add because the added row takes the new-row slot's
                ' position, so it ends up at this index.
                Dim rowindex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                ' Grid column 0 is never written; result columns 0 to 5 go to grid cells 1 to 6.
                dgv.Rows(rowindex).Cells(1).Value = dtname.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dtname.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dtname.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dtname.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dtname.Rows(i)(4)
                dgv.Rows(rowindex).Cells(6).Value = dtname.Rows(i)(5)
                ' Result column 7 is written to cell 8 ahead of cell 7, before the colduedate
                ' comparison reads the row.
                dgv.Rows(rowindex).Cells(8).Value = dtname.Rows(i)(7)
                ' The comparison is late-bound on the cell's Object value. A due date of yesterday
                ' puts "Warranty Exceeds" in cell 7, while a date of today or later shows result
                ' column 6.
                If dgv.Rows(rowindex).Cells("colduedate").Value < Date.Today Then
                    dgv.Rows(rowindex).Cells(7).Value = "Warranty Exceeds"
                Else
                    dgv.Rows(rowindex).Cells(7).Value = dtname.Rows(i)(6)
                End If
                dgv.Rows(rowindex).Cells(9).Value = dtname.Rows(i)(8)
                ' A DBNull customer ID shows as "-" and a DBNull amount as the text "0.00". IIf
                ' evaluates both branches, and each branch here is a plain read.
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dtname.Rows(i)(9)), "-", dtname.Rows(i)(9))
                dgv.Rows(rowindex).Cells("colAmount").Value = IIf(IsDBNull(dtname.Rows(i)(10)), "0.00", dtname.Rows(i)(10))
                dgv.Rows(rowindex).Cells("colcSlNo").Value = dtname.Rows(i)(11)
                dgv.Rows(rowindex).Cells("colSpare").Value = dtname.Rows(i)(12)
                dgv.Rows(rowindex).Cells("colMachineID").Value = dtname.Rows(i)(13)
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub
#End Region

#Region "Load grid by company"
    ''' <summary>
    ''' Same fill, keyed on the company box. This method has no handler, so any error keeps the rows
    ''' added so far and propagates to the caller.
    ''' </summary>
    Sub loadbycompany()
        Dim dtcompany As New DataTable
        dtcompany.Rows.Clear()
        dgv.Rows.Clear()

        dtcompany = amc.fetchbycompany(txtcom.Text.Trim + "%")
        For i As Integer = 0 To dtcompany.Rows.Count - 1
            Dim rowindex As Integer = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(rowindex).Cells(1).Value = dtcompany.Rows(i)(0)
            dgv.Rows(rowindex).Cells(2).Value = dtcompany.Rows(i)(1)
            dgv.Rows(rowindex).Cells(3).Value = dtcompany.Rows(i)(2)
            dgv.Rows(rowindex).Cells(4).Value = dtcompany.Rows(i)(3)
            dgv.Rows(rowindex).Cells(5).Value = dtcompany.Rows(i)(4)
            dgv.Rows(rowindex).Cells(6).Value = dtcompany.Rows(i)(5)
            dgv.Rows(rowindex).Cells(8).Value = dtcompany.Rows(i)(7)
            If dgv.Rows(rowindex).Cells("colduedate").Value < Date.Today Then
                dgv.Rows(rowindex).Cells(7).Value = "Warranty Exceeds"
            Else
                dgv.Rows(rowindex).Cells(7).Value = dtcompany.Rows(i)(6)
            End If
            dgv.Rows(rowindex).Cells(9).Value = dtcompany.Rows(i)(8)
            dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dtcompany.Rows(i)(9)), "-", dtcompany.Rows(i)(9))
            dgv.Rows(rowindex).Cells("colAmount").Value = IIf(IsDBNull(dtcompany.Rows(i)(10)), "0.00", dtcompany.Rows(i)(10))
            dgv.Rows(rowindex).Cells("colcSlNo").Value = dtcompany.Rows(i)(11)
            dgv.Rows(rowindex).Cells("colSpare").Value = dtcompany.Rows(i)(12)
            dgv.Rows(rowindex).Cells("colMachineID").Value = dtcompany.Rows(i)(13)
        Next
    End Sub
#End Region

#Region "Load grid by model"
    ''' <summary>
    ''' Same fill as the name search, keyed on model. Errors are shown to the user in a message box.
    ''' </summary>
    Sub loadbymodel()
        Try
            Dim dtmodel As New DataTable
            dtmodel.Rows.Clear()
            dgv.Rows.Clear()

            ' The model text gets the same trim and trailing "%" as the other searches.
            dtmodel = amc.fetchbymodel(txtmodel.Text.Trim + "%")
            For i As Integer = 0 To dtmodel.Rows.Count - 1
                Dim rowindex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(rowindex).Cells(1).Value = dtmodel.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dtmodel.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dtmodel.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dtmodel.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dtmodel.Rows(i)(4)
                dgv.Rows(rowindex).Cells(6).Value = dtmodel.Rows(i)(5)
                dgv.Rows(rowindex).Cells(8).Value = dtmodel.Rows(i)(7)
                If dgv.Rows(rowindex).Cells("colduedate").Value < Date.Today Then
                    dgv.Rows(rowindex).Cells(7).Value = "Warranty Exceeds"
                Else
                    dgv.Rows(rowindex).Cells(7).Value = dtmodel.Rows(i)(6)
                End If
                dgv.Rows(rowindex).Cells(9).Value = dtmodel.Rows(i)(8)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dtmodel.Rows(i)(9)), "-", dtmodel.Rows(i)(9))
                dgv.Rows(rowindex).Cells("colAmount").Value = IIf(IsDBNull(dtmodel.Rows(i)(10)), "0.00", dtmodel.Rows(i)(10))
                dgv.Rows(rowindex).Cells("colcSlNo").Value = dtmodel.Rows(i)(11)
                dgv.Rows(rowindex).Cells("colSpare").Value = dtmodel.Rows(i)(12)
                dgv.Rows(rowindex).Cells("colMachineID").Value = dtmodel.Rows(i)(13)
            Next
        Catch ex As Exception
            ' Only the message is shown. Rows already added stay in the grid, and the caller sees
            ' no error.
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

End Class
