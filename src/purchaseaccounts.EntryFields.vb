' Drives the payment-entry side of the purchase accounts form. The date pickers and the
' distributor box reload pending records through fetchdetails, and clicking a grid row loads an
' earlier payment into the fields so it can be modified. Radio buttons rb1 to rb6 choose the
' payment mode: they enable the cash or the cheque/bank fields, and cash modes first query the
' company's cash-in-hand status. changes recomputes the balance as amounts are typed, and the sign
' of each term depends on Trn_Type and CheckIsDebtor. Several handlers treat a SqlException by
' closing the form and reopening login.
Imports System.Data.SqlClient
Partial Public Class purchaseaccounts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changing either end of the date range reloads the details. A SqlException closes this form
    ''' and shows the login form instead of reporting the error.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged

        Try

            fetchdetails()

        Catch ex As SqlException

            Close()
            login.Show()
            
        End Try
    End Sub
    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Try


            fetchdetails()

        Catch ex As SqlException

            Close()
            login.Show()
          
        End Try
    End Sub
    Private Sub txtsuper_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        clear()
    End Sub


    ''' <summary>
    ''' Resets the form for a new entry. It empties the grid and the amount fields, moves the dates
    ''' back to today, enables Pay, shows the grand total and balance controls, takes a fresh id
    ''' from op.gen_id into lblid and leaves focus in an empty txtGroup.
    ''' </summary>
    Public Sub clear()
        cbosuper.Clear()

        dgv.Rows.Clear()

        dtpPaydate.Text = Date.Today

        txtGtotal.Clear()
        txtPAmt.Clear()

        txtamt.Clear()
        txtcno.Clear()
        dtpchdate.Value = Date.Today


        txtBAmt.Clear()

        ' This raises rb1_CheckedChanged_1 only if rb1 was not already checked. That handler then
        ' clears the payment fields and queries the cash-in-hand status again.
        rb1.Checked = True

        btnPay.Enabled = True
        txtGtotal.Visible = True
        txttotalamt.Clear()
        txtpaidamt.Clear()
        txtBalance.Clear()
        Label19.Visible = True
        Label12.Visible = True
        txtBAmt.Visible = True
        GroupBox5.Visible = True
        lblid.Text = op.gen_id()
        cbosuper.Enabled = True
        txtGroup.Enabled = True
        txtGroup.Focus()
        txtGroup.Clear()
        lblType.Text = ""
    End Sub
    ''' <summary>
    ''' A lighter reset that clears only the grid and the payment fields and re-enables GroupBox5.
    ''' The distributor, group, id and the txttotalamt/txtpaidamt/txtBalance totals are kept.
    ''' </summary>
    Public Sub clear1()

        GroupBox5.Enabled = True

        dgv.Rows.Clear()

        dtpPaydate.Text = Date.Today

        txtGtotal.Clear()
        txtPAmt.Clear()
        txtBAmt.Clear()


        txtamt.Clear()
        txtcno.Clear()
        dtpchdate.Value = Date.Today


        rb1.Checked = True

    End Sub
    Private Sub cbosuper_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try


            fetchdetails()

        Catch ex As SqlException

            Close()
            login.Show()
          
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing until txtGroup has text. After that, Enter checks whether any status-0 rows
    ''' exist for the trimmed, uppercased distributor name, then reloads the details or clears the
    ''' form if none are found.
    ''' </summary>
    Private Sub cbosuper_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbosuper.KeyDown

        ' The group check wraps both keys, so Escape also does nothing while the group is empty.
        If txtGroup.Text.Trim = "" Then
            MsgBox("Please Enter the Group.", MsgBoxStyle.Information)
            txtGroup.Focus()
        Else

        If e.KeyCode = Keys.Enter Then
            '#Region "(if sale type is not credit)"
            If Trn_Type = "" Then

                Dim cmd As SqlCommand
                Dim DR As SqlDataReader

                ' This is only an existence test: the reader's rows are never read, and only
                ' HasRows decides the branch.
                cmd = New SqlCommand("select * from purchaseaccounts where distributer=@distributer and status=0 ", con.dupcon())

                cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 550).Value = cbosuper.Text.Trim.ToUpper
                If con.dupcon().State = ConnectionState.Closed Then
                    con.dupcon().Open()
                End If

                DR = cmd.ExecuteReader
                con.dupcon().Close()
                If DR.HasRows Then


                    fetchdetails()
                Else
                    MsgBox("Such records does not exist")
                    clear()

                End If
                txtPAmt.Focus()
                '#End Region
                '#Region "(if sale type is credit)"
            Else
                ' Credit branch. It runs the same lookup, but also runs IsDebtor before
                ' fetchdetails and fills the receipt amount afterwards.
                Dim CMD As SqlCommand
                        Dim DR As SqlDataReader
                CMD = New SqlCommand("select * from purchaseaccounts where distributer=@distributer and status=0", con.dupcon())
                CMD.Parameters.Add("@distributer", SqlDbType.VarChar, 550).Value = cbosuper.Text.Trim.ToUpper
                If con.dupcon().State = ConnectionState.Closed Then
                    con.dupcon().Open()
                End If

                DR = CMD.ExecuteReader
                con.dupcon().Close()
                        If DR.HasRows Then
                            IsDebtor()
                            fetchdetails()
                            txtRctAmt.Text = GetRctAmount()
                        Else
                    MsgBox("Such records does not exist")
                    clear()
                End If
                        DR.Close()
                txtPAmt.Focus()
            End If
            ' The receipt field is shown only for a credit transaction. For a debtor, the totals
            ' are rebuilt: GetActualAmt 1000 with txtpaidamt 200 sets both the balance and the
            ' grand total to 1200, and an empty txtpaidamt counts as 0 through Val.
            If Trn_Type <> "" Then
                    txtRctAmt.Text = GetRctAmount()
                    lblRctAmt.Visible = True
                    txtRctAmt.Visible = True
                    If CheckIsDebtor = True Then
                        txttotalamt.Text = GetActualAmt()
                        txtBalance.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                        txtGtotal.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                    End If
                Else
                    ' Outside credit, the receipt amount is fixed at "0.00", which Val reads as 0,
                    ' so changes adds nothing for it.
                    txtRctAmt.Text = "0.00"
                    lblRctAmt.Visible = False
                    txtRctAmt.Visible = False
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            txtGroup.Focus()
        End If
    End If
    End Sub
    ''' <summary>
    ''' Re-enables the entry groups, clears the fields and runs the form's load handler again. A
    ''' SqlException from any of these closes the form and returns to login.
    ''' </summary>
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        Try
            GroupBox1.Enabled = True
            GroupBox5.Enabled = True
            cbosuper.Enabled = True
            clear()

            purchaseaccounts_Load(sender, e)
        Catch ex As SqlException

            Close()
            login.Show()
        
        End Try
    End Sub
    ''' <summary>
    ''' Loads a clicked grid row into the payment fields for modification. Only a click in the
    ''' colselect column with a non-empty value is handled.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Dim bank As String
        Dim checkstatus As String
        Try
            If dgv.Columns(e.ColumnIndex).Name = "colselect" Then
                If dgv.CurrentRow.Cells("colselect").Value = "" Then 'dont put dgv.currentrow.cells(0).value=""
                    Exit Sub
                Else
                    ' Only rows whose third cell is "0" can be edited. Any other row shows "Cannot
                    ' be modified" and leaves the fields unchanged.
                    If dgv.CurrentRow.Cells(2).Value.ToString = "0" Then
                        lblno.Text = dgv.CurrentRow.Cells(11).Value

                        bank = dgv.CurrentRow.Cells(5).Value
                        checkstatus = dgv.CurrentRow.Cells("colCheckstate").Value
                        ' The mode radio buttons are set before the field values below because
                        ' their CheckedChanged handlers clear txtPAmt, txtcno and txtamt.
                        ' Assigning the row's values afterwards keeps them from being wiped.
                        If bank = "Cash" Then
                            rb1.Checked = True
                        End If
                        If bank = "Checque thru bank" Then
                            rb2.Checked = True
                        End If
                        If bank = "Cash thru bank" Then
                            rb3.Checked = True
                        End If
                        ' "Both" also picks rb5 when colCheckstate holds the text "True", and rb6
                        ' otherwise.
                        If bank = "Both" Then
                            rb4.Checked = True
                            If checkstatus = "True" Then
                                rb5.Checked = True
                            Else
                                rb6.Checked = True
                            End If
                        End If
                        dtpPaydate.Focus()
                        lblid.Text = dgv.CurrentRow.Cells("colpid").Value
                        txtbank.Text = dgv.CurrentRow.Cells("colbank").Value
                        txtcno.Text = dgv.CurrentRow.Cells(7).Value
                        txtcheque.Text = dgv.CurrentRow.Cells(7).Value
                        ' Amounts are rounded to 2 decimals, with copies kept in the txtmod fields
                        ' alongside the editable ones.
                        txtamt.Text = Math.Round(dgv.CurrentRow.Cells(8).Value, 2)
                        txtmodchamt.Text = Math.Round(dgv.CurrentRow.Cells(8).Value, 2)
                        dtpchdate.Text = dgv.CurrentRow.Cells(9).Value
                        dtpPaydate.Text = dgv.CurrentRow.Cells("colPaydate").Value
                        txtPAmt.Text = Math.Round(dgv.CurrentRow.Cells(10).Value, 2)
                        txtmodpamt.Text = Math.Round(dgv.CurrentRow.Cells(10).Value, 2)
                        lblno.Text = dgv.CurrentRow.Cells(11).Value
                        txtbranch.Text = dgv.CurrentRow.Cells("colBranch").Value
                        txtmodacno.Text = dgv.CurrentRow.Cells("colAccno").Value
                        txtaccno.Text = dgv.CurrentRow.Cells("colAccno").Value
                        ' Switches to modify mode: Pay is disabled, Modify is enabled, and the
                        ' grand total and balance controls are hidden.
                        btnPay.Enabled = False
                        btnmodify.Enabled = True
                        txtGtotal.Visible = False

                        Label19.Visible = False
                        Label12.Visible = False
                        txtBAmt.Visible = False

                        ' Looks up the cheque status by bank, branch, account number and cheque
                        ' number. "True" locks the cheque fields and GroupBox5. Modify is then
                        ' turned off only for the cheque-through-bank mode (rb2) and stays enabled
                        ' for the other modes.
                        Dim check As String = getchequestatussearch(dgv.CurrentRow.Cells("colbank").Value, dgv.CurrentRow.Cells("colBranch").Value, dgv.CurrentRow.Cells("colAccno").Value, txtcno.Text.Trim)
                        If check = "True" Then
                            MsgBox("Passed cheque amount can't be modified!")
                            txtamt.Enabled = False
                            txtcno.Enabled = False
                            txtbank.Enabled = False
                            txtbranch.Enabled = False
                            txtaccno.Enabled = False
                            GroupBox5.Enabled = False
                           
                            If rb2.Checked = True Then
                                btnmodify.Enabled = False
                            Else
                                btnmodify.Enabled = True
                            End If
                        End If
                    Else
                        MsgBox("Cannot be modified")
                        Exit Sub
                    End If
                End If
            End If

        Catch ex As SqlException

            Close()
            login.Show()
          
        End Try
    End Sub
    Private Sub txtamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        changes()
    End Sub
   
    ''' <summary>
    ''' Recomputes txtBAmt from the grand total, the cash amount txtPAmt, the cheque amount txtamt
    ''' and the receipt amount. Val turns empty text into 0, and any exception is ignored, which
    ''' leaves the old balance in place.
    ''' </summary>
    Sub changes()
        Try

            ' Normal case: total − (cash + cheque) + receipt. For example, 1000 − (300 + 200) + 50
            ' = 550.
            If Trn_Type = "" Then
                txtBAmt.Text = Val(txtGtotal.Text.Trim) - (Val(txtPAmt.Text.Trim.Trim) + Val(txtamt.Text.Trim)) + Val(txtRctAmt.Text)
            Else
                ' For a debtor, the signs flip: total + (cash + cheque) − receipt. With the same
                ' figures, 1000 + 500 − 50 = 1450.
                If CheckIsDebtor = True Then
                    txtBAmt.Text = Val(txtGtotal.Text.Trim) + (Val(txtPAmt.Text.Trim.Trim) + Val(txtamt.Text.Trim)) - Val(txtRctAmt.Text)
                Else
                    txtBAmt.Text = Val(txtGtotal.Text.Trim) - (Val(txtPAmt.Text.Trim.Trim) + Val(txtamt.Text.Trim)) + Val(txtRctAmt.Text)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtPAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPAmt.TextChanged
        changes()
    End Sub
    ''' <summary>
    ''' Enter steps forward through cheque number, amount, cheque date and cash amount to the active
    ''' button. Escape steps back.
    ''' </summary>
    Private Sub txtcno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcno.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtamt.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtbank.Focus()
        End If
    End Sub
    Private Sub txtamt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            dtpchdate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtcno.Focus()
        End If
    End Sub
    Private Sub dtpchdate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpchdate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPAmt.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtamt.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter goes to whichever of Pay or Modify is enabled, so the same key chain serves both new
    ''' entries and edits.
    ''' </summary>
    Private Sub txtPAmt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPAmt.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnPay.Enabled = True Then
                btnPay.Focus()
            Else
                btnmodify.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            dtpchdate.Focus()
        End If
    End Sub
    Private Sub txtbank_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtcno.Focus()
        End If
    End Sub
  
    Private Sub dtpchdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpchdate.ValueChanged
        Try
            ' Compares the two dates by their short-date text rather than as dates. When the
            ' cheque text sorts first, a Yes/No warning is shown.
            If dtpchdate.Value.ToShortDateString < dtpPaydate.Value.ToShortDateString Then
                    MsgBox("Outdated cheque ! wish to continue", MsgBoxStyle.YesNo, "Machine purchase entry")
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnPay_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnPay.KeyDown

        If e.KeyCode = Keys.Escape Then
            txtPAmt.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the From date to the To date, and from there to the distributor box.
    ''' </summary>
    Private Sub dtpFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpTo.Focus()
        End If

    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbosuper.Focus()
        Else
            If e.KeyCode = Keys.Escape Then
                dtpFrom.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler is raised on both check and uncheck, but acts only when rb1 becomes checked.
    ''' </summary>
    Private Sub rb1_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        If Not rb1.Checked Then Exit Sub
        txtPAmt.Clear()
        txtPAmt.Focus()
        ' Cash mode: the cheque date, cheque number, amount and bank fields are disabled and
        ' cleared. The "Both" panel is collapsed and disabled.
        dtpchdate.Enabled = False
        txtcno.Clear()
        txtamt.Clear()
        txtcno.Enabled = False
        txtamt.Enabled = False
        txtPAmt.Enabled = True
        txtPAmt.ReadOnly = False
        txtPAmt.Focus()
        rb5.Checked = False
        rb6.Checked = False
        ExpandablePanel1.Expanded = False
        ExpandablePanel1.Enabled = False
        txtbank.Text = ""
        txtbranch.Text = ""
        txtaccno.Text = ""
        ' "nill" stands as the cheque number whenever no cheque is involved. rb3 sets the same
        ' value.
        txtcno.Text = "nill"
        txtbank.Enabled = False
        txtbranch.Enabled = False
        txtaccno.Enabled = False
        ' cashstatus stays 0 if the status query throws. A failed query is therefore treated like
        ' a missing cash-in-hand entry, and txtPAmt stays disabled.
        Dim cashstatus As Integer
        Try
            con1.Open()
            trans = con1.BeginTransaction
            cashstatus = cash.cashstatuscheck(com.fetch_company(), con1, trans)
            trans.Commit()
            con1.Close()
        Catch ex As Exception
            con1.Close()
        End Try
        If cashstatus = 0 Then
            MsgBox("Please enter the cashinhand amount", MsgBoxStyle.Information, "cash in hand entry")
            txtPAmt.Enabled = False

        Else
            Dim dtcashinhand As New DataTable
            dtcashinhand = cash.getcashinhand(com.fetch_company())
            ' Expects at least one row. Math.Round with no digit count rounds to the nearest even
            ' whole number, so 1250.5 shows as 1250.
            txtcashbal.Text = Math.Round(dtcashinhand.Rows(0).Item(0))
            txtPAmt.Enabled = True
        End If
       
    End Sub

    ''' <summary>
    ''' Cheque-through-bank mode: txtPAmt becomes read-only at 0, the cheque fields are enabled and
    ''' the bank list is reloaded. Unchecking rb2 disables the amount, bank and cheque number fields
    ''' again.
    ''' </summary>
    Private Sub rb2_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        If rb2.Checked = True Then
            txtPAmt.Clear()
            txtcno.Clear()
            txtamt.Clear()
            txtPAmt.Text = 0
            txtbank.Focus()
            dtpchdate.Enabled = True
            txtbank.Enabled = True
            txtcno.Enabled = True
            txtPAmt.ReadOnly = True
            txtamt.Enabled = True
            rb5.Checked = False
            rb6.Checked = False
            txtbank.Text = ""
            txtbranch.Text = ""
            txtaccno.Text = ""
            txtcno.Text = ""
            txtbank.Focus()
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            loadbankname_dupe()
        Else
            txtamt.Enabled = False
            txtbank.Enabled = False
            txtcno.Enabled = False

        End If
    End Sub
    ''' <summary>
    ''' Refills the txtbank list with the first column of every row from bank.getbankname1_dupe. The
    ''' list is cleared first so that repeated mode changes do not duplicate entries.
    ''' </summary>
    Sub loadbankname_dupe()
        Dim bankname As New DataTable


        bankname = bank.getbankname1_dupe()
        txtbank.Items.Clear()
        For i As Integer = 0 To bankname.Rows.Count - 1
            txtbank.Items.Add(bankname.Rows(i).Item(0))
        Next

    End Sub
    
    ''' <summary>
    ''' Cash-through-bank mode: the bank, branch and account fields are enabled, but there is no
    ''' cheque number or cheque date, and txtPAmt is read-only at 0.
    ''' </summary>
    Private Sub rb3_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        If rb3.Checked = True Then
            txtcno.Clear()
            txtcno.Text = "nill"
            txtamt.Clear()
            txtbank.Focus()
            txtPAmt.Text = 0
            dtpchdate.Enabled = False
            txtbank.Enabled = True
            txtbranch.Enabled = True
            txtaccno.Enabled = True
            txtcno.Enabled = False

            rb2.Checked = False
            rb1.Checked = False
            rb4.Checked = False
            ' txtamt is enabled after the other buttons are unchecked. Unchecking rb2 can run its
            ' branch that disables txtamt.
            txtamt.Enabled = True
            txtPAmt.ReadOnly = True
            rb5.Checked = False
            rb6.Checked = False
            txtbank.Text = ""
            txtbranch.Text = ""
            txtaccno.Text = ""
            txtbank.Focus()
            dtpchdate.Enabled = False
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            loadbankname_dupe()
        Else
            txtbank.Enabled = False
            txtcno.Enabled = False
            txtbranch.Enabled = False
            txtaccno.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Has no Checked test, so it runs on both check and uncheck. It clears the amounts, enables
    ''' cash entry, selects rb5 (the cheque part of "Both") and expands the panel.
    ''' </summary>
    Private Sub rb4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb4.CheckedChanged
        txtPAmt.Clear()
        txtcno.Clear()
        txtamt.Clear()
        txtPAmt.ReadOnly = False
        txtPAmt.Enabled = True
        rb5.Checked = True
        ExpandablePanel1.Enabled = True
        ExpandablePanel1.Expanded = True
        loadbankname_dupe()
    End Sub
   
    ''' <summary>
    ''' Changes the fields only while rb4 is checked. With rb5 checked, the cheque and bank fields
    ''' are enabled. With rb5 unchecked, they are disabled, txtamt stays enabled and txtPAmt is
    ''' disabled.
    ''' </summary>
    Private Sub rb5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb5.CheckedChanged
        If rb4.Checked = True Then
            txtPAmt.Clear()
            txtcno.Clear()
            txtamt.Clear()
            If rb5.Checked = True Then
                txtbank.Enabled = True
                txtcno.Enabled = True
                txtPAmt.Enabled = True
                txtPAmt.ReadOnly = False
                txtamt.Enabled = True
                txtbranch.Enabled = True
                txtaccno.Enabled = True
                txtbank.Text = ""
                txtbranch.Text = ""
                txtaccno.Text = ""
                txtcno.Text = ""
                txtbank.Focus()
                loadbankname_dupe()
                dtpchdate.Enabled = True
            Else

                txtbank.Enabled = False
                txtbranch.Enabled = False
                txtaccno.Enabled = False
                txtcno.Enabled = False
                txtamt.Enabled = True
                txtPAmt.Enabled = False
            End If

        End If

        ' This cash-in-hand check runs on every rb5 change, whatever the state of rb4.
        Dim cashstatus As Integer
        Try
            con1.Open()
            trans = con1.BeginTransaction
            cashstatus = cash.cashstatuscheck(com.fetch_company(), con1, trans)
            trans.Commit()
            con1.Close()
        Catch ex As Exception
            ' Rolls back only if the shared trans still has a connection. After a commit or
            ' rollback, SqlTransaction.Connection is Nothing, so a transaction that is already
            ' finished is not rolled back again.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
        End Try
        ' Same outcome as in cash mode: with no cash-in-hand status, txtPAmt is disabled.
        ' Otherwise the rounded cash balance is shown and txtPAmt is enabled.
        If cashstatus = 0 Then
            MsgBox("Please enter the cashinhand amount", MsgBoxStyle.Information, "cash in hand entry")
            txtPAmt.Enabled = False

        Else
            Dim dtcashinhand As New DataTable
            dtcashinhand = cash.getcashinhand(com.fetch_company())
            txtcashbal.Text = Math.Round(dtcashinhand.Rows(0).Item(0))
            txtPAmt.Enabled = True
        End If
       
    End Sub

End Class
