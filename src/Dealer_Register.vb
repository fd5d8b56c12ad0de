' Windows form that builds one row of a dealer register for a chosen date range and prints it
' through a Crystal report. On load, the dealer name, licence number and licence date are filled
' from the first row of company data. The search button then computes stock, purchase and sale
' figures for the range into a single grid row. Printing needs that row: it empties the
' dealerreg_print1 table, inserts the row together with the header text boxes, and passes the
' whole table to the report only after a successful insert. Enter and Escape move focus forward
' and back through the inputs.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class Dealer_Register
    ''' <summary>
    ''' Connection wrapper whose sqlcon the print handler opens only when it is closed and closes
    ''' straight after each command it executes.
    ''' </summary>
    Dim con As New connectionclass
    Dim dr As New dealerregister

    Public Sub New()
        InitializeComponent()
        ' btnsearch_Click has no Handles clause, so this line is its only wiring to the button's
        ' Click event.
        AddHandler btnsearch.Click, AddressOf btnsearch_Click
    End Sub

    Private Sub Dealer_Register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dt As New DataTable
            dt = dr.fetchcompany()
            ' Columns 0 and 1 of row 0 are joined with a comma into the dealer text, and columns 2
            ' and 3 give the licence number and date. An empty table or a value that cannot be
            ' converted throws and lands in the Catch.
            txtdealer.Text = dt.Rows(0).Item(0) & "," & dt.Rows(0).Item(1)
            txtlicenceno.Text = dt.Rows(0).Item(2)
            dtp1.Value = dt.Rows(0).Item(3)
            txtmeasure.Focus()
        Catch ex As Exception
            ' Any failure while loading closes the form and returns to the login form instead of
            ' showing partly filled fields.
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Maps a month number to its three-letter English abbreviation for the period label. For a
    ''' value outside 1 to 12 no branch assigns a result, so the function returns Nothing.
    ''' </summary>
    Function getMonthName(ByVal no As Integer) As String
        If no = 1 Then
            getMonthName = "Jan"
        ElseIf no = 2 Then
            getMonthName = "Feb"
        ElseIf no = 3 Then
            getMonthName = "Mar"
        ElseIf no = 4 Then
            getMonthName = "Apr"
        ElseIf no = 5 Then
            getMonthName = "May"
        ElseIf no = 6 Then
            getMonthName = "Jun"
        ElseIf no = 7 Then
            getMonthName = "Jul"
        ElseIf no = 8 Then
            getMonthName = "Aug"
        ElseIf no = 9 Then
            getMonthName = "Sep"
        ElseIf no = 10 Then
            getMonthName = "Oct"
        ElseIf no = 11 Then
            getMonthName = "Nov"
        ElseIf no = 12 Then
            getMonthName = "Dec"
        End If
    End Function
    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        ' The month label in row 0 is written by btnsearch_Click, so an empty label stops printing
        ' until a period has been computed.
        If dgv.Rows(0).Cells("colmonth").Value = "" Then
            MsgBox("Please select Three month period")
        Else
            ' Truncating first leaves the staging table holding only the row inserted below,
            ' because dealerprint reads and prints every row of it.
            Dim delete As New SqlCommand("truncate table dealerreg_print1", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            delete.ExecuteNonQuery()
            con.sqlcon.Close()


            ' Header values come from the text boxes and date pickers. The figures come from grid
            ' row 0, using the column names btnsearch_Click fills. The size argument has no effect
            ' on the BigInt and DateTime parameters.
            Dim da As New SqlCommand("INSERT INTO dealerreg_print1 (slno, name, measure, licenceno, licencedate, licence_validity, revokinglicence, category, p_month, unsold_stock, state_pur, out_pur, tot, no_of_items_state,  dispatch_state, no_of_items_out, dispatch_out, statename, totalsold, balance, remarks) VALUES(@slno, @name, @measure, @licenceno, @licencedate, @licence_validity, @revokinglicence, @category, @p_month, @unsold_stock, @state_pur, @out_pur, @tot, @no_of_items_state,  @dispatch_state, @no_of_items_out, @dispatch_out, @statename, @totalsold, @balance, @remarks)", con.sqlcon)
            da.Parameters.Add("@slno", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("colslno").Value
            da.Parameters.Add("@name", SqlDbType.VarChar, 1000).Value = txtdealer.Text.Trim
            da.Parameters.Add("@measure", SqlDbType.VarChar, 500).Value = txtmeasure.Text.Trim
            da.Parameters.Add("@licenceno", SqlDbType.VarChar, 500).Value = txtlicenceno.Text.Trim
            da.Parameters.Add("@licencedate", SqlDbType.DateTime, 50).Value = dtp1.Value.ToShortDateString
            da.Parameters.Add("@licence_validity", SqlDbType.VarChar, 500).Value = dtp2.Value.ToShortDateString
            da.Parameters.Add("@revokinglicence", SqlDbType.VarChar, 500).Value = txtparti.Text.Trim
            da.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = txtcategory.Text.Trim
            da.Parameters.Add("@p_month", SqlDbType.VarChar, 500).Value = dgv.Rows(0).Cells("colmonth").Value
            da.Parameters.Add("@unsold_stock", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("colu_stock").Value
            da.Parameters.Add("@state_pur", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("cols_stock").Value
            da.Parameters.Add("@out_pur", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("colo_stock").Value
            da.Parameters.Add("@tot", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("coltot").Value
            da.Parameters.Add("@no_of_items_state", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("colsoldstock").Value
            da.Parameters.Add("@dispatch_state", SqlDbType.VarChar, 5550).Value = dgv.Rows(0).Cells("coldis_state").Value
            da.Parameters.Add("@no_of_items_out", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("colsoldout").Value
            da.Parameters.Add("@dispatch_out", SqlDbType.VarChar, 5550).Value = dgv.Rows(0).Cells("coloutside_dis").Value
            da.Parameters.Add("@statename", SqlDbType.VarChar, 500).Value = dgv.Rows(0).Cells("colstate").Value
            da.Parameters.Add("@totalsold", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("coltotalsold").Value
            da.Parameters.Add("@balance", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("colbal").Value
            da.Parameters.Add("@remarks", SqlDbType.VarChar, 500).Value = dgv.Rows(0).Cells("colremark").Value
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            ' The affected-row count gates printing, so the report runs only when the insert
            ' actually stored a row.
            Dim i As Integer = da.ExecuteNonQuery
            con.sqlcon.Close()
            If i > 0 Then
                dealerprint()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the whole dealerreg_print1 table, binds it to the first table of the Dealer_reg_print
    ''' report, and prints one copy of page 1 only.
    ''' </summary>
    Sub dealerprint()

        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim dsql As String
        Dim cr As ReportDocument
        da = New SqlDataAdapter
        dsql = "select * from dealerreg_print1"
        da = New SqlDataAdapter(dsql, con.sqlcon)
        dt = New DataTable
        ' Fill opens and closes a closed connection by itself, which is why no explicit Open
        ' precedes it.
        da.Fill(dt)
        cr = New Dealer_reg_print
        ' The Finally block closes and disposes the report even when binding or printing throws.
        Try
            cr.Database.Tables(0).SetDataSource(dt)
            cr.PrintToPrinter(1, False, 1, 1)
        Finally
            cr.Close()
            cr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the grid's one row with the register figures for dtpfrom..dtpto: opening unsold stock,
    ''' purchases within and from outside the state, sales within and outside the state with their
    ''' dispatch vouchers, total sold and balance.
    ''' </summary>
    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' .Date drops the time of day from both pickers, so the range runs from the start of
            ' fdate to the start of tdate.
            Dim fdate As Date = dtpfrom.Value.Date
            Dim tdate As Date = dtpto.Value.Date
            ' Unsold stock is taken as at the start date, while the purchase and sale sums and the
            ' dispatch tables cover the range from fdate to tdate.
            Dim unsold As Double = dr.fetchstock(fdate)
            Dim statepur As Double = dr.fetchtotalpurchase_local(fdate, tdate)
            Dim outpur As Double = dr.fetchtotalpurchase_other(fdate, tdate)
            Dim soldstate As Double = dr.fetchtotalsale_local(fdate, tdate)
            Dim soldout As Double = dr.fetchtotalsale_other(fdate, tdate)
            Dim dtlocal As DataTable = dr.fetchtotalsale_local_dispatch(fdate, tdate)
            Dim dtother As DataTable = dr.fetchtotalsale_other_dispatch(fdate, tdate)
            Dim dislocal As New List(Of String)
            ' The first two columns of each dispatch row are joined with a space into one entry,
            ' and the entries are later comma-separated in the grid.
            For i = 0 To dtlocal.Rows.Count - 1
                dislocal.Add(dtlocal.Rows(i)(0) & " " & dtlocal.Rows(i)(1))
            Next
            Dim disother As New List(Of String)
            Dim states As New List(Of String)
            For i = 0 To dtother.Rows.Count - 1
                disother.Add(dtother.Rows(i)(0) & " " & dtother.Rows(i)(1))
                ' State names from the out-of-state rows are kept once each, in first-seen order.
                ' Appending an empty string turns the cell into text before the comparison.
                If Not states.Contains(dtother.Rows(i)(2) & "") Then states.Add(dtother.Rows(i)(2) & "")
            Next
            ' Total available is opening stock plus both purchase sums. For example, 10 unsold, 20
            ' bought in-state and 5 bought outside give 35.
            Dim tot As Double = unsold + statepur + outpur
            ' Clearing and then adding one row keeps the grid at exactly one row, which the print
            ' handler reads as row 0.
            dgv.Rows.Clear()
            dgv.Rows.Add()
            dgv.Rows(0).Cells("colslno").Value = 1
            ' The label spans the start and end months. For example, months 1 and 3 of the same
            ' year give "Jan <year> - Mar <year>".
            dgv.Rows(0).Cells("colmonth").Value = getMonthName(fdate.Month) & " " & fdate.Year & " - " & getMonthName(tdate.Month) & " " & tdate.Year
            dgv.Rows(0).Cells("colu_stock").Value = unsold
            dgv.Rows(0).Cells("cols_stock").Value = statepur
            dgv.Rows(0).Cells("colo_stock").Value = outpur
            dgv.Rows(0).Cells("coltot").Value = tot
            dgv.Rows(0).Cells("colsoldstock").Value = soldstate
            dgv.Rows(0).Cells("coldis_state").Value = String.Join(", ", dislocal)
            dgv.Rows(0).Cells("colsoldout").Value = soldout
            dgv.Rows(0).Cells("coloutside_dis").Value = String.Join(", ", disother)
            dgv.Rows(0).Cells("colstate").Value = String.Join(", ", states)
            dgv.Rows(0).Cells("coltotalsold").Value = soldstate + soldout
            ' Balance is the total minus everything sold. Continuing the example, 12 sold in-state
            ' and 8 outside give a total sold of 20 and a balance of 15.
            dgv.Rows(0).Cells("colbal").Value = tot - (soldstate + soldout)
            ' Remarks are copied when the search runs, so later edits to txtRemarks reach the
            ' printout only after another search.
            dgv.Rows(0).Cells("colremark").Value = txtRemarks.Text.Trim
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dtpfrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpfrom.ValueChanged
    End Sub

    Private Sub dtpto_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpto.ValueChanged
    End Sub

    ''' <summary>
    ''' The KeyDown handlers form a focus chain through dealer, measure, licence number, txtparti,
    ''' category, remarks, from date, to date, search and print. Enter moves to the next input and
    ''' Escape moves back one step.
    ''' </summary>
    Private Sub txtdealer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtdealer.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtmeasure.Focus()
        ElseIf e.KeyCode = Keys.Escape Then

        End If
    End Sub

    Private Sub txtmeasure_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmeasure.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtlicenceno.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtdealer.Focus()
        End If
    End Sub

    Private Sub txtlicenceno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtlicenceno.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtparti.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtmeasure.Focus()
        End If
    End Sub

    Private Sub txtparti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtparti.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcategory.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtlicenceno.Focus()
        End If
    End Sub

    Private Sub txtcategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRemarks.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtparti.Focus()
        End If
    End Sub

    Private Sub txtRemarks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRemarks.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpfrom.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtcategory.Focus()
        End If
    End Sub

    Private Sub dtpfrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpfrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpto.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtRemarks.Focus()

        End If
    End Sub

    Private Sub dtpto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpto.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnsearch.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            dtpfrom.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Enter on the search button only moves focus to print. The search itself runs from the Click
    ''' handler wired in the constructor.
    ''' </summary>
    Private Sub btnsearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnsearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnprint.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            dtpto.Focus()
        End If
    End Sub

End Class
