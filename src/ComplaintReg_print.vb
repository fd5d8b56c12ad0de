''' <summary>
''' Lists pending service complaints in a grid, either for everyone or for one engineer chosen in a
''' combo box, and prints them through a Crystal report. On load the combo is filled with "ALL" at
''' index 0 followed by the engineer names, then a search fills the grid. Any later change of
''' selection reruns the search. Printing works in order: it empties the serviceprint table, inserts
''' one row per grid row, then reads that table back as the report's data source. SQL errors from
''' the grid loaders are rethrown so the search handler can close the form and show the login form.
''' </summary>
Public Class ComplaintReg_print
    Dim con As New connectionclass
    Dim wk As New serviceworkreportclass
    ''' <summary>
    ''' Trims and uppercases the combo text before the lookup, so "  ravi " is sent as "RAVI".
    ''' Result columns 0–7 fill the named cells in order, and column 8 goes to colslno. No value is
    ''' returned.
    ''' </summary>
    Function GetCompleteReportbyname()
        Try
            Dim dtcomplete As New DataTable
            dgviewdetails.Rows.Clear()
            dtcomplete = wk.load_pending_reportbyname(cboengineer.Text.Trim.ToUpper)
            For i = 0 To dtcomplete.Rows.Count - 1
                ' NewRowIndex is read before Add, so it holds the index the added row takes. With
                ' three data rows plus the placeholder row, it is 3, and the added row lands at 3.
                Dim newrow = dgviewdetails.NewRowIndex
                dgviewdetails.Rows.Add()
                ' A null column 8 becomes an empty string. btnprint_Click turns that empty string
                ' back into DBNull when inserting.
                dgviewdetails.Rows(newrow).Cells("colslno").Value = IIf(IsDBNull(dtcomplete.Rows(i).Item(8)), "", dtcomplete.Rows(i).Item(8))
                dgviewdetails.Rows(newrow).Cells("col").Value = dtcomplete.Rows(i).Item(0)
                dgviewdetails.Rows(newrow).Cells("coaddress").Value = dtcomplete.Rows(i).Item(1)
                dgviewdetails.Rows(newrow).Cells("colplace").Value = dtcomplete.Rows(i).Item(2)
                dgviewdetails.Rows(newrow).Cells("cplphone").Value = dtcomplete.Rows(i).Item(3)
                dgviewdetails.Rows(newrow).Cells("colcompany").Value = dtcomplete.Rows(i).Item(4)
                dgviewdetails.Rows(newrow).Cells("colModel").Value = dtcomplete.Rows(i).Item(5)
                dgviewdetails.Rows(newrow).Cells("coplMeSlno").Value = dtcomplete.Rows(i).Item(6)
                dgviewdetails.Rows(newrow).Cells("colcomplaint").Value = dtcomplete.Rows(i).Item(7)
            Next
        Catch ex As SqlClient.SqlException
            ' SQL errors propagate to bntSearch_Click. Other errors only show a message and leave
            ' the grid partly filled.
            Throw
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function
    ''' <summary>
    ''' Same row mapping as GetCompleteReportbyname, but it loads every engineer's pending
    ''' complaints.
    ''' </summary>
    Function GetCompleteReport()
        Try
            Dim dtcomplete As New DataTable
            dgviewdetails.Rows.Clear()
            dtcomplete = wk.load_pending_reportbyall()
            For i = 0 To dtcomplete.Rows.Count - 1
                Dim newrow = dgviewdetails.NewRowIndex
                dgviewdetails.Rows.Add()
                dgviewdetails.Rows(newrow).Cells("colslno").Value = IIf(IsDBNull(dtcomplete.Rows(i).Item(8)), "", dtcomplete.Rows(i).Item(8))
                dgviewdetails.Rows(newrow).Cells("col").Value = dtcomplete.Rows(i).Item(0)
                dgviewdetails.Rows(newrow).Cells("coaddress").Value = dtcomplete.Rows(i).Item(1)
                dgviewdetails.Rows(newrow).Cells("colplace").Value = dtcomplete.Rows(i).Item(2)
                dgviewdetails.Rows(newrow).Cells("cplphone").Value = dtcomplete.Rows(i).Item(3)
                dgviewdetails.Rows(newrow).Cells("colcompany").Value = dtcomplete.Rows(i).Item(4)
                dgviewdetails.Rows(newrow).Cells("colModel").Value = dtcomplete.Rows(i).Item(5)
                dgviewdetails.Rows(newrow).Cells("coplMeSlno").Value = dtcomplete.Rows(i).Item(6)
                dgviewdetails.Rows(newrow).Cells("colcomplaint").Value = dtcomplete.Rows(i).Item(7)
            Next
        Catch ex As SqlClient.SqlException
            Throw
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function
    ''' <summary>
    ''' "ALL" must stay first, because bntSearch_Click treats index 0 as the unfiltered list. If
    ''' loading fails, the error is swallowed and the combo may hold only "ALL".
    ''' </summary>
    Sub loadengineer()
        Try
            Dim dtengineer As New ArrayList
            cboengineer.Items.Clear()
            cboengineer.Items.Add("ALL")
            dtengineer = wk.loadengineer()
            For i = 0 To dtengineer.Count - 1
                cboengineer.Items.Add(dtengineer(i))
            Next
            ' Changing the index from -1 to 0 raises SelectedIndexChanged, which already runs a
            ' search before the Load handler calls one again.
            cboengineer.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ComplaintReg_print_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            loadengineer()
            bntSearch_Click(sender, e)
            ' Columns are chosen by position, not by name. Reordering the grid's columns in the
            ' designer changes which ones get hidden and resized.
            If master1.Machine_Wise_Service = False Then
                dgviewdetails.Columns(5).Visible = False
                dgviewdetails.Columns(6).Visible = False
                dgviewdetails.Columns(7).Visible = False
                dgviewdetails.Columns(8).Width = 300
                dgviewdetails.Columns(2).Width = 200

            End If
        Catch ex As Exception
            ' Any load failure, including one rethrown by a search, closes the form and returns to
            ' login.
            Me.Close()
            login.Show()
        End Try

    End Sub


    Private Sub bntSearch_Click(sender As Object, e As EventArgs) Handles bntSearch.Click
        Try
            ' Index 0 is the "ALL" entry added by loadengineer.
            If cboengineer.SelectedIndex = 0 Then

                GetCompleteReport()
            Else


                GetCompleteReportbyname()
            End If

        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()

        End Try
    End Sub

    Private Sub cboengineer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboengineer.SelectedIndexChanged
        Try
            ' The Catch handles only what escapes bntSearch_Click, which itself handles only
            ' SqlException.
            bntSearch_Click(sender, e)

        Catch ex As Exception
            Me.Close()
            login.Show()

        End Try

    End Sub

    Private Sub btnprint_Click(sender As Object, e As EventArgs) Handles btnprint.Click
        Try
            ' Clears the previous print batch so the report contains only the current grid.
            Dim comptruncate As New SqlClient.SqlCommand("Truncate table serviceprint ", con.sqlcon())
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            comptruncate.ExecuteNonQuery()
            con.sqlcon.Close()
            ' Count - 2 skips the trailing placeholder row. Six rows (five data rows plus the
            ' placeholder) give i = 0 to 4.
            For i = 0 To dgviewdetails.Rows.Count - 2
                ' A row with an empty name shows a message and is skipped. The loop continues, and
                ' printing still runs afterwards.
                If dgviewdetails.Rows(i).Cells("col").Value = "" Then
                    MsgBox("There is no record to print", MsgBoxStyle.Information)
                Else
                    Dim cmdserver As New SqlClient.SqlCommand("INSERT INTO serviceprint (slno, name, address, place, phone, brand, model, meslno, complaint) VALUES (@slno, @name, @address, @place, @phone, @brand, @model, @meslno, @complaint)  ", con.sqlcon)
                    ' An empty serial number is stored as DBNull. Otherwise the cell value is sent
                    ' as BigInt.
                    cmdserver.Parameters.Add("@slno", SqlDbType.BigInt, 50).Value = IIf(dgviewdetails.Rows(i).Cells("colslno").Value.ToString = "", DBNull.Value, dgviewdetails.Rows(i).Cells("colslno").Value)
                    cmdserver.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = dgviewdetails.Rows(i).Cells("col").Value
                    cmdserver.Parameters.Add("@address", SqlDbType.VarChar, 500).Value = dgviewdetails.Rows(i).Cells("coaddress").Value
                    cmdserver.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = dgviewdetails.Rows(i).Cells("colplace").Value
                    cmdserver.Parameters.Add("@phone", SqlDbType.VarChar, 500).Value = dgviewdetails.Rows(i).Cells("cplphone").Value
                    cmdserver.Parameters.Add("@brand", SqlDbType.VarChar, 500).Value = dgviewdetails.Rows(i).Cells("colcompany").Value
                    cmdserver.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = dgviewdetails.Rows(i).Cells("colModel").Value
                    cmdserver.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = dgviewdetails.Rows(i).Cells("coplMeSlno").Value
                    cmdserver.Parameters.Add("@complaint", SqlDbType.VarChar, 500).Value = dgviewdetails.Rows(i).Cells("colcomplaint").Value
                    ' The connection is opened and closed for each row inserted.
                    If con.sqlcon.State = ConnectionState.Closed Then
                        con.sqlcon.Open()
                    End If
                    Dim controlinsertserver As Integer = cmdserver.ExecuteNonQuery
                    con.sqlcon.Close()
                End If
            Next


            ' Runs only after every insert succeeds. A SqlException skips printing and returns to
            ' login.
            complaintprint()
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Loads all rows of serviceprint, binds them to the first table of an Engineersreport, and
    ''' prints one copy. Fill opens and closes the connection itself when it is closed.
    ''' </summary>
    Sub complaintprint()
        Dim dtcomplaintprint As New DataTable
        Dim objreportdocumentprint As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim STR_COMPLAINT_PRINT As String
        Dim adcomplaintprint As SqlClient.SqlDataAdapter


        STR_COMPLAINT_PRINT = "select * from serviceprint"
        adcomplaintprint = New SqlClient.SqlDataAdapter(STR_COMPLAINT_PRINT, con.sqlcon)
        dtcomplaintprint = New DataTable
        adcomplaintprint.Fill(dtcomplaintprint)
        objreportdocumentprint = New Engineersreport()
        objreportdocumentprint.Database.Tables(0).SetDataSource(dtcomplaintprint)
        ' This prints one copy, uncollated, of all pages.
        objreportdocumentprint.PrintToPrinter(1, False, 0, 0)
        ' Closing and disposing the report frees its engine resources after the print job is sent.
        objreportdocumentprint.Close()
        objreportdocumentprint.Dispose()
        adcomplaintprint.Dispose()
    End Sub

End Class
