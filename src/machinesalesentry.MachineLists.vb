' Fills the form's company, model, machine-serial and executive drop-downs from lists returned by
' the object held in se, replacing whatever each combo held before. Each loader clears its combo,
' passes the current trimmed, upper-cased combo text (and in the modify variants, the invoice
' number) as filters, adds every returned item, then selects the first one. The lists chain,
' because the model loaders read cboCompany.Text and the serial loaders read both cboCompany.Text
' and cboModel.Text, so company must be loaded before model, and model before serial. When a
' returned list is empty, selecting index 0 throws and the exception is swallowed, which leaves
' the combo with no items and no selection.
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form

    Public Sub Loadmeslnoforstamping()
        Dim se1 As ArrayList = New ArrayList
        cbomeslno.Items.Clear()
        ' Both filters are trimmed and upper-cased, so a company typed as " abc " is passed as
        ' "ABC".
        se1 = se.Loadmeslnoforstamping(cboCompany.Text.Trim().ToUpper(), cboModel.Text.Trim().ToUpper())
        For i As Integer = 0 To se1.Count - 1
            cbomeslno.Items.Add(se1.Item(i))
        Next
        Try
            ' With zero items, index 0 is out of range and the setter throws; the empty Catch
            ' turns that into an empty combo instead of an error.
            cbomeslno.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Loadmeslnoforstampingmodify()
        Dim se1 As ArrayList = New ArrayList
        cbomeslno.Items.Clear()
        ' The modify variant also passes the invoice number from txtInvoiceNo.
        se1 = se.Loadmeslnoforstampingmodify(cboCompany.Text.Trim().ToUpper(), cboModel.Text.Trim().ToUpper(), txtInvoiceNo.Text.Trim().ToUpper())
        For i As Integer = 0 To se1.Count - 1
            cbomeslno.Items.Add(se1.Item(i))
        Next
        Try
            cbomeslno.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    Public Sub LoadCompanyfornonstamping()
        Dim se1 As ArrayList = New ArrayList
        cboCompany.Items.Clear()
        ' No filter is applied here: an empty string is passed instead of combo text.
        se1 = se.LoadCompanyfornonstamping("")
        For i As Integer = 0 To se1.Count - 1
            cboCompany.Items.Add(se1.Item(i))
        Next
        Try
            cboCompany.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Loadmodelfornonstamping()
        Dim se1 As ArrayList = New ArrayList
        cboModel.Items.Clear()
        se1 = se.Loadmodelfornonstamping(cboCompany.Text.Trim().ToUpper())
        For i As Integer = 0 To se1.Count - 1
            cboModel.Items.Add(se1.Item(i))
        Next
        Try
            cboModel.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Loadmeslnofornonstamping()
        Dim se1 As ArrayList = New ArrayList
        cbomeslno.Items.Clear()
        ' The fixed "Sale" and empty-string arguments are passed unchanged on every call; only
        ' company and model come from the form.
        se1 = se.Loadmeslnofornonstamping(cboCompany.Text.Trim().ToUpper(), cboModel.Text.Trim().ToUpper(), "Sale", "")
        For i As Integer = 0 To se1.Count - 1
            cbomeslno.Items.Add(se1.Item(i))
        Next
        Try
            cbomeslno.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    Public Sub LoadCompanyfornonstampingmodify()
        Dim se1 As ArrayList = New ArrayList
        cboCompany.Items.Clear()
        ' The company list here is filtered by invoice number alone, so txtInvoiceNo must be
        ' filled before this is called.
        se1 = se.LoadCompanyfornonstampingmodify(txtInvoiceNo.Text.Trim().ToUpper())
        For i As Integer = 0 To se1.Count - 1
            cboCompany.Items.Add(se1.Item(i))
        Next
        Try
            cboCompany.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Loadmodelfornonstampingmodify()
        Dim se1 As ArrayList = New ArrayList
        cboModel.Items.Clear()
        ' Models are filtered by the already selected company and the invoice number.
        se1 = se.Loadmodelfornonstampingmodify(cboCompany.Text.Trim().ToUpper(), txtInvoiceNo.Text.Trim().ToUpper())
        For i As Integer = 0 To se1.Count - 1
            cboModel.Items.Add(se1.Item(i))
        Next
        Try
            cboModel.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Loadmeslnofornonstampingmodify()
        Dim se1 As ArrayList = New ArrayList
        cbomeslno.Items.Clear()
        se1 = se.Loadmeslnofornonstampingmodify(cboCompany.Text.Trim().ToUpper(), cboModel.Text.Trim().ToUpper(), txtInvoiceNo.Text.Trim().ToUpper())
        For i As Integer = 0 To se1.Count - 1
            cbomeslno.Items.Add(se1.Item(i))
        Next
        Try
            cbomeslno.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Loadexecutive()
        Dim list As ArrayList = New ArrayList
        cboexecutive.Items.Clear()
        list = se.loadexecutive()
        For i As Integer = 0 To list.Count - 1
            ' Unlike the other loaders, each item is converted to a trimmed string before it is
            ' added.
            cboexecutive.Items.Add(list(i).ToString().Trim())
        Next
        Try
            cboexecutive.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
End Class
