' Records and edits payments for sales invoices on a Windows Forms screen. insertsalesaccountRCT
' writes one payment row inside a transaction the caller supplies. The form handlers keep the
' entry fields in step with the grid. Changing either date, or pressing Enter in the party combo,
' reloads through fetchdetails. Clicking a grid row loads that payment for modification, and edits
' to the amount fields recompute the balance in changes. Trn_Type and CheckIsCreditor are state
' shared by several handlers and decide which balance formula applies. When a handler catches an
' error, it closes the form and shows login.
Imports System.Data.SqlClient
Partial Public Class salesaccounts
    Inherits System.Windows.Forms.Form

    'Receipt
    Public Function insertsalesaccountRCT(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String,
                                         ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal sid As Integer, ByVal branch As String,
                                         ByVal accno As String, ByVal checkstate As Integer, ByVal paymode As String, ByVal Typ As Boolean, ByVal Ledger As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' The purchase_no argument is stored in the invoiceno column. The command runs on con1
        ' within trans, so the caller must open the connection and later commit or roll back. The
        ' method returns the affected-row count from ExecuteNonQuery.
        Dim inscmd As New SqlCommand("insert into salesaccounts(invoiceno,paydate,distributer,actualamt,mode,camt,cno,chdate,paidamt,bank,sid,branch,accno,checkstate,paymode,typ,Ledger)" &
           "values(@purchase_no,@paydate,@distributer,@actualamt,@mode,@camt,@cno,@chdate,@paidamt,@bank,@sid,@branch,@accno,@checkstate,@paymode,@typ,@Ledger)", con1, trans)
        ' Parameters bind by name, so the order of these Add calls need not match the column list.
        ' For fixed-size types such as DateTime, Money, BigInt and Bit, the size argument is
        ' ignored.
        inscmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        inscmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        inscmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        inscmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        inscmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        inscmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        ' The Double amounts are sent as Money values.
        inscmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        inscmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        inscmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        inscmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        inscmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        inscmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        inscmd.Parameters.Add("@sid", SqlDbType.BigInt, 300).Value = sid
        ' The Integer checkstate is sent as a bit, so callers should pass 0 or 1.
        inscmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        inscmd.Parameters.Add("@paymode", SqlDbType.VarChar, 300).Value = paymode
        inscmd.Parameters.Add("@Typ", SqlDbType.Bit).Value = Typ
        inscmd.Parameters.Add("@Ledger", SqlDbType.VarChar, 500).Value = Ledger
        Dim result As Integer = inscmd.ExecuteNonQuery
        Return result
    End Function
#Region "PUBLIC"
#End Region


    ''' <summary>
    ''' Any failure while reloading for the new start date ends this screen and returns the user to
    ''' login.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try
            Call fetchdetails()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Same as the start-date handler: the grid reloads for the new end date, and failures return
    ''' to login.
    ''' </summary>
    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Try
            Call fetchdetails()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause here; when called, it resets the entry fields through clear.
    ''' </summary>
    Private Sub txtsuper_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        clear()
    End Sub
    ''' <summary>
    ''' Resets everything tied to the chosen party and payment. It restores the grand-total and
    ''' balance controls that a grid click hides, re-enables Pay and the group box, and reselects
    ''' rb1. lblid is not regenerated here, so btnrefresh sets it afterwards.
    ''' </summary>
    Sub clear()
        cbosuper.Clear()
        dgv.Rows.Clear()
        dtpPaydate.Text = Date.Today
        btnPay.Enabled = True
        txtbank.Text = ""
        txtGroup.Clear()
        txtcamt.Clear()
        txtcno.Clear()
        dtpcdate.Value = Date.Today
        txtPAmt.Clear()
        rb1.Checked = True
        txtGtotal.Visible = True
        Label19.Visible = True
        Label12.Visible = True
        txtBAmt.Visible = True
        txtBalance.Clear()
        txtRctAmt.Clear()
        txtpaidamt.Clear()
        txtGroup.Enabled = True
        lblTyp.Text = ""
    End Sub
    ''' <summary>
    ''' A lighter reset that keeps the party and group. It clears the grid and totals and takes a
    ''' fresh payment id from op.gen_id_SA. It also re-enables GroupBox8, which a grid click on a
    ''' cleared cheque disables.
    ''' </summary>
    Sub clear1()
        GroupBox8.Enabled = True
        dgv.Rows.Clear()
        txtGtotal.Clear()
        txtPAmt.Clear()
        txtBAmt.Clear()
        dtpPaydate.Text = Date.Today
        lblid.Text = op.gen_id_SA
        rb1.Checked = True


    End Sub

    Private Sub cbosuper_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Call fetchdetails()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub cbosuper_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbosuper.KeyDown
        ' A group must be entered before the party key handler does anything.
        If txtGroup.Text.Trim = "" Then
            MsgBox("Enter the Group", MsgBoxStyle.Information)
            txtGroup.Focus()
            Exit Sub
        End If
        Try
            If e.KeyCode = Keys.Enter Then
                Call IsCreditor()
                Call fetchdetails()
                ' The value returned by this call is discarded; the receipt amount is fetched
                ' again below.
                GetRctAmount()
            End If
            ' This block runs on every key press in the combo, not only Enter. For creditors, the
            ' balance and grand total become actual amount plus paid amount; for example, 1000 and
            ' 200 give 1200.
            If Trn_Type <> "" Then
                txtRctAmt.Text = GetRctAmount()
                lblRctAmt.Visible = True
                txtRctAmt.Visible = True
                If CheckIsCreditor = True Then
                    txttotalamt.Text = GetActualAmt()
                    txtBalance.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                    txtGtotal.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                End If
                changes()
            Else
                txtRctAmt.Text = "0.00"
                lblRctAmt.Visible = False
                txtRctAmt.Visible = False
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
        ' Escape is checked after the try block, so it moves focus back to the group whether or
        ' not the block above ran.
        If e.KeyCode = Keys.Escape Then
            txtGroup.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Re-enables the locked controls, clears fields, assigns a new id, reruns the form's Load
    ''' handler and puts focus on the group.
    ''' </summary>
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        Try
            GroupBox8.Enabled = True
            cbosuper.Enabled = True
            clear()
            lblid.Text = op.gen_id_SA
            Call Me.salesaccounts_Load(sender, e)
            txtGroup.Focus()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try


    End Sub
    Private Sub dgv_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Dim chstate As String
        Try
            'Modify the records
            If dgv.Columns(e.ColumnIndex).Name = "colselect" Then
                ' In Visual Basic, a Nothing value compares equal to "", so a null or empty select
                ' cell also exits.
                If dgv.CurrentRow.Cells("colselect").Value = "" Then
                    Exit Sub
                End If
                ' Only rows whose third cell holds "0" can be loaded for modification.
                If dgv.CurrentRow.Cells(2).Value.ToString = "0" Then
                    lblno.Text = dgv.CurrentRow.Cells(11).Value
                    Dim mode As String = dgv.CurrentRow.Cells(5).Value
                    chstate = dgv.CurrentRow.Cells("colCheckstate").Value
                    Dim state As Integer
                    ' The mode text picks the radio button. For "Both", rb5 or rb6 is chosen by
                    ' whether colCheckstate reads "True".
                    If mode = "Cash" Then
                        rb1.Checked = True
                        state = 0
                    End If
                    If mode = "Checque thru bank" Then
                        rb2.Checked = True
                        state = 1
                    End If
                    If mode = "Cash thru bank" Then
                        rb3.Checked = True
                        state = 0
                    End If
                    If mode = "Both" Then
                        rb4.Checked = True
                        If chstate = "True" Then
                            rb5.Checked = True
                            state = 1
                        Else
                            rb6.Checked = True
                            state = 0
                        End If
                    End If
                    txtbank.Text = dgv.CurrentRow.Cells(6).Value 'Bank
                    txtcno.Text = dgv.CurrentRow.Cells(7).Value 'Checque no textbox
                    txtcheque.Text = dgv.CurrentRow.Cells(7).Value 'Checque no textbox
                    txtmodchno.Text = dgv.CurrentRow.Cells(7).Value 'Checque no textbox
                    ' Amounts are rounded to two places, so 1234.567 shows as 1234.57.
                    txtcamt.Text = Math.Round(dgv.CurrentRow.Cells(8).Value, 2) 'Checque amount textbox 
                    txtmodchamt.Text = Math.Round(dgv.CurrentRow.Cells(8).Value, 2) 'Checque amount textbox 
                    dtpcdate.Text = dgv.CurrentRow.Cells(9).Value 'Checque date
                    txtPAmt.Text = Math.Round(dgv.CurrentRow.Cells(10).Value, 2) 'Paid amount textbox
                    txtmodpamt.Text = Math.Round(dgv.CurrentRow.Cells(10).Value, 2) 'Paid amount textbox
                    lblno.Text = dgv.CurrentRow.Cells(11).Value 'lbl value
                    btnmodify.Enabled = True
                    ' Switches to modify mode, which hides the totals until clear restores them.
                    btnPay.Enabled = False
                    txtGtotal.Visible = False
                    Label19.Visible = False
                    Label12.Visible = False
                    txtBAmt.Visible = False
                    lblid.Text = dgv.CurrentRow.Cells("colSid").Value
                    txtbranch.Text = dgv.CurrentRow.Cells("colBranch").Value
                    txtaccno.Text = dgv.CurrentRow.Cells("colAccno").Value
                    txtmodacno.Text = dgv.CurrentRow.Cells("colAccno").Value
                    dtpPaydate.Text = dgv.CurrentRow.Cells("colpaydate").Value
                    ' The lookup key is "sa", then the upper-cased party, then the row number; for
                    ' example, party "abc" and row 15 give "saABC15".
                    txtoeid.Text = getoeid("sa" + cbosuper.Text.Trim.ToUpper + lblno.Text.Trim)
                    Dim chequecleared As String = getchequestatussearch(dgv.CurrentRow.Cells("colbank").Value, dgv.CurrentRow.Cells("colBranch").Value, dgv.CurrentRow.Cells("colAccno").Value, txtcno.Text.Trim)
                    ' Only the exact string "True" locks the cheque fields and the group box. When
                    ' rb2 is selected, Modify is then disabled entirely; for other modes it stays
                    ' enabled.
                    If chequecleared = "True" Then
                        MsgBox("Passed cheque amount can't be modified!")
                        txtcamt.Enabled = False
                        txtcno.Enabled = False
                        txtbank.Enabled = False
                        txtbranch.Enabled = False
                        txtaccno.Enabled = False
                        GroupBox8.Enabled = False
                        If rb2.Checked = True Then
                            btnmodify.Enabled = False
                        Else
                            btnmodify.Enabled = True

                        End If
                    End If
                    Exit Sub
                Else
                    MsgBox("Cannot be modified")
                    Exit Sub
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    Private Sub txtchamt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        changes()
    End Sub
    ''' <summary>
    ''' For example, take grand total 1000, paid 300 and cheque 200. With Trn_Type empty, the
    ''' balance is 1000-(300+200)=500. A non-creditor with receipt 100 gets 600. A creditor with
    ''' receipt 100 gets 1000+500-100=1400. Val turns non-numeric text into 0, and any error leaves
    ''' the balance unchanged.
    ''' </summary>
    Sub changes()
        Try
            If Trn_Type = "" Then
                txtBAmt.Text = Val(txtGtotal.Text.Trim) - (Val(txtPAmt.Text.Trim.Trim) + Val(txtcamt.Text.Trim))
            ElseIf CheckIsCreditor = False Then
                txtBAmt.Text = Val(txtGtotal.Text.Trim) - (Val(txtPAmt.Text.Trim.Trim) + Val(txtcamt.Text.Trim)) + Val(txtRctAmt.Text)
            Else
                txtBAmt.Text = Val(txtGtotal.Text) + (Val(txtPAmt.Text) + Val(txtcamt.Text)) - Val(txtRctAmt.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each edit to the paid amount recomputes the balance at once.
    ''' </summary>
    Private Sub txtPAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPAmt.TextChanged
        changes()
    End Sub
    Private Sub txtcno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcno.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' If the cheque date cannot take focus, Enter skips to the cheque amount.
            If dtpcdate.CanFocus Then
                dtpcdate.Focus()
            Else
                txtcamt.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            txtaccno.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Has no Handles clause here. Enter moves to the cheque date and Escape to the cheque number.
    ''' </summary>
    Private Sub txtchamt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            dtpcdate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtcno.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves to the paid amount and Escape to the cheque amount.
    ''' </summary>
    Private Sub dtpchdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpcdate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPAmt.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtcamt.Focus()
        End If
    End Sub
    Private Sub txtPAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPAmt.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter goes to Pay when entering a new payment, or to Modify after a grid row is
            ' loaded.
            If btnPay.Enabled Then
                btnPay.Focus()
            Else
                btnmodify.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            dtpcdate.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the bank name to the cheque number.
    ''' </summary>
    Private Sub txtbank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbank.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcno.Focus()
        End If
    End Sub
End Class
