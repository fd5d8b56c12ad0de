' Keeps sundry creditor and debtor accounts on a Windows Forms screen. It checks the name, balance
' and credit limit input, writes a ledger row to purchaseaccounts or salesaccounts, then writes a
' matching sundry_details row, and refreshes two grids that show running balance totals. The
' branch that runs is chosen first by the cboCD text ("Creditor" or "Debtor") and then by the
' public Trn_Type field ("Pmt_Creditor" or "Rct_Debtor"). Grid rows hold the full name in column
' 1, the balance in column 2 and a serial number in column 3. Selecting a row splits the name back
' into two text boxes and puts the serial number in lblno, which btnmodify later uses for the
' update. The database handlers react to a SqlException by closing the form and showing login.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices
Public Class sundrydetails

    ''' <summary>
    ''' stringToPrint and cntng are filled only by the ReadFile methods below: the text of an rtf
    ''' report file and its line count.
    ''' </summary>
    Private printDocument1 As New PrintDocument
    Dim stringToPrint As String
    Dim cntng As Integer
    ''' <summary>
    ''' sun and con are used as shared helpers by every handler below; con.sqlcon is opened only
    ''' when its State is Closed and is closed again after each query.
    ''' </summary>
    Dim sun As New sundryclass
    Dim con As New connectionclass
    Public rptpath As String
    Public dt As New DataTable
    Public dt1 As New DataTable
    Public dt2 As New DataTable
    Public dt3 As New DataTable
    ''' <summary>
    ''' Set from outside this class. It is compared only with "Pmt_Creditor" and "Rct_Debtor", and
    ''' those checks are reached only when cboCD shows neither "Creditor" nor "Debtor".
    ''' </summary>
    Public Trn_Type As String

    ''' <summary>
    ''' Rights are loaded in sundrydetails_Load. Until then Right_To_Add_Mst and Right_To_Mod_Mst
    ''' hold whatever clsUserRights starts with.
    ''' </summary>
    Dim User As New clsUserRights

    ''' <summary>
    ''' The keyboard chain runs forward on Enter, txtname → txtname1 → txtBalance → txtCreditLimit →
    ''' bnEnter. Escape steps back one box.
    ''' </summary>
    Private Sub cbodistributer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtname.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtname1.Focus()
        End If
    End Sub
    Private Sub txtBalance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBalance.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCreditLimit.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtname1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Adds an account. The first failed check shows a message, clears the bad box and stops;
    ''' nothing is written. If all checks pass, the branch for the current mode composes the stored
    ''' name as txtname in upper case, plus "-" and txtname1 in upper case when txtname1 is not
    ''' blank. For example "abc" and "north" become "ABC-NORTH". A ledger row is inserted first, and
    ''' the sundry_details row is inserted only if the ledger insert returns 1.
    ''' </summary>
    Private Sub bnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnEnter.Click
        If Not User.Right_To_Add_Mst Then
            MsgBox("You Have No Right To Add Master", MsgBoxStyle.Critical)
            Return
        End If
        Try

            If txtname.Text = "" Then
                MsgBox("Please enter name", MsgBoxStyle.Information, "Name")
                txtname.Focus()
            ElseIf txtBalance.Text = "" Or Not IsNumeric(txtBalance.Text) Then
                MsgBox("Please enter balance", MsgBoxStyle.Information, "Balance")
                txtBalance.Clear()
                txtBalance.Focus()
            ElseIf txtCreditLimit.Text = "" Or Not IsNumeric(txtCreditLimit.Text) Then
                MsgBox("Please enter creditlimit", MsgBoxStyle.Information, "limit")
                txtCreditLimit.Clear()
                txtCreditLimit.Focus()
            ElseIf Val(txtCreditLimit.Text) < 0 Then
                MsgBox("Please enter creditlimit Greater than zero", MsgBoxStyle.Information, "limit")
                txtCreditLimit.Clear()
                txtCreditLimit.Focus()
            Else
                Dim alr, alr1 As String
                Dim i, res As Integer
                ' cboCD is tested before Trn_Type. While the combo shows Creditor or Debtor,
                ' Trn_Type has no effect on which branch runs.
                If cboCD.Text = "Creditor" Then
                    ' The Creditor insert always stores a credit limit of 0, because
                    ' Val(txtCreditLimit.Text) on the following lines reads this forced value.
                    txtCreditLimit.Text = 0
                    ' The duplicate check in the Creditor and Debtor branches passes only the
                    ' txtname part, not the composed name, so "ABC-NORTH" and "ABC-SOUTH" are
                    ' checked as the same "ABC". The result is matched against the exact message
                    ' text returned.
                    alr = sun.Checksundrydetails(txtname.Text.Trim.ToUpper, "Creditor")
                    If alr = "An account with the name already exists!,Please enter another one" Then
                        MsgBox("An account with the name already exists!,Please enter another one", MsgBoxStyle.Information, "Already Entered")
                        txtname.Clear()
                        txtBalance.Clear()
                        txtname.Focus()
                        txtname1.Clear()
                        Exit Sub
                    End If
                    ' The two inserts are separate calls with no transaction here. A ledger row
                    ' written by this call stays in place if insertsundrydetails1 does not then
                    ' return 1.
                    i = sun.insertpurchaseaccounts(txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), Val(txtBalance.Text.Trim), 0)
                    If i = 1 Then
                        res = sun.insertsundrydetails1("", txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), Val(txtBalance.Text.Trim), "Creditor", Val(txtCreditLimit.Text))
                        If res = 1 Then
                            MsgBox("Account details entered successfully to the database", MsgBoxStyle.Information, "Entered")
                            txtname.Clear()
                            txtBalance.Clear()
                            txtCreditLimit.Clear()
                            ' btnclear_Click reloads the grid for the current mode, so the new
                            ' account shows up at once.
                            btnclear_Click(sender, e)
                            txtname.Focus()
                        End If
                    End If
                ElseIf cboCD.Text = "Debtor" Then
                    ' Unlike the Creditor branch, the Debtor branch keeps the typed credit limit
                    ' and passes it to insertsundrydetails1.
                    alr = sun.Checksundrydetails(txtname.Text.Trim.ToUpper, "Debtor")
                    If alr = "An account with the name already exists!,Please enter another one" Then
                        MsgBox("An account with the name already exists!,Please enter another one", MsgBoxStyle.Information, "Already Entered")
                        txtname.Clear()
                        txtBalance.Clear()
                        txtname.Focus()
                        txtname1.Clear()
                        Exit Sub
                    End If
                    i = sun.insertsalesaccounts(txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), Val(txtBalance.Text.Trim), 0)
                    If i = 1 Then
                        res = sun.insertsundrydetails1("", txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), Val(txtBalance.Text.Trim), "Debtor", Val(txtCreditLimit.Text))
                        If res = 1 Then
                            MsgBox("Account details entered successfully to the database", MsgBoxStyle.Information, "Entered")
                            txtname.Clear()
                            txtBalance.Clear()
                            btnclear_Click(sender, e)
                            txtname.Focus()
                        End If
                    End If
                ElseIf Trn_Type = "Pmt_Creditor" Then
                    alr = sun.Checksundrydetails(txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), "Pmt_Creditor")
                    alr1 = sun.Checksundrydetails(txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), "Rct_Debtor")
                    If alr = "An account with the name already exists!,Please enter another one" Then
                        MsgBox("An account with the name already exists!,Please enter another one", MsgBoxStyle.Information, "Already Entered")
                        txtname.Clear()
                        txtBalance.Clear()
                        txtname.Focus()
                        txtname1.Clear()
                        Exit Sub
                    End If
                    ' This second duplicate path leaves txtname1 as typed, unlike the first.
                    If alr1 = "An account with the name already exists!,Please enter another one" Then
                        MsgBox("An account with the name already exists!,Please enter another one", MsgBoxStyle.Information, "Already Entered")
                        txtname.Clear()
                        txtBalance.Clear()
                        txtname.Focus()
                        Exit Sub
                    End If
                    ' This calls the form's own insertpurchaseaccounts, not sun's. The typ
                    ' argument is 1, because Trn_Type is not empty inside this branch.
                    i = insertpurchaseaccounts(txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), Val(txtBalance.Text.Trim), IIf(Trn_Type <> "", 1, 0))
                    If i = 1 Then
                        res = sun.insertsundrydetails1("", txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), Val(txtBalance.Text.Trim), "Pmt_Creditor", Val(txtCreditLimit.Text))
                        If res = 1 Then
                            MsgBox("Account details entered successfully to the database", MsgBoxStyle.Information, "Entered")
                            txtname.Clear()
                            txtBalance.Clear()
                            btnclear_Click(sender, e)
                            txtname.Focus()
                        End If
                    End If
                ElseIf Trn_Type = "Rct_Debtor" Then
                    ' This mirrors the Pmt_Creditor branch with the two types swapped. It writes
                    ' to salesaccounts through the form's insertsalesaccounts with typ 1.
                    alr = sun.Checksundrydetails(txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), "Rct_Debtor")
                    alr1 = sun.Checksundrydetails(txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), "Pmt_Creditor")
                    If alr = "An account with the name already exists!,Please enter another one" Then
                        MsgBox("An account with the name already exists!,Please enter another one", MsgBoxStyle.Information, "Already Entered")
                        txtname.Clear()
                        txtBalance.Clear()
                        txtname.Focus()
                        txtname1.Clear()
                        Exit Sub
                    End If
                    If alr1 = "An account with the name already exists!,Please enter another one" Then
                        MsgBox("An account with the name already exists!,Please enter another one", MsgBoxStyle.Information, "Already Entered")
                        txtname.Clear()
                        txtBalance.Clear()
                        txtname.Focus()
                        Exit Sub
                    End If
                    i = insertsalesaccounts(txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), Val(txtBalance.Text.Trim), IIf(Trn_Type <> "", 1, 0))
                    If i = 1 Then
                        res = sun.insertsundrydetails1("", txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), Val(txtBalance.Text.Trim), "Rct_Debtor", Val(txtCreditLimit.Text))
                        If res = 1 Then
                            MsgBox("Account details entered successfully to the database", MsgBoxStyle.Information, "Entered")
                            txtname.Clear()
                            txtBalance.Clear()
                            btnclear_Click(sender, e)
                            txtname.Focus()
                        End If
                    End If
                End If
            End If
            Dim col As New AutoCompleteStringCollection
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Fills txtname's suggestion list. Pmt_Creditor mode uses purchaseaccounts (argument 0); every
    ''' other value of Trn_Type, including empty, uses salesaccounts (argument 1).
    ''' </summary>
    Public Sub autocompletegroup()
        Dim acsc As New AutoCompleteStringCollection
        If Trn_Type = "Pmt_Creditor" Then
            acsc = autocompletegroup(0)
        Else
            acsc = autocompletegroup(1)
        End If
        txtname.AutoCompleteCustomSource = acsc
        txtname.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtname.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    ''' <summary>
    ''' Returns the distinct ledger values with status 0 from the chosen table. Any typ other than 1
    ''' selects purchaseaccounts.
    ''' </summary>
    Public Function autocompletegroup(ByVal typ As Integer) As AutoCompleteStringCollection
        Dim acsc As New AutoCompleteStringCollection
        Dim str As String
        Dim com As SqlCommand
        Dim dr As SqlDataReader

        If typ = 1 Then
            str = "select distinct(ledger) from salesaccounts where status=0"
        Else
            str = "select distinct(ledger) from purchaseaccounts where status=0"
        End If
        com = New SqlCommand(str, con.sqlcon())
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = com.ExecuteReader
        Do While dr.Read
            ' Null ledger values are skipped so that only real text goes into the suggestion list.
            If dr(0) Is DBNull.Value Then
            Else
                acsc.Add(dr(0))
            End If
        Loop
        dr.Close()
        con.sqlcon.Close()
        Return acsc
    End Function
    ''' <summary>
    ''' Undoes the effect of selecting a grid row: the name boxes are enabled again and emptied. It
    ''' then reloads the grid for the current mode, using the same cboCD-before-Trn_Type order as
    ''' the save handlers.
    ''' </summary>
    Private Sub btnclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclear.Click
        txtname.Enabled = True
        txtname1.Enabled = True

        txtname.Clear()
        txtBalance.Clear()
        If cboCD.Text = "Creditor" Then
            ' In Creditor mode the purchase-side rows are loaded into dgvdebitor, and in Debtor
            ' mode the sales-side rows go into dgvcreditor. The grid names are crossed with the
            ' modes.
            loaddgvdebitors()
        ElseIf cboCD.Text = "Debtor" Then
            loaddgvcreditors()
        ElseIf Trn_Type = "Pmt_Creditor" Then
            loaddgvPmt_Creditors()
        ElseIf Trn_Type = "Rct_Debtor" Then
            loaddgvRct_Debtors()
        End If

        txtname.Focus()
        txtname1.Clear()
    End Sub
    ''' <summary>
    ''' Rebuilds dgvdebitor from sun.loaddgvfrompurchaseaccounts. Table columns 0 to 3 map to grid
    ''' cells 1, 2 and 3 and to colLimit. A null limit is shown as 0.
    ''' </summary>
    Public Sub loaddgvdebitors()
        Dim dt As New DataTable
        dgvdebitor.Rows.Clear()
        Dim i As Integer
        Dim rownew As Integer
        Dim totcreditor As Double = 0
        dt = sun.loaddgvfrompurchaseaccounts()
        For i = 0 To dt.Rows.Count - 1
            ' NewRowIndex is read before Add because Add places the row at the index the
            ' placeholder row held, so rownew points at the row just added.
            rownew = dgvdebitor.NewRowIndex

            dgvdebitor.Rows.Add()
            dgvdebitor.Rows(rownew).Cells(1).Value = dt.Rows(i)(0)
            dgvdebitor.Rows(rownew).Cells(2).Value = dt.Rows(i)(1)
            dgvdebitor.Rows(rownew).Cells(3).Value = dt.Rows(i)(2)
            If IsDBNull((dt.Rows(i)(3))) Then
                dgvdebitor.Rows(rownew).Cells("colLimit").Value = 0
            Else
                dgvdebitor.Rows(rownew).Cells("colLimit").Value = dt.Rows(i)(3)
            End If
        Next
        ' The total is added up from the grid cells, not from the table, so it matches what is on
        ' screen. For example, balances 100.5 and 200 give 300.5.
        For i = 0 To dgvdebitor.Rows.Count - 1
            totcreditor = totcreditor + dgvdebitor.Rows(i).Cells(2).Value
        Next
        txttotalcreditors.Text = totcreditor
    End Sub
    ''' <summary>
    ''' Same layout as loaddgvdebitors, fed from salesaccounts. Here the limit goes into colLimit1
    ''' with no null check, so a null limit is written to the cell as it is.
    ''' </summary>
    Public Sub loaddgvcreditors()
        Dim dt As New DataTable
        dgvcreditor.Rows.Clear()
        Dim i As Integer
        Dim rownew As Integer
        Dim totdebtors As Double = 0
        dt = sun.loaddgvfromsalesaccounts()
        For i = 0 To dt.Rows.Count - 1
            rownew = dgvcreditor.NewRowIndex

            dgvcreditor.Rows.Add()
            dgvcreditor.Rows(rownew).Cells(1).Value = dt.Rows(i)(0)
            dgvcreditor.Rows(rownew).Cells(2).Value = dt.Rows(i)(1)
            dgvcreditor.Rows(rownew).Cells(3).Value = dt.Rows(i)(2)
            dgvcreditor.Rows(rownew).Cells("colLimit1").Value = dt.Rows(i)(3)
        Next
        For i = 0 To dgvcreditor.Rows.Count - 1
            totdebtors = totdebtors + dgvcreditor.Rows(i).Cells(2).Value
        Next
        txttotaldebtors.Text = totdebtors
    End Sub
    ''' <summary>
    ''' Lists Pmt_Creditor rows with status 0 and a non-zero balance, sorted by name. The type is
    ''' passed as a parameter, not pasted into the SQL.
    ''' </summary>
    Public Function loadPmt_Creditors() As DataTable
        Dim str As String
        Dim dt As New DataTable
        Dim com As SqlDataAdapter
        str = "select name,bal,slno,creditlimit from sundry_details where status=0 and  bal<>0 and type=@type order by name asc"
        com = New SqlDataAdapter(str, con.sqlcon)
        com.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Pmt_Creditor"
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        com.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Fills dgvdebitor from loadPmt_Creditors. Only name, balance and serial number are copied;
    ''' the limit column is not set.
    ''' </summary>
    Public Sub loaddgvPmt_Creditors()
        Dim dt As New DataTable
        dgvdebitor.Rows.Clear()
        Dim i As Integer
        Dim rownew As Integer
        Dim totcreditor As Double = 0
        dt = loadPmt_Creditors()
        For i = 0 To dt.Rows.Count - 1
            rownew = dgvdebitor.NewRowIndex

            dgvdebitor.Rows.Add()
            dgvdebitor.Rows(rownew).Cells(1).Value = dt.Rows(i)(0)
            dgvdebitor.Rows(rownew).Cells(2).Value = dt.Rows(i)(1)
            dgvdebitor.Rows(rownew).Cells(3).Value = dt.Rows(i)(2)
        Next
        For i = 0 To dgvdebitor.Rows.Count - 1
            totcreditor = totcreditor + dgvdebitor.Rows(i).Cells(2).Value
        Next
        txttotalcreditors.Text = totcreditor
    End Sub
    ''' <summary>
    ''' Unlike loadPmt_Creditors, this query has no bal&lt;&gt;0 filter, so Rct_Debtor rows with a
    ''' zero balance are listed too.
    ''' </summary>
    Public Function loadRct_Debtors() As DataTable
        Dim str As String
        Dim dt As New DataTable
        Dim com As SqlDataAdapter
        str = "select name,bal,slno,creditlimit from sundry_details where status=0 and type=@type order by name asc"
        com = New SqlDataAdapter(str, con.sqlcon)
        com.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Rct_Debtor"
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        com.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Fills dgvcreditor from loadRct_Debtors and puts the balance total in txttotaldebtors.
    ''' </summary>
    Public Sub loaddgvRct_Debtors()
        Dim dt As New DataTable
        dgvcreditor.Rows.Clear()
        Dim i As Integer
        Dim rownew As Integer
        Dim totdebtor As Double = 0
        dt = loadRct_Debtors()
        For i = 0 To dt.Rows.Count - 1
            rownew = dgvcreditor.NewRowIndex

            dgvcreditor.Rows.Add()
            dgvcreditor.Rows(rownew).Cells(1).Value = dt.Rows(i)(0)
            dgvcreditor.Rows(rownew).Cells(2).Value = dt.Rows(i)(1)
            dgvcreditor.Rows(rownew).Cells(3).Value = dt.Rows(i)(2)
        Next
        For i = 0 To dgvcreditor.Rows.Count - 1
            totdebtor = totdebtor + dgvcreditor.Rows(i).Cells(2).Value
        Next
        txttotaldebtors.Text = totdebtor
    End Sub
    ''' <summary>
    ''' Updates the selected account. The checks are the same as for adding. The ledger row is found
    ''' by the composed name, and sundry_details by the serial number in lblno. lblno is filled only
    ''' by clicking a select cell, which is also the only place btnmodify is enabled.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        If Not User.Right_To_Mod_Mst Then
            MsgBox("You Have No Right To Modify Master", MsgBoxStyle.Critical)
            Return
        End If
        Try
            If txtname.Text = "" Then
                MsgBox("Please enter name", MsgBoxStyle.Information, "Name")
                txtname.Focus()
            ElseIf txtBalance.Text = "" Or Not IsNumeric(txtBalance.Text) Then
                MsgBox("Please enter balance", MsgBoxStyle.Information, "Balance")
                txtBalance.Clear()
                txtBalance.Focus()
            ElseIf txtCreditLimit.Text = "" Or Not IsNumeric(txtCreditLimit.Text) Then
                MsgBox("Please enter creditlimit", MsgBoxStyle.Information, "limit")
                txtCreditLimit.Clear()
                txtCreditLimit.Focus()
            ElseIf Val(txtCreditLimit.Text) < 0 Then
                MsgBox("Please enter creditlimit Greater than zero", MsgBoxStyle.Information, "limit")
                txtCreditLimit.Clear()
                txtCreditLimit.Focus()
            Else
                Dim i, res As Integer
                ' When modifying, the Creditor branch keeps the typed limit, while the Debtor,
                ' Pmt_Creditor and Rct_Debtor branches force it to 0. This is the reverse of the
                ' insert path, where only Creditor forced 0.
                If cboCD.Text = "Creditor" Then
                    i = sun.modifypurchaseaccounts(txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), Val(txtBalance.Text.Trim))
                    If i = 1 Then
                        res = sun.modify(lblno.Text.Trim, Val(txtBalance.Text.Trim), "Creditor", Val(txtCreditLimit.Text))

                        If res = 1 Then
                            MsgBox("Account details modified successfully to the database", MsgBoxStyle.Information, "Modified")
                            txtname.Clear()
                            txtBalance.Clear()
                            btnclear_Click(sender, e)
                            txtname.Focus()
                        End If
                    End If
                ElseIf cboCD.Text = "Debtor" Then
                    txtCreditLimit.Text = 0
                    i = sun.modifysalesaccounts(txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), Val(txtBalance.Text.Trim))
                    If i = 1 Then
                        ' This passes the text "0" from the box, not a number produced by Val.
                        res = sun.modify(lblno.Text.Trim, Val(txtBalance.Text.Trim), "Debtor", txtCreditLimit.Text.Trim)

                        If res = 1 Then
                            MsgBox("Account details modified successfully to the database", MsgBoxStyle.Information, "Modified")
                            txtname.Clear()
                            txtBalance.Clear()
                            btnclear_Click(sender, e)
                            txtname.Focus()
                            txtCreditLimit.Clear()
                        End If
                    End If
                ElseIf Trn_Type = "Pmt_Creditor" Then
                    txtCreditLimit.Text = 0
                    i = sun.modifyPmt_Creditor(txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), Val(txtBalance.Text.Trim))
                    If i = 1 Then
                        res = sun.modify(lblno.Text.Trim, Val(txtBalance.Text.Trim), "Pmt_Creditor", txtCreditLimit.Text.Trim)
                        If res = 1 Then
                            MsgBox("Account details modified successfully to the database", MsgBoxStyle.Information, "Modified")
                            txtname.Clear()
                            txtBalance.Clear()
                            btnclear_Click(sender, e)
                            txtname.Focus()
                            txtCreditLimit.Clear()
                        End If
                    End If
                ElseIf Trn_Type = "Rct_Debtor" Then
                    txtCreditLimit.Text = 0
                    i = sun.modifyRct_Debtor(txtname.Text.Trim.ToUpper & IIf(txtname1.Text = "", "", "-" & txtname1.Text.Trim.ToUpper), Val(txtBalance.Text.Trim))
                    If i = 1 Then
                        res = sun.modify(lblno.Text.Trim, Val(txtBalance.Text.Trim), "Rct_Debtor", txtCreditLimit.Text.Trim)
                        If res = 1 Then
                            MsgBox("Account details modified successfully to the database", MsgBoxStyle.Information, "Modified")
                            txtname.Clear()
                            txtBalance.Clear()
                            btnclear_Click(sender, e)
                            txtname.Focus()
                            txtCreditLimit.Clear()
                        End If
                    End If
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Handles the select and set-limit cells of the purchase-side grid. An empty name cell, such
    ''' as the placeholder row, ends the handler.
    ''' </summary>
    Private Sub dgvdebitor_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvdebitor.CellContentClick
        Try
            If dgvdebitor.Columns(e.ColumnIndex).Name = "colselect" Then
                If dgvdebitor.CurrentRow.Cells(1).Value = Nothing Then Exit Sub
                Dim str As String = sun.fetchsstatuspurchaseaccounts(dgvdebitor.CurrentRow.Cells(1).Value)
                ' If the status lookup returns "False", editing is blocked for that account, and
                ' btnmodify stays disabled until another row passes.
                If str = "False" Then
                    btnmodify.Enabled = False
                    MsgBox("Cannot modify")
                Else
                    btnmodify.Enabled = True

                    ' Splits on "-" to recover the two name boxes. "ABC-NORTH" gives "ABC" and
                    ' "NORTH". "ABC" alone has no second part, so the caught IndexOutOfRange sets
                    ' it to "". "A-B-C" fills the boxes with "A" and "B" only.
                    Dim strinnames() As String = Split(dgvdebitor.CurrentRow.Cells(1).Value, "-")
                    Dim itemname As String = strinnames(0)
                    Dim itemname1 As String
                    Try
                        itemname1 = strinnames(1)
                    Catch ex As Exception

                        itemname1 = ""
                    End Try

                    txtname.Text = itemname
                    txtname1.Text = itemname1
                    ' The name boxes are locked so a modify cannot rename the account;
                    ' btnclear_Click unlocks them.
                    txtname.Enabled = False
                    txtname1.Enabled = False

                    ' The balance is shown rounded to two places, so 1234.567 becomes 1234.57.
                    ' txtCreditLimit is not filled from this grid.
                    txtBalance.Text = Math.Round(dgvdebitor.CurrentRow.Cells(2).Value, 2)


                    lblno.Text = dgvdebitor.CurrentRow.Cells(3).Value
                End If

            End If
            If dgvdebitor.Columns(e.ColumnIndex).Name = "colbtnSetlimit" Then
                If dgvdebitor.CurrentRow.Cells(1).Value = Nothing Then Exit Sub
                ' If InputBox is cancelled it returns an empty string, which fails IsNumeric and
                ' shows the warning.
                Dim entry As String = InputBox("Enter the credit limit of the Dealer " & dgvdebitor.CurrentRow.Cells("colname").Value, "Enter limit")
                If Not IsNumeric(entry) Then
                    MsgBox("Please Enter Valid input try again", MsgBoxStyle.Exclamation, "Enter Numeric Value")
                Else
                    If entry < 0 Then
                        MsgBox("Please Enter Valid input try again", MsgBoxStyle.Exclamation, "Enter Numeric Value")
                    Else
                        ' The limit is saved at once using the grid's serial number and balance.
                        ' The grid is not reloaded, so the shown limit stays old until the next
                        ' refresh.
                        Dim res As Integer = sun.modify(dgvdebitor.CurrentRow.Cells("colslno").Value, dgvdebitor.CurrentRow.Cells("colbalance").Value, "Creditor", Convert.ToDouble(entry))
                        If res > 0 Then MsgBox("Credit limit updated successfully", MsgBoxStyle.Information, "Success")

                    End If
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()

        End Try
    End Sub
    ''' <summary>
    ''' Handles the sales-side grid in the same way. Selecting a row here also copies the rounded
    ''' credit limit from colLimit1.
    ''' </summary>
    Private Sub dgvcreditor_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvcreditor.CellContentClick
        Try
            If dgvcreditor.Columns(e.ColumnIndex).Name = "colselect1" Then

                If dgvcreditor.CurrentRow.Cells(1).Value = Nothing Then Exit Sub
                Dim str As String = sun.fetchsstatussalesaccounts(dgvcreditor.CurrentRow.Cells(1).Value)
                If str = "False" Then
                    btnmodify.Enabled = False
                    MsgBox("Cannot modify")
                Else
                    btnmodify.Enabled = True

                    Dim strinnames() As String = Split(dgvcreditor.CurrentRow.Cells(1).Value, "-")
                    Dim itemname As String = strinnames(0)
                    Dim itemname1 As String
                    Try
                        itemname1 = strinnames(1)
                    Catch ex As Exception

                        itemname1 = ""
                    End Try
                    txtname.Text = itemname
                    txtname1.Text = itemname1
                    txtname.Enabled = False
                    txtname1.Enabled = False

                    txtBalance.Text = Math.Round(dgvcreditor.CurrentRow.Cells(2).Value, 2)
                    ' Math.Round is given a null colLimit1 value here when the loaded limit was
                    ' null.
                    txtCreditLimit.Text = Math.Round(dgvcreditor.CurrentRow.Cells("colLimit1").Value, 2)
                    lblno.Text = dgvcreditor.CurrentRow.Cells(3).Value
                End If

            End If
            If dgvcreditor.Columns(e.ColumnIndex).Name = "colbtnSetlimit1" Then

                If dgvcreditor.CurrentRow.Cells(1).Value = Nothing Then Exit Sub
                Dim entry As String = InputBox("Enter the credit limit of the customer " & dgvcreditor.CurrentRow.Cells("colName1").Value, "Enter limit")
                If Not IsNumeric(entry) Then
                    MsgBox("Please Enter Valid input try again", MsgBoxStyle.Information, "Enter Numeric Value")
                Else
                    If entry < 0 Then
                        MsgBox("Please Enter Valid input try again", MsgBoxStyle.Information, "Enter Numeric Value")
                    Else
                        Dim res As Integer = sun.modify(dgvcreditor.CurrentRow.Cells("colslno1").Value, dgvcreditor.CurrentRow.Cells("colBalance1").Value, "Debtor", Convert.ToDouble(entry))
                        If res > 0 Then MsgBox("Debit limit updated successfully", MsgBoxStyle.Information, "Success")
                    End If
                End If
            End If
            ' Opens the CustomerAddress default form instance and passes it the customer name from
            ' the selected row.
            If dgvcreditor.Columns(e.ColumnIndex).Name = "colBtnDetails" Then
                If dgvcreditor.CurrentRow.Cells(1).Value = Nothing Then Exit Sub
                CustomerAddress.Show()
                CustomerAddress.txtName.Text = dgvcreditor.CurrentRow.Cells("colName1").Value
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Reads sundrydebitorsduplicate.rtf from the startup folder into stringToPrint and stores its
    ''' line count in cntng. Any error, such as a missing file, is swallowed.
    ''' </summary>
    Private Sub ReadFileduplicate()
        Try
            Using reader As StreamReader = New StreamReader(Application.StartupPath & "\sundrydebitorsduplicate.rtf")
                cntng = IO.File.ReadAllLines(Application.StartupPath + "\sundrydebitorsduplicate.rtf").Length

                For i As Integer = 0 To cntng - 1
                    stringToPrint = reader.ReadToEnd()
                Next
            End Using
        Catch e As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as ReadFileduplicate, for sundrycreditorsduplicate.rtf.
    ''' </summary>
    Private Sub ReadFiledebtorsduplicate()
        Try
            Using reader As StreamReader = New StreamReader(Application.StartupPath & "\sundrycreditorsduplicate.rtf")
                cntng = IO.File.ReadAllLines(Application.StartupPath + "\sundrycreditorsduplicate.rtf").Length

                For i As Integer = 0 To cntng - 1
                    stringToPrint = reader.ReadToEnd()
                Next
            End Using
        Catch e As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as ReadFileduplicate, for sundrycreditors.rtf.
    ''' </summary>
    Private Sub ReadFiledebtors()
        Try
            Using reader As StreamReader = New StreamReader(Application.StartupPath & "\sundrycreditors.rtf")
                cntng = IO.File.ReadAllLines(Application.StartupPath + "\sundrycreditors.rtf").Length

                For i As Integer = 0 To cntng - 1
                    stringToPrint = reader.ReadToEnd()
                Next
            End Using
        Catch e As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as ReadFileduplicate, for sundrydebitors.rtf.
    ''' </summary>
    Private Sub ReadFile()
        Try
            Using reader As StreamReader = New StreamReader(Application.StartupPath & "\sundrydebitors.rtf")
                cntng = IO.File.ReadAllLines(Application.StartupPath + "\sundrydebitors.rtf").Length

                For i As Integer = 0 To cntng - 1
                    stringToPrint = reader.ReadToEnd()
                Next
            End Using
        Catch e As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The loop variable is advanced both by the body and by Next. With Rows.Count 5, the bound is
    ''' 3: i runs 0, 1, 2, 3 and leaves the loop at 4, so 3 is returned. With only the placeholder
    ''' row (Count 1), the loop is skipped and -1 is returned.
    ''' </summary>
    Public Function fetchnoofitemscreditors() As Integer
        Dim i As Integer = 0
        For i = 0 To dgvdebitor.Rows.Count - 2
            i += 1
        Next

        Return i - 1
    End Function
    ''' <summary>
    ''' Same counting as fetchnoofitemscreditors, applied to dgvcreditor.
    ''' </summary>
    Public Function fetchnoofitemsdebtors() As Integer
        Dim i As Integer = 0
        For i = 0 To dgvcreditor.Rows.Count - 2
            i += 1
        Next

        Return i - 1
    End Function

    ''' <summary>
    ''' The suggestion list is built first, because autocompletegroup reads Trn_Type. btnmodify
    ''' starts disabled until a grid row is selected. Rights come from master1 when it is visible,
    ''' otherwise from master2.
    ''' </summary>
    Private Sub sundrydetails_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try
            autocompletegroup()

            btnprintcreditors.Visible = False
            btnprintdebitors.Visible = False
            btnmodify.Enabled = False
            If master1.Visible = True Then
                User.SetUserRights(master1.lblUser.Text.Trim)
            Else
                User.SetUserRights(master2.lblUser.Text.Trim)
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub


    ''' <summary>
    ''' On every keystroke the grid for the current mode is cleared, then refilled with the matching
    ''' rows. Each If clears before it loads, so if a second condition also matches, its rows
    ''' replace the first set instead of being added to it.
    ''' </summary>
    Private Sub txtsearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsearch.TextChanged
        Try
            If cboCD.Text = "Debtor" Then
                dgvcreditor.Rows.Clear()
                txttotaldebtors.Clear()
                LoadGridbyitemcreditors()

            End If
            If cboCD.Text = "Creditor" Then
                dgvdebitor.Rows.Clear()
                txttotalcreditors.Clear()
                LoadGridbyitemdebtors()
            End If
            If Trn_Type = "Pmt_Creditor" Then
                dgvdebitor.Rows.Clear()
                txttotalcreditors.Clear()
                LoadGridbyPmtitemCreditors()
            End If
            If Trn_Type = "Rct_Debtor" Then
                dgvcreditor.Rows.Clear()
                txttotaldebtors.Clear()
                LoadGridbyRct_Debtors()
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Searches by prefix: txtsearch "AB" is sent as "AB%". The grid has just been cleared by the
    ''' caller, so Rows(i) here is the same row as rownew.
    ''' </summary>
    Public Sub LoadGridbyitemdebtors()
        Dim ds As DataTable
        Dim i As Integer
        Dim rownew As Integer
        Dim totcreditor As Double = 0
        ds = New DataTable
        ds = sun.loaddgvbyitemfrompurchaseaccounts(txtsearch.Text & "%")
        For i = 0 To ds.Rows.Count - 1
            rownew = dgvdebitor.NewRowIndex

            dgvdebitor.Rows.Add()

            dgvdebitor.Rows(rownew).Cells(1).Value = ds.Rows(i)(0)
            dgvdebitor.Rows(rownew).Cells(2).Value = ds.Rows(i)(1)
            dgvdebitor.Rows(rownew).Cells(3).Value = ds.Rows(i)(2)

            If IsDBNull((ds.Rows(i)(3))) Then
                dgvdebitor.Rows(i).Cells("colLimit").Value = 0
            Else
                dgvdebitor.Rows(i).Cells("colLimit").Value = ds.Rows(i)(3)
            End If

        Next
        For i = 0 To dgvdebitor.Rows.Count - 1
            totcreditor = totcreditor + dgvdebitor.Rows(i).Cells(2).Value
        Next
        txttotalcreditors.Text = totcreditor
    End Sub
    ''' <summary>
    ''' The Pmt_Creditor search sets colLimit to 0 only when the limit is null. A non-null limit
    ''' leaves the cell empty.
    ''' </summary>
    Public Sub LoadGridbyPmtitemCreditors()
        Dim ds As DataTable
        Dim i As Integer
        Dim rownew As Integer
        Dim totcreditor As Double = 0
        ds = New DataTable
        ds = sun.loaddgvbyitemfromPmtCreditors(txtsearch.Text & "%")
        For i = 0 To ds.Rows.Count - 1
            rownew = dgvdebitor.NewRowIndex

            dgvdebitor.Rows.Add()

            dgvdebitor.Rows(rownew).Cells(1).Value = ds.Rows(i)(0)
            dgvdebitor.Rows(rownew).Cells(2).Value = ds.Rows(i)(1)
            dgvdebitor.Rows(rownew).Cells(3).Value = ds.Rows(i)(2)

            If IsDBNull((ds.Rows(i)(3))) Then
                dgvdebitor.Rows(i).Cells("colLimit").Value = 0
            Else

            End If

        Next
        For i = 0 To dgvdebitor.Rows.Count - 1
            totcreditor = totcreditor + dgvdebitor.Rows(i).Cells(2).Value
        Next
        txttotalcreditors.Text = totcreditor
    End Sub
    ''' <summary>
    ''' Everything here is inside a catch-all, so a failed query leaves the grid and total empty
    ''' with no message. The creditor-side searches instead let a SqlException reach
    ''' txtsearch_TextChanged.
    ''' </summary>
    Public Sub LoadGridbyitemcreditors()
        Try
            Dim i As Integer
            Dim rownew As Integer
            Dim totdebtor As Double = 0
            Dim ds As DataTable
            ds = New DataTable
            ds = sun.loaddgvbyitemfromsalesaccounts(txtsearch.Text & "%")
            For i = 0 To ds.Rows.Count - 1
                rownew = dgvcreditor.NewRowIndex

                dgvcreditor.Rows.Add()

                dgvcreditor.Rows(rownew).Cells(1).Value = ds.Rows(i)(0)
                dgvcreditor.Rows(rownew).Cells(2).Value = ds.Rows(i)(1)
                dgvcreditor.Rows(rownew).Cells(3).Value = ds.Rows(i)(2)
                dgvcreditor.Rows(rownew).Cells("colLimit1").Value = ds.Rows(i)(3)
            Next
            For i = 0 To dgvcreditor.Rows.Count - 1
                totdebtor = totdebtor + dgvcreditor.Rows(i).Cells(2).Value
            Next
            txttotaldebtors.Text = totdebtor
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Same as LoadGridbyitemcreditors, fed by sun.loaddgvbyRct_Debtors, with the same silent
    ''' catch-all.
    ''' </summary>
    Public Sub LoadGridbyRct_Debtors()
        Try
            Dim i As Integer
            Dim rownew As Integer
            Dim totdebtor As Double = 0
            Dim ds As DataTable
            ds = New DataTable
            ds = sun.loaddgvbyRct_Debtors(txtsearch.Text & "%")
            For i = 0 To ds.Rows.Count - 1
                rownew = dgvcreditor.NewRowIndex

                dgvcreditor.Rows.Add()

                dgvcreditor.Rows(rownew).Cells(1).Value = ds.Rows(i)(0)
                dgvcreditor.Rows(rownew).Cells(2).Value = ds.Rows(i)(1)
                dgvcreditor.Rows(rownew).Cells(3).Value = ds.Rows(i)(2)
                dgvcreditor.Rows(rownew).Cells("colLimit1").Value = ds.Rows(i)(3)
            Next
            For i = 0 To dgvcreditor.Rows.Count - 1
                totdebtor = totdebtor + dgvcreditor.Rows(i).Cells(2).Value
            Next
            txttotaldebtors.Text = totdebtor
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Escape on the save button sends focus back to txtBalance.
    ''' </summary>
    Private Sub bnEnter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bnEnter.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtBalance.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves to the save button, and Escape moves back to txtBalance.
    ''' </summary>
    Private Sub txtCreditLimit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCreditLimit.KeyDown
        If e.KeyCode = Keys.Enter Then
            bnEnter.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtBalance.Focus()
        End If
    End Sub
    Private Sub txtname_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtname.TextChanged

    End Sub

    Private Sub txtname1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtname1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtBalance.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtname.Focus()
        End If
    End Sub

    Private Sub txtname1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtname1.TextChanged

    End Sub

    Private Sub txtBalance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalance.TextChanged

    End Sub
    ''' <summary>
    ''' Inserts one purchaseaccounts row with sstatus fixed at 1. distributer gets the composed
    ''' name, and Ledger gets only the txtname part, read straight from the form. It returns the
    ''' number of rows affected, which the caller compares with 1.
    ''' </summary>
    Public Function insertpurchaseaccounts(ByVal dealer As String, ByVal balance As String, Optional ByVal typ As Integer = 0) As Integer
        Dim str As String
        Dim com As SqlCommand

        str = "insert into purchaseaccounts(distributer,actualamt,sstatus,typ,Ledger) values(@dealer,@balance,1,@typ,@Ledger)"
        com = New SqlCommand(str, con.sqlcon)
        com.Parameters.Add("@dealer", SqlDbType.VarChar, 500).Value = dealer
        ' The caller passes the Double from Val, which becomes a String here; SqlClient then
        ' converts it for the Money parameter. For example, 1500.5 is passed as "1500.5".
        com.Parameters.Add("@balance", SqlDbType.Money, 100).Value = balance
        com.Parameters.Add("@Ledger", SqlDbType.VarChar, 500).Value = txtname.Text.Trim.ToUpper
        com.Parameters.Add("@typ", SqlDbType.Money, 100).Value = typ
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim i = com.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Same as insertpurchaseaccounts, for salesaccounts. Ledger is again taken from txtname alone,
    ''' so the value depends on the form's current text.
    ''' </summary>
    Public Function insertsalesaccounts(ByVal customer As String, ByVal balance As String, Optional ByVal typ As Integer = 0) As Integer
        Dim str As String
        Dim com As SqlCommand

        str = "insert into salesaccounts(distributer,actualamt,sstatus,typ,Ledger) values(@customer,@balance,1,@typ,@Ledger)"
        com = New SqlCommand(str, con.sqlcon)
        com.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        com.Parameters.Add("@balance", SqlDbType.Money, 100).Value = balance
        com.Parameters.Add("@typ", SqlDbType.Money, 100).Value = typ
        com.Parameters.Add("@Ledger", SqlDbType.VarChar, 500).Value = txtname.Text.Trim.ToUpper
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Dim i = com.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
End Class
