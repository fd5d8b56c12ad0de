Imports System.Data.SqlClient
Partial Public Class SPARESPURCHASEENTRY
    Inherits System.Windows.Forms.Form

    Function fetch_company() As String
        Return com.fetch_company()
    End Function

    Function getoeid(ByVal id As String) As String
        Return oe.getoeid(id)
    End Function

    Function getchequestatussearch(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        ' Uses its own connection from con.dupcon rather than con1, so the cheque status lookup
        ' runs outside any save transaction; the transaction argument is Nothing for that reason,
        ' and the connection is closed once the result has been assigned.
        Dim cn As SqlConnection = con.dupcon
        getchequestatussearch = bank.getchequestatus(bankname, branch, accno, chno, cn, Nothing)
        cn.Close()
    End Function

    ''' <summary>
    ''' Next "Purchase" slno of other_expenses, inside the save's transaction (con1/trans).
    ''' </summary>
    Function generate_otherexp_Id() As String
        ' Callable only while con1 is open and trans has begun, as in btnPurchase_Click; the
        ' caller prefixes the returned number with "ca" to form the expense id.
        Return oe.generate_otherexp_Id("Purchase", con1, trans)
    End Function

    ''' <summary>
    ''' The cash transaction of this payid, read inside the modify's transaction (con1/trans).
    ''' </summary>
    Function getcashid(ByVal payid As String) As String
        Dim str As String
        ' Only rows with status 0 are read, and payid is passed as a parameter rather than joined
        ' into the SQL text.
        Dim cmd As New SqlCommand("select cashid from cashtransactionhistory where  status=0 and payid=@payid", con1, trans)
        cmd.Parameters.Add("@payid", SqlDbType.VarChar, 200).Value = payid
        Dim dr As SqlDataReader = cmd.ExecuteReader
        ' Each row overwrites str, so with several matches the last one read wins; with no match
        ' the function returns Nothing.
        While dr.Read
            str = dr.Item(0)
        End While
        dr.Close()
        Return str
    End Function

    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        Try
            ' Refresh order matters: fields are cleared, the load handler rebuilds defaults, and
            ' then the form returns to add mode with Modify disabled.
            allclear()
            txtsearch.Clear()
            PURCHASEENTRY_Load(sender, e)
            btnPurchase.Enabled = True
            btnmodify.Enabled = False
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        ' Blank or non-numeric text is rejected before loadbypno, so only a numeric purchase
        ' number reaches the lookup.
        If txtsearch.Text.Trim = "" Or Not IsNumeric(txtsearch.Text.Trim) Then
            MsgBox("Please enter a valid PNO", MsgBoxStyle.Information, "Purchase Entry")
            txtsearch.Clear()
            txtsearch.Focus()
            Exit Sub
        End If
        loadbypno(txtsearch.Text.Trim)
    End Sub

    Private Sub cmbCategory_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbCategory.KeyDown
        ' The KeyDown handlers share one pattern: Enter moves focus to the next field and Escape
        ' moves it back to the previous one.
        If e.KeyCode = Keys.Enter Then
            cmbSubcategory.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cmbstate.Focus()
        End If
    End Sub

    Private Sub txtbcode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtbcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQuantity.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cmbItemname.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Once item and batch are chosen, an empty unit price takes the item master's purchase price.
    ''' </summary>
    Private Sub txtbcode_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtbcode.Leave
        ' A unit price the user has already typed is kept; the master price is fetched only when
        ' the price box is empty and an item is chosen, using upper-cased item, category and
        ' subcategory.
        If txtup.Text.Trim = "" And cmbItemname.Text.Trim <> "" Then
            txtup.Text = sp.fetchpurchaseprice(cmbItemname.Text.Trim.ToUpper, cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper)
        End If
    End Sub

    Private Sub txtSalesprice_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSalesprice.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The visible tax fields decide the next stop: Enter goes to the sale tax box when it
            ' is shown, and otherwise to the CGST box.
            If txtSaletax.Visible = True Then
                txtSaletax.Focus()
            Else
                txtcgst.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            If txttax.Visible = True Then
                txttax.Focus()
            Else
                txtcgstp.Focus()
            End If
        End If
    End Sub

    Private Sub txtSaletax_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSaletax.KeyDown
        If e.KeyCode = Keys.Enter Then
            bntAdd.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtSalesprice.Focus()
        End If
    End Sub

    Private Sub dtpcdate_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dtpcdate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtpaidamount.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtchamt.Focus()
        End If
    End Sub

    ' Payment modes, as machinepurchaseentryvb: rb1 cash, rb2 cheque, rb3 cash through bank,
    ' rb4 both (rb5 cheque part, rb6 bank-cash part).
    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        ' CheckedChanged also fires on the button that loses its check, so the unchecked call is
        ' ignored.
        If rb1.Checked = False Then Exit Sub
        ' The paid amount is reset only when flag is 0; other flag values leave the amount already
        ' in the field.
        If flag = 0 Then
            txtpaidamount.Text = 0
        End If
        txtcno.Clear()
        txtchamt.Clear()
        ' "nill" marks that there is no cheque; save validation rejects "nill" as a cheque number
        ' in the cheque modes.
        txtcno.Text = "nill"
        cbobank.Text = ""
        cbobranch.Text = ""
        cboaccno.Text = ""
        txtcno.Enabled = False
        txtpaidamount.ReadOnly = False
        ' The cheque amount is set to 0 so that the paid-plus-cheque sums checked during save
        ' count only cash.
        txtchamt.Text = 0
        txtchamt.Enabled = False
        ' Unchecking rb5 and rb6 matters because save checks them in its own ElseIf branches, and
        ' a stale check would apply bank rules to a cash purchase.
        rb5.Checked = False
        rb6.Checked = False
        ExpandablePanel1.Expanded = False
        ExpandablePanel1.Enabled = False
        cbobank.Enabled = False
        cbobranch.Enabled = False
        cboaccno.Enabled = False
        dtpcdate.Enabled = False
        Dim cif As New DataTable
        ' The cash balance is refreshed and rounded; if no row comes back, the old value stays.
        ' Save compares the paid amount with this figure.
        cif = cash.getcashinhand(com.fetch_company)
        If cif.Rows.Count > 0 Then
            txtcashbal.Text = Math.Round(Val(cif.Rows(0).Item(0).ToString))
        End If
    End Sub

    Private Sub rb2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        If rb2.Checked = True Then
            If flag = 0 Then
                txtcno.Text = ""
                cbobank.Text = ""
                cbobranch.Text = ""
                cboaccno.Text = ""
            End If
            cbobank.Enabled = True
            txtcno.Enabled = True
            txtchamt.Enabled = True
            ' For cheque-only payment, the cash part is fixed at 0 and locked, so the whole
            ' payment goes through txtchamt.
            txtpaidamount.Text = 0
            txtpaidamount.ReadOnly = True
            txtchamt.Clear()
            rb5.Checked = False
            rb6.Checked = False
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            ' The cheque date is enabled only for the modes that carry a cheque, rb2 and rb5.
            dtpcdate.Enabled = True
            loadbankname_dupe()
            cbobank.Focus()
        End If
    End Sub

    Private Sub rb3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        If rb3.Checked = True Then
            ' The cheque number is set to "nill" even when flag is not 0, because cash through
            ' bank never has a cheque.
            txtcno.Text = "nill"
            If flag = 0 Then
                cbobank.Text = ""
                cbobranch.Text = ""
                cboaccno.Text = ""
            End If
            txtcno.Enabled = False
            txtchamt.Enabled = True
            cbobank.Enabled = True
            ' As with a cheque, the cash part is 0. The bank amount in txtchamt is later checked
            ' against the account balance in txtcbal.
            txtpaidamount.Text = 0
            txtpaidamount.ReadOnly = True
            txtchamt.Clear()
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            rb5.Checked = False
            rb6.Checked = False
            dtpcdate.Enabled = False
            loadbankname_dupe()
            cbobank.Focus()
        End If
    End Sub

    Private Sub rb4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb4.CheckedChanged
        If rb4.Checked = True Then
            ' The cash part stays editable here; rb4 leaves the paid amount alone, since it is the
            ' cash half of a split payment.
            txtpaidamount.Enabled = True
            txtpaidamount.ReadOnly = False
            ExpandablePanel1.Enabled = True
            ExpandablePanel1.Expanded = True
            loadbankname_dupe()
            ' Checking rb5 raises rb5_CheckedChanged, which sees rb4 checked and sets up the
            ' cheque half by default.
            rb5.Checked = True
        End If
    End Sub

    Private Sub rb5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb5.CheckedChanged
        ' Both must be checked, so rb5 does nothing when it is unchecked or when rb4 is off.
        If rb4.Checked = True And rb5.Checked = True Then
            If flag = 0 Then
                cbobank.Text = ""
                cbobranch.Text = ""
                cboaccno.Text = ""
                txtcno.Clear()
            End If
            cbobank.Enabled = True
            txtcno.Enabled = True
            txtchamt.Enabled = True
            txtpaidamount.ReadOnly = False
            dtpcdate.Enabled = True
            cbobank.Focus()
        End If
    End Sub

    Private Sub rb6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb6.CheckedChanged
        If rb4.Checked = True And rb6.Checked = True Then
            If flag = 0 Then
                cbobank.Text = ""
                cbobranch.Text = ""
                cboaccno.Text = ""
            End If
            txtcno.Text = "nill"
            txtcno.Enabled = False
            cbobank.Enabled = True
            txtchamt.Enabled = True
            txtpaidamount.ReadOnly = False
            dtpcdate.Enabled = False
            cbobank.Focus()
        End If
    End Sub

    Sub loadbankname_dupe()
        Dim cb As DataTable = bank.getbankname1_dupe()
        ' The list is cleared before refilling so repeated mode switches do not duplicate banks;
        ' only the first column of each row is used.
        cbobank.Items.Clear()
        For c As Integer = 0 To cb.Rows.Count - 1
            cbobank.Items.Add(cb.Rows(c).Item(0))
        Next
    End Sub

    ' Bank, branch and account cascade (machinepurchaseentryvb).
    Private Sub cbobank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobank.SelectedIndexChanged
        ' The balance is blanked whenever the bank changes, because it belongs to the old account;
        ' it is filled again only when an account is selected.
        txtcbal.Text = ""
        cbobranch.Enabled = True
        cbobranch.Text = ""
        Dim cb As DataTable = bank.getbranch_dupe(cbobank.Text)
        cbobranch.Items.Clear()
        For c As Integer = 0 To cb.Rows.Count - 1
            cbobranch.Items.Add(cb.Rows(c).Item(0))
        Next
    End Sub

    Private Sub cbobranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobranch.SelectedIndexChanged
        txtcbal.Text = ""
        cboaccno.Text = ""
        cboaccno.Enabled = True
        ' The account list depends on both bank and branch, so changing the branch clears the
        ' account text and refills its list.
        Dim cb As DataTable = bank.getaccno(cbobank.Text, cbobranch.Text)
        cboaccno.Items.Clear()
        For c As Integer = 0 To cb.Rows.Count - 1
            cboaccno.Items.Add(cb.Rows(c).Item(0))
        Next
    End Sub

    Private Sub cboaccno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboaccno.SelectedIndexChanged
        ' Lookup keys are trimmed and upper-cased. With no row the balance shows 0, so in rb3 or
        ' rb6 any positive bank amount fails the balance check during save.
        Dim bal As DataTable = bank.getbal_dupe(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper)
        If bal.Rows.Count > 0 Then
            txtcbal.Text = bal.Rows(0).Item(0)
        Else
            txtcbal.Text = 0
        End If
    End Sub

    Private Sub cbobank_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cbobank.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbobranch.Enabled = True
            cbobranch.Focus()
        End If
    End Sub

    Private Sub cbobranch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cbobranch.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboaccno.Enabled = True
            cboaccno.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbobank.Focus()
        End If
    End Sub

    Private Sub cboaccno_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboaccno.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter sends cheque modes to the cheque number and bank-cash modes to the amount; if
            ' neither mode is checked, focus stays on the account box.
            If rb2.Checked = True Or rb5.Checked = True Then
                txtcno.Enabled = True
                txtcno.Focus()
            End If
            If rb3.Checked = True Or rb6.Checked = True Then
                txtchamt.Enabled = True
                txtchamt.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            cbobranch.Focus()
        End If
    End Sub
End Class
