Imports System.Data.SqlClient
''' <summary>
''' Financial years (Settings > Financial Year Settings), kept through Finantialclass. Set Current
''' gives the picked year state=1, the mark every screen reads the current year by
''' (Finantialclass.fetch_fina_year), and every other year state=0.
''' </summary>
Public Class Financialyear_settings
    Dim con As New connectionclass
    Dim fc As New Finantialclass
    ''' <summary>
    ''' The slno of the year picked from the grid; 0 while none is picked.
    ''' </summary>
    Dim slno As Integer

    Private Sub Financialyear_settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The grid and the current-year box are both filled at load.
            loadgrid()
            showcurrent()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub loadgrid()
        Dim dt As DataTable = fc.loadgrid_dup()
        dgv.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Cells 0, 1 and 2 hold slno, from and to; dgv_CellClick reads them back from the same
            ' positions.
            dgv.Rows.Add(dt.Rows(i)(0), dt.Rows(i)(1), dt.Rows(i)(2))
        Next
        ' slno is reset after every reload, so a year must be picked again before Modify, Delete
        ' or Set Current.
        slno = 0
    End Sub

    Private Sub showcurrent()
        Dim dt As DataTable = fc.fetch_fina_year()
        Try
            ' With no current year, reading row 0 throws IndexOutOfRangeException, and the box is
            ' left blank.
            txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
        Catch ex As IndexOutOfRangeException
            txtfyear.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' A year must end after it begins; one that does not is empty and refused.
    ''' </summary>
    Private Function validyear() As Boolean
        ' Equal dates are refused as well; for example, From 1 Apr and To 1 Apr fails this check.
        If dtpFrom.Value.Date >= dtpTo.Value.Date Then
            MsgBox("Please select a valid financial year", MsgBoxStyle.Information, "Financial Year")
            dtpFrom.Focus()
            Return False
        End If
        Return True
    End Function

    Private Function picked() As Boolean
        If slno = 0 Then
            MsgBox("Please select the financial year from the list", MsgBoxStyle.Information, "Financial Year")
            Return False
        End If
        Return True
    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Not validyear() Then Exit Sub
        Try
            ' Duplication is reported by the string "Exist", not by a Boolean.
            If fc.duplication_dup(dtpFrom.Value.Date, dtpTo.Value.Date) = "Exist" Then
                MsgBox("Financial year already exists", MsgBoxStyle.Exclamation, "Financial Year")
                Exit Sub
            End If
            ' Only a result of 1 counts as success; any other result leaves the form silent.
            If fc.insert_dup(dtpFrom.Value.Date, dtpTo.Value.Date) = 1 Then
                MsgBox("Financial year added successfully", MsgBoxStyle.Information, "Financial Year")
                loadgrid()
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        ' OrElse stops after the first failed check, so the user sees only one message.
        If Not picked() OrElse Not validyear() Then Exit Sub
        Try
            ' slno is passed here, unlike in the Add check.
            If fc.duplication_dup1(dtpFrom.Value.Date, dtpTo.Value.Date, slno) = "Exist" Then
                MsgBox("Financial year already exists", MsgBoxStyle.Exclamation, "Financial Year")
                Exit Sub
            End If
            If fc.modify_dup(dtpFrom.Value.Date, dtpTo.Value.Date, slno) = 1 Then
                MsgBox("Financial year modified successfully", MsgBoxStyle.Information, "Financial Year")
                loadgrid()
                ' The current-year box is refreshed because the modified year may be the current
                ' one.
                showcurrent()
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Not picked() Then Exit Sub
        If MsgBox("Do you want to delete this financial year?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            If fc.delete_dup(slno) = 1 Then
                MsgBox("Financial year deleted", MsgBoxStyle.Information, "Financial Year")
                loadgrid()
                showcurrent()
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnSetCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCurrent.Click
        If Not picked() Then Exit Sub
        ' A separate connection lets both updates run in one transaction.
        Dim con1 As New SqlConnection(con.dupconstr)
        Dim trans As SqlTransaction
        Try
            con1.Open()
            trans = con1.BeginTransaction
            ' The old mark is cleared first and the new one set second, inside one transaction. If
            ' the picked slno has no status=0 row, the second update changes 0 rows and the
            ' rollback restores the old current year.
            Dim cmd As New SqlCommand("update financialyearsettings set state=0 where state=1", con1, trans)
            cmd.ExecuteNonQuery()
            cmd = New SqlCommand("update financialyearsettings set state=1 where slno=@slno and status=0", con1, trans)
            cmd.Parameters.Add("@slno", SqlDbType.BigInt).Value = slno
            If cmd.ExecuteNonQuery() = 1 Then
                trans.Commit()
                con1.Close()
                showcurrent()
                MsgBox("Current financial year is " & txtfyear.Text, MsgBoxStyle.Information, "Financial Year")
            Else
                trans.Rollback()
                con1.Close()
            End If
        Catch ex As SqlException
            ' The rollback undoes the clearing of the old mark.
            trans.Rollback()
            con1.Close()
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dgv_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellClick
        ' Header clicks have RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Picking a row sets slno and loads its dates, ready for Modify, Delete or Set Current.
        slno = dgv.Rows(e.RowIndex).Cells(0).Value
        dtpFrom.Value = dgv.Rows(e.RowIndex).Cells(1).Value
        dtpTo.Value = dgv.Rows(e.RowIndex).Cells(2).Value
    End Sub
End Class
