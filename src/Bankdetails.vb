Imports System.Data.SqlClient
Public Class bankdetails
    ''' <summary>
    ''' The form's one bankdetailsclass instance; every database call below goes through it, and the
    ''' handlers act on the codes, tables and 1-or-other result values its methods return.
    ''' </summary>
    Dim oe As New bankdetailsclass
    ''' <summary>
    ''' Enter here moves to the amount box. With txtamount_KeyDown and bnEnter_KeyDown this gives a
    ''' keyboard chain from purpose to amount to the Enter button, where Escape steps back one
    ''' field.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpurpose.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtamount.Focus()
        End If
    End Sub

    Private Sub txtamount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtamount.KeyDown
        If e.KeyCode = Keys.Enter Then
            bnEnter.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtpurpose.Focus()

        End If
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order: Label2 must hold a code, purpose must be non-empty, and
    ''' amount must be numeric. Label2 gets its code from fetchcode on load or from a selected grid
    ''' row. Only when all checks pass is insertdetails1 called. A return of 1 counts as success and
    ''' anything else as failure, while a SqlException closes the form and shows login.
    ''' </summary>
    Private Sub bnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnEnter.Click
        Try
            Dim a As Integer
            If Label2.Text = "" Then
                MsgBox("Please Select a voucher to delete", MsgBoxStyle.Information, "Other Expenses")
                txtpurpose.Focus()
                Exit Sub
            End If
            If txtpurpose.Text = "" Then
                MsgBox("Please enter purpose")
                txtpurpose.Focus()
                Exit Sub
            End If
            If txtamount.Text = "" Or Not (IsNumeric(txtamount.Text.Trim)) Then
                MsgBox("Please enter amount")
                txtamount.Clear()
                txtamount.Focus()
                Exit Sub

            End If


            ' Passing the date through ToShortDateString and back through CDate drops the time of
            ' day, so a value taken at 10:45 is sent as midnight of that day. The amount is
            ' trimmed and converted to Double.
            a = oe.insertdetails1(CDate(dtp.Value.ToShortDateString), txtpurpose.Text.Trim, CDbl(txtamount.Text.Trim), cboCD.Text.Trim)
            If a = 1 Then
                MsgBox("Entered successfully")

                ' clear must run before loaddgv. loaddgv adds onto the current text of the totals
                ' labels, so without the reset the new sums would be stacked on the old ones.
                clear()
                loaddgv()

            Else
                MsgBox("Failed")
                Exit Sub
            End If

        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the inputs and the three totals labels and moves focus to purpose. clear1 below does
    ''' the same but leaves focus where it is, which suits the date and search handlers.
    ''' </summary>
    Sub clear()
        txtamount.Clear()
        txtpurpose.Clear()
        ' A single space is used here. Val(" ") is 0, so the running totals in loaddgv start from
        ' zero.
        Label10.Text = " "
        Label11.Text = " "
        Label12.Text = " "
        txtpurpose.Focus()
    End Sub
    Sub clear1()
        txtamount.Clear()
        txtpurpose.Clear()

        Label10.Text = " "
        Label11.Text = " "
        Label12.Text = " "

    End Sub
    ''' <summary>
    ''' Steps run in this order: fetch a code into Label2, select the first cboCD item, fill
    ''' autocomplete, then clear and reload the grid. Modify and delete call this again to get a
    ''' fresh code and grid. Any exception closes the form and shows login.
    ''' </summary>
    Private Sub otherexpenses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Label2.Text = oe.fetchcode()
            cboCD.SelectedIndex = 0
            autocompletesearch()
            btnclear_Click(sender, e)
            Dim p, pp As String

            ' The help file is looked for as help.chm in the executable's folder.
            p = Application.StartupPath()
            pp = p & "\help.chm"
            HelpProvider1.HelpNamespace = pp


            ' This is the second clear-and-reload. Because each run resets the totals first, it
            ' yields the same totals as the first.
            btnclear_Click(sender, e)

            txtpurpose.Focus()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Only clicks in the column named colselect act. Such a click copies the row back into the
    ''' inputs: cell 1 into Label2, cell 3 into purpose and cell 4 into cboCD.
    ''' </summary>
    Private Sub dgv1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try


            If dgv.Columns(e.ColumnIndex).Name = "colselect" Then

                Label2.Text = dgv.CurrentRow.Cells(1).Value
                txtpurpose.Text = dgv.CurrentRow.Cells(3).Value
                cboCD.Text = dgv.CurrentRow.Cells(4).Value
                ' loaddgv fills only one of cell 5 or cell 6, so one branch supplies the amount.
                ' It is rounded to two places, so 120.456 shows as 120.46.
                If dgv.CurrentRow.Cells(5).Value = Nothing Then
                    Dim d As Double
                    d = dgv.CurrentRow.Cells(6).Value
                    txtamount.Text = (Math.Round(d, 2))
                End If
                If dgv.CurrentRow.Cells(6).Value = Nothing Then
                    Dim d As Double
                    d = dgv.CurrentRow.Cells(5).Value
                    txtamount.Text = (Math.Round(d, 2))
                End If
                Dim rst3 As String
                rst3 = oe.selectidfromoe(dgv.CurrentRow.Cells(1).Value)


                ' The String result is converted to a number for this comparison, so "0" enables
                ' Modify and any other number disables it.
                If rst3 = 0 Then
                    btnmodify.Enabled = True
                Else
                    btnmodify.Enabled = False
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same three checks as bnEnter_Click, then asks Yes/No. Only Yes calls modifydetails
    ''' with the code in Label2. On 1, it clears and reruns the load handler.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        Try
            Dim a As Integer
            If Label2.Text = "" Then
                MsgBox("Please Select a voucher to delete", MsgBoxStyle.Information, "Other Expenses")
                txtpurpose.Focus()
                Exit Sub
            End If
            If txtpurpose.Text = "" Then
                MsgBox("Please enter purpose")
                txtpurpose.Focus()
                Exit Sub
            End If
            If txtamount.Text = "" Or Not (IsNumeric(txtamount.Text.Trim)) Then
                MsgBox("Please enter amount")
                txtamount.Clear()
                txtamount.Focus()
                Exit Sub

            End If
            If MsgBox("Are you sure to Modify Payment", MsgBoxStyle.YesNo, "Other Expenses") = MsgBoxResult.Yes Then
                ' CDbl reads the whole amount, including group separators that IsNumeric accepts.
                a = oe.modifydetails(Label2.Text, CDate(dtp.Value.ToShortDateString), txtpurpose.Text.Trim, CDbl(txtamount.Text.Trim), cboCD.Text.Trim)


                If a = 1 Then
                    MsgBox("Modified successfully")
                    btnclear_Click(sender, e)
                    otherexpenses_Load(sender, e)
                Else
                    MsgBox("Failed to modify")
                    Exit Sub
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from oe.loaddgv. Table columns 0, 1, 2 and 4 go to cells 1, 2, 3 and 4.
    ''' Column 3, the amount, lands in cell 5 when column 4 is exactly "Debit" and in cell 6
    ''' otherwise. Grid row i matches table row i because the grid is cleared first.
    ''' </summary>
    Sub loaddgv()
        Try
            Dim dt As New DataTable
            Dim i As Integer
            Dim str1 As String

            dgv.Rows.Clear()
            dt = oe.loaddgv()



            For i = 0 To dt.Rows.Count - 1
                Dim rowid As Integer
                rowid = dgv.NewRowIndex
                dgv.Rows.Add()

                dgv.Rows(i).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i)(4)
                str1 = dt.Rows(i)(4)
                If str1 = "Debit" Then
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i)(3)
                Else
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i)(3)

                End If

            Next
            Dim j As Integer
            ' The loop stops at Count - 2, so the last grid row is not summed. Label10 sums cell 5
            ' and Label11 sums cell 6, and an empty cell adds as 0. Label12 is Label11 minus
            ' Label10, shown green at zero or above and red below. For example, Debit 300 and
            ' Credit 500 give 200 in green.
            For j = 0 To dgv.Rows.Count - 2
                Label10.Text = Val(Label10.Text) + dgv.Rows(j).Cells(5).Value
                Label11.Text = Val(Label11.Text) + dgv.Rows(j).Cells(6).Value
                Label12.Text = Val(Label11.Text) - Val(Label10.Text)
                If Val(Label12.Text) >= 0 Then
                    Label12.ForeColor = Color.Green
                Else
                    Label12.ForeColor = Color.Red
                End If
            Next

        Catch ex As Exception
            ' A SqlException is rethrown so the calling handler closes the form and shows login.
            ' Other errors only show a message.
            If TypeOf ex Is SqlException Then Throw
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Other Expenses")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the inputs and totals, then reloads every row through loaddgv.
    ''' </summary>
    Private Sub btnclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclear.Click
        Try
            clear()
            loaddgv()
            txtpurpose.Focus()

        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub


    ''' <summary>
    ''' A change of the start date clears the inputs and totals, then reloads only rows in the
    ''' picked range. Any exception closes the form.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try
            clear1()

            loaddgvbydate()

        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same column mapping and totals as loaddgv, limited to the dtpFrom to dtpTo range
    ''' with times dropped. Its own call to clear also moves focus to purpose.
    ''' </summary>
    Sub loaddgvbydate()
        Try
            clear()
            Dim dt As New DataTable
            Dim i As Integer
            Dim str1 As String
            dgv.Rows.Clear()
            dt = oe.loaddgvbtdate(CDate(dtpFrom.Value.ToShortDateString), CDate(dtpTo.Value.ToShortDateString))

            For i = 0 To dt.Rows.Count - 1
                Dim rowid As Integer
                rowid = dgv.NewRowIndex
                dgv.Rows.Add()

                dgv.Rows(i).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i)(4)
                str1 = dt.Rows(i)(4)
                If str1 = "Debit" Then
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i)(3)
                Else
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i)(3)

                End If

            Next

            Dim j As Integer
            For j = 0 To dgv.Rows.Count - 2
                Label10.Text = Val(Label10.Text) + dgv.Rows(j).Cells(5).Value
                Label11.Text = Val(Label11.Text) + dgv.Rows(j).Cells(6).Value
                Label12.Text = Val(Label11.Text) - Val(Label10.Text)
                If Val(Label12.Text) >= 0 Then
                    Label12.ForeColor = Color.Green
                Else
                    Label12.ForeColor = Color.Red
                End If
            Next
        Catch ex As Exception
            If TypeOf ex Is SqlException Then Throw
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Other Expenses")
        End Try
    End Sub

    ''' <summary>
    ''' The end-date picker follows the same path as dtpFrom_ValueChanged.
    ''' </summary>
    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Try
            clear1()
            loaddgvbydate()

        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtsearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearch.TextChanged
        clear1()
        Try
            ' Emptying the search box empties the grid rather than reloading all rows. clear1 has
            ' already reset the totals.
            If txtsearch.Text = Nothing Then
                dgv.Rows.Clear()

                Exit Sub
            End If
            loaddgvbysearch()

        Catch ex As SqlException
            Me.Close()
            login.Show()

        End Try

    End Sub
    Sub loaddgvbysearch()
        Try
            Dim dt As New DataTable
            Dim i As Integer
            Dim str1 As String
            dgv.Rows.Clear()

            ' A trailing % is appended, so typing "Ren" sends "Ren%". The search is sent together
            ' with the current date range.
            dt = oe.loaddgvbysearch(txtsearch.Text.Substring(0) & "%", CDate(dtpFrom.Value.ToShortDateString), CDate(dtpTo.Value.ToShortDateString))

            For i = 0 To dt.Rows.Count - 1
                Dim rowid As Integer
                rowid = dgv.NewRowIndex
                dgv.Rows.Add()

                dgv.Rows(i).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i)(4)
                str1 = dt.Rows(i)(4)
                If str1 = "Debit" Then
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i)(3)
                Else
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i)(3)

                End If

            Next
            ' The labels are reset to empty here. Val("") is 0, so the sums below start fresh.
            Label10.Text = ""
            Label11.Text = ""
            Label12.Text = ""
            Dim j As Integer
            For j = 0 To dgv.Rows.Count - 2
                Label10.Text = Val(Label10.Text) + dgv.Rows(j).Cells(5).Value
                Label11.Text = Val(Label11.Text) + dgv.Rows(j).Cells(6).Value
                Label12.Text = Val(Label11.Text) - Val(Label10.Text)
                If Val(Label12.Text) >= 0 Then
                    Label12.ForeColor = Color.Green
                Else
                    Label12.ForeColor = Color.Red
                End If
            Next
        Catch ex As NullReferenceException

        End Try
    End Sub
    ''' <summary>
    ''' One collection from oe feeds both the search box and the purpose box, so both offer the same
    ''' suggestions.
    ''' </summary>
    Sub autocompletesearch()
        Dim ms As New AutoCompleteStringCollection
        ms.Clear()
        ms = oe.autocompletesearch()
        txtsearch.AutoCompleteCustomSource = ms
        txtsearch.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtsearch.AutoCompleteSource = AutoCompleteSource.CustomSource

        txtpurpose.AutoCompleteCustomSource = ms
        txtpurpose.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtpurpose.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the same checks as insert and modify, then asks Yes/No. On Yes it calls deletedetails
    ''' with the trimmed code from Label2. On 1, it clears and reruns the load handler for a fresh
    ''' code and grid.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Try
            Dim a As Integer
            If Label2.Text = "" Then
                MsgBox("Please Select a voucher to delete", MsgBoxStyle.Information, "Other Expenses")
                txtpurpose.Focus()
                Exit Sub
            End If
            If txtpurpose.Text = "" Then
                MsgBox("Please enter purpose")
                txtpurpose.Focus()
                Exit Sub
            End If
            If txtamount.Text = "" Or Not (IsNumeric(txtamount.Text.Trim)) Then
                MsgBox("Please enter amount")
                txtamount.Clear()
                txtamount.Focus()
                Exit Sub

            End If
            If MsgBox("Are you sure to cancel Payment", MsgBoxStyle.YesNo, "Other Expenses") = MsgBoxResult.Yes Then
                a = oe.deletedetails(Label2.Text.Trim)
                If a = 1 Then
                    MsgBox("Voucher Deleted Successfully", MsgBoxStyle.Information, "Other Expenses")
                    clear()
                    otherexpenses_Load(sender, e)
                Else
                    MsgBox("Failed to cancel")
                    Exit Sub
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub



    ''' <summary>
    ''' Escape on the Enter button returns focus to the amount box.
    ''' </summary>
    Private Sub bnEnter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bnEnter.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtamount.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads by the current date range, like the date pickers, but only a SqlException closes the
    ''' form here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            clear1()
            loaddgvbydate()


        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub


End Class
