Imports System.Data.SqlClient
Partial Public Class salesaccounts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets CheckIsCreditor when the party is also a Pmt_Creditor with typ 1 purchase accounts
    ''' (mirror of purchaseaccounts.IsDebtor).
    ''' </summary>
    Private Function IsCreditor() As Boolean
        ' The party name is trimmed and uppercased, the same key Save and Modify use, and the
        ' result is kept in CheckIsCreditor, which they read to choose between the Rct_Debtor and
        ' Pmt_Creditor balances.
        CheckIsCreditor = pa.IsCreditor(cbosuper.Text.Trim.ToUpper)
        Return CheckIsCreditor
    End Function
    Private Function GetRctAmount() As Double
        ' After a commit, Save puts this figure into txtRctAmt for other receipts.
        Return pa.GetRctAmount(cbosuper.Text.Trim.ToUpper)
    End Function
    Private Function GetActualAmt() As Double
        Return pa.GetActualAmt(cbosuper.Text.Trim.ToUpper)
    End Function

    Function getoeid(ByVal id As String) As String
        Return oe.getoeid(id)
    End Function

    Function getchequestatussearch(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        Dim cn As SqlConnection = con.dupcon
        ' The cheque status is read on the connection from con.dupcon with no transaction, and
        ' that connection is closed once the result is held.
        getchequestatussearch = bank.getchequestatus(bankname, branch, accno, chno, cn, Nothing)
        cn.Close()
    End Function

    ''' <summary>
    ''' Next other_expenses number of this form's type, inside the save's transaction.
    ''' </summary>
    Function generate_otherexp_Id(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        ' An empty Trn_Type numbers from the Sales Account sequence and any other value from Other
        ' Receipts Account; callers prefix the result with "ca".
        Return oe.generate_otherexp_Id(IIf(Trn_Type = "", "Sales Account", "Other Receipts Account"), con1, trans)
    End Function

    Private Sub txtRctAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRctAmt.TextChanged
        ' Every edit of the receipt amount reruns changes(), including the assignment Save makes
        ' after a commit.
        Call changes()
    End Sub

    Private Sub txtGroup_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGroup.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbosuper.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            dtpPaydate.Focus()
        End If
    End Sub

    Private Sub txtGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGroup.TextChanged

    End Sub

    ''' <summary>
    ''' A new bank clears branch and account and lists the bank's branches.
    ''' </summary>
    Private Sub txtbank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbank.SelectedIndexChanged
        ' Branch and account are cleared before the lists are rebuilt, so no value from the
        ' previous bank remains.
        txtbranch.Text = ""
        txtaccno.Text = ""
        txtbranch.Enabled = True
        Dim dt As DataTable = bank.getbranch_dupe(txtbank.Text)
        txtbranch.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Only column 0 of each branch row is listed.
            txtbranch.Items.Add(dt.Rows(i)(0))
        Next
    End Sub

    Private Sub txtbranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbranch.SelectedIndexChanged
        txtaccno.Enabled = True
        txtaccno.Text = ""
        ' The account list is rebuilt for the chosen bank and branch pair.
        Dim dt As DataTable = bank.getaccno(txtbank.Text, txtbranch.Text)
        txtaccno.Items.Clear()
        For j As Integer = 0 To dt.Rows.Count - 1
            txtaccno.Items.Add(dt.Rows(j)(0))
        Next
    End Sub

    Private Sub txtbranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbranch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The account box is enabled before focusing it, since a disabled control cannot take
            ' focus.
            txtaccno.Enabled = True
            txtaccno.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtbank.Focus()
        End If
    End Sub
End Class
