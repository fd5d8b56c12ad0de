' Maintains the spares master list on a Windows Forms screen: the user fills or picks an item,
' then adds, modifies or deletes it through `sparesmasterclass`, and the grid below shows the
' stored items. Loading the form fetches the next item code, fills the grid, builds autocomplete
' lists and reads the user's rights. Each successful add, modify or delete clears the inputs and
' reruns that same load routine, so the code, grid and suggestion lists stay current. Choosing a
' grid row copies its cells back into the input boxes, and the search box with its three option
' buttons refilters the grid by prefix.
Imports System.Data.SqlClient

Public Class sparesmaster
    ''' <summary>
    ''' Data access for the spares master: next code, duplicate check, insert, modify, delete and
    ''' the grid queries.
    ''' </summary>
    Dim sp As New sparesmasterclass
    Dim sp1 As New sparespurchaseentryclass
    ''' <summary>
    ''' Holds the add, modify and delete rights that the button handlers check before doing
    ''' anything.
    ''' </summary>
    Dim User As New clsUserRights
    Dim op As New operations
    Dim con As New connectionclass

    ''' <summary>
    ''' Built from the connection string when the form is created and shared by every
    ''' AutoCompleteFeilds call, which opens it only when it is closed.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)

    ''' <summary>
    ''' Also called directly after each add, modify, delete and clear, so everything here must be
    ''' safe to run repeatedly. Any SqlException closes this form and returns to the login screen.
    ''' </summary>
    Private Sub SPARESPURCHASE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Proposes the next free item code. Add asks for a fresh code again when it inserts.
            cmbItemcode.Text = sp.getcode
            loadgrid()
            ' Rebuilt on every reload so a newly added category, subcategory or name shows up as a
            ' suggestion.
            Call AutoCompleteFeilds("Category", txtCategory)
            Call AutoCompleteFeilds("SubCategory", txtSubCategory)
            Call AutoCompleteFeilds("itemname", txtItemname)
            ' Rights are looked up by the user name shown on the master form's label.
            User.SetUserRights(master2.lblUser.Text.Trim)
        Catch ex As SqlException
            Call Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Resets only name, category, subcategory, HSN and the grid. Price, tax and item code boxes
    ''' keep their text until the next load overwrites the code.
    ''' </summary>
    Private Sub allclear()
        txtItemname.Clear()
        dgv.Rows.Clear()

        txtCategory.Text = ""
        txtSubCategory.Text = ""
        txthsn.Text = ""

        txtCategory.Focus()
    End Sub
    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntAdd.Click
        If Not User.Right_To_Add_Mst Then
            MsgBox("You Have No Right To Add Master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            Dim flag As Integer
            Dim ch1 As String
            If txtItemname.Text.Trim = "" Then
                MsgBox("please enter item name ", MsgBoxStyle.Information, "Item Name")
                txtItemname.Focus()
            Else
                ' The duplicate check takes the same trimmed, upper-cased name, category and
                ' subcategory that are later stored, so "brake pad" and "BRAKE PAD " count as the
                ' same item.
                ch1 = sp.itemCheck(txtItemname.Text.Trim().ToUpper(), txtCategory.Text.Trim.ToUpper(), txtSubCategory.Text.Trim().ToUpper())
                If ch1 = "Item already entered !" Then
                    MsgBox("Item already entered !", MsgBoxStyle.Exclamation, "Change Item")
                    allclear()
                    txtItemname.Focus()
                    Exit Sub
                End If
                ' Val turns empty or non-numeric price text into 0. CDbl instead throws on an
                ' empty or non-numeric tax box, which lands in the Catch below. A result of 1 is
                ' treated as success.
                flag = sp.sqlinsert(sp.getcode, txtItemname.Text.Trim().ToUpper(), Val(txtPurchaseprice.Text.Trim), Val(txtSalesprice.Text.Trim), CDbl(txtTax.Text), txtCategory.Text.ToUpper.Trim, txtSubCategory.Text.Trim().ToUpper(), txthsn.Text.Trim.ToUpper)

                If flag = 1 Then
                End If
                If flag = 1 Then

                    MsgBox("Data added successfully", MsgBoxStyle.Information, "Spares Master")
                    allclear()
                    ' Reload after a successful insert so the next code and the refreshed grid are
                    ' shown.
                    SPARESPURCHASE_Load(sender, e)
                Else
                    MsgBox("Failed to add", MsgBoxStyle.Information, "Add")

                End If
            End If
        Catch ex As Exception
            Call Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Enter jumps from the name straight to HSN. The price boxes are reached through their own
    ''' Enter and Escape chain.
    ''' </summary>
    Private Sub txtItemname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItemname.KeyDown
        If e.KeyCode = Keys.Enter Then

            txthsn.Focus()

        End If
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntModify.Click
        If Not User.Right_To_Mod_Mst Then
            MsgBox("You Have No Right To Modify Master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            Dim s As Integer
            If txtItemname.Text.Trim = "" Then
                MsgBox("please enter item name ", MsgBoxStyle.Information, "Item Name")
                txtItemname.Focus()

            Else
                If MsgBox("Are you sure want to modify the spare", MsgBoxStyle.YesNo, "Modify Spare") = MsgBoxResult.Yes Then
                    ' The row is identified by the code in cmbItemcode, which the grid selection
                    ' fills and then locks. Here tax goes through Val, so an empty tax box becomes
                    ' 0 rather than throwing.
                    s = sp.sqlmodify(cmbItemcode.Text, txtItemname.Text.Trim().ToUpper(), Val(txtPurchaseprice.Text), Val(txtSalesprice.Text), Val(txtTax.Text), txtCategory.Text.Trim.ToUpper, txtSubCategory.Text.Trim().ToUpper(), txthsn.Text.Trim.ToUpper)

                    If s = 1 Then
                        MsgBox("Data modified successfully", MsgBoxStyle.Information, "Modified")
                        allclear()
                        SPARESPURCHASE_Load(sender, e)
                    Else
                        MsgBox("Failed to modify ", MsgBoxStyle.Information, "Failed")
                        allclear()
                    End If
                End If


            End If
        Catch ex As Exception
            Call Close()
            login.Show()
        End Try

    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntDelete.Click
        If Not User.Right_To_Del_Mst Then
            MsgBox("You Have No Right To Delete Master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            Dim s As Integer
            ' Deleting needs only the item code. The other boxes are not consulted.
            If cmbItemcode.Text = "" Then
                MsgBox("Please select a code", MsgBoxStyle.Information, "Invalid")
                Exit Sub
            End If
            If MsgBox("Are you sure want to remove the spare", MsgBoxStyle.YesNo, "Remove Spare") = MsgBoxResult.Yes Then
                ' Any result other than 1 is reported as a failure and the inputs are cleared.
                s = sp.sqldelete(cmbItemcode.Text)
                If s = 1 Then

                    MsgBox("Data deleted successfully", MsgBoxStyle.Information, "Deleted")
                    allclear()
                    SPARESPURCHASE_Load(sender, e)
                Else
                    MsgBox("Failed to delete ", MsgBoxStyle.Information, "Failed")
                    allclear()
                    txtItemname.Focus()
                End If
            End If
        Catch ex As SqlException
            Call Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves through code, category, subcategory and name in order. Escape in each box steps
    ''' back one field.
    ''' </summary>
    Private Sub cmbItemcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbItemcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCategory.Focus()
        End If
    End Sub
    Private Sub txtPurchaseprice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPurchaseprice.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSalesprice.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            txtItemname.Focus()
        End If
    End Sub
    Private Sub txtSalesprice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesprice.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTax.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtPurchaseprice.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Tax is the last price field, so Enter moves on to the Add button.
    ''' </summary>
    Private Sub txtTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTax.KeyDown
        If e.KeyCode = Keys.Enter Then
            bntAdd.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtSalesprice.Focus()
        End If
    End Sub
    Private Sub bntSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            bntModify.Focus()
        End If
    End Sub
    Private Sub bntModify_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bntModify.KeyDown
        If e.KeyCode = Keys.Enter Then
            bntDelete.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Acts only on the select button column. Rows whose button cell holds an empty value are
    ''' ignored.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            If dgv.Columns(e.ColumnIndex).Name = "btnselect" Then
                If dgv.CurrentRow.Cells("btnselect").Value = "" Then
                    Exit Sub
                End If
                ' Subcategory (cell 2) and category (cell 1) are passed in that order. An "exist"
                ' answer blocks loading the row for editing.
                If op.Check_ItemCodeexiststock(dgv.CurrentRow.Cells(2).Value.ToString.Trim, dgv.CurrentRow.Cells(1).Value.ToString.Trim) = "exist" Then

                    MsgBox("can not modify")
                    Exit Sub

                End If
                dgv.CurrentRow.Selected = True
                ' Locking the code box keeps the key that Modify uses equal to the selected row.
                cmbItemcode.Enabled = False
                cmbItemcode.Text = dgv.CurrentRow.Cells(3).Value.ToString.Trim
                txtItemname.Text = dgv.CurrentRow.Cells(4).Value.ToString.Trim
                ' Prices and tax are shown rounded to two places, e.g. 12.5678 becomes 12.57.
                txtPurchaseprice.Text = Math.Round(dgv.CurrentRow.Cells(5).Value, 2)
                txtSalesprice.Text = Math.Round(dgv.CurrentRow.Cells(6).Value, 2)
                txtTax.Text = Math.Round(dgv.CurrentRow.Cells(7).Value, 2)

                txtCategory.Text = dgv.CurrentRow.Cells(1).Value
                txtSubCategory.Text = dgv.CurrentRow.Cells(2).Value
                ' HSN can be a database null, which would not convert to text, so it becomes an
                ' empty string.
                If (IsDBNull(dgv.CurrentRow.Cells(11).Value)) Then
                    txthsn.Text = ""
                Else
                    txthsn.Text = dgv.CurrentRow.Cells(11).Value
                End If
            End If

        Catch ex As SqlException
            Call Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Cell layout, shared with loadgridbyname and read back by the row selection: 1 category, 2
    ''' subcategory, 3 code, 4 name, 5 purchase price, 6 sale price, 7 tax, 11 HSN. The query result
    ''' keeps these values in a different column order.
    ''' </summary>
    Sub loadgrid()
        Try
            Dim i, j As Integer
            Dim dt As New DataTable
            dt.Clear()
            dt = sp.loadgrid

            ' Rows are added starting from an empty grid, so row i of the grid matches row i of
            ' the table.
            dgv.Rows.Clear()
            For i = 0 To dt.Rows.Count - 1
                j = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(0) 'itemcode
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(1) 'itemName                   
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(5) 'category
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(6) 'subcategory
                dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(4) '' purcahse price
                dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(2) '' saleprice
                dgv.Rows(i).Cells(7).Value = dt.Rows(i).Item(3) 'tax
                dgv.Rows(i).Cells(11).Value = dt.Rows(i).Item(7) 'hsn


            Next

        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtItemGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadgridbyname()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Filters the grid by prefix. Typing "BR" searches for "BR%", matching values that begin with
    ''' BR, in the column picked by the checked option button.
    ''' </summary>
    Public Sub loadgridbyname()
        Try
            Dim i, j As Integer

            Dim dt As New DataTable
            dgv.Rows.Clear()
            ' If no option is checked, dt stays an empty table and the grid ends up blank.
            If optCat.Checked = True Then

                ' The column condition is fixed text. The typed prefix is sent as the @WhrPart
                ' parameter.
                dt = sp.loadgridbyWherePart(" category like @WhrPart ", txtItemGroup.Text.Substring(0) & "%")
            ElseIf optSubCat.Checked = True Then
                dt = sp.loadgridbyWherePart(" subcategory like @WhrPart ", txtItemGroup.Text.Substring(0) & "%")
            ElseIf optItem.Checked = True Then
                dt = sp.loadgridbyname((txtItemGroup.Text.Substring(0) & "%"))
            End If
            For i = 0 To dt.Rows.Count - 1
                j = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(0) 'itemcode
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(1) 'itemName
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(5) 'Category
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(6) 'SubCategory
                dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(4) ' purchase price
                dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(2) ' sale price
                dgv.Rows(i).Cells(7).Value = dt.Rows(i).Item(3) 'tax
                dgv.Rows(i).Cells(11).Value = dt.Rows(i).Item(7) 'hsn
            Next

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Clear starts over exactly like opening the form: new code, full grid, fresh suggestion
    ''' lists.
    ''' </summary>
    Private Sub bntclear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bntclear.Click
        Try
            allclear()
            SPARESPURCHASE_Load(sender, e)
        Catch ex As SqlException
            Call Close()
            login.Show()
        End Try

    End Sub


    ''' <summary>
    ''' Refilters on every keystroke in the search box.
    ''' </summary>
    Private Sub txtItemGroup_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemGroup.TextChanged
        Try
            loadgridbyname()
        Catch ex As SqlException
            Call Close()
            login.Show()
        End Try
    End Sub

    Private Sub bntAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bntAdd.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtTax.Focus()
        End If
    End Sub


    Private Sub txtCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSubCategory.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cmbItemcode.Focus()

        End If
    End Sub

    Private Sub txtSubCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSubCategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtItemname.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtCategory.Focus()
        End If
    End Sub

    Private Sub cmbItemcode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbItemcode.SelectedIndexChanged


    End Sub


    ''' <summary>
    ''' Collects each distinct non-null value of the given column from rows whose status is 0. The
    ''' list becomes the box's suggest-and-append source.
    ''' </summary>
    Private Function AutoCompleteFeilds(ByVal feildname As String, ByVal TxtBox As TextBox)

        Dim reader As SqlDataReader
        Dim sqlstr As String
        Dim sqlstrcmd As SqlCommand
        ' The column name is joined into the SQL text, so callers pass only fixed column names.
        sqlstr = "select distinct(" & feildname & ") from sparesmaster where status=0 "
        Dim coll As New AutoCompleteStringCollection()
        coll.Clear()
        Try
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            sqlstrcmd = New SqlCommand(sqlstr, con1)
            reader = sqlstrcmd.ExecuteReader
            While reader.Read
                If Not IsDBNull(reader(0)) Then
                    coll.Add(CType(reader(0), String))
                End If
            End While
            reader.Close()
            con.dupcon.Close()
        Catch ex As SqlException
            MsgBox(ex.Message)
        End Try
        TxtBox.AutoCompleteCustomSource = coll
        TxtBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        TxtBox.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Function

    ''' <summary>
    ''' Switching the search option reruns the filter with the current search text.
    ''' </summary>
    Private Sub optCat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCat.CheckedChanged
        loadgridbyname()
    End Sub

    Private Sub optSubCat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSubCat.CheckedChanged
        loadgridbyname()
    End Sub
    Private Sub optItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optItem.CheckedChanged
        loadgridbyname()
    End Sub

    Private Sub txthsn_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txthsn.KeyDown
        If e.KeyCode = Keys.Enter Then
            bntAdd.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Closes this form first, then opens the GST screen inside the master window with flag "0".
    ''' </summary>
    Private Sub btngst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btngst.Click
        Call Close()
        addgst_spares.MdiParent = master2
        addgst_spares.lblflag.Text = "0"
        addgst_spares.Show()
        addgst_spares.Location = New Point(0, 25)
        addgst_spares.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Same GST screen, but this form stays open and the flag is "1". Both buttons place the screen
    ''' at 0,25 inside the parent.
    ''' </summary>
    Private Sub btngstmodi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btngstmodi.Click
        addgst_spares.MdiParent = master2
        addgst_spares.lblflag.Text = "1"
        addgst_spares.Show()
        addgst_spares.Location = New Point(0, 25)
        addgst_spares.WindowState = FormWindowState.Normal
    End Sub

End Class
