' Loads a saved sale back into the machine sales entry form when an invoice number is entered, and
' stores a machine's annual maintenance contract row. The key handler on the invoice box picks the
' loader from the number's first letter; reloaddc fills the header fields, the item grid and the
' cheque controls, in that order, from two fetches on se. The cheque lock at the end depends on
' the bank, branch, account and cheque number that the header loop has already put on screen.
' insertamcdetails runs inside the caller's connection and transaction, so committing or rolling
' it back is the caller's job.
Imports System.Data.SqlClient
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form

    Public Function insertamcdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal customer As String, ByVal place As String, ByVal phone As String, ByVal amcamount As Double, ByVal fromdate As Date, ByVal amcstatus As String, ByVal withspare As String, ByVal todate As Date, ByVal servicestatus As String, ByVal address As String, ByVal AMCNo As String, ByVal Machine_id As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        ' The end date is worked out in SQL as @fromdate+365: SQL Server adds an integer to a
        ' datetime as whole days, so each contract row ends 365 days after its start date.
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO AMC_DETAILS(company, model, meslno, customer, place, phone, amcamount, fromdate, todate, amcstatus, withspare,servicestatus,address,AMC_No,Machine_id)VALUES (@company, @model, @meslno, @customer, @place, @phone, @amcamount, @fromdate, @fromdate+365, @amcstatus, @withspare,@servicestatus,@address,@AMCNo,@Machine_id)", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@servicestatus", SqlDbType.VarChar, 300).Value = servicestatus
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 300).Value = customer
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 300).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 300).Value = phone
        cmd.Parameters.Add("@amcamount", SqlDbType.Money, 300).Value = amcamount
        cmd.Parameters.Add("@fromdate", SqlDbType.DateTime, 300).Value = fromdate
        cmd.Parameters.Add("@todate", SqlDbType.DateTime, 300).Value = todate
        cmd.Parameters.Add("@amcstatus", SqlDbType.VarChar, 300).Value = amcstatus
        cmd.Parameters.Add("@withspare", SqlDbType.VarChar, 300).Value = withspare
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 300).Value = address
        cmd.Parameters.Add("@AMCNo", SqlDbType.VarChar, 300).Value = AMCNo
        cmd.Parameters.Add("@Machine_id", SqlDbType.VarChar, 300).Value = Machine_id
        ' ExecuteNonQuery returns the number of rows affected, so a successful insert returns 1.
        Dim k As Object = cmd.ExecuteNonQuery()
        Return CInt(k)
    End Function

    Private Sub txtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvoiceNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Substring(0, 1) below needs at least one character, and this non-empty check
            ' guarantees it.
            If txtInvoiceNo.Text.Trim <> "" Then
                txtInvoiceNo.Text = txtInvoiceNo.Text.Trim.ToUpper
                ' The number is upper-cased before the check, so an invoice starting with A or B
                ' goes to reloadsalesmaster. Any other first letter is taken as a delivery challan
                ' and goes to reloaddc.
                flag = 1
                If txtInvoiceNo.Text.Trim.ToString.Substring(0, 1) = "A" Or txtInvoiceNo.Text.Trim.ToString.Substring(0, 1) = "a" Or txtInvoiceNo.Text.Trim.ToString.Substring(0, 1) = "B" Or txtInvoiceNo.Text.Trim.ToString.Substring(0, 1) = "b" Then
                    reloadsalesmaster()
                Else
                    reloaddc()
                End If

            End If
            btnclear.Enabled = True
        End If
        ' These three boxes are cleared on every key press in the invoice box, not only on Enter.
        cboCompany.Text = ""
        cboModel.Text = ""
        cbomeslno.Text = ""
    End Sub
    Sub reloaddc()
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        Dim i As Integer
        Dim i1 As Integer
        ' The trimmed, upper-cased number is kept here so the detail fetch and the restore after
        ' the header loop both use the same value.
        Dim invno As String = txtInvoiceNo.Text.Trim.ToUpper
        dgv.Rows.Clear()
        dt = se.fetchdcmaster(txtInvoiceNo.Text.Trim)
        ' Header fields are read by column position from the master row. If more than one row
        ' comes back, the last row's values are the ones left on screen.
        For i = 0 To dt.Rows.Count - 1
            txtName.Text = dt.Rows(i).Item(0)
            txtaddress.Text = dt.Rows(i).Item(1)
            txtPhone.Text = dt.Rows(i).Item(2)
            txtplace.Text = dt.Rows(i).Item(3)
            dtpPaydate.Text = dt.Rows(i).Item(4)
            txtTaxAmt.Text = Math.Round(dt.Rows(i).Item(5), 2)
            txtCess.Text = Math.Round(dt.Rows(i).Item(6), 2)
            txtTotal.Text = Math.Round(dt.Rows(i).Item(7), 2)
            txtdiscount.Text = Math.Round(dt.Rows(i).Item(8), 2)
            txtTotal.Text = Math.Round(dt.Rows(i).Item(9), 2)
            txtGtot.Text = Math.Round(dt.Rows(i).Item(10), 2)
            txtBalAmt.Text = Math.Round(dt.Rows(i).Item(11), 2)
            txtPaidAmt.Text = Math.Round(dt.Rows(i).Item(12), 2)
            txtmodpamt.Text = Math.Round(dt.Rows(i).Item(12), 2)
            cboSaleType.Text = dt.Rows(i).Item(13)
            txtFright.Text = Math.Round(dt.Rows(i).Item(28), 2)
            ' Column 15 holds the payment mode as text, and each known mode checks one radio
            ' button. For "Both", column 31 chooses between rb5 ("True") and rb6 (any other
            ' value).
            If dt.Rows(i).Item(15) = "Cash" Then rb1.Checked = True

            If dt.Rows(i).Item(15) = "Checque thru bank" Then rb2.Checked = True
            If dt.Rows(i).Item(15) = "Cash thru bank" Then rb3.Checked = True

            If dt.Rows(i).Item(15) = "Both" Then
                rb4.Checked = True
                If dt.Rows(i).Item(31).ToString = "True" Then
                    rb5.Checked = True
                Else
                    rb6.Checked = True
                End If
            End If

            txtcno.Text = dt.Rows(i).Item(16)
            txtcheque.Text = dt.Rows(i).Item(16)
            txtcamt.Text = Math.Round(dt.Rows(i).Item(17), 2)
            txtmodchamt.Text = Math.Round(dt.Rows(i).Item(17), 2)
            cbobank.Text = dt.Rows(i).Item(18)
            cbobranch.Text = dt.Rows(i).Item(29)
            cboaccno.Text = dt.Rows(i).Item(30)
            txtmodacno.Text = dt.Rows(i).Item(30)
            dtpchdate.Value = dt.Rows(i).Item(19)
            txtoldbalance.Text = Math.Round(dt.Rows(i).Item(20), 2)
            txttin.Text = dt.Rows(i).Item(21)
            txtcst.Text = dt.Rows(i).Item(22)
            txtpanchayath.Text = dt.Rows(i).Item(23)
            txtlmo.Text = dt.Rows(i).Item(24)
            txtlmoregion.Text = dt.Rows(i).Item(25)
            lbltype.Text = dt.Rows(i).Item(26)
            cboexchange.Text = dt.Rows(i).Item(27)
        Next
        txtInvoiceNo.Text = invno
        ' The id is looked up with "ms" joined in front of the invoice number.
        txtoeid.Text = Me.getoeid("ms" & txtInvoiceNo.Text.Trim)
        dt1.Rows.Clear()
        dt1 = se.fetchdcdetails(invno)
        For i1 = 0 To dt1.Rows.Count - 1
            ' NewRowIndex is read before Add, so it is the index the added row takes. For example,
            ' with two rows loaded it is 2, and the third item is written into row 2.
            i = dgv.NewRowIndex
            dgv.Rows.Add()
            ' Detail columns 0 to 11 go into grid cells 1 to 12 by position, and cell 0 is not
            ' set. Columns 12 to 14 go to the grid columns by name.
            dgv.Rows(i).Cells(1).Value = dt1.Rows(i1).Item(0)
            dgv.Rows(i).Cells(2).Value = dt1.Rows(i1).Item(1)
            dgv.Rows(i).Cells(3).Value = dt1.Rows(i1).Item(2)
            dgv.Rows(i).Cells(4).Value = dt1.Rows(i1).Item(3)
            dgv.Rows(i).Cells(5).Value = dt1.Rows(i1).Item(4)
            dgv.Rows(i).Cells(6).Value = dt1.Rows(i1).Item(5)
            dgv.Rows(i).Cells(7).Value = dt1.Rows(i1).Item(6)
            dgv.Rows(i).Cells(8).Value = dt1.Rows(i1).Item(7)
            dgv.Rows(i).Cells(9).Value = dt1.Rows(i1).Item(8)
            dgv.Rows(i).Cells(10).Value = dt1.Rows(i1).Item(9)
            dgv.Rows(i).Cells(11).Value = dt1.Rows(i1).Item(10)
            dgv.Rows(i).Cells(12).Value = dt1.Rows(i1).Item(11)
            dgv.Rows(i).Cells("colmin").Value = dt1.Rows(i1).Item(12)
            dgv.Rows(i).Cells("colmax").Value = dt1.Rows(i1).Item(13)
            dgv.Rows(i).Cells("Colsensi").Value = dt1.Rows(i1).Item(14)
            ' The CGST and SGST cells, with their amounts, are set to zero for every loaded row.
            dgv.Rows(i).Cells("colCGST").Value = 0
            dgv.Rows(i).Cells("colcgstamt").Value = 0
            dgv.Rows(i).Cells("colSGST").Value = 0
            dgv.Rows(i).Cells("colsgstamt").Value = 0
            btnmodify.Enabled = True
            btnprint.Enabled = True
            GroupBox2.Enabled = False
            GroupBox5.Enabled = False
            btnprint.Focus()
        Next

        ' The lookup uses the cheque details the header loop just put on screen. A result of
        ' "True" means the cheque has passed, so the cheque fields are locked. Modify stays
        ' enabled unless the payment mode is rb2.
        Dim checkedstatus As String = Me.getchequestatussearch(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, txtcno.Text.Trim)
        If checkedstatus = "True" Then
            MsgBox("Passed cheque amount can't be modified!")
            txtcamt.Enabled = False
            txtcno.Enabled = False
            cbobank.Enabled = False
            cbobranch.Enabled = False
            cboaccno.Enabled = False
            GroupBox8.Enabled = False
            If rb2.Checked = True Then btnmodify.Enabled = False Else btnmodify.Enabled = True
        End If

    End Sub
End Class
