Imports System.Data.SqlClient
''' <summary>
''' Unstamped stock: the unsold machines still held here that are not stamped yet. The Stamp button
''' opens OV stamping for the row's machine, as the stock report does.
''' </summary>
Public Class Stamping
    ''' <summary>
    ''' One stampingclass instance serves every reload of the report, from the initial load, each
    ''' search box and Refresh.
    ''' </summary>
    Dim sc As New stampingclass

    Private Sub Stamping_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The "%" pattern with an empty option lists every row. A SqlException on this first
            ' load closes the form and shows the login form.
            loadreport("", "%")
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' opt is "company", "model" or "slno" to filter with LIKE on choice; anything else lists all.
    ''' </summary>
    Sub loadreport(ByVal opt As String, ByVal choice As String)
        ' The grid and total are reset before the query, so a Nothing result leaves an empty grid
        ' showing 0.
        dgv1.Rows.Clear()
        lblTotQty.Text = 0
        Dim dt As DataTable = sc.loadstampingreport(opt, choice)
        If dt Is Nothing Then Exit Sub
        For i As Integer = 0 To dt.Rows.Count - 1
            ' The first column is a 1-based running number, and the first four result columns
            ' follow in order.
            dgv1.Rows.Add(i + 1, dt.Rows(i)(0), dt.Rows(i)(1), dt.Rows(i)(2), dt.Rows(i)(3))
        Next
        lblTotQty.Text = dt.Rows.Count
    End Sub
    Private Sub txtsearchcompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearchcompany.TextChanged
        ' The pattern is the typed prefix plus "%", so "US" searches "US%" and an empty box
        ' matches everything. Only the box being edited filters; the other boxes are ignored.
        loadreport("company", txtsearchcompany.Text.Trim & "%")
    End Sub
    Private Sub txtsearchmodel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearchmodel.TextChanged
        loadreport("model", txtsearchmodel.Text.Trim & "%")
    End Sub
    Private Sub txtsearchslno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearchslno.TextChanged
        loadreport("slno", txtsearchslno.Text.Trim & "%")
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Clearing a non-empty box fires its TextChanged and reloads once more; the final call
        ' below lists all rows.
        txtsearchcompany.Clear()
        txtsearchmodel.Clear()
        txtsearchslno.Clear()
        loadreport("", "%")
    End Sub
    Private Sub dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick
        ' Header clicks have RowIndex -1, and only the column named btnstamp opens stamping.
        If e.RowIndex < 0 OrElse dgv1.Columns(e.ColumnIndex).Name <> "btnstamp" Then Exit Sub
        Dim row As DataGridViewRow = dgv1.Rows(e.RowIndex)
        Ovstamping.Show()
        Ovstamping.btnRemove.Visible = True
        Ovstamping.dgv1.Visible = False
        Ovstamping.txtCompany.Text = row.Cells("colCompany").Value
        Ovstamping.txtModel.Text = row.Cells("colModel").Value
        Ovstamping.txtMeslno.Text = row.Cells("colMeslno").Value
        Ovstamping.name1 = ""
        Ovstamping.place = ""
        Ovstamping.phone = ""
        Ovstamping.cbopanchayath.Enabled = True
        Ovstamping.cbopanchayath.DropDownStyle = ComboBoxStyle.DropDown
        Ovstamping.lblno.Text = 1
        Ovstamping.IsDirectStamping = "YES"
        Ovstamping.directstamping_from = "stock"
        ' Appending "" turns an empty machine ID cell into "".
        Ovstamping.txtMachineID.Text = row.Cells("colMID").Value & ""
        Ovstamping.txtStampCharge.Text = 0
    End Sub
End Class
