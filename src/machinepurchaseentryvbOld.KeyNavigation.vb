' Moves keyboard focus through the purchase entry fields so data can be keyed in without the
' mouse. Each handler reacts to specific keys on one control: Enter advances to the next field,
' Escape, where handled, steps back to the previous one, and any other key is ignored. The
' handlers keep no state, so the field order lives entirely in these focus calls, and reordering
' the form means editing the matching forward and backward targets together.
Imports DevComponents.DotNetBar

Partial Public Class machinepurchaseentryvbOld
    Inherits System.Windows.Forms.Form

    Private Sub txtInvoiceNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvoiceNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDistributer.Focus()
        End If
    End Sub

    Private Sub txtplace_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtplace.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTIN.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtDistributer.Focus()
        End If
    End Sub

    Private Sub txtSalesman_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesman.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRemarks.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtTIN.Focus()
        End If
    End Sub

    Private Sub txtRemarks_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRemarks.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbchoice.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtSalesman.Focus()
        End If
    End Sub

    Private Sub cbocompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            cbomodel.Focus()
        ElseIf e.KeyCode = Keys.S Then
            btnPurchase.Focus()
        End If
    End Sub

    Private Sub cbomodel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtSSlno.Focus()
        End If
    End Sub

    Private Sub txtSlno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtESlno.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbomodel.Focus()
        End If
    End Sub

    'Numeric

    Private Sub txttax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txttax.GotFocus
        ' In numeric mode, the expandable panel collapses as tax entry begins.
        If chkIsNumeric.Checked = True Then
            ExpCtrl.Expanded = False
        End If
    End Sub


    Private Sub txttax_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txttax.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSPrice.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            txtdiscount.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtPPrice.Focus()
        End If
    End Sub


End Class
