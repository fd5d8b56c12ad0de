' Records a cash adjustment against one creditor or debtor ledger and keeps that ledger's balance
' in sundry_details in step. A save writes a purchaseaccounts row (P series) or a salesaccounts
' row (S series) and adds the amount to the ledger balance, both inside one transaction on con1. A
' delete removes the row and subtracts the amount the same way. The two option buttons pick the
' side, which decides the ledger list, the number series and the ledger type. Ctrl+F lists
' existing numbers in cmbSearch, and picking one loads that entry read-only with only Delete
' enabled, until Clear resets the form.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Public Class AdjustmentEntry
    ''' <summary>
    ''' Supplies three connection sources used here: dupconstr builds con1, dupcon serves ledger
    ''' loading and ShowEntry, and sqlcon serves the group suggestions.
    ''' </summary>
    Private con As New connectionclass
    ''' <summary>
    ''' Shared by GenerateID, save, delete and FindEntry. Each opens it only when closed and closes
    ''' it before returning, so nothing stays open between user actions.
    ''' </summary>
    Private con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Replaced on every save or delete and committed or rolled back within that same handler.
    ''' </summary>
    Private Trans As SqlTransaction
    ''' <summary>
    ''' Used only to read a ledger's current balance for lblBal.
    ''' </summary>
    Private mac As New machinepurchaseentryclass
    Private se As New machinesalesentryclass

    ''' <summary>
    ''' Enter moves focus forward and Escape moves it back by sending Tab or Shift+Tab. Ctrl+F, with
    ''' Control as the only modifier, opens the number search.
    ''' </summary>
    Private Sub AdjustmentEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Escape Then
            SendKeys.Send("+{tab}")
        End If
        If e.KeyCode = Keys.F AndAlso e.Modifiers = Keys.Control Then
            Me.FindEntry()
        End If
    End Sub
    ''' <summary>
    ''' The suggestion list is built once at load, so groups typed in later saves appear only after
    ''' the form is reopened.
    ''' </summary>
    Private Sub AdjustmentEntry_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Clear()
        Me.autocompleteGroup()
    End Sub
    ''' <summary>
    ''' Resets the form for a new purchase-side entry. It undoes everything ShowEntry locks and
    ''' swaps the Save/Delete states back.
    ''' </summary>
    Private Sub Clear()
        btnSave.Enabled = True
        btnDel.Enabled = False
        txtAmt.Text = ""
        DtDate.Value = Now
        optPurchase.Checked = True
        DtDate.Focus()
        ' Runs after optPurchase is set so the generated number takes the P series.
        txtNo.Text = Me.GenerateID
        optPurchase.Enabled = True
        optSales.Enabled = True
        cmbLedger.Enabled = True
        cmbSearch.Visible = False
        txtGroup.Clear()
    End Sub
    ''' <summary>
    ''' Fills the ledger combo with every sundry_details name of type Pmt_Creditor and preselects
    ''' the first one. If there are none the combo stays empty and save refuses. The number is
    ''' regenerated because the series follows the chosen side.
    ''' </summary>
    Private Sub optPurchase_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optPurchase.CheckedChanged
        Dim dt As New DataTable
        dt = LoadLedgers("Pmt_Creditor")
        cmbLedger.Items.Clear()
        cmbLedger.Text = ""
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                cmbLedger.Items.Add(dt.Rows(i).Item(0))
            Next
            cmbLedger.Text = cmbLedger.Items(0)
        End If
        txtNo.Text = Me.GenerateID
    End Sub
    ''' <summary>
    ''' Returns a one-column table of ledger names for the given type. Fill opens and closes dupcon
    ''' itself when it is closed.
    ''' </summary>
    Private Function LoadLedgers(Typ As String) As DataTable
        Dim sql As New SqlDataAdapter("select name from sundry_details where [type]=@Typ", con.dupcon)
        sql.SelectCommand.Parameters.Add("@Typ", SqlDbType.VarChar, 300).Value = Typ
        Dim dt As New DataTable()
        sql.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Same as the purchase handler, but loads Rct_Debtor ledgers.
    ''' </summary>
    Private Sub opt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optSales.CheckedChanged
        Dim dt As New DataTable
        dt = LoadLedgers("Rct_Debtor")
        cmbLedger.Items.Clear()
        cmbLedger.Text = ""
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                cmbLedger.Items.Add(dt.Rows(i).Item(0))
            Next
            cmbLedger.Text = cmbLedger.Items(0)
        End If
        txtNo.Text = Me.GenerateID
    End Sub
    ''' <summary>
    ''' Builds the next number as the side's letter plus one more than the largest numeric suffix in
    ''' the table. Example: rows P7 and P12 give suffixes 7 and 12, MAX 12, result "P13". Taking the
    ''' maximum as an int, not a string, keeps P10 above P9. If any error occurs, the message is
    ''' shown and "" is returned, which save then rejects as an invalid number.
    ''' </summary>
    Private Function GenerateID() As String
        Dim ss As String = ""
        Try
            Dim dt As New DataTable
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            Dim query As String
            If optPurchase.Checked Then
                ' SUBSTRING from position 2 drops the one-letter prefix. The query has no filter,
                ' so every row in the table takes part in the maximum.
                query = "select MAX(CAST(SUBSTRING(purchase_no, 2, LEN(purchase_no)) AS int))  from purchaseaccounts  "
            ElseIf optSales.Checked Then
                query = "select MAX(CAST(SUBSTRING(invoiceno, 2, LEN(invoiceno)) AS int))  from salesaccounts  "
            End If
            Dim cmd As New SqlDataAdapter(query, con1)
            cmd.Fill(dt)
            con1.Close()

            ' MAX returns NULL when the table has no rows, so the series starts at 1.
            If Not IsDBNull(dt.Rows(0).Item(0)) Then
                If optPurchase.Checked Then
                    ss = "P" & (dt.Rows(0).Item(0) + 1)
                End If
                If optSales.Checked Then
                    ss = "S" & (dt.Rows(0).Item(0) + 1)
                End If
            Else
                If optPurchase.Checked Then
                    ss = "P" & 1
                End If
                If optSales.Checked Then
                    ss = "S" & 1
                End If
            End If
            ss = ss
        Catch ex As Exception
            MsgBox(ex.Message + " GenerateID()", MsgBoxStyle.Information)
        End Try
        Return ss
    End Function
    ''' <summary>
    ''' Validates the input, then inserts the entry and raises the ledger balance in one
    ''' transaction. Val treats blank, non-numeric or zero text as 0 and rejects it. Val("12abc")
    ''' gives 12, and a negative amount passes the check.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If cmbLedger.Text.Trim = "" Then
            MsgBox("Select the Ledger", MsgBoxStyle.Information)
            cmbLedger.Focus()
            Return
        End If
        If txtGroup.Text.Trim = "" Then
            MsgBox("Select the Group", MsgBoxStyle.Information)
            txtGroup.Focus()
            Return
        End If
        If Val(txtAmt.Text) = 0 Then
            MsgBox("Invalid Amount", MsgBoxStyle.Information)
            txtAmt.Clear()
            txtAmt.Focus()
            Return
        End If
        If txtNo.Text.Trim = "" Then
            MsgBox("Invalid Number", MsgBoxStyle.Information)
            txtNo.Focus()
            Return
        End If
        If con1.State = ConnectionState.Closed Then
            con1.Open()
        End If
        Trans = con1.BeginTransaction

        Try
            ' Only the text before the first "-" is stored in the Ledger column; with no dash it
            ' is the whole name. The full upper-cased name is stored as distributer. Example:
            ' "ABC-NORTH" stores Ledger "ABC" and distributer "ABC-NORTH".
            Dim ledger As String() = Split(cmbLedger.Text.Trim, "-")
            Dim a As Integer
            Dim b As Integer
            Dim c As Integer
            If optPurchase.Checked Then
                ' The date passes through its short-date string, which drops the time of day. The
                ' mode is fixed to "Cash" with empty cheque and bank fields. The group text goes
                ' into the paymode column.
                a = insertpurchaseaccountPMT(txtNo.Text.Trim, CDate(DtDate.Value.ToShortDateString.Trim), cmbLedger.Text.Trim.ToUpper, Val(txtAmt.Text), "Cash", 0, "", DtDate.Value.ToShortDateString, 0, "", 0, "", "", 0, txtGroup.Text.Trim.ToUpper, ledger(0), con1, Trans)
                ' This count is not part of the commit test below, so matching no rows still lets
                ' the save commit.
                c = UpdatePurchaseAccountTyp(cmbLedger.Text.Trim, con1, Trans)
            ElseIf optSales.Checked Then
                a = insertsalesaccountSAL(txtNo.Text.Trim, DtDate.Value.ToShortDateString, cmbLedger.Text.Trim.ToUpper, Val(txtAmt.Text), "Cash", 0, "", DtDate.Value.ToShortDateString, 0, "", 0, "", "", 0, txtGroup.Text.Trim.ToUpper, ledger(0), con1, "-", Trans)
                c = UpdateSalesAccountTyp(cmbLedger.Text.Trim, con1, Trans)
            End If
            ' The amount is added to the balance on both sides. The type chosen here must match
            ' the one the ledger list was loaded with, or no row matches.
            b = ModifySundryBalanceAdd("", cmbLedger.Text.Trim.ToUpper, Val(txtAmt.Text), IIf(optPurchase.Checked, "Pmt_Creditor", "Rct_Debtor"), con1, Trans)
            ' Commits only when the insert and the balance update each touch exactly one row.
            ' Example: two active sundry_details rows with the same name and type make b = 2, and
            ' the save is rolled back.
            If a = 1 And b = 1 Then
                Trans.Commit()
                con1.Close()
                Clear()
                ' Runs after Clear, so the label shows the balance of whichever ledger is selected
                ' after the reset.
                cmbLedger_SelectedIndexChanged(sender, e)
                MsgBox("Saved", MsgBoxStyle.Information)
            Else
                MsgBox("Failed", MsgBoxStyle.Information)
                Trans.Rollback()
                con1.Close()
            End If
        Catch ex As Exception
            Trans.Rollback()
            con1.Close()
            MsgBox(ex.Message + "  Save", MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one purchaseaccounts row with typ fixed to 0 and returns the affected row count, 1
    ''' on success. GroupName is written to paymode.
    ''' </summary>
    Public Function insertpurchaseaccountPMT(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal pid As String, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal GroupName As String, ByVal Ledger As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into purchaseaccounts(purchase_no,paydate,distributer,actualamt,mode,camt,cno,chdate,paidamt,bank,pid,branch,accno,checkstate,typ,paymode,Ledger)values(@purchase_no,@paydate,@distributer,@actualamt,@mode,@camt,@cno,@chdate,@paidamt,@bank,@pid,@branch,@accno,@checkstate,0,@GroupName,@Ledger)", con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 300).Value = pid
        cmd.Parameters.Add("@GroupName", SqlDbType.VarChar, 300).Value = GroupName
        cmd.Parameters.Add("@Ledger", SqlDbType.VarChar, 300).Value = Ledger
        Dim a As Integer = cmd.ExecuteNonQuery()
        Return a
    End Function
    ''' <summary>
    ''' Sets typ to 0 on every row for this distributor with sstatus = 1. It returns how many rows
    ''' that was, which may be zero or many.
    ''' </summary>
    Public Function UpdatePurchaseAccountTyp(ByVal distributer As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update purchaseaccounts set typ=0 where distributer=@distributer and sstatus=1", con1, trans)
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        Dim a As Integer = cmd.ExecuteNonQuery()
        Return a
    End Function
    ''' <summary>
    ''' Sales-side counterpart of UpdatePurchaseAccountTyp.
    ''' </summary>
    Public Function UpdateSalesAccountTyp(ByVal distributer As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update salesaccounts set typ=0 where distributer=@distributer and sstatus=1 ", con1, trans)
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        Dim a As Integer = cmd.ExecuteNonQuery()
        Return a
    End Function
    ''' <summary>
    ''' The number argument, named purchase_no, is stored as invoiceno. The save passes "-" as
    ''' CustID and the group text as paymode.
    ''' </summary>
    Public Function insertsalesaccountSAL(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal sid As Integer, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal paymode As String, ByVal Ledger As String, ByVal con1 As SqlConnection, ByVal CustID As String, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into salesaccounts(invoiceno,paydate,distributer,actualamt,mode,camt,cno,chdate,paidamt,bank,sid,branch,accno,checkstate,paymode,custID,typ,Ledger)values(@purchase_no,@paydate,@distributer,@actualamt,@mode,@camt,@cno,@chdate,@paidamt,@bank,@sid,@branch,@accno,@checkstate,@paymode,@custID,0,@Ledger)", con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@sid", SqlDbType.BigInt, 300).Value = sid
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 300).Value = paymode
        cmd.Parameters.Add("@CustID", SqlDbType.VarChar, 300).Value = CustID
        cmd.Parameters.Add("@Ledger", SqlDbType.VarChar, 500).Value = Ledger
        Dim a As Integer = cmd.ExecuteNonQuery()
        Return a
    End Function
    ''' <summary>
    ''' Adds bal to the balance of each active (status = 0) sundry_details row matching the name and
    ''' type. It returns the count, which the callers require to be exactly 1.
    ''' </summary>
    Public Function ModifySundryBalanceAdd(ByVal id As String, ByVal name As String, ByVal bal As Double, ByVal type As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update sundry_details set bal=bal+@bal where name=@name and type=@type and status=0", con1, trans)
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@bal", SqlDbType.Money, 100).Value = bal
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        Dim a As Integer = cmd.ExecuteNonQuery()
        Return a
    End Function
    ''' <summary>
    ''' Inverse of ModifySundryBalanceAdd, used by delete. A save followed by a delete of the same
    ''' amount and ledger leaves the balance unchanged.
    ''' </summary>
    Public Function ModifySundryBalanceLess(ByVal id As String, ByVal name As String, ByVal bal As Double, ByVal type As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update sundry_details set bal=bal-@bal where name=@name and type=@type and status=0", con1, trans)
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@bal", SqlDbType.Money, 100).Value = bal
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        Dim a As Integer = cmd.ExecuteNonQuery()
        Return a
    End Function
    ''' <summary>
    ''' Shows the selected ledger's balance to two decimals, for example 1234.5 as "1234.50". It is
    ''' also called directly after a save or delete to refresh the label.
    ''' </summary>
    Private Sub cmbLedger_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbLedger.SelectedIndexChanged
        If optPurchase.Checked Then
            lblBal.Text = Format(mac.fetcholdbalance(cmbLedger.Text.Trim.ToUpper, "Pmt_Creditor"), "0.00")
        ElseIf optSales.Checked Then
            lblBal.Text = Format(mac.fetcholdbalance(cmbLedger.Text.Trim.ToUpper, "Rct_Debtor"), "0.00")

        End If
    End Sub
    ''' <summary>
    ''' Fills cmbSearch with every number of the current side's series whose first letter matches,
    ''' in slno order. It reads through con1 outside any transaction.
    ''' </summary>
    Private Sub FindEntry()
        Try
            cmbSearch.Show()
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            Dim cmd As SqlCommand
            Dim query As String
            If optPurchase.Checked Then
                query = "select purchase_no from purchaseaccounts where substring(purchase_no,1,1)='P'  order by slno asc"
            Else
                query = "select invoiceno from salesaccounts where substring(invoiceno,1,1)='S'  order by slno asc"
            End If
            cmd = New SqlCommand(query, con1)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            cmbSearch.Items.Clear()
            While dr.Read
                cmbSearch.Items.Add(dr(0))
            End While
            dr.Close()
            con1.Close()
        Catch ex As Exception
            MsgBox(ex.Message + " FindEntry")
            con1.Close()
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Clear()
    End Sub
    Private Sub cmbSearch_LostFocus(sender As Object, e As System.EventArgs) Handles cmbSearch.LostFocus
    End Sub
    ''' <summary>
    ''' The side passed to ShowEntry follows the current option, which matches the table FindEntry
    ''' just listed.
    ''' </summary>
    Private Sub cmbSearch_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSearch.SelectedIndexChanged
        ShowEntry(cmbSearch.Text.Trim, IIf(optSales.Checked, "SAL", "PUR"))
        cmbSearch.Visible = False
    End Sub
    ''' <summary>
    ''' Loads one entry into the form and locks it so it can only be deleted. The option is set
    ''' before reading on purpose: a changed option reloads the ledgers and regenerates txtNo, and
    ''' the values read next then overwrite those. If no row matches, the fields and buttons stay as
    ''' they were.
    ''' </summary>
    Private Sub ShowEntry(PNo As String, typ As String)
        Try
            cmbSearch.Visible = False
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            Dim cmd As SqlCommand
            Dim query As String
            If typ = "PUR" Then
                query = "SELECT paydate,purchase_no,distributer,actualamt,paymode  FROM purchaseaccounts  where purchase_no=@PNo"
                optPurchase.Checked = True
            Else
                query = "SELECT paydate,invoiceno,distributer,actualamt,paymode FROM salesaccounts  where invoiceno=@PNo"
                optSales.Checked = True
            End If
            cmd = New SqlCommand(query, con.dupcon)
            cmd.Parameters.Add("@PNo", SqlDbType.VarChar, 550).Value = PNo
            Dim dr As SqlDataReader = cmd.ExecuteReader
            While dr.Read
                DtDate.Value = dr(0)
                txtNo.Text = dr(1)
                cmbLedger.Text = dr(2)
                txtAmt.Text = dr(3)
                ' A NULL paymode shows as an empty group.
                txtGroup.Text = IIf(IsDBNull(dr(4)), "", dr(4))
                optPurchase.Enabled = False
                optSales.Enabled = False
                btnSave.Enabled = False
                btnDel.Enabled = True
                cmbLedger.Enabled = False
            End While
            dr.Close()
            con.dupcon.Close()
        Catch ex As Exception
            con.dupcon.Close()
            MsgBox(ex.Message + "  ShowEntry")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the shown entry by number and subtracts its amount from the ledger balance. It
    ''' commits only when each statement touches exactly one row, and otherwise rolls back. txtAmt
    ''' stays editable after ShowEntry, and its current value is what gets subtracted.
    ''' </summary>
    Private Sub btnDel_Click(sender As System.Object, e As System.EventArgs) Handles btnDel.Click
        If MsgBox("Do you want to delete?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
        Try
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            Trans = con1.BeginTransaction
            Dim a As Integer
            If optPurchase.Checked Then
                Dim cmd As New SqlCommand("delete from purchaseaccounts where purchase_no=@No", con1, Trans)
                cmd.Parameters.Add("@No", SqlDbType.VarChar, 300).Value = txtNo.Text.Trim
                a = cmd.ExecuteNonQuery
            ElseIf optSales.Checked Then
                Dim cmd As New SqlCommand("delete from salesaccounts where invoiceno=@No", con1, Trans)
                cmd.Parameters.Add("@No", SqlDbType.VarChar, 300).Value = txtNo.Text.Trim
                a = cmd.ExecuteNonQuery
            End If
            Dim b As Integer
            ' The ledger type must match the one used when the entry was saved for the balance row
            ' to be found.
            b = ModifySundryBalanceLess("", cmbLedger.Text.Trim.ToUpper, Val(txtAmt.Text), IIf(optPurchase.Checked, "Pmt_Creditor", "Rct_Debtor"), con1, Trans)
            If a = 1 And b = 1 Then
                Trans.Commit()
                con1.Close()
                Clear()
                MsgBox("Deleted", MsgBoxStyle.Information)
                cmbLedger_SelectedIndexChanged(sender, e)
            Else
                MsgBox("Failed", MsgBoxStyle.Information)
                Trans.Rollback()
                con1.Close()
            End If
        Catch ex As Exception
            Trans.Rollback()
            con1.Close()
            MsgBox(ex.Message + "  Delete", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Attaches the existing group names to txtGroup as suggest-and-append completions.
    ''' </summary>
    Sub autocompleteGroup()
        Dim acsc As New AutoCompleteStringCollection
        acsc = autocompleteGroup1()
        txtGroup.AutoCompleteCustomSource = acsc
        txtGroup.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtGroup.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    ''' <summary>
    ''' Gathers the distinct paymode values from active rows of both tables. DISTINCT over the
    ''' combined UNION ALL set keeps a value used in both tables only once, and NULLs are skipped in
    ''' the loop. It opens sqlcon if closed and closes it before returning.
    ''' </summary>
    Function autocompleteGroup1() As AutoCompleteStringCollection
        Dim acsc As New AutoCompleteStringCollection
        Dim query As String = "SELECT distinct( paymode) FROM  (select (paymode) paymode from purchaseaccounts where status=0 union all select (paymode) paymode from salesaccounts where status=0 ) as t"
        Dim cmd As New SqlCommand(query, con.sqlcon)
        If (con.sqlcon.State = ConnectionState.Closed) Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        While dr.Read()
            If (dr(0) Is DBNull.Value) Then
            Else
                acsc.Add(dr(0))
            End If

        End While
        dr.Close()
        con.sqlcon.Close()
        Return acsc
    End Function
End Class
