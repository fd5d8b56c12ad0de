' Lets the user reassign CGST and SGST rates on machine_stock items with status 0. On load, the
' company combo and the left grid dgv are filled with items that have a nonzero rate. Rows move to
' the right grid dgv1 one at a time or all together, and each is stamped with the rates typed in
' txtCST and txtsgst; moving a row back restores its stored rates. Saving writes each dgv1 row's
' two rates and their sum, then reloads. Both grids keep their trailing new-row placeholder,
' because rows are inserted at NewRowIndex and loops stop at Count - 2.
Imports System.Data.SqlClient

Public Class UpdateGst
    Dim con As New connectionclass
    Dim fc As New Finantialclass
    Private Sub UpdateGst_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable = New DataTable
        dt = fc.fetch_fina_year
        Try
            ' Only checks that a financial year row exists: on an empty table Rows(0) throws
            ' IndexOutOfRangeException, a message is shown, and loading still continues.
            Dim fyer As String = CStr(dt.Rows(0)(0) & "/" & dt.Rows(0)(1))
        Catch ex As System.IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
        Try
            loadCat()
            loadCompanyItemSubCat()
            cmbcate.Text = "-All-"

        Catch ex As SqlException
            ' Any SqlException while filling the combo or grid closes the form and returns to
            ' login with both credential boxes cleared.
            Me.Close()
            login.Show()
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            login.Focus()
            login.Txt_user.Focus()
        End Try
    End Sub
    Function loadCat()
        Dim pros1 As ArrayList = New ArrayList()
        Dim cmd1 As SqlDataAdapter = New SqlDataAdapter("select distinct(Company) from machine_stock where  status=0", con.dupcon())
        Dim dt1 As DataTable = New DataTable()
        cmd1.Fill(dt1)
        cmbcate.Items.Clear()
        ' "-All-" is added only when at least one company exists, so with no status-0 stock the
        ' combo stays empty.
        If dt1.Rows.Count > 0 Then
            cmbcate.Items.Add("-All-")
            For i = 0 To dt1.Rows.Count - 1
                cmbcate.Items.Add(dt1.Rows(i)(0))
            Next
        End If
    End Function
    Function loadCompanyItemSubCat()
        Dim pros1 As ArrayList = New ArrayList()
        ' DISTINCT applies to the whole row, so a code whose rows differ in company, model or
        ' rates appears more than once; rows where both rates are 0 are left out.
        Dim cmd1 As SqlDataAdapter = New SqlDataAdapter("SELECT Distinct(code),company + ',' + model as item,CGST,SGST from machine_stock WHERE (status = 0) AND ((CGST<>0) or (SGST <> 0))", con.dupcon())
        Dim dt1 As DataTable = New DataTable()
        cmd1.Fill(dt1)
        dgv.Rows.Clear()
        If dt1.Rows.Count > 0 Then
            For i = 0 To dt1.Rows.Count - 1
                ' NewRowIndex is read before Add because Add inserts at the placeholder's position
                ' and pushes the placeholder down, so n ends up pointing at the row just added.
                Dim n = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(n).Cells(0).Value = dt1.Rows(i)(0)
                dgv.Rows(n).Cells(1).Value = dt1.Rows(i)(1)
                dgv.Rows(n).Cells(2).Value = dt1.Rows(i)(2)
                dgv.Rows(n).Cells(3).Value = dt1.Rows(i)(3)


            Next
        End If

    End Function

    Private Sub cmbcate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbcate.SelectedIndexChanged
        ' "-All-" reloads the unfiltered list; any other text runs the same query restricted to
        ' that company.
        If cmbcate.Text = "-All-" Then
            loadCompanyItemSubCat()
        Else
            Dim pros1 As ArrayList = New ArrayList()
            Dim cmd1 As SqlDataAdapter = New SqlDataAdapter("SELECT Distinct(code),company + ',' + model as item,CGST,SGST from machine_stock WHERE (status = 0) and company=@category  AND ((CGST<>0) or (SGST <> 0))", con.dupcon())
            cmd1.SelectCommand.Parameters.Add("@category", SqlDbType.VarChar, 250).Value = cmbcate.Text
            Dim dt1 As DataTable = New DataTable()
            cmd1.Fill(dt1)
            dgv.Rows.Clear()
            If dt1.Rows.Count > 0 Then
                For i = 0 To dt1.Rows.Count - 1
                    Dim n = dgv.NewRowIndex
                    dgv.Rows.Add()
                    dgv.Rows(n).Cells(0).Value = dt1.Rows(i)(0)
                    dgv.Rows(n).Cells(1).Value = dt1.Rows(i)(1)
                    dgv.Rows(n).Cells(2).Value = dt1.Rows(i)(2)
                    dgv.Rows(n).Cells(3).Value = dt1.Rows(i)(3)
                Next
            End If
        End If
    End Sub

    Private Sub btnselectall_Click(sender As Object, e As EventArgs) Handles btnselectall.Click
        ' Empty or non-numeric input is reset to 0 and refocused, so nothing is moved.
        If txtCST.Text = "" Or Not IsNumeric(txtCST.Text) Then
            MsgBox("Enter CGST", MsgBoxStyle.Information, "Assign CGST")
            txtCST.Text = 0
            txtCST.Focus()
        ElseIf txtsgst.Text = "" Or Not IsNumeric(txtsgst.Text) Then
            MsgBox("Enter SGST", MsgBoxStyle.Information, "Assign SGST")
            txtsgst.Text = 0
            txtsgst.Focus()
        ElseIf txtCST.Text = 0 And txtsgst.Text = 0 Then
            MsgBox("SGST or CGST must be greater than 0", MsgBoxStyle.Information, "Assign SGST")
            txtsgst.Text = 0
            txtsgst.Focus()
        Else

            ' Count - 2 skips dgv's placeholder row. Every row takes the same typed rates, and dgv
            ' is then cleared so no item is listed in both grids.
            For i = 0 To dgv.Rows.Count - 2
                Dim n = dgv1.NewRowIndex
                dgv1.Rows.Add()
                dgv1.Rows(n).Cells(0).Value = dgv.Rows(i).Cells(0).Value
                dgv1.Rows(n).Cells(1).Value = dgv.Rows(i).Cells(1).Value
                dgv1.Rows(n).Cells(2).Value = txtCST.Text
                dgv1.Rows(n).Cells(3).Value = txtsgst.Text
            Next
            dgv.Rows.Clear()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Re-running the current filter repopulates dgv, and clearing dgv1 discards any pending
        ' assignments.
        cmbcate_SelectedIndexChanged(sender, e)
        dgv1.Rows.Clear()

    End Sub

    Private Sub dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If txtCST.Text = "" Or Not IsNumeric(txtCST.Text) Then
            MsgBox("Enter CGST", MsgBoxStyle.Information, "Assign CGST")
            txtCST.Text = 0
            txtCST.Focus()
        ElseIf txtsgst.Text = "" Or Not IsNumeric(txtsgst.Text) Then
            MsgBox("Enter SGST", MsgBoxStyle.Information, "Assign SGST")
            txtsgst.Text = 0
            txtsgst.Focus()
        ElseIf txtCST.Text = 0 And txtsgst.Text = 0 Then
            MsgBox("SGST or CGST must be greater than 0", MsgBoxStyle.Information, "Assign SGST")
            txtsgst.Text = 0
            txtsgst.Focus()
        ElseIf dgv.Columns(e.ColumnIndex).Name = "btntransfer" Then
            ' A click on the placeholder row finds no code, so nothing is moved.
            If dgv.CurrentRow.Cells(0).Value = Nothing Then
                Exit Sub
            End If
            Dim n = dgv1.NewRowIndex
            dgv1.Rows.Add()
            dgv1.Rows(n).Cells(0).Value = dgv.CurrentRow.Cells(0).Value
            dgv1.Rows(n).Cells(1).Value = dgv.CurrentRow.Cells(1).Value
            dgv1.Rows(n).Cells(2).Value = txtCST.Text
            dgv1.Rows(n).Cells(3).Value = txtsgst.Text
            dgv.Rows.Remove(dgv.CurrentRow)
        End If
    End Sub

    Private Sub dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellContentClick
        If dgv1.Columns(e.ColumnIndex).Name = "btnretransfer" Then
            If dgv1.CurrentRow.Cells("Column2").Value = Nothing Then
                Exit Sub
            End If
            Dim cgst, sgst As Double
            Dim dts As DataTable = New DataTable
            ' The rates are read back from the database using the first matching row; with no
            ' match, the typed values are used instead, and Val turns unparseable text into 0.
            dts = loadgst(dgv1.CurrentRow.Cells(0).Value)
            If dts.Rows.Count > 0 Then
                cgst = dts.Rows(0)(0)
                sgst = dts.Rows(0)(1)
            Else
                cgst = Val(txtCST.Text)
                sgst = Val(txtsgst.Text)
            End If
            Dim i = dgv.Rows.Count
            Dim n = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(n).Cells(0).Value = dgv1.CurrentRow.Cells(0).Value
            dgv.Rows(n).Cells(1).Value = dgv1.CurrentRow.Cells(1).Value
            dgv.Rows(n).Cells(2).Value = cgst
            dgv.Rows(n).Cells(3).Value = sgst
            dgv1.Rows.Remove(dgv1.CurrentRow)
        End If
    End Sub
    Public Function loadgst(itemcode As String) As DataTable
        Dim pros1 As ArrayList = New ArrayList()
        Dim cmd1 As SqlDataAdapter = New SqlDataAdapter("SELECT CGST,SGST FROM machine_stock WHERE (status = 0) and Code=@ItemCode ", con.dupcon())
        cmd1.SelectCommand.Parameters.Add("@ItemCode", SqlDbType.VarChar, 250).Value = itemcode
        Dim dt1 As DataTable = New DataTable()
        cmd1.Fill(dt1)
        Return dt1
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' When dgv1 holds only its placeholder, that cell is Nothing, which compares equal to "".
        If dgv1.Rows(0).Cells(0).Value = "" Then
            MsgBox("There is no data", MsgBoxStyle.Information, "Assign Data")
            Exit Sub
        End If
        Dim i As Integer
        For j = 0 To dgv1.Rows.Count - 2
            ' i sums the affected-row counts, so a single matching update is enough to report
            ' success.
            i += updateGST(dgv1.Rows(j).Cells(0).Value, dgv1.Rows(j).Cells(2).Value, dgv1.Rows(j).Cells(3).Value)
        Next
        ' The total count of updated rows decides whether success is shown and the grids
        ' reload.
        If i > 0 Then
            MsgBox("Updated Successfully", MsgBoxStyle.Information, "Assign Data")
            ' Reloading re-runs the financial-year check and refreshes both the combo and dgv.
            UpdateGst_Load(sender, e)
            dgv1.Rows.Clear()
        End If
    End Sub

    Public Function updateGST(itemcode As String, CGST As Double, SGST As String) As Integer
        Dim n As Integer
        Dim m As String
        ' Every status-0 row with the given code is updated, not just one.
        m = "update machine_stock set CGST=@CGST ,SGST=@SGST,TAXper=@tax where Code=@itemcode and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(m, con.sqlcon)
        cmd1.Parameters.Add("@itemcode", SqlDbType.VarChar, 100).Value = itemcode
        cmd1.Parameters.Add("@CGST", SqlDbType.Float).Value = CGST
        cmd1.Parameters.Add("@SGST", SqlDbType.Float).Value = SGST
        ' CGST is a Double and SGST a String, so + performs numeric addition: 9 and "9" give a
        ' TAXper of 18.
        cmd1.Parameters.Add("@tax", SqlDbType.Float).Value = Val(CGST + SGST)
        ' con.sqlcon is opened only when it is closed, and it is closed again after the single
        ' statement.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        n = cmd1.ExecuteNonQuery()
        con.sqlcon.Close()
        Return n
    End Function
End Class
