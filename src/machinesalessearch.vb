' A Windows form that searches machine sales between two dates. It fills the upper grid dgv with
' one row per sale and keeps five running totals in text boxes. The sale-type combo drives every
' reload: changing it, or either date, refills dgv through one of the loaddgv methods. For the
' non-zero types it also refills the distributor combo, whose own change event reloads dgv for one
' distributor. Clicking a row's select button fills the lower grid dgv1 with that sale's items and
' a bill profit, pricing each item through FetchpPrice. A SqlException that reaches an event
' handler closes the form and shows login, and the print button passes dgv and the totals to
' custmachine.
Imports System.Data.SqlClient
Public Class machinesalessearch
    Dim ss As New machinesalessearchclass
    Dim se As New machinesalesentryclass
    ''' <summary>
    ''' Its sqlcon connection is opened and closed by FetchpPrice for each purchase-price lookup.
    ''' </summary>
    Dim con As New connectionclass

    Private Sub machinesalessearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        colmobile.Visible = False
        dtpFrom.Focus()
        ' Setting index 0 raises cbosaletype_SelectedIndexChanged when the index actually changes,
        ' so dgv is filled with all sales for the pickers' starting range as soon as the form
        ' loads.
        cbosaletype.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Refills the distributor combo from ss.LoadDistributerstamped. Items.Clear leaves no
    ''' selection, so selecting index 0 afterwards raises cbodistributer_SelectedIndexChanged and
    ''' reloads dgv for the first distributor. With an empty list that assignment throws and the
    ''' inner Try absorbs it. Any other failure is swallowed by the outer Try, leaving the combo as
    ''' it stands.
    ''' </summary>
    Public Sub loaddistributerstamped()
        Dim dt As ArrayList
        Try
            dt = New ArrayList()
            dt = ss.LoadDistributerstamped()
            cbodistributer.Items.Clear()
            Dim i As Integer
            For i = 0 To dt.Count - 1
                cbodistributer.Items.Add(dt(i))
            Next
            Try
                cbodistributer.SelectedIndex = 0
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as loaddistributerstamped, filled from ss.LoadDistributerdomestic. The
    ''' resulting index change still reloads dgv through loaddgvbydistributerstamped, because the
    ''' distributor handler treats sale types 1 and 2 alike.
    ''' </summary>
    Public Sub loaddistributerdomestic()
        Dim dt As ArrayList
        Try
            dt = New ArrayList()
            dt = ss.LoadDistributerdomestic()
            cbodistributer.Items.Clear()
            Dim i As Integer
            For i = 0 To dt.Count - 1
                cbodistributer.Items.Add(dt(i))
            Next
            Try
                cbodistributer.SelectedIndex = 0
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for sale type 3, filled from ss.loaddistributerdc; the resulting index change
    ''' routes to loaddgvbydistributerdc.
    ''' </summary>
    Public Sub loaddistributerdc()
        Dim dt As ArrayList
        Try
            dt = New ArrayList()
            dt = ss.loaddistributerdc()
            cbodistributer.Items.Clear()
            Dim i As Integer
            For i = 0 To dt.Count - 1
                cbodistributer.Items.Add(dt(i))
            Next
            Try
                cbodistributer.SelectedIndex = 0
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reloads dgv for the chosen distributor. Type 0 lists every distributor and keeps this combo
    ''' disabled, so it returns at once. Types 1 and 2 share the stamped query and type 3 uses the
    ''' dc query. Only a SqlException is caught, and it sends the user back to login.
    ''' </summary>
    Private Sub cbodistributer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbodistributer.SelectedIndexChanged
        Try
            If cbosaletype.SelectedIndex = 0 Then
                Exit Sub
            ElseIf cbosaletype.SelectedIndex = 1 Or cbosaletype.SelectedIndex = 2 Then
                loaddgvbydistributerstamped()
            ElseIf cbosaletype.SelectedIndex = 3 Then
                loaddgvbydistributerdc()
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Central refresh, also called by both date pickers. For type 0, dgv is filled from two
    ''' sources, stamped first and then dc appended, and the totals are recomputed over both with
    ''' loadtotals. For types 1 to 3, the distributor list loads first, which triggers a
    ''' distributor-filtered reload. The unfiltered load that follows clears and replaces that grid,
    ''' so dgv holds every sale of the type until the user picks another distributor.
    ''' </summary>
    Private Sub cbosaletype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbosaletype.SelectedIndexChanged
        Try
            cbodistributer.Text = ""
            If cbosaletype.SelectedIndex = 0 Then
                loaddgvbyallstamped()
                loaddgvbyallfromdc()
                cbodistributer.Enabled = False
                loadtotals()
            ElseIf cbosaletype.SelectedIndex = 1 Then
                cbodistributer.Enabled = True
                loaddistributerstamped()
                loaddgvbystamped()
            ElseIf cbosaletype.SelectedIndex = 2 Then
                cbodistributer.Enabled = True
                loaddistributerdomestic()
                loaddgvbydomestic()
            ElseIf cbosaletype.SelectedIndex = 3 Then
                cbodistributer.Enabled = True
                loaddistributerdc()
                loaddgvbyalldc()

            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Clears both grids and zeroes the five totals, then copies each row of
    ''' ss.loaddgvbyallsalemaster into dgv. Table column k goes to grid cell k+1 for columns 0 to
    ''' 19, column 20 goes to colFright, and cell 0 is not written. The dates are passed as short
    ''' date strings in the current culture.
    ''' </summary>
    Public Sub loaddgvbyallstamped()
        Dim dt As New DataTable

        dgv.Rows.Clear()
        dgv1.Rows.Clear()
        txttaxamt.Text = 0
        txttotal.Text = 0
        txtpaid.Text = 0
        txtbalamt.Text = 0
        txtPrice.Text = 0
        dt = ss.loaddgvbyallsalemaster(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
        Dim row As Integer
        For i As Integer = 0 To dt.Rows.Count - 1
            ' NewRowIndex is the blank add-row at the bottom, and Rows.Add inserts the new row at
            ' that index and pushes the blank row down, so row points at the added row. This needs
            ' AllowUserToAddRows on, which Btnprnt restores after printing.
            row = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(row).Cells(1).Value = dt.Rows(i).Item(0)
            dgv.Rows(row).Cells(2).Value = dt.Rows(i).Item(1)
            dgv.Rows(row).Cells(3).Value = dt.Rows(i).Item(2)
            dgv.Rows(row).Cells(4).Value = dt.Rows(i).Item(3)
            dgv.Rows(row).Cells(5).Value = dt.Rows(i).Item(4)
            dgv.Rows(row).Cells(6).Value = dt.Rows(i).Item(5)
            dgv.Rows(row).Cells(7).Value = dt.Rows(i).Item(6)
            dgv.Rows(row).Cells(8).Value = dt.Rows(i).Item(7)
            dgv.Rows(row).Cells(9).Value = dt.Rows(i).Item(8)
            dgv.Rows(row).Cells(10).Value = dt.Rows(i).Item(9)
            dgv.Rows(row).Cells(11).Value = dt.Rows(i).Item(10)
            dgv.Rows(row).Cells(12).Value = dt.Rows(i).Item(11)
            dgv.Rows(row).Cells(13).Value = dt.Rows(i).Item(12)
            dgv.Rows(row).Cells(14).Value = dt.Rows(i).Item(13)
            dgv.Rows(row).Cells(15).Value = dt.Rows(i).Item(14)
            dgv.Rows(row).Cells(16).Value = dt.Rows(i).Item(15)
            dgv.Rows(row).Cells(17).Value = dt.Rows(i).Item(16)
            dgv.Rows(row).Cells(18).Value = dt.Rows(i).Item(17)
            dgv.Rows(row).Cells(19).Value = dt.Rows(i).Item(18)
            dgv.Rows(row).Cells(20).Value = dt.Rows(i).Item(19)
            dgv.Rows(row).Cells("colFright").Value = dt.Rows(i).Item(20)

            ' Cash sales show "Nill" in cell 18 in place of the value copied from the query.
            If dgv.Rows(row).Cells(14).Value = "Cash" Then
                dgv.Rows(row).Cells(18).Value = "Nill"
            End If
            ' Running totals live in the text boxes and are reread with Val each time. Take a row
            ' with cell 8 = 180, cell 10 = 1180, cell 13 = 1000, colFright = 50, cell 19 = 600,
            ' colcamt = 100 and cell 20 = 450. Tax rises by 180, total by 1050, paid by 700,
            ' balance by 450 and price by 1180 − 180 = 1000.
            txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(row).Cells(8).Value
            txttotal.Text = Val(txttotal.Text) + Val(dgv.Rows(row).Cells(13).Value) + Val(dgv.Rows(row).Cells("colFright").Value)
            txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(row).Cells(19).Value + dgv.Rows(row).Cells("colcamt").Value
            txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(row).Cells(20).Value
            txtPrice.Text = Val(txtPrice.Text) + Val(dgv.Rows(row).Cells(10).Value) - Val(dgv.Rows(row).Cells(8).Value)

        Next

    End Sub
    ''' <summary>
    ''' Recomputes the five totals from what dgv already shows; it is used after type 0 merges two
    ''' result sets. The loop stops at Count − 2 to skip the blank add-row. Paid here sums cell 19
    ''' alone, without colcamt.
    ''' </summary>
    Public Sub loadtotals()
        txttaxamt.Text = 0
        txttotal.Text = 0
        txtpaid.Text = 0
        txtbalamt.Text = 0
        txtPrice.Text = 0
        For i As Integer = 0 To dgv.Rows.Count - 2
            txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(i).Cells(8).Value
            txttotal.Text = Val(txttotal.Text) + Val(dgv.Rows(i).Cells(13).Value) + Val(dgv.Rows(i).Cells("colFright").Value)
            txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(i).Cells(19).Value
            txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(i).Cells(20).Value
            txtPrice.Text = Val(txtPrice.Text) + Val(dgv.Rows(i).Cells(10).Value) - Val(dgv.Rows(i).Cells(8).Value)

        Next
    End Sub
    ''' <summary>
    ''' Filtered load for sale types 1 and 2, keyed by the trimmed distributor text. It uses the
    ''' same column mapping and totals as loaddgvbyallstamped, except that paid sums only cell 19.
    ''' Any exception, including SqlException, is swallowed, leaving whatever was cleared and added
    ''' up to that point.
    ''' </summary>
    Public Sub loaddgvbydistributerstamped()

        Try

            Dim dt As New DataTable
            dgv.Rows.Clear()
            dgv1.Rows.Clear()
            txttaxamt.Text = 0
            txttotal.Text = 0
            txtpaid.Text = 0
            txtbalamt.Text = 0
            txtPrice.Text = 0
            dt = ss.loaddgvbydistributerstamped(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, cbodistributer.Text.Trim)
            Dim row As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                row = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(row).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(row).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(row).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(row).Cells(4).Value = dt.Rows(i).Item(3)
                dgv.Rows(row).Cells(5).Value = dt.Rows(i).Item(4)
                dgv.Rows(row).Cells(6).Value = dt.Rows(i).Item(5)
                dgv.Rows(row).Cells(7).Value = dt.Rows(i).Item(6)
                dgv.Rows(row).Cells(8).Value = dt.Rows(i).Item(7)
                dgv.Rows(row).Cells(9).Value = dt.Rows(i).Item(8)
                dgv.Rows(row).Cells(10).Value = dt.Rows(i).Item(9)
                dgv.Rows(row).Cells(11).Value = dt.Rows(i).Item(10)
                dgv.Rows(row).Cells(12).Value = dt.Rows(i).Item(11)
                dgv.Rows(row).Cells(13).Value = dt.Rows(i).Item(12)
                dgv.Rows(row).Cells(14).Value = dt.Rows(i).Item(13)
                dgv.Rows(row).Cells(15).Value = dt.Rows(i).Item(14)
                dgv.Rows(row).Cells(16).Value = dt.Rows(i).Item(15)
                dgv.Rows(row).Cells(17).Value = dt.Rows(i).Item(16)
                dgv.Rows(row).Cells(18).Value = dt.Rows(i).Item(17)
                dgv.Rows(row).Cells(19).Value = dt.Rows(i).Item(18)
                dgv.Rows(row).Cells(20).Value = dt.Rows(i).Item(19)
                dgv.Rows(row).Cells("colFright").Value = dt.Rows(i).Item(20)

                If dgv.Rows(row).Cells(14).Value = "Cash" Then
                    dgv.Rows(row).Cells(18).Value = "Nill"
                End If
                txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(row).Cells(8).Value
                txttotal.Text = Val(txttotal.Text) + Val(dgv.Rows(row).Cells(13).Value) + Val(dgv.Rows(row).Cells("colFright").Value)
                txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(row).Cells(19).Value
                txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(row).Cells(20).Value
                txtPrice.Text = Val(txtPrice.Text) + Val(dgv.Rows(row).Cells(10).Value) - Val(dgv.Rows(row).Cells(8).Value)
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Filtered load for sale type 3. The dc result is copied only up to column 19, so colFright
    ''' stays empty and the total adds cell 13 alone. Paid here includes colcamt.
    ''' </summary>
    Public Sub loaddgvbydistributerdc()
        Try

            Dim dt As New DataTable
            dgv.Rows.Clear()
            txttaxamt.Text = 0
            txttotal.Text = 0
            txtpaid.Text = 0
            txtbalamt.Text = 0
            txtPrice.Text = 0
            dgv1.Rows.Clear()
            dt = ss.loaddgvbydistributerdc(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, cbodistributer.Text.Trim)
            Dim row As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                row = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(row).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(row).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(row).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(row).Cells(4).Value = dt.Rows(i).Item(3)
                dgv.Rows(row).Cells(5).Value = dt.Rows(i).Item(4)
                dgv.Rows(row).Cells(6).Value = dt.Rows(i).Item(5)
                dgv.Rows(row).Cells(7).Value = dt.Rows(i).Item(6)
                dgv.Rows(row).Cells(8).Value = dt.Rows(i).Item(7)
                dgv.Rows(row).Cells(9).Value = dt.Rows(i).Item(8)
                dgv.Rows(row).Cells(10).Value = dt.Rows(i).Item(9)
                dgv.Rows(row).Cells(11).Value = dt.Rows(i).Item(10)
                dgv.Rows(row).Cells(12).Value = dt.Rows(i).Item(11)
                dgv.Rows(row).Cells(13).Value = dt.Rows(i).Item(12)
                dgv.Rows(row).Cells(14).Value = dt.Rows(i).Item(13)
                dgv.Rows(row).Cells(15).Value = dt.Rows(i).Item(14)
                dgv.Rows(row).Cells(16).Value = dt.Rows(i).Item(15)
                dgv.Rows(row).Cells(17).Value = dt.Rows(i).Item(16)
                dgv.Rows(row).Cells(18).Value = dt.Rows(i).Item(17)
                dgv.Rows(row).Cells(19).Value = dt.Rows(i).Item(18)
                dgv.Rows(row).Cells(20).Value = dt.Rows(i).Item(19)

                If dgv.Rows(row).Cells(14).Value = "Cash" Then
                    dgv.Rows(row).Cells(18).Value = "Nill"
                End If
                txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(row).Cells(8).Value
                txttotal.Text = Val(txttotal.Text) + dgv.Rows(row).Cells(13).Value
                txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(row).Cells(19).Value + dgv.Rows(row).Cells("colcamt").Value
                txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(row).Cells(20).Value
                txtPrice.Text = Val(txtPrice.Text) + Val(dgv.Rows(row).Cells(10).Value) - Val(dgv.Rows(row).Cells(8).Value)
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Unfiltered load for type 1, asking ss.loaddgvstamped for "Stamped" rows. It is the only
    ''' loader that rethrows, so a database error reaches cbosaletype_SelectedIndexChanged and
    ''' returns the user to login.
    ''' </summary>
    Public Sub loaddgvbystamped()
        Try

            Dim dt As New DataTable
            dgv.Rows.Clear()
            dgv1.Rows.Clear()
            txttaxamt.Text = 0
            txttotal.Text = 0
            txtpaid.Text = 0
            txtbalamt.Text = 0
            txtPrice.Text = 0
            dt = ss.loaddgvstamped(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, "Stamped")
            Dim row As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                row = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(row).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(row).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(row).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(row).Cells(4).Value = dt.Rows(i).Item(3)
                dgv.Rows(row).Cells(5).Value = dt.Rows(i).Item(4)
                dgv.Rows(row).Cells(6).Value = dt.Rows(i).Item(5)
                dgv.Rows(row).Cells(7).Value = dt.Rows(i).Item(6)
                dgv.Rows(row).Cells(8).Value = dt.Rows(i).Item(7)
                dgv.Rows(row).Cells(9).Value = dt.Rows(i).Item(8)
                dgv.Rows(row).Cells(10).Value = dt.Rows(i).Item(9)
                dgv.Rows(row).Cells(11).Value = dt.Rows(i).Item(10)
                dgv.Rows(row).Cells(12).Value = dt.Rows(i).Item(11)
                dgv.Rows(row).Cells(13).Value = dt.Rows(i).Item(12)
                dgv.Rows(row).Cells(14).Value = dt.Rows(i).Item(13)
                dgv.Rows(row).Cells(15).Value = dt.Rows(i).Item(14)
                dgv.Rows(row).Cells(16).Value = dt.Rows(i).Item(15)
                dgv.Rows(row).Cells(17).Value = dt.Rows(i).Item(16)
                dgv.Rows(row).Cells(18).Value = dt.Rows(i).Item(17)
                dgv.Rows(row).Cells(19).Value = dt.Rows(i).Item(18)
                dgv.Rows(row).Cells(20).Value = dt.Rows(i).Item(19)
                dgv.Rows(row).Cells("colFright").Value = dt.Rows(i).Item(20)
                If dgv.Rows(row).Cells(14).Value = "Cash" Then
                    dgv.Rows(row).Cells(18).Value = "Nill"
                End If
                txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(row).Cells(8).Value
                txttotal.Text = Val(txttotal.Text) + Val(dgv.Rows(row).Cells(13).Value) + Val(dgv.Rows(row).Cells("colFright").Value)
                txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(row).Cells(19).Value + dgv.Rows(row).Cells("colcamt").Value
                txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(row).Cells(20).Value
                txtPrice.Text = Val(txtPrice.Text) + Val(dgv.Rows(row).Cells(10).Value) - Val(dgv.Rows(row).Cells(8).Value)

            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Same query method as loaddgvbystamped with "Domestic" as the type; errors are swallowed here
    ''' and paid sums only cell 19.
    ''' </summary>
    Public Sub loaddgvbydomestic()
        Try

            Dim dt As New DataTable
            dgv.Rows.Clear()
            dgv1.Rows.Clear()
            txttaxamt.Text = 0
            txttotal.Text = 0
            txtpaid.Text = 0
            txtbalamt.Text = 0
            txtPrice.Text = 0
            dt = ss.loaddgvstamped(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, "Domestic")
            Dim row As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                row = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(row).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(row).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(row).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(row).Cells(4).Value = dt.Rows(i).Item(3)
                dgv.Rows(row).Cells(5).Value = dt.Rows(i).Item(4)
                dgv.Rows(row).Cells(6).Value = dt.Rows(i).Item(5)
                dgv.Rows(row).Cells(7).Value = dt.Rows(i).Item(6)
                dgv.Rows(row).Cells(8).Value = dt.Rows(i).Item(7)
                dgv.Rows(row).Cells(9).Value = dt.Rows(i).Item(8)
                dgv.Rows(row).Cells(10).Value = dt.Rows(i).Item(9)
                dgv.Rows(row).Cells(11).Value = dt.Rows(i).Item(10)
                dgv.Rows(row).Cells(12).Value = dt.Rows(i).Item(11)
                dgv.Rows(row).Cells(13).Value = dt.Rows(i).Item(12)
                dgv.Rows(row).Cells(14).Value = dt.Rows(i).Item(13)
                dgv.Rows(row).Cells(15).Value = dt.Rows(i).Item(14)
                dgv.Rows(row).Cells(16).Value = dt.Rows(i).Item(15)
                dgv.Rows(row).Cells(17).Value = dt.Rows(i).Item(16)
                dgv.Rows(row).Cells(18).Value = dt.Rows(i).Item(17)
                dgv.Rows(row).Cells(19).Value = dt.Rows(i).Item(18)
                dgv.Rows(row).Cells(20).Value = dt.Rows(i).Item(19)
                dgv.Rows(row).Cells("colFright").Value = dt.Rows(i).Item(20)

                If dgv.Rows(row).Cells(14).Value = "Cash" Then
                    dgv.Rows(row).Cells(18).Value = "Nill"
                End If
                txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(row).Cells(8).Value
                txttotal.Text = Val(txttotal.Text) + Val(dgv.Rows(row).Cells(13).Value) + Val(dgv.Rows(row).Cells("colFright").Value)
                txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(row).Cells(19).Value
                txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(row).Cells(20).Value
                txtPrice.Text = Val(txtPrice.Text) + Val(dgv.Rows(row).Cells(10).Value) - Val(dgv.Rows(row).Cells(8).Value)

            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unfiltered load for type 3 from ss.loaddgvbyalldc, with colFright copied from column 20 and
    ''' paid summing only cell 19.
    ''' </summary>
    Public Sub loaddgvbyalldc()

        Try

            Dim dt As New DataTable
            dgv.Rows.Clear()
            dgv1.Rows.Clear()
            txttaxamt.Text = 0
            txttotal.Text = 0
            txtpaid.Text = 0
            txtbalamt.Text = 0
            txtPrice.Text = 0
            dt = ss.loaddgvbyalldc(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
            Dim row As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                row = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(row).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(row).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(row).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(row).Cells(4).Value = dt.Rows(i).Item(3)
                dgv.Rows(row).Cells(5).Value = dt.Rows(i).Item(4)
                dgv.Rows(row).Cells(6).Value = dt.Rows(i).Item(5)
                dgv.Rows(row).Cells(7).Value = dt.Rows(i).Item(6)
                dgv.Rows(row).Cells(8).Value = dt.Rows(i).Item(7)
                dgv.Rows(row).Cells(9).Value = dt.Rows(i).Item(8)
                dgv.Rows(row).Cells(10).Value = dt.Rows(i).Item(9)
                dgv.Rows(row).Cells(11).Value = dt.Rows(i).Item(10)
                dgv.Rows(row).Cells(12).Value = dt.Rows(i).Item(11)
                dgv.Rows(row).Cells(13).Value = dt.Rows(i).Item(12)
                dgv.Rows(row).Cells(14).Value = dt.Rows(i).Item(13)
                dgv.Rows(row).Cells(15).Value = dt.Rows(i).Item(14)
                dgv.Rows(row).Cells(16).Value = dt.Rows(i).Item(15)
                dgv.Rows(row).Cells(17).Value = dt.Rows(i).Item(16)
                dgv.Rows(row).Cells(18).Value = dt.Rows(i).Item(17)
                dgv.Rows(row).Cells(19).Value = dt.Rows(i).Item(18)
                dgv.Rows(row).Cells(20).Value = dt.Rows(i).Item(19)
                dgv.Rows(row).Cells("colFright").Value = dt.Rows(i).Item(20)

                If dgv.Rows(row).Cells(14).Value = "Cash" Then
                    dgv.Rows(row).Cells(18).Value = "Nill"
                End If
                txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(row).Cells(8).Value
                txttotal.Text = Val(txttotal.Text) + Val(dgv.Rows(row).Cells(13).Value) + Val(dgv.Rows(row).Cells("colFright").Value)
                txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(row).Cells(19).Value
                txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(row).Cells(20).Value
                txtPrice.Text = Val(txtPrice.Text) + Val(dgv.Rows(row).Cells(10).Value) - Val(dgv.Rows(row).Cells(8).Value)

            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Appends dc sales to whatever dgv holds, for type 0. Unlike the other loaders it clears
    ''' neither grid, so the stamped rows loaded just before it stay. It zeroes the totals and
    ''' re-adds only the dc rows, which is why cbosaletype_SelectedIndexChanged calls loadtotals
    ''' afterwards.
    ''' </summary>
    Public Sub loaddgvbyallfromdc()
        Try
            Dim dt As New DataTable
            txttaxamt.Text = 0
            txttotal.Text = 0
            txtpaid.Text = 0
            txtbalamt.Text = 0
            txtPrice.Text = 0
            dt = ss.loaddgvbyalldc(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
            Dim row As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                row = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(row).Cells(1).Value = dt.Rows(i).Item(0)
                dgv.Rows(row).Cells(2).Value = dt.Rows(i).Item(1)
                dgv.Rows(row).Cells(3).Value = dt.Rows(i).Item(2)
                dgv.Rows(row).Cells(4).Value = dt.Rows(i).Item(3)
                dgv.Rows(row).Cells(5).Value = dt.Rows(i).Item(4)
                dgv.Rows(row).Cells(6).Value = dt.Rows(i).Item(5)
                dgv.Rows(row).Cells(7).Value = dt.Rows(i).Item(6)
                dgv.Rows(row).Cells(8).Value = dt.Rows(i).Item(7)
                dgv.Rows(row).Cells(9).Value = dt.Rows(i).Item(8)
                dgv.Rows(row).Cells(10).Value = dt.Rows(i).Item(9)
                dgv.Rows(row).Cells(11).Value = dt.Rows(i).Item(10)
                dgv.Rows(row).Cells(12).Value = dt.Rows(i).Item(11)
                dgv.Rows(row).Cells(13).Value = dt.Rows(i).Item(12)
                dgv.Rows(row).Cells(14).Value = dt.Rows(i).Item(13)
                dgv.Rows(row).Cells(15).Value = dt.Rows(i).Item(14)
                dgv.Rows(row).Cells(16).Value = dt.Rows(i).Item(15)
                dgv.Rows(row).Cells(17).Value = dt.Rows(i).Item(16)
                dgv.Rows(row).Cells(18).Value = dt.Rows(i).Item(17)
                dgv.Rows(row).Cells(19).Value = dt.Rows(i).Item(18)
                dgv.Rows(row).Cells(20).Value = dt.Rows(i).Item(19)
                dgv.Rows(row).Cells("colFright").Value = dt.Rows(i).Item(20)

                If dgv.Rows(row).Cells(14).Value = "Cash" Then
                    dgv.Rows(row).Cells(18).Value = "Nill"
                End If
                txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(row).Cells(8).Value
                txttotal.Text = Val(txttotal.Text) + Val(dgv.Rows(row).Cells(13).Value) + Val(dgv.Rows(row).Cells("colFright").Value)
                txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(row).Cells(19).Value
                txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(row).Cells(20).Value
                txtPrice.Text = Val(txtPrice.Text) + Val(dgv.Rows(row).Cells(10).Value) - Val(dgv.Rows(row).Cells(8).Value)

            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only clicks on the btnselect column act, and a button cell holding an empty string does
    ''' nothing. If cell 7 holds Stamped or Domestic in any letter case, the stamped detail query
    ''' runs; every other value uses the dc one. The invoice label is set after the details load.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            If dgv.Columns(e.ColumnIndex).Name = "btnselect" Then
                If dgv.CurrentRow.Cells("btnselect").Value = "" Then
                    Exit Sub
                Else
                    If UCase(dgv.CurrentRow.Cells(7).Value.ToString) = UCase("Stamped") Or UCase(dgv.CurrentRow.Cells(7).Value.ToString) = UCase("Domestic") Then
                        loaddgvdetailsstamped()
                    Else
                        loaddgvdetailsdc()
                    End If
                    lblinvoiceno.Text = dgv.CurrentRow.Cells("colinvoice").Value

                End If
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Loads into dgv1 the items of the sale whose id is cell 1 of dgv's current row, copying nine
    ''' columns. The bill profit shown is the sum of colprice less the sum of purchase prices from
    ''' FetchpPrice. Example: items priced 500 and 700 with purchase prices 400 and 650 give 1200 −
    ''' 1050 = 150. An item with no matching stock row adds 0 to the cost, and each item makes its
    ''' own query.
    ''' </summary>
    Public Sub loaddgvdetailsstamped()
        Dim dt As New DataTable
        lblBillprofit.Text = 0
        dt.Rows.Clear()
        dgv1.Rows.Clear()
        dt = ss.loaddgvdetailsstamped(dgv.CurrentRow.Cells(1).Value)
        Dim row As Integer
        Dim count As Double
        Dim price As Double
        For i As Integer = 0 To dt.Rows.Count - 1
            row = dgv1.NewRowIndex
            dgv1.Rows.Add()
            dgv1.Rows(row).Cells(0).Value = dt.Rows(i).Item(0)
            dgv1.Rows(row).Cells(1).Value = dt.Rows(i).Item(1)
            dgv1.Rows(row).Cells(2).Value = dt.Rows(i).Item(2)
            dgv1.Rows(row).Cells(3).Value = dt.Rows(i).Item(3)
            dgv1.Rows(row).Cells(4).Value = dt.Rows(i).Item(4)
            dgv1.Rows(row).Cells(5).Value = dt.Rows(i).Item(5)
            dgv1.Rows(row).Cells(6).Value = dt.Rows(i).Item(6)
            dgv1.Rows(row).Cells(7).Value = dt.Rows(i).Item(7)
            dgv1.Rows(row).Cells(8).Value = dt.Rows(i).Item(8)

            count = count + FetchpPrice(dgv1.Rows(row).Cells("colCom").Value, dgv1.Rows(row).Cells("colmodel").Value, dgv1.Rows(row).Cells("colmeslno").Value)
            price = price + dgv1.Rows(row).Cells("colprice").Value
        Next
        lblBillprofit.Text = price - count
    End Sub
    ''' <summary>
    ''' Dc counterpart of loaddgvdetailsstamped: eight columns are copied and the label starts
    ''' blank. With no rows the profit shown is 0 − 0 = 0.
    ''' </summary>
    Public Sub loaddgvdetailsdc()
        Dim dt As New DataTable
        lblBillprofit.Text = ""
        dt.Rows.Clear()
        dgv1.Rows.Clear()
        dt = ss.loaddgvdetailsdc(dgv.CurrentRow.Cells(1).Value)
        Dim row As Integer
        Dim count As Double
        Dim price As Double
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                row = dgv1.NewRowIndex
                dgv1.Rows.Add()
                dgv1.Rows(row).Cells(0).Value = dt.Rows(i).Item(0)
                dgv1.Rows(row).Cells(1).Value = dt.Rows(i).Item(1)
                dgv1.Rows(row).Cells(2).Value = dt.Rows(i).Item(2)
                dgv1.Rows(row).Cells(3).Value = dt.Rows(i).Item(3)
                dgv1.Rows(row).Cells(4).Value = dt.Rows(i).Item(4)
                dgv1.Rows(row).Cells(5).Value = dt.Rows(i).Item(5)
                dgv1.Rows(row).Cells(6).Value = dt.Rows(i).Item(6)
                dgv1.Rows(row).Cells(7).Value = dt.Rows(i).Item(7)
                count = count + FetchpPrice(dgv1.Rows(row).Cells("colCom").Value, dgv1.Rows(row).Cells("colmodel").Value, dgv1.Rows(row).Cells("colmeslno").Value)
                price = price + dgv1.Rows(row).Cells("colprice").Value
            Next
        End If
        lblBillprofit.Text = price - count
    End Sub

    ''' <summary>
    ''' Changing either date reruns the current sale type's load with the new range. SqlException is
    ''' already handled inside the called handler; any other exception is swallowed here.
    ''' </summary>
    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Try
            cbosaletype_SelectedIndexChanged(sender, e)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same refresh as dtpTo_ValueChanged, triggered by the start date.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try
            cbosaletype_SelectedIndexChanged(sender, e)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter moves focus forward through the from date, to date, sale type and distributor; Escape
    ''' in the later controls steps back one.
    ''' </summary>
    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpTo.Focus()
        End If
    End Sub
    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbosaletype.Focus()
        ElseIf e.KeyCode = Keys.Escape Then

            dtpFrom.Focus()

        End If
    End Sub
    Private Sub cbosaletype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbosaletype.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbodistributer.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            dtpTo.Focus()

        End If
    End Sub
    Private Sub cbodistributer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbodistributer.KeyDown
        If e.KeyCode = Keys.Escape Then
            cbosaletype.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns the purchase price p_price of the stock row with status 0 matching company, model
    ''' and serial number, read through the shared con.sqlcon. With no match it returns 0, and with
    ''' several matches it returns the last one read. The connection is opened if closed and always
    ''' closed in Finally, even if it was open on entry.
    ''' </summary>
    Public Function FetchpPrice(ByVal company As String, ByVal model As String, ByVal slno As String) As Double
        Dim cmd As New SqlCommand("select p_price from machine_stock where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno


        Dim dr As SqlDataReader

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()

        End If

        Dim price As Double
        Try
            dr = cmd.ExecuteReader
            While (dr.Read = True)

                ' dr(0) is converted to Double implicitly, and each pass overwrites price, so the
                ' last row read wins.
                price = dr(0)

            End While
        Finally
            ' dr stays Nothing if ExecuteReader throws, hence the check before closing it.
            If dr IsNot Nothing Then dr.Close()
            con.sqlcon.Close()
        End Try
        Return price

    End Function
    ''' <summary>
    ''' Builds a DataTable for the report from every sale row in dgv, with all 14 columns typed as
    ''' strings. The add-row is switched off first so that Rows.Count counts only real rows. It is
    ''' switched back on at the end because the loaders rely on NewRowIndex.
    ''' </summary>
    Private Sub Btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt.Click
        ' This check runs while the add-row is still on, so it passes even when no sale is listed;
        ' the loop then adds no rows.
        If dgv.Rows.Count > 0 Then
            dgv.AllowUserToAddRows = False

            Dim dt As New DataTable
            dt.Columns.Add("Ivno")
            dt.Columns.Add("Customer")
            dt.Columns.Add("Address")
            dt.Columns.Add("SaleDate")
            dt.Columns.Add("SaleType")
            dt.Columns.Add("Tax")
            dt.Columns.Add("Discount")
            dt.Columns.Add("Fright")
            dt.Columns.Add("NetAmount")
            dt.Columns.Add("PaidAmount")
            dt.Columns.Add("BalanceAmount")
            dt.Columns.Add("TotalAmount")
            dt.Columns.Add("FDate")
            dt.Columns.Add("TDate")
            For i As Integer = 0 To dgv.Rows.Count - 1
                dt.Rows.Add()
                dt.Rows(i)("Ivno") = dgv.Rows(i).Cells("colinvoice").Value
                dt.Rows(i)("SaleType") = dgv.Rows(i).Cells("coltype").Value
                dt.Rows(i)("Customer") = dgv.Rows(i).Cells("coldis").Value
                dt.Rows(i)("Address") = dgv.Rows(i).Cells("coladd").Value
                ' The sale date cell is converted to a DateTime and written back as a short date
                ' string in the current culture.
                dt.Rows(i)("SaleDate") = Convert.ToDateTime(dgv.Rows(i).Cells("colsaledate").Value).ToShortDateString
                dt.Rows(i)("Tax") = dgv.Rows(i).Cells("colTax").Value
                dt.Rows(i)("Discount") = dgv.Rows(i).Cells("coldisc").Value
                dt.Rows(i)("Fright") = dgv.Rows(i).Cells("colFright").Value
                dt.Rows(i)("NetAmount") = dgv.Rows(i).Cells("colnet").Value
                ' Paid, balance and total come from the summary text boxes, so every report row
                ' carries the same grand totals rather than that row's own amounts.
                dt.Rows(i)("PaidAmount") = txtpaid.Text.ToUpper.Trim
                dt.Rows(i)("BalanceAmount") = txtbalamt.Text.ToUpper.Trim
                dt.Rows(i)("TotalAmount") = txttotal.Text.ToUpper.Trim


                dt.Rows(i)("FDate") = dtpFrom.Value.ToShortDateString
                dt.Rows(i)("TDate") = dtpTo.Value.ToShortDateString
            Next
            custmachine.rptsalessearch(dt)
            custmachine.Show()
            dgv.AllowUserToAddRows = True

        End If
    End Sub
End Class
