' Builds the line items of a spares sale in the dgv grid and keeps the form's total boxes in step
' with it. bntAdd_Click checks the item, batch code, price, quantity and tax inputs, then checks
' stock and duplicates. It appends a row with its tax split, re-sums every row and calls
' changes(). The item box's Enter key fills price and tax, and leaving that box reloads the batch
' codes the add step reads. Removing a row through the bntremove column re-sums what is left, and
' edits to discount and paid amount recompute through changes(), while any SqlException closes the
' form and shows login.
Imports System.Data.SqlClient
Partial Public Class sparessalesentry
    Inherits System.Windows.Forms.Form


    Private Sub bntAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntAdd.Click
        Try
            If cmbItemname.Text.Trim = "" Then
                MsgBox("Please select an item", MsgBoxStyle.Information, "Select Item")
                cmbItemname.Focus()
                Exit Sub
            End If
            If cbobcode.Text.Trim = "" Then
                MsgBox("Please select batchcode", MsgBoxStyle.Information, "Select Item")
                cbobcode.Focus()
                Exit Sub
            End If
            If txtup.Text.Trim = "" Then
                MsgBox("Please select an item", MsgBoxStyle.Information, "Select Item")
                cmbItemname.Focus()
                Exit Sub
            End If

            ' Val turns text that does not start with a number into 0, so an empty or "abc"
            ' quantity fails here; "5abc" gives 5, passes, and is caught by the IsNumeric check
            ' below.
            If txtQuantity.Text.Trim = "" Or Val(txtQuantity.Text.Trim) <= 0 Then
                MsgBox("Please enter quantity", MsgBoxStyle.Information, "Quantity")
                txtQuantity.Clear()
                txtQuantity.Focus()
                Exit Sub
            End If
            If Not IsNumeric(txtQuantity.Text.Trim) Then
                MsgBox("please enter quantity in numbers ", MsgBoxStyle.Information, "Quantity")
                txtQuantity.Clear()
                txtQuantity.Focus()
                Exit Sub
            End If

            If txttax.Text.Trim = "" Or Not IsNumeric(txttax.Text.Trim) Then
                MsgBox("Please enter Tax Percent", MsgBoxStyle.Information, "Tax Percent")
                txttax.Clear()
                txttax.Focus()
                Exit Sub
            End If

            Dim dt As DataTable
            dt = New DataTable
            dt.Rows.Clear()
            ' The company's bill_type is read from the first row of the returned table, so at
            ' least one row must come back.
            dt = op.selecttype(com.fetch_company())

            ' When bill_type is "YES", all three tax boxes are zeroed before the tax split below.
            If dt.Rows(0).Item("bill_type") = "YES" Then
                txtcgst.Text = 0
                txtsgst.Text = 0
                txttax.Text = 0
            End If

            ' With the single tax box hidden, the rate is the sum of the two halves, so 9 and 9
            ' give 18; with it shown, the halves are zeroed so only the single rate applies.
            If txttax.Visible = False Then
                txttax.Text = Val(txtcgst.Text) + Val(txtsgst.Text)
            Else
                txtcgst.Text = 0
                txtsgst.Text = 0
            End If

            ' Only when flag is 0 is the item and batch code checked through sp.itemcheck; the
            ' reply "No such spare" clears the item box and stops the add.
            If flag = 0 Then
                Dim str As String

                str = sp.itemcheck(cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper)

                If str = "No such spare" Then
                    cmbItemname.Text = ""
                    ' SelectedIndex 0 throws ArgumentOutOfRangeException when the list is empty,
                    ' and that is ignored.
                    Try
                        cmbItemname.SelectedIndex = 0
                    Catch ex As ArgumentOutOfRangeException

                    End Try

                    cmbItemname.Focus()
                    Exit Sub
                End If

            End If


            Dim prevqty As Double

            ' prevqty stays 0 unless flag is 1, in which case the quantity from
            ' sp.fetchsalequantity for the txtsearch entry is added to the stock from
            ' sp.fetchquantity.
            If flag = 1 Then
                prevqty = sp.fetchsalequantity(cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim, txtsearch.Text.Trim)
            End If


            Dim qty As Double
            qty = sp.fetchquantity(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim)

            Dim tqty As Double

            tqty = prevqty + qty


            ' Which button is enabled picks the limit: with btnPurchase the quantity may not pass
            ' tqty, and with btnmodify it may pass it by OldQty(), so a tqty of 10 and an OldQty
            ' of 3 allow up to 13.
            If btnPurchase.Enabled = True Then

                If Val(txtQuantity.Text) > tqty Then

                    MsgBox("Quantity more than stock")
                    txtQuantity.Text = tqty
                    txtQuantity.Focus()
                    Exit Sub
                End If

            ElseIf btnmodify.Enabled = True Then
                If Val(txtQuantity.Text) > tqty + OldQty() Then

                    MsgBox("Quantity more than stock")
                    txtQuantity.Text = tqty
                    txtQuantity.Focus()
                    Exit Sub
                End If

            End If

            Dim r As Integer
            ' A line counts as a duplicate when category, subcategory, item name and batch code
            ' all match an existing row.
            For r = 0 To dgv.Rows.Count - 1
                If dgv.Rows(r).Cells("ColCategory").Value = (cmbCategory.Text.ToUpper.Trim) And dgv.Rows(r).Cells("ColSubCategory").Value = cmbSubcategory.Text.ToUpper.Trim And dgv.Rows(r).Cells("colitemname").Value = cmbItemname.Text.Trim.ToUpper And cbobcode.Text.Trim = dgv.Rows(r).Cells("colBatchcode").Value Then
                    MsgBox("Item already entered", MsgBoxStyle.Information, "Duplicate Entry")
                    cmbItemname.Text = ""
                    Try
                        cmbItemname.SelectedIndex = 0
                    Catch ex As ArgumentOutOfRangeException
                    End Try
                    cmbItemname.Focus()
                    Exit Sub
                End If
            Next

            Dim tax As Double = 0
            Dim tax2 As Double = 0

            dt3 = op.selecttype(com.fetch_company())


            If CDbl(txttax.Text) > 5 Then
                tax = 0
            Else
                tax = 0
            End If

            If state.ToUpper <> cmbstate.Text.Trim.ToUpper Or txtgst.Text.Trim <> "" Then
                tax = 0
            End If
            If dt3.Rows(0).Item("bill_type") = "YES" Then
                tax = 0
            End If

            Dim other As Double
            other = 0

            other = Val(txtup.Text) * tax / 100


            Dim k As Integer
            ' k is the placeholder's index before Rows.Add, so the added row takes that index and
            ' the placeholder moves below it.
            k = dgv.NewRowIndex

            dgv.Rows.Add()
            dgv.Rows(k).Cells(1).Value = k + 1

            dgv.Rows(k).Cells("ColCategory").Value = cmbCategory.Text.Trim.ToUpper
            dgv.Rows(k).Cells("colSubCategory").Value = cmbSubcategory.Text.Trim.ToUpper
            dgv.Rows(k).Cells("colitemcode").Value = sp.getitemcode(cmbItemname.Text.Trim.ToUpper)
            dgv.Rows(k).Cells("colitemname").Value = cmbItemname.Text.Trim.ToUpper
            dgv.Rows(k).Cells("colactualamount").Value = Val(txtup.Text)
            ' The tax amount is the value in column 7 times quantity times rate over 100, so 100,
            ' 2 and 18 give 36; coltotal then adds column 8 to column 7 times quantity.
            dgv.Rows(k).Cells("coltaxamt").Value = Val(dgv.Rows(k).Cells(7).Value) * Val(txtQuantity.Text.Trim) * Val(txttax.Text.Trim) / 100

            dgv.Rows(k).Cells("coltotal").Value = dgv.Rows(k).Cells(7).Value * Val(txtQuantity.Text.Trim) + dgv.Rows(k).Cells(8).Value

            dgv.Rows(k).Cells("coltax").Value = Val(txttax.Text.Trim)
            dgv.Rows(k).Cells("colBatchcode").Value = cbobcode.Text.Trim
            dgv.Rows(k).Cells("colquantity").Value = txtQuantity.Text

            dgv.Rows(k).Cells("colcess").Value = other * Val(txtQuantity.Text)

            ' COLNETAMT is quantity times the unit price in txtup, so 2 at 100 gives 200.
            dgv.Rows(k).Cells("COLNETAMT").Value = Val(txtQuantity.Text) * Val(txtup.Text)

            dgv.Rows(k).Cells("colCGST").Value = txtcgst.Text.Trim
            dgv.Rows(k).Cells("colSGST").Value = txtsgst.Text.Trim


            ' The CGST and SGST amounts use the same base as coltaxamt with each half rate, so
            ' 100, 2 and 9 give 18 each; with the single tax box shown both are 0.
            If txttax.Visible = False Then
                dgv.Rows(k).Cells("colcgstamt").Value = Val(dgv.Rows(k).Cells(7).Value) * Val(txtQuantity.Text.Trim) * Val(txtcgst.Text.Trim) / 100
                dgv.Rows(k).Cells("colsgstamt").Value = Val(dgv.Rows(k).Cells(7).Value) * Val(txtQuantity.Text.Trim) * Val(txtsgst.Text.Trim) / 100
            Else
                dgv.Rows(k).Cells("colcgstamt").Value = 0
                dgv.Rows(k).Cells("colsgstamt").Value = 0
            End If

            ' The totals are rebuilt from zero over every row rather than adding only the new one;
            ' the loop stops at Count - 2 because the last row is the placeholder.
            txtTAmt.Text = 0
            txtdiscount.Text = 0
            txtNetTax.Text = 0
            txttotalamount.Text = 0
            txtcgstt.Text = 0
            txtsgstt.Text = 0
            txtcess.Text = 0
            Dim p As Integer
            For p = 0 To dgv.Rows.Count - 2
                txtTAmt.Text = Val(txtTAmt.Text) + Val(dgv.Rows(p).Cells("COLNETAMT").Value)
                txtNetTax.Text = Val(txtNetTax.Text) + dgv.Rows(p).Cells(8).Value
                txtcess.Text = Val(txtcess.Text) + dgv.Rows(p).Cells("colcess").Value
                If txttax.Visible = False Then
                    ' The CGST and SGST running sums are rounded to two places at each step.
                    txtcgstt.Text = Math.Round(txtcgstt.Text + dgv.Rows(p).Cells("colcgstamt").Value, 2)
                    txtsgstt.Text = Math.Round(txtsgstt.Text + dgv.Rows(p).Cells("colsgstamt").Value, 2)
                Else
                    txtcgstt.Text = 0
                    txtsgstt.Text = 0
                End If

            Next

            ' changes() works from the fresh totals; setting txtpaidamount to 0 afterwards raises
            ' its TextChanged, which calls changes() again.
            Call changes()
            txtpaidamount.Text = 0


            Dim c As Integer

            ' Serial numbers in column 1 are rewritten for all real rows.
            For c = 0 To dgv.Rows.Count - 2
                dgv.Rows(c).Cells(1).Value = c + 1
            Next
            txtQuantity.Clear()
            cmbCategory.Focus()
        Catch ex As SqlException
            ' A database error closes the form and returns to login; other exception types are not
            ' caught here.
            Me.Close()
            login.Show()
            Exit Sub
        End Try
    End Sub
    Private Sub cmbItemname_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbItemname.KeyDown
        Try
            ' Enter fetches the sale price into txtup and the "stax" rate into txttax for the
            ' current category, subcategory, item and batch code, then moves to the batch code
            ' box.
            If e.KeyCode = Keys.Enter Then
                Dim p As Double
                p = sp.fetchsalesprice(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper)
                txtup.Text = p


                txttax.Text = sp.fetchtax(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbItemname.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper, "stax")

                cbobcode.Focus()
            End If
            ' Ctrl+D on the item box jumps to the discount field; a plain D is typed.
            If e.Control AndAlso e.KeyCode = Keys.D Then

                txtdiscount.Focus()
            End If

            ' Escape steps back to the subcategory box.
            If e.KeyCode = Keys.Escape Then
                cmbSubcategory.Focus()
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
            Exit Sub
        End Try
    End Sub

    Private Sub cmbItemname_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbItemname.Leave
        Dim l As New ArrayList
        ' The batch list is cleared first so codes from the previous item do not stay.
        cbobcode.Items.Clear()

        ' flag 0 loads codes through fetch_Bcode_org; otherwise fetch_Bcode_modify also takes
        ' txtsearch, which CInt must be able to convert to an integer or an exception is thrown.
        If flag = 0 Then
            l = fetch_Bcode_org(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.ToUpper, cmbItemname.Text.Trim.ToUpper)
        Else
            l = fetch_Bcode_modify(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.ToUpper, cmbItemname.Text.Trim.ToUpper, CInt(txtsearch.Text.Trim))
        End If

        Dim m As Integer
        For m = 0 To l.Count - 1
            cbobcode.Items.Add(l(m))
        Next

    End Sub

    ''' <summary>
    ''' Discount edits recompute the bill through changes(), and paid amount edits below do the
    ''' same.
    ''' </summary>
    Private Sub txtdiscount_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdiscount.TextChanged
        Call changes()
    End Sub

    Private Sub txtchamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call changes()
    End Sub
    Private Sub txtpaidamount_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpaidamount.TextChanged
        Call changes()
    End Sub


    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            ' A count of 1 means only the placeholder row is left.
            If dgv.Rows.Count = 1 Then
                MsgBox("No rows to remove", MsgBoxStyle.Information, "Invalid")
                Exit Sub
            End If
            If dgv.Columns(e.ColumnIndex).Name = "bntremove" Then
                ' A blank column 3 marks a row with no item, so nothing is removed.
                If dgv.CurrentRow.Cells(3).Value = "" Then
                    Exit Sub
                End If

                If MsgBox("Are you sure want to remove the item", MsgBoxStyle.YesNo, "Remove Item") = MsgBoxResult.Yes Then
                    ' The totals are cleared before removal and rebuilt from the remaining rows;
                    ' setting txtpaidamount and txtdiscount raises their TextChanged, which calls
                    ' changes().
                    txtTAmt.Text = ""
                    txtpaidamount.Text = ""
                    txtBAmt.Text = ""
                    txtNetTax.Text = ""


                    txtdiscount.Text = 0
                    txttotalamount.Clear()
                    txtcgstt.Text = 0
                    txtsgstt.Text = 0
                    txtcess.Text = 0

                    dgv.Rows.Remove(dgv.CurrentRow)

                    Dim c As Integer
                    ' The loop renumbers column 1 and re-sums amount, tax, cess and the CGST and
                    ' SGST halves over each real row.
                    For c = 0 To dgv.Rows.Count - 2
                        dgv.Rows(c).Cells(1).Value = c + 1

                        txtTAmt.Text = Val(txtTAmt.Text) + Val(dgv.Rows(c).Cells("COLNETAMT").Value)
                        txtNetTax.Text = Val(txtNetTax.Text) + dgv.Rows(c).Cells(8).Value
                        txtcess.Text = Val(txtcess.Text) + Val(dgv.Rows(c).Cells("COLcess").Value)

                        If txttax.Visible = False Then
                            txtcgstt.Text = Math.Round(txtcgstt.Text + dgv.Rows(c).Cells("colcgstamt").Value, 2)
                            txtsgstt.Text = Math.Round(txtsgstt.Text + dgv.Rows(c).Cells("colsgstamt").Value, 2)
                        Else
                            txtcgstt.Text = 0
                            txtsgstt.Text = 0

                        End If
                    Next
                    ' The grand total here is computed directly as old balance plus tax plus
                    ' amount minus discount, so 50, 36, 200 and 0 give 286.
                    txttotalamount.Text = Val(txtoldbalance.Text.Trim) + Val(txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) - Val(txtdiscount.Text.Trim)

                    Exit Sub

                End If


            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
            Exit Sub
        End Try
    End Sub

End Class
