' Loads an active sale (status 1) by invoice number into this form. The search button calls
' reloadsalesmaster, which first reads the header row from machine_sale_master into the text boxes
' and radio buttons. It then reads the item rows from machine_sale_details into the grid. Both
' queries share one connection, opened only if closed and closed after each Fill. Once any item
' row is shown, the invoice box and GroupBox2 are locked.
Imports System.Data.SqlClient
Public Class SalesReturnDetails

    ''' <summary>
    ''' Supplies sqlcon, the one connection both queries use in turn.
    ''' </summary>
    Dim con As New connectionclass
    Sub btnsearch_Click(sender As Object, e As EventArgs) Handles btnsearch.Click
        reloadsalesmaster()
    End Sub

    Sub reloadsalesmaster()
        Dim adp As SqlDataAdapter
        Dim tab As DataTable

        Dim adp1 As SqlDataAdapter

        Dim tab1 As New DataTable
        ' Clearing the grid first keeps a repeat search from stacking rows from the previous
        ' invoice.
        dgv.Rows.Clear()
        Dim i As Integer
        Dim u As String
        ' u is the trimmed, upper-cased entry and is written back to the box after the header
        ' loop. The queries themselves use the trimmed text as typed.
        u = (txtInvoiceNo.Text.Trim).toupper
        tab = New DataTable

        ' The fields below are read by column position, so any change to this select list's order
        ' shifts every Item index.
        adp = New SqlDataAdapter("select  customer , address , phone, place , saledate,  taxamt , cess , total , discount , netamt , granttotal, balamt,paidamt,saletype,mobile,mode,cno,camt,bank,chdate,oldbalance,tin,cst,panchayath,lmo,lmoregion,type,exchange,paymode,payday,installamt,s_choice,state,fright,branch,accno,checkstate from machine_sale_master where invoiceno=@invoiceno and status=1", con.sqlcon)
        adp.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = txtInvoiceNo.Text.Trim
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp.Fill(tab)
        con.sqlcon.Close()
        ' If no row matches, the header fields keep their earlier values. If several match, each
        ' overwrites the last.
        For i = 0 To tab.Rows.Count - 1
            txtName.Text = tab.Rows(i).Item(0)
            txtaddress.Text = tab.Rows(i).Item(1)
            txtPhone.Text = tab.Rows(i).Item(2)
            txtplace.Text = tab.Rows(i).Item(3)
            dtpPaydate.Text = tab.Rows(i).Item(4)
            ' Values passed to Math.Round or assigned straight to text must not be DBNull, or the
            ' conversion throws. Only branch, accno, s_choice and state are checked for null.
            txtTaxAmt.Text = Math.Round(tab.Rows(i).Item(5), 2)
            txtCess.Text = Math.Round(tab.Rows(i).Item(6), 2)
            txtTotal.Text = Math.Round(tab.Rows(i).Item(7), 2)

            txtBillAmt.Text = Math.Round(tab.Rows(i).Item(7), 2)
            txtdiscount.Text = Math.Round(tab.Rows(i).Item(8), 2)
            ' This replaces the total just shown with netamt. txtBillAmt keeps the total column.
            txtTotal.Text = Math.Round(tab.Rows(i).Item(9), 2)
            txtBalAmt.Text = Math.Round(tab.Rows(i).Item(11), 2)
            txtPaidAmt.Text = Math.Round(tab.Rows(i).Item(12), 2)

            txtFright.Text = Math.Round(tab.Rows(i).Item(33), 2)

            If tab.Rows(i).Item(34) Is DBNull.Value Then
                cbobranch.Text = ""
            Else
                cbobranch.Text = tab.Rows(i).Item(34)
            End If
            If tab.Rows(i).Item(35) Is DBNull.Value Then
                cboaccno.Text = ""
            Else
                cboaccno.Text = tab.Rows(i).Item(35)
            End If
            If tab.Rows(i).Item(31) Is DBNull.Value Then
                cmbchoice.Text = ""
            Else
                cmbchoice.Text = tab.Rows(i).Item(31)
            End If
            If tab.Rows(i).Item(32) Is DBNull.Value Then
                cmbstate.Text = ""
            Else
                cmbstate.Text = tab.Rows(i).Item(32)
            End If


            ' ch is the mode column and ex is checkstate. Mode picks one of rb1 to rb4. For
            ' "Both", checkstate decides between rb5 and rb6. For example, mode "Both" with
            ' checkstate "True" checks rb4 and rb5 and sets intex to 1. A mode matching none of
            ' the four leaves every button as it was.
            Dim ch As String
            ch = tab.Rows(i).Item(15)
            Dim ex As String
            ex = tab.Rows(i).Item(36)
            Dim intex As Integer
            If ch = "Cash" Then
                rb1.Checked = True
                intex = 0
            End If
            If ch = "Checque thru bank" Then
                rb2.Checked = True
                intex = 1
            End If
            If ch = "Cash thru bank" Then
                rb3.Checked = True
                intex = 0
            End If
            If ch = "Both" Then
                rb4.Checked = True
                If ex = "True" Then
                    rb5.Checked = True
                    intex = 1
                Else
                    rb6.Checked = True
                    intex = 0
                End If

            End If
            txtcno.Text = tab.Rows(i).Item(16)
            txtcamt.Text = Math.Round(tab.Rows(i).Item(17), 2)
            cbobank.Text = tab.Rows(i).Item(18)
            dtpchdate.Value = tab.Rows(i).Item(19)



            txtoldbalance.Text = Math.Round(tab.Rows(i).Item(20), 2)

            txttin.Text = tab.Rows(i).Item(21)
            txtcst.Text = tab.Rows(i).Item(22)
            txtpanchayath.Text = tab.Rows(i).Item(23)
            txtlmo.Text = tab.Rows(i).Item(24)
            txtlmoregion.Text = tab.Rows(i).Item(25)

            cboexchange.Text = tab.Rows(i).Item(27)
            cbomode.Text = tab.Rows(i).Item(28)
            ' For "Weekly" the payday value goes to txtpayday. Otherwise it is parsed as a date
            ' and overwrites the sale date already put in dtpPaydate.
            If tab.Rows(i).Item(28) = "Weekly" Then
                txtpayday.Text = tab.Rows(i).Item(29)
            Else
                dtpPaydate.Text = Convert.ToDateTime(tab.Rows(i).Item(29))
            End If
            txtinstallamt.Text = Math.Round(tab.Rows(i).Item(30), 2)

        Next
        txtInvoiceNo.Text = u
        tab1.Rows.Clear()
        adp1 = New SqlDataAdapter("select ItemSlno , Company , Model, MeSlno, Capacity, Garanty, Price, TaxPer,TaxAmt, netvalue, stampedDate,certno,warantystatus,minvalue,maxvalue,sensitivity from machine_sale_details where invoiceno=@invoiceno and status=1", con.sqlcon)
        adp1.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = txtInvoiceNo.Text.Trim
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp1.Fill(tab1)

        con.sqlcon.Close()

        ' Each detail row fills grid cells 1 to 13 by position, leaving cell 0 unset. The last
        ' three cells are filled by column name.
        For i = 0 To tab1.Rows.Count - 1
            Dim n As Integer

            ' n is read before Add so it indexes the row that Add creates.
            n = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(n).Cells(1).Value = tab1.Rows(i).Item(0)
            dgv.Rows(n).Cells(2).Value = tab1.Rows(i).Item(1)
            dgv.Rows(n).Cells(3).Value = tab1.Rows(i).Item(2)
            dgv.Rows(n).Cells(4).Value = tab1.Rows(i).Item(3)
            dgv.Rows(n).Cells(5).Value = tab1.Rows(i).Item(4)
            dgv.Rows(n).Cells(6).Value = tab1.Rows(i).Item(5)
            dgv.Rows(n).Cells(7).Value = tab1.Rows(i).Item(6)
            dgv.Rows(n).Cells(8).Value = tab1.Rows(i).Item(7)
            dgv.Rows(n).Cells(9).Value = tab1.Rows(i).Item(8)
            dgv.Rows(n).Cells(10).Value = tab1.Rows(i).Item(9)
            dgv.Rows(n).Cells(11).Value = tab1.Rows(i).Item(10)
            dgv.Rows(n).Cells(12).Value = tab1.Rows(i).Item(11)
            dgv.Rows(n).Cells(13).Value = tab1.Rows(i).Item(12)
            dgv.Rows(n).Cells("colmin").Value = tab1.Rows(i).Item(13)
            dgv.Rows(n).Cells("colmax").Value = tab1.Rows(i).Item(14)
            dgv.Rows(n).Cells("Colsensi").Value = tab1.Rows(i).Item(15)
            ' Locking happens inside the loop, so an invoice with no detail rows leaves the
            ' invoice box and GroupBox2 editable for another search.
            txtInvoiceNo.Enabled = False
            GroupBox2.Enabled = False
        Next

    End Sub
End Class
