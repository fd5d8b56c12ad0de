' Drives the bank and cash fields of a purchase-account payment form and holds its database
' lookups. Bank, branch and account-number combo boxes fill in a cascade: leaving the bank box
' loads its branches, leaving the branch box loads its account numbers, and picking an account
' shows its balance. The radio buttons decide which of the cheque number, amount and cheque date
' fields are open, and Enter and Escape move focus along that path. The helper queries share the
' form's con1 and trans fields, so the transactional ones need the caller to open the connection
' and begin the transaction first.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class purchaseaccountsOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires both when rb6 becomes checked and when it is cleared. The field reset runs only while
    ''' rb4 is checked, but the cash-in-hand check below runs every time.
    ''' </summary>
    Private Sub rb6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb6.CheckedChanged
        If rb4.Checked = True Then
            txtPAmt.Clear()
            txtcno.Clear()
            txtamt.Clear()
            If rb6.Checked = True Then
                txtbank.Enabled = True
                txtcno.Enabled = False
                txtbank.Text = ""
                txtbranch.Text = ""
                txtaccno.Text = ""
                ' The cheque number is filled with a placeholder and locked, and the cheque date
                ' is disabled, so this mode has no cheque number or date.
                txtcno.Text = "nill"
                txtPAmt.ReadOnly = False
                txtPAmt.Enabled = True
                txtamt.Enabled = True
                txtbranch.Enabled = True
                txtaccno.Enabled = True
                txtbank.Text = ""
                txtbranch.Text = ""
                txtaccno.Text = ""
                txtbank.Focus()
                dtpchdate.Enabled = False
                loadbankname_dupe()
            Else
                txtbank.Enabled = False
                txtbranch.Enabled = False
                txtaccno.Enabled = False
                txtcno.Enabled = False
                txtamt.Enabled = False
                txtPAmt.Enabled = False
            End If
        Else
        End If
        ' The status check runs in its own short transaction on con1. If it throws, c keeps its
        ' default of 0 and the user gets the same prompt as when no cash-in-hand entry exists.
        Dim c As Integer
        Try
            con1.Open()
            trans = con1.BeginTransaction
            c = cash.cashstatuscheck(com.fetch_company, con1, trans)
            trans.Commit()
            con1.Close()
        Catch ex As Exception
            ' Rollback is attempted only while the transaction is still tied to a connection,
            ' since a committed or finished transaction has none.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
        End Try
        ' With no cash-in-hand entry, the payment amount stays locked and the balance is not
        ' loaded.
        If c = 0 Then
            MsgBox("Please enter the cashinhand amount", MsgBoxStyle.Information, "cash in hand entry")
            txtPAmt.Enabled = False
            Exit Sub
        End If
        Dim dt As New DataTable
        dt = cash.getcashinhand(com.fetch_company)
        ' Math.Round uses banker's rounding by default, so a balance of 1234.5 shows as 1234 and
        ' 1235.5 shows as 1236.
        txtcashbal.Text = Math.Round(dt.Rows(0)(0))
        txtPAmt.Enabled = True
    End Sub
    ''' <summary>
    ''' A new bank makes the chosen branch and account stale, so both are blanked. The branch list
    ''' itself is reloaded on Leave.
    ''' </summary>
    Private Sub txtbank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbank.SelectedIndexChanged
        txtbranch.Text = ""
        txtaccno.Text = ""
        txtbranch.Enabled = True

    End Sub
    ''' <summary>
    ''' Rebuilds the account-number list for the current bank and branch, and clears the balance
    ''' shown for the old account.
    ''' </summary>
    Private Sub txtbranch_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbranch.Leave
        txtcbal.Text = ""
        txtaccno.Items.Clear()
        loadaccno_dupe1()

    End Sub
    Private Sub txtbranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbranch.SelectedIndexChanged

        txtaccno.Enabled = True
        txtaccno.Text = ""
    End Sub
    ''' <summary>
    ''' Expects getbal_dupe to return at least one row for the chosen bank, branch and account. Row
    ''' 0, column 0 is shown as the current balance.
    ''' </summary>
    Private Sub txtaccno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtaccno.SelectedIndexChanged
        txtcbal.Text = ""
        Dim dt As New DataTable
        dt = bank.getbal_dupe(txtbank.Text, txtbranch.Text, txtaccno.Text)
        txtcbal.Text = dt.Rows(0)(0)
    End Sub
    ''' <summary>
    ''' Clears both dependent lists before reloading branches, so that no account from the previous
    ''' bank stays selectable.
    ''' </summary>
    Private Sub txtbank_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbank.Leave
        txtcbal.Text = ""
        txtbranch.Items.Clear()
        txtaccno.Items.Clear()
        loadbranch_dupe()
    End Sub
    ''' <summary>
    ''' Clears the branch items and refills them with the first column of each row returned for the
    ''' typed bank name. If no rows come back, the list stays empty.
    ''' </summary>
    Public Sub loadbranch_dupe()
        Dim dt As New DataTable
        dt = bank.getbranch_dupe(txtbank.Text)
        txtbranch.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            txtbranch.Items.Add(dt.Rows(i)(0))
        Next

    End Sub
    ''' <summary>
    ''' Same pattern as loadbranch_dupe, but keyed on both bank and branch.
    ''' </summary>
    Public Sub loadaccno_dupe1()
        Dim dt As New DataTable
        dt = bank.getaccno(txtbank.Text, txtbranch.Text)
        txtaccno.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            txtaccno.Items.Add(dt.Rows(i)(0))
        Next

    End Sub
    ''' <summary>
    ''' On Enter, rb2 and rb5 open the cheque number field. rb3 and rb6 skip it and go straight to
    ''' the amount.
    ''' </summary>
    Private Sub txtaccno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtaccno.KeyDown
        If e.KeyCode = Keys.Enter Then
            If rb2.Checked = True Then
                txtcno.Enabled = True
                txtcno.Focus()
            ElseIf rb5.Checked = True Then
                txtcno.Enabled = True
                txtcno.Focus()
            ElseIf rb3.Checked = True Then
                txtcno.Enabled = False
                txtamt.Focus()
            ElseIf rb6.Checked = True Then
                txtcno.Enabled = False
                txtamt.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            txtaccno.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Must run on the caller's open connection and transaction. It takes the highest slno among
    ''' 'Purchase Account' rows in other_expenses and adds one, so a maximum of 41 yields "42". When
    ''' the table has no such rows, MAX returns NULL and the id starts at "1".
    ''' </summary>
    Public Function generate_otherexp_Id(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        Dim cmd As New SqlCommand("select max(slno) from other_expenses where type='Purchase Account'", con1, trans)
        Dim res As Object
        Dim resstr As String

        res = cmd.ExecuteScalar
        If res Is DBNull.Value Then
            resstr = 1
        Else
            resstr = CStr(res)
            resstr = CDbl(resstr) + 1
        End If

        generate_otherexp_Id = resstr.ToString()

    End Function
    ''' <summary>
    ''' On Escape, focus returns to the radio button that matches the fields currently enabled, so
    ''' the user lands back on the payment mode in use.
    ''' </summary>
    Private Sub txtbank_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbank.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtbranch.Enabled = True
            txtbranch.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            If txtcno.Enabled = True And txtPAmt.Enabled = True Then
                rb5.Focus()
            ElseIf txtamt.Enabled = True And txtPAmt.Enabled = True Then
                rb6.Focus()
            ElseIf txtcno.Enabled = True Then
                rb2.Focus()
            Else
                rb3.Focus()
            End If
        End If


    End Sub
    Private Sub txtbranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbranch.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtaccno.Enabled = True
            txtaccno.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtbranch.Focus()
        End If
    End Sub
    ''' <summary>
    ''' On Enter, focus goes to the cheque date only when it can take focus. In rb6 mode the date is
    ''' disabled, so focus falls through to the payment amount.
    ''' </summary>
    Private Sub txtamt_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtamt.KeyDown
        If e.KeyCode = Keys.Enter Then
            If dtpchdate.CanFocus() = True Then
                dtpchdate.Focus()

            Else
                txtPAmt.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            If txtcno.CanFocus() = True Then
                txtcno.Focus()
            Else
                txtaccno.Focus()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Each edit to the amount re-runs changes(). The receipt, balance, grand-total and bank-amount
    ''' boxes below do the same.
    ''' </summary>
    Private Sub txtamt_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtamt.TextChanged
        changes()
    End Sub

    ''' <summary>
    ''' Opens con.dupcon on its own if it is closed and closes it afterwards. The loop keeps
    ''' overwriting the result, so it returns the last non-null chequestatus among matching active
    ''' rows, or Nothing when none match or all are null.
    ''' </summary>
    Public Function getchequestatussearch(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        Dim cmd As New SqlCommand("select chequestatus from bank_detailsnew where status=0 and bankname=@bankname and branch=@branch and accno=@accno and chno=@chno", con.dupcon())
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rdr As SqlDataReader
        rdr = cmd.ExecuteReader
        While rdr.Read()
            If rdr(0) Is DBNull.Value Then
            Else
                getchequestatussearch = rdr(0)
            End If
        End While
        rdr.Close()
        con.dupcon.Close()
    End Function
    ''' <summary>
    ''' Runs on the shared con1 and trans, which must already be open, and only reads active rows
    ''' (status=0). It returns "exist" when the pid is found and Nothing otherwise.
    ''' </summary>
    Public Function duplication_orign1(ByVal pid As Integer) As String
        Dim cmd As New SqlCommand("Select pid from bank_detailsnew where pid=@pid and status=0", con1, trans)
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 200).Value = pid
        Dim rdr As SqlDataReader
        rdr = cmd.ExecuteReader
        While rdr.Read()
            If pid = rdr(0) Then
                duplication_orign1 = "exist"
            End If
        End While
        rdr.Close()
    End Function
    ''' <summary>
    ''' Changes only the active row (status=0) that matches both id and pid. It returns the
    ''' affected-row count, so 0 means nothing matched. It runs inside the caller's transaction,
    ''' which the caller must commit.
    ''' </summary>
    Public Function update_bank_details_orig_purchse1(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal pid As Integer, ByVal chno As String, ByVal bank As String, ByVal cashstate As Integer, ByVal checkstate As Integer, ByVal chdate As Date, ByVal branch As String, ByVal accno As String, ByVal fyear As String) As Integer
        Dim inwords As String
        Dim cmd1 As SqlCommand
        Dim res As Integer
        inwords = "update bank_detailsnew set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,Chno=@chno,Bankname=@Bankname,cashstate=@cashstate,checkstate=@checkstate,chdate=@chdate ,branch=@branch,accno=@accno,fina_year=@fina_year where id=@id  and pid=@pid and status=0"
        cmd1 = New SqlCommand(inwords, con1, trans)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 300).Value = purpose
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 300).Value = amounttype
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = Val(pid)
        cmd1.Parameters.Add("@chno", SqlDbType.VarChar, 300).Value = chno
        cmd1.Parameters.Add("@Bankname", SqlDbType.VarChar, 300).Value = bank
        cmd1.Parameters.Add("@cashstate", SqlDbType.Bit, 100).Value = cashstate
        cmd1.Parameters.Add("@checkstate", SqlDbType.Bit, 100).Value = checkstate
        cmd1.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd1.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd1.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        res = cmd1.ExecuteNonQuery
        Return res

    End Function

    Private Sub cbosuper_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbosuper.TextChanged
    End Sub

    ''' <summary>
    ''' Looks up whether the trimmed, upper-cased supplier name appears in typ=1 sales accounts and
    ''' is also listed in sundry_details as 'Rct_Debtor'. The outcome goes into CheckIsDebtor.
    ''' </summary>
    Private Function IsDebtor() As Boolean 'its purpose is to determine is this account a debtor
        Dim cmd As SqlCommand
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
        cmd = New SqlCommand("select distributer from salesaccounts inner join sundry_details d on d.name=distributer where typ=1 and distributer=@distributor and d.type='Rct_Debtor' ", con.dupcon)
        cmd.Parameters.Add("@distributor", SqlDbType.VarChar, 550).Value = cbosuper.Text.Trim.ToUpper
        Dim rdr As SqlDataReader = cmd.ExecuteReader()
        If rdr.HasRows = True Then
            CheckIsDebtor = True
        Else
            CheckIsDebtor = False
        End If
        rdr.Close()
        con.dupcon.Close()
    End Function

    Private Sub txtfyear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfyear.TextChanged
    End Sub

    ''' <summary>
    ''' Recomputes the debtor flag each time the supplier box loses focus, so it follows the name
    ''' typed last.
    ''' </summary>
    Private Sub cbosuper_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbosuper.Leave
        IsDebtor()
    End Sub

    ''' <summary>
    ''' An aggregate query with no GROUP BY gives exactly one row, so the loop runs once and reads
    ''' column 0. Paid plus cash amounts for 1200 paid and 300 cash return 1500. A NULL sum returns
    ''' 0.
    ''' </summary>
    Private Function GetRctAmount() As Double 'get recept amount of receipt account
        Dim adp As SqlDataAdapter
        Dim dt As DataTable
        Dim i As Integer
        Try
            If con1.State = ConnectionState.Closed Then con1.Open()
            dt = New DataTable
            adp = New SqlDataAdapter("select sum(paidamt)+sum(camt) from salesaccounts where distributer=@distributer and typ=1", con1)
            adp.SelectCommand.Parameters.Add("@distributer", SqlDbType.VarChar, 550).Value = cbosuper.Text.Trim.ToUpper
            adp.Fill(dt)
            For i = 0 To dt.Rows.Count - 1
                If IsDBNull(dt.Rows(0)(i)) = False Then
                    GetRctAmount = CDbl(dt.Rows(0)(i))
                Else
                    GetRctAmount = 0
                End If
            Next
            ' The Finally block closes con1 again, so the connection is released even when Fill
            ' throws and the message box is shown.
            con1.Close()
            Return GetRctAmount
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            con1.Close()
        End Try
    End Function

    Private Sub txtRctAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRctAmt.TextChanged
        changes()
    End Sub

    Private Sub txtBalance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalance.TextChanged
        changes()
    End Sub

    Private Sub txtGtotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGtotal.TextChanged
        changes()
    End Sub

    Private Sub txtBAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBAmt.TextChanged
        changes()
    End Sub

    ''' <summary>
    ''' Sums actualamt over the supplier's typ=1 sales rows. A NULL sum, when there are no rows,
    ''' becomes 0.
    ''' </summary>
    Private Function GetActualAmt() As Double
        Dim adp As SqlDataAdapter
        Dim dt As DataTable
        Try
            If con1.State = ConnectionState.Closed Then con1.Open()
            dt = New DataTable
            adp = New SqlDataAdapter("select sum(actualamt) actamt from salesaccounts where distributer=@distributer and typ=1 ", con1)
            adp.SelectCommand.Parameters.Add("@Distributer", SqlDbType.VarChar, 550).Value = cbosuper.Text.ToUpper.Trim
            adp.Fill(dt)
            If IsDBNull(dt.Rows(0)(0)) = True Then
                GetActualAmt = 0
            Else
                GetActualAmt = CDbl(dt.Rows(0)(0))
            End If
            con1.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            con1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Nets the supplier's sales balance (actual − paid + cash) against the purchase payments (paid
    ''' + cash), then adds both. For example, sales of 1000 actual, 400 paid and 50 cash give 650,
    ''' and purchases of 200 paid give 200, so the result is 850. A side with no rows adds nothing,
    ''' because the outer SUM skips its NULL.
    ''' </summary>
    Private Function GetNetBal() As Double
        Dim adp As SqlDataAdapter
        Dim dt As DataTable
        Try
            If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
            dt = New DataTable
            Dim query As String = "SELECT SUM(actamt) + SUM(paid) AS bal FROM (SELECT SUM(actualamt) - SUM(paidamt) + SUM(camt) AS actamt, 0 AS paid FROM  salesaccounts WHERE (Distributer = @distributer and typ=1)  UNION ALL  SELECT        0 AS actamt, SUM(paidamt) + SUM(camt) AS paid  FROM purchaseaccounts WHERE Distributer = @distributer and typ=1) AS t"
            adp = New SqlDataAdapter(query, con.dupcon)
            adp.SelectCommand.Parameters.Add("@Distributer", SqlDbType.VarChar, 550).Value = cbosuper.Text.ToUpper.Trim
            adp.Fill(dt)
            If IsDBNull(dt.Rows(0)(0)) = True Then
                GetNetBal = 0
            Else
                GetNetBal = CDbl(dt.Rows(0)(0))
            End If
            con.dupcon.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

End Class
