' Windows form that lists stamp requests between two chosen dates in a master grid. When a row's
' select button is clicked, a second grid fills with that request's detail lines. Loading the form
' or changing either date reruns loadmaster, which clears and refills the grid and totals from sr,
' so they stay in step with the range. Running totals are held as formatted text in textboxes and
' reparsed with Val on each row.
Imports System.Data.OleDb
Public Class StamprequestReport
    Dim sr As New stamprequestclass
    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        loadmaster()
    End Sub
    Sub loadmaster()
        ' These are reset before the refill because the loop adds onto the textbox text; without
        ' the reset, old sums would carry into the new range.
        txtTotal.Text = "0.00"
        txtTotalC.Text = "0.00"
        txtTotalCn.Text = "0.00"
        Dim dt As New DataTable
        Me.dgvmaster.Rows.Clear()
        ' Dates are passed as the pickers' display text, and result columns are read by position.
        dt = sr.fetchrequestmasterbydate(dtpFrom.Text, dtpTo.Text)
        For i = 0 To dt.Rows.Count - 1
            dgvmaster.Rows.Add()
            dgvmaster.Rows(i).Cells("colReqid").Value = dt.Rows(i)(0)
            dgvmaster.Rows(i).Cells("colDate").Value = dt.Rows(i)(1)
            dgvmaster.Rows(i).Cells("colPanchayath").Value = dt.Rows(i)(2)
            dgvmaster.Rows(i).Cells("colLmo").Value = dt.Rows(i)(3)
            dgvmaster.Rows(i).Cells("colCircle").Value = dt.Rows(i)(4)
            dgvmaster.Rows(i).Cells("colNos").Value = dt.Rows(i)(5)
            dgvmaster.Rows(i).Cells("colConveyance").Value = dt.Rows(i)(6)
            dgvmaster.Rows(i).Cells("colTotal").Value = dt.Rows(i)(7)
            ' Collected is the total minus the conveyance: a total of 150 with conveyance of 30
            ' gives "120.00".
            dgvmaster.Rows(i).Cells("colCollected").Value = Format(Val(dt.Rows(i)(7)) - Val(dt.Rows(i)(6)), "0.00")
            dgvmaster.Rows(i).Cells("colAtsite").Value = dt.Rows(i)(8)
            txtTotal.Text = Format(Val(txtTotal.Text) + Val(dt.Rows(i)(7)), "0.00")
            txtTotalCn.Text = Format(Val(txtTotalCn.Text) + Val(dt.Rows(i)(6)), "0.00")
        Next
        ' The overall fee follows the per-row Collected rule, applied to the grand total and grand
        ' conveyance.
        txttotfee.Text = Format(Val(txtTotal.Text) - Val(txtTotalCn.Text), "0.00")
    End Sub
    Sub loaddetails(ByVal id As String)
        Dim dt As New DataTable
        Me.dgv.Rows.Clear()
        dt = sr.fetchrequestdetailsFIll(id)
        For i = 0 To dt.Rows.Count - 1
            dgv.Rows.Add()
            dgv.Rows(i).Cells("colCompany").Value = dt.Rows(i)(0)
            dgv.Rows(i).Cells("colModel").Value = dt.Rows(i)(1)
            dgv.Rows(i).Cells("colSlno").Value = dt.Rows(i)(2)
            dgv.Rows(i).Cells("colMin").Value = dt.Rows(i)(3)
            dgv.Rows(i).Cells("colMax").Value = dt.Rows(i)(4)
            dgv.Rows(i).Cells("colSensitivity").Value = dt.Rows(i)(5)
            dgv.Rows(i).Cells("colClass").Value = dt.Rows(i)(6)
            dgv.Rows(i).Cells("colqty").Value = dt.Rows(i)(7)
            dgv.Rows(i).Cells("colFee").Value = dt.Rows(i)(8)
            ' Column 11 is read here, so columns 9 and 10 of the detail result are not shown.
            dgv.Rows(i).Cells("colcollectedamt1").Value = dt.Rows(i)(11)
        Next
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        loadmaster()
    End Sub

    Private Sub StamprequestReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadmaster()
    End Sub

    Private Sub dgvmaster_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvmaster.CellContentClick
        If dgvmaster.Columns(e.ColumnIndex).Name = "colbtnSelect" Then
            ' A select cell equal to an empty string leaves the detail grid unchanged; otherwise
            ' that row's request id is passed to loaddetails.
            If dgvmaster.CurrentRow.Cells("colbtnSelect").Value = "" Then
                Exit Sub
            Else
                loaddetails(dgvmaster.CurrentRow.Cells("colReqid").Value)
            End If
        End If
    End Sub
End Class
