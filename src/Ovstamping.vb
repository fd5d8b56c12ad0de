Imports System.Data.SqlClient
''' <summary>
''' OV stamping: records that machines were stamped (verified) by the LMO. In group mode the unstamped
''' machines in stock are listed for ticking; callers that pass one machine (stock report, stamping
''' due list) hide the grid and fill the machine boxes, with IsDirectStamping = "YES".
''' </summary>
Public Class Ovstamping
    ''' <summary>
    ''' con serves btnRemove_Click through its sqlcon. con1 is a separate connection, opened and
    ''' closed on each save so that all of that save's stamping writes share one transaction.
    ''' </summary>
    Dim con As New connectionclass
    Dim con1 As New SqlConnection(New connectionclass().dupconstr)
    Dim trans As SqlTransaction
    Dim sc As New stampingclass
    Dim se As New machinesalesentryclass
    Dim lmo As New lmomasterclass
    Dim ch As New customerhistoryclass
    Public name1, place, phone As String
    ''' <summary>
    ''' When set to "YES", a successful save closes the form instead of clearing it for the next
    ''' group.
    ''' </summary>
    Public IsDirectStamping As String = ""
    Public directstamping_from As String = ""
    ''' <summary>
    ''' Years the stamping is valid for; stampingclass.updatestampingdetails sets todate from it.
    ''' </summary>
    Public stampduration As String = "1"

    Private Sub Ovstamping_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A database error on load closes the form and returns to the login form.
        Try
            Dim al As ArrayList = sc.loadpanchayath()
            cbopanchayath.Items.Clear()
            For i As Integer = 0 To al.Count - 1
                ' Nulls and repeats are skipped, so each panchayath appears once.
                If Not IsDBNull(al(i)) AndAlso Not cbopanchayath.Items.Contains(al(i)) Then
                    cbopanchayath.Items.Add(al(i))
                End If
            Next
            ' FindStringExact gives -1 when the default is not listed, leaving nothing selected. A
            ' match runs cbopanchayath_SelectedIndexChanged, which fills the LMO boxes.
            cbopanchayath.SelectedIndex = cbopanchayath.FindStringExact(sc.loaddefaultpanchayath())
            dtpStampDate.Value = Date.Today
            txtStampingQuarter.Text = StamQuarter(dtpStampDate.Value.Month)
            loadgrid()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' The unstamped, unsold machines still held here.
    ''' </summary>
    Sub loadgrid()
        ' The grid is rebuilt from scratch, so after each group save it shows what the database
        ' now holds.
        dgv1.Rows.Clear()
        Dim dt As DataTable = sc.loadstampingreport("", "%")
        ' If loadstampingreport returns Nothing, the grid stays empty.
        If dt Is Nothing Then Exit Sub
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Each row starts unticked, followed by the first four report columns in grid order.
            dgv1.Rows.Add(False, dt.Rows(i)(0), dt.Rows(i)(1), dt.Rows(i)(2), dt.Rows(i)(3))
        Next
    End Sub
    Private Sub dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick
        If e.RowIndex >= 0 AndAlso dgv1.Columns(e.ColumnIndex).Name = "colSelect" Then
            ' The clicked checkbox is committed first. Without this its cell would still hold the
            ' old value, and the count would be off by one.
            dgv1.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Dim n As Integer = 0
            For Each row As DataGridViewRow In dgv1.Rows
                If row.Cells("colSelect").Value = True Then n += 1
            Next
            lblno.Text = n
        End If
    End Sub
    Private Sub cbopanchayath_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbopanchayath.SelectedIndexChanged
        Dim al As ArrayList = sc.loadlmodetails(cbopanchayath.Text)
        ' With fewer than two values, the LMO name and region boxes keep what they held.
        If al.Count >= 2 Then
            txtlmo.Text = al(0)
            txtlmoregion.Text = al(1)
        End If
    End Sub
    Private Sub dtpStampDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStampDate.ValueChanged
        txtStampingQuarter.Text = StamQuarter(dtpStampDate.Value.Month)
    End Sub
    ''' <summary>
    ''' Records the stamping of the ticked machines (or the one passed in) in one transaction: the
    ''' stamping row, the pending request closed, and a machine history entry.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Checks run in order, and the first missing field is reported and focused before anything
        ' is written.
        If cbopanchayath.Text.Trim = "" Then
            MsgBox("Enter the panchayath")
            cbopanchayath.Focus()
            Exit Sub
        ElseIf txtlmo.Text.Trim = "" Then
            MsgBox("Enter the Machine lmo")
            txtlmo.Focus()
            Exit Sub
        ElseIf txtlmoregion.Text.Trim = "" Then
            MsgBox("Enter the Machine Lmoregion")
            txtlmoregion.Focus()
            Exit Sub
        ElseIf txtcertno.Text.Trim = "" Then
            MsgBox("Enter the Machine certificate no.")
            txtcertno.Focus()
            Exit Sub
        ElseIf dtpStampDate.Value.Date > Date.Today Then
            MsgBox("The stamping Date can not exceed from current date")
            dtpStampDate.Focus()
            Exit Sub
        End If
        ' company, model, meslno, machine id of each machine to stamp
        Dim machines As New List(Of String())
        ' A visible grid means group mode and takes the ticked rows. Otherwise the single machine
        ' from the boxes is used, and an empty serial box adds nothing.
        If dgv1.Visible Then
            For Each row As DataGridViewRow In dgv1.Rows
                If row.Cells("colSelect").Value = True Then
                    ' Appending "" turns a missing machine id into an empty string, which the loop
                    ' below then looks up.
                    machines.Add(New String() {row.Cells("colCompany").Value, row.Cells("colModel").Value, row.Cells("colMeslno").Value, row.Cells("colMachineID").Value & ""})
                End If
            Next
        ElseIf txtMeslno.Text.Trim <> "" Then
            machines.Add(New String() {txtCompany.Text.Trim, txtModel.Text.Trim, txtMeslno.Text.Trim, txtMachineID.Text.Trim})
        End If
        If machines.Count = 0 Then
            MsgBox("Select the machines to stamp")
            Exit Sub
        End If
        ' A new LMO is added to the master when this panchayath, name and region triple is
        ' unknown. This runs before the transaction and outside it, so the addition stays even if
        ' the stamping is rolled back.
        If se.checklmoexists(cbopanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper) = 0 Then
            lmo.AddLmo(lmo.NEWLmo(), txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, cbopanchayath.Text.Trim.ToUpper, "", "")
        End If
        Try
            con1.Open()
            trans = con1.BeginTransaction
            Dim done As Integer = 0
            For Each m As String() In machines
                Dim machineID As String = m(3)
                Dim custID As String = ""
                ' Only the row still open (status 0) is read. With several matches the last one
                ' read wins, and with none the id and customer stay empty.
                If machineID = "" Then
                    ' The removal list passes no machine id; take it from the live stamping row.
                    Dim cmd As New SqlCommand("select machine_id,custid from stamping_details where company=@company and model=@model and meslno=@meslno and status=0", con1, trans)
                    cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = m(0)
                    cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = m(1)
                    cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = m(2)
                    Dim dr As SqlDataReader = cmd.ExecuteReader
                    While dr.Read
                        machineID = dr(0) & ""
                        custID = dr(1) & ""
                    End While
                    dr.Close()
                End If
                Dim n As Integer
                ' With an id, the row is updated by machine id. Without one, it is matched by
                ' make, model and serial and given the customer read above.
                If machineID <> "" Then
                    n = sc.updatestampingdetails(machineID, dtpStampDate.Value.Date, cbopanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtcertno.Text.Trim, txtStampingQuarter.Text.Trim, Val(txtStampCharge.Text), con1, trans)
                Else
                    n = sc.updatestampingdetails1(m(0), m(1), m(2), dtpStampDate.Value.Date, cbopanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtcertno.Text.Trim, txtStampingQuarter.Text.Trim, custID, con1, trans)
                End If
                ' A machine counts as done only when its stamping row was updated. Its status and
                ' a history entry are then written in the same transaction.
                If n > 0 Then
                    sc.updatestampingstatus(machineID, m(0), m(1), m(2), con1, trans)
                    ' The history number is "OV" and the highest slno plus one: a highest of 57
                    ' gives OV58, and an empty table gives OV1.
                    Dim hid As Object = New SqlCommand("select max(slno) from machine_history", con1, trans).ExecuteScalar
                    ch.insertstampingdetails(m(0), m(1), m(2), dtpStampDate.Value.Date, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, cbopanchayath.Text.Trim.ToUpper, txtcertno.Text.Trim, "OV" & IIf(IsDBNull(hid), 1, Val(hid & "") + 1), machineID, con1, trans)
                    done += 1
                End If
            Next
            ' All or nothing: if any machine updated no row, the whole batch is rolled back.
            If done = machines.Count Then
                trans.Commit()
                con1.Close()
                MsgBox("Stamping details saved")
                If IsDirectStamping = "YES" Then
                    Me.Close()
                Else
                    ' Group mode stays open, with the certificate and the ticked count reset and
                    ' the grid reloaded.
                    txtcertno.Clear()
                    lblno.Text = 0
                    loadgrid()
                End If
            Else
                trans.Rollback()
                con1.Close()
                MsgBox("Failed", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ' An exception shows its message, and every write of this save is undone.
            MsgBox(ex.Message)
            trans.Rollback()
            con1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Takes the passed machine off the stamping lists, as the due list's cancel does.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Acts only on a machine passed in. Its open stamping row is set to status 1 and marked
        ' removed, directly and outside any transaction.
        If txtMeslno.Text.Trim = "" Then Exit Sub
        If MsgBox("Once you delete it will not be get back!" & vbNewLine & "Do you want to delete from stamping details?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim cmd As New SqlCommand("update stamping_details set status=1,removestatus=1 where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = txtCompany.Text.Trim
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = txtModel.Text.Trim
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = txtMeslno.Text.Trim
        cmd.ExecuteNonQuery()
        cmd.Connection.Close()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Months 1-3 give "A Quarter", 4-6 "B", 7-9 "C" and 10-12 "D", as in OldCustomerEntry.
    ''' </summary>
    Private Function StamQuarter(ByVal month As Integer) As String
        ' Integer division maps each three months to a letter. Month 5 gives (5 - 1) \ 3 = 1, so
        ' "B Quarter", and month 12 gives 3, so "D Quarter".
        Return Chr(Asc("A") + (month - 1) \ 3) & " Quarter"
    End Function
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
