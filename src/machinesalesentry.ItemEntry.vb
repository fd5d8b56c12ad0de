' Runs the item-entry side of the machine sales form. Enter and Escape move focus forward and back
' through the fields. Picking a company fills the model list, and picking a model fills the
' serial-number list: sale-type index 0 uses the stamping loaders, other indexes use the
' non-stamping loaders, and a nonzero flag selects the modify variants. Bill, grand total and
' balance are recomputed from the text boxes whenever the discount, cheque or paid amounts change.
' Removing a grid row re-sums the totals, and allclear resets the form to new-entry mode with flag
' set to 0.
Imports System.Data.SqlClient
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form

    Private Sub cboCompany_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCompany.KeyDown
       
        ' Enter always uses the plain loaders here, whatever flag holds; only the
        ' SelectedIndexChanged handler below picks the modify loaders.
        If e.KeyCode = Keys.Enter Then
            If cboSaleType.SelectedIndex = 0 Then
                Call Loadmodelforstamping()
            Else
                Call Loadmodelfornonstamping()
            End If

            cboModel.Focus()
        End If
        ' Ctrl+D jumps straight to the discount box, and Escape steps back to the region field,
        ' continuing the backward chain.
        If e.Control = True And e.KeyCode = Keys.D Then
            txtdiscount.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtlmoregion.Focus()
        End If

    End Sub

    Private Sub cboModel_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboModel.KeyDown
        If e.KeyCode = Keys.Enter Then
            If e.KeyCode = Keys.Enter Then
                ' Enter loads serial numbers for the chosen model using the same sale-type rule as
                ' the company box.
                If cboSaleType.SelectedIndex = 0 Then
                    Call Loadmeslnoforstamping()
                Else
                    Call Loadmeslnofornonstamping()
                End If
                cbomeslno.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            cboCompany.Focus()
        End If
    End Sub


    Private Sub cbomeslno_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbomeslno.KeyDown
        ' Enter picks unit-price entry and Tab picks total-price entry; each enables one group box
        ' and disables the other, so only one pricing mode is editable at a time.
        If e.KeyCode = Keys.Enter Then

            GroupBox3.Enabled = True
            GroupBox4.Enabled = False
            txtPrice.Focus()
        End If

        If e.KeyCode = Keys.Tab Then
            GroupBox4.Enabled = True
            GroupBox3.Enabled = False
            txttotalprice.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            cboModel.Focus()
        End If
    End Sub

    Private Sub txtdiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdiscount.TextChanged
        Call changes()
    End Sub
    ''' <summary>
    ''' Val reads only the leading numeric part of each text, so an empty or non-numeric box counts
    ''' as 0. Example: total 1000, freight 50, discount 100 and the other boxes 0 give bill 950;
    ''' with old balance 200 the grand total is 1150; with cheque 0 and paid 500 the balance is 650.
    ''' </summary>
    Sub changes()
        Try
            txtBillAmt.Text = Val(txtTotal.Text.Trim) + Val(txtFright.Text) + Val(txtRounding.Text) + Val(txtForward.Text) + Val(txtOtStamping.Text) - Val(txtdiscount.Text.Trim)
            txtGtot.Text = Val(txtoldbalance.Text) + Val(txtTotal.Text.Trim) + Val(txtFright.Text) + Val(txtRounding.Text) + Val(txtForward.Text) + Val(txtOtStamping.Text) - Val(txtdiscount.Text.Trim)
            ' Balance reads the grand total written on the previous line, so these two statements
            ' must stay in this order.
            txtBalAmt.Text = Val(txtGtot.Text.Trim) - (Val(txtcamt.Text.Trim) + Val(txtPaidAmt.Text.Trim))

        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Wired to txtcamt, the cheque amount that is subtracted in the balance.
    ''' </summary>
    Private Sub txtchamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcamt.TextChanged


        Call changes()
    End Sub

    Private Sub txtPaidAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPaidAmt.TextChanged
        Call changes()
    End Sub

    Private Sub cbomode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbomode.SelectedIndexChanged
        Try
            ' Weekly mode puts the pay-day text box in front of the date picker by z-order; any
            ' other text shows the date picker. Both controls stay on the form.
            If cbomode.Text = "Weekly" Then
                txtpayday.BringToFront()
                dtpPaydate.SendToBack()
            Else

                txtpayday.SendToBack()
                dtpPaydate.BringToFront()

            End If
        Catch sqlex As Exception
            Me.Close()
            login.Show()

        End Try
    End Sub

    Private Sub cboModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboModel.SelectedIndexChanged
        ' The serial and limit labels are cleared first so values from the previous model do not
        ' linger while the new lists and limits load.
        cbomeslno.Text = ""
        lblmin.Text = ""
        lblmax.Text = ""
        lblsensitive.Text = ""
        If cboSaleType.SelectedIndex = 0 Then
            If flag = 0 Then
                Call Loadmeslnoforstamping()
            Else
                Call Loadmeslnoforstampingmodify()
            End If
        Else
            If flag = 0 Then
                Call Loadmeslnofornonstamping()
            Else
                Call Loadmeslnofornonstampingmodify()
            End If
        End If

        ' The same trimmed, upper-cased company and model pair is passed to all three lookups.
        lblmin.Text = se.Fetchminvalue(cboCompany.Text.Trim().ToUpper(), cboModel.Text.Trim().ToUpper())
        lblmax.Text = se.Fetchmaxvalue(cboCompany.Text.Trim().ToUpper(), cboModel.Text.Trim().ToUpper())
        lblsensitive.Text = se.Fetchsensitivity(cboCompany.Text.Trim().ToUpper(), cboModel.Text.Trim().ToUpper())
        lblModel.Text = cboModel.Text
    End Sub

    Private Sub cboCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCompany.SelectedIndexChanged

        ' Clearing the model text before reloading keeps a model from another company from staying
        ' selected.
        cboModel.Text = ""
        If cboSaleType.SelectedIndex = 0 Then
            If flag = 0 Then
                Call Loadmodelforstamping()
            Else
                Call Loadmodelforstampingmodify()
            End If
        Else
            If flag = 0 Then
                Call Loadmodelfornonstamping()
            Else
                Call Loadmodelfornonstampingmodify()
            End If
        End If

    End Sub

    Private Sub txtlmoregion_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtlmoregion.KeyDown
        ' Enter continues to the company box; Escape goes back to txtlmo.
        If e.KeyCode = Keys.Enter Then
            cboCompany.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtlmo.Focus()
        End If
    End Sub

    Private Sub txtPrice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' A visible tax box sends focus to it; otherwise focus goes to the CGST box.
            If txttax.Visible = True Then
                txttax.Focus()
            Else
                txtcgst.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            cbomeslno.Focus()
        End If
    End Sub

    Private Sub txttax_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txttax.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbowaranty.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtPrice.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The total-price path rejoins the unit-price path at the warranty box.
    ''' </summary>
    Private Sub txttotalprice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txttotalprice.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbowaranty.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            cbomeslno.Focus()
        End If
    End Sub

    Private Sub cbowaranty_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbowaranty.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnAdd.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ' Escape returns to the serial number, skipping the price fields of either mode.
            cbomeslno.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Resets the form for a new bill. Clearing txtdiscount and txtPaidAmt fires their TextChanged
    ''' handlers, so changes() runs partway through the reset.
    ''' </summary>
    Public Sub allclear()
        Dim st As New ArrayList
        txtgst.Clear()
        txtName.Clear()
        txtaddress.Clear()
        txtPhone.Clear()
        txtPrice.Clear()
        dgv.Rows.Clear()
        txtTaxAmt.Clear()
        txtCess.Clear()
        txtTotal.Clear()
        txtGtot.Clear()
        txtdiscount.Clear()
        txtPaidAmt.Clear()
        txtBalAmt.Clear()
        txtFright.Clear()
        txtplace.Clear()
        txtGtot.Clear()
        txtcst.Clear()
        txttin.Clear()
        txtpanchayath.Clear()
        txtlmo.Clear()
        txtlmoregion.Clear()
        txtinstallamt.Clear()
        cboCompany.Enabled = True
        cbomeslno.Enabled = True
        cboModel.Enabled = True
        btnprint.Enabled = False
        ' Reprint is re-enabled here, which is why the reprint handler must disable it only after
        ' calling this method.
        btnReprint.Enabled = True
        btnSubmit.Enabled = True
        cboSaleType.Enabled = True
        btnAdd.Visible = True
        btnAdd.Enabled = True
        ' Back to new-entry mode, so the selection handlers use the non-modify loaders.
        flag = 0
        GroupBox2.Enabled = True
        GroupBox5.Enabled = True
        GroupBox8.Enabled = True
        dtpchdate.Text = Date.Today
        dtpPaydate.Text = Date.Today
        txtbillno.Text = ""
        txtNameInPrint.Text = ""
        txtAddressInPrint.Text = ""
        ' These amount boxes are set to 0 rather than left blank.
        txtForward.Text = 0
        txtRounding.Text = 0
        txtOtStamping.Text = 0
        txtoldbalance.Text = 0
        txtTaxAmt.Text = 0
        txtnetAmt.Text = 0
    End Sub

    Private Sub btnclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclear.Click
        Try
            lblMachineID.Text = ""
            cboSaleType.Enabled = True
            Dim a As String
            Dim dat As New DataTable
            ' The company's type row is read before the reset; column 4 of its first row later
            ' selects the radio option.
            dat = op.selecttype(com.fetch_company())
            Call allclear()
            ' The sale type, form load and option-2 handlers are re-run after the reset so the
            ' lists and layout are rebuilt.
            Call cboSaleType_SelectedIndexChanged(sender, e)
            Call machinesalesentry_Load(sender, e)
            Call rbopt2_CheckedChanged(sender, e)
            a = checkdemo1()


            ' A value of "Form8" selects option 1; any other value selects option 2 and runs its
            ' handler again.
            If dat.Rows(0).Item(4) = "Form8" Then
                rbopt1.Checked = True
                Call rbopt1_CheckedChanged(sender, e)
            Else
                rbopt2.Checked = True
                Call rbopt2_CheckedChanged(sender, e)
            End If
        Catch sqlex As SqlException

            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            Dim i As Integer
            ' Only clicks in the btnRemove column act, and a row whose third cell is empty is
            ' ignored.
            If dgv.Columns(e.ColumnIndex).Name = "btnRemove" Then
                If dgv.CurrentRow.Cells(2).Value = "" Then
                    Exit Sub
                Else
                    Try
                        ' The sum loop below runs to Count - 2, so the grid's last row is never
                        ' summed; when Count is 1, that row is the only one left, hence the early
                        ' exit.
                        If dgv.Rows.Count = 1 Then
                            MsgBox("No rows to remove", MsgBoxStyle.Information, "Invalid")
                            Exit Sub
                        End If
                        If MsgBox("Are you sure want to remove the item", MsgBoxStyle.YesNo, "Remove Item") = vbYes Then
                            Try
                                ' After removal, the totals are zeroed and rebuilt from the
                                ' remaining rows, rounding to 2 places at each step. Example: cell
                                ' 10 values of 1180.5 and 590.25 give txtTotal 1770.75.
                                dgv.Rows.Remove(dgv.CurrentRow)
                                txtTaxAmt.Text = 0
                                txtTotal.Text = 0
                                txtCess.Text = 0
                                txtGtot.Text = 0
                                txtsgstt.Text = 0
                                txtcgstt.Text = 0
                                txtnetAmt.Text = 0
                                For i = 0 To dgv.Rows.Count - 2
                                    txtTaxAmt.Text = Math.Round(Val(txtTaxAmt.Text) + dgv.Rows(i).Cells(9).Value, 2)
                                    txtTotal.Text = Math.Round(Val(txtTotal.Text) + dgv.Rows(i).Cells(10).Value, 2)
                                    txtnetAmt.Text = Math.Round(Val(txtnetAmt.Text) + dgv.Rows(i).Cells("colPrice").Value, 2)
                                    txtCess.Text = Math.Round(Val(txtCess.Text) + dgv.Rows(i).Cells("colcess").Value, 2)
                                    txtsgstt.Text = Math.Round(Val(txtsgstt.Text) + dgv.Rows(i).Cells("colsgstamt").Value, 2)
                                    txtcgstt.Text = Math.Round(Val(txtcgstt.Text) + dgv.Rows(i).Cells("colcgstamt").Value, 2)
                                Next
                                ' These are the same formulas as in changes().
                                txtBillAmt.Text = Val(txtTotal.Text.Trim) + Val(txtFright.Text) + Val(txtRounding.Text) + Val(txtForward.Text) + Val(txtOtStamping.Text) - Val(txtdiscount.Text.Trim)
                                txtGtot.Text = Val(txtoldbalance.Text) + Val(txtTotal.Text.Trim) + Val(txtFright.Text) + Val(txtRounding.Text) + Val(txtForward.Text) + Val(txtOtStamping.Text) - Val(txtdiscount.Text.Trim)
                                txtBalAmt.Text = Val(txtGtot.Text.Trim) - (Val(txtcamt.Text.Trim) + Val(txtPaidAmt.Text.Trim))
                                ' Setting paid to 0 fires its TextChanged handler, so changes()
                                ' recomputes the balance with nothing paid.
                                txtPaidAmt.Text = 0
                            Catch ex As InvalidOperationException
                                ' Removing the grid's uncommitted new row raises
                                ' InvalidOperationException, which is reported here as an empty
                                ' row.
                                MsgBox("No details to remove!", MsgBoxStyle.Information, "Empty Row")
                            End Try
                        End If
                    Catch ex As NullReferenceException
                        Exit Sub
                    End Try

                End If

            End If
        Catch sqlex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnReprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReprint.Click
        Try
            ' The form is cleared first because allclear re-enables reprint and submit; they are
            ' disabled after it so that only clear brings them back while an invoice number is
            ' typed.
            Call allclear()
            txtInvoiceNo.ReadOnly = False : txtInvoiceNo.Enabled = True : txtInvoiceNo.Focus()
            btnSubmit.Enabled = False
            btnReprint.Enabled = False

            btnclear.Enabled = True
            cboSaleType.Enabled = False

        Catch sqlex As SqlException
            ' A database error closes the form and shows the login form.
            Me.Close()
            login.Show()
        End Try
    End Sub
End Class
