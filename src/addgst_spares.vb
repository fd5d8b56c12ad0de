' Assigns GST rates to active SPARES_STOCK items. Items load into dgv, filtered by category and by
' lblflag: "0" lists items with no CGST or SGST, and "1" lists items that already have rates for
' the selected state. The user moves items into dgv1, which stamps each with the rates typed in
' txtCST and txtsgst, and can move them back. Submit writes every dgv1 row through updateGST.
' Comparing the selected state with the company state decides whether two rates are entered or a
' single IGST rate, and which grid columns show.
Imports System.Data.SqlClient

Public Class addgst_spares
    ''' <summary>
    ''' Shared by every method here: the update and the state list use sqlcon, opened and closed
    ''' around each call, while the other reads use dupcon.
    ''' </summary>
    Dim con As New connectionclass
    Dim fc As New Finantialclass

    Private Sub AddGST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As New DataTable
        ds = fc.fetch_fina_year
        ' Only whether a first row exists is checked; an empty table makes Rows(0) throw
        ' IndexOutOfRangeException, which shows the prompt, and loading continues either way.
        Try
            Dim yr As String = ds.Rows(0).Item(0) & "/" & ds.Rows(0).Item(1)
        Catch ex As System.IndexOutOfRangeException
            MsgBox("Please set the financial year", 64)

        End Try
        Try
            ' The order matters: fetchstate clears cmbstate so its index resets, and selecting
            ' index 0 below then raises cmbstate_SelectedIndexChanged, which sets the tax mode
            ' and, with lblflag "1", reloads dgv for that state.
            loadCat()
            fetchstate()
            loadCompanyItemSubCat()

            ' Matches the "-All-" entry that loadCat adds only when at least one category exists.
            cmbcate.Text = "-All-"
            If cmbstate.Items.Count > 0 Then
                cmbstate.SelectedIndex = 0
            End If
        Catch ex As SqlException
            MsgBox(ex.Message, 64)
        End Try
    End Sub
    ''' <summary>
    ''' Opens sqlcon only when it is closed and closes it after filling; on a SqlException the
    ''' message is shown and the table is returned with whatever rows it holds.
    ''' </summary>
    Function fetch_stateall() As DataTable
        Dim ds As New DataTable
        Try
            Dim da As New SqlDataAdapter("select distinct(state) from  StateMaster where status=0", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(ds)
            con.sqlcon.Close()
        Catch ex As SqlException
            MsgBox(ex.Message, 64)
        End Try
        Return ds
    End Function
    ''' <summary>
    ''' Only the first row is tested for DBNull; if it is null, no state is added at all.
    ''' </summary>
    Function fetchstate()
        Dim ds As New DataTable
        ds = fetch_stateall()
        cmbstate.Items.Clear()
        If ds.Rows.Count > 0 Then
            If Not IsDBNull(ds.Rows(0).Item(0)) Then
                For i As Integer = 0 To ds.Rows.Count - 1 Step 1
                    cmbstate.Items.Add(ds.Rows(i).Item(0))
                Next
            End If
        End If
    End Function
    Function loadCat()

        Dim list As New ArrayList
        Dim sql As String
        ' SqlDataAdapter.Fill opens dupcon itself when it is closed and closes it again
        ' afterwards, so no explicit Open is needed.
        sql = "SELECT DISTINCT(category) FROM  SPARES_STOCK WHERE (status = 0)"
        Dim da As New SqlDataAdapter(sql, con.dupcon)
        Dim dt As New DataTable
        da.Fill(dt)
        cmbcate.Items.Clear()
        If dt.Rows.Count > 0 Then
            cmbcate.Items.Add("-All-")
            For i As Integer = 0 To dt.Rows.Count - 1 Step 1


                cmbcate.Items.Add(dt.Rows(i).Item(0))
            Next

        End If
    End Function

    ''' <summary>
    ''' Refills dgv with ItemCode in cell 0 and "itemname,subcategory" in cell 1, for the "-All-"
    ''' category.
    ''' </summary>
    Function loadCompanyItemSubCat()

        Dim list As New ArrayList
        Dim sql As String = ""
        If lblflag.Text = "0" Then
            ' Flag "0" lists only items whose CGST and SGST are both zero or null; flag "1" lists
            ' items in the chosen state that have at least one rate set.
            sql = "SELECT DISTINCT  itemname + ',' + subcategory  AS item,ItemCode FROM  SPARES_STOCK WHERE (status = 0)AND (CGST=0 or cgst IS NULL) AND (SGST=0 or sgst IS NULL)"
        Else
            sql = "SELECT DISTINCT itemname + ',' + subcategory  AS item,ItemCode,CGST,SGST FROM  SPARES_STOCK WHERE (status = 0)and state=@state AND ((CGST is not null ) or (SGST is not null) )"
        End If

        Dim da As New SqlDataAdapter(sql, con.dupcon)
        If lblflag.Text = "1" Then
            ' Trimmed and upper-cased to match the form in which updateGST stores the state.
            da.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 250).Value = cmbstate.Text.Trim.ToUpper
        End If
        Dim dt As New DataTable
        da.Fill(dt)
        dgv.Rows.Clear()
        If dt.Rows.Count > 0 Then


            For i As Integer = 0 To dt.Rows.Count - 1 Step 1
                ' NewRowIndex is the position of the empty new-row placeholder; Rows.Add inserts
                ' above it, so id addresses the row just added.
                Dim id As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(id).Cells(0).Value = dt.Rows(i).Item(1)
                dgv.Rows(id).Cells(1).Value = dt.Rows(i).Item(0)
                If lblflag.Text = "1" Then
                    dgv.Rows(id).Cells("colcgst1").Value = dt.Rows(i).Item(2)
                    dgv.Rows(id).Cells("colsgst1").Value = dt.Rows(i).Item(3)
                    ' IGST shows the stored CGST value, so an item with CGST 9 and SGST 9 displays
                    ' 9, 9 and 9.
                    dgv.Rows(id).Cells("coligst1").Value = dt.Rows(i).Item(2)

                End If
            Next

        End If
    End Function


    Private Sub btnselectall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselectall.Click

        ' The text boxes are compared as numbers through VB's implicit conversion, so "0" and
        ' "0.0" both count as zero below.
        If txtCST.Text = "" Or Not IsNumeric(txtCST.Text) Then
            MsgBox("Enter CGST", 64, "Assign CGST")
            txtCST.Text = 0
            txtCST.Focus()
            Exit Sub
        End If
        If txtsgst.Text = "" Or Not IsNumeric(txtsgst.Text) Then
            MsgBox("Enter SGST", 64, "Assign SGST")
            txtsgst.Text = 0
            txtsgst.Focus()
            Exit Sub

        End If
        ' Rejects only when both are zero, so CGST 0 with SGST 5 passes; in IGST mode txtsgst is
        ' forced to 0, so the CGST box must be above zero.
        If txtCST.Text = 0 And txtsgst.Text = 0 Then
            MsgBox("SGST or CGST must be greater than 0", 64, "Assign SGST")
            txtsgst.Text = 0
            txtsgst.Focus()
            Exit Sub
        End If
        ' Count - 2 skips the placeholder row at the end; every moved item gets the same rates,
        ' held as text from the boxes.
        For i As Integer = 0 To dgv.Rows.Count - 2 Step 1
            Dim id As Integer = dgv1.NewRowIndex
            dgv1.Rows.Add()
            dgv1.Rows(id).Cells(0).Value = dgv.Rows(i).Cells(0).Value
            dgv1.Rows(id).Cells(1).Value = dgv.Rows(i).Cells(1).Value
            dgv1.Rows(id).Cells(2).Value = txtCST.Text
            dgv1.Rows(id).Cells(3).Value = txtsgst.Text

        Next
        dgv.Rows.Clear()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Moves all items back and drops their entered rates; the placeholder row is skipped the
        ' same way.
        For i As Integer = 0 To dgv1.Rows.Count - 2 Step 1
            Dim id As Integer = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(id).Cells(0).Value = dgv1.Rows(i).Cells(0).Value
            dgv.Rows(id).Cells(1).Value = dgv1.Rows(i).Cells(1).Value

        Next
        dgv1.Rows.Clear()
    End Sub

    Private Sub cmbcate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbcate.SelectedIndexChanged
        ' "-All-" delegates to loadCompanyItemSubCat; any other text runs the same two queries
        ' with an exact category match added.
        If cmbcate.Text = "-All-" Then
            loadCompanyItemSubCat()
        Else
            Dim list As New ArrayList
            Dim sql As String = ""

            If lblflag.Text = "0" Then
                sql = "SELECT DISTINCT itemname + ',' + subcategory  AS item,ItemCode FROM  SPARES_STOCK WHERE (status = 0) and category=@category AND (CGST=0 or cgst is null) AND (SGST=0 or sgst is null)"
            Else
                sql = "SELECT DISTINCT itemname + ',' + subcategory  AS item,ItemCode,CGST,SGST FROM  SPARES_STOCK WHERE (status = 0) and state=@state and category=@category  AND ((CGST is not null) or (SGST is not null))"
            End If

            Dim da As New SqlDataAdapter(sql, con.dupcon)
            If lblflag.Text = "1" Then
                da.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 250).Value = cmbstate.Text.Trim.ToUpper
            End If
            da.SelectCommand.Parameters.Add("@category", SqlDbType.VarChar, 250).Value = cmbcate.Text

            Dim dt As New DataTable
            da.Fill(dt)
            dgv.Rows.Clear()
            If dt.Rows.Count > 0 Then


                For i As Integer = 0 To dt.Rows.Count - 1 Step 1
                    Dim id As Integer = dgv.NewRowIndex
                    dgv.Rows.Add()
                    dgv.Rows(id).Cells(0).Value = dt.Rows(i).Item(1)
                    dgv.Rows(id).Cells(1).Value = dt.Rows(i).Item(0)
                    If lblflag.Text = "1" Then
                        dgv.Rows(id).Cells("colcgst1").Value = dt.Rows(i).Item(2)
                        dgv.Rows(id).Cells("colsgst1").Value = dt.Rows(i).Item(3)
                        dgv.Rows(id).Cells("coligst1").Value = dt.Rows(i).Item(2)
                    End If
                Next

            End If
        End If

    End Sub
    Function fetchcompanystate() As String
        ' Returns the state of the last active company row read; if any row's state is null, a
        ' message is shown and an empty string is returned after closing the reader and dupcon.
        Dim cmd As New SqlCommand("select state from companymaster where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader
        Dim gst As String = ""

        rd = cmd.ExecuteReader
        While rd.Read()
            If rd.Item(0) Is System.DBNull.Value Then
                MsgBox("Company GST No is not inserted", 64)
                rd.Close()
                con.dupcon.Close()
                Return ""
            Else
                gst = rd.Item(0)
            End If


        End While
        rd.Close()
        con.dupcon.Close()
        Return gst
    End Function

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        ' This validation runs for a content click in any column, before the column is checked.
        If txtCST.Text = "" Or Not IsNumeric(txtCST.Text) Then
            MsgBox("Enter CGST", 64, "Assign CGST")
            txtCST.Text = 0
            txtCST.Focus()
            Exit Sub
        End If
        If txtsgst.Text = "" Or Not IsNumeric(txtsgst.Text) Then
            MsgBox("Enter SGST", 64, "Assign SGST")
            txtsgst.Text = 0
            txtsgst.Focus()
            Exit Sub

        End If
        If txtCST.Text = 0 And txtsgst.Text = 0 Then
            MsgBox("SGST or CGST must be greater than 0", 64, "Assign SGST")
            txtsgst.Text = 0
            txtsgst.Focus()
            Exit Sub
        End If
        If dgv.Columns(e.ColumnIndex).Name = "btntransfer" Then
            ' A row without an item code, such as the placeholder, is ignored.
            If dgv.CurrentRow.Cells(0).Value = Nothing Then
                Exit Sub
            End If
            Dim id As Integer = dgv1.NewRowIndex
            dgv1.Rows.Add()
            dgv1.Rows(id).Cells(0).Value = dgv.CurrentRow.Cells(0).Value
            dgv1.Rows(id).Cells(1).Value = dgv.CurrentRow.Cells(1).Value
            ' Rates are copied from the boxes at click time, so items moved at different times can
            ' carry different rates.
            dgv1.Rows(id).Cells(2).Value = txtCST.Text
            dgv1.Rows(id).Cells(3).Value = txtsgst.Text
            dgv.Rows.Remove(dgv.CurrentRow)
        End If
    End Sub

    Private Sub dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick
        If dgv1.Columns(e.ColumnIndex).Name = "btnretransfer" Then
            ' Rows with no value in Column2 are ignored; moving back keeps only the code and name.
            If dgv1.CurrentRow.Cells("Column2").Value = Nothing Then
                Exit Sub
            End If
            Dim id As Integer = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(id).Cells(0).Value = dgv1.CurrentRow.Cells(0).Value
            dgv.Rows(id).Cells(1).Value = dgv1.CurrentRow.Cells(1).Value
            dgv1.Rows.Remove(dgv1.CurrentRow)
        End If
    End Sub

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        ' With dgv1 empty, Rows(0) is the placeholder, whose Nothing value compares equal to "" in
        ' VB, so the message is shown.
        If dgv1.Rows(0).Cells(0).Value = "" Then
            MsgBox("There is no data", 64, "Assign Data")

        Else
            Dim result As Integer
            For i As Integer = 0 To dgv1.Rows.Count - 2 Step 1
                ' Cell 2 holds CGST, or IGST when the state differs from the company state; cell 3
                ' holds SGST, which is 0 in that mode.
                result = result + updateGST(dgv1.Rows(i).Cells(0).Value, dgv1.Rows(i).Cells(2).Value, dgv1.Rows(i).Cells(3).Value, cmbstate.Text.Trim.ToUpper)
            Next
            ' result sums the counts of all rows, so the success message and reload happen when
            ' any update changed a row.
            If result > 0 Then
                MsgBox("Updated Successfully", 64, "Assign Data")
                ' Reloads the financial-year check, the category and state lists and the item
                ' grid, so updated items drop out of the flag-"0" list.
                AddGST_Load(sender, e)
                dgv1.Rows.Clear()
            End If

        End If
    End Sub
    Function updateGST(ByVal itemcode As String, ByVal CGST As Double, ByVal SGST As String, ByVal state As String) As Integer
        ' Matches every active row with the item code, so the returned count can exceed one per
        ' item.
        Dim st As String = "update  SPARES_STOCK set CGST=@CGST ,SGST=@SGST,tax=@tax,state=@state where ItemCode=@itemcode and status=0"
        Dim cmd As New SqlCommand(st, con.sqlcon)

        cmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 100).Value = itemcode
        cmd.Parameters.Add("@CGST", SqlDbType.Float).Value = CGST
        cmd.Parameters.Add("@SGST", SqlDbType.Float).Value = SGST

        ' The string SGST is converted to a number when added to the Double CGST; for example,
        ' CGST 9 and SGST "9" store tax 18, and IGST 18 with SGST "0" stores 18.
        cmd.Parameters.Add("@tax", SqlDbType.Float).Value = Val(CGST + SGST)
        ' Written as the trimmed upper-case state text from cmbstate, the same form the flag-"1"
        ' queries filter on.
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 100).Value = cmbstate.Text.Trim.ToUpper

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If

        Dim result As Integer = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return result
    End Function

    Private Sub cmbstate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbstate.SelectedIndexChanged
        Dim cgst As String = ""
        cgst = fetchcompanystate()
        ' The same state as the company means both rates are entered; a different state switches
        ' to a single IGST rate.
        If cgst.Trim.ToUpper = cmbstate.Text.Trim.ToUpper() Then
            txtsgst.Enabled = True
            txtCST.Enabled = True
            Label3.Text = "Enter CGST"
            dgv1.Columns("colcgst").Visible = True
            dgv1.Columns("colsgst").Visible = True
            dgv1.Columns("colcgst").HeaderText = "CGST"
            If lblflag.Text = "1" Then
                If cgst.ToUpper = cmbstate.Text.Trim.ToUpper Then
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
            txtsgst.Enabled = False
            txtCST.Enabled = True
            ' In IGST mode SGST is fixed at 0 and the CGST column is relabelled, so the IGST value
            ' travels in the CGST cell and updateGST writes it to the CGST field.
            txtsgst.Text = 0
            Label3.Text = "Enter IGST"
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
        ' With flag "1" the list depends on the state, so dgv is reloaded through the category
        ' handler to keep the current category filter.
        If lblflag.Text = "1" Then
            cmbcate_SelectedIndexChanged(sender, e)
        End If
        txtCST.Focus()

    End Sub

    Private Sub txtCST_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCST.KeyDown
        ' Enter moves focus to txtsgst, or straight to the select-all button when SGST is disabled
        ' in IGST mode.
        If e.KeyCode = Keys.Enter Then
            If txtsgst.Enabled = False Then
                btnselectall.Focus()

            Else
                txtsgst.Focus()
            End If

        End If
    End Sub

    Private Sub txtsgst_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter after SGST moves focus to the select-all button.
            btnselectall.Focus()

        End If
    End Sub
End Class
