' Runs the GST and state fields of the machine purchase entry form. In each KeyDown handler, Enter
' moves focus forward and Escape moves it back, so the handlers together fix the typing order
' through the form. The CGST and SGST boxes are summed into txtStax, and the percent boxes into
' txttax, each time either one changes. Changing the state is refused while the item grid holds
' rows, and fetchdata looks up a state's code.
Imports System.Data.SqlClient
Partial Public Class machinepurchaseentryvbOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the state_code rows whose state matches exactly. An unknown state gives an empty
    ''' table, so callers should check Rows.Count before reading row 0.
    ''' </summary>
    Function fetchdata(ByVal state As String) As DataTable
        Dim da As New SqlDataAdapter("select state_code from StateMaster where state=@state", con.dupcon)
        da.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 50).Value = state
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    Private Sub txtcgst_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtcgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtsgst.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtSPrice.Focus()
        End If
    End Sub

    Private Sub txtcgst_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtcgst.TextChanged
        ' Val takes the leading number of the text and gives 0 for blank or non-numeric input, so
        ' "9" and "" sum to "9". Both TextChanged handlers run the same sum, so the total follows
        ' whichever box is edited.
        txtStax.Text = Val(txtcgst.Text) + Val(txtsgst.Text)
    End Sub

    Private Sub txtsgst_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtsgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnAdd.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtcgst.Focus()
        End If
    End Sub

    Private Sub txtsgst_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtsgst.TextChanged

        txtStax.Text = Val(txtcgst.Text) + Val(txtsgst.Text)
    End Sub

    Private Sub txtgst_KeyDown(sender As Object, e As KeyEventArgs) Handles txtgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Skips the state combo when it is disabled, since a disabled control cannot take
            ' focus.
            If cmbstate.Enabled = False Then
                cbocompany.Focus()
            Else
                cmbstate.Focus()
            End If

        End If
        If e.KeyCode = Keys.Escape Then
            cmbchoice.Focus()
        End If


    End Sub

    Private Sub txtgst_TextChanged(sender As Object, e As EventArgs) Handles txtgst.TextChanged

    End Sub

    Private Sub txtcgstp_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtcgstp.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When the SGST percent box is disabled, Enter jumps straight to the selling price.
            If txtsgstp.Enabled = True Then
                txtsgstp.Focus()
            Else
                txtSPrice.Focus()

            End If
        End If
        If e.KeyCode = Keys.Escape Then
            txtPPrice.Focus()
        End If
    End Sub

    Private Sub txtcgstp_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtcgstp.TextChanged
        ' Mirrors the CGST/SGST sum for the percent fields, writing to txttax instead of txtStax.
        txttax.Text = Val(txtcgstp.Text) + Val(txtsgstp.Text)
    End Sub

    Private Sub txtsgstp_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtsgstp.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSPrice.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtcgstp.Focus()
        End If
    End Sub

    Private Sub txtsgstp_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtsgstp.TextChanged
        txttax.Text = Val(txtcgstp.Text) + Val(txtsgstp.Text)
    End Sub

    Private Sub txtESlno_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtESlno.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPPrice.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtSSlno.Focus()
        End If
    End Sub

    Private Sub cmbstate_Click(sender As Object, e As EventArgs) Handles cmbstate.Click
        Dim numRows As Integer
        ' One is subtracted from RowCount, so a grid reporting a single row counts as empty and
        ' does not block the change.
        numRows = dgv.RowCount - 1
        If numRows > 0 Then
            MsgBox("Please remove item details to change state")
            ' Closing the list keeps the chosen state while item rows remain.
            Me.cmbstate.DroppedDown = False
        Else
            Exit Sub
        End If
    End Sub

    Private Sub chkqty_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkqty.CheckedChanged
        ' Checking quantity clears chkIsNumeric. Unchecking it only resets the label and leaves
        ' chkIsNumeric unchanged.
        If chkqty.Checked = True Then
            chkIsNumeric.Checked = False
            Label42.Text = "QTY"
        Else
            Label42.Text = "SLNO"
        End If
    End Sub

End Class
