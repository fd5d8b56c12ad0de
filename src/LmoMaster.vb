' Maintains a master list of LMO records, each with a generated code, name, region, panchayath,
' address and phone, through a form that adds, edits, removes and searches them. Most reads and
' writes go through the lmomasterclass instance, and the user-rights object gates add, modify and
' remove before any validation runs. Picking a grid row copies it into the input boxes and locks
' the code box, so the later modify or remove acts on that row's code. After each successful
' change the load routine runs again, which refreshes the next code, the autocomplete lists, the
' grid and the rights. Any SqlException in a handler closes the form and returns to the login
' screen.
Imports System.Data.SqlClient
Public Class LmoMaster
    Dim lmo As New lmomasterclass
    ''' <summary>
    ''' Shared loop counter used by both grid-filling routines.
    ''' </summary>
    Dim i As Integer
    Private User As New clsUserRights
    Private Con As New connectionclass
    ''' <summary>
    ''' Opened on first use by IsAlreadyExist or GetRecords and then left open, so later removal
    ''' checks reuse the same connection.
    ''' </summary>
    Dim Con1 As New SqlConnection(Con.dupconstr())
    ''' <summary>
    ''' Runs in this order: propose the next code, fill the suggestion lists, load the grid, then
    ''' apply the current user's rights. Add, modify and remove all call it again to refresh the
    ''' form after a change.
    ''' </summary>
    Private Sub LmoMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            cbolmocode.Text = (lmo.NEWLmo())
            autocompletelmo()
            autocompletelmocircle()
            loadgrid1()
            txtLmo.Focus()
            Call User.SetUserRights(master1.lblUser.Text)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the name box's suggestion list with the names from lmo.AutoCompleteLmo, so a name
    ''' entered since the last load appears only after a reload.
    ''' </summary>
    Public Sub autocompletelmo()
        Dim acsc As New AutoCompleteStringCollection()
        acsc = lmo.AutoCompleteLmo
        txtLmo.AutoCompleteCustomSource = acsc
        txtLmo.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtLmo.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    ''' <summary>
    ''' Suggestions for the region box come from lmo.AutoCompleteLmocircle and are refreshed the
    ''' same way as the name list.
    ''' </summary>
    Public Sub autocompletelmocircle()
        Dim acsc As New AutoCompleteStringCollection()
        acsc = lmo.AutoCompleteLmocircle
        txtLmoRegion.AutoCompleteCustomSource = acsc
        txtLmoRegion.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtLmoRegion.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    
    ''' <summary>
    ''' Clears the inputs and unlocks the code box, reloads every record and proposes a fresh code,
    ''' discarding any grid selection.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        Try
            txtLmo.Focus()
            clear()


            loadgrid1()
            cbolmocode.Text = (lmo.NEWLmo())

        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Source columns 0 to 5 go into grid cells 1 to 6, and cell 0 is left unset. Because the grid
    ''' is cleared first, each Rows.Add lands at index i, so Rows(i) is the row just added. Any
    ''' exception is swallowed, so a failed fetch leaves the grid empty or partly filled.
    ''' </summary>
    Sub loadgrid1()
        Try
            Me.dgv.Rows.Clear()
            Dim dt As New DataTable
            dt.Clear()
            dt = lmo.fetchdetailslmoforloadgrid()
            Me.dgv.Rows.Clear()
            For i = 0 To dt.Rows.Count - 1
                Dim index As Integer
                index = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(i).Cells(5).Value = dt.Rows(i)(4)
                dgv.Rows(i).Cells(6).Value = dt.Rows(i)(5)
                
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Appends a wildcard to the search text so it matches as a prefix: typing "KA" sends "KA%".
    ''' Rows fill cells 1 to 6 the same way as the full load.
    ''' </summary>
    Sub searchlmodetails()
        Try
            Me.dgv.Rows.Clear()
            Dim dt1 As New DataTable
            dt1 = lmo.searchbylmo(txtItemGroup.Text.Substring(0) + "%")
            For i = 0 To dt1.Rows.Count - 1
                Dim index As Integer
                index = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt1.Rows(i)(0)
                dgv.Rows(i).Cells(2).Value = dt1.Rows(i)(1)
                dgv.Rows(i).Cells(3).Value = dt1.Rows(i)(2)
                dgv.Rows(i).Cells(4).Value = dt1.Rows(i)(3)
                dgv.Rows(i).Cells(5).Value = dt1.Rows(i)(4)
                dgv.Rows(i).Cells(6).Value = dt1.Rows(i)(5)
            Next
        Catch ex As Exception When Not TypeOf ex Is SqlException
        End Try
    End Sub

    
    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        ' The rights check comes before any input is read, so a user without rights never reaches
        ' validation.
        If User.Right_To_Add_Mst = False Then
            MsgBox("You have no right to add Masters", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            ' The trimmed, upper-cased text is written back into the boxes, so the duplicate
            ' check, the insert and the screen all use the same form.
            txtLmo.Text = txtLmo.Text.Trim.ToUpper
            txtLmoRegion.Text = txtLmoRegion.Text.Trim.ToUpper
            If txtLmo.Text.Trim = "" Then
                MsgBox("Please enter Lmo", MsgBoxStyle.Information, "Lmo")
                txtLmo.Focus()


            ElseIf txtLmoRegion.Text.Trim = "" Then
                MsgBox("Please specify lmo region", MsgBoxStyle.Information, "Lmo Region")
                txtLmoRegion.Focus()
            ElseIf txtpanchayath.Text.Trim = "" Then
                MsgBox("Please specify panchayath", MsgBoxStyle.Information, "Panchayath")
                txtpanchayath.Focus()
            ElseIf txtlmoaddress.Text.Trim = "" Then
                MsgBox("Please enter address", MsgBoxStyle.Information, "Address")
                txtlmoaddress.Focus()
            ElseIf txtPhone.Text = "" Or Not IsNumeric(txtPhone.Text.Trim) Then
                MsgBox("Please enter the phone no.", MsgBoxStyle.Information, "Phone no")
                txtPhone.Clear()
                txtPhone.Focus()
            Else
                Dim ok As String
                ' The duplicate check is keyed on name, region and panchayath together. Only a
                ' return value exactly equal to this message text counts as a duplicate, and any
                ' other value goes on to the insert.
                ok = lmo.Checklmoforduplication(txtLmo.Text.Trim.ToUpper, txtLmoRegion.Text.Trim.ToUpper, txtpanchayath.Text.Trim.ToUpper)
                If ok = "The Lmo already entered !" Then
                    MsgBox("The Lmo already entered !", MsgBoxStyle.Exclamation, "Change Lmo")
                    clear()

                    txtLmo.Focus()
                    Exit Sub                   

                Else

                    Dim i As Integer
                    ' Asks for a new code again at insert time rather than reusing the one shown
                    ' in the code box. CInt requires that code to be numeric.
                    i = lmo.AddLmo(CInt(lmo.NEWLmo()), txtLmo.Text.Trim.ToUpper, txtLmoRegion.Text.Trim.ToUpper, txtpanchayath.Text.Trim.ToUpper, txtlmoaddress.Text.Trim, txtPhone.Text)
                    MsgBox("Lmo details entered sucessfully to the database!", MsgBoxStyle.Information, "Entered Sucessfully")
                    clear()


                    ' Reruns the load routine to propose the next code and show the new row in the
                    ' grid and suggestion lists.
                    LmoMaster_Load(sender, e)
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Re-enables the code box, which a grid selection disables. The code text itself is left for
    ''' the caller to reset.
    ''' </summary>
    Sub clear()
        txtLmo.Text = ""
        txtLmoRegion.Text = ""
        txtlmoaddress.Text = ""
        txtPhone.Text = ""
        cbolmocode.Enabled = True
        txtpanchayath.Clear()

    End Sub
    ''' <summary>
    ''' Unlike add, the values here are not written back trimmed and upper-cased, and the phone only
    ''' has to be non-blank.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If User.Right_To_Mod_Mst = False Then
            MsgBox("You have no right to modify master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try

            If txtLmo.Text.Trim = "" Then
                MsgBox("Please enter Lmo", MsgBoxStyle.Information, "Lmo")
                txtLmo.Focus()
            ElseIf txtLmoRegion.Text.Trim = "" Then
                MsgBox("Please specify lmo region", MsgBoxStyle.Information, "Lmo Region")
                txtLmoRegion.Focus()
            ElseIf txtlmoaddress.Text.Trim = "" Then
                MsgBox("Please enter address", MsgBoxStyle.Information, "Address")
                txtlmoaddress.Focus()
            ElseIf txtpanchayath.Text.Trim = "" Then
                MsgBox("Please specify panchayath", MsgBoxStyle.Information, "Panchayath")
                txtpanchayath.Focus()
            ElseIf txtPhone.Text.Trim = "" Then
                MsgBox("Please enter the phone no.", MsgBoxStyle.Information, "Phone no")
                txtPhone.Focus()
                txtPhone.Focus()
            ElseIf cbolmocode.Text.Trim = "" Then
                MsgBox("Please select a code", MsgBoxStyle.Information, "Invalid")
                cbolmocode.Focus()
            Else

                ' ModifyLmo gets the code from the code box, which is locked after a grid pick,
                ' and every field. The edit counts as a success only when it returns exactly 1.
                If MsgBox("You can only Modify Address and Phone Number. Are you sure want to continue", MsgBoxStyle.YesNo, "Modify Lmo") = MsgBoxResult.Yes Then
                    
                    Dim i As Integer
                    i = lmo.ModifyLmo(CInt(cbolmocode.Text), txtLmo.Text.ToUpper, txtLmoRegion.Text.ToUpper, txtpanchayath.Text.Trim.ToUpper, txtlmoaddress.Text, txtPhone.Text)
                    If i = 1 Then


                        MsgBox("Lmo details modified sucessfully to the database!", MsgBoxStyle.Information, "Lmo Modified")
                        clear()
                        LmoMaster_Load(sender, e)
                    Else
                        MsgBox("Failed to modify the Lmo details", MsgBoxStyle.Information, "Failed")
                    End If
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Removal is refused when any of six dependent tables still holds an open row (status 0) for
    ''' the same name, region and panchayath. If no record matches the code, all six checks are
    ''' skipped.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If User.Right_To_Del_Mst = False Then
            MsgBox("You have no right to Remove master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
        Dim T As New DataTable
        ' Column 0 is the name, 1 the region and 2 the panchayath, in the order GetRecords selects
        ' them. Every check below relies on this order.
        T = GetRecords(cbolmocode.Text.Trim)

        If T.Rows.Count > 0 Then
            'COMPLAINT_RECORDS
            If IsAlreadyExist("complaint_records", CStr(T.Rows(0)(0)), CStr(T.Rows(0)(1)), CStr(T.Rows(0)(2))) = True Then
                MsgBox("Transaction Exist...You Can't Remove This LMO", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Sorry")
                Exit Sub
            End If
            'MACHINE_HISTORY
            If IsAlreadyExist("machine_history", CStr(T.Rows(0)(0)), CStr(T.Rows(0)(1)), CStr(T.Rows(0)(2))) = True Then
                MsgBox("Transaction Exist...You Can't Remove This LMO", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Sorry")
                Exit Sub
            End If
            'Machine_Sale_master
            If IsAlreadyExist("machine_sale_master", CStr(T.Rows(0)(0)), CStr(T.Rows(0)(1)), CStr(T.Rows(0)(2))) = True Then
                MsgBox("Transaction Exist...You Can't Remove This LMO", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Sorry")
                Exit Sub
            End If
            'STAMPING_DETAILS
            If IsAlreadyExist("stamping_details", CStr(T.Rows(0)(0)), CStr(T.Rows(0)(1)), CStr(T.Rows(0)(2))) = True Then
                MsgBox("Transaction Exist...You Can't Remove This LMO", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Sorry")
                Exit Sub
            End If
            'STAMPINGREQUEST
            If IsAlreadyExist("stampingrequest", CStr(T.Rows(0)(0)), CStr(T.Rows(0)(1)), CStr(T.Rows(0)(2))) = True Then
                MsgBox("Transaction Exist...You Can't Remove This LMO", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Sorry")
                Exit Sub
            End If
            'STAMPINGREQUESTMASTER
            If IsAlreadyExist("stampingrequestmaster", CStr(T.Rows(0)(0)), CStr(T.Rows(0)(1)), CStr(T.Rows(0)(2))) = True Then
                MsgBox("Transaction Exist...You Can't Remove This LMO", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Sorry")
                Exit Sub
            End If
        End If
            ' An empty code reaches this point because GetRecords finds no row for it and the
            ' dependency checks are skipped.
            If cbolmocode.Text = "" Then
                MsgBox("Please select an lmo to remove", MsgBoxStyle.Information, "Select Lmo")
            Else
                If MsgBox("Are you sure want to remove lmo", MsgBoxStyle.YesNo, "Remove Lmo") = MsgBoxResult.Yes Then
                    Dim i As Integer
                    ' A return of exactly 1 means one row was removed. Any other count shows the
                    ' failure message.
                    i = lmo.RemoveLmo(CInt(cbolmocode.Text))
                    If i = 1 Then
                        MsgBox("Lmo details removed sucessfully from the database!", MsgBoxStyle.Information, "Lmo Removed")
                        ' Here the form reloads before the inputs are cleared, the reverse of the
                        ' order used by add and modify.
                        LmoMaster_Load(sender, e)
                        clear()
                    Else
                        MsgBox("Failed to remove", MsgBoxStyle.Information, "Failed")
                    End If
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        Catch ex As InvalidCastException
            MsgBox("Failed to remove", MsgBoxStyle.Information, "Failed")
        End Try
    End Sub
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            ' Only clicks in the select-button column load a row. Clicks in any other column are
            ' ignored.
            If Me.dgv.Columns(e.ColumnIndex).Name = "colbtnSelect" Then
                Try


                    Me.dgv.CurrentRow.Selected = True
                    ' Locking the code box keeps the picked row's code in place for modify and
                    ' remove until clear unlocks it.
                    cbolmocode.Enabled = False
                    ' Grid cells 1 to 6 are copied back in the same order loadgrid1 filled them.
                    ' An exception part-way through is swallowed and leaves the earlier boxes
                    ' filled.
                    cbolmocode.Text = dgv.CurrentRow.Cells(1).Value
                    txtLmo.Text = dgv.CurrentRow.Cells(2).Value
                    txtLmoRegion.Text = dgv.CurrentRow.Cells(3).Value
                    txtpanchayath.Text = dgv.CurrentRow.Cells(4).Value
                    txtlmoaddress.Text = dgv.CurrentRow.Cells(5).Value
                    txtPhone.Text = dgv.CurrentRow.Cells(6).Value
                Catch ex As Exception
                End Try

            End If

        Catch ex As SqlException
            Me.Close()
            login.Focus()
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves forward along name, region, panchayath, address, phone and then the add button.
    ''' Escape moves one box back.
    ''' </summary>
    Private Sub txtLmo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLmo.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtLmoRegion.Focus()
        End If
    End Sub
    Private Sub txtLmoRegion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLmoRegion.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtpanchayath.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtLmo.Focus()
        End If
    End Sub
    Private Sub txtpanchayath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpanchayath.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtlmoaddress.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtLmoRegion.Focus()
        End If
    End Sub
    Private Sub txtlmoaddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtlmoaddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPhone.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtpanchayath.Focus()
        End If
    End Sub
    Private Sub txtPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPhone.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnEnter.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtlmoaddress.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Every keystroke reruns the prefix search, so clearing this box shows every record whose name
    ''' starts with anything.
    ''' </summary>
    Private Sub txtItemGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemGroup.TextChanged
        Try
            searchlmodetails()
        Catch ex As SqlException
            Me.Close()
            login.Show()

        End Try
    End Sub
    Private Function IsAlreadyExist(ByVal Tbl As String, ByVal Lmo As String, ByVal Circle As String, ByVal Panchayath As String) As Boolean
        If Con1.State = ConnectionState.Closed Then Con1.Open()
        Dim D As New DataTable
        If Tbl.ToUpper <> "STAMPINGREQUESTMASTER" And Tbl.ToUpper <> "STAMPINGREQUEST" Then
            ' The comparison upper-cases the table name, so callers may pass it in any case.
            Dim da As New SqlDataAdapter("select * from " & Tbl & " where lmo=@lmo and " & IIf(Tbl.ToUpper = "COMPLAINT_RECORDS" Or Tbl.ToUpper = UCase("servicemaster"), "lmocircle=@lmocircle", "lmoregion=@lmocircle") & " and panchayath=@panchayath and status=0 ", Con1)

            da.SelectCommand.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = Lmo
            da.SelectCommand.Parameters.Add("@lmocircle", SqlDbType.VarChar, 500).Value = Circle
            da.SelectCommand.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = Panchayath
            da.Fill(D)
        Else
            Dim da As New SqlDataAdapter("select * from " & Tbl & " where lmo=@lmo and circle=@lmocircle and panchayath=@panchayath and status=0 ", Con1)
            da.SelectCommand.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = Lmo
            da.SelectCommand.Parameters.Add("@lmocircle", SqlDbType.VarChar, 500).Value = Circle
            da.SelectCommand.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = Panchayath
            da.Fill(D)
        End If
        If D.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The code is bound as a varchar parameter, so a blank code simply returns an empty table
    ''' rather than failing.
    ''' </summary>
    Private Function GetRecords(ByVal LmoNo As String) As DataTable
        If Con1.State = ConnectionState.Closed Then Con1.Open()
        Dim D As New DataTable
        Dim da As New SqlDataAdapter("select lmo,lmoregion,panchayath from lmo_details where lmocode=@code", Con1)
        da.SelectCommand.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = LmoNo
        da.Fill(D)
        Return D

    End Function
    

    ''' <summary>
    ''' Shows the state form as a child of master1 at (0, 25) and hides this form rather than
    ''' closing it, so its fields and grid keep their values.
    ''' </summary>
    Private Sub btnstateadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnstateadd.Click
        AddState.MdiParent = master1
        AddState.Location = New Point(0, 25)
        Me.Visible = False
        AddState.Show()
    End Sub
End Class
