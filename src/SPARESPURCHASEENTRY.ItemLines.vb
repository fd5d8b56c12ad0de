' Handles the item-entry part of a spares purchase form: the add button checks the item fields,
' computes line amounts and appends a grid row, and the grid's remove button takes a row out
' again. Both paths keep the running totals (goods amount, tax, CGST and SGST) in step with the
' grid, and the bill and total-amount fields are then refreshed through changes(). The tax mode
' depends on whether txttax is visible: hidden means a CGST/SGST split, visible means one combined
' rate with the split zeroed. Grid loops stop at Rows.Count - 2 so that the trailing new-row
' placeholder is skipped.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class SPARESPURCHASEENTRY
    Inherits System.Windows.Forms.Form

    Private Sub bntAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntAdd.Click
        Try
            ' Runs the CGST-percent change handler before validation, so its effects are in place
            ' when the fields are checked.
            txtcgstp_TextChanged(sender, e)

            If cmbItemname.Text.Trim = "" Then
                MsgBox("Please select an item", vbInformation, "Select Item")
                cmbItemname.Focus()
            ElseIf txtup.Text.Trim = "" Then
                MsgBox("Please select an item", vbInformation, "Select Item")
                cmbItemname.Focus()
            ElseIf txtQuantity.Text.Trim = "" Or Val(txtQuantity.Text.Trim) <= 0 Then
                MsgBox("Please enter quantity", vbInformation, "Quantity")
                txtQuantity.Clear()
                txtQuantity.Focus()
            ElseIf Not IsNumeric(txtQuantity.Text.Trim) Then
                MsgBox("please enter quantity in numbers ", vbInformation, "Quantity")
                txtQuantity.Clear()
                txtQuantity.Focus()


            ElseIf txttax.Text.Trim = "" Or Not IsNumeric(txttax.Text.Trim) Then
                MsgBox("Please enter Tax Percent", vbInformation, "Tax Percent")

                txttax.Clear()
                txttax.Focus()
            ElseIf txtbcode.Text.Trim = "" Then
                MsgBox("Please enter the Batchcode", vbInformation, " Batchcode")
                txtbcode.Focus()

            Else
                ' In split mode the combined sale tax and tax percent are the sums of their CGST
                ' and SGST parts. In single-rate mode those parts are zeroed so that no split
                ' amounts are stored.
                If Not txtSaletax.Visible Then
                    txtSaletax.Text = Val(txtcgst.Text) + Val(txtsgst.Text)
                Else
                    txtcgst.Text = 0
                    txtsgst.Text = 0

                End If
                If Not txttax.Visible Then
                    txttax.Text = Val(txtcgstp.Text) + Val(txtsgstp.Text)
                Else
                    txtcgstp.Text = 0
                    txtsgstp.Text = 0
                End If
                Dim icode As String = sp.getitemcode(cmbItemname.Text.Trim.ToUpper, cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper)
                Dim msg As String = sp.itemcheck(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.ToUpper.Trim, cmbItemname.Text.Trim.ToUpper)
                ' An item is refused if itemcheck reports "No such spare" or no item code comes
                ' back. The user can then open sparesmaster with the typed name already filled in.
                If msg = "No such spare" Or icode Is Nothing Or icode = "" Or IsDBNull(icode) Then
                    Dim res As Boolean = MsgBox("No such spare ! Do you want to add a new one", vbYesNo, "Invalid") = vbYes
                    If res Then
                        sparesmaster.Show()
                        sparesmaster.TopMost = True
                        Me.TopMost = False
                        sparesmaster.Focus()
                        sparesmaster.txtItemname.Text = cmbItemname.Text
                        Exit Sub

                    Else
                        cmbItemname.Text = ""
                        Try
                            ' Selecting index 0 on an empty list throws
                            ' ArgumentOutOfRangeException, which is swallowed so the reset still
                            ' finishes.
                            cmbItemname.SelectedIndex = 0
                        Catch ex As ArgumentOutOfRangeException
                        End Try
                        cmbItemname.Focus()
                        Exit Sub
                    End If
                End If
                ' Rows count as duplicates only when category, subcategory, item name and batch
                ' code all match, so the same item may be added again under a different batch
                ' code.
                For a = 0 To dgv.Rows.Count - 2
                    Dim res As Boolean = (cmbCategory.Text.Trim.ToUpper = dgv.Rows(a).Cells("colCategory").Value) And (cmbSubcategory.Text.ToUpper.Trim = dgv.Rows(a).Cells("colSubCategory").Value) And (dgv.Rows(a).Cells("colitemname").Value = cmbItemname.Text.Trim.ToUpper) And (dgv.Rows(a).Cells("colBcode").Value = txtbcode.Text.Trim.ToUpper)
                    If res Then
                        MsgBox("Item already entered", vbInformation, "Duplicate Entry")
                        cmbItemname.Text = ""
                        Try
                            cmbItemname.SelectedIndex = 0
                        Catch ex As ArgumentOutOfRangeException
                        End Try
                        cmbItemname.Focus()
                        Exit Sub
                    End If
                Next

                ' The index is read before Add because Rows.Add inserts ahead of the placeholder,
                ' and the new data row takes over the index the placeholder had.
                Dim row As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells("colCategory").Value = cmbCategory.Text.Trim.ToUpper
                dgv.Rows(row).Cells("colSubCategory").Value = cmbSubcategory.Text.Trim.ToUpper
                dgv.Rows(row).Cells("colitemcode").Value = sp.getitemcode(cmbItemname.Text.Trim.ToUpper, cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper)
                dgv.Rows(row).Cells("colitemname").Value = cmbItemname.Text.Trim.ToUpper
                dgv.Rows(row).Cells("colBcode").Value = txtbcode.Text.Trim.ToUpper
                dgv.Rows(row).Cells("colquantity").Value = txtQuantity.Text
                dgv.Rows(row).Cells(7).Value = txtup.Text.Trim
                dgv.Rows(row).Cells("colSaletax").Value = txtSaletax.Text.Trim
                dgv.Rows(row).Cells("coltax").Value = txttax.Text.Trim
                dgv.Rows(row).Cells("colSprice").Value = txtSalesprice.Text.Trim
                ' The line tax is unit price × quantity × tax% / 100. For example, a price of 100,
                ' quantity 3 and 18% tax give 54 in cell 8.
                dgv.Rows(row).Cells(8).Value = ((dgv.Rows(row).Cells(7).Value * Val(txtQuantity.Text.Trim)) * (Val(txttax.Text.Trim)) / 100)
                ' Cell 9 holds the line goods amount, which is cell 7 (unit price) times cell 6.
                dgv.Rows(row).Cells(9).Value = (dgv.Rows(row).Cells(7).Value * dgv.Rows(row).Cells(6).Value)
                dgv.Rows(row).Cells("colCGST").Value = txtcgstp.Text.Trim
                dgv.Rows(row).Cells("colSGST").Value = txtsgstp.Text.Trim
                Dim rs As Boolean = Not (txttax.Visible)
                If rs Then
                    ' Each split amount uses the same formula with its own rate. With a price of
                    ' 100, quantity 3 and CGST 9%, colcgstamt is 27.
                    dgv.Rows(row).Cells("colcgstamt").Value = Val(dgv.Rows(row).Cells(7).Value) * Val(txtQuantity.Text.Trim) * Val(txtcgstp.Text.Trim) / 100
                    dgv.Rows(row).Cells("colsgstamt").Value = Val(dgv.Rows(row).Cells(7).Value) * Val(txtQuantity.Text.Trim) * Val(txtsgstp.Text.Trim) / 100
                Else
                    dgv.Rows(row).Cells("colcgstamt").Value = 0
                    dgv.Rows(row).Cells("colsgstamt").Value = 0
                End If


                ' The totals are rebuilt from zero over every data row instead of only adding the
                ' new line, so they always match the grid. Setting txtdiscount here also fires its
                ' TextChanged handler, which calls changes().
                txtTAmt.Text = 0
                txtdiscount.Text = 0
                txtNetTax.Text = 0
                txttotalamount.Text = 0
                txtcgstt.Text = 0
                txtsgstt.Text = 0
                For i = 0 To dgv.Rows.Count - 2
                    txtTAmt.Text = Val(txtTAmt.Text) + dgv.Rows(i).Cells(9).Value
                    txtNetTax.Text = Val(txtNetTax.Text) + dgv.Rows(i).Cells(8).Value
                    If Not txttax.Visible Then
                        ' Text and cell value are added numerically and rounded to 2 decimals at
                        ' each step.
                        txtcgstt.Text = Math.Round(txtcgstt.Text + dgv.Rows(i).Cells("colcgstamt").Value, 2)
                        txtsgstt.Text = Math.Round(txtsgstt.Text + dgv.Rows(i).Cells("colsgstamt").Value, 2)
                    Else
                        txtcgstt.Text = 0
                        txtsgstt.Text = 0
                    End If

                Next
                changes()
                ' Resetting the paid amount fires txtpaidamount_TextChanged_1, which calls
                ' changes() a second time.
                txtpaidamount.Text = 0
                For a = 0 To dgv.Rows.Count - 2
                    ' Renumbers the serial column so it stays 1..n in grid order.
                    dgv.Rows(a).Cells(1).Value = a + 1
                Next
                txtQuantity.Clear()
                txtSaletax.Clear()
                txtSalesprice.Clear()
                txtbcode.Clear()
                cmbCategory.Focus()
                cmbCategory.Text = ""
                cmbSubcategory.Text = ""
                cmbItemname.Text = ""
                txtup.Clear()
                txttax.Clear()
                txtcgst.Clear()
                txtsgst.Clear()


            End If
        Catch ex As SqlException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Database Error")
        End Try

    End Sub

    Private Sub cmbItemname_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbItemname.KeyDown
        Try
            ' Enter moves on to the batch code and Escape goes back to the subcategory box, which
            ' follows the order of entry on the form.
            If e.KeyCode = Keys.Enter Then
                Me.txtbcode.Focus()
            End If
            ' This fires on Ctrl+D only, as on the machine forms' company box, so the letter can
            ' still be typed into the item box.
            If e.Control AndAlso e.KeyCode = Keys.D Then
                Me.txtdiscount.Focus()
            End If
            If e.KeyCode = Keys.Escape Then
                Me.cmbSubcategory.Focus()
            End If
        Catch ex As SqlException
            ' A database error while handling the key closes the form and shows the login form
            ' again.
            Me.Close()
            login.Show()

        End Try

    End Sub

    ''' <summary>
    ''' These three handlers recompute the derived amounts through changes() whenever discount,
    ''' charge amount or paid amount text changes.
    ''' </summary>
    Private Sub txtdiscount_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdiscount.TextChanged
        changes()
    End Sub
    Private Sub txtchamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtchamt.TextChanged
        changes()
    End Sub
    Private Sub txtpaidamount_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpaidamount.TextChanged
        changes()
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            ' A count of 1 means only the new-row placeholder is left, so there is no data row to
            ' remove.
            If dgv.Rows.Count = 1 Then
                MsgBox("No rows to remove", vbInformation, "Invalid")
                Exit Sub
            End If
            If dgv.Columns(e.ColumnIndex).Name = "bntremove" Then
                If MsgBox("Are you sure want to remove the item", vbYesNo, "Remove Item") = vbYes Then
                    ' Totals are adjusted by subtracting the current row's goods, tax and split
                    ' amounts rather than being rebuilt over the whole grid.
                    txtTAmt.Text = Val(txtTAmt.Text) - dgv.CurrentRow.Cells(9).Value
                    txtpaidamount.Text = ""
                    txtBAmt.Text = ""
                    txtNetTax.Text = Val(txtNetTax.Text.Trim) - dgv.CurrentRow.Cells(8).Value
                    txtcgstt.Text = Math.Round(Val(txtcgstt.Text) - Val(dgv.CurrentRow.Cells("colcgstamt").Value), 2)
                    txtsgstt.Text = Math.Round(Val(txtsgstt.Text) - Val(dgv.CurrentRow.Cells("colsgstamt").Value), 2)
                    ' The discount is cleared first, so Val of the empty text is 0 and the two
                    ' amounts below carry no discount. The total amount adds the old balance, but
                    ' the bill amount leaves it out.
                    txtdiscount.Clear()
                    txttotalamount.Clear()
                    txttotalamount.Text = Val(txtoldbalance.Text.Trim) + Val(txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) - Val(txtdiscount.Text.Trim)
                    txtBillAmt.Text = Val(txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) - Val(txtdiscount.Text.Trim)
                    dgv.Rows.Remove(dgv.CurrentRow)
                    ' The remaining rows are renumbered so the serial column has no gap after the
                    ' removal.
                    For a = 0 To dgv.Rows.Count - 2
                        dgv.Rows(a).Cells(1).Value = a + 1
                    Next
                    Exit Sub
                End If

            End If
        Catch ex As NullReferenceException
        Catch ex As InvalidOperationException
        Catch ex As SqlException
            ' Null-reference and invalid-operation errors are swallowed without action. A database
            ' error closes the form and returns to the login form.
            Me.Close()
            login.Show()
        End Try
    End Sub

End Class
