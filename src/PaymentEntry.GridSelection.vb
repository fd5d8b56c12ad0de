' Loads a payment row picked in the grid into the entry form for editing, and switches which
' fields can be edited between cash and cheque entry. A click in the select column first calls
' clear, then fills the fields according to the row's mode text. It also copies the row's account,
' amounts, cheque number and pay mode into a second set of controls. It then asks getchequestatus
' whether the cheque has passed, and locks or unlocks editing from the answer. Checking rb1 or
' rbc2 raises their handlers, which blank the bank and amount fields, so the row values must be
' written after the radio button is set.
Partial Public Class PaymentEntry
    Inherits System.Windows.Forms.Form

    Private Sub dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick
        ' Clicks in any column other than the select column are ignored.
        If dgv1.Columns(e.ColumnIndex).Name = "colselect" Then

            btnsave.Enabled = False
            btnmodify.Enabled = True
            ' Blanks the fields and resets both dates to today, so nothing from an earlier
            ' selection is left over.
            clear()
            accno.Text = ""
            chamt.Text = ""
            payamt.Text = ""
            ' GroupBox1 stays disabled unless the cheque turns out not to be passed.
            GroupBox1.Enabled = False
            ' The mode text must match exactly. A row with any other mode leaves the fields blank,
            ' but the copies and the status check below still run.
            If dgv1.CurrentRow.Cells("colmode").Value = "Cash" Then
                ' Checking rb1 first matters, because its handler blanks the bank, account and
                ' amount fields that are filled next.
                rb1.Checked = True
                rbc2.Checked = False
                txtid.Text = dgv1.CurrentRow.Cells("colid").Value
                txtpurpose.Text = dgv1.CurrentRow.Cells("colpurpose").Value
                txtincharge.Text = dgv1.CurrentRow.Cells("colincharge").Value
                cbobank.Text = dgv1.CurrentRow.Cells("colbank").Value
                cbobranch.Text = dgv1.CurrentRow.Cells("colbranch").Value
                cboaccno.Text = dgv1.CurrentRow.Cells("colaccno").Value
                ' Rounds to two places, so a stored 1250.456 is shown as 1250.46.
                txtamt.Text = Math.Round(dgv1.CurrentRow.Cells("colamt").Value, 2)
                wdate.Text = dgv1.CurrentRow.Cells("coldate").Value
                cbopay.Text = dgv1.CurrentRow.Cells("colpaymode").Value
                txtamt.Enabled = True
                ' Cash rows have no cheque, so the cheque amount is shown as 0 and the number as
                ' "Nil".
                txtchamt.Text = 0
                txtchno.Text = "Nil"

            ElseIf dgv1.CurrentRow.Cells("colmode").Value = "Cheque" Then
                ' Set before the fields for the same reason as rb1, since the rbc2 handler blanks
                ' them.
                rbc2.Checked = True
                rb1.Checked = False
                txtid.Text = dgv1.CurrentRow.Cells("colid").Value
                txtpurpose.Text = dgv1.CurrentRow.Cells("colpurpose").Value
                txtincharge.Text = dgv1.CurrentRow.Cells("colincharge").Value
                cbobank.Text = dgv1.CurrentRow.Cells("colbank").Value
                cbobranch.Text = dgv1.CurrentRow.Cells("colbranch").Value
                cboaccno.Text = dgv1.CurrentRow.Cells("colaccno").Value
                ' Cheque rows have no cash amount. wdate is not set here, so it keeps today's date
                ' from clear.
                txtamt.Text = 0
                txtchno.Text = dgv1.CurrentRow.Cells("colchequeno").Value
                txtchamt.Text = Math.Round(dgv1.CurrentRow.Cells("colchequeamt").Value, 2)
                chdate.Text = dgv1.CurrentRow.Cells("colchequedate").Value
                cbopay.Text = dgv1.CurrentRow.Cells("colpaymode").Value
            ElseIf dgv1.CurrentRow.Cells("colmode").Value = "Cinhand" Then
                ' This mode loads both the cash amount and the cheque details.
                rb3.Checked = True
                txtamt.Enabled = True
                txtid.Text = dgv1.CurrentRow.Cells("colid").Value
                txtpurpose.Text = dgv1.CurrentRow.Cells("colpurpose").Value
                txtincharge.Text = dgv1.CurrentRow.Cells("colincharge").Value
                txtamt.Text = Math.Round(dgv1.CurrentRow.Cells("colamt").Value, 2)
                cbobank.Text = dgv1.CurrentRow.Cells("colbank").Value
                cbobranch.Text = dgv1.CurrentRow.Cells("colbranch").Value
                cboaccno.Text = dgv1.CurrentRow.Cells("colaccno").Value
                txtchno.Text = dgv1.CurrentRow.Cells("colchequeno").Value
                txtchamt.Text = Math.Round(dgv1.CurrentRow.Cells("colchequeamt").Value, 2)
                chdate.Text = dgv1.CurrentRow.Cells("colchequedate").Value
                cbopay.Text = dgv1.CurrentRow.Cells("colpaymode").Value

            End If
            ' These copies are taken for every mode, so they keep the row's values even if the
            ' editable fields are later changed.
            accno.Text = dgv1.CurrentRow.Cells("colaccno").Value
            chamt.Text = Math.Round(dgv1.CurrentRow.Cells("colchequeamt").Value, 2)
            payamt.Text = Math.Round(dgv1.CurrentRow.Cells("colamt").Value, 2)

            txtcheque.Text = dgv1.CurrentRow.Cells("colchequeno").Value
            paymode.Text = dgv1.CurrentRow.Cells("colpaymode").Value
            GroupBox1.Enabled = False
            Dim stat As String
            ' The status is looked up from the bank, branch, account and cheque number as loaded,
            ' and its result is compared as the string "True".
            stat = getchequestatus(cbobank.Text.Trim(), cbobranch.Text.Trim(), cboaccno.Text.Trim(), txtchno.Text.Trim())
            If stat = "True" Then
                ' For a passed cheque, the bank and cheque fields, the pay mode, and the modify
                ' and delete buttons are all locked.
                MsgBox("Passed cheque amount can't be modified!")
                txtchamt.Enabled = False
                txtchno.Enabled = False
                cbobank.Enabled = False
                cbobranch.Enabled = False
                cboaccno.Enabled = False
                cbopay.Enabled = False
                btnmodify.Enabled = False
                btndelete.Enabled = False
            Else
                txtchamt.Enabled = True
                txtchno.Enabled = True
                cbobank.Enabled = True
                cbobranch.Enabled = True
                cboaccno.Enabled = True
                GroupBox1.Enabled = True
                cbopay.Enabled = True
                btnmodify.Enabled = True
                btndelete.Enabled = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Only acts when rb1 becomes checked; an uncheck also raises the event but changes nothing.
    ''' </summary>
    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        If rb1.Checked = True Then
            cbobank.Focus()
            txtamt.Enabled = True
            txtchno.Enabled = False
            txtchamt.Enabled = False
            cbobank.Enabled = True
            cbobranch.Enabled = True
            cboaccno.Enabled = True
            ' Enabled here but disabled again at the end, so the cheque date ends up locked at
            ' today in cash mode.
            chdate.Enabled = True
            cbobank.Text = ""
            cbobranch.Text = ""
            cboaccno.Text = ""
            cbopay.Enabled = True
            txtchno.Text = ""
            txtchamt.Text = ""
            txtamt.Text = ""
            chdate.Text = Date.Today
            chdate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The reverse of cash mode: the cash amount is locked and the cheque fields are opened. chdate
    ''' is disabled and then enabled, so it ends up editable.
    ''' </summary>
    Private Sub rbc2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbc2.CheckedChanged
        If rbc2.Checked = True Then
            cbobank.Focus()
            txtamt.Enabled = False
            txtchno.Enabled = True
            txtchamt.Enabled = True
            chdate.Enabled = False
            cbobank.Text = ""
            cbobranch.Text = ""
            cboaccno.Text = ""
            cbobank.Enabled = True
            cbobranch.Enabled = True
            cboaccno.Enabled = True
            chdate.Enabled = True
            cbopay.Enabled = True
            txtamt.Text = ""
            txtchno.Text = ""
            txtchamt.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Does not reset accno, chamt, payamt, txtcheque or paymode; the grid click blanks or
    ''' overwrites those itself.
    ''' </summary>
    Public Sub clear()
        txtpurpose.Text = ""
        txtincharge.Text = ""
        cbobank.Text = ""
        cboaccno.Text = ""
        txtamt.Text = ""
        txtchno.Text = ""
        txtchamt.Text = ""
        wdate.Text = Date.Today
        chdate.Text = Date.Today
        txtid.Text = ""
        cbobranch.Text = ""
        cbopay.Text = ""
        txtcbal.Text = ""
    End Sub


End Class
