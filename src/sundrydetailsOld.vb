' Windows form for adding, editing, listing and printing sundry accounts of four kinds. Creditor
' and Debtor are chosen in the cboCD combo. Pmt_Creditor and Rct_Debtor are chosen through
' Trn_Type when the combo holds neither. Creditor and Pmt_Creditor rows show in dgvdebitor with
' their total in txttotalcreditors, while Debtor and Rct_Debtor rows go to dgvcreditor and
' txttotaldebtors. Saving writes a purchase or sales account row through sundryclass and then the
' sundry detail row, and editing starts with a grid click that fills the text boxes and the
' serial-number label used as the update key. Rights loaded at form load gate adding and
' modifying, and a SqlException closes the form and shows the login form.
Imports System.IO
Imports System.Drawing.Printing

Public Class sundrydetailsOld
    Dim printDocument1 As New PrintDocument
    Dim stringToPrint As String
    Dim cntng As Integer
    ''' <summary>
    ''' Data-access helper used for every account check, insert, update and search query, except the
    ''' two Pmt_Creditor/Rct_Debtor list queries, which run on con.sqlcon directly.
    ''' </summary>
    Dim sun As New sundryclass
    ''' <summary>
    ''' Supplies the sqlcon connection that loadPmt_Creditors and loadRct_Debtors open and close
    ''' themselves.
    ''' </summary>
    Dim con As New connectionclass
    Public rptpath As String
    Public dt As New DataTable
    Public dt1 As New DataTable
    Public dt2 As New DataTable
    Public dt3 As New DataTable
    ''' <summary>
    ''' Selects the Pmt_Creditor or Rct_Debtor branch. Save, modify and clear only look at it when
    ''' cboCD.Text is neither Creditor nor Debtor, but search tests it on its own.
    ''' </summary>
    Public Trn_Type As String
    ''' <summary>
    ''' Holds the add and modify master rights. It is filled in sundrydetails_Load, so the checks in
    ''' bnEnter_Click and btnmodify_Click rely on load having run first.
    ''' </summary>
    Dim User As New clsUserRights

    ''' <summary>
    ''' Enter moves through the entry boxes in the order name, balance, credit limit, save button,
    ''' and Escape steps back one box.
    ''' </summary>
    Private Sub cbodistributer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtname.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtBalance.Focus()
        End If
    End Sub
    Private Sub txtBalance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBalance.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCreditLimit.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            txtname.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Saves a new account in two writes: first a purchase or sales account row, then the sundry
    ''' detail row, and the second only runs when the first returns 1. Check starts at 0, so if
    ''' either write returns anything but 1, no success message appears and the boxes keep their
    ''' text.
    ''' </summary>
    Private Sub bnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnEnter.Click
        Dim Msg As String
        Dim kulam1, Check As Integer
        Dim Msg1 As String
        Dim Msg2 As String
        ' Rights are tested before validation, so a user without add rights never sees the field
        ' messages.
        If User.Right_To_Add_Mst = False Then
            MsgBox("You Have No Right To Add Master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            If txtname.Text = "" Then
                MsgBox("Please enter name", MsgBoxStyle.Information, "Name")
                txtname.Focus()
                Exit Sub
            End If

            ' The balance may be negative or zero; only blank or non-numeric text is refused.
            If txtBalance.Text = "" Or Not IsNumeric(txtBalance.Text) Then
                MsgBox("Please enter balance", MsgBoxStyle.Information, "Balance")
                txtBalance.Clear()
                txtBalance.Focus()
                Exit Sub
            End If

            If txtCreditLimit.Text = "" Or Not IsNumeric(txtCreditLimit.Text) Then
                MsgBox("Please enter creditlimit", MsgBoxStyle.Information, "limit")
                txtCreditLimit.Clear()
                txtCreditLimit.Focus()
                Exit Sub
            End If

            ' Zero passes this test despite the wording of the message; only values below 0, such
            ' as -5, are refused.
            If Val(txtCreditLimit.Text) < 0 Then
                MsgBox("Please enter creditlimit Greater than zero", MsgBoxStyle.Information, "limit")
                txtCreditLimit.Clear()
                txtCreditLimit.Focus()
                Exit Sub
            End If

            ' cboCD takes priority: Trn_Type is only looked at when the combo text is neither
            ' Creditor nor Debtor, so a combo left on Creditor hides a set Trn_Type.
            If cboCD.Text = "Creditor" Then
                ' A Creditor is always stored with a credit limit of 0, whatever was typed,
                ' because the box is overwritten before the insert reads it.
                txtCreditLimit.Text = 0
                ' Names are trimmed and upper-cased before both the duplicate check and the
                ' insert, so ' acme ' and 'ACME' count as the same account. The result is compared
                ' with the exact message text, so any other returned string counts as no
                ' duplicate.
                Msg = sun.Checksundrydetails(txtname.Text.Trim.ToUpper, "Creditor")
                If Msg = "An account with the name already exists!,Please enter another one" Then
                    MsgBox("An account with the name already exists!,Please enter another one", MsgBoxStyle.Information, "Already Entered")
                    txtname.Clear()
                    txtBalance.Clear()
                    txtname.Focus()
                    Exit Sub
                End If
                ' The last argument is 0 here and in the Debtor branch, and 1 in the Pmt_Creditor
                ' and Rct_Debtor branches.
                kulam1 = sun.insertpurchaseaccounts(txtname.Text.Trim.ToUpper, Val(txtBalance.Text.Trim), 0)
                If kulam1 = 1 Then
                    Check = sun.insertsundrydetails1("", txtname.Text.Trim.ToUpper, Val(txtBalance.Text.Trim), "Creditor", Val(txtCreditLimit.Text))
                End If
                If Check = 1 Then
                    MsgBox("Account details entered successfully to the database", MsgBoxStyle.Information, "Entered")
                    txtname.Clear()
                    txtBalance.Clear()
                    txtCreditLimit.Clear()
                    ' btnclear_Click also reloads the grid for the current kind, so the new
                    ' account shows up in the list.
                    Call btnclear_Click(sender, e)
                    txtname.Focus()
                End If

            ElseIf cboCD.Text = "Debtor" Then
                ' Debtor keeps the typed credit limit and writes a sales account row instead of a
                ' purchase account row.
                Msg = sun.Checksundrydetails(txtname.Text.Trim.ToUpper, "Debtor")
                If Msg = "An account with the name already exists!,Please enter another one" Then
                    MsgBox("An account with the name already exists!,Please enter another one", MsgBoxStyle.Information, "Already Entered")
                    txtname.Clear()
                    txtBalance.Clear()
                    txtname.Focus()
                    Exit Sub
                End If
                kulam1 = sun.insertsalesaccounts(txtname.Text.Trim.ToUpper, Val(txtBalance.Text.Trim), 0)
                If kulam1 = 1 Then
                    Check = sun.insertsundrydetails1("", txtname.Text.Trim.ToUpper, Val(txtBalance.Text.Trim), "Debtor", Val(txtCreditLimit.Text))
                End If
                If Check = 1 Then
                    MsgBox("Account details entered successfully to the database", MsgBoxStyle.Information, "Entered")
                    txtname.Clear()
                    txtBalance.Clear()
                    Call btnclear_Click(sender, e)
                    txtname.Focus()
                End If

            ElseIf Trn_Type = "Pmt_Creditor" Then 'New
                ' A Pmt_Creditor name must be free in both the Pmt_Creditor and the Rct_Debtor
                ' lists, so one name cannot be both kinds; Creditor and Debtor only check their
                ' own kind.
                Msg = sun.Checksundrydetails(txtname.Text.Trim.ToUpper, "Pmt_Creditor")
                Msg2 = sun.Checksundrydetails(txtname.Text.Trim.ToUpper, "Rct_Debtor")
                If Msg = "An account with the name already exists!,Please enter another one" Then
                    MsgBox("An account with the name already exists!,Please enter another one", MsgBoxStyle.Information, "Already Entered")
                    txtname.Clear()
                    txtBalance.Clear()
                    txtname.Focus()
                    Exit Sub
                End If
                If Msg2 = "An account with the name already exists!,Please enter another one" Then
                    MsgBox("An account with the name already exists!,Please enter another one", MsgBoxStyle.Information, "Already Entered")
                    txtname.Clear()
                    txtBalance.Clear()
                    txtname.Focus()
                    Exit Sub
                End If
                ' Inside this branch Trn_Type equals 'Pmt_Creditor', so the IIf always yields 1.
                kulam1 = sun.insertpurchaseaccounts(txtname.Text.Trim.ToUpper, Val(txtBalance.Text.Trim), IIf(Trn_Type <> "", 1, 0))

                If kulam1 = 1 Then
                    Check = sun.insertsundrydetails1("", txtname.Text.Trim.ToUpper, Val(txtBalance.Text.Trim), "Pmt_Creditor", Val(txtCreditLimit.Text))
                End If
                If Check = 1 Then
                    MsgBox("Account details entered successfully to the database", MsgBoxStyle.Information, "Entered")
                    txtname.Clear()
                    txtBalance.Clear()
                    Call btnclear_Click(sender, e)
                    txtname.Focus()
                End If

            ElseIf Trn_Type = "Rct_Debtor" Then 'New Rct_Debtor
                ' Mirrors the Pmt_Creditor branch with the roles swapped: it checks both kinds,
                ' writes a sales account row, then writes the Rct_Debtor detail row.
                Msg = sun.Checksundrydetails(txtname.Text.Trim.ToUpper, "Rct_Debtor")
                Msg1 = sun.Checksundrydetails(txtname.Text.Trim.ToUpper, "Pmt_Creditor")
                If Msg = "An account with the name already exists!,Please enter another one" Then
                    MsgBox("An account with the name already exists!,Please enter another one", MsgBoxStyle.Information, "Already Entered")
                    txtname.Clear()
                    txtBalance.Clear()
                    txtname.Focus()
                    Exit Sub
                End If
                If Msg1 = "An account with the name already exists!,Please enter another one" Then
                    MsgBox("An account with the name already exists!,Please enter another one", MsgBoxStyle.Information, "Already Entered")
                    txtname.Clear()
                    txtBalance.Clear()
                    txtname.Focus()
                    Exit Sub
                End If
                kulam1 = sun.insertsalesaccounts(txtname.Text.Trim.ToUpper, Val(txtBalance.Text.Trim), IIf(Trn_Type <> "", 1, 0))

                If kulam1 = 1 Then
                    Check = sun.insertsundrydetails1("", txtname.Text.Trim.ToUpper, Val(txtBalance.Text.Trim), "Rct_Debtor", Val(txtCreditLimit.Text))
                End If
                If Check = 1 Then
                    MsgBox("Account details entered successfully to the database", MsgBoxStyle.Information, "Entered")
                    txtname.Clear()
                    txtBalance.Clear()
                    Call btnclear_Click(sender, e)
                    txtname.Focus()
                End If

            End If
        Catch ex As SqlClient.SqlException
            ' A SqlException during the save closes this form and returns to the login form; other
            ' exception types are not caught here.
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form back in add mode, with the name editable, modify off and save on, and reloads
    ''' the grid that matches the current kind. The credit-limit box is not cleared here.
    ''' </summary>
    Private Sub btnclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclear.Click
        txtname.Enabled = True
        txtname.Clear()
        txtBalance.Clear()
        btnmodify.Enabled = False
        bnEnter.Enabled = True
        If cboCD.Text = "Creditor" Then
            ' Creditor rows go to dgvdebitor and Debtor rows to dgvcreditor; each grid name is the
            ' reverse of the kind it shows.
            Call loaddgvdebitors()
        ElseIf cboCD.Text = "Debtor" Then
            Call loaddgvcreditors()
        ElseIf Trn_Type = "Pmt_Creditor" Then 'New Version
            Call loaddgvPmt_Creditors()
        ElseIf Trn_Type = "Rct_Debtor" Then
            Call loaddgvRct_Debtors()
        End If
        txtname.Focus()
    End Sub

    ''' <summary>
    ''' Refills dgvdebitor with Creditor accounts from sundryclass and writes the sum of the
    ''' column-2 balances to txttotalcreditors. Columns 1 to 3 hold name, balance and serial number,
    ''' and the grid click handlers read them back by these indexes.
    ''' </summary>
    Sub loaddgvdebitors()
        Dim dt As New DataTable
        Dim rowa, index, rowi As Integer
        Dim gotot1 As Double = 0
        ' The rows are cleared first so that a reload never appends to the old list.
        dgvdebitor.Rows.Clear()
        dt = sun.loaddgvfrompurchaseaccounts()
        For rowa = 0 To dt.Rows.Count - 1
            ' NewRowIndex is read before Add, so index names the row that Add inserts in front of
            ' the new-row placeholder.
            index = dgvdebitor.NewRowIndex
            dgvdebitor.Rows.Add()
            dgvdebitor.Rows(index).Cells(1).Value = dt.Rows(rowa).Item(0) 'sundry_details.name
            dgvdebitor.Rows(index).Cells(2).Value = dt.Rows(rowa).Item(1) 'sundry_details.bal
            dgvdebitor.Rows(index).Cells(3).Value = dt.Rows(rowa).Item(2) 'sundry_details.slno
            ' A NULL credit limit is shown as 0.
            If IsDBNull(dt.Rows(rowa).Item(3)) Then 'creditlimit
                dgvdebitor.Rows(index).Cells("colLimit").Value = 0
            Else
                dgvdebitor.Rows(index).Cells("colLimit").Value = dt.Rows(rowa).Item(3)
            End If
        Next
        ' For example, balances of 100 and 250.5 give a total of 350.5.
        For rowi = 0 To dgvdebitor.Rows.Count - 1
            gotot1 = gotot1 + dgvdebitor.Rows(rowi).Cells(2).Value
        Next
        txttotalcreditors.Text = gotot1
    End Sub

    ''' <summary>
    ''' Works like loaddgvdebitors for Debtor accounts, filling dgvcreditor and txttotaldebtors,
    ''' except that the limit is copied without a NULL check.
    ''' </summary>
    Sub loaddgvcreditors()
        Dim dt As New DataTable
        Dim rowa, index, rowi As Integer
        Dim gotot1 As Double = 0
        dgvcreditor.Rows.Clear()
        dt = sun.loaddgvfromsalesaccounts()
        For rowa = 0 To dt.Rows.Count - 1
            index = dgvcreditor.NewRowIndex
            dgvcreditor.Rows.Add()
            dgvcreditor.Rows(index).Cells(1).Value = dt.Rows(rowa).Item(0)
            dgvcreditor.Rows(index).Cells(2).Value = dt.Rows(rowa).Item(1)
            dgvcreditor.Rows(index).Cells(3).Value = dt.Rows(rowa).Item(2)
            dgvcreditor.Rows(index).Cells("colLimit1").Value = dt.Rows(rowa).Item(3)
        Next
        For rowi = 0 To dgvcreditor.Rows.Count - 1
            gotot1 = gotot1 + dgvcreditor.Rows(rowi).Cells(2).Value
        Next
        txttotaldebtors.Text = gotot1
    End Sub

    ''' <summary>
    ''' Returns Pmt_Creditor rows with status 0 and a nonzero balance, sorted by name, so accounts
    ''' with a balance of 0 are left out of the list. The type is passed as a parameter rather than
    ''' built into the SQL text.
    ''' </summary>
    Function loadPmt_Creditors() As DataTable
        Dim dt As New DataTable
        Dim sqa As SqlClient.SqlDataAdapter
        Dim qry As String = "select name,bal,slno,creditlimit from sundry_details where status=0 and  bal<>0 and type=@type order by name asc"
        sqa = New SqlClient.SqlDataAdapter(qry, con.sqlcon)
        sqa.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Pmt_Creditor"

        ' The connection is opened only if it is closed, but it is always closed afterwards, so a
        ' connection opened elsewhere ends up closed after this call.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sqa.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Fills dgvdebitor from loadPmt_Creditors and totals the balances into txttotalcreditors; the
    ''' creditlimit column the query returns is not copied to the grid.
    ''' </summary>
    Sub loaddgvPmt_Creditors()
        Dim dt As New DataTable
        Dim rowa, index, rowi As Integer
        Dim gotot1 As Double = 0
        dgvdebitor.Rows.Clear()
        dt = loadPmt_Creditors()
        For rowa = 0 To dt.Rows.Count - 1
            index = dgvdebitor.NewRowIndex
            dgvdebitor.Rows.Add()
            dgvdebitor.Rows(index).Cells(1).Value = dt.Rows(rowa).Item(0)
            dgvdebitor.Rows(index).Cells(2).Value = dt.Rows(rowa).Item(1)
            dgvdebitor.Rows(index).Cells(3).Value = dt.Rows(rowa).Item(2)
        Next
        For rowi = 0 To dgvdebitor.Rows.Count - 1
            gotot1 = gotot1 + dgvdebitor.Rows(rowi).Cells(2).Value
        Next
        txttotalcreditors.Text = gotot1
    End Sub

    ''' <summary>
    ''' Runs the same query as loadPmt_Creditors with the type parameter set to Rct_Debtor.
    ''' </summary>
    Function loadRct_Debtors() As DataTable
        Dim dt As New DataTable
        Dim sqa As SqlClient.SqlDataAdapter
        Dim qry As String = "select name,bal,slno,creditlimit from sundry_details where status=0 and  bal<>0 and type=@type order by name asc"
        sqa = New SqlClient.SqlDataAdapter(qry, con.sqlcon)
        sqa.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Rct_Debtor"

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sqa.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Fills dgvcreditor from loadRct_Debtors and totals the balances into txttotaldebtors; like
    ''' the Pmt_Creditor list, it does not show the limit.
    ''' </summary>
    Sub loaddgvRct_Debtors()
        Dim dt As New DataTable
        Dim rowa, index, rowi As Integer
        Dim gotot1 As Double = 0
        dgvcreditor.Rows.Clear()
        dt = loadRct_Debtors()
        For rowa = 0 To dt.Rows.Count - 1
            index = dgvcreditor.NewRowIndex
            dgvcreditor.Rows.Add()
            dgvcreditor.Rows(index).Cells(1).Value = dt.Rows(rowa).Item(0) 'sundry_details.name
            dgvcreditor.Rows(index).Cells(2).Value = dt.Rows(rowa).Item(1) 'sundry_details.bal
            dgvcreditor.Rows(index).Cells(3).Value = dt.Rows(rowa).Item(2) 'sundry_details.slno
        Next
        For rowi = 0 To dgvcreditor.Rows.Count - 1
            gotot1 = gotot1 + dgvcreditor.Rows(rowi).Cells(2).Value
        Next
        txttotaldebtors.Text = gotot1
    End Sub
    ''' <summary>
    ''' Updates the account picked in a grid. lblno holds the serial number from column 3 of the
    ''' clicked row and keys the sundry detail update, while the locked name keys the purchase or
    ''' sales account update. Only a grid selection enables this button, and the same two-step rule
    ''' as saving applies: the detail row is updated only when the first update returns 1.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        Dim kulam As Integer
        Dim Check As Integer
        ' Rights are checked before any validation, as in bnEnter_Click.
        If User.Right_To_Mod_Mst = False Then
            MsgBox("You Have No Right To Modify Master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            If txtname.Text = "" Then
                MsgBox("Please enter name", MsgBoxStyle.Information, "Name")
                txtname.Focus()
                Exit Sub
            End If

            ' Validation matches bnEnter_Click step for step, including letting a zero limit
            ' through.
            If txtBalance.Text = "" Or Not IsNumeric(txtBalance.Text) Then
                MsgBox("Please enter balance", MsgBoxStyle.Information, "Balance")
                txtBalance.Clear()
                txtBalance.Focus()
                Exit Sub
            End If

            If txtCreditLimit.Text = "" Or Not IsNumeric(txtCreditLimit.Text) Then
                MsgBox("Please enter creditlimit", MsgBoxStyle.Information, "limit")
                txtCreditLimit.Clear()
                txtCreditLimit.Focus()
                Exit Sub
            End If

            If Val(txtCreditLimit.Text) < 0 Then
                MsgBox("Please enter creditlimit Greater than zero", MsgBoxStyle.Information, "limit")
                txtCreditLimit.Clear()
                txtCreditLimit.Focus()
                Exit Sub
            End If

            ' The Creditor and Debtor branches send the typed limit. The Pmt_Creditor and
            ' Rct_Debtor branches overwrite the box with 0 before sending it.
            If cboCD.Text = "Creditor" Then
                kulam = sun.modifypurchaseaccounts(txtname.Text.Trim.ToUpper, Val(txtBalance.Text.Trim))
                If kulam = 1 Then
                    Check = sun.modify(lblno.Text.Trim, Val(txtBalance.Text.Trim), "Creditor", Val(txtCreditLimit.Text))
                End If
                If Check = 1 Then
                    MsgBox("Account details modified successfully to the database", MsgBoxStyle.Information, "Modified")
                    txtname.Clear()
                    txtBalance.Clear()
                    Call btnclear_Click(sender, e)
                    txtname.Focus()
                End If

            ElseIf cboCD.Text = "Debtor" Then
                ' Debtor sends the trimmed limit text rather than Val of it; that text has already
                ' passed IsNumeric.
                kulam = sun.modifysalesaccounts(txtname.Text.Trim.ToUpper, Val(txtBalance.Text.Trim))
                If kulam = 1 Then
                    Check = sun.modify(lblno.Text.Trim, Val(txtBalance.Text.Trim), "Debtor", txtCreditLimit.Text.Trim)
                End If
                If Check = 1 Then
                    MsgBox("Account details modified successfully to the database", MsgBoxStyle.Information, "Modified")
                    txtname.Clear()
                    txtBalance.Clear()
                    Call btnclear_Click(sender, e)
                    txtname.Focus()
                    txtCreditLimit.Clear()
                End If
            ElseIf Trn_Type = "Pmt_Creditor" Then 'New
                txtCreditLimit.Text = 0
                ' Uses the Pmt_Creditor update in sundryclass instead of modifypurchaseaccounts.
                kulam = sun.modifyPmt_Creditor(txtname.Text.Trim.ToUpper, Val(txtBalance.Text.Trim))
                If kulam = 1 Then
                    Check = sun.modify(lblno.Text.Trim, Val(txtBalance.Text.Trim), "Pmt_Creditor", txtCreditLimit.Text.Trim)
                End If
                If Check = 1 Then
                    MsgBox("Account details modified successfully to the database", MsgBoxStyle.Information, "Modified")
                    txtname.Clear()
                    txtBalance.Clear()
                    Call btnclear_Click(sender, e)
                    txtname.Focus()
                    txtCreditLimit.Clear()
                End If
            ElseIf Trn_Type = "Rct_Debtor" Then
                txtCreditLimit.Text = 0
                ' Uses the Rct_Debtor update in sundryclass instead of modifysalesaccounts.
                kulam = sun.modifyRct_Debtor(txtname.Text.Trim.ToUpper, Val(txtBalance.Text.Trim))
                If kulam = 1 Then
                    Check = sun.modify(lblno.Text.Trim, Val(txtBalance.Text.Trim), "Rct_Debtor", txtCreditLimit.Text.Trim)
                End If
                If Check = 1 Then
                    MsgBox("Account details modified successfully to the database", MsgBoxStyle.Information, "Modified")
                    txtname.Clear()
                    txtBalance.Clear()
                    Call btnclear_Click(sender, e)
                    txtname.Focus()
                    txtCreditLimit.Clear()
                End If
            End If
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Handles two button columns of dgvdebitor. colselect loads the clicked row into the edit
    ''' boxes unless fetchsstatuspurchaseaccounts returns 'False', and colbtnSetlimit asks for a new
    ''' limit and writes it straight away. Both act on CurrentRow rather than e.RowIndex and skip
    ''' rows whose name cell holds Nothing.
    ''' </summary>
    Private Sub dgvdebitor_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvdebitor.CellContentClick
        Dim msg As String
        Dim msg1 As String
        Dim msg2 As Integer
        Try
            If dgvdebitor.Columns(e.ColumnIndex).Name = "colselect" Then
                If dgvdebitor.CurrentRow.Cells(1).Value = Nothing Then
                Else
                    ' The name in column 1 is the key for the status check; the text 'False'
                    ' blocks editing and keeps the modify button off.
                    msg = sun.fetchsstatuspurchaseaccounts(dgvdebitor.CurrentRow.Cells(1).Value)
                    If msg = "False" Then
                        btnmodify.Enabled = False
                        MsgBox("Cannot modify")
                    Else
                        btnmodify.Enabled = True
                        txtname.Text = dgvdebitor.CurrentRow.Cells(1).Value
                        ' Locking the name keeps the modify update aimed at the selected account's
                        ' row.
                        txtname.Enabled = False
                        ' The balance is rounded for display, so 123.456 shows as 123.46; this
                        ' grid does not fill the limit box.
                        txtBalance.Text = Math.Round(dgvdebitor.CurrentRow.Cells(2).Value, 2)
                        lblno.Text = dgvdebitor.CurrentRow.Cells(3).Value
                        ' Save is disabled so the loaded row can only be modified; btnclear_Click
                        ' turns it back on.
                        bnEnter.Enabled = False
                    End If
                End If
            End If
            If dgvdebitor.Columns(e.ColumnIndex).Name = "colbtnSetlimit" Then
                If dgvdebitor.CurrentRow.Cells(1).Value = Nothing Then
                Else
                    ' Cancelling the InputBox returns an empty string, which fails IsNumeric and
                    ' shows the warning.
                    msg1 = InputBox("Enter the credit limit of the Dealer " & dgvdebitor.CurrentRow.Cells("colname").Value, "Enter limit", "")
                    If Not IsNumeric(msg1) Then
                        MsgBox("Please Enter Valid input try again", MsgBoxStyle.Exclamation, "Enter Numeric Value")
                        Exit Sub
                    End If
                    If msg1 < 0 Then
                        MsgBox("Please Enter Valid input try again", MsgBoxStyle.Exclamation, "Enter Numeric Value")
                        Exit Sub
                    End If
                    ' Writes the new limit with the row's current balance, its serial number and
                    ' the type Creditor. The grid is not reloaded, so the colLimit cell keeps its
                    ' old value until the next load.
                    msg2 = sun.modify(dgvdebitor.CurrentRow.Cells("colslno").Value, dgvdebitor.CurrentRow.Cells("colbalance").Value, "Creditor", Convert.ToDouble(msg1))
                    If msg2 > 0 Then
                        MsgBox("Credit limit updated successfully", MsgBoxStyle.Information, "Success")
                    End If
                End If
            End If
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Handles three button columns of dgvcreditor. colselect1 loads a row for editing after the
    ''' fetchsstatussalesaccounts check, colbtnSetlimit1 writes a new limit as type Debtor, and
    ''' colBtnDetails opens CustomerAddress with the row's name.
    ''' </summary>
    Private Sub dgvcreditor_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvcreditor.CellContentClick
        Dim msg As String
        Dim msg2 As Integer
        Dim msg5 As String
        Try
            If dgvcreditor.Columns(e.ColumnIndex).Name = "colselect1" Then
                If dgvcreditor.CurrentRow.Cells(1).Value = Nothing Then
                Else
                    msg = sun.fetchsstatussalesaccounts(dgvcreditor.CurrentRow.Cells(1).Value)
                    If msg = "False" Then
                        btnmodify.Enabled = False
                        MsgBox("Cannot modify")
                    Else
                        btnmodify.Enabled = True
                        bnEnter.Enabled = False
                        txtname.Text = dgvcreditor.CurrentRow.Cells(1).Value
                        txtname.Enabled = False
                        txtBalance.Text = Math.Round(dgvcreditor.CurrentRow.Cells(2).Value, 2)
                        ' Any failure while converting the limit, such as a NULL cell, is
                        ' swallowed and leaves the limit box as it was.
                        Try
                            txtCreditLimit.Text = Math.Round(dgvcreditor.CurrentRow.Cells("colLimit1").Value, 2)
                        Catch ex As Exception
                        End Try
                        lblno.Text = dgvcreditor.CurrentRow.Cells(3).Value
                    End If
                End If
            End If
            If dgvcreditor.Columns(e.ColumnIndex).Name = "colbtnSetlimit1" Then
                If dgvcreditor.CurrentRow.Cells(1).Value = Nothing Then
                Else
                    ' Follows the same input rules as the dgvdebitor limit button: non-numeric or
                    ' negative input stops with a message.
                    msg5 = InputBox("Enter the credit limit of the customer " & dgvcreditor.CurrentRow.Cells("colName1").Value, "Enter limit", "")
                    If Not IsNumeric(msg5) Then
                        MsgBox("Please Enter Valid input try again", MsgBoxStyle.Information, "Enter Numeric Value")
                        Exit Sub
                    End If
                    If msg5 < 0 Then
                        MsgBox("Please Enter Valid input try again", MsgBoxStyle.Information, "Enter Numeric Value")
                        Exit Sub
                    End If
                    msg2 = sun.modify(dgvcreditor.CurrentRow.Cells("colslno1").Value, dgvcreditor.CurrentRow.Cells("colBalance1").Value, "Debtor", Convert.ToDouble(msg5))
                    If msg2 > 0 Then
                        MsgBox("Debit limit updated successfully", MsgBoxStyle.Information, "Success")
                    End If
                End If
            End If
            If dgvcreditor.Columns(e.ColumnIndex).Name = "colBtnDetails" Then
                If dgvcreditor.CurrentRow.Cells(1).Value = Nothing Then
                Else
                    ' The form is shown first and then given the row's name in its txtName box.
                    CustomerAddress.Show()
                    CustomerAddress.txtName.Text = dgvcreditor.CurrentRow.Cells("colName1").Value
                End If
            End If
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub


    Private Sub ReadFileduplicate()
        Dim i As Integer
        Try
            Using stream1 As New StreamReader(Application.StartupPath & "\sundrydebitorsduplicate.rtf")
                cntng = File.ReadAllLines(Application.StartupPath & "\sundrydebitorsduplicate.rtf").Length
                For i = 0 To cntng - 1
                    stringToPrint = stream1.ReadToEnd
                Next
            End Using
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ReadFiledebtorsduplicate()
        Dim i As Integer
        Try
            Using stream1 As New StreamReader(Application.StartupPath & "\sundrycreditorsduplicate.rtf")
                cntng = File.ReadAllLines(Application.StartupPath & "\sundrycreditorsduplicate.rtf").Length
                For i = 0 To cntng - 1
                    stringToPrint = stream1.ReadToEnd
                Next
            End Using
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ReadFiledebtors()
        Dim i As Integer
        Try
            Using stream1 As New StreamReader(Application.StartupPath & "\sundrycreditors.rtf")
                cntng = File.ReadAllLines(Application.StartupPath & "\sundrycreditors.rtf").Length
                For i = 0 To cntng - 1
                    stringToPrint = stream1.ReadToEnd
                Next
            End Using
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ReadFile()
        Dim i As Integer
        Try
            Using stream1 As New StreamReader(Application.StartupPath & "\sundrydebitors.rtf")
                cntng = File.ReadAllLines(Application.StartupPath & "\sundrydebitors.rtf").Length
                For i = 0 To cntng - 1
                    stringToPrint = stream1.ReadToEnd
                Next
            End Using
        Catch ex As Exception

        End Try
    End Sub


    Function fetchnoofitemscreditors() As Integer
        Dim i As Integer = 0
        For i = 0 To dgvdebitor.Rows.Count - 2
            i = i + 1

        Next
        Return i - 1
    End Function
    Function fetchnoofitemsdebtors() As Integer
        Dim i As Integer = 0
        For i = 0 To dgvcreditor.Rows.Count - 2
            i = i + 1

        Next
        Return i - 1
    End Function

    ''' <summary>
    ''' Hides both print buttons, keeps modify off until a grid row is picked, and loads rights for
    ''' the user named in master2.lblUser; both branches of the master1 test read master2.
    ''' </summary>
    Private Sub sundrydetails_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            btnprintcreditors.Visible = False
            btnprintdebitors.Visible = False
            btnmodify.Enabled = False
            If master1.Visible = True Then
                User.SetUserRights(master2.lblUser.Text.Trim)
            Else
                User.SetUserRights(master2.lblUser.Text.Trim)
            End If
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid for the current kind on every keystroke. Unlike save and clear, the four
    ''' tests are separate Ifs, so a combo on Creditor with Trn_Type set to Rct_Debtor refreshes
    ''' both grids.
    ''' </summary>
    Private Sub txtsearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearch.TextChanged
        Try
            If cboCD.Text = "Debtor" Then
                dgvcreditor.Rows.Clear()
                txttotaldebtors.Clear()
                ' The search text gets a trailing %, so 'AB' becomes 'AB%', and sundryclass
                ' receives that as the name pattern.
                Call LoadGridbyitemcreditors()
            End If
            If cboCD.Text = "Creditor" Then
                dgvdebitor.Rows.Clear()
                txttotalcreditors.Clear()
                Call LoadGridbyitemdebtors()
            End If
            If Trn_Type = "Pmt_Creditor" Then
                dgvdebitor.Rows.Clear()
                txttotalcreditors.Clear()
                Call LoadGridbyPmtitemCreditors()
            End If
            If Trn_Type = "Rct_Debtor" Then
                dgvcreditor.Rows.Clear()
                txttotaldebtors.Clear()
                Call LoadGridbyRct_Debtors()
            End If
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Search version of loaddgvdebitors for Creditor accounts; it adds rows to a dgvdebitor that
    ''' the caller has already cleared.
    ''' </summary>
    Sub LoadGridbyitemdebtors()
        Dim DT1 As DataTable
        Dim RowA, INDX As Integer
        Dim GotT1 As Double = 0
        DT1 = New DataTable
        DT1 = sun.loaddgvbyitemfrompurchaseaccounts(txtsearch.Text & "%")
        For RowA = 0 To DT1.Rows.Count - 1
            INDX = dgvdebitor.NewRowIndex
            dgvdebitor.Rows.Add()
            dgvdebitor.Rows(INDX).Cells(1).Value = DT1.Rows(RowA).Item(0)
            dgvdebitor.Rows(INDX).Cells(2).Value = DT1.Rows(RowA).Item(1)
            dgvdebitor.Rows(INDX).Cells(3).Value = DT1.Rows(RowA).Item(2)
            If IsDBNull(DT1.Rows(RowA).Item(3)) Then
                dgvdebitor.Rows(RowA).Cells("colLimit").Value = 0
            Else
                dgvdebitor.Rows(RowA).Cells("colLimit").Value = DT1.Rows(RowA).Item(3)
            End If
        Next
        ' The total is recomputed from every grid row, so it only covers the names that match the
        ' search.
        For RowA = 0 To dgvdebitor.Rows.Count - 1
            GotT1 = GotT1 + dgvdebitor.Rows(RowA).Cells(2).Value
        Next
        txttotalcreditors.Text = GotT1
    End Sub

    ''' <summary>
    ''' Search version of loaddgvPmt_Creditors, using the Pmt_Creditor pattern query of sundryclass.
    ''' </summary>
    Sub LoadGridbyPmtitemCreditors() 'New
        Dim DT1 As DataTable
        Dim RowA, INDX As Integer
        Dim GotT1 As Double = 0
        DT1 = New DataTable
        DT1 = sun.loaddgvbyitemfromPmtCreditors(txtsearch.Text & "%")
        For RowA = 0 To DT1.Rows.Count - 1
            INDX = dgvdebitor.NewRowIndex
            dgvdebitor.Rows.Add()
            dgvdebitor.Rows(INDX).Cells(1).Value = DT1.Rows(RowA).Item(0)
            dgvdebitor.Rows(INDX).Cells(2).Value = DT1.Rows(RowA).Item(1)
            dgvdebitor.Rows(INDX).Cells(3).Value = DT1.Rows(RowA).Item(2)
            If IsDBNull(DT1.Rows(RowA).Item(3)) Then
                dgvdebitor.Rows(RowA).Cells("colLimit").Value = 0
            Else
            End If
        Next
        For RowA = 0 To dgvdebitor.Rows.Count - 1
            GotT1 = GotT1 + dgvdebitor.Rows(RowA).Cells(2).Value
        Next
        txttotalcreditors.Text = GotT1
    End Sub

    ''' <summary>
    ''' Search version of loaddgvcreditors. Unlike the Creditor search, it catches every exception
    ''' and leaves the grid with whatever rows were added before the failure.
    ''' </summary>
    Sub LoadGridbyitemcreditors()
        Dim RowA, INDX As Integer
        Dim GotT1 As Double = 0
        Try
            Dim DT1 As DataTable
            DT1 = New DataTable
            DT1 = sun.loaddgvbyitemfromsalesaccounts(txtsearch.Text & "%")
            For RowA = 0 To DT1.Rows.Count - 1
                INDX = dgvcreditor.NewRowIndex
                dgvcreditor.Rows.Add()
                dgvcreditor.Rows(INDX).Cells(1).Value = DT1.Rows(RowA).Item(0)
                dgvcreditor.Rows(INDX).Cells(2).Value = DT1.Rows(RowA).Item(1)
                dgvcreditor.Rows(INDX).Cells(3).Value = DT1.Rows(RowA).Item(2)
                dgvcreditor.Rows(INDX).Cells("colLimit1").Value = DT1.Rows(RowA).Item(3)
            Next
            For RowA = 0 To dgvcreditor.Rows.Count - 1
                GotT1 = GotT1 + dgvcreditor.Rows(RowA).Cells(2).Value
            Next
            txttotaldebtors.Text = GotT1
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Search version for Rct_Debtor rows into dgvcreditor; unlike loaddgvRct_Debtors, it also
    ''' copies the limit column.
    ''' </summary>
    Sub LoadGridbyRct_Debtors()
        Dim RowA, INDX As Integer
        Dim GotT1 As Double = 0
        Try
            Dim DT1 As DataTable
            DT1 = New DataTable
            DT1 = sun.loaddgvbyRct_Debtors(txtsearch.Text & "%")
            For RowA = 0 To DT1.Rows.Count - 1
                INDX = dgvcreditor.NewRowIndex
                dgvcreditor.Rows.Add()
                dgvcreditor.Rows(INDX).Cells(1).Value = DT1.Rows(RowA).Item(0)
                dgvcreditor.Rows(INDX).Cells(2).Value = DT1.Rows(RowA).Item(1)
                dgvcreditor.Rows(INDX).Cells(3).Value = DT1.Rows(RowA).Item(2)
                dgvcreditor.Rows(INDX).Cells("colLimit1").Value = DT1.Rows(RowA).Item(3)
            Next
            For RowA = 0 To dgvcreditor.Rows.Count - 1
                GotT1 = GotT1 + dgvcreditor.Rows(RowA).Cells(2).Value
            Next
            txttotaldebtors.Text = GotT1
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Escape on the save button goes back to the balance box, skipping the credit-limit box.
    ''' </summary>
    Private Sub bnEnter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bnEnter.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtBalance.Focus()
        End If
    End Sub


    Private Sub txtCreditLimit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCreditLimit.KeyDown
        If e.KeyCode = Keys.Enter Then
            bnEnter.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtBalance.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Copies dgvdebitor into a four-column table for the sundryreport form: name, balance, the
    ''' fixed type SundryCreditors, and the grid total repeated on every row.
    ''' </summary>
    Private Sub Btnprnt_Click(sender As System.Object, e As System.EventArgs) Handles Btnprnt.Click
        ' While the placeholder row is present the count is at least 1, so an empty list still
        ' reaches the report as a table with no rows.
        If Me.dgvdebitor.Rows.Count > 0 Then
            ' Turning off user-added rows drops the blank placeholder, so Rows.Count covers only
            ' real accounts during the copy; the setting is switched back on afterwards.
            dgvdebitor.AllowUserToAddRows = False
            Dim dt As New DataTable
            Dim i As Integer
            dt.Columns.Add("Name")
            dt.Columns.Add("Balance")
            dt.Columns.Add("Typ")
            dt.Columns.Add("Total")
            For i = 0 To dgvdebitor.Rows.Count - 1
                dt.Rows.Add()
                dt.Rows(i).Item("Name") = dgvdebitor.Rows(i).Cells("colname").Value
                dt.Rows(i).Item("Balance") = dgvdebitor.Rows(i).Cells("colbalance").Value
                dt.Rows(i).Item("Typ") = "SundryCreditors"
                ' The total is the text of txttotalcreditors, which reflects the last load or
                ' search.
                dt.Rows(i).Item("Total") = txttotalcreditors.Text.ToUpper.Trim
            Next
            sundryreport.Subsundrycredit(dt)
            sundryreport.Show()
            dgvdebitor.AllowUserToAddRows = True
        End If

    End Sub

    ''' <summary>
    ''' Does the same as Btnprnt_Click for dgvcreditor, with the type SundryDebtors and the total
    ''' from txttotaldebtors, and passes the table to the same Subsundrycredit method.
    ''' </summary>
    Private Sub Btnprnt1_Click(sender As System.Object, e As System.EventArgs) Handles Btnprnt1.Click
        If Me.dgvcreditor.Rows.Count > 0 Then
            dgvcreditor.AllowUserToAddRows = False
            Dim dt As New DataTable
            Dim i As Integer
            dt.Columns.Add("Name")
            dt.Columns.Add("Balance")
            dt.Columns.Add("Typ")
            dt.Columns.Add("Total")
            For i = 0 To dgvcreditor.Rows.Count - 1
                dt.Rows.Add()
                dt.Rows(i).Item("Name") = dgvcreditor.Rows(i).Cells("colName1").Value
                dt.Rows(i).Item("Balance") = dgvcreditor.Rows(i).Cells("colBalance1").Value
                dt.Rows(i).Item("Typ") = "SundryDebtors"
                dt.Rows(i).Item("Total") = txttotaldebtors.Text.ToUpper.Trim
            Next
            sundryreport.Subsundrycredit(dt)
            sundryreport.Show()
            dgvcreditor.AllowUserToAddRows = True
        End If
    End Sub


End Class
