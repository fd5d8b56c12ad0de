''' <summary>
''' A Windows Forms screen for keeping service engineer records. It adds, modifies and deletes
''' records through the engineermasterclass object, and each action first checks the current user's
''' rights held in clsUserRights. After a local write reports 1, the form checks whether
''' connectionclass returns a non-empty connection string. If it does, the form passes the
''' SERVICE_ENGINEER_DETAILS table and a Where filter to ProgressBackgroundForOnline1.onlinecopy and
''' starts its background worker. A grid lists all engineers, a search box filters them by prefix,
''' and a select button in the grid loads a row into the edit fields. A SqlException in any handler
''' that catches one closes the form and shows login.
''' </summary>
Public Class engineermaster
    ''' <summary>
    ''' Data access object that supplies the next code, the duplicate-name check, insert, modify,
    ''' delete and both grid queries.
    ''' </summary>
    Dim eng As New engineermasterclass
    ''' <summary>
    ''' Form-level counter that loadgrid uses as its loop variable, so its value persists between
    ''' calls.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Loaded in the Load handler; its Right_To_Add_Mst, Right_To_Mod_Mst and Right_To_Del_Mst
    ''' flags gate the three buttons.
    ''' </summary>
    Dim User As New clsUserRights
    ''' <summary>
    ''' Used only for getconnstr; an empty result means no online copy is made after a write.
    ''' </summary>
    Dim con As New connectionclass

    ''' <summary>
    ''' Resets the form, fills the grid and the next code, then loads rights. The add, modify and
    ''' delete handlers call it again after a successful write to refresh everything.
    ''' </summary>
    Private Sub engineermaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        Try
            txtdesignation.SelectedIndex = 0
            ' Reuses the Clear button's handler to empty the fields and reload the full grid
            ' before the code is set.
            bntClear_Click(sender, e)
            cmbcode.Text = eng.getcode()
            ' Rights are keyed by the trimmed user name shown on master1's label, so they reflect
            ' whoever that label names when the form loads.
            User.SetUserRights(master1.lblUser.Text.Trim)
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Fields are checked in a fixed order: name, phone, designation, then address. The first empty
    ''' one gets a message and focus, and nothing is saved.
    ''' </summary>
    Private Sub bntAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntAdd.Click
        If User.Right_To_Add_Mst = False Then
            MsgBox("You have no right to Add master", MsgBoxStyle.Critical)
        Else
            Try

                If txtName.Text.Trim() = "" Then
                    MsgBox("please enter name ", vbInformation, "Name")
                    txtName.Focus()
                Else
                    If txtphone.Text.Trim() = "" Then
                        MsgBox("please enter a phone number ", vbInformation, "Phone Number")
                        txtphone.Focus()
                    Else
                        If txtdesignation.Text.Trim() = "" Then
                            MsgBox("please enter Designation ", vbInformation, "Designation")
                            txtdesignation.Focus()
                        Else
                            If txtaddress.Text.Trim() = "" Then
                                MsgBox("please enter address ", vbInformation, "Address")
                                txtaddress.Focus()
                            Else

                                ' Only phone text that IsNumeric accepts passes; for example
                                ' "12AB" is rejected and the box is cleared.
                                If Not txtphone.Text.Trim() = "" And Not IsNumeric(txtphone.Text.Trim()) Then
                                    MsgBox("please enter phone number in numbers ", vbInformation, "Phone")
                                    txtphone.Clear()
                                    txtphone.Focus()
                                Else
                                    Dim chkname As Integer
                                    Dim add As Integer
                                    ' Name and designation are compared trimmed and upper-cased,
                                    ' so "raj" and "RAJ " with the same designation count as the
                                    ' same. A result of 1 stops before any insert.
                                    chkname = eng.nameCheck(txtName.Text.Trim.ToUpper, txtdesignation.Text.Trim.ToUpper)
                                    If chkname = 1 Then
                                        MsgBox("Name already entered !", MsgBoxStyle.Exclamation, "Change Name")
                                        txtName.Clear()
                                        txtName.Focus()
                                        Exit Sub
                                    End If
                                    ' The code saved is a fresh eng.getcode() result, not the text
                                    ' in cmbcode. The join date passes through ToShortDateString
                                    ' and CDate, so only its date part is kept.
                                    add = eng.sqlinsert(eng.getcode(), CDate(dtpDateofjoining.Value.ToShortDateString()), txtName.Text.Trim(), txtaddress.Text.Trim(), txtphone.Text.Trim(), txtphone.Text.Trim(), txtdesignation.Text.Trim())
                                    ' Any result other than 1 is reported as a failure.
                                    If add = 1 Then
                                        Dim one As String = ""
                                        one = con.getconnstr()
                                        ' With no online connection string, the save is only local
                                        ' and the user just gets the success message.
                                        If Not one = "" Then
                                            ProgressBackgroundForOnline1.Label5.Text = "Online Connection attained!.. copying started.."
                                            ' The filter limits the online copy to the single row
                                            ' with the largest Slno in SERVICE_ENGINEER_DETAILS.
                                            ProgressBackgroundForOnline1.onlinecopy("SERVICE_ENGINEER_DETAILS", " Where slno=(Select MAX(Slno) from SERVICE_ENGINEER_DETAILS)")
                                            ProgressBackgroundForOnline1.ProgressBar1.Value = 0
                                            ' RunWorkerAsync throws InvalidOperationException if
                                            ' the worker is still busy, so it is only started when
                                            ' the last copy has ended. The bar is reset first so
                                            ' the new run starts from zero.
                                            If ProgressBackgroundForOnline1.BackgroundWorker1.IsBusy Then
                                                MsgBox("Data added. Online copy is still running, please try again later", vbInformation, "Added")
                                            Else
                                                ProgressBackgroundForOnline1.BackgroundWorker1.RunWorkerAsync()
                                            End If

                                        Else
                                            MsgBox("Data added successfully", vbInformation, "Added")
                                        End If
                                        ' The fields are cleared before Load runs again, so the
                                        ' grid and next code shown reflect the new record.
                                        clear()
                                        engineermaster_Load(sender, e)
                                    Else
                                        MsgBox("Failed to add ", vbInformation, "Failed")
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Catch ex As SqlClient.SqlException
                Me.Close()
                login.Show()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same rights check and field order as Add, but a code must be selected first. There is no
    ''' numeric phone check and no duplicate-name check, and the user must confirm with Yes.
    ''' </summary>
    Private Sub bntModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntModify.Click
        If User.Right_To_Mod_Mst = False Then
            MsgBox("You have no right to Modify master", MsgBoxStyle.Critical)
        Else
            Try
                If cmbcode.Text.Trim() = "" Then
                    MsgBox("Please select Engineer code", vbInformation, "Invalid")
                    cmbcode.Focus()
                Else
                    If txtName.Text.Trim() = "" Then
                        MsgBox("Please enter name ", vbInformation, "Name")
                        txtName.Focus()
                    Else
                        If txtphone.Text.Trim() = "" Then
                            MsgBox("Please enter phone number ", vbInformation, "Phone")
                            txtphone.Focus()
                        Else
                            If txtdesignation.Text.Trim() = "" Then
                                MsgBox("Please enter Designation ", vbInformation, "Designation")
                                txtdesignation.Focus()
                            Else
                                If txtaddress.Text.Trim() = "" Then
                                    MsgBox("Please enter address ", vbInformation, "Address")
                                    txtaddress.Focus()
                                Else
                                    If MsgBox("Are you sure want to modify Engineer", MsgBoxStyle.YesNo, "Modify Engineer") = vbYes Then
                                        Dim modi As Integer
                                        ' Values are passed untrimmed, unlike in Add, and the date
                                        ' is parsed from the picker's Text with CDate.
                                        modi = eng.sqlmodify(cmbcode.Text, CDate(dtpDateofjoining.Text), txtName.Text, txtaddress.Text, txtphone.Text, txtphone.Text, txtdesignation.Text)
                                        If modi = 1 Then
                                            Dim one As String = ""
                                            one = con.getconnstr()
                                            If Not one = "" Then
                                                ProgressBackgroundForOnline1.Label5.Text = "Online Connection attained!.. Updation started.."
                                                ' Single quotes in the code are doubled before it
                                                ' goes into the SQL literal, so a code O'1 becomes
                                                ' 'O''1'.
                                                ProgressBackgroundForOnline1.onlinecopy("SERVICE_ENGINEER_DETAILS", " Where EmpCode='" & cmbcode.Text.Replace("'", "''") & "'")
                                                ProgressBackgroundForOnline1.ProgressBar1.Value = 0
                                                If ProgressBackgroundForOnline1.BackgroundWorker1.IsBusy Then
                                                    MsgBox("Data modified. Online copy is still running, please try again later", vbInformation, "Updated")
                                                Else
                                                    ProgressBackgroundForOnline1.BackgroundWorker1.RunWorkerAsync()
                                                End If

                                            Else
                                                MsgBox("Data modified successfully", vbInformation, "Updated")
                                            End If
                                            clear()
                                            engineermaster_Load(sender, e)
                                        Else
                                            MsgBox("Failed to modify ", vbInformation, "Failed")
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Catch ex As SqlClient.SqlException
                Me.Close()
                login.Show()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A delete needs a code and a non-empty name, which normally means a row was picked from the
    ''' grid. An empty name reports failure without calling eng.
    ''' </summary>
    Private Sub bntDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntDelete.Click
        If User.Right_To_Del_Mst = False Then
            MsgBox("You have no right to Remove master", MsgBoxStyle.Critical)
        Else
            Try
                If cmbcode.Text = "" Then
                    MsgBox("Please select a code", vbInformation, "Invalid")
                    Exit Sub
                Else
                    If txtName.Text <> "" Then
                        If MsgBox("Are you sure want to delete the engineer", MsgBoxStyle.YesNo, "Delete Engineer") = vbYes Then
                            ' This copy of the code is what builds the online filter below.
                            Dim srlno As String = cmbcode.Text
                            Dim del As Integer
                            del = eng.sqldelete(cmbcode.Text)
                            If del = 1 Then
                                Dim one As String = ""
                                one = con.getconnstr()
                                If Not one = "" Then
                                    ProgressBackgroundForOnline1.Label5.Text = "Online Connection attained!.. removing started.."
                                    ' Same quote doubling as in Modify, so the filter matches the
                                    ' deleted EmpCode exactly.
                                    ProgressBackgroundForOnline1.onlinecopy("SERVICE_ENGINEER_DETAILS", " Where EmpCode='" & srlno.Replace("'", "''") & "'")
                                    ProgressBackgroundForOnline1.ProgressBar1.Value = 0
                                    If ProgressBackgroundForOnline1.BackgroundWorker1.IsBusy Then
                                        MsgBox("Data deleted. Online copy is still running, please try again later", vbInformation, "Deleted")
                                    Else
                                        ProgressBackgroundForOnline1.BackgroundWorker1.RunWorkerAsync()
                                    End If

                                Else
                                    MsgBox("Data deleted successfully", vbInformation, "Deleted")
                                End If
                                clear()
                                engineermaster_Load(sender, e)


                            Else
                                MsgBox("Failed to delete ", vbInformation, "Failed")
                            End If
                        End If
                    Else
                        MsgBox("Failed to delete ", vbInformation, "Failed")
                    End If
                End If
            Catch ex As SqlClient.SqlException
                Me.Close()
                login.Show()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Resets every entry control and empties the grid. cmbcode ends empty and enabled because
    ''' Clear runs after the getcode assignment, so callers set the code again afterwards. Setting
    ''' SelectedIndex to 0 needs at least one designation item.
    ''' </summary>
    Private Sub clear()
        cmbcode.Text = eng.getcode()
        cmbcode.Clear()
        cmbcode.Enabled = True
        txtName.Clear()
        txtaddress.Clear()
        txtphone.Clear()
        dgv.Rows.Clear()
        txtdesignation.SelectedIndex = 0
        txtName.Focus()
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            ' Only clicks in the colbtnSelect column act. Cells 1 to 6 hold code, name, join date,
            ' address, phone and designation, the same order both grid fillers use.
            If dgv.Columns(e.ColumnIndex).Name = "colbtnSelect" Then
                dgv.CurrentRow.Selected = True
                ' The code box is locked while a loaded record is edited; clear re-enables it.
                cmbcode.Enabled = False
                cmbcode.Text = dgv.CurrentRow.Cells(1).Value
                txtName.Text = dgv.CurrentRow.Cells(2).Value
                ' loadgrid stores the raw value in cell 3, while the search handler stores a
                ' trimmed string there, so this assignment gets either form.
                dtpDateofjoining.Value = dgv.CurrentRow.Cells(3).Value
                txtaddress.Text = dgv.CurrentRow.Cells(4).Value
                txtphone.Text = dgv.CurrentRow.Cells(5).Value
                txtdesignation.Text = dgv.CurrentRow.Cells(6).Value
            End If
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves forward through name, join date, address, phone, designation and then the Add
    ''' button; Escape in each later field moves back one step.
    ''' </summary>
    Private Sub txtName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpDateofjoining.Focus()
        End If
    End Sub

    Private Sub dtpDateofjoining_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDateofjoining.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtaddress.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtName.Focus()
        End If
    End Sub

    Private Sub txtaddress_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtaddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtphone.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            dtpDateofjoining.Focus()
        End If
    End Sub

    Private Sub txtphone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtphone.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtdesignation.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtaddress.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Empties the fields, reloads every engineer into the grid, then shows the next code from
    ''' getcode.
    ''' </summary>
    Private Sub bntClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntClear.Click
        Try
            clear()
            loadgrid()
            ' clear leaves cmbcode empty, so the next code must be written back here.
            cmbcode.Text = eng.getcode()
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Fills columns 1 to 6 from items 0 to 5 of fetchdetailsengineerforloadgrid and leaves column
    ''' 0 for the select button. It clears the grid first, so repeated calls do not duplicate rows.
    ''' </summary>
    Sub loadgrid()
        dgv.Rows.Clear()
        Dim dt As New DataTable
        dt = eng.fetchdetailsengineerforloadgrid()
        For i = 0 To dt.Rows.Count - 1
            ' The row index comes from NewRowIndex just before Add. The same i also indexes the
            ' data table row being copied.
            i = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0).ToString.Trim
            dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1).ToString.Trim
            dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
            dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(3).ToString.Trim
            dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(4).ToString.Trim
            dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(5).ToString.Trim
        Next
    End Sub

    Private Sub txtItemGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemGroup.TextChanged
        Try
            Dim dt As New DataTable
            Dim add As Integer
            ' Each keystroke runs a new query with "%" appended, so typing "ra" searches with the
            ' pattern "ra%", and an empty box gives "%".
            dt = eng.fetchdetailsengineer(txtItemGroup.Text.Substring(0) & "%")
            dgv.Rows.Clear()
            For i As Integer = 0 To dt.Rows.Count - 1
                add = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0).ToString.Trim
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1).ToString.Trim
                ' Unlike loadgrid, the join date is stored here as a trimmed string.
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(2).ToString.Trim
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(3).ToString.Trim
                dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(4).ToString.Trim
                dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(5).ToString.Trim
            Next
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Enter from designation jumps to the Add button, and Escape goes back to phone.
    ''' </summary>
    Private Sub txtdesignation_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtdesignation.KeyDown
        If e.KeyCode = Keys.Enter Then
            bntAdd.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtphone.Focus()
        End If
    End Sub
End Class
