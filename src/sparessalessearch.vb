' Lists sales bills for a date range in the upper grid, optionally filtered by distributer, with
' running totals for tax, total, paid and balance. Selecting a bill lists its items in the lower
' grid along with a margin figure. The form load, both date pickers and the distributer combo all
' funnel into btnSearch_Click, which clears both grids and chooses the all-distributer or
' single-distributer query. Database errors on these paths close the form and show login, while
' other errors just leave the grids empty.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Drawing.Text
Public Class sparessalessearch
    ''' <summary>
    ''' Query object that supplies the distributer list, the bill headers and a bill's item details.
    ''' </summary>
    Dim sp As New sparessalessearchclass
    ''' <summary>
    ''' Used here only for the purchase-price lookup in loaddetails.
    ''' </summary>
    Dim pp As New sparessalesentryclass
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub sparespurchasesearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '*****************
        'form load
        '****************
        Try
            colUpdate.Visible = False
            ' Filling the combo selects "All", which raises SelectedIndexChanged and already runs
            ' a search, so the explicit call below repeats it with the same filters.
            loaddistributer()
            colbillno.Visible = False
            colRemarks.Visible = False
            colSalesman.Visible = False
            btnSearch_Click(sender, e)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Dim p As New Point
            ' Any failure here is caught below and leaves both grids empty; a SqlException is
            ' then passed on to the SqlException handler of the caller.
            searchdata()

        Catch ex As SqlException
            dgv.Rows.Clear()
            dgv1.Rows.Clear()
            ' Only a direct button click handles the database error itself. For calls from the
            ' load, date and distributer handlers, the exception is rethrown so each caller's own
            ' handler closes the form.
            If sender Is btnSearch Then
                Me.Close()
                login.Show()
            Else
                Throw
            End If
        Catch ex As Exception
            dgv.Rows.Clear()
            dgv1.Rows.Clear()
        End Try
    End Sub
    Public Sub loaddistributer()
        '************************
        'To Load distributer on combobox
        '************************

        Dim alitem As New ArrayList
        alitem = sp.loaddistributer()
        cboDistributer.Items.Clear()
        ' The leading "All" entry is the one searchdata treats as no distributer filter.
        cboDistributer.Items.Add("All")
        For n As Integer = 0 To alitem.Count - 1
            cboDistributer.Items.Add(alitem(n))

        Next
        Try
            ' After Items.Clear nothing is selected, so selecting index 0 changes the selection
            ' and fires cboDistributer_SelectedIndexChanged.
            cboDistributer.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub
    Public Sub searchdata()
        dgv.Rows.Clear()
        dgv1.Rows.Clear()
        If cboDistributer.Text = "All" Then
            fetchbyall()
        Else
            fetchbydistributer()
        End If
    End Sub
    Public Sub fetchbyall()
        Dim dr As New DataTable
        Dim i As Integer

        dgv.Rows.Clear()

        ' Totals restart at zero because the loop adds each row onto the current textbox value.
        ' txtProfit is reset because it belonged to the details of a bill that is no longer
        ' listed.
        txttaxamt.Text = 0
        txttotal.Text = 0
        txtpaid.Text = 0
        txtbalamt.Text = 0
        txtProfit.Text = "0.00"

        ' Dates are passed as short date strings, so their format follows the current culture
        ' settings.
        dr = sp.fetchbyall(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
        For n As Integer = 0 To dr.Rows.Count - 1
            ' The grid was just cleared and each Add inserts just above the new-row placeholder,
            ' so NewRowIndex equals n here and dr.Rows(i) reads the n-th result row.
            i = dgv.NewRowIndex
            dgv.Rows.Add()
            ' Result columns 0 to 15 land in grid cells 2 to 17. Cell 2 holds the value that
            ' loaddetails later passes to fetchdetails, and CESS is read by column name.
            dgv.Rows(i).Cells(2).Value = dr.Rows(i)(0)
            dgv.Rows(i).Cells(3).Value = dr.Rows(i)(1)
            dgv.Rows(i).Cells(4).Value = dr.Rows(i)(2)
            dgv.Rows(i).Cells(5).Value = dr.Rows(i)(3)
            dgv.Rows(i).Cells(6).Value = dr.Rows(i)(4)
            dgv.Rows(i).Cells(7).Value = dr.Rows(i)(5)
            dgv.Rows(i).Cells(8).Value = dr.Rows(i)(6)
            dgv.Rows(i).Cells(9).Value = dr.Rows(i)(7)
            dgv.Rows(i).Cells(10).Value = dr.Rows(i)(8)
            dgv.Rows(i).Cells(11).Value = dr.Rows(i)(9)
            dgv.Rows(i).Cells(12).Value = dr.Rows(i)(10)
            dgv.Rows(i).Cells(13).Value = dr.Rows(i)(11)
            dgv.Rows(i).Cells(14).Value = dr.Rows(i)(12)
            dgv.Rows(i).Cells(15).Value = dr.Rows(i)(13)
            dgv.Rows(i).Cells(16).Value = dr.Rows(i)(14)
            dgv.Rows(i).Cells(17).Value = dr.Rows(i)(15)
            dgv.Rows(i).Cells("colcess").Value = dr.Rows(i)("CESS")
            ' For cash bills, cell 11 shows "Nill" instead of the fetched value.
            If dgv.Rows(i).Cells(9).Value = "Cash" Then
                dgv.Rows(i).Cells(11).Value = "Nill"
            End If
            ' Each total is the textbox's Val plus the row's cell; for example, cell 7 values of
            ' 100 and 250 give a txttotal of 350. A value that cannot be added raises an
            ' exception, which btnSearch_Click catches by clearing both grids.
            txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(i).Cells(13).Value
            txttotal.Text = Val(txttotal.Text) + dgv.Rows(i).Cells(7).Value
            txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(i).Cells(14).Value
            txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(i).Cells(15).Value

        Next
    End Sub
    Public Sub fetchbydistributer()
        Dim dr As New DataTable
        Dim i As Integer
        dgv.Rows.Clear()
        txttaxamt.Text = 0
        txttotal.Text = 0
        txtpaid.Text = 0
        txtbalamt.Text = 0
        txtProfit.Text = "0.00"
        ' Uses the same cell mapping and totals as fetchbyall, with the trimmed combo text as the
        ' distributer filter.
        dr = sp.fetchbydistributer(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, cboDistributer.Text.Trim)
        For n As Integer = 0 To dr.Rows.Count - 1
            i = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(i).Cells(2).Value = dr.Rows(i)(0)
            dgv.Rows(i).Cells(3).Value = dr.Rows(i)(1)
            dgv.Rows(i).Cells(4).Value = dr.Rows(i)(2)
            dgv.Rows(i).Cells(5).Value = dr.Rows(i)(3)
            dgv.Rows(i).Cells(6).Value = dr.Rows(i)(4)
            dgv.Rows(i).Cells(7).Value = dr.Rows(i)(5)
            dgv.Rows(i).Cells(8).Value = dr.Rows(i)(6)
            dgv.Rows(i).Cells(9).Value = dr.Rows(i)(7)
            dgv.Rows(i).Cells(10).Value = dr.Rows(i)(8)
            dgv.Rows(i).Cells(11).Value = dr.Rows(i)(9)
            dgv.Rows(i).Cells(12).Value = dr.Rows(i)(10)
            dgv.Rows(i).Cells(13).Value = dr.Rows(i)(11)
            dgv.Rows(i).Cells(14).Value = dr.Rows(i)(12)
            dgv.Rows(i).Cells(15).Value = dr.Rows(i)(13)
            dgv.Rows(i).Cells(16).Value = dr.Rows(i)(14)
            dgv.Rows(i).Cells(17).Value = dr.Rows(i)(15)
            dgv.Rows(i).Cells("colcess").Value = dr.Rows(i)("CESS")
            If dgv.Rows(i).Cells(9).Value = "Cash" Then
                dgv.Rows(i).Cells(11).Value = "Nill"
            End If
            txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(i).Cells(13).Value
            txttotal.Text = Val(txttotal.Text) + dgv.Rows(i).Cells(7).Value
            txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(i).Cells(14).Value
            txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(i).Cells(15).Value
        Next

    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If dgv.Columns(e.ColumnIndex).Name = "colSelect" Then
            ' An empty or unset colSelect value is ignored, since Nothing compares equal to "" in
            ' VB.
            If dgv.CurrentRow.Cells("colSelect").Value = "" Then
                Exit Sub
            End If
            Try
                loaddetails()

            Catch ex As SqlException
                Me.Close()
                login.Show()
            End Try
        End If

    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try
            ' Any date change reruns the search, and the SqlException that btnSearch_Click
            ' rethrows for non-button senders is handled here.
            btnSearch_Click(sender, e)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Try
            btnSearch_Click(sender, e)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    Public Sub loaddetails()
        Dim dr As New DataTable
        Dim i As Integer
        Dim profit As Double
        Dim p As Double
        dgv1.Rows.Clear()
        ' The bill is identified by cell 2 of the current row, which the fetch methods fill from
        ' the first result column.
        dr = sp.fetchdetails(dgv.CurrentRow.Cells(2).Value)
        For n As Integer = 0 To dr.Rows.Count - 1
            i = dgv1.NewRowIndex
            dgv1.Rows.Add()
            ' Detail columns are placed out of order: result columns 0, 5, 6, 1, 2, 7, 3 and 4
            ' fill cells 0 to 7 in that order.
            dgv1.Rows(i).Cells(0).Value = dr.Rows(i)(0)
            dgv1.Rows(i).Cells(3).Value = dr.Rows(i)(1)
            dgv1.Rows(i).Cells(4).Value = dr.Rows(i)(2)
            dgv1.Rows(i).Cells(5).Value = dr.Rows(i)(7)
            dgv1.Rows(i).Cells(6).Value = dr.Rows(i)(3)
            dgv1.Rows(i).Cells(7).Value = dr.Rows(i)(4)
            dgv1.Rows(i).Cells(1).Value = dr.Rows(i)(5)
            dgv1.Rows(i).Cells(2).Value = dr.Rows(i)(6)
            ' The lookup reads the category, subcategory, item name and barcode cells filled
            ' above, so those assignments must come first.
            dgv1.Rows(i).Cells(8).Value = pp.fetchPurcahsePrice(dgv1.Rows(i).Cells("colCategory").Value, dgv1.Rows(i).Cells("colSubcategory").Value, dgv1.Rows(i).Cells("colitemname").Value, dgv1.Rows(i).Cells("colBcode").Value)
            ' p sums the cell 7 amounts and profit sums the purchase prices, and the shown figure
            ' is their difference. For example, amounts of 500 and 300 against prices of 350 and
            ' 200 give "250.00". Val turns an empty cell into 0.
            p = p + Val(dgv1.Rows(i).Cells(7).Value)
            profit = profit + Val(dgv1.Rows(i).Cells(8).Value)
        Next
        txtProfit.Text = "0.00"
        txtProfit.Text = Format(p - profit, "0.00")
    End Sub

    Private Sub cboDistributer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDistributer.SelectedIndexChanged
        Try
            ' Changing the distributer reruns the search, and a rethrown SqlException closes the
            ' form here.
            btnSearch_Click(sender, e)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

End Class
