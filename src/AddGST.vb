' Lets the user assign CGST and SGST (or IGST) rates to machine_stock rows with stocktype 'op' and
' write them back to the database. On load, cmbmake is filled with makes and the left grid dgv is
' filled with "company,model" items and their codes. When lblflag is "0", dgv lists items whose
' CGST and SGST are both zero; when it is "1", it lists items that already have a rate for the
' selected state. Rows move into dgv1 one at a time or all together, carrying the rates typed in
' txtcgst1 and txtsgst1, and they can be moved back. Submit writes each dgv1 row through updateGST
' and then reloads the form, while cmbstate switches entry between CGST plus SGST and IGST by
' comparing the chosen state with the company's state.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Public Class AddGST
    Dim con As New connectionclass
    Dim fc As New Finantialclass

    Private Sub AddGST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Fintable As New DataTable
        Fintable = fc.fetch_fina_year()
        Dim fin_year As String
        Try
            ' If the financial-year table has no rows, Rows(0) throws IndexOutOfRangeException,
            ' and the user is told to set the year. Loading then carries on instead of stopping.
            fin_year = Fintable.Rows(0).Item(0) & "/" & Fintable.Rows(0).Item(1)
        Catch ex As System.IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
        Try
            Dim state As String = ""
            state = fetchcompanystate()
            ' fetchcompanystate returns Nothing when the state is null or when no company row
            ' matches. Turning that into "" keeps the ToUpper calls below from failing.
            If state Is Nothing Then state = ""
            loadCat()
            loadCompanyItemSubCat()


            If cmbmake.Items.Count > 0 Then
                ' Selecting "-All-" can raise cmbmake_SelectedIndexChanged, which reloads dgv
                ' through loadCompanyItemSubCat.
                cmbmake.SelectedIndex = 0
            End If
            fetchstate()
            ' Setting the text to the company's state selects that state by default. When the text
            ' matches a list item, it can raise cmbstate_SelectedIndexChanged, which sets up the
            ' CGST/IGST entry boxes.
            cmbstate.Text = fetchcompanystate()
            If lblflag.Text = "1" Then
                ' With lblflag "1", a matching state shows the existing CGST and SGST columns and
                ' a different state shows IGST. For example, "Kerala" against "KERALA " matches
                ' after trimming and uppercasing, so CGST and SGST are shown. With lblflag "0",
                ' all three columns are hidden.
                If state.ToUpper = cmbstate.Text.Trim.ToUpper Then
                    dgv.Columns("colcgst1").Visible = True
                    dgv.Columns("colsgst1").Visible = True
                    dgv.Columns("coligst1").Visible = False
                Else
                    dgv.Columns("colcgst1").Visible = False
                    dgv.Columns("colsgst1").Visible = False
                    dgv.Columns("coligst1").Visible = True
                End If
            Else
                dgv.Columns("colcgst1").Visible = False
                dgv.Columns("colsgst1").Visible = False
                dgv.Columns("coligst1").Visible = False
            End If
        Catch ex As SqlException
            ' Any SqlException during loading closes this form and returns to the login form with
            ' both credential boxes cleared.
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        End Try

    End Sub
    Function fetchcompanystate() As String
        Dim str As String
        ' Reads every status=0 company row. If there are several, the last row read wins; a null
        ' state stops at once with a message and returns Nothing.
        Dim cmd As New SqlCommand("select state from companymaster where status=0", con.dupcon())
        Dim rd As SqlDataReader
        If (con.dupcon.State = ConnectionState.Closed) Then
            con.dupcon.Open()
        End If
        rd = cmd.ExecuteReader
        While rd.Read
            If rd(0) Is System.DBNull.Value Then
                MsgBox("Company GST No is not inserted", MsgBoxStyle.Information)
                rd.Close()
                Return Nothing
            End If
            str = rd(0)
        End While
        rd.Close()
        con.dupcon.Close()
        Return str

    End Function
    ''' <summary>
    ''' Clears cmbstate before refilling it, so repeated calls do not duplicate states. If the first
    ''' row's value is DBNull, no states are added at all.
    ''' </summary>
    Function fetchstate()
        Dim dt As New DataTable
        dt = fetch_stateall()
        cmbstate.Items.Clear()
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0).Item(0)) Then
                For i = 0 To dt.Rows.Count - 1
                    cmbstate.Items.Add(dt.Rows(i).Item(0))
                Next

            End If

        End If
    End Function
    ''' <summary>
    ''' A SqlException is passed on to the caller.
    ''' </summary>
    Function fetch_stateall() As DataTable
        Dim dt As New DataTable
        Try
            Dim da As New SqlDataAdapter("select distinct(state) from  StateMaster where status=0", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            con.sqlcon.Close()
        Catch ex As SqlException
            ' The exception is rethrown, so when this runs inside AddGST_Load, the load's
            ' SqlException handler sends the user back to login.
            Throw
        End Try
        Return dt
    End Function
    Function loadCat()
        Dim ary As New ArrayList
        Dim da As New SqlDataAdapter("select distinct(Company) from machine_stock where  status=0 and stocktype='op'", con.dupcon)
        Dim dt1 As New DataTable
        da.Fill(dt1)
        cmbmake.Items.Clear()
        If dt1.Rows.Count > 0 Then
            cmbmake.Items.Add("-All-")
            For jp As Integer = 0 To dt1.Rows.Count - 1
                cmbmake.Items.Add(dt1.Rows(jp).Item(0))
            Next
        End If

    End Function
    Function loadCompanyItemSubCat()
        Dim ary As New ArrayList
        Dim sql As String = ""
        Dim iRowIndex As Integer
        If lblflag.Text = "0" Then
            sql = "select Distinct company + ',' + model as item,code from machine_stock where   status=0 AND (CGST=0) AND (SGST=0)and stocktype='op' "
        Else
            sql = "select Distinct company + ',' + model as item,code,cgst,sgst from machine_stock where   status=0 and stocktype='op' and state=@state and ((CGST<>0) or (SGST <> 0))"
        End If
        Dim da As New SqlDataAdapter(sql, con.dupcon)
        If lblflag.Text <> "0" Then
            ' The state is trimmed and uppercased before matching, so "kerala " and "KERALA"
            ' select the same rows.
            da.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 250).Value = cmbstate.Text.Trim.ToUpper
        End If
        Dim dt1 As New DataTable
        da.Fill(dt1)
        dgv.Rows.Clear()
        If dt1.Rows.Count > 0 Then
            For i As Integer = 0 To dt1.Rows.Count - 1
                ' NewRowIndex is read before Add because the added row takes the position of the
                ' blank new row. With 3 data rows, NewRowIndex is 3, and the added row lands at
                ' index 3.
                iRowIndex = dgv.NewRowIndex
                dgv.Rows.Add()
                ' Query column 1 (code) goes to cell 0 and column 0 ("company,model") goes to cell
                ' 1. Submit later relies on cell 1 holding the "company,model" text.
                dgv.Rows(iRowIndex).Cells(0).Value = dt1.Rows(i).Item(1)
                dgv.Rows(iRowIndex).Cells(1).Value = dt1.Rows(i).Item(0)
                If lblflag.Text = "1" Then
                    dgv.Rows(iRowIndex).Cells("colcgst1").Value = dt1.Rows(i).Item(2)
                    dgv.Rows(iRowIndex).Cells("colsgst1").Value = dt1.Rows(i).Item(3)
                    ' The IGST cell shows the stored CGST value, because IGST entry saves its rate
                    ' in CGST. For example, a stored CGST of 18 with SGST 0 shows IGST 18.
                    dgv.Rows(iRowIndex).Cells("coligst1").Value = dt1.Rows(i).Item(2)
                End If

            Next

        End If
    End Function

    Private Sub btnselectall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselectall1.Click
        If txtcgst1.Text = "" Or Not IsNumeric(txtcgst1.Text) Then
            MsgBox("Enter CGST", MsgBoxStyle.Information, "Assign CGST")
            txtcgst1.Text = 0
            txtcgst1.Focus()
            Exit Sub
        End If
        If txtsgst1.Text = "" Or Not IsNumeric(txtsgst1.Text) Then
            MsgBox("Enter SGST", MsgBoxStyle.Information, "Assign SGST")
            txtsgst1.Text = 0
            txtsgst1.Focus()
            Exit Sub
        End If
        If txtcgst1.Text = 0 And txtsgst1.Text = 0 Then
            MsgBox("SGST or CGST must be greater than 0", MsgBoxStyle.Information, "Assign SGST")
            txtsgst1.Text = 0
            txtsgst1.Focus()
            Exit Sub
        End If

        Dim i, iRowIndex As Integer

        ' The loop stops at Count - 2 to skip the trailing blank new row. Each item gets the same
        ' typed rates, and dgv is emptied afterwards because every row has moved.
        For i = 0 To dgv.Rows.Count - 2
            iRowIndex = dgv1.NewRowIndex
            dgv1.Rows.Add()
            dgv1.Rows(iRowIndex).Cells(0).Value = dgv.Rows(i).Cells(0).Value
            dgv1.Rows(iRowIndex).Cells(1).Value = dgv.Rows(i).Cells(1).Value
            dgv1.Rows(iRowIndex).Cells(2).Value = txtcgst1.Text
            dgv1.Rows(iRowIndex).Cells(3).Value = txtsgst1.Text
        Next
        dgv.Rows.Clear()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim i, iRowIndex As Integer

        ' Moves every staged row back to dgv, copying only the code and item. The typed rates are
        ' dropped and will be taken again on the next transfer.
        For i = 0 To dgv1.Rows.Count - 2
            iRowIndex = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(iRowIndex).Cells(0).Value = dgv1.Rows(i).Cells(0).Value
            dgv.Rows(iRowIndex).Cells(1).Value = dgv1.Rows(i).Cells(1).Value

        Next
        dgv1.Rows.Clear()
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit1.Click
        ' When dgv1 holds only its blank new row, that cell is Nothing, which VB treats as equal
        ' to "", so submit is refused.
        If dgv1.Rows(0).Cells(1).Value = "" Then
            MsgBox("There is no data", MsgBoxStyle.Information, "Assign Data")
            Exit Sub
        Else
            Dim i, r As Integer

            For i = 0 To dgv1.Rows.Count - 2
                ' The "company,model" text is passed, not the code. r sums the counts of all rows,
                ' so the success message shows when any update changed a row.
                r = r + updateGST(dgv1.Rows(i).Cells(1).Value, dgv1.Rows(i).Cells(2).Value, dgv1.Rows(i).Cells(3).Value, cmbstate.Text)
            Next
            If r > 0 Then
                MsgBox("Updated Successfully", MsgBoxStyle.Information, "Assign Data")
                ' Reloading rebuilds dgv so the items just updated drop out of (or, for flag "1",
                ' refresh in) the list. dgv1 is then cleared of the submitted rows.
                AddGST_Load(sender, e)
                dgv1.Rows.Clear()

            End If

        End If


    End Sub
    Function updateGST(ByVal itemCODE As String, ByVal CGST As Double, ByVal SGST As String, ByVal state As String) As Integer

        ' The "company,model" text is split on commas: piece 0 is matched as COMPANY and piece 1
        ' as MODEL.
        Dim arry() = Split(itemCODE, ",")
        ' Updates every status=0 row with this company and model, whatever its code or stocktype,
        ' and also sets its state. The return value is the number of rows changed.
        Dim str As String = "update machine_stock set CGST=@CGST ,SGST=@SGST,TAXper=@tax,state=@state where COMPANY=@COMPANY AND MODEL=@MODEL and status=0"
        Dim cmd As New SqlCommand(str, con.sqlcon)
        cmd.Parameters.Add("@COMPANY", SqlDbType.VarChar, 100).Value = arry(0)
        cmd.Parameters.Add("@MODEL", SqlDbType.VarChar, 100).Value = arry(1)
        cmd.Parameters.Add("@CGST", SqlDbType.Float).Value = CGST
        cmd.Parameters.Add("@SGST", SqlDbType.Float).Value = SGST
        ' CGST is a Double and SGST is a String, so + adds them numerically. For example, CGST 9
        ' and SGST "9" store TAXper 18, and in IGST mode 18 plus "0" stores 18.
        cmd.Parameters.Add("@tax", SqlDbType.Float).Value = Val(CGST + SGST)
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 100).Value = state
        If (con.sqlcon.State = ConnectionState.Closed) Then
            con.sqlcon.Open()
        End If
        updateGST = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
    End Function

    Private Sub cmbmake_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbmake.SelectedIndexChanged
        ' "-All-" reuses the unfiltered loader. Any other make runs the same queries with an extra
        ' company filter and fills dgv with the same column mapping.
        If cmbmake.Text = "-All-" Then
            loadCompanyItemSubCat()
            Exit Sub
        Else
            Dim str As String = "", iRowIndex As Integer
            Dim ary As New ArrayList
            If lblflag.Text = "0" Then
                str = "select Distinct company + ',' + model as item,code from machine_stock where   status=0 AND (CGST=0) AND (SGST=0) and company=@company and stocktype='op'"
            Else
                str = "select Distinct company + ',' + model as item,code,cgst,sgst from machine_stock where   status=0 and company=@company and stocktype='op' and state=@state and ((CGST<>0) or (SGST <> 0))"
            End If

            Dim da As New SqlDataAdapter(str, con.dupcon)
            da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = cmbmake.Text
            If lblflag.Text = "1" Then
                da.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 250).Value = cmbstate.Text.Trim.ToUpper
            End If
            Dim dt1 As New DataTable
            da.Fill(dt1)
            dgv.Rows.Clear()
            If dt1.Rows.Count > 0 Then
                For i As Integer = 0 To dt1.Rows.Count - 1
                    iRowIndex = dgv.NewRowIndex
                    dgv.Rows.Add()
                    dgv.Rows(iRowIndex).Cells(0).Value = dt1.Rows(i).Item(1)
                    dgv.Rows(iRowIndex).Cells(1).Value = dt1.Rows(i).Item(0)
                    If lblflag.Text = "1" Then
                        dgv.Rows(iRowIndex).Cells("colcgst1").Value = dt1.Rows(i).Item(2)
                        dgv.Rows(iRowIndex).Cells("colsgst1").Value = dt1.Rows(i).Item(3)
                        dgv.Rows(iRowIndex).Cells("coligst1").Value = dt1.Rows(i).Item(2)
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub dgv_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        ' These rate checks run on any click of cell content in dgv, before the column is checked,
        ' so a bad rate blocks even non-button clicks.
        If txtcgst1.Text = "" Or Not IsNumeric(txtcgst1.Text) Then
            MsgBox("Enter CGST", MsgBoxStyle.Information, "Assign CGST")
            txtcgst1.Text = 0
            txtcgst1.Focus()
            Exit Sub
        End If
        If txtsgst1.Text = "" Or Not IsNumeric(txtsgst1.Text) Then
            MsgBox("Enter SGST", MsgBoxStyle.Information, "Assign SGST")
            txtsgst1.Text = 0
            txtsgst1.Focus()
            Exit Sub
        End If
        If txtcgst1.Text = 0 And txtsgst1.Text = 0 Then
            MsgBox("SGST or CGST must be greater than 0", MsgBoxStyle.Information, "Assign SGST")
            txtsgst1.Text = 0
            txtsgst1.Focus()
            Exit Sub
        End If

        If dgv.Columns(e.ColumnIndex).Name = "btntransfer" Then
            ' The row to move is taken from CurrentRow, not from e.RowIndex. Clicking the blank
            ' new row has no item in cell 1, so nothing moves.
            If dgv.CurrentRow.Cells(1).Value = Nothing Then
                Exit Sub
            Else
                Dim iRowIndex As Integer
                iRowIndex = dgv1.NewRowIndex

                dgv1.Rows.Add()
                dgv1.Rows(iRowIndex).Cells(0).Value = dgv.CurrentRow.Cells(0).Value
                dgv1.Rows(iRowIndex).Cells(1).Value = dgv.CurrentRow.Cells(1).Value
                dgv1.Rows(iRowIndex).Cells(2).Value = txtcgst1.Text
                dgv1.Rows(iRowIndex).Cells(3).Value = txtsgst1.Text
                ' The row is removed from dgv only after it has been copied into dgv1 with the
                ' typed rates, so each item sits in only one grid.
                dgv.Rows.Remove(dgv.CurrentRow)
            End If

        End If
    End Sub

    Private Sub dgv1_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick

        If dgv1.Columns(e.ColumnIndex).Name = "btnretransfer" Then
            ' Returning a row needs no rate checks. Only the code and item go back, and the row's
            ' rates are discarded.
            If dgv1.CurrentRow.Cells("Column2").Value = Nothing Then
                Exit Sub
            Else
                Dim Rowindex As Integer = dgv.Rows.Count
                Dim iRowIndex As Integer
                iRowIndex = dgv.NewRowIndex
                dgv.Rows.Add()

                dgv.Rows(iRowIndex).Cells(0).Value = dgv1.CurrentRow.Cells(0).Value
                dgv.Rows(iRowIndex).Cells(1).Value = dgv1.CurrentRow.Cells(1).Value
                dgv1.Rows.Remove(dgv1.CurrentRow)
            End If

        End If

    End Sub

    Private Sub txtcgst1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcgst1.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' In IGST mode txtsgst1 is disabled, so Enter skips straight to the select-all button.
            If Not txtsgst1.Enabled Then
                btnselectall1.Focus()
            Else
                txtsgst1.Focus()
            End If
        End If
    End Sub

    Private Sub txtsgst1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsgst1.KeyDown
        If e.KeyCode = Keys.Enter Then

            btnselectall1.Focus()

        End If
    End Sub

    Private Sub cmbstate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbstate.SelectedIndexChanged
        Dim state As String = ""
        state = fetchcompanystate()
        If state Is Nothing Then state = ""
        ' A matching state means intra-state entry: both boxes are enabled and dgv1 shows separate
        ' CGST and SGST columns.
        If state.Trim.ToUpper = cmbstate.Text.Trim.ToUpper Then
            txtsgst1.Enabled = True
            txtcgst1.Enabled = True
            Label6.Text = "Enter CGST"
            dgv1.Columns("colcgst").Visible = True
            dgv1.Columns("colsgst").Visible = True
            dgv1.Columns("colcgst").HeaderText = "CGST"
            If lblflag.Text = "1" Then

                If state.ToUpper = cmbstate.Text.Trim.ToUpper Then
                    dgv.Columns("colcgst1").Visible = True
                    dgv.Columns("colsgst1").Visible = True
                    dgv.Columns("coligst1").Visible = False
                Else
                    dgv.Columns("colcgst1").Visible = False
                    dgv.Columns("colsgst1").Visible = False
                    dgv.Columns("coligst1").Visible = True
                End If
            Else
                dgv.Columns("colcgst1").Visible = False
                dgv.Columns("colsgst1").Visible = False
                dgv.Columns("coligst1").Visible = False
            End If
        Else
            ' A different state means IGST: SGST is disabled and forced to 0, and the single rate
            ' typed in txtcgst1 goes into dgv1's CGST column, relabelled IGST. Submit therefore
            ' stores CGST = rate, SGST = 0 and TAXper = rate.
            txtsgst1.Enabled = False
            txtcgst1.Enabled = True
            txtsgst1.Text = 0
            Label6.Text = "Enter IGST"
            dgv1.Columns("colcgst").Visible = True
            dgv1.Columns("colsgst").Visible = False
            dgv1.Columns("colcgst").HeaderText = "IGST"
            If lblflag.Text = "1" Then
                dgv.Columns("colcgst1").Visible = False
                dgv.Columns("colsgst1").Visible = False
                dgv.Columns("coligst1").Visible = True
            Else
                dgv.Columns("colcgst1").Visible = False
                dgv.Columns("colsgst1").Visible = False
                dgv.Columns("coligst1").Visible = False
            End If
        End If
        If lblflag.Text = "1" Then
            ' With lblflag "1", the grid depends on the state, so it is reloaded for the current
            ' make using the new state.
            cmbmake_SelectedIndexChanged(cmbmake, EventArgs.Empty)
        End If
        txtcgst1.Focus()
    End Sub
End Class
