Public Class pricelist
    Dim st As New machinestockclass
    Dim se As New machinesalesentryclass
   
    Private Sub pricelist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable

        dt = st.pricesearch()
        Try
            For i As Integer = 0 To dt.Rows.Count - 1
                ' NewRowIndex is read before Rows.Add so that n points at the row the add fills,
                ' not at the placeholder row after it.
                Dim n As Integer = dgv1.NewRowIndex
                dgv1.Rows.Add()
                ' The grid's first four cells take the first four columns of the result by
                ' position, so the query's column order decides what each grid column shows.
                dgv1.Rows(n).Cells(0).Value = dt.Rows(i)(0)
                dgv1.Rows(n).Cells(1).Value = dt.Rows(i)(1)
                dgv1.Rows(n).Cells(2).Value = dt.Rows(i)(2)
                dgv1.Rows(n).Cells(3).Value = dt.Rows(i)(3)
            Next
            Dim x As New ArrayList
            cboCompany.Items.Clear()
            ' "All" goes first, so index 0 always means no make filter. Setting SelectedIndex to 0
            ' below raises SelectedIndexChanged, which clears the grid and fills it again.
            cboCompany.Items.Add("All")
            x = se.LoadCompanyforpricelist
            For i As Integer = 0 To x.Count - 1
                cboCompany.Items.Add(x(i))
            Next
            cboCompany.SelectedIndex = 0
        Catch ex As Exception
            ' After a failure partway through, the rows already added stay in the grid.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cboCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCompany.SelectedIndexChanged
        Dim dt As New DataTable
        Dim x As New ArrayList
        dgv1.Rows.Clear()
        ' Choosing "All" resets the model list to a single "All" entry. Selecting it there runs
        ' the model handler, which also loads the full list before this handler refills the grid.
        If cboCompany.Text.Trim = "All" Then
            cboModel.Items.Clear()
            cboModel.Items.Add("All")
            cboModel.SelectedIndex = 0
            dt = st.pricesearch()
        Else
            dt = st.pricesearch1(cboCompany.Text.Trim)
            cboModel.Items.Clear()
            ' The make is upper-cased for the model lookup but only trimmed for the grid query.
            x = se.Loadmodelforpricelist(cboCompany.Text.Trim.ToUpper)
            For i As Integer = 0 To x.Count - 1
                cboModel.Items.Add(x(i))
            Next
            ' No model is shown as picked: the grid below lists the whole make, and picking a
            ' model, the first one included, filters it.
            cboModel.Text = ""
        End If
        dgv1.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim n As Integer = dgv1.NewRowIndex
            dgv1.Rows.Add()
            dgv1.Rows(n).Cells(0).Value = dt.Rows(i)(0)
            dgv1.Rows(n).Cells(1).Value = dt.Rows(i)(1)
            dgv1.Rows(n).Cells(2).Value = dt.Rows(i)(2)
            dgv1.Rows(n).Cells(3).Value = dt.Rows(i)(3)
        Next
    End Sub


    Private Sub cboModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboModel.SelectedIndexChanged
        Dim dt As New DataTable
        Dim x As New ArrayList
        If cboModel.Text.Trim = "All" Then
            dt = st.pricesearch()
        Else
            ' Any model other than "All" narrows rows by both the current make text and the model
            ' text.
            dt = st.pricesearch2(cboCompany.Text.Trim, cboModel.Text.Trim)
        End If
        dgv1.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim n As Integer = dgv1.NewRowIndex
            dgv1.Rows.Add()
            dgv1.Rows(n).Cells(0).Value = dt.Rows(i)(0)
            dgv1.Rows(n).Cells(1).Value = dt.Rows(i)(1)
            dgv1.Rows(n).Cells(2).Value = dt.Rows(i)(2)
            dgv1.Rows(n).Cells(3).Value = dt.Rows(i)(3)
        Next
    End Sub

    Private Sub Btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt.Click
        If dgv1.Rows.Count > 0 Then
            ' Rows.Count includes the new-row placeholder while adding is allowed. Adding is
            ' switched off so the loop copies only real rows, and switched back on after the
            ' report opens.
            dgv1.AllowUserToAddRows = False
            Dim table As New DataTable
            table.Columns.Add("Make")
            table.Columns.Add("Model")
            table.Columns.Add("Meslno")
            table.Columns.Add("SalesPrice")
            For i As Integer = 0 To dgv1.Rows.Count - 1
                table.Rows.Add()
                ' Cells are read by column name here, unlike the positional fill above.
                ' "Salesprice" still matches the "SalesPrice" column because DataTable column
                ' lookup ignores case.
                table.Rows(i)("Make") = dgv1.Rows(i).Cells("colManufacturar").Value
                table.Rows(i)("Model") = dgv1.Rows(i).Cells("col").Value
                table.Rows(i)("Meslno") = dgv1.Rows(i).Cells("colSlno").Value
                table.Rows(i)("Salesprice") = dgv1.Rows(i).Cells("colsales").Value
            Next
            ' The filled table is handed to the report form before the form is shown.
            pricelistrpt.pricelist(table)
            pricelistrpt.Show()
            dgv1.AllowUserToAddRows = True
        End If
    End Sub
End Class
