' Resets, searches and loads a saved machine purchase, found by its purchase number, into the
' form's header fields and item grid. It also locks editing when the purchase cannot safely be
' changed. The search button first checks the number, then calls loadbypno. That call fills the
' header from mac.fetchmasterdetails and the grid from mac.fetchdetails, and it checks each item
' against sales and the pending stamping requests. The search handler then applies cheque-status
' and stamping locks on top of what loadbypno enabled. clear and the refresh button return the
' form to a blank new-entry state, and the handlers close the form and show login on any
' SqlException.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Math
Imports System.Windows.Forms
Partial Public Class machinepurchaseentryvbOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties the entry fields and grid, puts dates back to today, re-enables search and
    ''' distributor entry, and zeroes the totals. It then reloads the company's cash in hand,
    ''' reading the first cell of the first row, so that result must contain at least one row. It
    ''' also shows a fresh machine ID with an "M" prefix.
    ''' </summary>
    Sub clear()
        txtgst.Text = ""
        txtInvoiceNo.Clear()
        txtDistributer.Clear()
        txtplace.Clear()
        txtSalesman.Clear()
        txtRemarks.Clear()
        txtSSlno.Clear()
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
        txtSSlno.Text = ""
        txtESlno.Text = ""
        txttcgst.Text = 0
        txttsgst.Text = 0
        chkIsNumeric.Checked = False
        txtTIN.Clear()
        Dim dt As New DataTable
        dt = cash.getcashinhand(com.fetch_company())
        ' Cash in hand is rounded to a whole number for display, so 1520.6 shows as 1521.
        txtcashbal.Text = Math.Round(dt.Rows(0)(0))
        lblMachineID.Text = "M" & GenerateMachineID()
    End Sub

    ''' <summary>
    ''' clear must run before the load routine, so the form is reloaded from an empty state rather
    ''' than on top of a previously searched purchase.
    ''' </summary>
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        Try
            clear()
            machinepurchaseentryvb_Load(sender, e)
            Dim demoStatus As String = checkdemo1()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        Try
            ' The purchase number must be non-empty and numeric after trimming; otherwise the box
            ' is cleared and refocused, and nothing is loaded.
            If txtsearch.Text = "" Or Not IsNumeric(txtsearch.Text.Trim) Then
                MsgBox("Please enter a valid PNO", MsgBoxStyle.Information, "Purchase Entry")
                txtsearch.Clear()
                txtsearch.Focus()
            Else
                Dim stampingRequest As Boolean = loadbypno()
                ' Cheque status is looked up from the bank, branch, account and cheque number that
                ' loadbypno has just written into the controls, so this call must come after
                ' loading.
                Dim ch As String = getchequestatussearch(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, txtcno.Text.Trim)
                If ch = "True" Then
                    MsgBox("Passed cheque amount can't be modified!")
                    txtchamt.Enabled = False
                    txtcno.Enabled = False
                    cbobank.Enabled = False
                    cbobranch.Enabled = False
                    cboaccno.Enabled = False
                    GroupBox1.Enabled = False
                    ' After a passed cheque, modify stays allowed only when rb2 is not the
                    ' selected payment mode, because the cheque fields and payment group are
                    ' already locked.
                    If rb2.Checked = True Then
                        btnmodify.Enabled = False
                    Else
                        btnmodify.Enabled = True
                    End If
                End If
                ' This check comes last so that a pending stamping request overrides any earlier
                ' decision to enable modify.
                If stampingRequest = True Then
                    MsgBox("Stamping Request Exist, You Can't Modify", MsgBoxStyle.Information)
                    btnmodify.Enabled = False
                    Exit Sub
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Reports whether the machine has any stampingrequest row with status 0. Any matching row is
    ''' enough to return True, and the reader is closed before returning.
    ''' </summary>
    Private Function IsExistInRequest(ByVal MachineID As String) As Boolean
        Dim Exist As Boolean = False
        Dim cmd As New SqlClient.SqlCommand("SELECT machine_id FROM stampingrequest WHERE (machine_id = @machine_id) and status=0", con.dupcon())
        cmd.Parameters.Add("@machine_id", SqlDbType.VarChar, 500).Value = MachineID
        Dim dr As SqlDataReader = cmd.ExecuteReader
        If dr.HasRows Then
            Exist = True
        Else
            Exist = False
        End If
        dr.Close()
        Return Exist
    End Function

    ''' <summary>
    ''' Fills the form from the purchase number in txtsearch and returns True when any loaded
    ''' machine has a pending stamping request. Sold items disable modify here. On a missing
    ''' purchase, or on any error, the function returns the flag as far as it got (False when
    ''' nothing was checked).
    ''' </summary>
    Public Function loadbypno() As Boolean
        Dim requestExist As Boolean = False
        Dim sold As Integer = 0
        Try
            Dim dt As New DataTable
            Dim dt2 As New DataTable
            dt.Rows.Clear()
            dt = mac.fetchmasterdetails(txtsearch.Text.Trim)
            ' If several master rows come back, each one overwrites the same controls, so the last
            ' row's values are what remain shown.
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    txtInvoiceNo.Text = dt.Rows(i)(0)
                    txtDistributer.Text = dt.Rows(i)(1)
                    txtplace.Text = dt.Rows(i)(2)
                    txtSalesman.Text = dt.Rows(i)(3)
                    txtTAmt.Text = Math.Round(dt.Rows(i)(4), 2)
                    txtBillAmt.Text = Math.Round(dt.Rows(i)(4), 2)
                    txtPAmt.Text = Math.Round(dt.Rows(i)(5), 2)
                    txtRemarks.Text = dt.Rows(i)(7)
                    dtppDate.Value = dt.Rows(i)(8)
                    Dim chequetype As String = dt.Rows(i)(9)
                    cmbchoice.Text = dt.Rows(i)(10)
                    cmbstate.Text = dt.Rows(i)(11)
                    ' The tax ID column may be null in the database, in which case an empty box is
                    ' shown.
                    txtTIN.Text = IIf(IsDBNull(dt.Rows(i)(23)), "", dt.Rows(i)(23))
                    If chequetype = "Cash" Then
                        rb1.Checked = True
                    End If
                    If chequetype = "Checque thru bank" Then
                        rb2.Checked = True
                    End If
                    If chequetype = "Cash thru bank" Then
                        rb3.Checked = True
                    End If
                    If chequetype = "Both" Then
                        rb4.Checked = True
                        ' Column 22 is compared with the string "True" to choose between rb5 and
                        ' rb6 for the "Both" payment mode.
                        If dt.Rows(i)(22) = "True" Then
                            rb5.Checked = True
                        Else
                            rb6.Checked = True
                        End If
                    End If
                    ' The GST percentages and tax are zeroed here, so the net amount computed
                    ' after the loop equals the total amount.
                    txtsgstp.Text = 0
                    txtcgstp.Text = 0
                    txttax.Text = 0
                    txtcno.Text = dt.Rows(i)(10)
                    txtcheque.Text = dt.Rows(i)(10)
                    txtchamt.Text = Math.Round(dt.Rows(i)(11), 2)
                    txtmodchamt.Text = Math.Round(dt.Rows(i)(11), 2)
                    txtdiscount.Text = Math.Round(dt.Rows(i)(12), 2)
                    txtTAmt.Text = Math.Round(dt.Rows(i)(13), 2)
                    txtNetTax.Text = Math.Round(dt.Rows(i)(14), 2)
                    txtGtotal.Text = Math.Round(dt.Rows(i)(15), 2)
                    txtbank.Text = dt.Rows(i)(16)
                    cbobank.Text = dt.Rows(i)(16)
                    txtoldbalance.Text = Math.Round(dt.Rows(i)(17), 2)
                    txtBAmt.Text = Math.Round(dt.Rows(i)(6), 2)
                    txtPAmt.Text = Math.Round(dt.Rows(i)(5), 2)
                    txtmodpamt.Text = Math.Round(dt.Rows(i)(5), 2)
                    dtpchdate.Text = dt.Rows(i)(18)
                    txtFright.Text = Math.Round(dt.Rows(i)(19), 2)
                    cbobranch.Text = dt.Rows(i)(20)
                    cboaccno.Text = dt.Rows(i)(21)
                    txtmodacno.Text = dt.Rows(i)(21)
                    txtgst.Text = dt.Rows(i)(26)
                    cmbstate.Text = dt.Rows(i)(27)
                    txtst_code.Text = dt.Rows(i)(28)
                    txttsgst.Text = dt.Rows(i)(29)
                    txttcgst.Text = dt.Rows(i)(30)
                Next
                ' Val turns non-numeric text into 0. For example, a total of 1180 with tax 0 gives
                ' a net amount of 1180.
                txtNetAmt.Text = Val(txtTAmt.Text) - Val(txttax.Text)
                ' The key passed to getoeid is "mpu" followed by the purchase number label,
                ' trimmed.
                txtoeid.Text = getoeid("mpu" & lblPNo.Text.Trim)
                dt2.Rows.Clear()
                dgv.Rows.Clear()
                dt2 = mac.fetchdetails(txtsearch.Text.Trim)
                For i As Integer = 0 To dt2.Rows.Count - 1
                    ' NewRowIndex is read before Rows.Add, so it is the index the added row
                    ' receives. The serial cell is that index plus one, so the first item gets 0
                    ' and shows 1.
                    Dim row As Integer = dgv.NewRowIndex
                    dgv.Rows.Add()
                    dgv.Rows(row).Cells(1).Value = row + 1
                    dgv.Rows(row).Cells(2).Value = dt2.Rows(i)(0)
                    dgv.Rows(row).Cells(3).Value = dt2.Rows(i)(1)
                    dgv.Rows(row).Cells(4).Value = dt2.Rows(i)(2)
                    dgv.Rows(row).Cells(5).Value = dt2.Rows(i)(3)
                    dgv.Rows(row).Cells(6).Value = dt2.Rows(i)(4)
                    dgv.Rows(row).Cells("colMachineID").Value = dt2.Rows(i)(9)
                    ' Null choice and state become empty strings, and the null price, tax and GST
                    ' columns below become 0, so later grid arithmetic never meets DBNull.
                    If dt2.Rows(i)(5) Is DBNull.Value Then
                        dgv.Rows(row).Cells("colchoice").Value = ""
                    Else
                        dgv.Rows(row).Cells("colchoice").Value = dt2.Rows(i)(5)
                    End If
                    If dt2.Rows(i)(6) Is DBNull.Value Then
                        dgv.Rows(row).Cells("colstate").Value = ""
                    Else
                        dgv.Rows(row).Cells("colstate").Value = dt2.Rows(i)(6)
                    End If
                    If dt2.Rows(i)(7) Is DBNull.Value Then
                        dgv.Rows(row).Cells("colSprice").Value = 0
                    Else
                        dgv.Rows(row).Cells("colSprice").Value = dt2.Rows(i)(7)
                    End If
                    If dt2.Rows(i)(8) Is DBNull.Value Then
                        dgv.Rows(row).Cells("colStax").Value = 0
                    Else
                        dgv.Rows(row).Cells("colStax").Value = dt2.Rows(i)(8)
                    End If
                    If dt2.Rows(i)(10) Is DBNull.Value Then
                        dgv.Rows(row).Cells("colCGST").Value = 0
                    Else
                        dgv.Rows(row).Cells("colCGST").Value = dt2.Rows(i)(10)
                    End If
                    If dt2.Rows(i)(11) Is DBNull.Value Then
                        dgv.Rows(row).Cells("colSGST").Value = 0
                    Else
                        dgv.Rows(row).Cells("colSGST").Value = dt2.Rows(i)(11)
                    End If
                    If dt2.Rows(i)(12) Is DBNull.Value Then
                        dgv.Rows(row).Cells("colcgstamtp").Value = 0
                    Else
                        dgv.Rows(row).Cells("colcgstamtp").Value = dt2.Rows(i)(12)
                    End If
                    If dt2.Rows(i)(13) Is DBNull.Value Then
                        dgv.Rows(row).Cells("colsgstamtp").Value = 0
                    Else
                        dgv.Rows(row).Cells("colsgstamtp").Value = dt2.Rows(i)(13)
                    End If
                    If dt2.Rows(i)(14) Is DBNull.Value Then
                        dgv.Rows(row).Cells("colCGSTp").Value = 0
                    Else
                        dgv.Rows(row).Cells("colCGSTp").Value = dt2.Rows(i)(14)
                    End If
                    If dt2.Rows(i)(15) Is DBNull.Value Then
                        dgv.Rows(row).Cells("colSGSTp").Value = 0
                    Else
                        dgv.Rows(row).Cells("colSGSTp").Value = dt2.Rows(i)(15)
                    End If
                    ' One item reported as "exist" is enough to mark the whole purchase as sold,
                    ' which disables modify after the loop.
                    Dim status As String = checksoldstatus(dt2.Rows(i)(0), dt2.Rows(i)(1), dt2.Rows(i)(2))
                    If status = "exist" Then
                        sold = 1
                    End If
                    ' Once one pending request is found, no further machines are queried, and the
                    ' flag stays True for the rest of the loop.
                    If requestExist = False Then
                        requestExist = IsExistInRequest(dgv.Rows(i).Cells("colMachineID").Value)
                    End If
                Next
                ' Search and distributor are locked and Purchase is disabled, so the loaded record
                ' can only be modified, not saved again as a new purchase.
                txtsearch.Enabled = False
                btnmodify.Enabled = True
                btnPurchase.Enabled = False
                txtDistributer.Enabled = False
                If sold = 1 Then
                    MsgBox("sold item Can't be modify")
                    btnmodify.Enabled = False
                End If
            Else
                ' Exiting here returns the default False, so the caller shows no stamping message
                ' for an unknown number.
                MsgBox("purchase number does not exist")
                Exit Function
            End If
        Catch ex As Exception
            MsgBox("Purchase No. Does Not Exist")
        End Try
        Return requestExist
    End Function

    Private Sub txtDistributer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDistributer.KeyDown
        ' On Enter, the distributor's old balance and credit limit are looked up under the
        ' trimmed, upper-cased name as a "Creditor" account before focus moves to the place field.
        ' Escape steps back to the invoice number instead.
        If e.KeyCode = Keys.Enter Then
            txtoldbalance.Text = mac.fetcholdbalance(txtDistributer.Text.Trim.ToUpper, "Creditor")
            txtcreditlimit.Text = mac.fetchcreditlimit(txtDistributer.Text.Trim.ToUpper, "Creditor")
            txtplace.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtInvoiceNo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the purchase date moves focus to the invoice number, keeping keyboard-only entry
    ''' flowing forward.
    ''' </summary>
    Private Sub dtppDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtppDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtInvoiceNo.Focus()
        End If
    End Sub
End Class
