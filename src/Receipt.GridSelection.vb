' Part of the Receipt form that loads a clicked payment row from the grid into the entry controls
' so the row can be modified. The row's mode column picks one of four layouts, and each layout
' fills a different set of fields and radio buttons. For rows with a cheque, getcancelstatus and
' getchequestatus1 are called with the bank, branch, account and cheque number that have just been
' placed in the text boxes, so those boxes must be filled before the calls. A passed or cancelled
' cheque locks the fields, disables Modify and returns early. Otherwise a shared tail computes the
' actual total and records the row id, cash in hand and the account and amount values.
Partial Public Class Receipt
    Inherits System.Windows.Forms.Form

    Private Sub dgv1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick
        Dim chstatus As String
        Dim cacstatus As String
        Dim oeid As String
        ' Only clicks in the column named "btnselect" do anything; clicks in any other cell leave
        ' the form unchanged.
        If dgv1.Columns(e.ColumnIndex).Name = "btnselect" Then
            ' Selecting a row switches the form from entering a new payment to editing an existing
            ' one. The three boxes cleared below stay empty if the method exits before the shared
            ' tail.
            btnPay.Enabled = False
            btnmodify.Enabled = True
            txt1.Text = ""
            txt2.Text = ""
            txtcinhand.Text = ""
            ' A row with no pay date is treated as empty: clear() resets the form and no field is
            ' loaded from the row.
            If dgv1.CurrentRow.Cells("colPaydate1").Value = Nothing Then
                clear()
                Exit Sub
            Else
                dtpPaydate.Value = dgv1.CurrentRow.Cells("colPaydate1").Value
                lblid.Text = dgv1.CurrentRow.Cells("colsid").Value


                ' The mode text must match one of the four strings exactly as written here. If it
                ' matches none of them, no mode fields are filled, but the shared tail after the
                ' If block still runs.
                If dgv1.CurrentRow.Cells("colmode").Value = "Cash" Then
                    rb1.Checked = True
                    txtPayment.Enabled = True
                    txtPayment.Text = Math.Round(dgv1.CurrentRow.Cells("colPayment1").Value, 2)
                    ' A cash row has no cheque part, so the cheque amount is shown as 0 and the
                    ' destination bank, account and branch boxes are emptied.
                    txtcamt.Text = 0
                    txtbank.Text = dgv1.CurrentRow.Cells("colbank").Value
                    txtcno.Text = dgv1.CurrentRow.Cells("colchno").Value
                    txttobank.Text = ""
                    txtaccno.Text = ""
                    cbobranch.Text = ""
                    cbostation.Text = dgv1.CurrentRow.Cells("colstation").Value
                    txtincharge.Text = dgv1.CurrentRow.Cells("colincharge").Value

                    txtcheque.Text = dgv1.CurrentRow.Cells("colchno").Value
                    GroupBox5.Enabled = True
                ElseIf dgv1.CurrentRow.Cells("colmode").Value = "Checque thru bank" Then
                    rb2.Checked = True
                    txtcno.Text = dgv1.CurrentRow.Cells("colchno").Value
                    txtPayment.Text = 0
                    txtcamt.Text = Math.Round(dgv1.CurrentRow.Cells("colcamt").Value, 2)
                    cbostation.Text = dgv1.CurrentRow.Cells("colstation").Value
                    txtincharge.Text = dgv1.CurrentRow.Cells("colincharge").Value

                    txtbank.Text = dgv1.CurrentRow.Cells("colbank").Value
                    txttobank.Text = dgv1.CurrentRow.Cells("coltobank").Value
                    cbobranch.Text = dgv1.CurrentRow.Cells("colbranch").Value
                    txtaccno.Text = dgv1.CurrentRow.Cells("colaccno").Value
                    txtcheque.Text = dgv1.CurrentRow.Cells("colchno").Value

                    ' Both lookups use the trimmed values just copied into the text boxes. The
                    ' passed status is tested first, so a cheque reported as both passed and
                    ' cancelled shows the passed message.
                    cacstatus = getcancelstatus(txttobank.Text.Trim, cbobranch.Text.Trim, txtaccno.Text.Trim, txtcno.Text.Trim)
                    chstatus = getchequestatus1(txttobank.Text.Trim, cbobranch.Text.Trim, txtaccno.Text.Trim, txtcno.Text.Trim)
                    ' A passed cheque may be reported as "True" or "1"; a cancelled one is
                    ' recognised only by "True".
                    If chstatus = "True" Or chstatus = "1" Then
                        MsgBox("Passed cheque amount can't be modified!")
                        txtcamt.Enabled = False
                        txtcno.Enabled = False
                        txttobank.Enabled = False
                        cbobranch.Enabled = False
                        txtaccno.Enabled = False
                        txtPayment.Enabled = False
                        GroupBox5.Enabled = False
                        btnmodify.Enabled = False
                        ' Exiting here skips the shared tail, so txtactual and txtid keep whatever
                        ' they held before, and txt1, txt2 and txtcinhand stay empty.
                        Exit Sub
                    ElseIf cacstatus = "True" Then
                        MsgBox("Cancelled cheque amount can't be modified!")
                        txtcamt.Enabled = False
                        txtcno.Enabled = False
                        txttobank.Enabled = False
                        cbobranch.Enabled = False
                        txtaccno.Enabled = False
                        txtPayment.Enabled = False
                        GroupBox5.Enabled = False
                        btnmodify.Enabled = False
                        Exit Sub
                    Else
                        txtcamt.Enabled = True
                        txtcno.Enabled = True
                        txttobank.Enabled = True
                        cbobranch.Enabled = True
                        txtaccno.Enabled = True
                        GroupBox5.Enabled = True
                        btnmodify.Enabled = True
                        ' txt1 and txt2 hold the account and cheque amount as loaded. The shared
                        ' tail sets them again from the same cells.
                        txt1.Text = dgv1.CurrentRow.Cells("colaccno").Value
                        txt2.Text = Math.Round(dgv1.CurrentRow.Cells("colcamt").Value, 2)
                    End If
                ElseIf dgv1.CurrentRow.Cells("colmode").Value = "Cash thru bank" Then
                    rb3.Checked = True
                    txtPayment.Text = 0
                    txtcamt.Text = Math.Round(dgv1.CurrentRow.Cells("colcamt").Value, 2)
                    cbostation.Text = dgv1.CurrentRow.Cells("colstation").Value
                    txtincharge.Text = dgv1.CurrentRow.Cells("colincharge").Value

                    txtbank.Text = dgv1.CurrentRow.Cells("colbank").Value
                    txttobank.Text = dgv1.CurrentRow.Cells("coltobank").Value
                    cbobranch.Text = dgv1.CurrentRow.Cells("colbranch").Value
                    txtaccno.Text = dgv1.CurrentRow.Cells("colaccno").Value
                    ' A cash-through-bank row has no cheque, so the number is shown as "Nil". No
                    ' status lookup is made, and the editable fields are always enabled.
                    txtcno.Text = "Nil"
                    txt1.Text = dgv1.CurrentRow.Cells("colaccno").Value
                    txt2.Text = Math.Round(dgv1.CurrentRow.Cells("colcamt").Value, 2)
                    txtcheque.Text = dgv1.CurrentRow.Cells("colchno").Value
                    txtcamt.Enabled = True
                    txttobank.Enabled = True
                    cbobranch.Enabled = True
                    txtaccno.Enabled = True
                    GroupBox5.Enabled = True

                ElseIf dgv1.CurrentRow.Cells("colmode").Value = "Both" Then
                    rb4.Checked = True

                    txtPayment.Text = Math.Round(dgv1.CurrentRow.Cells("colPayment1").Value, 2)
                    txtcamt.Text = Math.Round(dgv1.CurrentRow.Cells("colcamt").Value, 2)
                    txttobank.Text = dgv1.CurrentRow.Cells("coltobank").Value
                    cbostation.Text = dgv1.CurrentRow.Cells("colstation").Value
                    txtincharge.Text = dgv1.CurrentRow.Cells("colincharge").Value

                    cbobranch.Text = dgv1.CurrentRow.Cells("colbranch").Value
                    txtaccno.Text = dgv1.CurrentRow.Cells("colaccno").Value
                    ' In a combined row, a cheque number of "Nil" means the bank part was paid
                    ' without a cheque. rb6 is chosen and the cheque number box is locked.
                    If dgv1.CurrentRow.Cells("colchno").Value = "Nil" Then
                        rb5.Checked = False
                        rb6.Checked = True
                        txtbank.Text = dgv1.CurrentRow.Cells("colbank").Value
                        txtcheque.Text = dgv1.CurrentRow.Cells("colchno").Value
                        txtcno.Text = "Nil"
                        txtcno.Enabled = False
                        GroupBox5.Enabled = True
                    Else
                        rb5.Checked = True
                        txtbank.Text = dgv1.CurrentRow.Cells("colbank").Value
                        txtcno.Text = dgv1.CurrentRow.Cells("colchno").Value
                        txttobank.Text = dgv1.CurrentRow.Cells("coltobank").Value
                        cbobranch.Text = dgv1.CurrentRow.Cells("colbranch").Value
                        txtaccno.Text = dgv1.CurrentRow.Cells("colaccno").Value

                        txt1.Text = dgv1.CurrentRow.Cells("colaccno").Value
                        txt2.Text = Math.Round(dgv1.CurrentRow.Cells("colcamt").Value, 2)
                        txtcheque.Text = dgv1.CurrentRow.Cells("colchno").Value
                        ' txtid must be set before getoeid, because the lookup reads this row's id
                        ' from the box.
                        txtid.Text = dgv1.CurrentRow.Cells("colid").Value
                        oeid = getoeid(txtid.Text.Trim)
                        txtoeid.Text = oeid

                        cacstatus = getcancelstatus(txttobank.Text.Trim, cbobranch.Text.Trim, txtaccno.Text.Trim, txtcno.Text.Trim)
                        chstatus = getchequestatus1(txttobank.Text.Trim, cbobranch.Text.Trim, txtaccno.Text.Trim, txtcno.Text.Trim)

                        ' Unlike the cheque-only branch, the passed and cancelled paths here leave
                        ' txtPayment's enabled state unchanged. The unlocked path enables
                        ' txtPayment so the cash part of the row can be edited.
                        If chstatus = "True" Or chstatus = "1" Then
                            MsgBox("Passed cheque amount can't be modified!")
                            txtcamt.Enabled = False
                            txtcno.Enabled = False
                            txttobank.Enabled = False
                            cbobranch.Enabled = False
                            txtaccno.Enabled = False
                            GroupBox5.Enabled = False
                            btnmodify.Enabled = False
                            Exit Sub
                        ElseIf cacstatus = "True" Then

                            MsgBox("Cancelled cheque amount can't be modified!")
                            txtcamt.Enabled = False
                            txtcno.Enabled = False
                            txttobank.Enabled = False
                            cbobranch.Enabled = False
                            txtaccno.Enabled = False
                            GroupBox5.Enabled = False
                            btnmodify.Enabled = False
                            Exit Sub
                        Else
                            txtcamt.Enabled = True
                            txtcno.Enabled = True
                            txttobank.Enabled = True
                            cbobranch.Enabled = True
                            txtaccno.Enabled = True
                            txtPayment.Enabled = True
                            GroupBox5.Enabled = True
                            btnmodify.Enabled = True
                        End If
                    End If

                End If
            End If
            ' Val turns empty or non-numeric text into 0, so missing cells add nothing. For
            ' example, a cheque amount of 500, a payment of 250.5 and a balance of "100" give
            ' 850.5.
            txtactual.Text = Val(dgv1.CurrentRow.Cells("colcamt").Value) + Val(dgv1.CurrentRow.Cells("colPayment1").Value) + Val(txtBalance.Text)
            ' The id is written again here because the cash and cheque-only branches never set it.
            txtid.Text = dgv1.CurrentRow.Cells("colid").Value
            ' Cash in hand shows the row's cash payment rounded to two places, so 250.456 becomes
            ' 250.46.
            txtcinhand.Text = Math.Round(dgv1.CurrentRow.Cells("colPayment1").Value, 2)
            ' These values are rewritten on every path that reaches this point, so txt1 and txt2
            ' always match the selected row, whichever mode branch ran.
            txt1.Text = dgv1.CurrentRow.Cells("colaccno").Value
            txt2.Text = Math.Round(dgv1.CurrentRow.Cells("colcamt").Value, 2)
        End If
    End Sub
End Class
