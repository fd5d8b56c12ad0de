' Records service visits against active contract machines and lets a saved visit be found again or
' removed. Picking a customer loads that customer's contract machines from amc_details into
' dgviewmachine. The ticked rows are written to amcvisitingentry under one new visit id, and their
' contract rows are flagged as visited, all in one transaction on con1. After a save, or when a
' visit id is picked with Ctrl+F, loadgrid shows that visit in dgv and switches the form from
' submit mode to remove mode. Removal never deletes rows; it sets status to 1, and every lookup
' except fetchVisitid filters on status = 0.
Imports System.Data.SqlClient
Public Class AmcVisitingEntry
    Dim con As New connectionclass
    Dim user As New clsUserRights
    ''' <summary>
    ''' Separate connection used by the submit and remove buttons, so that their inserts and updates
    ''' can share one transaction apart from the reads made through con.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Transaction shared by btnSubmit_Click and btnRemove_Click. Their catch blocks roll it back
    ''' only while its Connection is still set; Connection becomes Nothing once the transaction has
    ''' been committed or rolled back.
    ''' </summary>
    Dim trans As SqlTransaction

    Dim wk As New serviceworkreportclass
    ''' <summary>
    ''' Ctrl+F opens the visit id search. The form receives keys typed in child controls only when
    ''' its KeyPreview is on.
    ''' </summary>
    Private Sub AmcVisitingEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F AndAlso e.Modifiers = Keys.Control Then
            FindEntry()
        End If
    End Sub
    ''' <summary>
    ''' Fills the engineer combo with the upper-cased names from wk and selects the first one.
    ''' </summary>
    Public Sub loadengineer()
        Try
            Dim F1 As New ArrayList
            cboengineer.Items.Clear()

            F1 = wk.loadengineer()
            For i As Integer = 0 To F1.Count - 1

                cboengineer.Items.Add(UCase(F1(i)))
            Next
            ' With no engineers, setting index 0 throws, and the empty catch leaves the combo
            ' empty.
            cboengineer.SelectedIndex = 0

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows the next free visit id before anything is saved. Rights are loaded for the user named
    ''' on master1, and btnSubmit_Click checks Right_To_Add_Trn against them.
    ''' </summary>
    Private Sub AmcVisitingEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblid.Text = fetchVisitid()
        FillCustomers()
        dgv.Rows.Clear()
        dgviewmachine.Rows.Clear()
        txtsearchCust.Text = ""
        btnSubmit.Enabled = True
        btnRemove.Enabled = False
        loadengineer()
        user.SetUserRights(master1.lblUser.Text.Trim)
    End Sub
    Private Sub FillCustomers()
        Dim dtP1 As New DataTable
        txtsearchCust.Items.Clear()
        ' Each item is built as "customer-place", for example "A-Town".
        ' loadcustomersreportbycompany matches exactly that form with customer+'-'+place. Only
        ' contracts with status 0 are listed.
        Dim dadP As New SqlDataAdapter("select distinct(customer + '-' + place) from amc_details where status=0 order by 1", con.dupcon)

        dadP.Fill(dtP1)

        For i As Integer = 0 To dtP1.Rows.Count - 1
            txtsearchCust.Items.Add(dtP1.Rows(i)(0))
        Next
    End Sub

    '**********************LOAD REPORT**********************
    Public Sub loadreport(ByVal opt As String)
        ' "ALL" lists every contract with amcstatus 'With Amc' that ends on or after the picked
        ' date, for any customer. Any other opt needs a customer in txtsearchCust and lists only
        ' that customer's contracts.
        Try
            If txtsearchCust.Text.Trim = "" And opt <> "ALL" Then
                Exit Sub
            End If
            Dim dtr As DataTable
            Dim row As Integer
            dtr = New DataTable()
            dtr.Rows.Clear()
            dgviewmachine.Rows.Clear()
            ' When a loader finds no rows, its Rows(0) check throws and its catch makes it return
            ' Nothing. The loop below then throws into this method's empty catch, so the grid
            ' stays cleared.
            dtr = If(opt = "ALL", loadcustomersreport(), loadcustomersreportbycompany())
            ' Query columns 0-3 go to the named customer, place, phone and company cells. Columns
            ' 4-8 (model, serial, fromdate, withspare, amount) go to cells 5-9 by position, and
            ' column 9 goes to colTodate. The repeated todate in column 10 is not read.
            For i As Integer = 0 To dtr.Rows.Count - 1

                dgviewmachine.Rows.Add()
                row = dgviewmachine.Rows.Count - 1
                dgviewmachine.Rows(row).Cells("colcustc").Value = dtr.Rows(i)(0)
                dgviewmachine.Rows(row).Cells("colcname").Value = dtr.Rows(i)(1)
                dgviewmachine.Rows(row).Cells("colph").Value = dtr.Rows(i)(2)
                dgviewmachine.Rows(row).Cells("colComany").Value = dtr.Rows(i)(3)
                dgviewmachine.Rows(row).Cells(5).Value = dtr.Rows(i)(4)
                dgviewmachine.Rows(row).Cells(6).Value = dtr.Rows(i)(5)
                dgviewmachine.Rows(row).Cells(7).Value = dtr.Rows(i)(6)
                dgviewmachine.Rows(row).Cells(8).Value = dtr.Rows(i)(7)
                dgviewmachine.Rows(row).Cells(9).Value = dtr.Rows(i)(8)
                dgviewmachine.Rows(row).Cells("colTodate").Value = dtr.Rows(i)(9)
            Next

        Catch ex As Exception

        End Try


    End Sub
    Function loadcustomersreport() As DataTable
        Try
            Dim dt As DataTable
            dt = New DataTable()
            Dim dap As New SqlDataAdapter("select customer,place,phone,company,model,meslno,fromdate,withspare,amcamount,todate,todate from amc_details where status=0 and  amcstatus=@amcstatus and todate>=@todate", con.sqlcon)
            dap.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = dtpVdate.Text.Trim
            dap.SelectCommand.Parameters.Add("@amcstatus", SqlDbType.VarChar, 500).Value = "With Amc"

            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If

            dap.Fill(dt)
            ' This early return skips closing con.sqlcon. It only happens when the first customer
            ' value is NULL.
            If dt.Rows(0)(0) Is DBNull.Value Then
                Return dt
            End If
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Has no date filter. It returns every 'With Amc' contract whose customer-place key equals the
    ''' combo text.
    ''' </summary>
    Function loadcustomersreportbycompany() As DataTable
        Try
            Dim dt As DataTable
            dt = New DataTable()
            Dim dap As New SqlDataAdapter("select customer,place,phone,company,model,meslno,fromdate,withspare,amcamount,todate,todate from amc_details where status=0 and  amcstatus='With Amc' and customer+'-'+place=@customer", con.sqlcon)
            dap.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 100).Value = txtsearchCust.Text.Trim

            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If

            dap.Fill(dt)
            If dt.Rows(0)(0) Is DBNull.Value Then
                Return dt
            End If
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception

        End Try
    End Function


    Private Sub txtsearchCust_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        loadreport("other")
    End Sub
    ''' <summary>
    ''' The machine and serial boxes only trigger a reload. The query still filters on the customer
    ''' text alone.
    ''' </summary>
    Private Sub txtSearchMachine_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchMachine.TextChanged
        loadreport("other")
    End Sub
    Private Sub txtSearchSlno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchSlno.TextChanged
        loadreport("other")
    End Sub
    Private Sub btnloadAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnloadAll.Click
        loadreport("ALL")
    End Sub

    Private Sub dgviewmachine_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgviewmachine.CellContentClick

    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' The checks run in order (rights, purpose, engineer), and the first one that fails stops
        ' the save before any database work.
        If user.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If txtPurpose.Text.Trim = "" Then
            MsgBox("Please enter the purpose", MsgBoxStyle.Information, "purpose")
            txtPurpose.Focus()
            Exit Sub
        End If
        If cboengineer.Text.Trim = "" Then
            MsgBox("Please select the Engineer", MsgBoxStyle.Information, "")
            cboengineer.Focus()
            Exit Sub
        End If
        Try
            ' The customer name stored is taken from each machine row of the grid.
            Dim no As Integer
            ' fetchVisitid also writes lblid. Every ticked row is saved under this one id, which
            ' is one more than the highest id stored so far.
            Dim vid As String = fetchVisitid()
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            trans = con1.BeginTransaction
            For i As Integer = 0 To dgviewmachine.Rows.Count - 1
                ' colbtnSelect is the tick box. Only ticked machines are saved.
                If dgviewmachine.Rows(i).Cells("colbtnSelect").Value = True Then
                    ' The visit date is passed as a short date string and converted back to the
                    ' Date parameter, so the picker's time of day is dropped.
                    no = insertVisitingdetails(Trim(dgviewmachine.Rows(i).Cells("colComany").Value), Trim(dgviewmachine.Rows(i).Cells("colmodel").Value), Trim(dgviewmachine.Rows(i).Cells("colslno").Value), dtpVdate.Value.ToShortDateString, Trim(dgviewmachine.Rows(i).Cells("colcustc").Value), txtPurpose.Text.Trim, vid, con1, trans)
                    ' Marks the same machine's contract row as visited inside the same
                    ' transaction. A failure in either statement rolls back both for every row.
                    updateamcvisitingstatus(Trim(dgviewmachine.Rows(i).Cells("colComany").Value), Trim(dgviewmachine.Rows(i).Cells("colmodel").Value), Trim(dgviewmachine.Rows(i).Cells("colslno").Value), con1, trans)
                End If
            Next
            ' no holds only the count from the last insert. With no ticked rows it stays 0, so
            ' nothing is committed and the user is asked to tick a machine.
            If no > 0 Then
                trans.Commit()
                con1.Close()
                MsgBox("Details Entered Successfully", MsgBoxStyle.Information)
                txtPurpose.Clear()
                ' Reloads the saved rows from the database. This disables Submit and makes Remove
                ' act on this visit id.
                loadgrid(vid)
                btnRemove.Enabled = True
            Else
                trans.Rollback()
                con1.Close()
                btnRemove.Enabled = False
                MsgBox("Please select atleast one machine", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ' The rollback runs only if the transaction is still open. This avoids calling
            ' Rollback again after a Commit or Rollback that already ran.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            MsgBox("Failed", MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the caller's connection and transaction, so it commits only with the rest of the
    ''' visit. The machine column receives the company value, and the engineer is read straight from
    ''' the combo. It returns the number of rows inserted.
    ''' </summary>
    Function insertVisitingdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal visitingdate As Date, ByVal customer As String, ByVal purpose As String, ByVal Vid As String, ByVal con1 As SqlConnection, ByVal Trans As SqlTransaction) As Integer

        Dim ss As Integer
        Dim cmd As New SqlCommand("INSERT INTO amcvisitingentry (custname, machine, model, meslno, visitingdate, purpose,vid,engineer)VALUES   (@custname,@machine,@model,@meslno,@visitingdate,@purpose,@vid,@engineer)", con1, Trans)
        cmd.Parameters.Add("@visitingdate", SqlDbType.DateTime, 100).Value = visitingdate
        cmd.Parameters.Add("@custname", SqlDbType.VarChar, 500).Value = customer
        cmd.Parameters.Add("@machine", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@vid", SqlDbType.VarChar, 500).Value = Vid
        cmd.Parameters.Add("@engineer", SqlDbType.VarChar, 500).Value = cboengineer.Text.Trim
        ss = cmd.ExecuteNonQuery
        Return ss
    End Function

    ''' <summary>
    ''' Shows all active rows of one visit id in dgv and loads that visit's date, id and engineer
    ''' back into the entry controls.
    ''' </summary>
    Public Sub loadgrid(ByVal Vid As String)
        cmbSearch.Visible = False
        Dim d As New DataTable
        Dim dad As New SqlDataAdapter("SELECT   custname, machine, model, meslno, visitingdate, purpose ,vid, engineer FROM amcvisitingentry WHERE  (status = 0) AND (vid=@custname)", con.sqlcon)
        dad.SelectCommand.Parameters.Add("@custname", SqlDbType.VarChar, 500).Value = Vid
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dad.Fill(d)
        con.sqlcon.Close()
        Dim i As Integer
        dgv.Rows.Clear()
        For i = 0 To d.Rows.Count - 1
            dgv.Rows.Add()
            dgv.Rows(i).Cells("colCustomer").Value = d.Rows(i)(0)
            dgv.Rows(i).Cells("colCompany").Value = d.Rows(i)(1)
            dgv.Rows(i).Cells("colModel1").Value = d.Rows(i)(2)
            dgv.Rows(i).Cells("colmeslno").Value = d.Rows(i)(3)
            dgv.Rows(i).Cells("colDate").Value = d.Rows(i)(4)
            dgv.Rows(i).Cells("ColPurpose").Value = d.Rows(i)(5)
            dgv.Rows(i).Cells("colId").Value = d.Rows(i)(6)
            ' These three are overwritten on every pass, so the last row's values remain. Rows
            ' saved together share the same vid, date and engineer.
            dtpVdate.Value = d.Rows(i)(4)
            lblid.Text = d.Rows(i)(6)
            cboengineer.Text = d.Rows(i)(7)
        Next
        ' An unknown or fully removed id puts the form back in new entry mode with a fresh id.
        If d.Rows.Count = 0 Then
            MsgBox("No. Does Not Exist", MsgBoxStyle.Information)
            lblid.Text = fetchVisitid()
            btnRemove.Enabled = False
            Exit Sub
        Else
            btnSubmit.Enabled = False
            btnRemove.Enabled = True
        End If
        ' The visit count shown is for the customer on the first row.
        visitingtime(dgv.Rows(0).Cells("colCustomer").Value)
    End Sub

    Private Sub dtpVdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpVdate.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboengineer.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            lblid.Focus()
        End If
    End Sub

    Private Sub btnSubmit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnSubmit.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtPurpose.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Counts the active amcvisitingentry rows for a customer name across all visits. It counts
    ''' rows, not visits: one visit with two machines adds 2.
    ''' </summary>
    Sub visitingtime(ByVal customer As String)
        Dim d As New DataTable
        Dim dad As New SqlDataAdapter("SELECT   count(*) FROM amcvisitingentry WHERE  (status = 0) AND (custname = @custname) ", con.sqlcon)
        dad.SelectCommand.Parameters.Add("@custname", SqlDbType.VarChar, 500).Value = customer
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dad.Fill(d)
        con.sqlcon.Close()
        lblcount.Text = d.Rows(0).Item(0)
    End Sub
    ''' <summary>
    ''' The remove button in a row sets status 1 on every row with that row's vid, so the whole
    ''' visit is removed, not only the clicked machine. The grid is not reloaded afterwards.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If dgv.Columns(e.ColumnIndex).Name = "colbtnRemove" Then
            ' A remove cell with empty text does nothing.
            If dgv.CurrentRow.Cells("colbtnRemove").Value = "" Then
                Exit Sub
            End If
            Dim qry1 As String = "update amcvisitingentry set status=1 where vid=@vid"
            Dim cmd1 As New SqlCommand(qry1, con.sqlcon)
            cmd1.Parameters.Add("@vid", SqlDbType.VarChar, 250).Value = dgv.CurrentRow.Cells("colId").Value
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim aa As String = cmd1.ExecuteNonQuery
            If aa > 0 Then
                MsgBox("Removed Successfully", MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works out the next visit id as "V" plus one more than the highest number stored.
    ''' </summary>
    Function fetchVisitid() As String
        Dim fetchv As String
        ' Reads all rows, including removed ones, so an id is not handed out again after removal.
        ' Every vid must be one character followed by digits, or the cast fails.
        Dim query3 As String = "select  MAX(CAST(SUBSTRING(vid, 2, LEN(vid)) AS int)) from amcvisitingentry"
        Dim cmd3 As New SqlCommand(query3, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim idno As Object = cmd3.ExecuteScalar
        ' An empty table gives MAX = NULL, so the first id is "V1".
        If idno Is DBNull.Value Then
            fetchv = "V" & 1
        Else
            ' & binds more loosely than +, so the addition runs first: a highest number of 12
            ' gives "V13".
            fetchv = "V" & idno + 1
        End If
        con.sqlcon.Close()
        ' Writing lblid here is a side effect that every caller relies on to show the id.
        lblid.Text = fetchv
        Return fetchv
    End Function
    ''' <summary>
    ''' Sets visitingstatus = 1 on every active contract row matching company, model and serial. It
    ''' returns the number of rows changed, which btnSubmit_Click does not use.
    ''' </summary>
    Function updateamcvisitingstatus(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim ss As Integer
        Dim cmd As New SqlCommand("UPDATE AMC_DETAILS set visitingstatus=1 where company=@company and model=@model and meslno=@meslno and status=0", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 200).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 200).Value = meslno
        ss = cmd.ExecuteNonQuery
        Return ss
    End Function
    ''' <summary>
    ''' Choosing a customer clears both grids and starts a new entry for that customer.
    ''' </summary>
    Private Sub txtsearchCust_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearchCust.SelectedIndexChanged
        dgviewmachine.Rows.Clear()
        dgv.Rows.Clear()
        loadreport("other")
        lblid.Text = fetchVisitid()
        btnSubmit.Enabled = True
        btnRemove.Enabled = False
    End Sub

    ''' <summary>
    ''' Puts the form back in new entry mode with a fresh id and today's date.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        lblid.Text = fetchVisitid()
        dgv.Rows.Clear()
        dgviewmachine.Rows.Clear()
        txtsearchCust.Text = ""
        btnSubmit.Enabled = True
        btnRemove.Enabled = False
        dtpVdate.Value = Now()
    End Sub
    ''' <summary>
    ''' Lists every active visit id in a combo that is shown only during the search. The ordering is
    ''' text order, so "V10" comes before "V2".
    ''' </summary>
    Private Sub FindEntry()
        Try
            cmbSearch.Visible = True
            cmbSearch.Focus()
            Dim dt1 As New DataTable
            Dim dap As New SqlDataAdapter("select distinct(vid) from amcvisitingentry where status=0 order by 1 asc", con.sqlcon)
            dap.Fill(dt1)
            cmbSearch.Items.Clear()
            cmbSearch.Text = ""
            For i As Integer = 0 To dt1.Rows.Count - 1
                cmbSearch.Items.Add(dt1.Rows(i)(0))
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hides the search combo again as soon as it loses focus.
    ''' </summary>
    Private Sub cmbSearch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSearch.LostFocus
        cmbSearch.Visible = False
    End Sub

    ''' <summary>
    ''' The picked id is upper-cased to match the "V" prefix that fetchVisitid produces.
    ''' </summary>
    Private Sub cmbSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSearch.SelectedIndexChanged
        loadgrid(cmbSearch.Text.Trim.ToUpper)
    End Sub

    Private Sub lblid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblid.TextChanged

    End Sub

    ''' <summary>
    ''' Acts only while Submit is disabled, which happens only after loadgrid has shown a saved
    ''' visit. It removes that visit by the id in lblid. The form is reset after success, failure or
    ''' an error.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            If btnSubmit.Enabled = True Then
                Exit Sub
            End If
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            trans = con1.BeginTransaction
            Dim qry1 As String = "update amcvisitingentry set status=1 where vid=@vid"
            Dim cmd1 As New SqlCommand(qry1, con1, trans)
            cmd1.Parameters.Add("@vid", SqlDbType.VarChar, 250).Value = lblid.Text.Trim
            Dim aa As String = cmd1.ExecuteNonQuery
            ' A count of 0 means no row has this id, so the empty transaction is rolled back and
            ' the user is told it failed.
            If aa > 0 Then
                trans.Commit()
                con1.Close()
                MsgBox("Removed Successfully", MsgBoxStyle.Information)
                btnRefresh_Click(sender, e)
            Else
                trans.Rollback()
                con1.Close()
                MsgBox("Failed", MsgBoxStyle.Information)
                btnRefresh_Click(sender, e)
            End If
        Catch ex As Exception
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            MsgBox("Failed", MsgBoxStyle.Information)
            btnRefresh_Click(sender, e)
        End Try
    End Sub

    Private Sub dtpVdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpVdate.ValueChanged

    End Sub

    Private Sub txtPurpose_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPurpose.KeyDown
        ' Enter moves forward through date, engineer, purpose and Submit. Escape moves back along
        ' the same chain, and from the date it moves to lblid.
        If e.KeyCode = Keys.Enter Then
            btnSubmit.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            cboengineer.Focus()
        End If
    End Sub

    Private Sub cboengineer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboengineer.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPurpose.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            dtpVdate.Focus()
        End If
    End Sub

    Private Sub cboengineer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboengineer.SelectedIndexChanged

    End Sub

    Private Sub txtPurpose_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPurpose.TextChanged

    End Sub
End Class
