''' <summary>
''' Cheque register of one bank account (Transaction > Cheque Details): the sales, purchase,
''' payment and receipt cheques drawn on or paid into it, by cheque date and status. It is
''' chequedetails (year, dates, rights, Pass and Cancel) with a bank, branch, account and status
''' to choose, and all four modes in one grid.
''' </summary>
Public Class Bankchequedetails
    Dim chq As New chequeclass
    Dim bank As New bankdetailsclass

    Private Sub Bankchequedetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Picking the first status at load gives loadgrid a status to filter by, and that status
        ' also decides whether the Pass and Cancel columns show.
        cbostate.SelectedIndex = 0
        cbobank.Items.Clear()
        Dim dt As DataTable = bank.getbankname1_dupe
        For i As Integer = 0 To dt.Rows.Count - 1
            cbobank.Items.Add(dt.Rows(i).Item(0))
        Next
    End Sub

    Private Sub cbobank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobank.SelectedIndexChanged
        ' The old branch and account are blanked before the reload, so a branch or account of the
        ' previous bank is never searched with the new bank.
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
        ' Accounts are looked up by bank and branch together, so the lists fill in order: bank,
        ' then branch, then account.
        Dim dt As DataTable = bank.getaccno(cbobank.Text, cbobranch.Text)
        For i As Integer = 0 To dt.Rows.Count - 1
            cboaccno.Items.Add(dt.Rows(i).Item(0))
        Next
    End Sub

    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        ' The checks run bank, branch, then account, and the first blank one gets focus; loadgrid
        ' itself checks only the bank.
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

    ''' <summary>Lists nothing until a bank is chosen.</summary>
    Public Overrides Sub loadgrid()
        If cbobank.Text.Trim = "" Then Exit Sub
        ' modes and types are parallel arrays: index m pairs the code "0" with "Sales", "1" with
        ' "Purchase", and so on.
        Dim modes() As String = {"0", "1", "2", "3"}
        Dim types() As String = {"Sales", "Purchase", "Payment", "Receipt"}
        ' The grid is cleared once, and then each mode is queried in turn and appended. The grid
        ' therefore lists every Sales cheque before any Purchase cheque, and so on down the four
        ' modes.
        dgv.Rows.Clear()
        ' Pass and Cancel apply to pending cheques only.
        colpass.Visible = (cbostate.Text = "Pending")
        colcancel.Visible = (cbostate.Text = "Pending")
        For m As Integer = 0 To modes.Length - 1
            ' Every mode gets the same status, dates, year, bank, branch and account; only the
            ' mode code differs.
            Dim dt As DataTable = chq.loadcheques(modes(m), cbostate.Text, dtp1.Value, dtp2.Value, txtfyear.Text.Trim, cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim)
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim r As Integer = dgv.Rows.Add()
                ' Storing the mode code on each row is what lets RowMode say which of the four
                ' kinds a row is.
                dgv.Rows(r).Cells("colmode").Value = modes(m)
                dgv.Rows(r).Cells("coltype").Value = types(m)
                ' Cells are filled by column position, so they depend on loadcheques returning
                ' slno, id, cheque no, date, bank, branch, account, dealer and amount in that
                ' order.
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

    Protected Overrides Function RowMode(ByVal row As Integer) As String
        ' This returns the code string "0" to "3" that loadgrid stored, not the type name shown in
        ' coltype.
        Return dgv.Rows(row).Cells("colmode").Value
    End Function
End Class
