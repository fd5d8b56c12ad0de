Imports System.Data.SqlClient
Partial Public Class salesaccountsOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets CheckIsCreditor when the party is also a Pmt_Creditor with typ 1 purchase accounts
    ''' (mirror of purchaseaccountsOld.IsDebtor).
    ''' </summary>
    Private Function IsCreditor() As Boolean
        ' CheckIsCreditor keeps this result after the call: Pay and Modify then write the balance
        ' under Pmt_Creditor instead of Rct_Debtor, and showreceiptamount recomputes the totals
        ' from GetActualAmt.
        CheckIsCreditor = pa.IsCreditor(cbosuper.Text.Trim.ToUpper)
        Return CheckIsCreditor
    End Function
    Private Function GetRctAmount() As Double
        ' The name is trimmed and upper-cased, the same form in which Pay stores it.
        Return pa.GetRctAmount(cbosuper.Text.Trim.ToUpper)
    End Function
    Private Function GetActualAmt() As Double
        Return pa.GetActualAmt(cbosuper.Text.Trim.ToUpper)
    End Function

    Function getoeid(ByVal id As String) As String
        ' oe's id for the given id.
        Return oe.getoeid(id)
    End Function

    Function getchequestatussearch(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        ' The connection from con.dupcon is closed once the status is read, and no transaction is
        ' passed, so this lookup stands apart from any open posting.
        Dim cn As SqlConnection = con.dupcon
        getchequestatussearch = bank.getchequestatus(bankname, branch, accno, chno, cn, Nothing)
        cn.Close()
    End Function

    Private Sub txtRctAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRctAmt.TextChanged
        ' showreceiptamount sets this text and then calls changes() itself, so changes() can run
        ' twice in a row there.
        Call changes()
    End Sub

    ''' <summary>
    ''' A new bank clears branch and account and lists the bank's branches.
    ''' </summary>
    Private Sub txtbank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbank.SelectedIndexChanged
        ' Branch and account are emptied first, so a branch or account of the previous bank is
        ' never left beside the new one.
        txtbranch.Text = ""
        txtaccno.Text = ""
        txtbranch.Enabled = True
        Dim dt As DataTable = bank.getbranch_dupe(txtbank.Text)
        ' The list is cleared before refilling, so repeated selections never stack duplicate
        ' branches.
        txtbranch.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            txtbranch.Items.Add(dt.Rows(i)(0))
        Next
    End Sub

    Private Sub txtbranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbranch.SelectedIndexChanged
        txtaccno.Enabled = True
        ' Accounts are listed for the bank and branch together.
        txtaccno.Text = ""
        Dim dt As DataTable = bank.getaccno(txtbank.Text, txtbranch.Text)
        txtaccno.Items.Clear()
        For j As Integer = 0 To dt.Rows.Count - 1
            txtaccno.Items.Add(dt.Rows(j)(0))
        Next
    End Sub

    Private Sub txtbranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbranch.KeyDown
        ' Enter moves on to the account and Escape goes back to the bank.
        If e.KeyCode = Keys.Enter Then
            txtaccno.Enabled = True
            txtaccno.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtbank.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Party statement from the grid, through the same report as purchaseaccountsOld's Print.
    ''' </summary>
    Private Sub Btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt.Click
        ' A count of 1 is only the grid's blank new row, which the loop below skips by stopping at
        ' Count - 2.
        If cbosuper.Text.Trim = "" Or dgv.Rows.Count = 1 Then
            MsgBox("No Records To Print", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim ds As New DataTable
        ' Only the first company row is used; an empty result throws at ds.Rows(0).
        Dim da As New SqlDataAdapter(" SELECT  Company, Address, Phone,Mobile, Email, Tin, Cst  FROM COMPANYMASTER   WHERE  (STATUS = 0)", con.dupcon)
        da.Fill(ds)
        Dim wn As New DataTable
        For Each c As String In New String() {"Company", "Cst", "Address", "Ph", "EmailID", "Tin", "Mob", "SupplierName", "pDate", "PurchaseNo", "ActualAmt", "PaymentMode", "BankAmt", "PaidAmt", "TotalAmount", "PaidAmount", "BalanceAmount", "paid"}
            wn.Columns.Add(c)
        Next
        For i As Integer = 0 To dgv.Rows.Count - 2
            wn.Rows.Add()
            ' Fields are taken by position in the SELECT: Phone is 2, Mobile 3, Email 4, Tin 5 and
            ' Cst 6.
            wn.Rows(i)("Company") = ds.Rows(0)(0)
            wn.Rows(i)("Address") = ds.Rows(0)(1)
            wn.Rows(i)("Ph") = ds.Rows(0)(2)
            wn.Rows(i)("Cst") = ds.Rows(0)(6)
            wn.Rows(i)("EmailID") = ds.Rows(0)(4)
            wn.Rows(i)("Tin") = ds.Rows(0)(5)
            wn.Rows(i)("Mob") = ds.Rows(0)(3)
            wn.Rows(i)("SupplierName") = cbosuper.Text.ToUpper.Trim
            ' The grid date is re-read and shown in the current culture's short date form.
            wn.Rows(i)("pDate") = Convert.ToDateTime(dgv.Rows(i).Cells("colpaydate").Value).ToShortDateString
            wn.Rows(i)("PurchaseNo") = dgv.Rows(i).Cells("colpno").Value
            wn.Rows(i)("ActualAmt") = dgv.Rows(i).Cells("colbillamt").Value
            wn.Rows(i)("PaymentMode") = dgv.Rows(i).Cells("colmode").Value
            wn.Rows(i)("BankAmt") = dgv.Rows(i).Cells("DataGridViewTextBoxColumn12").Value
            ' Column lookup by name falls back to a case-insensitive match, so "Paid" reaches the
            ' "paid" column.
            wn.Rows(i)("Paid") = dgv.Rows(i).Cells("DataGridViewTextBoxColumn14").Value
            ' The three totals are the same on every row.
            wn.Rows(i)("TotalAmount") = txttotalamt.Text.ToUpper.Trim
            wn.Rows(i)("PaidAmount") = txtpaidamt.Text.ToUpper.Trim
            wn.Rows(i)("BalanceAmount") = txtBalance.Text.ToUpper.Trim
        Next
        ' The table is handed over before the form is shown.
        puraccntprint.PURCHASEPRINT(wn)
        puraccntprint.Show()
    End Sub
End Class
