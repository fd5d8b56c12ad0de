' Loads a saved machine sales invoice back into the entry form so it can be printed or modified.
' reloadsalesmaster reads the invoice number from txtInvoiceNo and fetches the master row through
' se.fetchsalesmaster. It copies each field into the form's controls by column position, then
' fetches the item rows through se.fetchsalesdetails and adds one grid row per item. Once items
' are loaded, it locks the invoice and customer areas. If getchequestatussearch reports "True", it
' also locks the cheque fields.
Imports System.Data.SqlClient
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column positions used here must match the column order returned by the two fetch calls;
    ''' shifting a column in those queries silently moves values into the wrong controls.
    ''' </summary>
    Sub reloadsalesmaster()
        Dim dtsalesmaster As New DataTable
        Dim dtsalesdetail As New DataTable
        ' The grid is cleared before the lookup, so it ends up empty even when the invoice is not
        ' found or has been returned.
        dgv.Rows.Clear()
        Dim currentinvoice As String
        Dim I As Integer
        Dim chequemode As Integer
        ' The upper-cased number is kept here and written back to txtInvoiceNo after the master
        ' fields are loaded; it is also used for the oeid and detail lookups.
        currentinvoice = (txtInvoiceNo.Text.Trim.ToUpper)
        dtsalesmaster = se.fetchsalesmaster(txtInvoiceNo.Text.Trim)
        ' With no master row, the user is told and nothing else on the form changes.
        If dtsalesmaster.Rows.Count = 0 Then
            MsgBox("Invoice Number Does Not Exist")
            Exit Sub
        End If
        For i = 0 To dtsalesmaster.Rows.Count - 1
            ' A nonzero value in column 37 marks the invoice as returned; the else branch then
            ' exits before any item rows are loaded.
            Dim returned As Integer = (dtsalesmaster.Rows(i).Item(37))
            If returned = 0 Then
                txtName.Text = dtsalesmaster.Rows(i).Item(0)
                txtaddress.Text = dtsalesmaster.Rows(i).Item(1)
                txtPhone.Text = dtsalesmaster.Rows(i).Item(2)
                txtplace.Text = dtsalesmaster.Rows(i).Item(3)
                dtpPaydate.Text = dtsalesmaster.Rows(i).Item(4)
                txtTaxAmt.Text = Math.Round(dtsalesmaster.Rows(i).Item(5), 2)
                txtCess.Text = Math.Round(dtsalesmaster.Rows(i).Item(6), 2)
                txtTotal.Text = Math.Round(dtsalesmaster.Rows(i).Item(7), 2)
                txtBillAmt.Text = Math.Round(dtsalesmaster.Rows(i).Item(7), 2)
                txtdiscount.Text = Math.Round(dtsalesmaster.Rows(i).Item(8), 2)
                ' txtTotal is assigned a second time here, so the total shown comes from column 9,
                ' while column 7 remains only in txtBillAmt.
                txtTotal.Text = Math.Round(dtsalesmaster.Rows(i).Item(9), 2)
                txtGtot.Text = Math.Round(dtsalesmaster.Rows(i).Item(10), 2)
                txtBalAmt.Text = Math.Round(dtsalesmaster.Rows(i).Item(11), 2)
                txtPaidAmt.Text = Math.Round(dtsalesmaster.Rows(i).Item(12), 2)
                txtmodpamt.Text = Math.Round(dtsalesmaster.Rows(i).Item(12), 2)
                txtFright.Text = Math.Round(dtsalesmaster.Rows(i).Item(33), 2)
                ' IIf evaluates both arguments, but only the chosen one is assigned; a database
                ' null shows as 0.
                txtForward.Text = IIf(IsDBNull(dtsalesmaster.Rows(i).Item(42)), 0, dtsalesmaster.Rows(i).Item(42))
                txtRounding.Text = IIf(IsDBNull(dtsalesmaster.Rows(i).Item(44)), 0, dtsalesmaster.Rows(i).Item(44))
                txtOtStamping.Text = IIf(IsDBNull(dtsalesmaster.Rows(i).Item(43)), 0, dtsalesmaster.Rows(i).Item(43))
                If dtsalesmaster.Rows(i).Item(31) Is DBNull.Value Then
                    cmbchoice.Text = ""
                Else
                    cmbchoice.Text = dtsalesmaster.Rows(i).Item(31)
                End If
                If dtsalesmaster.Rows(i).Item(32) Is DBNull.Value Then
                    cmbstate.Text = ""
                Else
                    cmbstate.Text = dtsalesmaster.Rows(i).Item(32)
                End If
                Dim mtype As String = dtsalesmaster.Rows(i).Item(15)
                Dim bankpresent As String = dtsalesmaster.Rows(i).Item(36)
                ' The payment-mode text picks the radio button; a value matching none of the four
                ' strings leaves the radio buttons as they were and chequemode at its default 0.
                If mtype = "Cash" Then
                    rb1.Checked = True
                    chequemode = 0
                End If
                If mtype = "Checque thru bank" Then
                    rb2.Checked = True
                    chequemode = 1
                End If
                If mtype = "Cash thru bank" Then
                    rb3.Checked = True
                    chequemode = 0
                End If
                If mtype = "Both" Then
                    rb4.Checked = True
                    ' Column 36 is compared as text, so only the exact string "True" selects rb5;
                    ' anything else selects rb6.
                    If bankpresent = "True" Then
                        rb5.Checked = True
                        chequemode = 1
                    Else
                        rb6.Checked = True
                        chequemode = 0
                    End If
                End If
                cbobank.Text = dtsalesmaster.Rows(i).Item(18)
                If dtsalesmaster.Rows(i).Item(34) Is DBNull.Value Then
                    cbobranch.Text = ""
                Else
                    cbobranch.Text = dtsalesmaster.Rows(i).Item(34)
                End If
                If dtsalesmaster.Rows(i).Item(35) Is DBNull.Value Then
                    cboaccno.Text = ""
                    txtmodacno.Text = ""
                Else
                    cboaccno.Text = dtsalesmaster.Rows(i).Item(35)
                    txtmodacno.Text = dtsalesmaster.Rows(i).Item(35)
                End If
                txtcno.Text = dtsalesmaster.Rows(i).Item(16)
                txtcamt.Text = Math.Round(dtsalesmaster.Rows(i).Item(17), 2)
                txtcheque.Text = dtsalesmaster.Rows(i).Item(16)
                txtmodchamt.Text = Math.Round(dtsalesmaster.Rows(i).Item(17), 2)
                dtpchdate.Value = dtsalesmaster.Rows(i).Item(19)
                txtoldbalance.Text = Math.Round(dtsalesmaster.Rows(i).Item(20), 2)
                txttin.Text = dtsalesmaster.Rows(i).Item(21)
                txtcst.Text = dtsalesmaster.Rows(i).Item(22)
                txtpanchayath.Text = dtsalesmaster.Rows(i).Item(23)
                txtlmo.Text = dtsalesmaster.Rows(i).Item(24)
                txtlmoregion.Text = dtsalesmaster.Rows(i).Item(25)
                lbltype.Text = dtsalesmaster.Rows(i).Item(26)
                cboexchange.Text = dtsalesmaster.Rows(i).Item(27)
                cbomode.Text = dtsalesmaster.Rows(i).Item(28)
                ' The print name and address are overwritten only when the stored value is not
                ' empty; otherwise the text already in the box stays.
                If dtsalesmaster.Rows(i).Item(38) <> "" Then
                    txtNameInPrint.Text = dtsalesmaster.Rows(i).Item(38)
                End If
                If dtsalesmaster.Rows(i).Item(39) <> "" Then
                    txtAddressInPrint.Text = dtsalesmaster.Rows(i).Item(39)
                End If
                txtbillno.Text = dtsalesmaster.Rows(i).Item(40)
                cboSaleType.Text = dtsalesmaster.Rows(i).Item(41).ToString.ToUpper
                ' For "Weekly" mode, column 29 holds a pay day shown as text; for any other mode,
                ' it is converted to a date and replaces the pay date set earlier from column 4.
                If dtsalesmaster.Rows(i).Item(28) = "Weekly" Then
                    txtpayday.Text = dtsalesmaster.Rows(i).Item(29)

                Else
                    dtpPaydate.Text = (Convert.ToDateTime(dtsalesmaster.Rows(i).Item(29)))
                End If
                txtinstallamt.Text = Math.Round(dtsalesmaster.Rows(i).Item(30), 2)

                txtcgstt.Text = IIf(IsDBNull(dtsalesmaster.Rows(i).Item(45)), 0, dtsalesmaster.Rows(i).Item(45))
                txtsgstt.Text = IIf(IsDBNull(dtsalesmaster.Rows(i).Item(46)), 0, dtsalesmaster.Rows(i).Item(46))
                txtgst.Text = IIf(IsDBNull(dtsalesmaster.Rows(i).Item(47)), 0, dtsalesmaster.Rows(i).Item(47))
                ' This replaces the state set from column 32 earlier; a null here shows "0" rather
                ' than an empty box.
                cmbstate.Text = IIf(IsDBNull(dtsalesmaster.Rows(i).Item(48)), 0, dtsalesmaster.Rows(i).Item(48))
                txtst_code.Text = IIf(IsDBNull(dtsalesmaster.Rows(i).Item(49)), 0, dtsalesmaster.Rows(i).Item(49))
                ' A null advance column shows the choice "None".
                cmbadv.Text = IIf(IsDBNull(dtsalesmaster.Rows(i).Item(50)), "None", dtsalesmaster.Rows(i).Item(50))
                txttcs.Text = IIf(IsDBNull(dtsalesmaster.Rows(i).Item(51)), 0, dtsalesmaster.Rows(i).Item(51))
            Else
                MsgBox("Invoice Returned")
                Exit Sub
            End If
        Next
        ' lbltype was filled from column 26; only the value "8" selects rbopt1.
        If (lbltype.Text.Trim.ToUpper = "8") Then
            rbopt1.Checked = True
        Else
            rbopt2.Checked = True
        End If
        ' Val turns non-numeric text into 0; for example, a total of 1180 with tax 180 gives a net
        ' of 1000.
        txtnetAmt.Text = Val(txtTotal.Text) - Val(txtTaxAmt.Text)
        txtInvoiceNo.Text = currentinvoice
        ' The oeid lookup key is the invoice number prefixed with "ms".
        txtoeid.Text = getoeid("ms" & txtInvoiceNo.Text.Trim)
        dtsalesdetail.Rows.Clear()
        Dim j As Integer
        dtsalesdetail = se.fetchsalesdetails(txtInvoiceNo.Text.Trim)
        For j = 0 To dtsalesdetail.Rows.Count - 1
            ' NewRowIndex is read before Add; Add inserts the filled row at that position, ahead
            ' of the blank entry row.
            i = dgv.NewRowIndex
            dgv.Rows.Add()
            ' Cell 0 is left untouched; cells 1 to 13 take detail columns 0 to 12 by position, and
            ' the later cells are addressed by column name.
            dgv.Rows(i).Cells(1).Value = dtsalesdetail.Rows(j).Item(0)
            dgv.Rows(i).Cells(2).Value = dtsalesdetail.Rows(j).Item(1)
            dgv.Rows(i).Cells(3).Value = dtsalesdetail.Rows(j).Item(2)
            dgv.Rows(i).Cells(4).Value = dtsalesdetail.Rows(j).Item(3)
            dgv.Rows(i).Cells(5).Value = dtsalesdetail.Rows(j).Item(4)
            dgv.Rows(i).Cells(6).Value = dtsalesdetail.Rows(j).Item(5)
            dgv.Rows(i).Cells(7).Value = dtsalesdetail.Rows(j).Item(6)
            dgv.Rows(i).Cells(8).Value = dtsalesdetail.Rows(j).Item(7)
            dgv.Rows(i).Cells(9).Value = dtsalesdetail.Rows(j).Item(8)
            dgv.Rows(i).Cells(10).Value = dtsalesdetail.Rows(j).Item(9)
            dgv.Rows(i).Cells(11).Value = dtsalesdetail.Rows(j).Item(10)
            dgv.Rows(i).Cells(12).Value = dtsalesdetail.Rows(j).Item(11)
            dgv.Rows(i).Cells(13).Value = dtsalesdetail.Rows(j).Item(12)
            dgv.Rows(i).Cells("colmin").Value = dtsalesdetail.Rows(j).Item(13)
            dgv.Rows(i).Cells("colmax").Value = dtsalesdetail.Rows(j).Item(14)
            dgv.Rows(i).Cells("Colsensi").Value = dtsalesdetail.Rows(j).Item(15)
            dgv.Rows(i).Cells("colClass").Value = IIf(IsDBNull(dtsalesdetail.Rows(j).Item(16)), "", dtsalesdetail.Rows(j).Item(16))
            dgv.Rows(i).Cells("colMachineID").Value = IIf(IsDBNull(dtsalesdetail.Rows(j).Item(17)), "", dtsalesdetail.Rows(j).Item(17))
            dgv.Rows(i).Cells("colLmo").Value = IIf(IsDBNull(dtsalesdetail.Rows(j).Item(18)), "", dtsalesdetail.Rows(j).Item(18))
            dgv.Rows(i).Cells("colOffice").Value = IIf(IsDBNull(dtsalesdetail.Rows(j).Item(19)), "", dtsalesdetail.Rows(j).Item(19))
            dgv.Rows(i).Cells("colCircle").Value = IIf(IsDBNull(dtsalesdetail.Rows(j).Item(20)), "", dtsalesdetail.Rows(j).Item(20))
            ' Missing GST rates and amounts show as 0, while missing text fields above show as
            ' empty strings.
            dgv.Rows(i).Cells("colCGST").Value = IIf(IsDBNull(dtsalesdetail.Rows(j).Item(21)), 0, dtsalesdetail.Rows(j).Item(21))
            dgv.Rows(i).Cells("colcgstamt").Value = IIf(IsDBNull(dtsalesdetail.Rows(j).Item(22)), 0, dtsalesdetail.Rows(j).Item(22))
            dgv.Rows(i).Cells("colSGST").Value = IIf(IsDBNull(dtsalesdetail.Rows(j).Item(23)), 0, dtsalesdetail.Rows(j).Item(23))
            dgv.Rows(i).Cells("colsgstamt").Value = IIf(IsDBNull(dtsalesdetail.Rows(j).Item(24)), 0, dtsalesdetail.Rows(j).Item(24))
            ' Cess is read by its column name, not by position.
            dgv.Rows(i).Cells("colcess").Value = IIf(IsDBNull(dtsalesdetail.Rows(j).Item("cess")), 0, dtsalesdetail.Rows(j).Item("cess"))
            ' These lock and enable steps run inside the item loop, so an invoice with no item
            ' rows keeps the invoice box and both groups editable and leaves the buttons as they
            ' were.
            btnprint.Enabled = True
            btnmodify.Enabled = True
            txtInvoiceNo.Enabled = False
            GroupBox2.Enabled = False
            GroupBox5.Enabled = False
            btnprint.Focus()
        Next

        ' The cheque is identified by bank, branch, account number and cheque number, all trimmed;
        ' the status comes back as text and is compared with "True".
        Dim exists As String = getchequestatussearch(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, txtcno.Text.Trim)
        If exists = "True" Then
            MsgBox("Passed cheque amount can't be modified!")
            txtcamt.Enabled = False
            txtcno.Enabled = False
            cbobank.Enabled = False
            cbobranch.Enabled = False
            cboaccno.Enabled = False
            GroupBox8.Enabled = False
            ' For the "Checque thru bank" mode, modifying is blocked entirely once the cheque is
            ' passed; for other modes the rest of the invoice can still be modified.
            If rb2.Checked = True Then
                btnmodify.Enabled = False
            Else
                btnmodify.Enabled = True
            End If
        End If
    End Sub

End Class
