' Loads a saved machine purchase back into the form by purchase number, decides whether it may
' still be modified, resets the form, and moves focus through the entry fields on Enter and
' Escape. A search first validates the number and calls loadbypno, which fills the header fields
' from a master query and the grid from a detail query. While filling the grid it also checks each
' machine for sold status and pending stamping requests. The search handler then checks the loaded
' cheque and locks controls as needed. The button handlers catch SqlException by closing the form
' and showing login.
Imports System.Data.SqlClient
Partial Public Class machinepurchaseentryvb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties the entry fields and grid, resets both date pickers to today, re-enables the
    ''' distributor, search and GroupBox1 controls, and sets net amount to 0. It then shows the
    ''' company's cash in hand. getcashinhand must return at least one row, or reading Rows(0)
    ''' throws.
    ''' </summary>
    Sub clear()
        txtInvoiceNo.Clear()
        txtDistributer.Clear()
        txtplace.Clear()
        txtSalesman.Clear()
        txtRemarks.Clear()
        txtdiscount.Clear()
        dgv.Rows.Clear()
        txtTAmt.Clear()
        txtNetTax.Clear()
        txtbank.Clear()
        txtchamt.Clear()
        txtcno.Clear()
        dtpchdate.Value = Date.Today
        txtGtotal.Clear()
        txtPAmt.Clear()
        txtBAmt.Clear()
        txtoldbalance.Clear()
        txtGtotal.Clear()
        txtFright.Clear()
        dtpchdate.Text = Date.Today
        dtppDate.Text = Date.Today
        txtDistributer.Enabled = True
        txtsearch.Enabled = True
        GroupBox1.Enabled = True
        txtNetAmt.Text = 0
        txtTIN.Clear()

        Dim dt As New DataTable
        dt = cash.getcashinhand(com.fetch_company)
        ' Rounded to whole units with Math.Round's default to-even rule, e.g. 1234.56 shows 1235
        ' and 1234.5 shows 1234.
        txtcashbal.Text = Math.Round(dt.Rows(0)(0))

    End Sub

    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        Try
            Call clear()
            ' Clearing first and then rerunning the Load handler rebuilds the form as it was when
            ' first opened.
            machinepurchaseentryvb_Load(sender, e)
            Dim checkdemo As String
            checkdemo = checkdemo1()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click


        Try
            ' Or evaluates both sides, so empty text and text such as "12a" are both rejected
            ' before any query runs.
            If txtsearch.Text = "" Or Not IsNumeric(txtsearch.Text.Trim) Then
                MsgBox("Please enter a valid PNO", MsgBoxStyle.Information, "Purchase Entry")
                txtsearch.Clear()
                txtsearch.Focus()
                Exit Sub
            End If
            Dim stamping As Boolean
            ' Fills the whole form and returns True only if a grid machine has an open stamping
            ' request.
            stamping = loadbypno()
            Dim Accno As String
            ' Uses the bank, branch, account and cheque number that loadbypno just placed in these
            ' controls, so it must come after that call.
            Accno = getchequestatussearch(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, txtcno.Text.Trim)
            If Accno = "True" Then
                MsgBox("Passed cheque amount can't be modified!")

                txtchamt.Enabled = False
                txtcno.Enabled = False
                cbobank.Enabled = False
                cbobranch.Enabled = False
                cboaccno.Enabled = False
                GroupBox1.Enabled = False
                ' For the rb2 payment mode the entry cannot be modified at all once its cheque has
                ' passed; other modes keep Modify available with the cheque fields locked.
                If rb2.Checked = True Then
                    btnmodify.Enabled = False
                Else
                    btnmodify.Enabled = True
                End If
            End If

            ' Runs after the cheque check, so a pending stamping request disables Modify even
            ' where the cheque branch had just enabled it.
            If stamping = True Then
                MsgBox("Stamping Request Exist, You can't modify ", MsgBoxStyle.Information)
                btnmodify.Enabled = False
                Exit Sub
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try


    End Sub
    ''' <summary>
    ''' Reads the purchase in two queries, the master row into the header fields and the detail rows
    ''' into dgv. It returns False when the number is not found or any exception is caught, because
    ''' stamping keeps its initial value.
    ''' </summary>
    Public Function loadbypno() As Boolean

        Dim stamping As Boolean = False
        Try
            Dim dtm As New DataTable
            Dim dt As New DataTable
            ' e works as a flag, set to 1 when any detail row is already sold; i is reused later
            ' as the grid row index.
            Dim i, e, j As Integer
            dtm.Rows.Clear()
            dtm = mac.fetchmasterdetails(txtsearch.Text.Trim)
            If dtm.Rows.Count <= 0 Then
                MsgBox("purchase number does not exist")
                Exit Function
            End If
            ' Every master row writes the same controls, so with several rows the last one decides
            ' what is shown.
            For i = 0 To dtm.Rows.Count - 1
                lblPNo.Text = txtsearch.Text.Trim
                txtInvoiceNo.Text = dtm.Rows(i)(0)
                txtDistributer.Text = dtm.Rows(i)(1)
                txtplace.Text = dtm.Rows(i)(2)
                txtSalesman.Text = dtm.Rows(i)(3)
                ' txtTAmt gets column 4 here but is overwritten from column 13 further down;
                ' txtBillAmt keeps column 4.
                txtTAmt.Text = Math.Round(dtm.Rows(i)(4), 2)
                txtBillAmt.Text = Math.Round(dtm.Rows(i)(4), 2)
                txtPAmt.Text = Math.Round(dtm.Rows(i)(5), 2)
                txtRemarks.Text = dtm.Rows(i)(7)
                dtppDate.Value = dtm.Rows(i)(8)
                Dim mode As String = dtm.Rows(i)(9)
                cmbchoice.Text = dtm.Rows(i)(10)
                cmbstate.Text = dtm.Rows(i)(11)
                txtTIN.Text = IIf(IsDBNull(dtm.Rows(i)(23)), "", dtm.Rows(i)(23))
                ' The stored mode string picks the radio button; a value matching none of the four
                ' leaves the buttons as they were.
                If mode = "Cash" Then
                    rb1.Checked = True
                End If
                If mode = "Checque thru bank" Then
                    rb2.Checked = True
                End If
                If mode = "Cash thru bank" Then
                    rb3.Checked = True
                End If
                If mode = "Both" Then
                    rb4.Checked = True
                    ' Only for "Both" is column 22 consulted, compared as the text "True" to
                    ' choose rb5 over rb6.
                    If dtm.Rows(i)(22) = "True" Then
                        rb5.Checked = True
                    Else
                        rb6.Checked = True
                    End If
                End If
                txtcno.Text = dtm.Rows(i)(10)
                txtcheque.Text = dtm.Rows(i)(10)
                txtchamt.Text = Math.Round(dtm.Rows(i)(11), 2)
                ' The txtmod fields hold second copies of the loaded cheque amount, paid amount
                ' and account number next to the editable fields.
                txtmodchamt.Text = Math.Round(dtm.Rows(i)(11), 2)
                txtdiscount.Text = Math.Round(dtm.Rows(i)(12), 2)
                txtTAmt.Text = Math.Round(dtm.Rows(i)(13), 2)
                txtNetTax.Text = Math.Round(dtm.Rows(i)(14), 2)
                txtGtotal.Text = Math.Round(dtm.Rows(i)(15), 2)
                txtbank.Text = dtm.Rows(i)(16)
                cbobank.Text = dtm.Rows(i)(16)
                txtoldbalance.Text = Math.Round(dtm.Rows(i)(17), 2)
                txtBAmt.Text = Math.Round(dtm.Rows(i)(6), 2)
                txtPAmt.Text = Math.Round(dtm.Rows(i)(5), 2)
                txtmodpamt.Text = Math.Round(dtm.Rows(i)(5), 2)

                dtpchdate.Text = dtm.Rows(i)(18)
                txtFright.Text = Math.Round(dtm.Rows(i)(19), 2)
                cbobranch.Text = dtm.Rows(i)(20)
                cboaccno.Text = dtm.Rows(i)(21)
                txtmodacno.Text = dtm.Rows(i)(21)


            Next
            ' Val reads the leading number and gives 0 for empty text, e.g. 1180 and 180 give
            ' 1000; txttax is not set in this method.
            txtNetAmt.Text = Val(txtTAmt.Text) - Val(txttax.Text)
            ' The key is "mpu" plus the purchase number, e.g. "mpu42".
            txtoeid.Text = getoeid("mpu" & lblPNo.Text.Trim)
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = mac.fetchdetails(txtsearch.Text.Trim)
            For j = 0 To dt.Rows.Count - 1
                ' NewRowIndex read before Add is the index the added row receives, so cell 1 gets
                ' a serial number counting from 1.
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = (i + 1)
                dgv.Rows(i).Cells(2).Value = dt.Rows(j)(0)
                dgv.Rows(i).Cells(3).Value = dt.Rows(j)(1)
                dgv.Rows(i).Cells(4).Value = dt.Rows(j)(2)
                dgv.Rows(i).Cells(5).Value = dt.Rows(j)(3)
                dgv.Rows(i).Cells(6).Value = dt.Rows(j)(4)
                dgv.Rows(i).Cells("colMachineCode").Value = dt.Rows(j)(9)
                ' Null choice and state become empty text, and null price and tax become 0, so the
                ' grid never holds DBNull in these columns.
                If dt.Rows(j)(5) Is DBNull.Value Then
                    dgv.Rows(i).Cells("colchoice").Value = ""
                Else
                    dgv.Rows(i).Cells("colchoice").Value = dt.Rows(j)(5)
                End If
                If dt.Rows(j)(6) Is DBNull.Value Then
                    dgv.Rows(i).Cells("colstate").Value = ""
                Else
                    dgv.Rows(i).Cells("colstate").Value = dt.Rows(j)(6)
                End If
                If dt.Rows(j)(7) Is DBNull.Value Then
                    dgv.Rows(i).Cells("colSprice").Value = 0
                Else
                    dgv.Rows(i).Cells("colSprice").Value = dt.Rows(j)(7)
                End If
                If dt.Rows(j)(8) Is DBNull.Value Then
                    dgv.Rows(i).Cells("colStax").Value = 0
                Else
                    dgv.Rows(i).Cells("colStax").Value = dt.Rows(j)(8)
                End If
                ' The first three detail columns identify the item; "exist" means it has been
                ' sold.
                Dim str As String = checksoldstatus(dt.Rows(j)(0), dt.Rows(j)(1), dt.Rows(j)(2))
                If str = "exist" Then
                    e = 1
                End If
                ' After one machine is found in a request, the remaining rows skip the lookup.
                If Not stamping Then
                    stamping = IsExistInRequest(dgv.Rows(j).Cells("colMachineCode").Value)
                End If
            Next
            ' A successful load locks the search and distributor fields and swaps Purchase for
            ' Modify, unless a sold item disables Modify again.
            txtsearch.Enabled = False
            btnmodify.Enabled = True
            btnPurchase.Enabled = False
            txtDistributer.Enabled = False
            If e = 1 Then
                MsgBox("sold item Can't be modify")
                btnmodify.Enabled = False
            End If
        Catch ex As Exception
            MsgBox("Purchase No. Does Not Exist")

        End Try
        Return stamping
    End Function
    ''' <summary>
    ''' Queries stampingrequest for the machine with status 0 through the parameterised command on
    ''' con.dupcon. It returns whether any row came back, and closes the reader before returning so
    ''' the shared connection can run the next command.
    ''' </summary>
    Private Function IsExistInRequest(ByVal MachineID As String) As Boolean
        Dim cm As New SqlCommand("SELECT machine_id FROM stampingrequest WHERE (machine_id = @machine_id) and status=0", con.dupcon)
        cm.Parameters.Add("@machine_id", SqlDbType.VarChar, 500).Value = MachineID
        Dim dr As SqlDataReader = cm.ExecuteReader
        If dr.HasRows Then
            IsExistInRequest = True
        Else
            IsExistInRequest = False
        End If
        dr.Close()
        Return IsExistInRequest
    End Function

    Private Sub txtDistributer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDistributer.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Looks up balance and credit limit for the trimmed, upper-cased name as a "Creditor"
            ' before focus moves on.
            txtoldbalance.Text = mac.fetcholdbalance(txtDistributer.Text.Trim.ToUpper, "Creditor")
            txtcreditlimit.Text = mac.fetchcreditlimit(txtDistributer.Text.Trim.ToUpper, "Creditor")
            txtplace.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtInvoiceNo.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The KeyDown handlers form a focus chain: date, invoice, distributor, place, TIN, then
    ''' salesman, remarks and choice on Enter, with Escape stepping back.
    ''' </summary>
    Private Sub dtppDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtppDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtInvoiceNo.Focus()
        End If
    End Sub
    Private Sub txtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvoiceNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDistributer.Focus()
        End If
    End Sub

    Private Sub txtplace_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtplace.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTIN.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtDistributer.Focus()
        End If
    End Sub
    Private Sub txtSalesman_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesman.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRemarks.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtTIN.Focus()
        End If
    End Sub
    Private Sub txtRemarks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRemarks.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbchoice.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtSalesman.Focus()
        End If
    End Sub


    ''' <summary>
    ''' No Handles clause, so this runs only if attached with AddHandler; S jumps straight to the
    ''' Purchase button.
    ''' </summary>
    Private Sub cbocompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            cbomodel.Focus()
        End If
        If e.KeyCode = Keys.S Then
            btnPurchase.Focus()
        End If
    End Sub
    Private Sub cbomodel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtQty.Focus()
        End If
    End Sub

    Private Sub txttax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txttax.GotFocus

    End Sub
    ''' <summary>
    ''' Enter goes to sale price, Tab to discount and Escape back to purchase price.
    ''' </summary>
    Private Sub txttax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txttax.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSPrice.Focus()
        End If
        If e.KeyCode = Keys.Tab Then
            txtdiscount.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtPPrice.Focus()
        End If
    End Sub
End Class
