' Records cash deposits into bank accounts, letting a user add, change or delete a deposit while
' keeping the deposit row, the account balance, the company's cash in hand and two ledger entries
' in step. Form load generates a new deposit id, fills the grid for the financial year, shows cash
' in hand and lists bank names. Bank and branch choices then cascade into the branch and account
' lists. Selecting a grid row copies it into the boxes and into amt and accno, which modify and
' delete send as the earlier values. Each action runs its database calls in a fixed order, shows
' success only when every step returned a positive count, and then refreshes the form.
Imports System.Data.SqlClient

Public Class Depositform
    Dim con As New connectionclass
    Dim cc As New cashclass
    ''' <summary>
    ''' amt and accno hold the amount and account of the row last selected in the grid. They stay 0
    ''' and Nothing until a row is selected.
    ''' </summary>
    Dim amt As Double
    Dim accno As String
    Dim cmp As New companyregisteration
    Dim fc As New Finantialclass
    ''' <summary>
    ''' Rights are loaded at the end of form load from the user name on master1. Add, modify and
    ''' delete each test one right before doing anything.
    ''' </summary>
    Dim User As New clsUserRights
    
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If txtincharge.Text.Trim = "" Then
            MsgBox("Please enter the Person's name!", MsgBoxStyle.Information)
            txtincharge.Focus()
        ElseIf txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
            MsgBox("Please enter the amount!", MsgBoxStyle.Information)
            txtamt.Focus()
        ElseIf cbobank.Text.Trim = "" Then
            MsgBox("Please select the bank to deposit!", MsgBoxStyle.Information)
            cbobank.Focus()
        ElseIf cbobranch.Text.Trim = "" Then
            MsgBox("Please select the branch!", MsgBoxStyle.Information)
            cbobranch.Focus()
        ElseIf cboaccno.Text.Trim = "" Then
            MsgBox("please select the accno!", MsgBoxStyle.Information)
            cboaccno.Focus()
        ElseIf txtfyear.Text.Trim = "" Then
            MsgBox("Financial year is not set!", MsgBoxStyle.Information)
        ElseIf Val(txtamt.Text.Trim) > Val(txtcbal.Text.Trim) Then
            MsgBox("Deposit amount should be less than Current cash balance!", MsgBoxStyle.Information)
        Else
            Try
                Dim i, j, z, a, c As Integer
                Dim cmpny As String
                ' The deposit row is stored first under the id shown in lbldeid. Nothing else runs
                ' unless this returns a positive count.
                i = cc.insertinto_deposit(txtincharge.Text.Trim.ToUpper, CType(txtamt.Text.Trim, Double), ddate.Value.ToShortDateString, cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, lbldeid.Text, txtfyear.Text.Trim)
                cmpny = cmp.fetch_company

                If i > 0 Then
                    ' The same amount goes to updatebalance for the chosen account and to
                    ' updatecashstatus_formodify for the company returned by fetch_company.
                    z = cc.updatebalance(cbobank.Text.Trim, cbobranch.Text, cboaccno.Text, CType(txtamt.Text.Trim, Double))
                    a = cc.updatecashstatus_formodify(cmpny, CType(txtamt.Text.Trim, Double))

                    ' Ledger entries are written only when both balance calls returned positive.
                    ' Otherwise j and c keep 0 and no success message appears, though the deposit
                    ' row is already stored.
                    If z > 0 And a > 0 Then

                        ' The amount sits in the eighth argument, between two zeros, and the
                        ' deposit id and the person's name with a suffix tie the entry to this
                        ' deposit.
                        j = cc.addTransation(cc.generate_Trasaction_Id, cc.getBankId(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, ddate.Value.ToShortDateString, cboaccno.Text, 0, CType(txtamt.Text, Double), 0, lbldeid.Text, txtincharge.Text.Trim.ToUpper & "-" & "Amount by Deposit", txtfyear.Text.Trim)

                        ' For the cash entry the amount follows a leading zero, and the deposit id
                        ' is passed twice.
                        c = cc.addcashtransaction(cc.generate_cashTrasaction_Id, ddate.Value.ToShortDateString, 0, CType(txtamt.Text.Trim, Double), lbldeid.Text.Trim, txtincharge.Text.Trim.ToUpper & "-" & "Amount for deposit ", lbldeid.Text.Trim, txtfyear.Text.Trim)

                    End If
                    If j > 0 And c > 0 Then
                        MsgBox("Records Added successfully to the database!", MsgBoxStyle.Information)
                        loadgrid()
                        ' Refresh clears the boxes and reruns load, which gives the next entry a
                        ' fresh deposit id.
                        btnrefresh_Click(sender, e)
                       
                    End If

                End If

            Catch ex As Exception
                ' Any exception shows its message, brings up login, closes the shared connection
                ' and closes this form.
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                login.Show()
                con.dupcon.Close()
                Me.Close()
               
            End Try

        End If
    End Sub
    ''' <summary>
    ''' lbldeid, amt, accno and the Save button are left as they are; refresh sets the id and Save
    ''' again.
    ''' </summary>
    Sub clear()
        txtincharge.Text = ""
        txtamt.Text = ""
        cbobank.Text = ""
        cbobranch.Text = ""
        cboaccno.Text = ""
        btnmodify.Enabled = False
        btndelete.Enabled = False
    End Sub
    Sub loadgrid()
        Dim i As Integer
        Dim j As Integer
        Dim dt As New DataTable
        dt.Rows.Clear()
        dgv.Rows.Clear()
        dt = cc.loadgrid(txtfyear.Text.Trim)
        For i = 0 To dt.Rows.Count - 1
            ' NewRowIndex is read before Add, so the added row takes the blank new-row slot's
            ' index and is filled there.
            j = dgv.NewRowIndex
            dgv.Rows.Add()
            ' Serial numbers count from 1, so three rows show 1, 2, 3. Result columns 0 to 6 fill
            ' id, person, date, amount, bank, branch and account in that order.
            dgv.Rows(j).Cells("colslno").Value = i + 1
            dgv.Rows(j).Cells("colid").Value = dt.Rows(i).Item(0)
            dgv.Rows(j).Cells("colincharge").Value = dt.Rows(i).Item(1)
            dgv.Rows(j).Cells("coldate").Value = dt.Rows(i).Item(2)
            dgv.Rows(j).Cells("colamt").Value = dt.Rows(i).Item(3)
            dgv.Rows(j).Cells("colbank").Value = dt.Rows(i).Item(4)
            dgv.Rows(j).Cells("colbranch").Value = dt.Rows(i).Item(5)
            dgv.Rows(j).Cells("colaccno").Value = dt.Rows(i).Item(6)
        Next
    End Sub
    Function getbankname1() As DataTable
        Dim dt As New DataTable
        ' Only bank rows with status 0 are listed, and DISTINCT folds a bank with several branches
        ' into one entry.
        Dim da As New SqlDataAdapter("select distinct(bname) from bankcreation where status=0", con.dupcon)
        ' The shared connection is opened only if closed and closed again after the fill;
        ' getbranch and getaccno follow the same pattern.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function

    Sub loadbankname()
        Dim dt As New DataTable
        dt = getbankname1()
        cbobank.Items.Clear()
        For i = 0 To dt.Rows.Count - 1
            cbobank.Items.Add(dt.Rows(i).Item(0))
        Next
    End Sub
    Function getbranch(ByVal bname As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select distinct(place) from bankcreation where bname=@bname and status=0", con.dupcon)
        ' The bank name is bound as a VarChar(500) parameter rather than joined into the query
        ' text.
        da.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Sub loadbranch()
        Dim dt As New DataTable
        ' The bank box text is used as typed, so a name matching no row gives an empty branch
        ' list.
        dt = getbranch(cbobank.Text)
        cbobranch.Items.Clear()
        For i = 0 To dt.Rows.Count - 1
            cbobranch.Items.Add(dt.Rows(i).Item(0))
        Next
    End Sub
    Function getaccno(ByVal bname As String, ByVal place As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select distinct(accno) from bankcreation where bname=@bname and place=@place and status=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Sub loadaccno()
        Dim dt As New DataTable
        dt = getaccno(cbobank.Text, cbobranch.Text)
        cboaccno.Items.Clear()
        For i = 0 To dt.Rows.Count - 1
            cboaccno.Items.Add(dt.Rows(i).Item(0))
        Next
    End Sub
    ''' <summary>
    ''' Branch and account are emptied before reloading so no branch or account from the earlier
    ''' bank stays selected.
    ''' </summary>
    Private Sub cbobank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobank.SelectedIndexChanged
        cbobranch.Text = ""
        cboaccno.Text = ""
        loadbranch()
    End Sub

    Private Sub cbobranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobranch.SelectedIndexChanged
        cboaccno.Text = ""
        loadaccno()
    End Sub

    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        clear()
        Depositform_Load(sender, e)
        btnsave.Enabled = True
    End Sub

    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        If User.Right_To_Mod_Trn = False Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If txtincharge.Text.Trim = "" Then
            MsgBox("Please enter the Person's name!", MsgBoxStyle.Information)
            txtincharge.Focus()
        ElseIf txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
            MsgBox("Please enter the amount!", MsgBoxStyle.Information)
            txtamt.Focus()
        ElseIf cbobank.Text.Trim = "" Then
            MsgBox("Please select the bank to deposit!", MsgBoxStyle.Information)
            cbobank.Focus()
        ElseIf cbobranch.Text.Trim = "" Then
            MsgBox("Please select the branch!", MsgBoxStyle.Information)
            cbobranch.Focus()
        ElseIf cboaccno.Text.Trim = "" Then
            MsgBox("please select the accno!", MsgBoxStyle.Information)
            cboaccno.Focus()
        Else
            Try
                Dim i, j, z, a, c, y, k, l, h As Integer
                ' The stored deposit is rewritten under the selected id from lbldeid.
                i = cc.modify_deposit(txtincharge.Text.Trim.ToUpper, CType(txtamt.Text.Trim, Double), ddate.Value.ToShortDateString, cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper, lbldeid.Text)

                If i > 0 Then
                    ' The ledger entry found by deposit id is deleted and a new one written from
                    ' the edited values; the cash ledger below is handled the same way.
                    y = cc.deletetrans(cc.gettransid(lbldeid.Text.Trim))
                    c = cc.addTransation(cc.generate_Trasaction_Id, cc.getBankId(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper), cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, ddate.Value.ToShortDateString, cboaccno.Text, 0, CType(txtamt.Text, Double), 0, lbldeid.Text, txtincharge.Text.Trim.ToUpper & "-" & "Amount by Deposit", txtfyear.Text.Trim)

                    h = cc.delete_cashtrans(cc.getcashid(lbldeid.Text.Trim, lbldeid.Text.Trim))
                    a = cc.addcashtransaction(cc.generate_cashTrasaction_Id, ddate.Value.ToShortDateString, 0, CType(txtamt.Text.Trim, Double), lbldeid.Text.Trim, txtincharge.Text.Trim.ToUpper & "-" & "Amount for deposit ", lbldeid.Text.Trim, txtfyear.Text.Trim)

                End If

                ' If the deposit update returned 0, y, c, h and a stay 0 and no balance call runs.
                If y > 0 And c > 0 And h > 0 And a > 0 Then
                    ' The earlier account and amount go to modifybalance and updatecashstatus, the
                    ' edited ones to updatebalance and updatecashstatus_formodify. Changing 500 to
                    ' 700 sends 500 to the first pair and 700 to the second.
                    j = cc.modifybalance(accno, amt)
                    
                    z = cc.updatebalance(cbobank.Text.Trim, cbobranch.Text.Trim, cboaccno.Text.Trim, CType(txtamt.Text.Trim, Double))
                    k = cc.updatecashstatus(cmp.fetch_company, amt)
                    l = cc.updatecashstatus_formodify(cmp.fetch_company, CType(txtamt.Text.Trim, Double))
                  
                End If
                ' The message and refresh need all four balance calls positive; j, z, k and l stay
                ' 0 when the ledger group did not run.
                If j > 0 And z > 0 And k > 0 And l > 0 Then
                    MsgBox("Records modified successfuly!", MsgBoxStyle.Information)
                    loadgrid()
                    btnrefresh_Click(sender, e)
                    
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                con.dupcon.Close()
                login.Show()
                Me.Close()
                
            End Try

        End If
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If dgv.Columns(e.ColumnIndex).Name = "colselect" Then
            ' The cell value is an Object, and in VB Nothing compares equal to "", so clicking the
            ' blank new row clears the form instead of loading it.
            If dgv.CurrentRow.Cells("colid").Value = "" Then
                clear()
                Exit Sub
            End If
            btnmodify.Enabled = True
            btndelete.Enabled = True
            ' With Save disabled, Enter on the date moves focus to Modify.
            btnsave.Enabled = False
            txtincharge.Text = dgv.CurrentRow.Cells("colincharge").Value
            txtamt.Text = dgv.CurrentRow.Cells("colamt").Value
            cbobank.Text = dgv.CurrentRow.Cells("colbank").Value
            cbobranch.Text = dgv.CurrentRow.Cells("colbranch").Value
            cboaccno.Text = dgv.CurrentRow.Cells("colaccno").Value
            ' amt and accno come from the grid, not the boxes, so they keep the stored values
            ' whatever is typed later.
            amt = dgv.CurrentRow.Cells("colamt").Value
            accno = dgv.CurrentRow.Cells("colaccno").Value
            lbldeid.Text = dgv.CurrentRow.Cells("colid").Value
        End If
    End Sub

    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        If User.Right_To_Del_Trn = False Then
            MsgBox("You Have No Right To Delete Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If txtincharge.Text.Trim = "" Then
            MsgBox("Please enter the Person's name!", MsgBoxStyle.Information)
            txtincharge.Focus()
        ElseIf txtamt.Text.Trim = "" Or IsNumeric(txtamt.Text.Trim) = False Then
            MsgBox("Please enter the amount!", MsgBoxStyle.Information)
            txtamt.Focus()
        ElseIf cbobank.Text.Trim = "" Then
            MsgBox("Please select the bank to deposit!", MsgBoxStyle.Information)
            cbobank.Focus()
        ElseIf cbobranch.Text.Trim = "" Then
            MsgBox("Please select the branch!", MsgBoxStyle.Information)
            cbobranch.Focus()
        ElseIf cboaccno.Text.Trim = "" Then
            MsgBox("please select the accno!", MsgBoxStyle.Information)
            cboaccno.Focus()
        Else
            Dim i, j, y, h, z As Integer
            Try
                ' The deposit row is deleted first; balances and ledger entries are touched only
                ' if that returned a positive count.
                i = cc.delete_depost(lbldeid.Text.Trim)
                If i > 0 Then
                    j = cc.modifybalance(accno, amt)
                  
                    ' accno and amt are the values captured at selection, so edits to the boxes
                    ' before deleting do not change what is reversed.
                    y = cc.updatecashstatus(cmp.fetch_company, amt)
                    If j > 0 And y > 0 Then
                        ' Both ledger entries are looked up by the deposit id and removed only
                        ' after both balance calls succeeded.
                        h = cc.deletetrans(cc.gettransid(lbldeid.Text.Trim))
                        z = cc.delete_cashtrans(cc.getcashid(lbldeid.Text.Trim, lbldeid.Text.Trim))
                        If h > 0 And z > 0 Then
                            MsgBox("Records deleted successfully!", MsgBoxStyle.Information)
                            loadgrid()
                            btnrefresh_Click(sender, e)
                            
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Here an exception closes the connection and the form without showing a message.
                con.dupcon.Close()
                login.Show()
                Me.Close()
                
            End Try

        End If
    End Sub

    Private Sub Depositform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cashinhand As Double
        Dim dtcash As New DataTable
        Dim gid As String
        ' A new deposit id is generated on every load, so each refresh prepares the id for the
        ' next save.
        gid = cc.generate_deposit_Id
        lbldeid.Text = gid
        loadgrid()
        dtcash = cc.getcashinhand(cmp.fetch_company)
        ' With no cash row the balance shown is 0, so save refuses any positive amount.
        If dtcash.Rows.Count > 0 Then
            cashinhand = dtcash.Rows(0).Item(0)

        End If
        txtcbal.Text = cashinhand
        loadbankname()
        btnmodify.Enabled = False
        btndelete.Enabled = False
        Dim dt As New DataTable
        dt = fc.fetch_fina_year
        Try
            ' Year is shown as first column "/" second column. With no year row the box is left
            ' blank, and saving is refused while it is blank.
            txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
        Catch ex As System.IndexOutOfRangeException

        End Try
        User.SetUserRights(master1.lblUser.Text.Trim)

    End Sub

    ''' <summary>
    ''' Enter moves forward through person, amount, bank, branch, account and date; Escape in the
    ''' later boxes moves back one.
    ''' </summary>
    Private Sub txtincharge_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtincharge.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtamt.Focus()
        End If
    End Sub

    Private Sub txtamt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtamt.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbobank.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtincharge.Focus()
        End If
    End Sub

    Private Sub cbobank_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbobank.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbobranch.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtamt.Focus()
        End If
    End Sub

    Private Sub cbobranch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbobranch.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboaccno.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbobank.Focus()
        End If
    End Sub

    Private Sub cboaccno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboaccno.KeyDown
        If e.KeyCode = Keys.Enter Then
            ddate.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbobranch.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to Save when it is enabled, otherwise to Modify; Escape keeps focus on the date
    ''' as the start of the backward chain.
    ''' </summary>
    Private Sub ddate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ddate.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnsave.Enabled = True Then
                btnsave.Focus()
            Else
                btnmodify.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ddate.Focus()
        End If
    End Sub

    Private Sub txtamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtamt.TextChanged

    End Sub

End Class
