' A Windows form for assigning CGST and SGST rates to spare-part items in SPARES_STOCK, working
' only on rows whose status is 0. On load it fills the category combo and the upper grid dgv with
' items that already have a nonzero CGST or SGST. The user types rates into txtCST and txtsgst and
' moves items into the pending grid dgv1, one at a time or all at once. A pending item can be
' moved back, and it then shows its stored rates again. Button2 writes each pending row through
' updateGST and then reloads the form's lists.
Imports System.Data.SqlClient
Public Class updategst_spares
    ''' <summary>
    ''' Grids and the combo are filled through con.dupcon, while updateGST opens and closes
    ''' con.sqlcon on its own.
    ''' </summary>
    Dim con As New connectionclass
    Dim fc As New Finantialclass
    Private Sub UpdateGst_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim dta As New DataTable
        dta = fc.fetch_fina_year()
        Try
            ' An empty financial-year table makes Rows(0) throw IndexOutOfRangeException, so the
            ' message appears and loading carries on.
            Dim fy As String = dta.Rows(0).Item(0) & "/" & dta.Rows(0).Item(1)
        Catch ex As System.IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
        Try
            loadCat()
            loadCompanyItemSubCat()
            ' The combo is filled before "-All-" is chosen, and cmbcate_SelectedIndexChanged maps
            ' "-All-" to the unfiltered item list.
            cmbcate.Text = "-All-"
        Catch ex As SqlException
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Function loadCat()
        Dim itenamearr As New ArrayList()
        Dim itemadp As New SqlDataAdapter("SELECT DISTINCT(category) FROM SPARES_STOCK WHERE (status = 0)", con.dupcon)
        Dim sdt As New DataTable
        itemadp.Fill(sdt)
        cmbcate.Items.Clear()
        ' "-All-" is added only when at least one category exists, so an empty table leaves the
        ' combo with no entries.
        If sdt.Rows.Count > 0 Then
            cmbcate.Items.Add("-All-")
            For i As Integer = 0 To sdt.Rows.Count - 1 Step 1
                cmbcate.Items.Add(sdt.Rows(i).Item(0))
            Next
        End If
    End Function
    Public Function loadCompanyItemSubCat()
        Dim itenamearr As New ArrayList()
        ' The second column joins item name and subcategory with a comma, and the query leaves out
        ' items whose CGST and SGST are both zero.
        Dim itemadp As New SqlDataAdapter("SELECT DISTINCT ItemCode, itemname + ',' + subcategory  AS item,CGST,SGST FROM  SPARES_STOCK WHERE (status = 0) AND ((CGST<>0) or (SGST <> 0))", con.dupcon)
        Dim sdt As New DataTable
        itemadp.Fill(sdt)
        dgv.Rows.Clear()
        If sdt.Rows.Count > 0 Then
            For i As Integer = 0 To sdt.Rows.Count - 1 Step 1
                ' NewRowIndex is the new-row placeholder's position, which is where Rows.Add
                ' inserts, so j addresses the row just added while the placeholder moves down.
                Dim j As Integer = dgv.NewRowIndex()
                dgv.Rows.Add()
                dgv.Rows(j).Cells(0).Value = sdt.Rows(i).Item(0)
                dgv.Rows(j).Cells(1).Value = sdt.Rows(i).Item(1)
                dgv.Rows(j).Cells(2).Value = sdt.Rows(i).Item(2)
                dgv.Rows(j).Cells(3).Value = sdt.Rows(i).Item(3)
            Next
        End If
    End Function


    Private Sub cmbcate_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbcate.SelectedIndexChanged
        If cmbcate.Text = "-All-" Then
            loadCompanyItemSubCat()
        Else
            Dim itenamearr As New ArrayList()
            Dim itemadp As New SqlDataAdapter("SELECT DISTINCT ItemCode, itemname + ',' + subcategory  AS item,CGST,SGST FROM  SPARES_STOCK WHERE (status = 0) and category=@category  AND ((CGST<>0) or (SGST <> 0))", con.dupcon)
            ' The chosen category is sent as a parameter, and the same four columns are loaded
            ' into dgv as in the unfiltered list.
            itemadp.SelectCommand.Parameters.Add("@category", SqlDbType.VarChar, 250).Value = cmbcate.Text
            Dim sdt As New DataTable

            itemadp.Fill(sdt)
            dgv.Rows.Clear()
            If sdt.Rows.Count > 0 Then
                For i As Integer = 0 To sdt.Rows.Count - 1 Step 1
                    Dim j As Integer = dgv.NewRowIndex()
                    dgv.Rows.Add()
                    dgv.Rows(j).Cells(0).Value = sdt.Rows(i).Item(0)
                    dgv.Rows(j).Cells(1).Value = sdt.Rows(i).Item(1)
                    dgv.Rows(j).Cells(2).Value = sdt.Rows(i).Item(2)
                    dgv.Rows(j).Cells(3).Value = sdt.Rows(i).Item(3)
                Next
            End If
        End If

    End Sub

    Private Sub btnselectall_Click(sender As System.Object, e As System.EventArgs) Handles btnselectall.Click
        ' Blank or non-numeric rates reset the box to 0 and stop the transfer.
        If txtCST.Text = "" Or IsNumeric(txtCST.Text) = False Then
            MsgBox("Enter CGST", vbInformation, "Assign CGST")
            txtCST.Text = 0
            txtCST.Focus()
            Exit Sub
        End If
        If txtsgst.Text = "" Or IsNumeric(txtsgst.Text) = False Then
            MsgBox("Enter SGST", vbInformation, "Assign SGST")
            txtsgst.Text = 0
            txtsgst.Focus()
            Exit Sub
        End If
        ' VB converts the text to a number for these comparisons, so "0" and "0.0" both count as
        ' zero, while rates 0 and 5 pass.
        If txtCST.Text = 0 And txtsgst.Text = 0 Then
            MsgBox("SGST or CGST must be greater than 0", vbInformation, "Assign SGST")
            txtsgst.Text = 0
            txtsgst.Focus()
            Exit Sub
        End If
        ' Every listed item is added to the pending list with the entered rates, and the source
        ' grid is then emptied.
        For i As Integer = 0 To dgv.Rows.Count - 2 Step 1
            Dim j As Integer = dgv1.NewRowIndex
            dgv1.Rows.Add()
            dgv1.Rows(j).Cells(0).Value = dgv.Rows(i).Cells(0).Value
            dgv1.Rows(j).Cells(1).Value = dgv.Rows(i).Cells(1).Value
            ' The rates are stored as the text box strings, and updateGST converts them later.
            dgv1.Rows(j).Cells(2).Value = txtCST.Text
            dgv1.Rows(j).Cells(3).Value = txtsgst.Text
        Next
        dgv.Rows.Clear()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The current category's items are reloaded into dgv and the pending list is discarded, so
        ' nothing pending is saved.
        cmbcate_SelectedIndexChanged(sender, e)
        dgv1.Rows.Clear()
    End Sub

    Private Sub dgv_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        ' These checks run before the column-name test, so clicking content in any column of dgv
        ' shows them while the rates are invalid.
        If txtCST.Text = "" Or IsNumeric(txtCST.Text) = False Then
            MsgBox("Enter CGST", vbInformation, "Assign CGST")
            txtCST.Text = 0
            txtCST.Focus()
            Exit Sub
        End If
        If txtsgst.Text = "" Or IsNumeric(txtsgst.Text) = False Then
            MsgBox("Enter SGST", vbInformation, "Assign SGST")
            txtsgst.Text = 0
            txtsgst.Focus()
            Exit Sub
        End If
        If txtCST.Text = 0 And txtsgst.Text = 0 Then
            MsgBox("SGST or CGST must be greater than 0", vbInformation, "Assign SGST")
            txtsgst.Text = 0
            txtsgst.Focus()
            Exit Sub
        End If
        If dgv.Columns(e.ColumnIndex).Name = "btntransfer" Then
            ' The placeholder row's cells hold Nothing, so clicking its button does nothing.
            If dgv.CurrentRow.Cells(0).Value = Nothing Then
                Exit Sub
            Else
                Dim i As Integer = dgv1.NewRowIndex
                dgv1.Rows.Add()
                dgv1.Rows(i).Cells(0).Value = dgv.CurrentRow.Cells(0).Value
                dgv1.Rows(i).Cells(1).Value = dgv.CurrentRow.Cells(1).Value
                dgv1.Rows(i).Cells(2).Value = txtCST.Text
                dgv1.Rows(i).Cells(3).Value = txtsgst.Text
                dgv.Rows.Remove(dgv.CurrentRow)
            End If
        End If
    End Sub

    Private Sub dgv1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick
        If dgv1.Columns(e.ColumnIndex).Name = "btnretransfer" Then
            If dgv1.CurrentRow.Cells("Column2").Value = Nothing Then
                Exit Sub
            Else
                Dim sdt As DataTable
                Dim txtc As Double
                Dim txts As Double
                sdt = New DataTable
                ' A returned item shows the rates stored in the database, not its pending ones,
                ' and when no status-0 row matches, Val of the text boxes is used, giving 0 for
                ' non-numeric text.
                sdt = loadgst(dgv1.CurrentRow.Cells(0).Value)
                If sdt.Rows.Count > 0 Then
                    ' When several rows share the item code, the first returned row supplies both
                    ' rates.
                    txtc = sdt.Rows(0)(0)
                    txts = sdt.Rows(0)(1)
                Else
                    txtc = Val(txtCST.Text)
                    txts = Val(txtsgst.Text)
                End If
                Dim itemadpcount As Integer = dgv.Rows.Count
                Dim i As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(0).Value = dgv1.CurrentRow.Cells(0).Value
                dgv.Rows(i).Cells(1).Value = dgv1.CurrentRow.Cells(1).Value
                dgv.Rows(i).Cells(2).Value = txtc
                dgv.Rows(i).Cells(3).Value = txts
                dgv1.Rows.Remove(dgv1.CurrentRow)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the stored CGST and SGST of every status-0 row with this item code, and the table
    ''' may be empty.
    ''' </summary>
    Public Function loadgst(ByVal itemcode As String) As DataTable
        Dim itenamearr As New ArrayList()
        Dim itemadp As New SqlDataAdapter("SELECT CGST,SGST FROM  SPARES_STOCK WHERE (status = 0) and ItemCode=@ItemCode ", con.dupcon)
        itemadp.SelectCommand.Parameters.Add("@ItemCode", SqlDbType.VarChar, 250).Value = itemcode
        Dim sdt As New DataTable

        itemadp.Fill(sdt)
        Return sdt
    End Function

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' When dgv1 holds only its placeholder, Rows(0) is that row, and its Nothing value
        ' compares equal to "" in VB, so the message appears.
        If dgv1.Rows(0).Cells(0).Value = "" Then
            MsgBox("There is no data", vbInformation, "Assign Data")
            Exit Sub
        End If
        Dim updaterecord As Integer
        For i As Integer = 0 To dgv1.Rows.Count - 2 Step 1
            ' Each pending row passes its item code and its two rate cells, and the per-row counts
            ' returned by updateGST are added together.
            updaterecord += updateGST(dgv1.Rows(i).Cells(0).Value, dgv1.Rows(i).Cells(2).Value, dgv1.Rows(i).Cells(3).Value)
        Next
        ' The counts of all rows are summed, so the message and the reload follow when any row
        ' was updated.
        If updaterecord > 0 Then
            MsgBox("Updated Successfully", vbInformation, "Assign Data")
            ' Reloading rebuilds the combo and dgv from the database, so updated items show their
            ' new rates.
            UpdateGst_Load(sender, e)
            dgv1.Rows.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Every status-0 row with the item code gets the new CGST, SGST and a tax equal to their sum.
    ''' </summary>
    Function updateGST(ByVal itemcode As String, ByVal CGST As Double, ByVal SGST As String) As Integer
        Dim update As String = "update  SPARES_STOCK set CGST=@CGST ,SGST=@SGST,tax=@tax where ItemCode=@itemcode and status=0"
        Dim updatecmd As New SqlCommand(update, con.sqlcon)
        updatecmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 100).Value = itemcode
        updatecmd.Parameters.Add("@CGST", SqlDbType.Float).Value = CGST
        updatecmd.Parameters.Add("@SGST", SqlDbType.Float).Value = SGST
        ' With a Double on one side, VB adds the SGST string as a number, so CGST 9 and SGST "9"
        ' give tax 18.
        updatecmd.Parameters.Add("@tax", SqlDbType.Float).Value = Val(CGST + SGST)
        ' The connection is opened only when it is closed and is closed after each update, so
        ' every call leaves it closed.
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        ' ExecuteNonQuery returns the number of rows changed, which can be 0 or more than 1 for
        ' one item code.
        Dim updaterecord As Integer = updatecmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return updaterecord
    End Function

End Class
