''' <summary>
''' Searches customer records by name, place, serial number or customer ID, filling the
''' dgviewmachine grid with whatever rows the shared customersearchingclass instance returns. Each
''' text box's TextChanged handler calls a matching loader. The loader clears the grid and asks cs
''' for rows matching the trimmed text plus a trailing "%". It then copies the first seven columns
''' of each returned row into the grid. Loaders rethrow any error; the handlers respond by closing
''' this form and showing login. Clicking a grid row opens either customerhistory or
''' CustomerMachine, prefilled from that row. The print button copies the grid into a DataTable for
''' customerlist.
''' </summary>
Public Class customersearching
    ''' <summary>
    ''' Single data-access object shared by every loader, so all searches go through the same
    ''' instance for the form's lifetime.
    ''' </summary>
    Dim cs As New customersearchingclass
    ''' <summary>
    ''' Re-queries on every keystroke, so the grid always reflects the current contents of the name
    ''' box.
    ''' </summary>
    Private Sub txtname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcname.TextChanged
        Try
            loaddgvbyname()
        Catch ex As Exception
            ' Any failure in the loader, including a database error, ends this form and sends the
            ' user back to the login form rather than showing a message.
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid with rows whose name matches the name box as a prefix; the other three
    ''' loaders differ only in the text box and the cs method they use.
    ''' </summary>
    Sub loaddgvbyname()
        Try
            Dim row As Integer
            Dim dtt As New DataTable
            Dim i As Integer
            dtt.Rows.Clear()
            ' Clears old results first, so an empty or Nothing result leaves the grid showing no
            ' stale rows.
            dgviewmachine.Rows.Clear()
            ' Appending "%" makes the text a prefix pattern, for example "Ra " becomes "Ra%" after
            ' trimming.
            dtt = cs.fetchrecordsbyname(txtcname.Text.Trim + "%")
            ' Nothing from cs means there is nothing to show; the grid stays cleared.
            If dtt Is Nothing Then Exit Sub
            For i = 0 To dtt.Rows.Count - 1
                With dgviewmachine
                    ' The index is read before Add because the added row lands where the blank new
                    ' row sat, so this index then addresses the added row.
                    row = .NewRowIndex
                    .Rows.Add()
                    ' Column 1 always carries the same caption; clicking it opens CustomerMachine
                    ' for that row.
                    .Rows(row).Cells(1).Value = "View Machine"
                    ' Items 0 to 5 of the result map in order onto grid columns 2 to 7, so the
                    ' query's column order must match the grid layout.
                    .Rows(row).Cells(2).Value = dtt.Rows(i).Item(0)
                    .Rows(row).Cells(3).Value = dtt.Rows(i).Item(1)
                    .Rows(row).Cells(4).Value = dtt.Rows(i).Item(2)
                    .Rows(row).Cells(5).Value = dtt.Rows(i).Item(3)
                    .Rows(row).Cells(6).Value = dtt.Rows(i).Item(4)
                    .Rows(row).Cells(7).Value = dtt.Rows(i).Item(5)
                    ' IIf turns a database null ID into an empty string so the cell never holds
                    ' DBNull.
                    .Rows(row).Cells("colCustID").Value = IIf(IsDBNull(dtt.Rows(i).Item(6)), "", dtt.Rows(i).Item(6))
                End With
            Next
        Catch ex As Exception
            ' Rethrows with the original stack so the calling event handler decides how to
            ' recover.
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Same as loaddgvbyname but filters on the place box through cs.fetchrecordsbyplace.
    ''' </summary>
    Sub loaddgvbyplace()
        Try
            Dim rownum As Integer
            Dim dtt As New DataTable
            Dim i As Integer
            dtt.Rows.Clear()
            dgviewmachine.Rows.Clear()
            dtt = cs.fetchrecordsbyplace(txtplacesearch.Text.Trim + "%")
            If dtt Is Nothing Then Exit Sub
            For i = 0 To dtt.Rows.Count - 1
                With dgviewmachine
                    rownum = dgviewmachine.NewRowIndex
                    .Rows.Add()
                    .Rows(rownum).Cells(1).Value = "View Machine"
                    .Rows(rownum).Cells(2).Value = dtt.Rows(i).Item(0)
                    .Rows(rownum).Cells(3).Value = dtt.Rows(i).Item(1)
                    .Rows(rownum).Cells(4).Value = dtt.Rows(i).Item(2)
                    .Rows(rownum).Cells(5).Value = dtt.Rows(i).Item(3)
                    .Rows(rownum).Cells(6).Value = dtt.Rows(i).Item(4)
                    .Rows(rownum).Cells(7).Value = dtt.Rows(i).Item(5)
                    .Rows(rownum).Cells("colCustID").Value = IIf(IsDBNull(dtt.Rows(i).Item(6)), "", dtt.Rows(i).Item(6))
                End With
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Loads rows from cs.loadreport with no search text; the form's Load handler uses it to fill
    ''' the grid at start and on refresh.
    ''' </summary>
    Sub loadreport()
        Try
            Dim row As Integer
            Dim dtt As New DataTable
            Dim dtt1 As New DataTable
            Dim i As Integer
            Dim tcount As Integer = 0
            dtt.Rows.Clear()
            dgviewmachine.Rows.Clear()
            dtt = cs.loadreport()
            If dtt Is Nothing Then Exit Sub
            For i = 0 To dtt.Rows.Count - 1
                With dgviewmachine
                    row = .NewRowIndex
                    .Rows.Add()
                    .Rows(row).Cells(1).Value = "View Machine"
                    .Rows(row).Cells(2).Value = dtt.Rows(i).Item(0)
                    .Rows(row).Cells(3).Value = dtt.Rows(i).Item(1)
                    .Rows(row).Cells(4).Value = dtt.Rows(i).Item(2)
                    .Rows(row).Cells(5).Value = dtt.Rows(i).Item(3)
                    .Rows(row).Cells(6).Value = dtt.Rows(i).Item(4)
                    .Rows(row).Cells(7).Value = dtt.Rows(i).Item(5)
                    .Rows(row).Cells("colCustID").Value = IIf(IsDBNull(dtt.Rows(i).Item(6)), "", dtt.Rows(i).Item(6))
                End With
            Next
        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern, filtering on the serial number box through cs.fetchrecordsbymeslno.
    ''' </summary>
    Sub loaddgvbymeslno()
        Try
            Dim row As Integer
            Dim dtt As New DataTable
            Dim i As Integer
            dtt.Rows.Clear()
            dgviewmachine.Rows.Clear()
            dtt = cs.fetchrecordsbymeslno(txtslno.Text.Trim + "%")
            If dtt Is Nothing Then Exit Sub
            For i = 0 To dtt.Rows.Count - 1
                With dgviewmachine
                    row = .NewRowIndex
                    .Rows.Add()
                    .Rows(row).Cells(1).Value = "View Machine"
                    .Rows(row).Cells(2).Value = dtt.Rows(i).Item(0)
                    .Rows(row).Cells(3).Value = dtt.Rows(i).Item(1)
                    .Rows(row).Cells(4).Value = dtt.Rows(i).Item(2)
                    .Rows(row).Cells(5).Value = dtt.Rows(i).Item(3)
                    .Rows(row).Cells(6).Value = dtt.Rows(i).Item(4)
                    .Rows(row).Cells(7).Value = dtt.Rows(i).Item(5)
                    .Rows(row).Cells("colCustID").Value = IIf(IsDBNull(dtt.Rows(i).Item(6)), "", dtt.Rows(i).Item(6))
                End With
            Next
        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern, filtering on the customer ID box through cs.fetchrecordsbyCustID.
    ''' </summary>
    Sub loaddgvbymeCustID()
        Try
            Dim row As Integer
            Dim dtt As New DataTable
            Dim i As Integer
            dtt.Rows.Clear()
            dgviewmachine.Rows.Clear()
            dtt = cs.fetchrecordsbyCustID(txtCustID.Text.Trim + "%")
            If dtt Is Nothing Then Exit Sub
            For i = 0 To dtt.Rows.Count - 1
                With dgviewmachine
                    row = .NewRowIndex
                    .Rows.Add()
                    .Rows(row).Cells(1).Value = "View Machine"
                    .Rows(row).Cells(2).Value = dtt.Rows(i).Item(0)
                    .Rows(row).Cells(3).Value = dtt.Rows(i).Item(1)
                    .Rows(row).Cells(4).Value = dtt.Rows(i).Item(2)
                    .Rows(row).Cells(5).Value = dtt.Rows(i).Item(3)
                    .Rows(row).Cells(6).Value = dtt.Rows(i).Item(4)
                    .Rows(row).Cells(7).Value = dtt.Rows(i).Item(5)
                    .Rows(row).Cells("colCustID").Value = IIf(IsDBNull(dtt.Rows(i).Item(6)), "", dtt.Rows(i).Item(6))
                End With
            Next
        Catch ex As Exception
            Throw
        End Try

    End Sub

    Private Sub txtplacesearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtplacesearch.TextChanged
        Try
            loaddgvbyplace()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dgviewmachine_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgviewmachine.CellContentClick
        ' The "bntselect1" column opens the customer history view; column index 1, the "View
        ' Machine" cell, opens the machine view.
        If (dgviewmachine.Columns(e.ColumnIndex).Name = "bntselect1") Then
            ' Rows with an empty name cell are ignored, so no history form opens for a blank row.
            If (dgviewmachine.CurrentRow.Cells(2).Value = "") Then Exit Sub
            dgviewmachine.CurrentRow.Selected = True
            ' Hides the serial number search controls on customerhistory, since the customer is
            ' already chosen here.
            customerhistory.txtmeslno.Visible = False
            customerhistory.Label7.Visible = False
            customerhistory.btnsearch.Visible = False
            customerhistory.txtName.Text = dgviewmachine.CurrentRow.Cells(2).Value
            ' Address, tin and cst go into fields of customerhistory rather than text boxes; that
            ' form decides how to show them.
            customerhistory.address = (dgviewmachine.CurrentRow.Cells(3).Value)
            customerhistory.txtplace.Text = dgviewmachine.CurrentRow.Cells(4).Value
            customerhistory.txtphone.Text = dgviewmachine.CurrentRow.Cells(5).Value
            customerhistory.tin = dgviewmachine.CurrentRow.Cells(6).Value
            customerhistory.cst = dgviewmachine.CurrentRow.Cells(7).Value
            ' The customer ID is read from cell index 9, while the loaders write it by the column
            ' name "colCustID".
            customerhistory.txtCustID.Text = dgviewmachine.CurrentRow.Cells(9).Value
            customerhistory.Show()
            ' Both target forms are made children of master1 and moved to its top-left corner
            ' after Show.
            customerhistory.MdiParent = master1
            customerhistory.Location = New Point(0, 0)
        ElseIf (e.ColumnIndex = 1) Then
            CustomerMachine.txtName.Text = dgviewmachine.CurrentRow.Cells(2).Value
            CustomerMachine.txtplace.Text = dgviewmachine.CurrentRow.Cells(4).Value
            CustomerMachine.txtphone.Text = (dgviewmachine.CurrentRow.Cells(5).Value)
            CustomerMachine.txtCustID.Text = dgviewmachine.CurrentRow.Cells(9).Value

            CustomerMachine.Show()
            CustomerMachine.MdiParent = master1
            CustomerMachine.Location = New Point(0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Whenever the form gains focus, the caret goes to the name box so the user can type a search
    ''' at once.
    ''' </summary>
    Private Sub customersearching_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        txtcname.Focus()
    End Sub

    ''' <summary>
    ''' Startup fills the grid from loadreport; a failure closes this form and shows login, like the
    ''' search handlers.
    ''' </summary>
    Private Sub customersearching_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            loadreport()
            txtcname.Focus()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtslno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtslno.TextChanged
        Try
            loaddgvbymeslno()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        Try
            ' Refresh simply re-runs the Load logic, reloading the grid from loadreport.
            customersearching_Load(sender, e)
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub cbocusttype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtCustID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustID.TextChanged
        Try
            loaddgvbymeCustID()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub Btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt.Click
        If dgviewmachine.Rows.Count > 0 Then
            ' Turning off the blank new row keeps it out of Rows.Count, so the copy loop below
            ' takes only real rows.
            dgviewmachine.AllowUserToAddRows = False
            Dim temp As New DataTable
            temp.Columns.Add("Name")
            temp.Columns.Add("Address")
            temp.Columns.Add("Place")
            temp.Columns.Add("Phone")
            temp.Columns.Add("CustID")
            ' Row i of the grid maps to row i of temp, since each iteration adds exactly one row.
            For i As Integer = 0 To dgviewmachine.Rows.Count - 1
                temp.Rows.Add()
                ' Grid columns are read by name: colcustc feeds "Name" and colcname feeds
                ' "Address", so renaming grid columns changes the report.
                temp.Rows(i)("Name") = dgviewmachine.Rows(i).Cells("colcustc").Value
                temp.Rows(i)("Address") = dgviewmachine.Rows(i).Cells("colcname").Value
                temp.Rows(i)("Place") = dgviewmachine.Rows(i).Cells("colplace").Value
                temp.Rows(i)("Phone") = dgviewmachine.Rows(i).Cells("colph").Value
                temp.Rows(i)("CustID") = dgviewmachine.Rows(i).Cells("colCustID").Value

            Next
            ' Hands the five-column table to customerlist before showing it, so the report has
            ' data when the form appears.
            customerlist.customerreport(temp)
            customerlist.Show()

            ' Restores the blank new row that the loaders rely on when they read NewRowIndex.
            dgviewmachine.AllowUserToAddRows = True
        End If
    End Sub
End Class
