' Lists stamped machine stock in the grid, filtered by company or model as the user types, and
' lets the user print the listed make, model and serial values. Editing the model column is a
' two-step mode kept in the edit button's caption: the first click unlocks the column, the second
' checks the rows for conflicting duplicates and then writes each row's model to machine_stock
' and, where that row exists, to stamping_details. Whether the edit button is shown at all comes
' from a company master setting read on load.
Imports System.Data.SqlClient

Public Class stampedstockreport
    Dim st As New stampedstockreportclass
    Dim con As New connectionclass
    Private Sub stampedstockreport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Any failure while loading closes the form and returns to the login screen.
            btnEdit.Visible = Purch_Without_Meslno()
            loadreport("All", "All")
            dgv1.Columns("col").ReadOnly = True
            btnEdit.Text = "&Enable To Edit Model"
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Refills the grid from the given filter kind and text ("All", "company" or "model"),
    ''' numbering rows from 1; errors are swallowed and leave the grid as it was filled so far.
    ''' </summary>
    Sub loadreport(ByVal ch As String, ByVal opt As String)
        Try
            Dim dt As New DataTable()
            Dim i As Integer
            dt = st.loadstampedreport(ch, opt)
            lblTotQty.Text = 0
            dgv1.Rows.Clear()
            For i = 0 To dt.Rows.Count - 1
                Dim rowIndex As Integer = dgv1.NewRowIndex
                dgv1.Rows.Add()
                dgv1.Rows(rowIndex).Cells(0).Value = i + 1
                dgv1.Rows(rowIndex).Cells(1).Value = dt.Rows(i).Item(0)
                dgv1.Rows(rowIndex).Cells(2).Value = dt.Rows(i).Item(1)
                dgv1.Rows(rowIndex).Cells(3).Value = dt.Rows(i).Item(2)
                dgv1.Rows(rowIndex).Cells(4).Value = dt.Rows(i).Item(3)
            Next
            ' After the loop i equals the row count, e.g. 3 rows run i = 0, 1, 2 and exit with i =
            ' 3; with no rows it stays 0.
            lblTotQty.Text = i
        Catch ex As Exception

        End Try
    End Sub
    Function fetchModelFromStock(ByVal MachineID As String) As String
        Dim cmd As New SqlCommand("select model from machine_stock where machine_id=@machine_ID", con.dupcon)
        cmd.Parameters.Add("@machine_id", SqlDbType.VarChar, 500).Value = MachineID
        Dim Model As String = cmd.ExecuteScalar
        fetchModelFromStock = Model
    End Function
    Private Sub txtsearchcompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearchcompany.TextChanged
        loadreport("company", txtsearchcompany.Text.Trim)
    End Sub

    Private Sub txtItemGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemGroup.TextChanged
        loadreport("model", txtItemGroup.Text.Trim)
    End Sub

    Private Sub Btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt.Click
        If dgv1.Rows.Count > 0 Then
            ' Turning off the new-row placeholder makes Rows.Count equal the real rows, so the
            ' loop below copies only data rows.
            dgv1.AllowUserToAddRows = False
            Dim dtstamp As New DataTable
            With dtstamp
                .Columns.Add("Make")
                .Columns.Add("Model")
                .Columns.Add("Meslno")
            End With
            For i = 0 To dgv1.Rows.Count - 1

                dtstamp.Rows.Add()
                dtstamp.Rows(i)("Make") = dgv1.Rows(i).Cells("colManufacturar").Value
                dtstamp.Rows(i)("Model") = dgv1.Rows(i).Cells("col").Value
                dtstamp.Rows(i)("Meslno") = dgv1.Rows(i).Cells("colSlno").Value
            Next
            stampprint.stamptable(dtstamp)
            stampprint.Show()
            dgv1.AllowUserToAddRows = True
        End If
    End Sub
    
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' The button caption is the mode flag, so these strings must match the ones set on load
        ' and after a successful update.
        If btnEdit.Text.Trim = "&Enable To Edit Model" Then
            dgv1.Columns("col").ReadOnly = False
            btnEdit.Text = "&Update Model"
        ElseIf btnEdit.Text = "&Update Model" Then
            If FindDuplicate() Then
                MsgBox("Duplicate machine Exist", MsgBoxStyle.Information)
                Return
            End If
            Dim UpchkStock As Integer = 0
            Dim UpchkStamp As Integer = 0
            ' Count - 2 skips the trailing new-row placeholder while the grid allows adding rows.
            For i = 0 To dgv1.Rows.Count - 2
                UpchkStock = 0
                Dim cmd As New SqlCommand("update machine_stock set model=@MODEL WHERE Machine_Id=@Machine_Id", con.dupcon)
                cmd.Parameters.Add("@Model", SqlDbType.VarChar, 500).Value = dgv1.Rows(i).Cells("col").Value
                cmd.Parameters.Add("@Machine_Id", SqlDbType.VarChar, 500).Value = dgv1.Rows(i).Cells("colMachineID").Value.ToString.ToUpper
                UpchkStock = cmd.ExecuteNonQuery
                ' The stamping_details row is updated only when the machine_stock update matched
                ' at least one row.
                If UpchkStock > 0 Then
                    Dim cmd1 As New SqlCommand("update stamping_details set model=@MODEL WHERE Machine_Id=@Machine_Id", con.dupcon)
                    cmd1.Parameters.Add("@Model", SqlDbType.VarChar, 500).Value = dgv1.Rows(i).Cells("col").Value
                    cmd1.Parameters.Add("@Machine_Id", SqlDbType.VarChar, 500).Value = dgv1.Rows(i).Cells("colMachineID").Value.ToString.ToUpper
                    UpchkStamp = cmd1.ExecuteNonQuery
                End If
            Next
            ' UpchkStamp holds the count from the most recent stamping update, and the grid
            ' returns to read-only only when it is above zero.
            If UpchkStamp > 0 Then
                MsgBox("Updated Successfully", MsgBoxStyle.Information)
                dgv1.Columns("col").ReadOnly = True
                btnEdit.Text = "&Enable To Edit Model"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads update_model from every companymaster row; the last row read decides the result, and
    ''' no rows or an error give False.
    ''' </summary>
    Private Function Purch_Without_Meslno() As Boolean
        Try
            Dim cmd As New SqlCommand("select update_model from companymaster ", con.sqlcon)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            While dr.Read
                Purch_Without_Meslno = dr.Item(0)
            End While
            dr.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Rerunning the load handler also resets the edit caption and makes the model column
        ' read-only again.
        stampedstockreport_Load(sender, e)
    End Sub
    ''' <summary>
    ''' Flags any pair of rows that agree in cells 1 to 3 but differ in cell 4, such as two rows for
    ''' one machine given different models; comparing a row with itself never matches, since cell 4
    ''' equals itself.
    ''' </summary>
    Public Function FindDuplicate() As Boolean
        FindDuplicate = False
        For i = 0 To dgv1.Rows.Count - 2
            For k = 0 To i
                If dgv1.Rows(i).Cells(1).Value = dgv1.Rows(k).Cells(1).Value And _
                   dgv1.Rows(i).Cells(2).Value = dgv1.Rows(k).Cells(2).Value And _
                   dgv1.Rows(i).Cells(3).Value = dgv1.Rows(k).Cells(3).Value And _
                    dgv1.Rows(i).Cells(4).Value <> dgv1.Rows(k).Cells(4).Value Then
                    FindDuplicate = True
                    Exit Function
                Else
                    FindDuplicate = False
                End If
            Next
        Next
        Return FindDuplicate
    End Function


End Class
