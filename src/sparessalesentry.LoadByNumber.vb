' Loads a saved spares sales bill into the form so it can be viewed, printed, modified or deleted.
' loadbypno reads the bill header through sp.fetchmasterdetails and copies each column, by
' position, into the header controls. It then reads the line items through sp.fetchdetails and
' rebuilds the grid, working out two amounts for each row. Last, it puts the form into edit mode,
' and it locks the cheque controls when getchequestatussearch reports the cheque as passed.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports Microsoft
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class sparessalesentry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' pno is untyped, so it goes to both fetch calls as an Object. When no header row comes back,
    ''' only a message is shown and the form is left as it was.
    ''' </summary>
    Public Sub loadbypno(ByVal pno)
        Dim dt As New DataTable
        Dim rowindex As Integer
        dt.Rows.Clear()
        dt = sp.fetchmasterdetails(pno)
        If dt.Rows.Count <= 0 Then
            MsgBox("Bill number does not exist")
        Else
            ' If more than one header row comes back, each row overwrites the same controls, so
            ' the last row's values stay, and loaditems runs once per row.
            For i = 0 To dt.Rows.Count - 1
                txtInvoiceNo.Text = dt.Rows(i).Item(0)
                txtDistributer.Text = dt.Rows(i).Item(1)
                txtDistributer.Enabled = False
                txtplace.Text = dt.Rows(i).Item(2)
                txtSalesman.Text = dt.Rows(i).Item(3)
                txtTAmt.Text = Math.Round(dt.Rows(i).Item(4), 2)
                txtpaidamount.Text = Math.Round(dt.Rows(i).Item(5), 2)
                txtmodpamt.Text = Math.Round(dt.Rows(i).Item(5), 2)
                txtBAmt.Text = Math.Round(dt.Rows(i).Item(6), 2)
                txtRemarks.Text = dt.Rows(i).Item(7)
                dtppDate.Value = dt.Rows(i).Item(8)
                Dim payment As String = dt.Rows(i).Item(9)
                txtTin.Text = IIf(IsDBNull(dt.Rows(i).Item(22)), "", dt.Rows(i).Item(22))
                txtFreight.Text = IIf(IsDBNull(dt.Rows(i).Item(23)), "", dt.Rows(i).Item(23))
                ' The payment text must match one of these four strings exactly, or no payment
                ' radio button is changed. Column 21 is read only for "Both", and it is compared
                ' as the string "True".
                If payment = "Cash" Then
                    rb1.Checked = True
                ElseIf payment = "Checque thru bank" Then
                    rb2.Checked = True
                ElseIf payment = "Cash thru bank" Then
                    rb3.Checked = True
                ElseIf payment = "Both" Then
                    rb4.Checked = True
                    If dt.Rows(i).Item(21) = "True" Then
                        rb5.Checked = True
                    Else
                        rb6.Checked = True
                    End If
                End If
                ' Null tax, state, advance and TDS columns fall back to 0, except cmbadv, which
                ' falls back to "None".
                txtcgstt.Text = IIf(IsDBNull(dt.Rows(i).Item(24)), 0, dt.Rows(i).Item(24))
                txtsgstt.Text = IIf(IsDBNull(dt.Rows(i).Item(25)), 0, dt.Rows(i).Item(25))
                txtgst.Text = IIf(IsDBNull(dt.Rows(i).Item(26)), 0, dt.Rows(i).Item(26))
                cmbstate.Text = IIf(IsDBNull(dt.Rows(i).Item(27)), 0, dt.Rows(i).Item(27))
                txtst_code.Text = IIf(IsDBNull(dt.Rows(i).Item(28)), 0, dt.Rows(i).Item(28))
                cmbadv.Text = IIf(IsDBNull(dt.Rows(i).Item(29)), "None", dt.Rows(i).Item(29))
                txttds.Text = IIf(IsDBNull(dt.Rows(i).Item(31)), 0, dt.Rows(i).Item(31))
                txtcno.Text = dt.Rows(i).Item(10)
                txtcheque.Text = dt.Rows(i).Item(10)
                txtcamt.Text = Math.Round(dt.Rows(i).Item(11), 2)
                txtmodchamt.Text = Math.Round(dt.Rows(i).Item(11), 2)
                txtdiscount.Text = Math.Round(dt.Rows(i).Item(12), 2)
                txtTAmt.Text = Math.Round(dt.Rows(i).Item(13), 2)
                txtNetTax.Text = Math.Round(dt.Rows(i).Item(14), 2)
                txttotalamount.Text = Math.Round(dt.Rows(i).Item(15), 2)
                cbobank.Text = dt.Rows(i).Item(16)
                cbobranch.Text = dt.Rows(i).Item(19)
                cboaccno.Text = dt.Rows(i).Item(20)
                txtmodacno.Text = dt.Rows(i).Item(20)
                txtoldbalance.Text = Math.Round(dt.Rows(i).Item(17), 2)
                txtBAmt.Text = Math.Round(dt.Rows(i).Item(6), 2)
                txtcess.Text = Math.Round(dt.Rows(i).Item("cess"), 2)
                Dim lflag As String = dt.Rows(i).Item(18)
                ' Column 18 equal to "8" selects rbopt1; any other value selects rbopt2.
                If lflag = "8" Then
                    rbopt1.Checked = True
                Else
                    rbopt2.Checked = True

                End If
                ' flag is a form-level field, and it is set to 1 before loaditems is called.
                flag = 1
                loaditems()
            Next
            ' The key is "sse" followed by the trimmed, upper-cased invoice number. For example, "
            ' ab12 " gives "sseAB12".
            txtoeid.Text = getoeid("sse" + txtInvoiceNo.Text.Trim.ToUpper)
            dt.Rows.Clear()
            dt = sp.fetchdetails(pno)
            ' The grid is emptied first, so the row just added by Rows.Add has index i and the
            ' detail rows line up with the grid rows.
            dgv.Rows.Clear()
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(3)
                dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(4)
                dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(5)
                dgv.Rows(i).Cells(7).Value = dt.Rows(i).Item(6)
                dgv.Rows(i).Cells(8).Value = dt.Rows(i).Item(7)
                ' The line total is cell 7 times cell 6, plus the tax amount read through Val. For
                ' example, 3 × 50 + 27 gives 177, and an empty tax cell counts as 0.
                dgv.Rows(i).Cells(9).Value = (dgv.Rows(i).Cells(7).Value * dgv.Rows(i).Cells(6).Value) + Val(dgv.Rows(i).Cells("coltaxamt").Value)
                dgv.Rows(i).Cells(10).Value = dt.Rows(i).Item(8)
                dgv.Rows(i).Cells("colBatchcode").Value = dt.Rows(i).Item(9)
                ' The net amount is actual amount times quantity, read through Val. For example,
                ' 40 × 5 gives 200, and any non-numeric cell counts as 0.
                dgv.Rows(i).Cells("COLNETAMT").Value = Val(dgv.Rows(i).Cells("colactualamount").Value) * Val(dgv.Rows(i).Cells("colquantity").Value)
                ' Null GST and cess values in a detail row become 0 in the grid.
                dgv.Rows(i).Cells("colCGST").Value = IIf(IsDBNull(dt.Rows(i).Item(10)), 0, dt.Rows(i).Item(10))
                dgv.Rows(i).Cells("colcgstamt").Value = IIf(IsDBNull(dt.Rows(i).Item(11)), 0, dt.Rows(i).Item(11))
                dgv.Rows(i).Cells("colSGST").Value = IIf(IsDBNull(dt.Rows(i).Item(12)), 0, dt.Rows(i).Item(12))
                dgv.Rows(i).Cells("colsgstamt").Value = IIf(IsDBNull(dt.Rows(i).Item(13)), 0, dt.Rows(i).Item(13))
                dgv.Rows(i).Cells("colcess").Value = IIf(IsDBNull(dt.Rows(i).Item("cess")), 0, dt.Rows(i).Item("cess"))
            Next
            btnPurchase.Enabled = False

            btndelete.Enabled = True
            btnmodify.Enabled = True
            txtsearch.Enabled = False
            btnprint.Enabled = True
            btnprint.Focus()
            ' The status is looked up by bank, branch, account number and cheque number, and only
            ' the exact string "True" counts as passed.
            Dim st As String = getchequestatussearch(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, txtcno.Text.Trim)
            If st = "True" Then
                MsgBox("Passed cheque amount can't be modified!")
                txtcamt.Enabled = False
                txtcno.Enabled = False
                cbobank.Enabled = False
                cbobranch.Enabled = False
                cboaccno.Enabled = False
                GroupBox8.Enabled = False
                ' For payment "Checque thru bank" (rb2), a passed cheque blocks modifying
                ' altogether. For other payment modes, modify stays enabled with the cheque fields
                ' locked.
                If rb2.Checked = True Then
                    btnmodify.Enabled = False
                Else
                    btnmodify.Enabled = True
                End If
            End If
            ' GroupBox4 is disabled for every loaded bill, whatever the cheque status.
            GroupBox4.Enabled = False
        End If
    End Sub
End Class
