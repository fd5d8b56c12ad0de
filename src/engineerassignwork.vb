Imports System.Data.SqlClient
''' <summary>
''' Assigns registered complaints to an engineer: each ticked complaint gets a SERVICE_DETAILS row
''' (completed 'no'), which the service entry screens then complete, and is marked assigned.
''' </summary>
Public Class engineerassignwork
    Dim con As New connectionclass
    ''' <summary>
    ''' Separate connection from the duplicate connection string, used only for the transactional
    ''' writes; the grid loaders read through con.dupcon. The trans field is shared by assign and
    ''' unassign and is replaced on each click.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    Dim trans As SqlTransaction
    Dim wk As New serviceworkreportclass
    Dim User As New clsUserRights

    ''' <summary>
    ''' Load order is engineers, open complaints, assigned works, then the user's rights. Any
    ''' SqlException closes the form and returns to the login screen.
    ''' </summary>
    Private Sub engineerassignwork_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            dtpDate.Value = Date.Today
            loadengineer()
            loadcomplaints()
            loadassigned()
            User.SetUserRights(master1.lblUser.Text.Trim)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Sub loadengineer()
        cboEngineer.Items.Clear()
        Dim ar As ArrayList = wk.loadengineer()
        For i As Integer = 0 To ar.Count - 1
            cboEngineer.Items.Add(ar(i))
        Next
        ' Preselects the first engineer so Assign has a value when the list is not empty.
        If cboEngineer.Items.Count > 0 Then cboEngineer.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Registered complaints not yet assigned.
    ''' </summary>
    Sub loadcomplaints()
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select cno,cdate,custname,custplace,custphone,company,model,meslno,complaint from complaint_records where status=0 and assigned=0 order by slno", con.dupcon)
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        dgvComplaints.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim n As Integer = dgvComplaints.Rows.Add()
            ' The checkbox takes cell 0, and each selected column goes into cell j + 1. The grid's
            ' columns after colSelect must follow the select list order (cno, cdate, custname, …).
            dgvComplaints.Rows(n).Cells("colSelect").Value = False
            For j As Integer = 0 To dt.Columns.Count - 1
                dgvComplaints.Rows(n).Cells(j + 1).Value = dt.Rows(i)(j)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Assigned works whose service is not completed yet.
    ''' </summary>
    Sub loadassigned()
        Dim dt As New DataTable
        ' Lists service rows still open (completed 'no', status 0) whose complaint is also live.
        ' The unassign grid and its colcno2 column come from here.
        Dim da As New SqlDataAdapter("select c.cno,s.servicedate,s.engname,c.custname,c.complaint from service_details s,complaint_records c where c.cno=s.cno and s.completed='no' and s.status=0 and c.status=0 order by c.slno", con.dupcon)
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        dgvAssigned.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim n As Integer = dgvAssigned.Rows.Add()
            dgvAssigned.Rows(n).Cells("colSelect2").Value = False
            For j As Integer = 0 To dt.Columns.Count - 1
                dgvAssigned.Rows(n).Cells(j + 1).Value = dt.Rows(i)(j)
            Next
        Next
    End Sub

    Private Sub btnAssign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssign.Click
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If cboEngineer.Text.Trim = "" Then
            MsgBox("Please select engineer", MsgBoxStyle.Information, "Engineer")
            cboEngineer.Focus()
            Exit Sub
        End If
        Dim rows As New ArrayList
        ' Commits a checkbox edit still in progress, so the last tick is counted before the rows
        ' are read.
        dgvComplaints.EndEdit()
        For i As Integer = 0 To dgvComplaints.Rows.Count - 1
            ' Only row indices are kept. The grid is not reloaded until the transaction ends, so
            ' these indices stay valid.
            If dgvComplaints.Rows(i).Cells("colSelect").Value = True Then rows.Add(i)
        Next
        If rows.Count = 0 Then
            MsgBox("Please select the complaints to assign", MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            If con1.State = ConnectionState.Closed Then con1.Open()
            ' Every insert and flag update for this click runs in one transaction, so the click
            ' either assigns all ticked complaints or none.
            trans = con1.BeginTransaction
            Dim done As Integer = 0
            For Each i As Integer In rows
                Dim cno As String = dgvComplaints.Rows(i).Cells("colcno").Value.ToString
                ' Each insert returns rows affected (1 on success), summed into done.
                ' generateServiceNo runs inside the same transaction, so it sees the rows inserted
                ' earlier in this loop. If the max is 41, two ticked complaints get 42 and 43.
                done = done + insertservicedetails(generateServiceNo(con1, trans), cno, dtpDate.Value.ToShortDateString, cboEngineer.Text.Trim, con1, trans)
                updateassigned(cno, True, con1, trans)
            Next
            ' Commits only when every ticked complaint produced one service row. For example,
            ' three ticked complaints need done = 3.
            If done = rows.Count Then
                trans.Commit()
                con1.Close()
                MsgBox("Work assigned successfully", MsgBoxStyle.Information, "Assign Work")
            Else
                trans.Rollback()
                con1.Close()
                MsgBox("Failed", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            ' After a commit or rollback the transaction's Connection is Nothing, so this check
            ' skips a second rollback.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
            con1.Close()
            MsgBox(ex.Message)
        End Try
        ' Both grids reload on every outcome, so they show what the database now holds.
        loadcomplaints()
        loadassigned()
    End Sub

    ''' <summary>
    ''' Takes the ticked works back from their engineer: the service row is cancelled and the
    ''' complaint can be assigned again.
    ''' </summary>
    Private Sub btnUnassign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnassign.Click
        If User.Right_To_Del_Trn = False Then
            MsgBox("You Have No Right To Remove Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim rows As New ArrayList
        dgvAssigned.EndEdit()
        For i As Integer = 0 To dgvAssigned.Rows.Count - 1
            If dgvAssigned.Rows(i).Cells("colSelect2").Value = True Then rows.Add(i)
        Next
        If rows.Count = 0 Then
            MsgBox("Please select the works to unassign", MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            If con1.State = ConnectionState.Closed Then con1.Open()
            trans = con1.BeginTransaction
            For Each i As Integer In rows
                Dim cno As String = dgvAssigned.Rows(i).Cells("colcno2").Value.ToString
                ' Only the open service row is affected (completed 'no', status 0), so completed
                ' services keep their record. Setting status=1 drops the row from loadassigned,
                ' which reads status=0.
                Dim cmd As New SqlCommand("update service_details set status=1 where cno=@cno and completed='no' and status=0", con1, trans)
                cmd.Parameters.Add("@cno", SqlDbType.VarChar, 50).Value = cno
                cmd.ExecuteNonQuery()
                ' Clearing the flag returns the complaint to loadcomplaints, which lists
                ' assigned=0.
                updateassigned(cno, False, con1, trans)
            Next
            ' Commits without checking affected counts. A complaint with no open service row still
            ' has its flag cleared.
            trans.Commit()
            con1.Close()
            MsgBox("Work unassigned", MsgBoxStyle.Information, "Assign Work")
        Catch ex As Exception
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
            con1.Close()
            MsgBox(ex.Message)
        End Try
        loadcomplaints()
        loadassigned()
    End Sub

    ''' <summary>
    ''' Next service number: max(ServiceNo) + 1, or 1.
    ''' </summary>
    Function generateServiceNo(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Long
        ' ServiceNo is stored as text (the insert sends VarChar), so it is cast before taking the
        ' maximum. With "9" and "10", the numeric max is 10, while a text max would be "9".
        Dim cmd As New SqlCommand("select max(cast(ServiceNo as bigint)) from service_details", con1, trans)
        Dim obj As Object = cmd.ExecuteScalar()
        ' With no service rows, MAX returns NULL, which ExecuteScalar gives as DBNull, so
        ' numbering starts at 1.
        If obj Is DBNull.Value Then Return 1
        Return CLng(obj) + 1
    End Function

    ''' <summary>
    ''' The service row the service entry completes: keyed by the complaint number, which is also
    ''' its receipt number (the service master row is written under the complaint number).
    ''' </summary>
    Function insertservicedetails(ByVal serviceno As Long, ByVal cno As String, ByVal servicedate As Date, ByVal engname As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' @cno fills both cno and receiptno. Assigned is written as 1 and completed as 'no',
        ' matching the filter loadassigned uses.
        Dim cmd As New SqlCommand("insert into service_details(ServiceNo,cno,ServiceDate,Engname,assigned,completed,status,receiptno) values(@no,@cno,@d,@eng,1,'no',0,@cno)", con1, trans)
        cmd.Parameters.Add("@no", SqlDbType.VarChar, 50).Value = serviceno.ToString
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 50).Value = cno
        ' The caller passes the picker's short date string, which converts to a Date at midnight,
        ' so no time of day is stored.
        cmd.Parameters.Add("@d", SqlDbType.DateTime).Value = servicedate
        cmd.Parameters.Add("@eng", SqlDbType.VarChar, 500).Value = engname
        Return cmd.ExecuteNonQuery()
    End Function

    Function updateassigned(ByVal cno As String, ByVal assigned As Boolean, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' Only live complaints (status=0) change. Both callers ignore the returned count.
        Dim cmd As New SqlCommand("update complaint_records set assigned=@assigned where cno=@cno and status=0", con1, trans)
        cmd.Parameters.Add("@assigned", SqlDbType.Bit).Value = assigned
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 50).Value = cno
        Return cmd.ExecuteNonQuery()
    End Function

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Refresh reruns the whole load sequence, including the rights lookup and the SqlException
        ' handling.
        engineerassignwork_Load(sender, e)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
