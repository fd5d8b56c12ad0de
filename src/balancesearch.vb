' Lists customers with outstanding balances and records cash payments against them. The weekly,
' monthly, week-day and executive filters each fetch a DataTable through bal and copy five of its
' columns into grid cells 1–4 and 6. Cell 0 is the select checkbox and cell 5 is the payment
' amount the user types. The pay button walks the checked rows inside one SqlTransaction on con1
' and posts sales account, cash-in-hand, cash transaction, sundry and other-expense entries.
' Printing refills the balance_printing table from the grid and sends it to a Crystal Reports
' document.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class balancesearch
    Dim oe As New otherexpensesclass
    Dim sa As New salesaccountsclass
    Dim bal As New balanceclass
    Dim sun As New sundryclass
    Dim con As New connectionclass
    Dim op As New operations
    Dim chk As New CheckBox
    ''' <summary>
    ''' Holds the last balance fetched for a row. The pay loop overwrites it for each checked row.
    ''' </summary>
    Public balance As Double
    Private printDocument1 As New Drawing.Printing.PrintDocument
    Private stringToPrint As String
    Private cntng As Integer
    Private cash As New cashclass
    Private com As New companyregisteration
    ''' <summary>
    ''' Dedicated connection for the payment batch. Every cash, sundry and other-expense call in
    ''' btnpay_Click_1 receives con1 and trans, so one rollback can undo the rows already posted in
    ''' the batch.
    ''' </summary>
    Dim con1 As SqlConnection = New SqlConnection(con.dupconstr)
    Dim trans As SqlTransaction
    Public rptpath As String
    ''' <summary>
    ''' Reassigned by printbal, where it becomes the report's data source.
    ''' </summary>
    Public dt As New DataTable
    Public dt1 As New DataTable, dt2 As New DataTable
    Public dt3 As New DataTable
    Dim qry As String
    Dim i As Integer
    Dim fc As New Finantialclass
    Dim User As New clsUserRights
    ''' <summary>
    ''' "Weekly" is compared after Trim and "Monthly" without it. Any other text leaves the grid as
    ''' it is. A SqlException closes the form and shows login; other exception types are not caught
    ''' here.
    ''' </summary>
    Private Sub cbomode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbomode.SelectedIndexChanged
        Try
            If cbomode.Text.Trim = "Weekly" Then
                loaddgvbyweekly()
            ElseIf cbomode.Text = "Monthly" Then
                loaddgvbymonthly()
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Cells 0 and 5 are left empty so that the checkbox and the payment amount start blank.
    ''' NewRowIndex is read before Add because the added row takes the position of the placeholder
    ''' new row.
    ''' </summary>
    Sub loaddgvbyweekly()
        Dim al As New ArrayList
        Dim dt As New DataTable
        al.Clear()
        dt = bal.loaddgvbyweekly()
        dgv.Rows.Clear()
        Dim index As Integer
        For rowcount As Integer = 0 To dt.Rows.Count - 1
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells(1).Value = dt.Rows(rowcount).Item(0)
            dgv.Rows(index).Cells(2).Value = dt.Rows(rowcount).Item(1)
            dgv.Rows(index).Cells(3).Value = dt.Rows(rowcount).Item(2)
            dgv.Rows(index).Cells(4).Value = dt.Rows(rowcount).Item(3)
            dgv.Rows(index).Cells(6).Value = dt.Rows(rowcount).Item(4)
        Next
        ' If this changes the week selection, the cboweek handler runs and, in Weekly mode, calls
        ' this method again. That second pass does not fire the event again, because the index is
        ' already 0.
        cboweek.SelectedIndex = 0
    End Sub
    Sub loaddgvbyweekday()
        Dim al As New ArrayList
        Dim dt As New DataTable
        al.Clear()
        ' The week text is trimmed and upper-cased before it is passed to bal.
        dt = bal.loaddgvbyweekday(cboweek.Text.Trim.ToUpper)
        dgv.Rows.Clear()
        Dim index As Integer
        For rowcount As Integer = 0 To dt.Rows.Count - 1
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells(1).Value = dt.Rows(rowcount).Item(0)
            dgv.Rows(index).Cells(2).Value = dt.Rows(rowcount).Item(1)
            dgv.Rows(index).Cells(3).Value = dt.Rows(rowcount).Item(2)
            dgv.Rows(index).Cells(4).Value = dt.Rows(rowcount).Item(3)
            dgv.Rows(index).Cells(6).Value = dt.Rows(rowcount).Item(4)
        Next
    End Sub
    Sub loaddgvbyweeklyexecutive()
        Dim al As New ArrayList
        Dim dt As New DataTable
        al.Clear()
        ' The executive text is passed as shown, so the "Select a executive" placeholder is sent
        ' like any other name.
        dt = bal.loaddgvbyweeklyexecutive(cboexecutive.Text.Trim)
        dgv.Rows.Clear()
        Dim index As Integer
        For rowcount As Integer = 0 To dt.Rows.Count - 1
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells(1).Value = dt.Rows(rowcount).Item(0)
            dgv.Rows(index).Cells(2).Value = dt.Rows(rowcount).Item(1)
            dgv.Rows(index).Cells(3).Value = dt.Rows(rowcount).Item(2)
            dgv.Rows(index).Cells(4).Value = dt.Rows(rowcount).Item(3)
            dgv.Rows(index).Cells(6).Value = dt.Rows(rowcount).Item(4)
        Next
    End Sub
    Sub loaddgvbymonthly()
        Dim al As New ArrayList
        Dim dt As New DataTable
        al.Clear()
        dt = bal.loaddgvbymonthly()
        dgv.Rows.Clear()
        Dim index As Integer
        For rowcount As Integer = 0 To dt.Rows.Count - 1
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells(1).Value = dt.Rows(rowcount).Item(0)
            dgv.Rows(index).Cells(2).Value = dt.Rows(rowcount).Item(1)
            dgv.Rows(index).Cells(3).Value = dt.Rows(rowcount).Item(2)
            dgv.Rows(index).Cells(4).Value = dt.Rows(rowcount).Item(3)
            dgv.Rows(index).Cells(6).Value = dt.Rows(rowcount).Item(4)
        Next
    End Sub
    ''' <summary>
    ''' Unlike the other loaders, this one catches every exception and shows its message. A
    ''' SqlException from this path therefore never reaches the caller's close-and-login handling.
    ''' </summary>
    Sub loaddgvbymonthlyexecutive()
        Try
            Dim al As New ArrayList
            Dim dt As New DataTable
            al.Clear()
            dt = bal.loaddgvbymonthlyexecutive(cboexecutive.Text.Trim)
            dgv.Rows.Clear()
            Dim index As Integer
            For rowcount As Integer = 0 To dt.Rows.Count - 1
                index = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(index).Cells(1).Value = dt.Rows(rowcount).Item(0)
                dgv.Rows(index).Cells(2).Value = dt.Rows(rowcount).Item(1)
                dgv.Rows(index).Cells(3).Value = dt.Rows(rowcount).Item(2)
                dgv.Rows(index).Cells(4).Value = dt.Rows(rowcount).Item(3)
                dgv.Rows(index).Cells(6).Value = dt.Rows(rowcount).Item(4)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try
    End Sub
    ''' <summary>
    ''' Also called by the refresh button and after a successful payment, so it must work as a
    ''' reload. The executive list is rebuilt first, then the mode handler fills the grid. The
    ''' fiscal year box is set from the first two columns of the first row, joined with "/". The
    ''' rights loaded from master1's user label are the ones btnpay_Click_1 checks.
    ''' </summary>
    Private Sub balancesearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadexecutive()
        colexecutive.ReadOnly = True
        coltotalamt.ReadOnly = True
        colname.ReadOnly = True
        colpayday.ReadOnly = True
        colamount.ReadOnly = True
        ' Changing the mode index raises the mode handler, which fills the grid. On a reload where
        ' the index is already 0, no change event fires, so the handler is called directly.
        If cbomode.SelectedIndex = 0 Then
            cbomode_SelectedIndexChanged(cbomode, EventArgs.Empty)
        Else
            cbomode.SelectedIndex = 0
        End If
        ' The btn handler stays wired, but the button itself is hidden.
        btn.Visible = False
        Dim dt As New DataTable
        dt = fc.fetch_fina_year
        ' Assumes fetch_fina_year returns at least one row; an empty table throws here.
        txtfyear.Text = dt.Rows(0)(0) & "/" & dt.Rows(0)(1)
        User.SetUserRights(master1.lblUser.Text.Trim)

    End Sub
    ''' <summary>
    ''' Index 0 is a placeholder and the names from bal follow it. Setting index 0 can raise the
    ''' executive handler, which then reloads the grid for the current mode. Any error from that
    ''' selection is swallowed.
    ''' </summary>
    Sub loadexecutive()
        Dim al As New ArrayList
        al.Clear()
        cboexecutive.Items.Clear()
        cboexecutive.Items.Add("Select a executive")
        al = bal.loadexecutive()
        For i = 0 To al.Count - 1
            cboexecutive.Items.Add(al(i).ToString.Trim)
        Next
        Try
            cboexecutive.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clicking the checkbox column on a row without a value in cell 1 removes that row. Otherwise
    ''' the balance is fetched by the cell 2 key and the amount column is unlocked. ReadOnly is set
    ''' on the whole column, not just this cell, and the cell's colours are reset so it looks
    ''' editable.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            If dgv.Columns(e.ColumnIndex).Name = "colselect" Then
                If dgv.CurrentRow.Cells(1).Value Is Nothing Then
                    dgv.Rows.Remove(dgv.CurrentRow)
                Else
                    balance = bal.fetchbalance(dgv.CurrentRow.Cells(2).Value)
                    dgv.CurrentRow.Cells(5).Selected = True
                    colamount.ReadOnly = False
                    dgv.CurrentRow.Cells("colamount").Style.BackColor = Color.White
                    dgv.CurrentRow.Cells("colamount").Style.ForeColor = Color.Black
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub
    ''' <summary>
    ''' Applies the same empty-row removal as a single click and then enables the pay button,
    ''' whatever the row state.
    ''' </summary>
    Private Sub dgv_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentDoubleClick
        If dgv.Columns(e.ColumnIndex).Name = "colselect" Then
            If dgv.CurrentRow.Cells(1).Value = Nothing Then
                dgv.Rows.Remove(dgv.CurrentRow)
            End If
            btnpay.Enabled = True
        End If
    End Sub
    Private Sub cboexecutive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboexecutive.SelectedIndexChanged
        Try
            If cbomode.Text = "Weekly" Then
                loaddgvbyweeklyexecutive()
            ElseIf cbomode.Text = "Monthly" Then
                loaddgvbymonthlyexecutive()
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub
    ''' <summary>
    ''' Acts only in Weekly mode. Index 0 reloads every week; any other entry filters by that week
    ''' day.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboweek.SelectedIndexChanged
        Try
            If cbomode.Text = "Weekly" Then
                If cboweek.SelectedIndex = 0 Then
                    loaddgvbyweekly()
                Else
                    loaddgvbyweekday()
                End If
            Else

            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    Private Sub btnpay_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpay.Click
        ' cc holds the result of the last sundry update in the batch, and only that value decides
        ' the success message. rr and k hold the cash-state and sales-insert results for the
        ' current row.
        Dim cc, i, rr, k As Integer
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            con1.Open()
            trans = con1.BeginTransaction
            ' Count - 2 stops before the grid's placeholder new row.
            For i = 0 To dgv.Rows.Count - 2
                If dgv.Rows(i).Cells(0).Value = True Then
                    ' A row with a blank or non-numeric amount is skipped and not recorded.
                    Try
                        If dgv.Rows(i).Cells(5).Value = "" Then
                            Continue For
                        Else
                            ' Rows whose amount exceeds the total column are reported and skipped,
                            ' not posted. Otherwise the remaining balance goes into cell 3.
                            ' Example: a fetched balance of 500 and an amount of 200 leave 300,
                            ' and that value is later written to the sundry record.
                            If dgv.Rows(i).Cells(5).Value > dgv.Rows(i).Cells("coltotalamt").Value Then
                                MsgBox("payment should be lessthan balance amount")
                                Continue For
                            Else
                                balance = bal.fetchbalance(dgv.Rows(i).Cells(2).Value)
                                dgv.Rows(i).Cells(3).Value = balance - dgv.Rows(i).Cells(5).Value
                            End If
                        End If
                    Catch ex As Exception
                        Continue For
                    End Try
                    ' If the company's cash state reads 0, it is changed inside the same
                    ' transaction before posting.
                    rr = cash.checkcashstate(com.fetch_company, con1, trans)
                    If rr = 0 Then
                        cash.changecashstate(com.fetch_company, con1, trans)
                    End If
                    k = bal.insertsalesaccount("", dtp.Value.ToShortDateString, dgv.Rows(i).Cells(2).Value, 0, "Cash", 0, "", dtp.Value.ToShortDateString, dgv.Rows(i).Cells(5).Value, "")
                    If k = 1 Then
                        Dim j As Integer = cash.cashstatuscheck(com.fetch_company, con1, trans)
                        ' A failed cash status check rolls back the whole batch, including rows
                        ' already posted in earlier iterations, and then exits.
                        If j = 0 Then
                            MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                            trans.Rollback() : con1.Close()
                            Exit Sub
                        Else
                            cash.addcashinhand(com.fetch_company, dgv.Rows(i).Cells("colamount").Value, con1, trans)
                            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtp.Value.ToShortDateString, dgv.Rows(i).Cells("colamount").Value, 0, sa.fetchslno, dgv.Rows(i).Cells("colname").Value & "-Balance Payment", txtfyear.Text.Trim, con1, trans)
                            cc = sun.modifysundrydetailswithoutid("", dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(3).Value, "Debtor", con1, trans)
                            ' The expense id is built from "bp", the new balance in upper case and
                            ' sa.fetchslno. The second id is "ca" followed by the next Balance
                            ' Payment serial.
                            oe.insertotherexpenseswithidduplicate("bp" & dgv.Rows(i).Cells(3).Value.ToString.ToUpper & sa.fetchslno, dtp.Value.ToShortDateString, Val(dgv.Rows(i).Cells("colamount").Value), dgv.Rows(i).Cells(2).Value.ToString.ToUpper & "-Balance payment by cash", "Credit", "Balance Payment", 0, "ca" & generate_otherexp_Id, txtfyear.Text.Trim, con1, trans)

                        End If
                    End If
                End If
            Next
            trans.Commit()
            con1.Close()
            ' The message and the reload depend only on cc, so a batch where no row was posted
            ' shows nothing.
            If cc > 0 Then
                MsgBox("Paid Successfully", MsgBoxStyle.Information, "Paid Successfully")
                balancesearch_Load(sender, e)
            End If
        Catch ex As Exception
            ' Rolls back only while con1 is still open, since after Commit and Close there is
            ' nothing to undo. Every failure shows the same amount prompt.
            If con1.State = ConnectionState.Open Then trans.Rollback() : con1.Close()
            MsgBox("Please enter payment amount if any")
        End Try

    End Sub
    ''' <summary>
    ''' Recomputes the remaining balance for the current row on any cell state change, for example
    ''' 500 − 200 = 300. A blank amount changes nothing, and conversion or lookup errors are
    ''' ignored.
    ''' </summary>
    Private Sub dgv_CellStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellStateChangedEventArgs) Handles dgv.CellStateChanged
        Try
            If dgv.CurrentRow.Cells(5).Value = "" Then
            Else
                dgv.CurrentRow.Cells(3).Value = bal.fetchbalance(dgv.CurrentRow.Cells(2).Value) - dgv.CurrentRow.Cells(5).Value
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        balancesearch_Load(sender, e)
    End Sub
    ''' <summary>
    ''' A grid holding only the placeholder row prints nothing. The staging table is cleared first,
    ''' then each real row's cells 2–4 are inserted with company details. Column 4 is passed before
    ''' column 3.
    ''' </summary>
    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        Try
            Dim trunc, insertbalanceprint As Integer
            If dgv.Rows.Count = 1 Then
                Exit Sub
            End If
            Dim dt As New DataTable
            dt = com.fetchcompanydetails
            trunc = bal.truncatebalanceprinting()
            For i = 0 To dgv.Rows.Count - 2
                insertbalanceprint = bal.insertbalance_printing(dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(4).Value, dt.Rows(0)(0), dt.Rows(0)(1), dt.Rows(0)(2), dt.Rows(0)(4), dt.Rows(0)(3), dt.Rows(0)(5), dt.Rows(0)(6), dt.Rows(0)(7), dt.Rows(0)(8))
            Next
            ' Printing depends on the result of the last row's insert.
            If insertbalanceprint = 1 Then
                printbal()
            End If
        Catch ex As Exception
            login.Show()
            Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reads only rows with status 0 from the staging table and binds them to the first table of
    ''' the balancepayment report. Finally closes and disposes the report even when printing throws.
    ''' </summary>
    Sub printbal()
        Dim cryrpt As ReportDocument
        Dim sqlda As New SqlDataAdapter
        Dim sqlstr As String = "select * from balance_printing where status=0"
        sqlda = New SqlDataAdapter(sqlstr, con.sqlcon)
        dt = New DataTable
        sqlda.Fill(dt)
        cryrpt = New balancepayment
        Try
            cryrpt.Database.Tables(0).SetDataSource(dt)
            ' Prints one copy, uncollated, all pages.
            cryrpt.PrintToPrinter(1, False, 0, 0)
        Finally
            cryrpt.Close()
            cryrpt.Dispose()
        End Try

    End Sub
    Private Sub ReadFile()
        Try
            Using sr As New IO.StreamReader(Application.StartupPath & "\balancepayment.rtf")
                cntng = System.IO.File.ReadAllLines(Application.StartupPath & "\balancepayment.rtf").Length

                For i As Integer = 0 To cntng - 1
                    stringToPrint = sr.ReadToEnd()
                Next i

            End Using
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When the current row's checkbox cell is selected, this unlocks the amount column, moves to
    ''' cell 5 and opens it for editing with its text selected. Otherwise it locks the column again.
    ''' </summary>
    Private Sub btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn.Click
        Try
            If dgv.CurrentRow.Cells(0).Selected Then
                colamount.ReadOnly = False
                dgv.CurrentCell = dgv.CurrentRow.Cells(5)
                dgv.BeginEdit(True)
            Else
                colamount.ReadOnly = True
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' When the editing control is a CheckBox, it is kept in chk and its checked state decides
    ''' whether the amount column is editable.
    ''' </summary>
    Private Sub dgv_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv.EditingControlShowing
        If TypeOf e.Control Is CheckBox Then
            chk = DirectCast(e.Control, CheckBox)
            If chk.Checked Then
                colamount.ReadOnly = False
            Else
                colamount.ReadOnly = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The Enter and Escape keys move focus forward and back through mode, week and executive.
    ''' </summary>
    Private Sub cbomode_KeyDown(sender As Object, e As KeyEventArgs) Handles cbomode.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboweek.Focus()
        End If
    End Sub

    Private Sub cboweek_KeyDown(sender As Object, e As KeyEventArgs) Handles cboweek.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboexecutive.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbomode.Focus()
        End If
    End Sub

    Private Sub cboexecutive_KeyDown(sender As Object, e As KeyEventArgs) Handles cboexecutive.KeyDown
        If e.KeyCode = Keys.Escape Then
            cboweek.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns the highest Balance Payment slno plus one, as text; for example, a maximum of 41
    ''' gives "42". An empty table returns DBNull, which gives "1". The addition relies on the
    ''' string result converting to a number. The shared connection is opened if it is closed and is
    ''' closed afterwards.
    ''' </summary>
    Function generate_otherexp_Id() As String
        Dim cmd As New SqlCommand("select max(slno) from other_expenses where type='Balance Payment'", con.sqlcon)
        Dim maxid As String
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim result As Object = cmd.ExecuteScalar
        If result Is DBNull.Value Then
            maxid = 1
        Else
            Dim tempid As String = result
            maxid = tempid + 1
        End If
        generate_otherexp_Id = maxid.ToString
        con.sqlcon.Close()
    End Function

End Class
