' Lists machines under a live AMC contract, lets the user pick one, and records, shows and
' soft-removes service visits for it in SQL Server. loadreport fills the upper grid from
' amc_details. It shows either all contracts still running on the chosen visit date, or those
' whose customer, company and serial number start with the search text. Selecting a row copies its
' keys and contract period into the entry fields and calls loadgrid, which lists that machine's
' visits and then calls visitingtime for their count. Submitting inserts a visit with an id from
' fetchVisitid and marks the contract as visited; all queries share one connection, each opening
' it only if it is closed.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Object
Public Class AmcVisitingEntryOld
    ''' <summary>
    ''' Shared connection wrapper; every method here reuses con.sqlcon rather than creating its own
    ''' connection.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Holds the logged-in user's rights, filled on Load and checked by btnSubmit_Click before any
    ''' insert.
    ''' </summary>
    Dim user As New clsUserRights
    ''' <summary>
    ''' Starts with the unfiltered list, then loads the rights for the user named in master1.lblUser
    ''' so btnSubmit_Click can test Right_To_Add_Trn.
    ''' </summary>
    Private Sub AmcVisitingEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadreport("ALL")
        user.SetUserRights(master1.lblUser.Text.Trim)
    End Sub
    ''' <summary>
    ''' opt equal to "ALL" runs the unfiltered query; any other value, such as the "other" the
    ''' search handlers pass, runs the prefix search. The grid is cleared first so each call
    ''' replaces rather than appends rows. When the chosen query finds no rows its function returns
    ''' Nothing, Rows.Count then throws into this catch, and the grid stays empty.
    ''' </summary>
    Public Sub loadreport(ByVal opt As String)
        Try
            Dim Table As New DataTable
            Dim newrowindex As Integer
            Table.Rows.Clear()
            dgviewmachine.Rows.Clear()
            If opt = "ALL" Then
                Table = loadcustomersreport()
            Else
                Table = loadcustomersreportbycompany()
            End If
            For Fincount As Integer = 0 To Table.Rows.Count - 1 Step 1
                ' The index is taken before Add, so the cell assignments below address the row
                ' just added.
                newrowindex = dgviewmachine.NewRowIndex
                dgviewmachine.Rows.Add()
                dgviewmachine.Rows(newrowindex).Cells("colcustc").Value = Table.Rows(Fincount).Item(0)
                dgviewmachine.Rows(newrowindex).Cells("colcname").Value = Table.Rows(Fincount).Item(1)
                dgviewmachine.Rows(newrowindex).Cells("colph").Value = Table.Rows(Fincount).Item(2)
                dgviewmachine.Rows(newrowindex).Cells("colComany").Value = Table.Rows(Fincount).Item(3)
                ' Result columns 4 to 8 (model, meslno, fromdate, withspare, amcamount) go into
                ' grid columns by position, so moving a grid column shifts these values; the
                ' select handler reads model, serial and start date back by the names colmodel,
                ' colslno and colamcdate.
                dgviewmachine.Rows(newrowindex).Cells(5).Value = Table.Rows(Fincount).Item(4)
                dgviewmachine.Rows(newrowindex).Cells(6).Value = Table.Rows(Fincount).Item(5)
                dgviewmachine.Rows(newrowindex).Cells(7).Value = Table.Rows(Fincount).Item(6)
                dgviewmachine.Rows(newrowindex).Cells(8).Value = Table.Rows(Fincount).Item(7)
                dgviewmachine.Rows(newrowindex).Cells(9).Value = Table.Rows(Fincount).Item(8)
                ' Item 9 is the first todate; the second todate the query selects is not copied.
                dgviewmachine.Rows(newrowindex).Cells("colTodate").Value = Table.Rows(Fincount).Item(9)
            Next
        Catch ex As Exception
        End Try

    End Sub
    Public Function loadcustomersreport() As DataTable
        Try
            Dim dtpc As New DataTable
            ' status=0 and amcstatus 'With Amc' keep only live contracts, and todate>=@todate
            ' keeps only those ending on or after the date in dtpVdate, so changing that picker
            ' changes which machines appear on the next reload.
            Dim sqlda As New SqlDataAdapter("select customer,place,phone,company,model,meslno,fromdate,withspare,amcamount,todate,todate from amc_details where status=0 and  amcstatus=@amcstatus and todate>=@todate", con.sqlcon)
            ' The picker's displayed text is handed to a DateTime parameter, so it is converted
            ' from the on-screen date format.
            sqlda.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = dtpVdate.Text.Trim
            sqlda.SelectCommand.Parameters.Add("@amcstatus", SqlDbType.VarChar, 500).Value = "With Amc"
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            sqlda.Fill(dtpc)
            ' Reading Rows(0) throws when nothing matched, and that jump to the catch is what
            ' makes the function return Nothing for an empty result.
            If (dtpc.Rows(0)(0) Is DBNull.Value) Then
                Return dtpc
            End If
            con.sqlcon.Close()
            Return dtpc
z:
        Catch ex As Exception

        End Try
    End Function
    Public Function loadcustomersreportbycompany() As DataTable
        Try
            Dim dtpc As New DataTable
            ' Same columns and filters as loadcustomersreport, plus three LIKE prefix matches on
            ' customer, company and serial number.
            Dim sqlda As New SqlDataAdapter("select customer,place,phone,company,model,meslno,fromdate,withspare,amcamount,todate,todate from amc_details where status=0 and  amcstatus=@amcstatus and customer like @customer and company like @company and meslno like @meslno and todate>=@todate", con.sqlcon)
            ' The trailing % makes each box a starts-with match: typing AB finds customers
            ' beginning with AB, and an empty box becomes %, which matches any non-null value, so
            ' only filled boxes narrow the list.
            sqlda.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = txtSearchMachine.Text.Trim + "%"
            sqlda.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 100).Value = txtsearchCust.Text.Trim + "%"
            sqlda.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 100).Value = txtSearchSlno.Text.Trim + "%"
            sqlda.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = dtpVdate.Text.Trim
            sqlda.SelectCommand.Parameters.Add("@amcstatus", SqlDbType.VarChar, 500).Value = "With Amc"
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            sqlda.Fill(dtpc)
            If (dtpc.Rows(0)(0) Is DBNull.Value) Then
                Return dtpc
            End If
            con.sqlcon.Close()
            Return dtpc
z:
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Each keystroke in any of the three search boxes reruns the prefix search using the current
    ''' text of all three boxes.
    ''' </summary>
    Private Sub txtsearchCust_TextChanged(sender As Object, e As EventArgs) Handles txtsearchCust.TextChanged
        loadreport("other")
    End Sub

    Private Sub txtSearchMachine_TextChanged(sender As Object, e As EventArgs) Handles txtSearchMachine.TextChanged
        loadreport("other")
    End Sub

    Private Sub txtSearchSlno_TextChanged(sender As Object, e As EventArgs) Handles txtSearchSlno.TextChanged
        loadreport("other")
    End Sub

    Private Sub btnloadAll_Click(sender As Object, e As EventArgs) Handles btnloadAll.Click
        loadreport("ALL")
    End Sub

    ''' <summary>
    ''' Only a click in the select button column acts, and an empty button cell value exits before
    ''' anything is copied.
    ''' </summary>
    Private Sub dgviewmachine_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgviewmachine.CellContentClick
        If dgviewmachine.Columns(e.ColumnIndex).Name = "colbtnSelect" Then
            If dgviewmachine.CurrentRow.Cells("colbtnSelect").Value = "" Then
                Exit Sub
            End If
            txtCustomer.Text = dgviewmachine.CurrentRow.Cells("colcustc").Value
            txtMachine.Text = dgviewmachine.CurrentRow.Cells("colComany").Value
            txtModel.Text = dgviewmachine.CurrentRow.Cells("colmodel").Value
            txtslno.Text = dgviewmachine.CurrentRow.Cells("colslno").Value
            lbltodate.Text = dgviewmachine.CurrentRow.Cells("colTodate").Value
            ' lblFrom and lbltodate hold the contract period that btnSubmit_Click checks the visit
            ' date against.
            lblFrom.Text = dgviewmachine.CurrentRow.Cells("colamcdate").Value
            ' Values are trimmed and uppercased because insertVisitingdetails stores them
            ' uppercased and loadgrid matches them with =.
            loadgrid(txtCustomer.Text.Trim.ToUpper, txtMachine.Text.Trim.ToUpper, txtModel.Text.Trim.ToUpper, txtslno.Text.Trim.ToUpper)
            dtpVdate.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Checks run in order and only the first failing one is reported; the insert happens only when
    ''' the right is held and every field and the date pass.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        If user.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim returnval As Integer
        If txtMachine.Text.Trim = "" Then
            MsgBox("Please select a company name!", MsgBoxStyle.Information, "Company name")
        ElseIf txtModel.Text.Trim = "" Then
            MsgBox("Please select " + txtMachine.Text + "'s model !", MsgBoxStyle.Information, "Model")
        ElseIf txtslno.Text.Trim = "" Then
            MsgBox("Please enter mechine slno!", MsgBoxStyle.Information, "Mechine Slno")
        ElseIf txtCustomer.Text = "" Then
            MsgBox("Please enter customer name /shop name !", MsgBoxStyle.Information, "Customer Name")
            txtCustomer.Focus()
        ElseIf txtPurpose.Text.Trim = "" Then
            MsgBox("Please enter the purpose", MsgBoxStyle.Information, "purpose")
            txtPurpose.Focus()
        ElseIf dtpVdate.Value.Date > Convert.ToDateTime(lbltodate.Text) Or dtpVdate.Value < Convert.ToDateTime(lblFrom.Text.Trim) Then
            MsgBox("The Amc period Was Expired or date chosen is not Between the Amc period", MsgBoxStyle.Information, "Date")
            dtpVdate.Focus()
        Else
            ' The visit date is passed as a short date string and converted back to Date for the
            ' parameter, which drops the time of day.
            returnval = insertVisitingdetails(txtMachine.Text.Trim.ToUpper, txtModel.Text.Trim.ToUpper, txtslno.Text.Trim.ToUpper, dtpVdate.Value.ToShortDateString, txtCustomer.Text.Trim.ToUpper, txtPurpose.Text.Trim)
            ' The contract is marked visited right after the insert, whatever the insert returned.
            updateamcvisitingstatus(txtMachine.Text.Trim.ToUpper, txtModel.Text.Trim.ToUpper, txtslno.Text.Trim.ToUpper)
            ' ExecuteNonQuery returns the number of rows inserted, 1 on success, and only then is
            ' the purpose cleared and the visit list reloaded.
            If returnval > 0 Then
                MsgBox("Details Entered Successfully")
                txtPurpose.Clear()
                loadgrid(txtCustomer.Text.Trim.ToUpper, txtMachine.Text.Trim.ToUpper, txtModel.Text.Trim.ToUpper, txtslno.Text.Trim.ToUpper)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the number of rows written.
    ''' </summary>
    Public Function insertVisitingdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal visitingdate As Date, ByVal customer As String, ByVal purpose As String) As Integer
        Dim sqlcmd As New SqlCommand("INSERT INTO amcvisitingentry (custname, machine, model, meslno, visitingdate, purpose,vid)VALUES   (@custname,@machine,@model,@meslno,@visitingdate,@purpose,@vid)", con.sqlcon)
        sqlcmd.Parameters.Add("@visitingdate", SqlDbType.DateTime, 100).Value = visitingdate
        sqlcmd.Parameters.Add("@custname", SqlDbType.VarChar, 500).Value = customer
        sqlcmd.Parameters.Add("@machine", SqlDbType.VarChar, 500).Value = company
        sqlcmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        sqlcmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        sqlcmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        ' fetchVisitid runs while the parameters are built and opens and closes the shared
        ' connection itself, so the connection is reopened below before the insert.
        sqlcmd.Parameters.Add("@vid", SqlDbType.VarChar, 500).Value = fetchVisitid()
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        insertVisitingdetails = sqlcmd.ExecuteNonQuery
        con.sqlcon.Close()
    End Function

    ''' <summary>
    ''' Lists the machine's visits that are not removed (status 0), matching all four keys exactly,
    ''' then refreshes the count through visitingtime. Rows are added in order, so row i of the
    ''' table becomes row i of dgv.
    ''' </summary>
    Public Sub loadgrid(ByVal customer As String, ByVal company As String, ByVal model As String, ByVal slno As String)
        Dim dtload As New DataTable
        Dim sqlda As New SqlDataAdapter("SELECT   custname, machine, model, meslno, visitingdate, purpose ,vid FROM amcvisitingentry WHERE  (status = 0) AND (custname = @custname) AND (machine = @machine) AND (model = @model) AND (meslno = @meslno)", con.sqlcon)
        sqlda.SelectCommand.Parameters.Add("@custname", SqlDbType.VarChar, 500).Value = customer
        sqlda.SelectCommand.Parameters.Add("@machine", SqlDbType.VarChar, 500).Value = company
        sqlda.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        sqlda.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = slno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sqlda.Fill(dtload)
        con.sqlcon.Close()
        dgv.Rows.Clear()
        For i As Integer = 0 To dtload.Rows.Count - 1 Step 1
            dgv.Rows.Add()
            dgv.Rows(i).Cells("colCustomer").Value = dtload.Rows(i).Item(0)
            dgv.Rows(i).Cells("colCompany").Value = dtload.Rows(i).Item(1)
            dgv.Rows(i).Cells("colModel1").Value = dtload.Rows(i).Item(2)
            dgv.Rows(i).Cells("colmeslno").Value = dtload.Rows(i).Item(3)
            dgv.Rows(i).Cells("colDate").Value = dtload.Rows(i).Item(4)
            dgv.Rows(i).Cells("ColPurpose").Value = dtload.Rows(i).Item(5)
            dgv.Rows(i).Cells("colId").Value = dtload.Rows(i).Item(6)
        Next
        visitingtime(customer, company, model, slno)
    End Sub
    ''' <summary>
    ''' Enter steps forward from the date to the purpose and then to Submit; Escape in txtPurpose
    ''' and btnSubmit steps back.
    ''' </summary>
    Private Sub dtpVdate_KeyDown(sender As Object, e As KeyEventArgs) Handles dtpVdate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPurpose.Focus()
        End If
    End Sub

    Private Sub txtPurpose_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPurpose.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSubmit.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            dtpVdate.Focus()
        End If
    End Sub

    Private Sub btnSubmit_KeyDown(sender As Object, e As KeyEventArgs) Handles btnSubmit.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtPurpose.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Counts the same rows loadgrid lists, using the same four filters, and shows the number in
    ''' lblcount; count(*) always returns one row, so Rows(0) exists even when there are no visits.
    ''' </summary>
    Public Sub visitingtime(ByVal customer As String, ByVal company As String, ByVal model As String, ByVal slno As String)
        Dim dtload As New DataTable
        Dim sqlda As New SqlDataAdapter("SELECT   count(*) FROM amcvisitingentry WHERE  (status = 0) AND (custname = @custname) AND (machine = @machine) AND (model = @model) AND (meslno = @meslno)", con.sqlcon)
        sqlda.SelectCommand.Parameters.Add("@custname", SqlDbType.VarChar, 500).Value = customer
        sqlda.SelectCommand.Parameters.Add("@machine", SqlDbType.VarChar, 500).Value = company
        sqlda.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        sqlda.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = slno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sqlda.Fill(dtload)
        con.sqlcon.Close()
        lblcount.Text = dtload.Rows(0).Item(0)
    End Sub

    ''' <summary>
    ''' Removal is soft: setting status=1 hides the visit from loadgrid and from the count in
    ''' visitingtime, and the list is reloaded only when a row was updated.
    ''' </summary>
    Private Sub dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Dim returnval As String
        If dgv.Columns(e.ColumnIndex).Name = "colbtnRemove" Then
            If dgv.CurrentRow.Cells("colbtnRemove").Value = "" Then
                Exit Sub
            End If
            Dim Str As String = "update amcvisitingentry set status=1 where vid=@vid"
            Dim sqlcmd As New SqlCommand(Str, con.sqlcon)
            ' colId holds the vid loaded by loadgrid, which identifies the visit to hide.
            sqlcmd.Parameters.Add("@vid", SqlDbType.VarChar, 250).Value = dgv.CurrentRow.Cells("colId").Value
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            returnval = sqlcmd.ExecuteNonQuery
            If returnval > 0 Then
                MsgBox("Removed Successfully")
                loadgrid(txtCustomer.Text.Trim.ToUpper, txtMachine.Text.Trim.ToUpper, txtModel.Text.Trim.ToUpper, txtslno.Text.Trim.ToUpper)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the next visit id as V followed by one more than the largest slno in the table,
    ''' including removed rows: with a largest slno of 41 the id is V42, and on an empty table it is
    ''' V1. The id is also shown in lblid.
    ''' </summary>
    Public Function fetchVisitid() As String
        Dim strGetID As String = "select  max(slno) from amcvisitingentry"
        Dim cmd As New SqlCommand(strGetID, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim MaxNum As Object = cmd.ExecuteScalar()
        Dim rId As String = ""
        ' max over no rows gives NULL, which ExecuteScalar returns as DBNull.Value.
        If MaxNum Is DBNull.Value Then
            rId = "V" & 1
        Else
            rId = "V" & MaxNum + 1
        End If
        con.sqlcon.Close()
        lblid.Text = rId
        Return rId
    End Function

    ''' <summary>
    ''' Sets visitingstatus=1 on live contracts matching company, model and serial; the customer is
    ''' not part of the match. Returns the number of rows updated.
    ''' </summary>
    Public Function updateamcvisitingstatus(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim sqlcmd As New SqlCommand("UPDATE AMC_DETAILS set visitingstatus=1 where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        sqlcmd.Parameters.Add("@company", SqlDbType.VarChar, 200).Value = company
        sqlcmd.Parameters.Add("@model", SqlDbType.VarChar, 200).Value = model
        sqlcmd.Parameters.Add("@meslno", SqlDbType.VarChar, 200).Value = meslno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        updateamcvisitingstatus = sqlcmd.ExecuteNonQuery()
        con.sqlcon.Close()
    End Function

    ''' <summary>
    ''' Refresh: clears the chosen machine, its visits and the searches, and lists the AMC machines again.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        txtCustomer.Clear()
        txtMachine.Clear()
        txtModel.Clear()
        txtslno.Clear()
        txtPurpose.Clear()
        lblcount.Text = "0"
        dgv.Rows.Clear()
        dtpVdate.Value = Now()
        ' Clearing a search box that held text raises its TextChanged handler and runs a filtered
        ' reload; the final call then shows the full list.
        txtsearchCust.Clear()
        txtSearchMachine.Clear()
        txtSearchSlno.Clear()
        loadreport("ALL")
    End Sub
End Class
