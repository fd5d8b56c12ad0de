''' <summary>
''' Cheque register of one bank account (Transaction > Cheque Details): the sales, purchase,
''' payment and receipt cheques drawn on or paid into it, by cheque date and status. Pending rows
''' can be passed or cancelled as in chequedetails.
''' </summary>
Public Class Bankchequedetails
    Dim chq As New chequeclass
    Dim bank As New bankdetailsclass
    Dim fc As New Finantialclass
    Dim User As New clsUserRights

    Private Sub Bankchequedetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = fc.fetch_fina_year
        Try
            txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
            dtp1.Value = dt.Rows(0).Item(0)
            dtp2.Value = dt.Rows(0).Item(1)
        Catch ex As Exception
        End Try
        cbostate.SelectedIndex = 0
        cbobank.Items.Clear()
        dt = bank.getbankname1_dupe
        For i As Integer = 0 To dt.Rows.Count - 1
            cbobank.Items.Add(dt.Rows(i).Item(0))
        Next
        User.SetUserRights(master1.lblUser.Text.Trim)
    End Sub

    Private Sub cbobank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobank.SelectedIndexChanged
        cbobranch.Text = ""
        cboaccno.Text = ""
        cbobranch.Items.Clear()
        Dim dt As DataTable = bank.getbranch_dupe(cbobank.Text)
        For i As Integer = 0 To dt.Rows.Count - 1
            cbobranch.Items.Add(dt.Rows(i).Item(0))
        Next
    End Sub

    Private Sub cbobranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobranch.SelectedIndexChanged
        cboaccno.Text = ""
        cboaccno.Items.Clear()
        Dim dt As DataTable = bank.getaccno(cbobank.Text, cbobranch.Text)
        For i As Integer = 0 To dt.Rows.Count - 1
            cboaccno.Items.Add(dt.Rows(i).Item(0))
        Next
    End Sub

    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        If cbobank.Text.Trim = "" Then
            MsgBox("Please select the bank name!", MsgBoxStyle.Information)
            cbobank.Focus()
        ElseIf cbobranch.Text.Trim = "" Then
            MsgBox("Please select the branch!", MsgBoxStyle.Information)
            cbobranch.Focus()
        ElseIf cboaccno.Text.Trim = "" Then
            MsgBox("Please select the account no!", MsgBoxStyle.Information)
            cboaccno.Focus()
        Else
            loadgrid()
        End If
    End Sub

    Sub loadgrid()
        Dim modes() As String = {"0", "1", "2", "3"}
        Dim types() As String = {"Sales", "Purchase", "Payment", "Receipt"}
        dgv.Rows.Clear()
        ' Pass and Cancel apply to pending cheques only.
        colpass.Visible = (cbostate.Text = "Pending")
        colcancel.Visible = (cbostate.Text = "Pending")
        For m As Integer = 0 To 3
            Dim dt As DataTable = chq.loadcheques(modes(m), cbostate.Text, dtp1.Value, dtp2.Value, txtfyear.Text.Trim, cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim)
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim r As Integer = dgv.Rows.Add()
                dgv.Rows(r).Cells("colmode").Value = modes(m)
                dgv.Rows(r).Cells("coltype").Value = types(m)
                dgv.Rows(r).Cells("colslno").Value = dt.Rows(i).Item(0)
                dgv.Rows(r).Cells("colid").Value = dt.Rows(i).Item(1)
                dgv.Rows(r).Cells("colcno").Value = dt.Rows(i).Item(2)
                dgv.Rows(r).Cells("coldate").Value = dt.Rows(i).Item(3)
                dgv.Rows(r).Cells("colbank").Value = dt.Rows(i).Item(4)
                dgv.Rows(r).Cells("colbranch").Value = dt.Rows(i).Item(5)
                dgv.Rows(r).Cells("colaccno").Value = dt.Rows(i).Item(6)
                dgv.Rows(r).Cells("coldealer").Value = dt.Rows(i).Item(7)
                dgv.Rows(r).Cells("colamt").Value = dt.Rows(i).Item(8)
            Next
        Next
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        Dim colname As String = dgv.Columns(e.ColumnIndex).Name
        If colname <> "colpass" And colname <> "colcancel" Then Exit Sub
        If User.Right_To_Mod_Trn = False Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim mode As String = dgv.Rows(e.RowIndex).Cells("colmode").Value
        Dim slno As Long = dgv.Rows(e.RowIndex).Cells("colslno").Value
        Try
            If colname = "colpass" Then
                If chq.passcheque(mode, slno, txtfyear.Text.Trim) > 0 Then
                    MsgBox("Cheque passed successfully!", MsgBoxStyle.Information)
                End If
            Else
                If chq.cancelcheque(mode, slno) > 0 Then
                    MsgBox("Cheque cancelled successfully!", MsgBoxStyle.Information)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        loadgrid()
    End Sub
End Class
