' Builds a one-row register summary for a chosen date range and prints it. On load, the dealer
' name, licence number and licence date come from the first row of the company table. Search fills
' the grid row. Print needs that row: it empties dealerreg_print1, inserts the row's values along
' with the form's text fields, and, when the insert succeeds, reads the table back into a Crystal
' report and prints it. The print table passes the data from the grid to the report and holds one
' row at a time.
Imports System.Data.SqlClient
Public Class manufacturer_Register
    Dim con As New connectionclass
    Dim dr As New dealerregister

    Public Sub New()
        InitializeComponent()
        ' The search handler is attached here because btnsearch_Click has no Handles clause.
        ' Adding one as well would run the search twice per click.
        AddHandler btnsearch.Click, AddressOf btnsearch_Click
    End Sub

    Private Sub manufacturer_Register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dt As New DataTable
            dt = dr.fetchcompany()
            ' Columns 0 and 1 are joined with a comma to make the dealer text, column 4 is the
            ' licence number and column 3 the licence date. If the table is empty, Rows(0) throws,
            ' the catch ignores it, and the fields stay blank.
            txtdealer.Text = dt.Rows(0)(0) & "," & dt.Rows(0)(1)
            txtlicenceno.Text = dt.Rows(0)(4)
            dtp1.Value = dt.Rows(0)(3)
            txtmeasure.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Maps 1 to 12 to three-letter month abbreviations, so 3 gives "Mar". It builds the period
    ''' label in the search.
    ''' </summary>
    Function getMonthName(ByVal no As Integer) As String
        Dim monthin As String
        If no = 1 Then : monthin = "Jan"
        ElseIf no = 2 Then : monthin = "Feb"
        ElseIf no = 3 Then : monthin = "Mar"
        ElseIf no = 4 Then : monthin = "Apr"
        ElseIf no = 5 Then : monthin = "May"
        ElseIf no = 6 Then : monthin = "Jun"
        ElseIf no = 7 Then : monthin = "Jul"
        ElseIf no = 8 Then : monthin = "Aug"
        ElseIf no = 9 Then : monthin = "Sep"
        ElseIf no = 10 Then : monthin = "Oct"
        ElseIf no = 11 Then : monthin = "Nov"
        ElseIf no = 12 Then : monthin = "Dec"
        End If
        Return monthin
    End Function

    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        ' Only a search sets the period label, so this checks that a search has been run. In VB a
        ' Nothing cell compares equal to "", so a blank row also shows the message.
        If dgv.Rows(0).Cells("colmonth").Value = "" Then
            MsgBox("Please select Three month period")
        Else
            ' The table is truncated first because the report reads the whole table, so it must
            ' hold only this period's row.
            Dim cmd As New SqlCommand("truncate table dealerreg_print1", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            cmd.ExecuteNonQuery()
            con.sqlcon.Close()
            Dim cmd1 As New SqlCommand("INSERT INTO dealerreg_print1 (slno, name, measure, licenceno, licencedate, licence_validity, revokinglicence, category, p_month, unsold_stock, state_pur, out_pur, tot, no_of_items_state,  dispatch_state, no_of_items_out, dispatch_out, statename, totalsold, balance, remarks) " _
            & "VALUES(@slno, @name, @measure, @licenceno, @licencedate, @licence_validity, @revokinglicence, @category, @p_month, @unsold_stock, @state_pur, @out_pur, @tot, @no_of_items_state,  @dispatch_state, @no_of_items_out, @dispatch_out, @statename, @totalsold, @balance, @remarks)", con.sqlcon)
            cmd1.Parameters.Add("@slno", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("colslno").Value
            cmd1.Parameters.Add("@name", SqlDbType.VarChar, 1000).Value = txtdealer.Text.Trim
            cmd1.Parameters.Add("@measure", SqlDbType.VarChar, 500).Value = txtmeasure.Text.Trim
            cmd1.Parameters.Add("@licenceno", SqlDbType.VarChar, 500).Value = txtlicenceno.Text.Trim
            cmd1.Parameters.Add("@licencedate", SqlDbType.DateTime, 50).Value = dtp1.Value.ToShortDateString
            cmd1.Parameters.Add("@licence_validity", SqlDbType.VarChar, 500).Value = dtp2.Value.ToShortDateString
            cmd1.Parameters.Add("@revokinglicence", SqlDbType.VarChar, 500).Value = txtparti.Text.Trim
            cmd1.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = ""
            cmd1.Parameters.Add("@p_month", SqlDbType.VarChar, 500).Value = dgv.Rows(0).Cells("colmonth").Value
            cmd1.Parameters.Add("@unsold_stock", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("colu_stock").Value
            cmd1.Parameters.Add("@state_pur", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("cols_stock").Value
            cmd1.Parameters.Add("@out_pur", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("colo_stock").Value
            cmd1.Parameters.Add("@tot", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("coltot").Value
            cmd1.Parameters.Add("@no_of_items_state", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("colsoldstock").Value
            cmd1.Parameters.Add("@dispatch_state", SqlDbType.VarChar, 5550).Value = dgv.Rows(0).Cells("coldis_state").Value
            cmd1.Parameters.Add("@no_of_items_out", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("colsoldout").Value
            cmd1.Parameters.Add("@dispatch_out", SqlDbType.VarChar, 5550).Value = dgv.Rows(0).Cells("coloutside_dis").Value
            cmd1.Parameters.Add("@statename", SqlDbType.VarChar, 500).Value = dgv.Rows(0).Cells("colstate").Value
            cmd1.Parameters.Add("@totalsold", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("coltotalsold").Value
            cmd1.Parameters.Add("@balance", SqlDbType.BigInt, 50).Value = dgv.Rows(0).Cells("colbal").Value
            cmd1.Parameters.Add("@remarks", SqlDbType.VarChar, 500).Value = ""
            ' The connection was closed after the truncate, so it is reopened before the insert.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim rowsaffected As Integer = 0
            rowsaffected = cmd1.ExecuteNonQuery()
            con.sqlcon.Close()
            ' The report prints only once the row is stored. A failing insert raises an exception
            ' instead of returning 0.
            If rowsaffected > 0 Then
                dealerprint()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the grid's one row with the register figures for dtpfrom..dtpto: opening unsold
    ''' manufactured stock, quantity manufactured, sales within the state with their dispatch
    ''' vouchers, total sold and balance. The outside-state columns are hidden and stay 0 / empty.
    ''' </summary>
    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim fdate As Date = dtpfrom.Value.Date
            Dim tdate As Date = dtpto.Value.Date
            Dim unsold As Double = dr.fetchstock_manufacturer(fdate)
            Dim made As Double = dr.fetchtotal_manufactured(fdate, tdate)
            Dim soldstate As Double = dr.fetchtotalsale_local1(fdate, tdate)
            Dim dtlocal As DataTable = dr.fetchtotalsale_local_dispatch(fdate, tdate)
            Dim dislocal As New List(Of String)
            ' Each dispatch entry joins columns 0 and 1 with a space. The entries are joined with
            ' ", " when placed in the grid.
            For i = 0 To dtlocal.Rows.Count - 1
                dislocal.Add(dtlocal.Rows(i)(0) & " " & dtlocal.Rows(i)(1))
            Next
            ' The total is the opening figure plus the period's quantity. With unsold 40 and made
            ' 60, tot is 100; if soldstate is 70, the balance becomes 30.
            Dim tot As Double = unsold + made
            ' Clearing and then adding one row leaves exactly one row, the only row that printing
            ' reads.
            dgv.Rows.Clear()
            dgv.Rows.Add()
            dgv.Rows(0).Cells("colslno").Value = 1
            ' Only months and years go into the label, so from-date and to-date days in months 1
            ' and 3 of the same year give "Jan Y - Mar Y".
            dgv.Rows(0).Cells("colmonth").Value = getMonthName(fdate.Month) & " " & fdate.Year & " - " & getMonthName(tdate.Month) & " " & tdate.Year
            dgv.Rows(0).Cells("colu_stock").Value = unsold
            dgv.Rows(0).Cells("cols_stock").Value = made
            dgv.Rows(0).Cells("colo_stock").Value = 0
            dgv.Rows(0).Cells("coltot").Value = tot
            dgv.Rows(0).Cells("colsoldstock").Value = soldstate
            dgv.Rows(0).Cells("coldis_state").Value = String.Join(", ", dislocal)
            dgv.Rows(0).Cells("colsoldout").Value = 0
            dgv.Rows(0).Cells("coloutside_dis").Value = ""
            dgv.Rows(0).Cells("colstate").Value = ""
            ' Total sold equals the in-state figure, since the outside-state quantity is fixed at
            ' 0.
            dgv.Rows(0).Cells("coltotalsold").Value = soldstate
            dgv.Rows(0).Cells("colbal").Value = tot - soldstate
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Reads every row of dealerreg_print1 and binds them to the first table of a new
    ''' manufacturer_print report.
    ''' </summary>
    Sub dealerprint()
        Dim dt As New DataTable
        Dim ds As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Dim da As New SqlClient.SqlDataAdapter
        Dim sql As String = "select * from dealerreg_print1"
        da = New SqlDataAdapter(sql, con.sqlcon)
        dt = New DataTable
        ' Fill opens a closed connection itself and closes it afterwards, so no explicit Open is
        ' needed here.
        da.Fill(dt)
        ds = New manufacturer_print
        ds.Database.Tables(0).SetDataSource(dt)
        ' The arguments ask for one copy, not collated, covering page 1 only.
        ds.PrintToPrinter(1, False, 1, 1)
    End Sub
End Class
