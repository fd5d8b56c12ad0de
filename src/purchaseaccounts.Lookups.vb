' Runs the lookup and input-flow side of the purchase accounts form. Payment-mode radio buttons
' enable the bank fields and check that a cash-in-hand figure exists, and the bank, branch and
' account combo boxes fill one after another as each is left, ending with the account's balance.
' Enter and Escape move focus along the entry order. Helper queries on bank_detailsnew and
' other_expenses run on the shared con1 and trans, so the caller must open both first. Other
' queries total a distributor's amounts from salesaccounts and purchaseaccounts on con1 or
' con.dupcon.
Imports System.Data.SqlClient
Partial Public Class purchaseaccounts
    Inherits System.Windows.Forms.Form

#Region "Variable"
#End Region

#Region "radiobutton check changedevent"
    Private Sub rb6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb6.CheckedChanged
        ' The field reset only happens while rb4 is selected; the cash-in-hand check below runs on
        ' every change of rb6.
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
                ' The literal "nill" marks this mode as having no cheque number, and txtcno is
                ' disabled so it cannot be edited.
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
                ' Fills the bank combo box so the bank, branch and account chain can start from
                ' it.
                Me.loadbankname_dupe()
            Else
                txtbank.Enabled = False
                txtbranch.Enabled = False
                txtaccno.Enabled = False
                txtcno.Enabled = False
                txtamt.Enabled = False
                txtPAmt.Enabled = False
            End If
        End If

        ' bal stays 0 if the status call throws, so a failed check is reported the same way as a
        ' missing cash-in-hand entry.
        Dim bal As Integer
        Try
            con1.Open()
            trans = con1.BeginTransaction
            bal = cash.cashstatuscheck(com.fetch_company, con1, trans)
            trans.Commit()
            con1.Close()
        Catch ex As Exception
            ' Rollback is skipped when the transaction has no connection, as happens after it has
            ' already been committed.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
        End Try
        ' Comparing the Integer with False tests for zero: 0 blocks the paid amount box, and any
        ' other value loads the balance.
        If bal = False Then
            MsgBox("Please enter the cashinhand amount", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "cash in hand entry")
            txtPAmt.Enabled = False
        Else
            Dim dt1 As New DataTable
            dt1 = cash.getcashinhand(com.fetch_company)
            ' Shows the first cell rounded to a whole number: for example 1250.6 is shown as 1251.
            txtcashbal.Text = Math.Round(dt1.Rows(0)(0))
            txtPAmt.Enabled = True
        End If
    End Sub
#End Region

#Region "currentbalance"
    Private Sub txtbank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbank.SelectedIndexChanged
        ' Picking another bank clears the branch and account text so an old branch cannot stay
        ' paired with the new bank.
        txtbranch.Text = ""
        txtaccno.Text = ""
        txtbranch.Enabled = True
    End Sub
    Private Sub txtbranch_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbranch.Leave
        txtcbal.Text = ""
        ' Leaving the branch box reloads the account numbers for the current bank and branch text
        ' and clears the shown balance.
        txtaccno.Items.Clear()
        Me.loadaccno_dupe1()
    End Sub
    Private Sub txtbranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbranch.SelectedIndexChanged
        txtaccno.Enabled = True
        txtaccno.Text = ""
    End Sub
    Private Sub txtaccno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtaccno.SelectedIndexChanged
        txtcbal.Text = ""
        Dim dt As New DataTable
        ' The lookup must return at least one row, because the first cell is read directly and
        ' nothing checks for an empty table.
        dt = bank.getbal_dupe(txtbank.Text, txtbranch.Text, txtaccno.Text)
        txtcbal.Text = dt.Rows(0)(0)
    End Sub
    Private Sub txtbank_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbank.Leave
        txtcbal.Text = ""
        ' Both lower levels are cleared before the branches are reloaded, so no account from the
        ' previous bank is left in the list.
        txtbranch.Items.Clear()
        txtaccno.Items.Clear()
        Me.loadbranch_dupe()
    End Sub
    ''' <summary>
    ''' Replaces the branch list with the first column of every row returned for the bank text. An
    ''' empty result leaves the list empty.
    ''' </summary>
    Sub loadbranch_dupe()
        Dim dt As New DataTable
        dt = bank.getbranch_dupe(txtbank.Text)
        txtbranch.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            txtbranch.Items.Add(dt.Rows(i)(0))
        Next
    End Sub
    ''' <summary>
    ''' Replaces the account list with the first column of every row for the bank and branch pair.
    ''' </summary>
    Sub loadaccno_dupe1()
        Dim dt As New DataTable
        dt = bank.getaccno(txtbank.Text, txtbranch.Text)
        txtaccno.Items.Clear()
        For j As Integer = 0 To dt.Rows.Count - 1
            txtaccno.Items.Add(dt.Rows(j)(0))
        Next
    End Sub
#End Region

#Region "keydown event for controls"
    Private Sub txtaccno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtaccno.KeyDown
        ' On Enter, rb2 and rb5 lead to the cheque number box, while rb3 and rb6 disable it and go
        ' straight to the amount box.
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
#End Region

#Region "sequrid generation niid"
    ''' <summary>
    ''' Gives the next serial for 'Purchase Account' rows in other_expenses, read inside the
    ''' caller's open connection and transaction. For example, a current maximum of 41 returns "42".
    ''' </summary>
    Function generate_otherexp_Id(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        Dim cmd As New SqlCommand("select max(slno) from other_expenses where type='Purchase Account'", con1, trans)
        Dim st As String
        Dim j As Object = cmd.ExecuteScalar
        ' When there are no matching rows, MAX returns NULL, so numbering starts at 1.
        If j Is DBNull.Value Then
            st = 1
        Else
            Dim s As String = j
            ' Adding 1 to the String converts it to a number, and the sum is stored back into st
            ' as text.
            st = s + 1
        End If
        Dim id As String = st.ToString()
        Return id
    End Function
#End Region

#Region "next textbox control on enter keypress event"
    Private Sub txtbank_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbank.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtbranch.Enabled = True
            txtbranch.Focus()
        End If
        ' Escape goes back to the radio button implied by which boxes are enabled. Cheque number
        ' and paid amount point to rb5, amount and paid amount to rb6, cheque number alone to rb2,
        ' and anything else to rb3.
        If e.KeyCode = Keys.Escape Then
            If txtcno.Enabled = True And txtPAmt.Enabled = True Then
                rb5.Focus()
            ElseIf txtamt.Enabled = True And txtPAmt.Enabled = True Then
                rb6.Focus()
            ElseIf txtcno.Enabled = True Then
                rb2.Focus()
            Else : rb3.Focus()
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
    Private Sub txtamt_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtamt.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter goes to the cheque date when it can take focus (rb6 disables it) and otherwise
            ' to the paid amount box.
            If dtpchdate.CanFocus = True Then
                dtpchdate.Focus()
            Else : txtPAmt.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            ' Escape goes back to the cheque number if it is usable and otherwise to the account
            ' number.
            If txtcno.CanFocus = True Then
                txtcno.Focus()
            Else : txtaccno.Focus()
            End If
        End If
    End Sub
#End Region

#Region "editchanges"
    Private Sub txtamt_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtamt.TextChanged
        Call changes()
    End Sub
#End Region

#Region " checkstatus for modify"
    ''' <summary>
    ''' Looks up the cheque status of active (status=0) bank_detailsnew rows that match bank,
    ''' branch, account and cheque number. It opens con.dupcon only if it is closed and closes it
    ''' afterwards.
    ''' </summary>
    Public Function getchequestatussearch(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        Dim st As String
        Dim cmd As New SqlCommand("select chequestatus from bank_detailsnew where status=0 and bankname=@bankname and branch=@branch and accno=@accno and chno=@chno", con.dupcon)
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        If con.dupcon().State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        ' When several rows match, the last non-null status read wins. With no match, or only
        ' NULLs, st is returned unassigned.
        Do While (dr.Read())
            If dr(0) Is DBNull.Value Then
            Else
                st = dr(0)
            End If
        Loop
        dr.Close()
        con.dupcon.Close()
        Return st
    End Function
#End Region

#Region "bankdetails list_dupcheck"
    ''' <summary>
    ''' Returns "exist" when an active bank_detailsnew row carries this pid, and Nothing otherwise.
    ''' It runs on con1 and trans, which must already be open.
    ''' </summary>
    Function duplication_orign1(ByVal pid As Integer) As String
        Dim st As String
        Dim cmd1 As New SqlCommand("Select pid from bank_detailsnew where pid=@pid and status=0", con1, trans)
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 200).Value = pid
        Dim dr1 As SqlDataReader = cmd1.ExecuteReader()
        Do While (dr1.Read())
            If pid = dr1(0) Then
                st = "exist"
            End If
        Loop
        dr1.Close()
        Return st
    End Function
    ''' <summary>
    ''' Rewrites every detail column of the active bank_detailsnew row matching both id and pid,
    ''' inside the caller's transaction. It returns the number of rows changed, so 0 means no active
    ''' row matched.
    ''' </summary>
    Function update_bank_details_orig_purchse1(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal pid As Integer, ByVal chno As String, ByVal bank As String, ByVal cashstate As Integer, ByVal checkstate As Integer, ByVal chdate As Date, ByVal branch As String, ByVal accno As String, ByVal fyear As String) As Integer
        Dim a As Integer
        Dim str As String = "update bank_detailsnew set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,Chno=@chno,Bankname=@Bankname,cashstate=@cashstate,checkstate=@checkstate,chdate=@chdate ,branch=@branch,accno=@accno,fina_year=@fina_year where id=@id  and pid=@pid and status=0"
        Dim cmd As New SqlCommand(str, con1, trans)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 300).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 300).Value = amounttype
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = Val(pid)
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 300).Value = chno
        cmd.Parameters.Add("@Bankname", SqlDbType.VarChar, 300).Value = bank
        ' The Integer states go to Bit columns, so 0 stores false and any other value stores true.
        cmd.Parameters.Add("@cashstate", SqlDbType.Bit, 100).Value = cashstate
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 100).Value = checkstate
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        a = cmd.ExecuteNonQuery
        Return a
    End Function

#End Region

    Private Sub cbosuper_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbosuper.TextChanged
    End Sub

#Region "Find IsDebtor"

    ''' <summary>
    ''' Sets CheckIsDebtor to true when the trimmed, upper-cased supplier name has typ=1 rows in
    ''' salesaccounts and is also listed in sundry_details as 'Rct_Debtor'.
    ''' </summary>
    Private Function IsDebtor() As Boolean
        If con.dupcon().State = ConnectionState.Closed Then
            con.dupcon().Open()
        End If
        Dim cmd As New SqlCommand("select distributer from salesaccounts inner join sundry_details d on d.name=distributer where typ=1 and distributer=@distributor and d.type='Rct_Debtor' ", con.dupcon())
        cmd.Parameters.Add("@distributor", SqlDbType.VarChar, 550).Value = cbosuper.Text.Trim.ToUpper
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.HasRows() Then
            CheckIsDebtor = True
        Else
            CheckIsDebtor = False
        End If
        dr.Close()
        con.dupcon().Close()

    End Function

#End Region


    Private Sub txtfyear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfyear.TextChanged

    End Sub

    Private Sub cbosuper_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbosuper.Leave
        ' Leaving the supplier box refreshes the debtor flag for the name just entered.
        IsDebtor()
    End Sub

#Region " Find TotalAmount For Debtor/Truck"

    ''' <summary>
    ''' Sums paid and credited amounts over the supplier's typ=1 sales rows. For example, paidamt
    ''' totals of 5000 and camt totals of 200 give 5200.
    ''' </summary>
    Private Function GetRctAmount() As Double
        Try
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If

            Dim i As Integer
            Dim dt As New DataTable
            Dim adp As New SqlClient.SqlDataAdapter("select sum(paidamt)+sum(camt) from salesaccounts where distributer=@distributer and typ=1", con1)
            adp.SelectCommand.Parameters.Add("@distributer", SqlDbType.VarChar, 550).Value = cbosuper.Text.Trim.ToUpper
            adp.Fill(dt)
            ' The aggregate query yields one row with one column, so this loop runs once, for
            ' column 0.
            For i = 0 To dt.Rows.Count - 1
                ' A NULL total appears when no rows match or when either sum is NULL (NULL plus a
                ' number stays NULL), and it becomes 0.
                If Not IsDBNull(dt.Rows(0)(i)) Then
                    GetRctAmount = dt.Rows(0)(i)
                Else
                    GetRctAmount = 0
                End If
            Next
            con1.Close()


            Return GetRctAmount
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            con1.Close()
        End Try


    End Function
#End Region

    ''' <summary>
    ''' Each amount box sends its text changes to the same changes() routine.
    ''' </summary>
    Private Sub txtRctAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRctAmt.TextChanged
        Call changes()
    End Sub

    Private Sub txtBalance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalance.TextChanged
        Call changes()
    End Sub

    Private Sub txtGtotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGtotal.TextChanged
        Call changes()
    End Sub

    Private Sub txtBAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBAmt.TextChanged
        Call changes()
    End Sub

#Region "Actual Amount"

    ''' <summary>
    ''' Totals actualamt over the supplier's typ=1 sales rows on con1. When no rows match, SUM gives
    ''' NULL, which is returned as 0.
    ''' </summary>
    Private Function GetActualAmt() As Double
        Try

            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If

            Dim dt As New DataTable
            Dim adp As New SqlClient.SqlDataAdapter("select sum(actualamt) actamt from salesaccounts where distributer=@distributer and typ=1 ", con1)
            adp.SelectCommand.Parameters.Add("@Distributer", SqlDbType.VarChar, 550).Value = cbosuper.Text.ToUpper.Trim
            adp.Fill(dt)
            If IsDBNull(dt.Rows(0)(0)) Then
                GetActualAmt = 0
            Else
                GetActualAmt = dt.Rows(0)(0)
            End If

            con1.Close()


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            con1.Close()
        End Try
    End Function
#End Region

#Region "NetBalance"

    ''' <summary>
    ''' Computes the supplier's net balance on con.dupcon from both account tables.
    ''' </summary>
    Private Function GetNetBal() As Double
        Try

            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            Dim dt As New DataTable
            ' The sales branch gives actual minus paid plus credited; the purchase branch gives
            ' paid plus credited; the outer query adds them. For example, sales of 10000 actual,
            ' 6000 paid and 500 credited give 4500, and purchases of 1000 paid give 5500.
            Dim strBal As String = "SELECT SUM(actamt) + SUM(paid) AS bal " & _
                                    "FROM (SELECT SUM(actualamt) - SUM(paidamt) + SUM(camt) AS actamt, 0 AS paid " & _
                                    "FROM  salesaccounts " & _
                                    "WHERE (Distributer = @distributer and typ=1)  " & _
                                    "UNION ALL  " & _
                                    "SELECT        0 AS actamt, SUM(paidamt) + SUM(camt) AS paid  " & _
                                    "FROM purchaseaccounts " & _
                                    "WHERE Distributer = @distributer and typ=1) AS t"
            Dim adp As New SqlClient.SqlDataAdapter(strBal, con.dupcon)
            adp.SelectCommand.Parameters.Add("@Distributer", SqlDbType.VarChar, 550).Value = cbosuper.Text.ToUpper.Trim
            adp.Fill(dt)
            ' Because each branch supplies a literal 0 for the other column, the outer sums are
            ' NULL only when both inner aggregates are NULL. That case is treated as 0.
            If IsDBNull(dt.Rows(0)(0)) Then
                GetNetBal = 0
            Else
                GetNetBal = dt.Rows(0)(0)
            End If
            con.dupcon.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
#End Region

End Class
