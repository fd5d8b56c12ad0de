' Shows a saved machine purchase, looked up by the number typed in txtsearch, so that it can be
' viewed for a return. Opening the form runs the same search as the button, and both paths end in
' loadbypno. That method first reads the purchase header from MECHINE_PURCHASE_MASTER into the
' text boxes and payment option buttons. It then reads the purchase lines from
' MECHINE_PURCHASE_details into the grid dgv. Both queries use the connection held by con and open
' it only when it is closed.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Public Class purchaseReturnDetails
    Dim con As New connectionclass
    Dim mac As New machinepurchaseentryclass
    ''' <summary>
    ''' The search runs as the form loads, so whatever txtsearch holds when the form opens is looked
    ''' up at once.
    ''' </summary>
    Private Sub purchaseReturnDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnsearch_Click(sender, e)
    End Sub
    Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        loadbypno()

    End Sub
    ''' <summary>
    ''' Any exception in the steps below ends in the single not-found message, including an empty
    ''' result, a failed conversion or a failed connection.
    ''' </summary>
    Sub loadbypno()
        Try


            Dim dt1 As New DataTable
            Dim da1 As New SqlDataAdapter("select BILLNO, DISTRIBUTER,place, SALESMAN, ACTUALPRICE, PAIDAMOUNT, BALAMOUNT, REMARKS, PDATE,modeofpayment,checqueno,camt,discount,tamt,nettaxamt,gtotal,bank,oldbalance,chdate,fright,branch,accno,checkstate FROM MECHINE_PURCHASE_MASTER where purchaseno=@pno", con.sqlcon)


            ' The header query binds the purchase number as text, trimmed of surrounding spaces.
            da1.SelectCommand.Parameters.Add("@pno", SqlDbType.VarChar, 100).Value = txtsearch.Text.Trim


            If (con.sqlcon.State = ConnectionState.Closed) Then
                con.sqlcon.Open()

            End If
            da1.Fill(dt1)
            ' When no purchase matches, Rows(0) throws and the Catch shows the not-found message;
            ' a null bill number instead leaves the method without any message.
            If dt1.Rows(0).Item(0) Is DBNull.Value Then Exit Sub

            con.sqlcon.Close()


            ' Each matched row writes to the same controls, so if there are several rows, the last
            ' one is what stays on screen.
            For i As Integer = 0 To dt1.Rows.Count - 1
                txtInvoiceNo.Text = dt1.Rows(i).Item(0)

                txtDistributer.Text = dt1.Rows(i).Item(1)
                txtplace.Text = dt1.Rows(i).Item(2)
                txtSalesman.Text = dt1.Rows(i).Item(3)
                txtTAmt.Text = Math.Round(dt1.Rows(i)(4), 2)
                txtBillAmt.Text = Math.Round(dt1.Rows(i)(4), 2)
                txtPAmt.Text = Math.Round(dt1.Rows(i)(5), 2)
                txtRemarks.Text = dt1.Rows(i).Item(7)
                dtppDate.Value = dt1.Rows(i).Item(8)
                Dim value As String = dt1.Rows(i).Item(9)
                ' The payment mode text selects one of four buttons. Only "Both" also reads
                ' checkstate (column 22), compared with the text "True", to choose between rb5 and
                ' rb6.
                If value = "Cash" Then
                    rb1.Checked = True
                End If
                If value = "Checque thru bank" Then
                    rb2.Checked = True
                End If
                If value = "Cash thru bank" Then
                    rb3.Checked = True
                End If
                If value = "Both" Then
                    rb4.Checked = True
                    If dt1.Rows(i)(22) = "True" Then
                        rb5.Checked = True
                    Else
                        rb6.Checked = True
                    End If

                End If
                txtcno.Text = dt1.Rows(i).Item(10)
                txtchamt.Text = Math.Round(dt1.Rows(i)(11), 2)
                txtdiscount.Text = Math.Round(dt1.Rows(i)(12), 2)
                ' txtTAmt was filled from ACTUALPRICE above; this line replaces that value with
                ' the tamt column.
                txtTAmt.Text = Math.Round(dt1.Rows(i)(13), 2)
                txtNetTax.Text = Math.Round(dt1.Rows(i)(14), 2)
                cbobank.Text = dt1.Rows(i)(16)
                txtoldbalance.Text = Math.Round(dt1.Rows(i)(17), 2)
                txtBAmt.Text = Math.Round(dt1.Rows(i)(6), 2)
                txtPAmt.Text = Math.Round(dt1.Rows(i)(5), 2)
                dtpcdate.Text = dt1.Rows(i).Item(18)
                txtFright.Text = Math.Round(dt1.Rows(i)(19), 2)
                cbobranch.Text = dt1.Rows(i).Item(20)
                cboaccno.Text = dt1.Rows(i).Item(21)
            Next

            dgv.Rows.Clear()
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select company,model,meslno,price,taxamt,s_choice,state,s_price ,stax FROM MECHINE_PURCHASE_details where purchaseno=@pno ", con.sqlcon)
            ' The detail query binds the number as BigInt, so search text that is not a whole
            ' number fails conversion during Fill and reaches the Catch.
            da.SelectCommand.Parameters.Add("@pno", SqlDbType.BigInt, 100).Value = txtsearch.Text.Trim
            If (con.sqlcon.State = ConnectionState.Closed) Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows(0).Item(0) Is DBNull.Value Then Exit Sub
            con.sqlcon.Close()
            For i As Integer = 0 To dt.Rows.Count - 1
                ' NewRowIndex, read before Add, is the index the added row takes. The serial cell
                ' is that index plus one, so the first line gets 1.
                Dim xx As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(xx).Cells(1).Value = xx + 1
                dgv.Rows(xx).Cells(2).Value = dt.Rows(i).Item(0)
                dgv.Rows(xx).Cells(3).Value = dt.Rows(i).Item(1)
                dgv.Rows(xx).Cells(4).Value = dt.Rows(i).Item(2)
                dgv.Rows(xx).Cells(5).Value = dt.Rows(i).Item(3)
                dgv.Rows(xx).Cells(6).Value = dt.Rows(i).Item(4)
                ' Null optional columns become "" for the text cells and 0 for the price and tax
                ' cells, so every grid cell holds a defined value.
                If dt.Rows(i).Item(5) Is DBNull.Value Then
                    dgv.Rows(xx).Cells("colchoice").Value = ""
                Else
                    dgv.Rows(xx).Cells("colchoice").Value = dt.Rows(i).Item(5)
                End If
                If dt.Rows(i).Item(6) Is DBNull.Value Then
                    dgv.Rows(xx).Cells("colstate").Value = ""
                Else
                    dgv.Rows(xx).Cells("colstate").Value = dt.Rows(i).Item(6)
                End If
                If dt.Rows(i).Item(7) Is DBNull.Value Then
                    dgv.Rows(xx).Cells("colSprice").Value = 0
                Else
                    dgv.Rows(xx).Cells("colSprice").Value = dt.Rows(i).Item(7)
                End If
                If dt.Rows(i).Item(8) Is DBNull.Value Then
                    dgv.Rows(xx).Cells("colStax").Value = 0
                Else
                    dgv.Rows(xx).Cells("colStax").Value = dt.Rows(i).Item(8)
                End If
            Next
            ' After a successful load, the search box is locked, which keeps the shown data tied
            ' to that purchase number.
            txtsearch.Enabled = False
            txtDistributer.Enabled = False
        Catch ex As Exception
            MsgBox("Purchase No. Does Not Exist")
        End Try
    End Sub
End Class
