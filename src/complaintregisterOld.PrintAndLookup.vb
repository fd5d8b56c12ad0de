' Supports the complaint-register form: a grid of customers and machines feeds the entry fields,
' Enter in the search box reloads a saved complaint, and the print button confirms the complaint
' exists before passing its number to the print form. The database helpers share the connections
' on con (sqlcon and dupcon). Each helper opens the connection only when it is closed and closes
' it when done, so each call expects no other reader to be open on it. LoadbyallCustomersCustID
' fills the grid by column position, and the click handler reads those same positions back into
' the text boxes. Other helpers check for a machine entry, mark AMC visits, read the auto-number
' setting and compute the next complaint serial.
Imports System.Data.SqlClient
Partial Public Class complaintregisterOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selecting the current row first keeps the highlight on the row whose values are about to be
    ''' copied.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        dgv.CurrentRow.Selected = True
        If dgv.Columns(e.ColumnIndex).Name = "bntselect1" Then
            ' VB treats Nothing as equal to "", so a button cell with no value is ignored as well
            ' as one holding empty text.
            If dgv.CurrentRow.Cells("bntselect1").Value = "" Then
                Exit Sub
            End If
            Try
                ' Indexes 1 to 6 are the cells LoadbyallCustomersCustID fills from the first six
                ' query fields, so a change to the grid's column order must be made in both
                ' places.
                txtcnamem.Text = dgv.CurrentRow.Cells(1).Value.ToString
                txtplace.Text = dgv.CurrentRow.Cells(2).Value.ToString
                txtphone.Text = dgv.CurrentRow.Cells(3).Value.ToString
                txtcompanym.Text = dgv.CurrentRow.Cells(4).Value.ToString
                txtmodelm.Text = dgv.CurrentRow.Cells(5).Value.ToString
                txtslnom.Text = dgv.CurrentRow.Cells(6).Value.ToString
                ' These cells are assigned without ToString, so a DBNull here throws; the empty
                ' Catch then stops the copy and leaves the remaining boxes as they were.
                txtamcdate.Text = dgv.CurrentRow.Cells(8).Value
                txtwithspare.Text = dgv.CurrentRow.Cells(9).Value
                txtaddress.Text = dgv.CurrentRow.Cells("coladdress").Value
                ' Service status is the only cell here whose DBNull is turned into an empty string
                ' before assignment.
                txtservicestatus.Text = IIf(IsDBNull(dgv.CurrentRow.Cells(10).Value), "", dgv.CurrentRow.Cells(10).Value)
                txtSCustID.Text = dgv.CurrentRow.Cells("colCustID").Value
                lblMachineId.Text = dgv.CurrentRow.Cells("colManchineID").Value
                ' The customer ID box is disabled once a grid row has supplied it.
                txtSCustID.Enabled = False
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns "exist" when an active (status=0) mechine_details row matches both company and
    ''' model, and "notexist" otherwise. Each returned row is checked again with an ordinal,
    ''' case-insensitive comparison, so stored "hp"/"lj100" counts as a match for "HP"/"LJ100".
    ''' </summary>
    Function checkmachinedetails(company As String, model As String) As String
        Dim dt As New DataTable
        Dim stex As String = "notexist"
        Dim da As New SqlClient.SqlDataAdapter("select company,model from mechine_details where status=0 and company=@company and model=@model", con.sqlcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        ' The connection is closed here even if it was already open before the call.
        con.sqlcon.Close()
        For i = 0 To dt.Rows.Count - 1
            If String.Equals(dt.Rows(i).Item(0).ToString, company, StringComparison.OrdinalIgnoreCase) And String.Equals(dt.Rows(i).Item(1).ToString, model, StringComparison.OrdinalIgnoreCase) Then
                stex = "exist"
            End If
        Next

        Return stex
    End Function
    ''' <summary>
    ''' Sets visitingstatus=1 on the active AMC_DETAILS rows that match company, model and machine
    ''' serial, and returns the number of rows changed, which is 0 when nothing matches.
    ''' </summary>
    Function updateamcvisitingstatus(company As String, model As String, meslno As String) As Integer
        Dim coi As SqlCommand = New SqlCommand("UPDATE AMC_DETAILS set visitingstatus=1 where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        coi.Parameters.Add("@company", SqlDbType.VarChar, 200).Value = company
        coi.Parameters.Add("@model", SqlDbType.VarChar, 200).Value = model
        coi.Parameters.Add("@meslno", SqlDbType.VarChar, 200).Value = meslno
        If (con.sqlcon.State = ConnectionState.Closed) Then
            con.sqlcon.Open()
        End If
        Dim i As Integer = coi.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Reads the auto_cmp_no setting from companymaster. With several rows the last one read wins,
    ''' and with no rows or on an error the result stays False after the message is shown.
    ''' </summary>
    Private Function Auto_Gen_Cmp_No() As Boolean
        Dim flag As Boolean
        Try
            If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
            Dim cmd = New SqlCommand("select auto_cmp_no from companymaster ", con.sqlcon)

            Dim sdr = cmd.ExecuteReader
            While sdr.Read
                ' The assignment converts the column to Boolean, so a DBNull value throws and is
                ' reported by the Catch below.
                flag = sdr.Item(0)
            End While
            sdr.Close()
            con.dupcon.Close()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        Return flag
    End Function
    ''' <summary>
    ''' The next serial is max(slno)+1, so a table whose highest serial is 41 gives 42. An empty
    ''' table makes max return DBNull, and numbering then starts at 1.
    ''' </summary>
    Function Generate_ID() As Integer
        Dim temp As Object
        Dim a As Integer
        Dim cmd As SqlCommand = New SqlCommand("select max(slno) from  complaint_records", con.sqlcon)
        If (con.sqlcon.State = ConnectionState.Closed) Then
            con.sqlcon.Open()
        End If
        temp = cmd.ExecuteScalar
        If (temp Is DBNull.Value) Then
            a = 1
        Else
            a = temp + 1
        End If
        con.sqlcon.Close()
        Return a
    End Function
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click

        Try
            If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
            ' The lookup uses the trimmed, upper-cased complaint number, but PrintEntry receives
            ' the number trimmed only.
            Dim cmd As New SqlClient.SqlCommand("select * from complaint_records where cno=@cno ", con.dupcon)
            cmd.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = txtComplaintRegno.Text.Trim.ToUpper

            Dim sdr = cmd.ExecuteReader
            ' PrintEntry runs while this reader is still open; the reader and connection are
            ' closed only after it returns.
            If sdr.HasRows Then
                PrintEntry()

            Else
                MsgBox("No Records To Print", MsgBoxStyle.Critical)

            End If
            sdr.Close()
            con.dupcon.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The flag is set on the print form before PrintCmpRegister is called, and the form is titled
    ''' and shown only after the report has been prepared.
    ''' </summary>
    Private Sub PrintEntry()

        PrintWithOutBranch8Lazer.flag = True

        PrintWithOutBranch8Lazer.PrintCmpRegister(txtComplaintRegno.Text.Trim)
        PrintWithOutBranch8Lazer.Text = "Complaint Register Print"
        PrintWithOutBranch8Lazer.Show()
    End Sub
    Private Sub txtSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
                ' The complaint is matched on the exact trimmed text, which is not upper-cased as
                ' it is in the print check.
                Dim da As New SqlDataAdapter("SELECT cno, cdate, company, model, meslno, custname, custaddress, custplace, custphone, complaint FROM complaint_records where cno=@cno", con.dupcon)
                da.SelectCommand.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = txtSearch.Text.Trim
                Dim dt As New DataTable
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    ' Disabling Register keeps the loaded complaint from being registered again.
                    Btnregister.Enabled = False
                    ' If several rows share the number, each pass overwrites the boxes, so the
                    ' last row's values remain. A DBNull in any field throws and is shown by the
                    ' Catch.
                    For i = 0 To dt.Rows.Count - 1
                        txtComplaintRegno.Text = dt.Rows(i).Item(0)
                        dtpdate.Value = dt.Rows(i).Item(1)
                        txtcompanym.Text = dt.Rows(i).Item(2)
                        txtmodelm.Text = dt.Rows(i).Item(3)
                        txtslnom.Text = dt.Rows(i).Item(4)
                        txtcnamem.Text = dt.Rows(i).Item(5)
                        txtaddress.Text = dt.Rows(i).Item(6)
                        txtplace.Text = dt.Rows(i).Item(7)
                        txtphone.Text = dt.Rows(i).Item(8)
                        txtcomplaint.Text = dt.Rows(i).Item(9)
                    Next
                Else
                    MsgBox("No records found", MsgBoxStyle.Critical)
                End If
                con.dupcon.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged

    End Sub
    ''' <summary>
    ''' The load handler runs first and allclear second, so the fields end up cleared even if
    ''' loading filled them.
    ''' </summary>
    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        complaintregister_Load(sender, e)
        allclear()
    End Sub

    Private Sub txtcnamem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcnamem.TextChanged

    End Sub

    Private Sub txtComplaintRegno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComplaintRegno.TextChanged

    End Sub

    ''' <summary>
    ''' Fills the given box with every complaint number, in order, as a suggest-and-append
    ''' autocomplete list; the function returns no value.
    ''' </summary>
    Private Function AutoCompleteFields(ByVal TxtBox As TextBox)
        Dim itemcoll As AutoCompleteStringCollection
        Dim dt As New DataTable
        Dim str As String = " select cno from complaint_records order by 1"

        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
        Dim sqlcmd As SqlClient.SqlDataAdapter
        sqlcmd = New SqlClient.SqlDataAdapter(str, con.dupcon)
        ' Fill sits outside the Try, so a query error here goes to the caller rather than to the
        ' message box.
        sqlcmd.Fill(dt)
        itemcoll = New AutoCompleteStringCollection()

        itemcoll.Clear()

        Dim i As Integer
        Try
            ' Only SqlException is caught, so any other error while adding numbers goes to the
            ' caller.
            For i = 0 To dt.Rows.Count - 1

                itemcoll.Add(dt.Rows(i).Item(0))
            Next

        Catch ex As SqlException
            MsgBox(ex.Message)
        End Try

        con.dupcon.Close()
        TxtBox.AutoCompleteCustomSource = itemcoll
        TxtBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        TxtBox.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Function
    ''' <summary>
    ''' Reloads the grid with customers looked up from the ID box text plus a trailing "%", and an
    ''' empty box sends just "%".
    ''' </summary>
    Public Sub LoadbyallCustomersCustID()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            ' The grid is emptied first, so each reload replaces the rows instead of adding to
            ' them.
            dgv.Rows.Clear()


            dt = com.getallCustomers_byCustID(txtCustIDAll.Text.Trim & "%")

            Dim counter As Integer
            Dim A As Integer
            For counter = 0 To dt.Rows.Count - 1
                ' NewRowIndex is read before Rows.Add, which relies on the added row taking the
                ' index of the placeholder new row.
                A = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(A).Cells(1).Value = dt.Rows(counter).Item(0)
                dgv.Rows(A).Cells(2).Value = dt.Rows(counter).Item(1)
                dgv.Rows(A).Cells(3).Value = dt.Rows(counter).Item(2)
                dgv.Rows(A).Cells(4).Value = dt.Rows(counter).Item(3)
                dgv.Rows(A).Cells(5).Value = dt.Rows(counter).Item(4)
                dgv.Rows(A).Cells(6).Value = dt.Rows(counter).Item(5)
                dgv.Rows(A).Cells(11).Value = dt.Rows(counter).Item(6)
                ' Fields 7 and 8 go to cell 12 and the machine ID column, with DBNull turned into
                ' an empty string; the other fields are copied as they are.
                dgv.Rows(A).Cells(12).Value = IIf(IsDBNull(dt.Rows(counter).Item(7)), "", dt.Rows(counter).Item(7))
                dgv.Rows(A).Cells("colmanchineID").Value = IIf(IsDBNull(dt.Rows(counter).Item(8)), "", dt.Rows(counter).Item(8))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every change to the ID text triggers a full reload of the grid.
    ''' </summary>
    Private Sub txtCustID_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustIDAll.TextChanged
        Try
            Call LoadbyallCustomersCustID()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Errors from loadbyCustID are caught and dropped without any message.
    ''' </summary>
    Private Sub txtNCustID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustIDCmp.TextChanged
        Try
            Call loadbyCustID()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grpbrandall_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpbrandall.Enter

    End Sub

    Private Sub txtslnom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtslnom.TextChanged

    End Sub

    ''' <summary>
    ''' Enter moves forward to the company box, and Escape moves back to the phone box.
    ''' </summary>
    Private Sub txtSCustID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSCustID.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcompanym.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtphone.Focus()
        End If
    End Sub

    Private Sub txtSCustID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSCustID.TextChanged

    End Sub

    Private Sub txtcomplaint_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcomplaint.TextChanged

    End Sub

    Private Sub txtcompanym_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcompanym.TextChanged

    End Sub
    Private Sub txtphone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtphone.TextChanged

    End Sub


    ''' <summary>
    ''' Enter moves to the complaint box, and Escape moves back to txtslno.
    ''' </summary>
    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtcomplaint.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtslno.Focus()
        End If
    End Sub

End Class
