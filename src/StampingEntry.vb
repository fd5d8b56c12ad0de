Imports System.Data.Odbc
Imports System.Data.SqlClient
''' <summary>
''' Imports stamping details from an Excel sheet, read the way ImportFromMachineExcel reads one. The
''' sheet's columns, by position: company, model, meslno, stampdate, certno, panchayath, lmo,
''' lmoregion. Each row goes through the chain OldCustomerEntry uses: a stamping row, its stamping
''' details, and a machine history entry, all rows in one transaction.
''' </summary>
Public Class StampingEntry
    Dim con As New connectionclass
    ''' <summary>
    ''' con1 is a separate connection that carries the whole import transaction; trans is set on it
    ''' in btnSave_Click.
    ''' </summary>
    Dim con1 As New SqlConnection(New connectionclass().dupconstr)
    Dim trans As SqlTransaction
    Dim mac As New machinepurchaseentryclass
    Dim sc As New stampingclass
    Dim ch As New customerhistoryclass

    Private Sub Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Browse.Click
        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txtexcelPath.Text = OpenFileDialog1.FileName
            ' The folder part of the chosen file becomes the driver's default directory, so
            ' "C:\data\stamp.xls" gives "C:\data".
            txtPath.Text = txtexcelPath.Text.Substring(0, txtexcelPath.Text.LastIndexOf("\"))
            txtExelSheetName.Text = "sheet1"
            txtExelSheetName.Focus()
        End If
    End Sub
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Dim dt As New DataTable
        If txtexcelPath.Text = "" Then
            MsgBox("Please select an Exel Record")
        ElseIf txtExelSheetName.Text = "" Then
            MsgBox("please enter curresponding exel sheet name")
            txtExelSheetName.Focus()
        Else
            Try
                Dim cs As String = "Dsn=Excel Files;dbq=" & txtexcelPath.Text.Trim() & ";defaultdir=" & txtPath.Text.Trim & ";driverid=1046;maxbuffersize=2048;pagetimeout=5"
                Dim xcon As New OdbcConnection(cs)
                ' The sheet is queried as table [name$]. Any "]" in the name is doubled so it
                ' stays inside the brackets.
                Dim da As New OdbcDataAdapter("select * from [" & txtExelSheetName.Text.Trim.Replace("]", "]]") & "$]", xcon)
                da.Fill(dt)
                xcon.Close()
                ' Save reads the bound cells by column position, so the sheet's column order
                ' matters.
                dgv.DataSource = dt
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If dgv.RowCount = 0 Then
            MsgBox("Load the stamping details first")
            Exit Sub
        End If
        ' The counter is read once, before the transaction, and row i gets "M" & (no+i+1); with no
        ' 500, rows get M501, M502 and so on.
        Dim machineNo As Integer = New SqlCommand("select no from machineid", con.dupcon).ExecuteScalar
        Try
            con1.Open()
            trans = con1.BeginTransaction
            For i As Integer = 0 To dgv.RowCount - 1
                Dim r As DataGridViewRow = dgv.Rows(i)
                ' Appending "" turns empty cells into "" before Trim. A missing or invalid date
                ' makes CDate throw, and the catch rolls back the whole import.
                Dim company As String = (r.Cells(0).Value & "").Trim.ToUpper
                Dim model As String = (r.Cells(1).Value & "").Trim.ToUpper
                Dim meslno As String = (r.Cells(2).Value & "").Trim.ToUpper
                Dim stampdate As Date = CDate(r.Cells(3).Value)
                Dim machineID As String = "M" & (machineNo + i + 1)
                ' The code and capacity lookups run on con1 inside the same transaction as the
                ' insert.
                Dim n As Integer = mac.insertstampingwithcode(mac.getcode(company, model, con1, trans), company, model, meslno, mac.fetchcapacity(company, model, con1, trans), machineID, con1, trans)
                If n > 0 Then
                    ' The quarter letter is derived from the month, with 1–3 giving A and 10–12
                    ' giving D. For month 8, (8-1)\3 = 2 gives "C Quarter". The region columns are
                    ' passed in a different order here than in the history call below.
                    n = sc.updatestampingdetails1(company, model, meslno, stampdate, (r.Cells(5).Value & "").Trim.ToUpper, (r.Cells(6).Value & "").Trim.ToUpper, (r.Cells(7).Value & "").Trim.ToUpper, (r.Cells(4).Value & "").Trim, Chr(Asc("A") + (stampdate.Month - 1) \ 3) & " Quarter", "-", con1, trans)
                End If
                If n > 0 Then
                    ' The largest machine_history slno is read through con1 and trans, so the next
                    ' ID is "OC" plus that value plus 1. For example, 41 gives OC42, and an empty
                    ' table gives OC1.
                    Dim hid As Object = New SqlCommand("select max(slno) from machine_history", con1, trans).ExecuteScalar
                    n = ch.insertstampingdetails(company, model, meslno, stampdate, (r.Cells(6).Value & "").Trim.ToUpper, (r.Cells(7).Value & "").Trim.ToUpper, (r.Cells(5).Value & "").Trim.ToUpper, (r.Cells(4).Value & "").Trim, "OC" & IIf(IsDBNull(hid), 1, Val(hid & "") + 1), machineID, con1, trans)
                End If
                ' Any step returning 0 rolls back every row imported so far, and the message gives
                ' the 1-based sheet row.
                If n = 0 Then
                    trans.Rollback()
                    con1.Close()
                    MsgBox("Failed at row " & (i + 1) & " (" & company & " - " & model & " - " & meslno & ")", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' The counter advances only after all three inserts for the row succeed, keeping
                ' it in step with the IDs used.
                Dim upd As New SqlCommand("update machineid set no=no+1", con1, trans)
                upd.ExecuteNonQuery()
            Next
            trans.Commit()
            con1.Close()
            MsgBox("Stamping details imported")
            ' Unbinding empties the grid, so a repeated Save shows the "load first" message.
            dgv.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
            trans.Rollback()
            con1.Close()
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
