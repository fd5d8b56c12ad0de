''' <summary>
''' Pending cheques of one kind, to be marked passed or cancelled. The menus set status and then
''' lblstatus to the mode, after Show: "0" sales, "1" purchase, "2" payment vouchers, "3" receipts
''' (see chequeclass). The grid reloads when the mode or a date changes.
''' </summary>
Public Class chequedetails
    Public status As Integer
    Dim chq As New chequeclass
    Dim fc As New Finantialclass
    Dim User As New clsUserRights

    Private Sub chequedetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = fc.fetch_fina_year
        ' With no financial-year row, the caught exception leaves txtfyear blank and the pickers
        ' unchanged, so the grid loads with a blank year; setting each picker here also fires
        ' ValueChanged and reloads the grid.
        Try
            txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
            ' The dates start at the bounds of the financial year, so every cheque of the year is listed.
            dtp1.Value = dt.Rows(0).Item(0)
            dtp2.Value = dt.Rows(0).Item(1)
        Catch ex As Exception
        End Try
        ' Rights are read from whichever main menu window is visible.
        If master1.Visible = True Then
            User.SetUserRights(master1.lblUser.Text.Trim)
        Else
            User.SetUserRights(master2.lblUser.Text.Trim)
        End If
        ' lblstatus may still be unset here because the menus set it after Show; its TextChanged
        ' handler reloads the grid once the mode arrives.
        loadgrid()
    End Sub

    Overridable Sub loadgrid()
        ' An unknown mode keeps the old title, and loadcheques returns an empty table for it, so
        ' the grid empties.
        If lblstatus.Text = "0" Then
            Label7.Text = "Sales Cheque Details"
        ElseIf lblstatus.Text = "1" Then
            Label7.Text = "Purchase Cheque Details"
        ElseIf lblstatus.Text = "2" Then
            Label7.Text = "Payment Cheque Details"
        ElseIf lblstatus.Text = "3" Then
            Label7.Text = "Receipt Cheque Details"
        End If
        ' loadcheques drops the time part of both dates and includes both ends, e.g. 1 to 30 April
        ' lists cheques dated 30 April.
        Dim dt As DataTable = chq.loadcheques(lblstatus.Text, "Pending", dtp1.Value, dtp2.Value, txtfyear.Text.Trim)
        dgv.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim r As Integer = dgv.Rows.Add()
            ' Columns are read by position, matching the select order of chequequery.
            dgv.Rows(r).Cells("colslno").Value = dt.Rows(i).Item(0)
            dgv.Rows(r).Cells("colid").Value = dt.Rows(i).Item(1)
            dgv.Rows(r).Cells("colcno").Value = dt.Rows(i).Item(2)
            dgv.Rows(r).Cells("coldate").Value = dt.Rows(i).Item(3)
            dgv.Rows(r).Cells("colbank").Value = dt.Rows(i).Item(4)
            dgv.Rows(r).Cells("colbranch").Value = dt.Rows(i).Item(5)
            dgv.Rows(r).Cells("colaccno").Value = dt.Rows(i).Item(6)
            dgv.Rows(r).Cells("coldealer").Value = dt.Rows(i).Item(7)
            dgv.Rows(r).Cells("colamt").Value = dt.Rows(i).Item(8)
        Next
    End Sub

    Private Sub lblstatus_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblstatus.TextChanged
        loadgrid()
    End Sub

    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged, dtp2.ValueChanged
        loadgrid()
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        ' A header click has row index -1.
        If e.RowIndex < 0 Then Exit Sub
        Dim colname As String = dgv.Columns(e.ColumnIndex).Name
        If colname <> "colpass" And colname <> "colcancel" Then Exit Sub
        If User.Right_To_Mod_Trn = False Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim mode As String = RowMode(e.RowIndex)
        Dim slno As Long = dgv.Rows(e.RowIndex).Cells("colslno").Value
        Try
            If colname = "colpass" Then
                ' A result of 0 means the cheque was passed or cancelled meanwhile, so no message
                ' is shown and the reload drops the row.
                If chq.passcheque(mode, slno, txtfyear.Text.Trim) > 0 Then
                    MsgBox("Cheque passed successfully!", MsgBoxStyle.Information)
                End If
            Else
                If chq.cancelcheque(mode, slno) > 0 Then
                    MsgBox("Cheque cancelled successfully!", MsgBoxStyle.Information)
                End If
            End If
        Catch ex As Exception
            ' passcheque rolls back before rethrowing, so after this message nothing of the pass
            ' is stored.
            MsgBox(ex.Message)
        End Try
        loadgrid()
    End Sub

    ''' <summary>The mode of a row's cheque: here the one mode the menu chose.</summary>
    Protected Overridable Function RowMode(ByVal row As Integer) As String
        Return lblstatus.Text
    End Function
End Class
