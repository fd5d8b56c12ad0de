' Loads an existing spares purchase into the entry form so it can be modified. The header row from
' sp.fetchmasterdetails fills the text boxes, payment-mode radio buttons and tax fields by column
' position, and the item rows from sp.fetchdetails refill the grid. The form then switches from
' purchase mode to modify mode. If getchequestatussearch reports the cheque as "True", the cheque
' fields are locked.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Partial Public Class SPARESPURCHASEENTRY
    Inherits System.Windows.Forms.Form

    Public Sub loadbypno(ByVal pno)
        Try
            Dim chequestatus As String
            Dim dt1 As New DataTable
            dt1.Rows.Clear()
            ' The table created above is replaced here, so only the returned table is read.
            dt1 = sp.fetchmasterdetails(pno)
            If dt1.Rows.Count <= 0 Then
                MsgBox("Purchase number does not exist")
                Exit Sub
            End If
            ' Every header row overwrites the same controls, so if several rows come back the last
            ' one wins.
            For i As Integer = 0 To dt1.Rows.Count - 1
                ' The label takes the search box text, not the pno argument.
                lblPNo.Text = txtsearch.Text.Trim()

                txtInvoiceNo.Text = dt1.Rows(i).Item(0)

                txtDistributer.Text = dt1.Rows(i).Item(1)
                txtDistributer.Enabled = True

                txtplace.Text = dt1.Rows(i).Item(2)

                txtSalesman.Text = dt1.Rows(i).Item(3)
                ' This value is overwritten from column 13 further down.
                txtTAmt.Text = Math.Round(dt1.Rows(i).Item(4), 2)

                txtpaidamount.Text = Math.Round(dt1.Rows(i).Item(5), 2)
                txtmodpamt.Text = Math.Round(dt1.Rows(i).Item(5), 2)
                txtBAmt.Text = Math.Round(dt1.Rows(i).Item(6), 2)
                txtRemarks.Text = dt1.Rows(i).Item(7)
                dtppDate.Value = dt1.Rows(i).Item(8)
                ' Assigning the column straight to a String throws on DBNull, and the Catch below
                ' then reports it.
                Dim paymode As String = dt1.Rows(i).Item(9)
                Dim bothcheck As String = dt1.Rows(i).Item(20)
                txtDistributer.Enabled = False

                txtTIN.Text = IIf(IsDBNull(dt1.Rows(i).Item(21)), "", dt1.Rows(i).Item(21))
                txtFrieght.Text = IIf(IsDBNull(dt1.Rows(i).Item(22)), "0.00", dt1.Rows(i).Item(22))

                ' The match is exact and case-sensitive. An unmatched mode leaves all radio
                ' buttons as they were.
                If paymode = "Cash" Then
                    rb1.Checked = True
                End If
                If paymode = "Checque thru bank" Then
                    rb2.Checked = True
                End If
                If paymode = "Cash thru bank" Then
                    rb3.Checked = True
                End If
                If paymode = "Both" Then
                    rb4.Checked = True
                    ' Column 20 is compared as text, so a Boolean column gives "True" or "False"
                    ' here.
                    If bothcheck = "True" Then
                        rb5.Checked = True
                    Else
                        rb6.Checked = True
                    End If
                End If
                txtgst.Text = dt1.Rows(i).Item(23)
                cmbstate.Text = dt1.Rows(i).Item(24)
                txtst_code.Text = dt1.Rows(i).Item(25)
                cmbadv.Text = dt1.Rows(i).Item(26)
                txtcgstt.Text = dt1.Rows(i).Item(27)
                txtsgstt.Text = dt1.Rows(i).Item(28)
                txtcno.Text = dt1.Rows(i).Item(10)
                ' The cheque number and cheque amount each go to two boxes, and the second box
                ' keeps a copy of the loaded value.
                txtcheque.Text = dt1.Rows(i).Item(10)
                txtchamt.Text = Math.Round(dt1.Rows(i).Item(11), 2)
                txtmodchamt.Text = Math.Round(dt1.Rows(i).Item(11), 2)
                txtdiscount.Text = Math.Round(dt1.Rows(i).Item(12), 2)
                txtTAmt.Text = Math.Round(dt1.Rows(i).Item(13), 2)
                txtNetTax.Text = Math.Round(dt1.Rows(i).Item(14), 2)
                txttotalamount.Text = Math.Round(dt1.Rows(i).Item(15), 2)
                cbobank.Text = dt1.Rows(i).Item(16)

                cbobranch.Text = dt1.Rows(i).Item(18)
                cboaccno.Text = dt1.Rows(i).Item(19)
                txtmodacno.Text = dt1.Rows(i).Item(19)


                ' The columns are not read in index order here, so check each index against the
                ' query before moving a line.
                txtoldbalance.Text = Math.Round(dt1.Rows(i).Item(17), 2)

                txtpaidamount.Text = Math.Round(dt1.Rows(i).Item(5), 2)
                txtmodpamt.Text = Math.Round(dt1.Rows(i).Item(5), 2)
                txtBAmt.Text = Math.Round(dt1.Rows(i).Item(6), 2)


            Next
            ' The id is looked up by the search text with the "spu" prefix, not by pno.
            txtoeid.Text = getoeid("spu" + txtsearch.Text.Trim())
            dt1.Rows.Clear()
            dt1 = sp.fetchdetails(pno)
            ' Clearing first lets the loop index i match each new grid row index.
            dgv.Rows.Clear()
            For i As Integer = 0 To dt1.Rows.Count - 1

                Dim newrowindex = dgv.NewRowIndex

                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt1.Rows(i).Item(0)
                dgv.Rows(i).Cells(2).Value = dt1.Rows(i).Item(1)
                dgv.Rows(i).Cells(3).Value = dt1.Rows(i).Item(2)
                dgv.Rows(i).Cells(4).Value = dt1.Rows(i).Item(3)
                dgv.Rows(i).Cells(5).Value = dt1.Rows(i).Item(4)
                dgv.Rows(i).Cells(6).Value = dt1.Rows(i).Item(5)
                dgv.Rows(i).Cells("colactualamount").Value = dt1.Rows(i).Item(6)
                dgv.Rows(i).Cells("coltaxamt").Value = dt1.Rows(i).Item(7)
                dgv.Rows(i).Cells("colBcode").Value = dt1.Rows(i).Item(8)
                dgv.Rows(i).Cells("colSprice").Value = dt1.Rows(i).Item(9)
                dgv.Rows(i).Cells("colSaletax").Value = dt1.Rows(i).Item(10)
                dgv.Rows(i).Cells("coltax").Value = dt1.Rows(i).Item(11)

                ' The line total is colactualamount times colquantity. colquantity has to be one
                ' of the positional cells filled above, or the total uses an empty value.
                dgv.Rows(i).Cells("coltotal").Value = dgv.Rows(i).Cells("colactualamount").Value * dgv.Rows(i).Cells("colquantity").Value
                dgv.Rows(i).Cells("colCGST").Value = dt1.Rows(i).Item(12)
                dgv.Rows(i).Cells("colSGST").Value = dt1.Rows(i).Item(13)
                dgv.Rows(i).Cells("colcgstamt").Value = dt1.Rows(i).Item(14)
                dgv.Rows(i).Cells("colsgstamt").Value = dt1.Rows(i).Item(15)
            Next
            ' The form is now in modify mode: Purchase is off and the search box is locked.
            btnPurchase.Enabled = False
            btnmodify.Enabled = True
            txtsearch.Enabled = False
            chequestatus = getchequestatussearch(cbobank.Text.Trim(), cbobranch.Text.Trim(), cboaccno.Text.Trim(), txtcno.Text.Trim())
            ' A passed cheque locks the cheque, bank and account fields. Modify stays available
            ' unless the payment mode is rb2, the cheque-through-bank option.
            If chequestatus = "True" Then
                MsgBox("Passed cheque amount can't be modified!")
                txtchamt.Enabled = False
                txtcno.Enabled = False
                cbobank.Enabled = False
                cbobranch.Enabled = False
                cboaccno.Enabled = False
                GroupBox8.Enabled = False
                If rb2.Checked = True Then
                    btnmodify.Enabled = False
                Else
                    btnmodify.Enabled = True
                End If
            End If
        Catch ex As Exception
            ' Any failure, including DBNull conversions, only shows a message, so the form may be
            ' left partly filled.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
