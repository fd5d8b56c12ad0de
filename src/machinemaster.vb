Imports System.Data.SqlClient
''' <summary>
''' Machine (make and model) master over mechine_details. A rename or removal also reaches the
''' machine_stock and stamping_details rows that carry the machine's code (MECODE).
''' </summary>
Public Class machinemaster
    Dim md As New machinedetailsclass
    Dim mac As New machinepurchaseentryclass
    Dim User As New clsUserRights
    Dim con As New connectionclass
    ''' <summary>
    ''' Code of the row picked with Select; Modify and Remove act on it until Refresh.
    ''' </summary>
    Dim selectedcode As String = ""

    ''' <summary>
    ''' Callers may fill txtItemGroup (and call txtItemGroup_TextChanged) before Show, so the grid
    ''' is loaded through the same filter.
    ''' </summary>
    Private Sub machinemaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtcode.Text = md.newmachine
            txtcompany.AutoCompleteCustomSource = md.Autocompletecompany
            txtcompany.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            txtcompany.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtmodel.AutoCompleteCustomSource = md.Autocompletemodel
            txtmodel.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            txtmodel.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtItemGroup_TextChanged(sender, e)
            User.SetUserRights(master1.lblUser.Text.Trim)
        Catch ex As SqlException
            ' Only a SqlException is caught here, and it closes the form and shows login. Every
            ' handler below follows the same pattern, and other exception types are not caught.
            Me.Close()
            login.Show()
        End Try
    End Sub

    Sub loadgrid(ByVal dt As DataTable)
        ' The grid is cleared first, so each call replaces the listing. Rows are then added in
        ' order to an empty grid, so table row i lands on grid row i.
        dgv.Rows.Clear()
        ' Grid cells 1-18 follow the column order of fetchdetailsmachineforloadgrid and
        ' searchbycompany; cell 0 is the Select button.
        For i As Integer = 0 To dt.Rows.Count - 1
            dgv.Rows.Add()
            For j As Integer = 0 To dt.Columns.Count - 1
                ' Cell 0 is skipped, so the table must have no more columns than the grid has
                ' after the Select button.
                dgv.Rows(i).Cells(j + 1).Value = dt.Rows(i).Item(j)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Public: machinesalesentry sets txtItemGroup to a make and calls this directly.
    ''' </summary>
    Public Sub txtItemGroup_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtItemGroup.TextChanged
        Try
            If txtItemGroup.Text.Trim = "" Then
                loadgrid(md.fetchdetailsmachineforloadgrid)
            Else
                ' The % is sent as part of the value, so typing AB passes "AB%" to
                ' searchbycompany.
                loadgrid(md.searchbycompany(txtItemGroup.Text.Trim & "%"))
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' True when another live machine (code other than mecode) has this make and model.
    ''' </summary>
    Private Function machineexists(ByVal company As String, ByVal model As String, ByVal mecode As String) As Boolean
        ' Excluding the machine's own code lets Modify save a machine whose make and model are
        ' unchanged. Only rows with status 0 are counted.
        Dim cmd As New SqlCommand("select count(*) from mechine_details where company=@company and model=@model and mecode<>@mecode and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@mecode", SqlDbType.VarChar, 500).Value = mecode
        ' ExecuteScalar is run without opening the connection, so con.sqlcon must hand back an
        ' open connection.
        Dim n As Integer = cmd.ExecuteScalar
        cmd.Connection.Close()
        Return n > 0
    End Function

    ''' <summary>
    ''' The checks run in order and stop at the first failure, which is shown and focused. The
    ''' duplicate query runs only when both make and model are filled, and it uses upper-cased
    ''' values to match how Add and Modify store them.
    ''' </summary>
    Private Function checkfields() As Boolean
        If txtcompany.Text.Trim = "" Then
            MsgBox("Please enter the make", MsgBoxStyle.Information, "Make")
            txtcompany.Focus()
        ElseIf txtmodel.Text.Trim = "" Then
            MsgBox("Please enter the model", MsgBoxStyle.Information, "Model")
            txtmodel.Focus()
        ElseIf machineexists(txtcompany.Text.Trim.ToUpper, txtmodel.Text.Trim.ToUpper, txtcode.Text.Trim) Then
            MsgBox("The manufacturar with the model already entered !,Please try another model", MsgBoxStyle.Exclamation, "Machine Master")
            txtmodel.Focus()
        Else
            Return True
        End If
        Return False
    End Function

    Private Sub bntAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntAdd.Click
        If Not User.Right_To_Add_Mst Then
            MsgBox("You Have No Right To Add Master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            ' The code is fetched again even though Load showed one. After a Select, txtcode holds
            ' an existing machine's code, and without this Add would reuse it.
            txtcode.Text = md.newmachine
            If Not checkfields() Then Exit Sub
            ' A return of 1 counts as success. Make, model and HSN are stored upper-cased. Numeric
            ' boxes go through Val, so blank or non-numeric text becomes 0. Capacity is passed as
            ' text here but through Val at 534.
            Dim i As Integer = md.insert(txtcode.Text, txtmodel.Text.Trim.ToUpper, txtcompany.Text.Trim.ToUpper, txtcapacity.Text.Trim, txtsensitivity.Text.Trim, Val(txtguaranty.Text), Val(txtpprice.Text), Val(txtsprice.Text), Val(txttax.Text), txtcapacitymeasure.Text.Trim, txtsensmeasure.Text.Trim, txtminvalue.Text.Trim, txtmaxvalue.Text.Trim, txtminunit.Text.Trim, txtmaxunit.Text.Trim, Val(txtstampingcharge.Text), txtclass.Text.Trim, txthsn.Text.Trim.ToUpper)
            If i = 1 Then
                MsgBox("Data added successfully", MsgBoxStyle.Information, "Machine Master")
                allclear()
            Else
                MsgBox("Failed to add", MsgBoxStyle.Information, "Add")
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub bntModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntModify.Click
        If Not User.Right_To_Mod_Mst Then
            MsgBox("You Have No Right To Modify Master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            If selectedcode = "" Then
                MsgBox("Please select a machine", MsgBoxStyle.Information, "Invalid")
                Exit Sub
            End If
            ' Restoring selectedcode means an edit typed into the code box cannot redirect the
            ' update to another machine.
            txtcode.Text = selectedcode
            If Not checkfields() Then Exit Sub
            If MsgBox("Are you sure want to modify the machine", MsgBoxStyle.YesNo, "Modify Machine") = MsgBoxResult.Yes Then
                Dim company As String = txtcompany.Text.Trim.ToUpper
                Dim model As String = txtmodel.Text.Trim.ToUpper
                Dim s As Integer = md.modifymaster(txtcode.Text, model, company, Val(txtcapacity.Text), txtsensitivity.Text.Trim, Val(txtguaranty.Text), Val(txtpprice.Text), Val(txtsprice.Text), Val(txttax.Text), txtcapacitymeasure.Text.Trim, txtsensmeasure.Text.Trim, txtminvalue.Text.Trim, txtmaxvalue.Text.Trim, txtminunit.Text.Trim, txtmaxunit.Text.Trim, Val(txtstampingcharge.Text), txtclass.Text.Trim, txthsn.Text.Trim.ToUpper)
                If s = 1 Then
                    ' Stock and stamping rows of this code take the new make and model.
                    If mac.machinecheckinstock(txtcode.Text) = 1 Then mac.updatemachinestock(txtcode.Text, company, model)
                    If mac.machinecheckinstamping(txtcode.Text) = 1 Then mac.updatemachinestamping(txtcode.Text, company, model)
                    MsgBox("Data modified successfully", MsgBoxStyle.Information, "Modified")
                    allclear()
                Else
                    MsgBox("Failed to modify ", MsgBoxStyle.Information, "Failed")
                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub bntDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntDelete.Click
        If Not User.Right_To_Del_Mst Then
            MsgBox("You Have No Right To Delete Master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            If selectedcode = "" Then
                MsgBox("Please select a machine", MsgBoxStyle.Information, "Invalid")
                Exit Sub
            End If
            txtcode.Text = selectedcode
            If MsgBox("Are you sure want to remove the machine", MsgBoxStyle.YesNo, "Remove Machine") = MsgBoxResult.No Then Exit Sub
            ' Stamping rows are removed only when the machine has stock. Both removals happen
            ' before the details row and use the make and model now in the boxes, which may have
            ' been edited since Select.
            If mac.machinecheckinstock(txtcode.Text) = 1 Then
                If MsgBox("Stock of this machine will be cleared", MsgBoxStyle.YesNo, "Remove Machine") = MsgBoxResult.No Then Exit Sub
                mac.removefrommachinestock(txtcode.Text, txtcompany.Text.Trim, txtmodel.Text.Trim)
                mac.removefrommachinestamping(txtcode.Text, txtcompany.Text.Trim, txtmodel.Text.Trim)
            End If
            ' Only a result of 1 is treated as deleted. The stock and stamping removals above have
            ' already run even if this fails.
            If md.removemachinedetails(txtcode.Text) = 1 Then
                MsgBox("Data deleted successfully", MsgBoxStyle.Information, "Deleted")
                allclear()
            Else
                MsgBox("Failed to delete ", MsgBoxStyle.Information, "Failed")
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        ' A RowIndex of -1 is the header row. Clicks on any column other than btnselect are
        ' ignored.
        If e.RowIndex < 0 OrElse dgv.Columns(e.ColumnIndex).Name <> "btnselect" Then Exit Sub
        Dim r As DataGridViewRow = dgv.Rows(e.RowIndex)
        ' The order follows grid cells 1 to 18. For example, cell 10 goes to txttax and cell 11 to
        ' txtsprice, so tax comes before the sale price.
        Dim boxes() As TextBox = {txtcode, txtcompany, txtmodel, txtcapacity, txtcapacitymeasure, txtsensitivity, txtsensmeasure, txtguaranty, txtpprice, txttax, txtsprice, txtminvalue, txtminunit, txtmaxvalue, txtmaxunit, txtstampingcharge, txtclass, txthsn}
        For j As Integer = 0 To boxes.Length - 1
            ' DBNull cells become empty text, so a missing HSN shows a blank box instead of
            ' raising an error.
            boxes(j).Text = IIf(IsDBNull(r.Cells(j + 1).Value), "", r.Cells(j + 1).Value)
        Next
        ' Modify and Delete act on this code rather than on whatever txtcode later holds.
        selectedcode = txtcode.Text
    End Sub

    Sub allclear()
        For Each c As Control In Me.Controls
            ' Only direct children of the form are visited, so text boxes inside containers keep
            ' their text. txtItemGroup is skipped so the current filter survives.
            If TypeOf c Is TextBox AndAlso c IsNot txtItemGroup Then c.Text = ""
        Next
        selectedcode = ""
        ' The next code is shown again, and the grid is reloaded through the current filter so
        ' saved changes appear.
        txtcode.Text = md.newmachine
        txtItemGroup_TextChanged(Me, EventArgs.Empty)
        txtcompany.Focus()
    End Sub

    Private Sub bntclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntclear.Click
        Try
            allclear()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btngst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btngst.Click
        AddGST.MdiParent = master1
        ' The two GST buttons differ only in the flag placed in lblflag: "0" here and "1" at 619.
        ' Position and window state are set after Show.
        AddGST.lblflag.Text = "0"
        AddGST.Show()
        AddGST.Location = New Point(0, 25)
        AddGST.WindowState = FormWindowState.Normal
    End Sub

    Private Sub btngstmodi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btngstmodi.Click
        AddGST.MdiParent = master1
        AddGST.lblflag.Text = "1"
        AddGST.Show()
        AddGST.Location = New Point(0, 25)
        AddGST.WindowState = FormWindowState.Normal
    End Sub
End Class
