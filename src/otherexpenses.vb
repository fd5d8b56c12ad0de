' A form for recording purpose-and-amount entries and listing them in a grid with running totals.
' Entries are saved and fetched through oe, and cb1 decides which oe methods are used: it is set
' only from login.user when the form loads. The load handler fills the financial year, the date
' range and the two balances, and setting dtpFrom, dtpTo, txtsearch or cbotype re-runs
' btncurrent_Click, which queries other_expenses directly through LoadGrid on con1. Every grid
' loader writes the amount into column 5 or 6 by type and then recomputes the totals in Label10,
' Label11 and Label12.
Imports System.Data
Imports System.Data.SqlClient
Public Class otherexpenses
    ''' <summary>
    ''' Holds every insert, modify, code lookup, listing and autocomplete call the form makes. The
    ''' object is created with the form and kept for its whole life.
    ''' </summary>
    Dim oe As New otherexpensesclassnew
    Dim bank As New bankdetailsclass
    Dim fc As New Finantialclass
    Dim con As New connectionclass
    ''' <summary>
    ''' Built from con.dupconstr when the form is created. Only LoadGrid uses it, opening it when
    ''' closed and always closing it after the fill.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)

    ''' <summary>
    ''' Enter in the purpose box moves focus to the amount box, and Enter there moves it to bnEnter,
    ''' so an entry can be keyed without the mouse.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpurpose.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtamount.Focus()
        End If
    End Sub

    Private Sub txtamount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtamount.KeyDown
        If e.KeyCode = Keys.Enter Then
            bnEnter.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Checks the input and saves one new entry, then rebuilds the form by calling the load handler
    ''' again. A return of 1 from oe counts as success. Any other value only shows "Failed", and the
    ''' input is left in place so it can be corrected.
    ''' </summary>
    Private Sub bnEnter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnEnter.Click
        Try
            Dim Status As Integer
            If txtpurpose.Text = "" Then
                MsgBox("Please enter purpose")
                txtpurpose.Focus()
            ElseIf txtamount.Text = "" Or IsNumeric(txtamount.Text.Trim()) = False Then
                MsgBox("Please enter amount")
                txtamount.Clear()
                txtamount.Focus()
            Else
                dtp.Value = DateTime.Now
                ' When cb1 is unchecked, which covers every user other than "Super Administrator",
                ' the ordinary insert is used and no financial year is passed. When it is checked,
                ' txtfyear goes along as the fifth argument.
                If cb1.Checked = False Then
                    ' The entry date comes from dtp, which stays hidden. It is set to the current
                    ' date just before the insert. The amount is
                    ' passed as trimmed text.
                    Status = oe.insertdetails1ordinary(dtp.Value.ToShortDateString, txtpurpose.Text.Trim, txtamount.Text.Trim, cboCD.Text.Trim)
                Else
                    Status = oe.insertdetails1(dtp.Value.ToShortDateString, txtpurpose.Text.Trim, txtamount.Text.Trim, cboCD.Text.Trim, txtfyear.Text.Trim)
                End If

                If Status = 1 Then
                    MsgBox("Entered successfully")
                    clear()
                    otherexpenses_Load(sender, e)
                Else
                    MsgBox("Failed")

                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Empties the purpose and amount boxes and the type filter, and leaves focus on the amount
    ''' box. Callers that want the cursor in the purpose box set it afterwards.
    ''' </summary>
    Sub clear()
        txtamount.Clear()
        txtpurpose.Clear()
        txtamount.Focus()
        cbotype.Text = ""
    End Sub

    ''' <summary>
    ''' Runs both on opening and after every successful save or modify. It sets cb1 from the user's
    ''' role, loads the entry code, the financial years, the grid and the two balances, and then
    ''' hides dtp.
    ''' </summary>
    Private Sub otherexpenses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cboCD.SelectedIndex = 0
            ' Only "Super Administrator" sees cb1, and for that user it is checked and locked. The
            ' "Staff" branch and the final Else do the same thing: cb1 is unchecked and hidden.
            If login.user = "Super Administrator" Then
                cb1.Visible = True
                cb1.Checked = True
                cb1.Enabled = False
            ElseIf login.user = "Staff" Then
                cb1.Checked = False
                cb1.Visible = False
            Else
                cb1.Checked = False
                cb1.Visible = False
            End If
            If cb1.Checked = False Then

            Else
                autocompletepurpose()
            End If
            ' Label6 takes the entry code from fetchcode when cb1 is checked and from
            ' fetchcode_origin otherwise. The modify handler sends Label6 as the key of the entry
            ' it changes.
            If cb1.Checked = True Then
                Label6.Text = oe.fetchcode()
            Else
                Label6.Text = oe.fetchcode_origin()
            End If

            cbofyear.Items.Clear()
            Dim dtyear As New DataTable
            Dim dtyear1 As New DataTable

            dtyear = fc.fetch_fina_year()
            dtyear1 = fc.fetch_allfina_year()
            Try
                ' The first row of fetch_fina_year supplies the two parts of the year, for example
                ' "2023" and "2024" gives "2023/2024". The first part also sets dtpFrom. Setting
                ' dtpFrom fires its ValueChanged handler, which reloads the grid through
                ' btncurrent_Click.
                txtfyear.Text = dtyear.Rows(0)(0) & "/" & dtyear.Rows(0)(1)
                dtpFrom.Value = dtyear.Rows(0)(0)
                For i As Integer = 0 To dtyear1.Rows.Count - 1
                    cbofyear.Items.Add(dtyear1.Rows(i)(0) & "/" & dtyear1.Rows(i)(1))
                Next
            Catch ex As IndexOutOfRangeException

            End Try
            ' Clears the input and refills the grid through loaddgv for the year now in txtfyear.
            ' This replaces whatever the dtpFrom change loaded just before.
            btnclear_Click(sender, e)
            txtBbal.Text = ""
            Try
                Dim dtbal As New DataTable
                dtbal = bank.getBankbal_dupe
                ' A DBNull balance shows as "0.00". Any exception, including a missing first row,
                ' is swallowed, so txtBbal stays empty because it was emptied just above.
                txtBbal.Text = IIf(IsDBNull(dtbal.Rows(0).Item(0)) = True, "0.00", dtbal.Rows(0).Item(0))

            Catch ex As Exception

            End Try
            Try
                Dim dtcbal As New DataTable
                Dim cbal As New cashclass
                Dim comp As New companyregisteration
                ' The cash balance is read for the company that fetch_company returns. As with the
                ' bank balance, a DBNull shows as "0.00" and any failure leaves the box as it was.
                dtcbal = cbal.getcashinhand(comp.fetch_company)
                txtCbal.Text = IIf(IsDBNull(dtcbal.Rows(0).Item(0)) = True, "0.00", dtcbal.Rows(0).Item(0))

            Catch ex As Exception

            End Try


        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        End Try
        txtpurpose.Focus()
        ' dtp is hidden only after everything above has run. Its date is still read at save time,
        ' after bnEnter_Click sets it to the current moment.
        dtp.Visible = False
    End Sub

    ''' <summary>
    ''' Reacts only to the "colselect" column. It copies the clicked row's code, purpose and type
    ''' into the input controls and fills the amount from whichever of columns 5 and 6 holds a
    ''' value.
    ''' </summary>
    Private Sub dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If dgv.Columns(e.ColumnIndex).Name = "colselect" Then
            Label6.Text = dgv.CurrentRow.Cells(1).Value
            txtpurpose.Text = dgv.CurrentRow.Cells(3).Value
            cboCD.Text = dgv.CurrentRow.Cells(4).Value
            ' Column 5 holds Debit amounts and column 6 all others, so at most one is filled. When
            ' column 5 is empty, the amount comes from column 6, rounded to two places. For
            ' example, 1234.567 shows as 1234.57.
            If dgv.CurrentRow.Cells(5).Value = Nothing Then
                Dim Samount As Double
                Samount = dgv.CurrentRow.Cells(6).Value
                txtamount.Text = Math.Round(Samount, 2)
            End If
            If dgv.CurrentRow.Cells(6).Value = Nothing Then
                Dim Camount As Double
                Camount = dgv.CurrentRow.Cells(5).Value
                txtamount.Text = Math.Round(Camount, 2)
            End If
            ' When cb1 is unchecked, str is never assigned and so stays Nothing. The comparison
            ' below then fails and btnmodify is disabled. Only a "True" answer from selectidfromoe
            ' enables it.
            Dim str As String
            If cb1.Checked = True Then
                str = oe.selectidfromoe(dgv.CurrentRow.Cells(1).Value)
            Else

            End If
            If str = "True" Then
                btnmodify.Enabled = True
            Else
                btnmodify.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the input the same way as bnEnter_Click. It then sends the entry identified by Label6
    ''' to oe.modifydetails with the year in txtfyear. Status starts at 0, so with cb1 unchecked no
    ''' call is made and "Failed to modify" is shown.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        Try
            Dim Status As Integer
            If txtpurpose.Text = "" Then
                MsgBox("Please enter purpose")
                txtpurpose.Focus()
            ElseIf txtamount.Text = "" Or IsNumeric(txtamount.Text.Trim()) = False Then
                MsgBox("Please enter amount")
                txtamount.Clear()
                txtamount.Focus()
            Else
                If cb1.Checked = False Then

                Else
                    ' The amount goes through CDbl, which reads the same text that IsNumeric
                    ' above accepted.
                    Status = oe.modifydetails(Label6.Text, dtp.Value.ToShortDateString, txtpurpose.Text.Trim, CDbl(txtamount.Text.Trim), cboCD.Text.Trim, txtfyear.Text.Trim)
                End If

                If Status = 1 Then
                    MsgBox("Modified successfully")
                    ' On success the input is cleared and the grid refilled first. The whole load
                    ' handler is then re-run, which reloads the code, the years and the balances.
                    btnclear_Click(sender, e)
                    otherexpenses_Load(sender, e)
                Else
                    MsgBox("Failed to modify")

                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Refills the grid with the entries that oe.loaddgv returns for the year in txtfyear, and
    ''' returns that table. When a non-SQL exception is swallowed, the function ends without a
    ''' Return and gives back Nothing.
    ''' </summary>
    Public Function loaddgv() As DataTable
        Try
            Dim dt As New DataTable
            dgv.Rows.Clear()
            Label10.Text = ""
            Label11.Text = ""
            Label12.Text = ""
            dt = oe.loaddgv(txtfyear.Text.Trim)
            Dim rowindex As Integer
            ' The grid was just cleared, so the row added on each pass sits at index i. Columns 0
            ' to 4 of the table go to cells 1, 2, 3 and 4 in the order 0, 1, 2, 4. Column 3 is the
            ' amount, and it goes to cell 5 when column 4 reads "Debit" and to cell 6 for any
            ' other type.
            For i As Integer = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(4)
                Dim strtype As String
                strtype = CType(dt.Rows(i).Item(4), String)
                If strtype = "Debit" Then
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(3)
                Else
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(3)
                End If
            Next

            ' The loop stops one short of Rows.Count, so the grid's last row is left out of the
            ' totals. Val turns an empty label into 0, and an empty cell adds 0. For example,
            ' Debit rows of 100 and 50 and a Credit row of 250 give Label10 150, Label11 250 and
            ' Label12 100 in green. Any negative difference shows in red.
            For i As Integer = 0 To dgv.Rows.Count - 2

                Label10.Text = Val(Label10.Text) + dgv.Rows(i).Cells(5).Value
                Label11.Text = Val(Label11.Text) + dgv.Rows(i).Cells(6).Value
                Label12.Text = Val(Label11.Text) - Val(Label10.Text)
                If Val(Label12.Text) >= 0 Then
                    Label12.ForeColor = Color.Green
                Else
                    Label12.ForeColor = Color.Red
                End If
            Next
            Return dt
        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Works like loaddgv, except that the rows come from oe.loadorginal, which takes no year. The
    ''' column mapping and the totals are the same.
    ''' </summary>
    Public Function loadoriginaldb() As DataTable
        Try
            Dim dt As New DataTable
            dgv.Rows.Clear()
            Label10.Text = ""
            Label11.Text = ""
            Label12.Text = ""
            dt = oe.loadorginal()
            Dim rowindex As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(4)
                Dim strtype As String
                strtype = CType(dt.Rows(i).Item(4), String)
                If strtype = "Debit" Then
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(3)
                Else
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(3)
                End If
            Next

            For i As Integer = 0 To dgv.Rows.Count - 2

                Label10.Text = Val(Label10.Text) + dgv.Rows(i).Cells(5).Value
                Label11.Text = Val(Label11.Text) + dgv.Rows(i).Cells(6).Value
                Label12.Text = Val(Label11.Text) - Val(Label10.Text)
                If Val(Label12.Text) >= 0 Then
                    Label12.ForeColor = Color.Green
                Else
                    Label12.ForeColor = Color.Red
                End If
            Next
            Return dt
        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Clears the input and reloads the grid for the current financial year. The date range and the
    ''' search text are ignored.
    ''' </summary>
    Private Sub btnclear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnclear.Click
        Try
            clear()
            loaddgv()
            txtpurpose.Focus()
        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Changing either date re-runs the filtered search, which queries the database again on every
    ''' change.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        btncurrent_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Fills the grid like loaddgv. The rows are chosen by the two dates, the type text and the
    ''' financial year, all passed as short date strings or trimmed text.
    ''' </summary>
    Public Function loaddgvbydate() As DataTable
        Try
            Dim dt As New DataTable
            dgv.Rows.Clear()
            Label10.Text = ""
            Label11.Text = ""
            Label12.Text = ""
            dt = oe.loaddgvbtdate(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, cbotype.Text.Trim, txtfyear.Text.Trim)
            Dim rowindex As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(4)
                Dim strtype As String
                strtype = CType(dt.Rows(i).Item(4), String)
                If strtype = "Debit" Then
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(3)
                Else
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(3)
                End If
            Next

            For i As Integer = 0 To dgv.Rows.Count - 2

                Label10.Text = Val(Label10.Text) + dgv.Rows(i).Cells(5).Value
                Label11.Text = Val(Label11.Text) + dgv.Rows(i).Cells(6).Value
                Label12.Text = Val(Label11.Text) - Val(Label10.Text)
                If Val(Label12.Text) >= 0 Then
                    Label12.ForeColor = Color.Green
                Else
                    Label12.ForeColor = Color.Red
                End If
            Next
            Return dt
        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Works the same way as loaddgvbydate but reads from oe.loaddgvbtdate_orign_dup. It is a Sub,
    ''' so it returns nothing to callers.
    ''' </summary>
    Public Sub loaddgvbydate_orign()
        Try
            Dim dt As New DataTable
            dgv.Rows.Clear()
            Label10.Text = ""
            Label11.Text = ""
            Label12.Text = ""
            dt = oe.loaddgvbtdate_orign_dup(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, cbotype.Text.Trim, txtfyear.Text.Trim)
            Dim rowindex As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(4)
                Dim strtype As String
                strtype = CType(dt.Rows(i).Item(4), String)
                If strtype = "Debit" Then
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(3)
                Else
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(3)
                End If
            Next

            For i As Integer = 0 To dgv.Rows.Count - 2

                Label10.Text = Val(Label10.Text) + dgv.Rows(i).Cells(5).Value
                Label11.Text = Val(Label11.Text) + dgv.Rows(i).Cells(6).Value
                Label12.Text = Val(Label11.Text) - Val(Label10.Text)
                If Val(Label12.Text) >= 0 Then
                    Label12.ForeColor = Color.Green
                Else
                    Label12.ForeColor = Color.Red
                End If
            Next
        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        btncurrent_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Each keystroke in the search box re-runs btncurrent_Click, so the grid is queried again
    ''' while the user types.
    ''' </summary>
    Private Sub txtsearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearch.TextChanged
        btncurrent_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Appends "%" to the full search text, so the search is a prefix match: "ren" becomes "ren%".
    ''' Only SqlException and NullReferenceException are caught here. Any other exception reaches
    ''' the caller.
    ''' </summary>
    Public Function loaddgvbysearch() As DataTable

        Try
            Dim dt As New DataTable
            dgv.Rows.Clear()
            Label10.Text = ""
            Label11.Text = ""
            Label12.Text = ""
            dt = oe.loaddgvbysearch(txtsearch.Text.Substring(0) & "%", dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, txtfyear.Text.Trim)
            Dim rowindex As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(4)
                Dim strtype As String
                strtype = CType(dt.Rows(i).Item(4), String)
                If strtype = "Debit" Then
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(3)
                Else
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(3)
                End If
            Next

            For i As Integer = 0 To dgv.Rows.Count - 2

                Label10.Text = Val(Label10.Text) + dgv.Rows(i).Cells(5).Value
                Label11.Text = Val(Label11.Text) + dgv.Rows(i).Cells(6).Value
                Label12.Text = Val(Label11.Text) - Val(Label10.Text)
                If Val(Label12.Text) >= 0 Then
                    Label12.ForeColor = Color.Green
                Else
                    Label12.ForeColor = Color.Red
                End If
            Next
            Return dt
        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        Catch ex As NullReferenceException

        End Try
    End Function

    ''' <summary>
    ''' Works like loaddgvbysearch with the type text from cbotype added to the arguments.
    ''' </summary>
    Public Function loaddgvbysearch_type() As DataTable

        Try
            Dim dt As New DataTable
            dgv.Rows.Clear()
            Label10.Text = ""
            Label11.Text = ""
            Label12.Text = ""
            dt = oe.loaddgvbysearch_type(txtsearch.Text.Substring(0) & "%", dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, cbotype.Text.Trim, txtfyear.Text.Trim)
            Dim rowindex As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(4)
                Dim strtype As String
                strtype = CType(dt.Rows(i).Item(4), String)
                If strtype = "Debit" Then
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(3)
                Else
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(3)
                End If
            Next

            For i As Integer = 0 To dgv.Rows.Count - 2

                Label10.Text = Val(Label10.Text) + dgv.Rows(i).Cells(5).Value
                Label11.Text = Val(Label11.Text) + dgv.Rows(i).Cells(6).Value
                Label12.Text = Val(Label11.Text) - Val(Label10.Text)
                If Val(Label12.Text) >= 0 Then
                    Label12.ForeColor = Color.Green
                Else
                    Label12.ForeColor = Color.Red
                End If
            Next
            Return dt
        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        Catch ex As NullReferenceException

        End Try
    End Function

    ''' <summary>
    ''' Lists the entries between the two dates for the year in txtfyear, with no search text or
    ''' type. The grid fill and the totals are the same as in loaddgv.
    ''' </summary>
    Public Function loaddgvbysearchcurrentrecord() As DataTable
        Try
            Dim dt As New DataTable
            dgv.Rows.Clear()
            Label10.Text = ""
            Label11.Text = ""
            Label12.Text = ""
            dt = oe.loaddgvbysearchcurrentrecord(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, txtfyear.Text.Trim)
            Dim rowindex As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(4)
                Dim strtype As String
                strtype = CType(dt.Rows(i).Item(4), String)
                If strtype = "Debit" Then
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(3)
                Else
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(3)
                End If
            Next

            For i As Integer = 0 To dgv.Rows.Count - 2

                Label10.Text = Val(Label10.Text) + dgv.Rows(i).Cells(5).Value
                Label11.Text = Val(Label11.Text) + dgv.Rows(i).Cells(6).Value
                Label12.Text = Val(Label11.Text) - Val(Label10.Text)
                If Val(Label12.Text) >= 0 Then
                    Label12.ForeColor = Color.Green
                Else
                    Label12.ForeColor = Color.Red
                End If
            Next
            Return dt
        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        Catch ex As NullReferenceException

        End Try
    End Function

    ''' <summary>
    ''' Takes the type text in place of the financial year and reads from
    ''' oe.loaddgvbysearchcurrentrecordordinary_dup.
    ''' </summary>
    Public Function loaddgvbysearchcurrentrecordordinary() As DataTable
        Try
            Dim dt As New DataTable
            dgv.Rows.Clear()
            Label10.Text = ""
            Label11.Text = ""
            Label12.Text = ""
            dt = oe.loaddgvbysearchcurrentrecordordinary_dup(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, cbotype.Text.Trim)
            Dim rowindex As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(4)
                Dim strtype As String
                strtype = CType(dt.Rows(i).Item(4), String)
                If strtype = "Debit" Then
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(3)
                Else
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(3)
                End If
            Next

            For i As Integer = 0 To dgv.Rows.Count - 2

                Label10.Text = Val(Label10.Text) + dgv.Rows(i).Cells(5).Value
                Label11.Text = Val(Label11.Text) + dgv.Rows(i).Cells(6).Value
                Label12.Text = Val(Label11.Text) - Val(Label10.Text)
                If Val(Label12.Text) >= 0 Then
                    Label12.ForeColor = Color.Green
                Else
                    Label12.ForeColor = Color.Red
                End If
            Next
            Return dt
        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        Catch ex As NullReferenceException

        End Try
    End Function
    ''' <summary>
    ''' The empty collection created first is replaced by the one oe returns. The search box then
    ''' suggests from that list as the user types.
    ''' </summary>
    Sub autocompletesearch()
        Dim astringcc As New AutoCompleteStringCollection
        astringcc.Clear()
        astringcc = oe.autocompletesearch
        txtsearch.AutoCompleteCustomSource = astringcc
        txtsearch.AutoCompleteMode = AutoCompleteMode.Suggest
        txtsearch.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    ''' <summary>
    ''' Gives the purpose box the same suggestion list that autocompletesearch gives the search box.
    ''' </summary>
    Sub autocompletepurposeduplicate()
        Dim astringcc As New AutoCompleteStringCollection
        astringcc.Clear()
        astringcc = oe.autocompletesearch
        txtpurpose.AutoCompleteCustomSource = astringcc
        txtpurpose.AutoCompleteMode = AutoCompleteMode.Suggest
        txtpurpose.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

    Sub autocompletesearchordinary()
        Dim astringcc As New AutoCompleteStringCollection
        astringcc.Clear()
        astringcc = oe.autocompletesearchordinary
        txtsearch.AutoCompleteCustomSource = astringcc
        txtsearch.AutoCompleteMode = AutoCompleteMode.Suggest
        txtsearch.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    ''' <summary>
    ''' The load handler calls this only when cb1 is checked. It gives the purpose box the ordinary
    ''' suggestion list.
    ''' </summary>
    Sub autocompletepurpose()
        Dim astringcc As New AutoCompleteStringCollection
        astringcc.Clear()
        astringcc = oe.autocompletesearchordinary
        txtpurpose.AutoCompleteCustomSource = astringcc
        txtpurpose.AutoCompleteMode = AutoCompleteMode.Suggest
        txtpurpose.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Private Sub btncurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btncurrent.Click
        Try
            Dim dtbyserach As New DataTable

            If cbotype.Text = "Expense" Then
                dtbyserach = LoadGrid(" and [type]= 'Other Payments Accounts' and purpose like @purpose ", "", "%" & txtsearch.Text.Trim & "%")
            ElseIf cbotype.Text = "Income" Then
                dtbyserach = LoadGrid(" and [type]= 'Other Receipts Account' and purpose like @purpose ", "", "%" & txtsearch.Text.Trim & "%")
            ElseIf cbotype.Text = "" Then
                dtbyserach = LoadGrid(" and purpose like @purpose ", "", "%" & txtsearch.Text.Trim & "%")
            Else
                dtbyserach = LoadGrid(" and [type]= @type and purpose like @purpose ", cbotype.Text, "%" & txtsearch.Text.Trim & "%")
            End If


        Catch ex As SqlException
            MsgBox(ex.Message)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb1.CheckedChanged

    End Sub

    Private Sub cbotype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbotype.SelectedIndexChanged
        btncurrent_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The chosen year is copied into txtfyear only when the combo box loses focus. loaddgv and the
    ''' other year-based loaders then read it, while LoadGrid filters by dates alone.
    ''' </summary>
    Private Sub cbofyear_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbofyear.Leave
        txtfyear.Text = cbofyear.Text.Trim
    End Sub


    ''' <summary>
    ''' Queries other_expenses directly and fills the grid. The fixed filter is status 0, an amount
    ''' above zero and pdate between the two dates, and WhrPart is appended after it. Rows come
    ''' ordered by slno, highest first. The table is returned so that callers can test its row count
    ''' or hand it on.
    ''' </summary>
    Private Function LoadGrid(ByVal WhrPart As String, Optional ByVal TypeValue As String = "", Optional ByVal PurposeValue As String = "") As DataTable
        Dim dt1 = New DataTable
        If con1.State = ConnectionState.Closed Then
            con1.Open()
        End If
        ' Only WhrPart is added into the SQL text. The type and purpose values are sent as
        ' parameters, and both are always added, so a WhrPart that does not mention one leaves it
        ' unused.
        Dim cmd As New SqlDataAdapter("select slno,pdate,purpose,amount,amounttype from other_expenses where status=0  and amount >0 and pdate between @Sdate and @Edate  " & WhrPart & "  order by slno desc", con1)
        ' ToShortDateString drops the time of day, so both bounds go back to the database as
        ' midnight of their dates.
        cmd.SelectCommand.Parameters.Add("@sdate", SqlDbType.DateTime).Value = dtpFrom.Value.ToShortDateString()
        cmd.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = dtpTo.Value.ToShortDateString()
        cmd.SelectCommand.Parameters.Add("@type", SqlDbType.NVarChar).Value = TypeValue
        cmd.SelectCommand.Parameters.Add("@purpose", SqlDbType.NVarChar).Value = PurposeValue
        Try
            cmd.Fill(dt1)
        Finally
            con1.Close()
        End Try
        Dim rowindex As Integer
        dgv.Rows.Clear()
        dgv.Rows.Clear()
        Label10.Text = ""
        Label11.Text = ""
        Label12.Text = ""
        For i As Integer = 0 To dt1.Rows.Count - 1
            rowindex = dgv.NewRowIndex
            dgv.Rows.Add()
            ' Cell 1 gets a running number from 1 up instead of slno. A row picked through
            ' "colselect" after this load therefore puts that number into Label6.
            dgv.Rows(i).Cells(1).Value = i + 1
            dgv.Rows(i).Cells(2).Value = dt1.Rows(i).Item(1)
            dgv.Rows(i).Cells(3).Value = dt1.Rows(i).Item(2)
            dgv.Rows(i).Cells(4).Value = dt1.Rows(i).Item(4)
            Dim strtype As String
            strtype = CType(dt1.Rows(i).Item(4), String)
            If strtype = "Debit" Then
                dgv.Rows(i).Cells(5).Value = dt1.Rows(i).Item(3)
            Else
                dgv.Rows(i).Cells(6).Value = dt1.Rows(i).Item(3)
            End If
        Next

        For i As Integer = 0 To dgv.Rows.Count - 2

            Label10.Text = Val(Label10.Text) + dgv.Rows(i).Cells(5).Value
            Label11.Text = Val(Label11.Text) + dgv.Rows(i).Cells(6).Value
            Label12.Text = Val(Label11.Text) - Val(Label10.Text)
            If Val(Label12.Text) >= 0 Then
                Label12.ForeColor = Color.Green
            Else
                Label12.ForeColor = Color.Red
            End If
        Next
        Return dt1
    End Function
    ''' <summary>
    ''' Reloads the grid with the current filters and, when any rows come back, passes the table,
    ''' the date range, both balances and the three totals to PrintPriview. The totals and balances
    ''' are read back from the labels and boxes with Val.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Try
            Dim dtbyserach As New DataTable

            If cbotype.Text = "Expense" Then
                ' The pattern here ends in "%" only, so purposes are matched by prefix. The grid
                ' that btncurrent_Click shows uses a contains match, so the printed rows can
                ' differ from it for the same search text.
                dtbyserach = LoadGrid(" and [type]= 'Other Payments Accounts' and purpose like @purpose ", "", txtsearch.Text.Trim & "%")
            ElseIf cbotype.Text = "Income" Then
                dtbyserach = LoadGrid(" and [type]= 'Other Receipts Account' and purpose like @purpose ", "", txtsearch.Text.Trim & "%")
            ElseIf cbotype.Text = "" Then
                dtbyserach = LoadGrid(" and purpose like @purpose ", "", txtsearch.Text.Trim & "%")
            Else
                dtbyserach = LoadGrid(" and [type]= @type and purpose like @purpose ", cbotype.Text, txtsearch.Text.Trim & "%")
            End If
            ' An empty result shows a message and opens no preview.
            If dtbyserach.Rows.Count > 0 Then
                PrintPriview.lblprint.Text = 12
                PrintPriview.CashBal = Val(Me.txtCbal.Text)
                PrintPriview.BankBal = Val(Me.txtBbal.Text)
                PrintPriview.DtIncome = dtbyserach
                PrintPriview.DtFromDate = Me.dtpFrom.Value.ToShortDateString
                PrintPriview.DtToDate = Me.dtpTo.Value.ToShortDateString
                PrintPriview.TotExp = Val(Me.Label10.Text)
                PrintPriview.TotINc = Val(Me.Label11.Text)
                PrintPriview.Diff = Val(Me.Label12.Text)
                PrintPriview.Show()
            Else
                MsgBox("No Records to Print", MsgBoxStyle.Information)
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub dtp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp.ValueChanged

    End Sub
End Class
