' Manages the GST, state and advance-tax parts of the machine sales entry form. Choosing a state
' switches the tax boxes, labels and grid columns between a CGST/SGST split and a single IGST
' rate, then looks up that state's code. The CGST and SGST boxes keep txttax at their sum, and
' Enter/Escape handlers move focus through the tax and state fields. Lookups run on the shared
' connections con.sqlcon and con.dupcon.
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the inverse of companymaster's update_model flag. With no rows it returns True. On
    ''' an error it shows the message and still returns True, because the return variable is set
    ''' before the query runs.
    ''' </summary>
    Private Function update_model() As Boolean
        Try
            update_model = True
            Dim cmd As New SqlClient.SqlCommand("select update_model from companymaster ", con.sqlcon)
            Using dtr As SqlClient.SqlDataReader = cmd.ExecuteReader
            While dtr.Read
                ' Each row overwrites the result, so only the last row read decides it.
                If dtr(0) = True Then update_model = False Else update_model = True
            End While
            End Using
            Return update_model
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub txtoldbalance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtoldbalance.TextChanged
        changes()
    End Sub


    ''' <summary>
    ''' Returns the lmo, panchayath and lmoregion rows for the machine where status is 0. The table
    ''' is empty when nothing matches. Fill opens and closes con.dupcon itself if it is closed.
    ''' </summary>
    Private Function fetchStampingDetails(ByVal MachineId As String) As DataTable
        Dim _dtReturn As New DataTable

        Dim _da As New SqlClient.SqlDataAdapter("SELECT lmo, panchayath, lmoregion FROM stamping_details WHERE (machine_id = @machine_id) and status=0", con.dupcon)
        With _da
            .SelectCommand.Parameters.Add("@machine_ID", SqlDbType.VarChar, 500).Value = MachineId
            .Fill(_dtReturn)
        End With

        Return _dtReturn
    End Function
    Private Sub txtcgst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' In IGST mode the SGST box is disabled, so Enter skips it and goes straight to
            ' warranty.
            If txtsgst.Enabled = True Then
                txtsgst.Focus()
            Else
                cbowaranty.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            txtPrice.Focus()
        End If
    End Sub

    Private Sub txtcgst_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcgst.TextChanged
        ' Val gives 0 for text that is not numeric, so "9" and "9" give 18, while "" and "9" give
        ' 9. Each rate box's TextChanged handler recomputes this sum.
        txttax.Text = Val(txtcgst.Text) + Val(txtsgst.Text)
    End Sub

    Private Sub txtsgst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbowaranty.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtcgst.Focus()
        End If
    End Sub

    Private Sub txtsgst_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsgst.TextChanged
        txttax.Text = Val(txtcgst.Text) + Val(txtsgst.Text)
    End Sub

    Private Sub txtcst_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcst.TextChanged

    End Sub

    Private Sub cmbstate_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbstate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtpanchayath.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txttin.Focus()
        End If
    End Sub
    Private Sub txtgst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbstate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtcst.Focus()
        End If
    End Sub
    Private Sub cmbstate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbstate.SelectedIndexChanged
        Try
            ' The form-level state is compared with the chosen text. Any difference, including a
            ' blank selection, takes the IGST branch.
            If state <> cmbstate.Text Then
                'incoming state.. apply summation of values of tax
                'hide cgst sgst tax fields n show only igst % in the label and igst amount in the label tot value
                Label60.Visible = False
                txtcgstt.Visible = False
                txtsgstt.Visible = False
                txtsgst.Enabled = False
                Label59.Visible = True
                ' Zeroing both rates fires their TextChanged handlers, which recompute txttax to
                ' 0.
                txtsgst.Text = 0
                txtcgst.Text = 0
                Label28.Text = "IGST%"
                Label17.Text = "Tot IGST"

                dgv.Columns("colsgstamt").Visible = False
                dgv.Columns("colsgst").Visible = False

                ' With the SGST columns hidden, the CGST columns are relabelled to carry the IGST
                ' rate and amount.
                dgv.Columns("colCGST").HeaderText = "IGST %"
                dgv.Columns("colcgstamt").HeaderText = "IGST Amt"

            Else
                Label60.Text = "CGST|SGST :"
                Label60.Visible = True
                txtcgstt.Visible = True
                txtsgstt.Visible = True
                txtsgst.Enabled = True
                Label17.Text = "Tot Tax Amt"
                Label59.Visible = True

                txtsgst.Text = 0
                txtcgst.Text = 0
                Label59.Visible = True
                txtcgst.Visible = True
                txtsgst.Visible = True
                txttax.Visible = False
                Label28.Text = "CGST %"
                dgv.Columns("colsgstamt").Visible = True
                dgv.Columns("colsgst").Visible = True


                dgv.Columns("colCGST").HeaderText = "CGST %"
                dgv.Columns("colcgstamt").HeaderText = "CGST Amt"

            End If
            ' Cleared first, so it stays empty when the state has no row, its code is DBNull, or
            ' the lookup fails.
            txtst_code.Text = ""
            Dim dt As New DataTable
            dt = fetchdata(cmbstate.Text.Trim)
            If dt.Rows.Count > 0 Then
                If Not IsDBNull(dt.Rows(0)(0)) Then txtst_code.Text = dt.Rows(0)(0)
            End If

        Catch ex As Exception
            txtst_code.Text = ""
        End Try
    End Sub


    ''' <summary>
    ''' The state parameter shadows the form-level state field inside this function. It returns an
    ''' empty table for an unknown state.
    ''' </summary>
    Public Function fetchdata(ByVal state As String) As DataTable
        Dim da1 As New SqlClient.SqlDataAdapter("select state_code from StateMaster where state=@state", con.dupcon)
        da1.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 200).Value = state
        Dim dt1 As New DataTable
        da1.Fill(dt1)
        Return dt1
    End Function
    Private Sub cmbadv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbadv.SelectedIndexChanged
        ' Both TCS and TDS show Label64 with that caption and reset txttcs to 0. Only the TCS
        ' choice sets txttcs visible here. Any other choice hides both.
        If cmbadv.Text = "TCS" Or cmbadv.Text = "TDS" Then
            Label64.Visible = True
            txttcs.Text = 0
            If cmbadv.Text = "TCS" Then
                Label64.Text = "TCS"
                txttcs.Visible = True
            ElseIf cmbadv.Text = "TDS" Then
                Label64.Text = "TDS"
            End If
        Else
            Label64.Visible = False
            txttcs.Visible = False
        End If
    End Sub

    Private Sub cmbstate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbstate.Click
        ' The last grid row is not counted, so a single row does not block the change. Closing
        ' the list keeps the chosen state while item rows remain.
        If dgv.RowCount - 1 > 0 Then MsgBox("Please remove item details to change state") : cmbstate.DroppedDown = False : Exit Sub
    End Sub
End Class
