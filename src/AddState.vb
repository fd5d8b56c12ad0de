' Maintains the StateMaster table of state names and codes from a form: Save inserts a row, Delete
' marks it with status=1, and Modify rewrites its name and code. The grid and the Search combo
' list only rows with status=0, and picking a row from either copies it into the text boxes and
' stores its slno in selslno. Delete and Modify then act on that stored id. The caption of btnAdd
' serves as the mode switch. Rows flagged use_status=1 cannot be picked for change. After each
' successful write the form is reset and the grid reloaded.
Imports System.Data.SqlClient
Public Class AddState
    Dim SoftType As String
    Dim op As New operations
    Dim con As New connectionclass
    Dim fc As New Finantialclass
    ''' <summary>
    ''' Id of the row last picked from the grid or the combo. Delete and Modify both act on it. It
    ''' is set back to 0 when the picked row is in use, and the refresh button leaves it as it is.
    ''' </summary>
    Dim selslno As Integer
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim x As Integer
        Dim al As String
        ' The caption of btnAdd is the form's mode. "Save" inserts a new state. Any other caption,
        ' set to "Delete" by Select or Search, soft-deletes the selected state.
        If btnAdd.Text = "Save" Then
            If txtstate.Text = "" Then
                MsgBox("Please Enter state name ", MsgBoxStyle.Information, "state")
                txtstate.Focus()
                Exit Sub
            ElseIf txtstatecode.Text = "" Then
                MsgBox("please enter state code ", MsgBoxStyle.Information, "Code")
                txtstatecode.Focus()
                Exit Sub
            End If
            ' Name and code are trimmed and uppercased before the check and the insert, so " abc "
            ' is tested and stored as "ABC".
            al = checkalre(txtstate.Text.Trim.ToUpper)
            ' On a duplicate, x stays 0, so the success block below is skipped and the form keeps
            ' its mode.
            If al = "Exist" Then
                MsgBox("Already Exist", MsgBoxStyle.Information, "Code")
                txtstate.Text = ""
                txtstate.Focus()
            Else
                x = Insert(txtstate.Text.Trim.ToUpper, txtstatecode.Text.Trim.ToUpper)
            End If
        Else
            x = delete(selslno)
        End If

        ' x is the row count returned by ExecuteNonQuery. The reset turns the caption back to
        ' "Save", and the reload refreshes the year box and the grid.
        If x > 0 Then
            MsgBox("Completed Successfully")
            btnrefresh_Click(sender, e)
            AddState_Load(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Returns "Exist" or "No" rather than a Boolean. The SQL match follows the database's
    ''' comparison rules, and the first returned row must also equal the argument under VB string
    ''' comparison.
    ''' </summary>
    Function checkalre(ByVal state As String) As String
        checkalre = "No"
        Dim Da As New SqlDataAdapter("select state,state_code from StateMaster where state=@state", con.dupcon)
        Da.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 200).Value = state
        Dim Dt As New DataTable
        Da.Fill(Dt)
        If Dt.Rows.Count > 0 Then
            If Not IsDBNull(Dt.Rows(0).Item(0)) Then
                If state = Dt.Rows(0).Item(0) Then
                    checkalre = "Exist"
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Works like checkalre but leaves out row id, so a row may keep its own name when only its
    ''' code changes.
    ''' </summary>
    Function checkalremo(ByVal state As String, ByVal id As Integer) As String
        checkalremo = "No"
        Dim Da As New SqlDataAdapter("select state,state_code from StateMaster where state=@state and slno<>@id", con.dupcon)
        Da.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 200).Value = state
        Da.SelectCommand.Parameters.Add("@id", SqlDbType.VarChar, 200).Value = id
        Dim Dt As New DataTable
        Da.Fill(Dt)
        If Dt.Rows.Count > 0 Then
            If Not IsDBNull(Dt.Rows(0).Item(0)) Then
                If state = Dt.Rows(0).Item(0) Then
                    checkalremo = "Exist"
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Soft delete: the row stays in the table, but with status=1 it drops out of fetchdataall and
    ''' the Search list. Returns the number of rows updated.
    ''' </summary>
    Function delete(ByVal slno As Integer) As Integer
        Dim cmd As New SqlCommand("update stateMaster set status=1 where slno=@slno", con.dupcon)
        cmd.Parameters.Add("@slno", SqlDbType.BigInt).Value = slno
        delete = 0
        ' The shared connection is opened only if closed and is closed after the command.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        delete = cmd.ExecuteNonQuery
        con.dupcon.Close()
    End Function
    ''' <summary>
    ''' Sets only state and state_code. Returns the number of rows inserted.
    ''' </summary>
    Function Insert(ByVal state As String, ByVal code As String) As Integer
        Dim cmd As New SqlCommand("insert into stateMaster(state,state_code) values(@state,@code)", con.dupcon)
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 200).Value = state
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 200).Value = code
        Insert = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Insert = cmd.ExecuteNonQuery
        con.dupcon.Close()
    End Function

    ''' <summary>
    ''' Also runs after each successful save, delete or modify to reload the display.
    ''' fetch_fina_year must return at least one row. Its first two columns are joined with "/", so
    ''' values A and B show as "A/B".
    ''' </summary>
    Private Sub AddState_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtfyear As New DataTable
        dtfyear = fc.fetch_fina_year()
        txtfyear.Text = dtfyear.Rows(0).Item(0) & "/" & dtfyear.Rows(0).Item(1)
        LoadGrid()
    End Sub

    Private Sub txtstate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtstatecode.Focus()
        End If
    End Sub

    Private Sub txtstate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Enter moves on to Save/Delete when it is enabled, otherwise to Modify.
    ''' </summary>
    Private Sub txtstatecode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstatecode.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnAdd.Enabled Then
                btnAdd.Focus()
            Else
                btnmodify.Focus()
            End If
        End If
    End Sub

    Private Sub txtstatecode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Returns the form to insert mode. The combo is hidden and Modify is disabled until a row is
    ''' picked again.
    ''' </summary>
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        txtstate.Text = ""
        txtstatecode.Text = ""
        btnAdd.Text = "Save"
        cmbcode.Visible = False
        btnmodify.Enabled = False
    End Sub

    ''' <summary>
    ''' The combo lists slno values of active rows, not names. Choosing one fires
    ''' cmbcode_SelectedIndexChanged_1.
    ''' </summary>
    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        cmbcode.Visible = True
        Dim idarr As New ArrayList
        idarr = autocompleteaddressoriginal()
        cmbcode.Items.Clear()
        For i As Integer = 0 To idarr.Count() - 1
            cmbcode.Items.Add(idarr.Item(i))
        Next
    End Sub
    ''' <summary>
    ''' Reads through con.sqlcon, unlike the other queries. A SqlException ends the read quietly,
    ''' and the list comes back with whatever was read before it.
    ''' </summary>
    Function autocompleteaddressoriginal() As ArrayList
        autocompleteaddressoriginal = New ArrayList
        autocompleteaddressoriginal.Clear()
        Try
            Dim cmd As New SqlCommand("select slno from  StateMaster where status=0", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim RDR As SqlDataReader
            RDR = cmd.ExecuteReader()
            While RDR.Read

                autocompleteaddressoriginal.Add(RDR(0))
            End While
            RDR.Close()
            con.sqlcon.Close()

        Catch ex As SqlException
        End Try
    End Function

    
    Private Sub cmbcode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dtd As New DataTable
        dtd = fetchdata(cmbcode.Text.Trim)
        If dtd.Rows.Count > 0 Then
            If Not IsDBNull(dtd.Rows(0).Item(0)) Then
                txtstate.Text = dtd.Rows(0).Item(0)
                txtstatecode.Text = dtd.Rows(0).Item(1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up by slno alone, whatever the row's status. The result is empty when no row has that
    ''' id.
    ''' </summary>
    Function fetchdata(ByVal slno As Integer) As DataTable
        Dim Da As New SqlDataAdapter("select state,state_code from StateMaster where slno=@slno", con.dupcon)
        Da.SelectCommand.Parameters.Add("@slno", SqlDbType.BigInt).Value = slno
        Dim Dt As New DataTable
        Da.Fill(Dt)
        Return Dt
    End Function

    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        Dim x As Integer
        Dim al As String
       
            If txtstate.Text = "" Then
                MsgBox("Please Enter state name ", MsgBoxStyle.Information, "state")
                txtstate.Focus()
            ElseIf txtstatecode.Text = "" Then
                MsgBox("please enter state code ", MsgBoxStyle.Information, "Code")
                txtstatecode.Focus()

            Else
                ' The id is the one last chosen with Select or the Search combo box.
                al = checkalremo(txtstate.Text.Trim.ToUpper, selslno)
                If al = "Exist" Then
                    MsgBox("Already Exist", MsgBoxStyle.Information, "Code")
                    txtstate.Text = ""
                    txtstate.Focus()

                Else
                    x = modify(txtstate.Text.Trim.ToUpper, txtstatecode.Text.Trim.ToUpper, selslno)
                End If
                ' x stays 0 when a duplicate was found, so no message or reset follows.
                If x > 0 Then
                    MsgBox("Completed Successfully")
                    btnrefresh_Click(sender, e)
                    AddState_Load(sender, e)
                End If

            End If
       
    End Sub
    ''' <summary>
    ''' The table columns are slno(0), state(1), state_code(2). They map to grid cells 4, 2 and 3,
    ''' and cell 1 gets a running number. For example, the third row with slno 17 shows 3 in cell 1
    ''' and 17 in cell 4. Select reads the state from cell 2 and the id from cell 4.
    ''' </summary>
    Sub LoadGrid()
        Try
            Dim dt As DataTable = New DataTable
            Dim idx As Integer
            dgv.Rows.Clear()
            dt = fetchdataall()

            For i As Integer = 0 To dt.Rows.Count - 1


                ' NewRowIndex is read before Rows.Add, so idx points at the row that the add
                ' creates.
                idx = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(idx).Cells(1).Value = (i + 1)
                dgv.Rows(idx).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(idx).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(idx).Cells(4).Value = dt.Rows(i).Item(0)
            Next
        Catch ex As NullReferenceException
        End Try
    End Sub
    Function fetchdataall() As DataTable
        Dim Da As New SqlDataAdapter("select slno,state,state_code from StateMaster where status=0", con.dupcon)
        Dim Dt As New DataTable
        Da.Fill(Dt)
        Return Dt
    End Function
    ''' <summary>
    ''' Returns the number of rows updated, which is 0 when slno matches no row.
    ''' </summary>
    Function modify(ByVal state As String, ByVal code As String, ByVal slno As Integer) As Integer
        Dim cmd As New SqlCommand("update stateMaster set state=@state,state_code=@code where slno=@slno", con.dupcon)
        cmd.Parameters.Add("@slno", SqlDbType.BigInt).Value = slno
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 200).Value = state
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 200).Value = code
        modify = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        modify = cmd.ExecuteNonQuery
        con.dupcon.Close()
    End Function


    ''' <summary>
    ''' The combo text is an slno, converted to Integer for the lookup. An in-use row stays shown in
    ''' the boxes, but the mode goes back to Save and selslno to 0, so neither Delete nor Modify can
    ''' reach it. Otherwise the form switches to Delete/Modify for that id.
    ''' </summary>
    Private Sub cmbcode_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbcode.SelectedIndexChanged
        Dim dtd As New DataTable
        dtd = fetchdata(cmbcode.Text.Trim)
        If dtd.Rows.Count > 0 Then
            If Not IsDBNull(dtd.Rows(0).Item(0)) Then
                txtstate.Text = dtd.Rows(0).Item(0)
                txtstatecode.Text = dtd.Rows(0).Item(1)
                selslno = CInt(cmbcode.Text.Trim)
                If alreadyused(txtstate.Text, selslno) = "Exist" Then
                    MsgBox("You can't able to modify,Already Used", MsgBoxStyle.Information, "State")
                    selslno = 0
                    btnAdd.Text = "Save"
                    btnmodify.Enabled = False
                Else
                    btnAdd.Text = "Delete"
                    btnmodify.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only clicks in the colbtnSelect column act. Any exception in the handler is ignored.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try


            Dim al As String
            If dgv.Columns(e.ColumnIndex).Name = "colbtnSelect" Then
                ' The trailing blank row's cell holds Nothing, which VB treats as equal to "", so
                ' clicking it resets the form.
                If dgv.CurrentRow.Cells(2).Value = "" Then
                    btnrefresh_Click(sender, e)
                    Exit Sub
                End If
                ' An in-use row only shows the message. Fields, mode and selslno keep whatever
                ' they held before.
                al = alreadyused(dgv.CurrentRow.Cells(2).Value, dgv.CurrentRow.Cells(4).Value)
                If al = "Exist" Then
                    MsgBox("You can't able to modify,Already Used", MsgBoxStyle.Information, "State")
                Else
                    btnmodify.Enabled = True
                    btnAdd.Text = "Delete"
                    btnmodify.Enabled = True
                    txtstate.Text = dgv.CurrentRow.Cells(2).Value
                    txtstatecode.Text = dgv.CurrentRow.Cells(3).Value
                    selslno = dgv.CurrentRow.Cells(4).Value
                    cmbcode.Text = dgv.CurrentRow.Cells(4).Value
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns "Exist" only for a row that has both this name and this id and is flagged
    ''' use_status=1. The name is then checked again against column 1 of the first returned row.
    ''' </summary>
    Function alreadyused(ByVal state As String, ByVal slno As Integer) As String
        alreadyused = "No"
        Dim Da As New SqlDataAdapter("select slno,state,state_code from StateMaster where state=@state and slno=@slno and use_status=1", con.dupcon)
        Da.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 200).Value = state
        Da.SelectCommand.Parameters.Add("@slno", SqlDbType.Int).Value = slno
        Dim Dt As New DataTable
        Da.Fill(Dt)
        If Dt.Rows.Count > 0 Then
            If Not IsDBNull(Dt.Rows(0).Item(0)) Then
                If state = Dt.Rows(0).Item(1) Then
                    alreadyused = "Exist"
                End If
            End If
        End If
    End Function

    Private Sub txtstate_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtstatecode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the name box moves focus to the code box.
    ''' </summary>
    Private Sub txtstate_KeyDown2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtstatecode.Focus()
        End If
    End Sub

    Private Sub txtstate_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtstate.TextChanged

    End Sub
End Class
