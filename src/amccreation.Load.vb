' Sets up the AMC entry form and fills its suggestion lists and result grid. On load it points
' con1 at con.dupconstr when closed, sets default control states, shows the financial year from
' fc.fetch_fina_year, applies the current user's rights, puts a new serial number in lblSlNo and
' calls clear. The company, name and place lists come from amc and are rebuilt on load and again
' on every activation, so values saved elsewhere appear without reopening the form. Both grid
' loaders share one column mapping from a thirteen-column table, and Ctrl+F hands off to
' FindEntry.
Partial Public Class amccreation
    Inherits System.Windows.Forms.Form

    Sub loadbymeslno()

        Try
            Dim dt3 = New DataTable
            dt3.Rows.Clear()
            ' Clearing the grid first keeps rows from a previous search from mixing with the new
            ' ones.
            dgv.Rows.Clear()

            For i = 0 To dt3.Rows.Count - 1
                ' Rows.Add inserts above the uncommitted new row at this index, so rowIndex
                ' addresses the row just added.
                Dim rowIndex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                ' Source columns 0 to 5 go to cells 1 to 6, column 7 to cell 8 and column 8 to
                ' cell 9, while column 6 goes to cell 7; cell 0 is not set.
                dgv.Rows(rowIndex).Cells(1).Value = dt3.Rows(i).Item(0)
                dgv.Rows(rowIndex).Cells(2).Value = dt3.Rows(i).Item(1) ' inv no
                dgv.Rows(rowIndex).Cells(3).Value = dt3.Rows(i).Item(2) ' cust
                dgv.Rows(rowIndex).Cells(4).Value = dt3.Rows(i).Item(3) ' address
                dgv.Rows(rowIndex).Cells(5).Value = dt3.Rows(i).Item(4)
                dgv.Rows(rowIndex).Cells(6).Value = dt3.Rows(i).Item(5) ' date
                dgv.Rows(rowIndex).Cells(8).Value = dt3.Rows(i).Item(7) ' modelno

                ' When the due date is before today, cell 7 shows "Warranty Exceeds" instead of
                ' the date. A due date of today keeps the date.
                If dgv.Rows(rowIndex).Cells("colduedate").Value < Date.Today Then
                    dgv.Rows(rowIndex).Cells(7).Value = "Warranty Exceeds"
                Else
                    dgv.Rows(rowIndex).Cells(7).Value = dt3.Rows(i).Item(6) ' due
                End If
                dgv.Rows(rowIndex).Cells(9).Value = dt3.Rows(i).Item(8) ' phone
                ' A null customer ID shows "-" and a null amount shows "0.00". IIf evaluates both
                ' branches, which does no harm here because neither branch has side effects.
                dgv.Rows(rowIndex).Cells("colCustID").Value = IIf(IsDBNull(dt3.Rows(i).Item(9)), "-", dt3.Rows(i).Item(9))
                dgv.Rows(rowIndex).Cells("colAmount").Value = IIf(IsDBNull(dt3.Rows(i).Item(10)), "0.00", dt3.Rows(i).Item(10))
                dgv.Rows(rowIndex).Cells("colcSlNo").Value = dt3.Rows(i).Item(11)
                dgv.Rows(rowIndex).Cells("colSpare").Value = dt3.Rows(i).Item(12)
            Next
        Catch ex As Exception

        End Try

    End Sub
    Sub loadbyCustID()

        Try
            Dim dt3 = New DataTable
            dt3.Rows.Clear()
            dgv.Rows.Clear()

            ' This uses the same mapping as loadbymeslno, so a column change must be made in both.
            For i = 0 To dt3.Rows.Count - 1
                Dim rowIndex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(rowIndex).Cells(1).Value = dt3.Rows(i).Item(0)
                dgv.Rows(rowIndex).Cells(2).Value = dt3.Rows(i).Item(1) ' inv no
                dgv.Rows(rowIndex).Cells(3).Value = dt3.Rows(i).Item(2) ' cust
                dgv.Rows(rowIndex).Cells(4).Value = dt3.Rows(i).Item(3) ' address
                dgv.Rows(rowIndex).Cells(5).Value = dt3.Rows(i).Item(4)
                dgv.Rows(rowIndex).Cells(6).Value = dt3.Rows(i).Item(5) ' date
                dgv.Rows(rowIndex).Cells(8).Value = dt3.Rows(i).Item(7) ' modelno

                If dgv.Rows(rowIndex).Cells("colduedate").Value < Date.Today Then
                    dgv.Rows(rowIndex).Cells(7).Value = "Warranty Exceeds"
                Else
                    dgv.Rows(rowIndex).Cells(7).Value = dt3.Rows(i).Item(6) ' due
                End If
                dgv.Rows(rowIndex).Cells(9).Value = dt3.Rows(i).Item(8) ' phone
                dgv.Rows(rowIndex).Cells("colCustID").Value = IIf(IsDBNull(dt3.Rows(i).Item(9)), "-", dt3.Rows(i).Item(9))
                dgv.Rows(rowIndex).Cells("colAmount").Value = IIf(IsDBNull(dt3.Rows(i).Item(10)), "0.00", dt3.Rows(i).Item(10))
                dgv.Rows(rowIndex).Cells("colcSlNo").Value = dt3.Rows(i).Item(11)
                dgv.Rows(rowIndex).Cells("colSpare").Value = dt3.Rows(i).Item(12)
            Next

        Catch ex As Exception

        End Try
    End Sub

#Region "events"

    Private Sub amccreation_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Rebuilding the lists on each activation picks up companies, names and places added while
        ' another form was in front.
        autocompletecompany()
        autocompletename()
        autocompleteplace()
    End Sub

    Private Sub amccreation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Modifiers must equal Control exactly, so Ctrl+Shift+F does not start the search.
        If e.KeyCode = Keys.F AndAlso e.Modifiers = Keys.Control Then
            FindEntry()
        End If
    End Sub
    Private Sub amccreation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The sales entry may have made this form, unshown, for an AMC number while another company was open.
        If con1.State = ConnectionState.Closed Then con1.ConnectionString = con.dupconstr
        ' Any failure during setup closes the form and returns to the login window.
        Try
            lblServiceStatus.Visible = False
            autocompletecompany()
            autocompletename()
            autocompleteplace()
            dtpdate.Value = Date.Today

            GroupBox4.Enabled = False
            rb1.Checked = True
            rbold.Checked = True
            txtsaledate.Visible = False
            txtguaranty.Visible = False
            txtcname.Focus()
            Dim dt = New DataTable
            dt = fc.fetch_fina_year()
            Try
                ' The first two columns of the first financial-year row are joined with a slash.
                txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
            Catch ex As System.IndexOutOfRangeException
                MsgBox("Please set the financial year", MsgBoxStyle.Information)
            End Try
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
        ' These steps sit outside the Try, so they run whether or not setup failed.
        User.SetUserRights(master1.lblUser.Text.Trim)
        grpnameall.Enabled = False
        lblSlNo.Text = generate_Id()
        btnprint.Enabled = False
        btnRemove.Enabled = False
        cmbSearch.Visible = False
        clear()
    End Sub

    Sub autocompletecompany()
        Dim source = New AutoCompleteStringCollection
        source = amc.autocompletecompany
        ' The items are cleared before refilling because this runs on every activation and would
        ' otherwise duplicate entries.
        txtcompanym.Items.Clear()
        For i = 0 To source.Count - 1
            txtcompanym.Items.Add(source.Item(i))
        Next
    End Sub
    Sub autocompletename()
        Dim source As AutoCompleteStringCollection = New AutoCompleteStringCollection
        source = amc.autocompletename
        ' The collection is handed straight to the text box, and SuggestAppend both lists matches
        ' and completes the typed text inline.
        txtcnamem.AutoCompleteCustomSource = source
        txtcnamem.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtcnamem.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Sub autocompleteplace()
        Dim source As AutoCompleteStringCollection = New AutoCompleteStringCollection
        ' Place suggestions come from the same amc.autocompletename call as the name box.
        source = amc.autocompletename
        txtplace.AutoCompleteCustomSource = source
        txtplace.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtplace.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Sub AutoCompleteModel()
        Dim source = New AutoCompleteStringCollection
        ' Models are looked up for the company typed in txtcompanym, trimmed and uppercased. The
        ' list is cleared first so models from a previous company do not stay.
        source = amc.autocompletemodel(txtcompanym.Text.Trim.ToUpper)
        txtmodelm.Items.Clear()
        For i = 0 To source.Count - 1
            txtmodelm.Items.Add(source.Item(i))
        Next
    End Sub


#End Region

End Class
