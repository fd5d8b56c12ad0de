' Lists cancelled cheques for a chosen financial year and date range, filling one grid from a
' different table depending on the mode picked in cbomode. On load the form puts the financial
' year into txtfyear. After that, changing the mode or either date picker reruns the mode
' dispatch, which calls one of six loaders. Each loader calls a query function that opens the
' connection if it is closed, fills a seven-column DataTable in a fixed column order, and closes
' the connection again. The loader then clears dgv and copies the columns by position into named
' cells, so each query's select list must keep that order.
Imports System.Data.SqlClient
Public Class bankcancelledcheque

    ''' <summary>
    ''' Connection helper whose dupcon is handed to every adapter, then opened and closed around
    ''' each fill.
    ''' </summary>
    Dim con As New connectionclass()
    ''' <summary>
    ''' Supplies the financial-year table that the Load handler reads.
    ''' </summary>
    Dim fc As New Finantialclass()
    Private Sub bankcancelledcheque_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Joins the first two columns of the first row with a slash, so values A and B give "A/B".
        ' The queries later compare this text with fina_year.
        Dim dtfinance As New DataTable
        dtfinance = fc.fetch_fina_year()

        ' If the year table has no rows, Rows(0) throws IndexOutOfRangeException, and the handler
        ' returns with txtfyear left as it was.
        Try
            txtfyear.Text = dtfinance.Rows(0).Item(0) & "/" & dtfinance.Rows(0).Item(1)

        Catch ex As IndexOutOfRangeException
            Return
        End Try

    End Sub
    ''' <summary>
    ''' Reads payment rows with status, chequestatus and cashstate all 0 and checkstate 1, for the
    ''' given year, with chdate inclusively between the two bounds. The dates arrive as short-date
    ''' strings and are bound to DateTime parameters.
    ''' </summary>
    Public Function loadgridforpayment(ByVal fdate As String, ByVal tdate As String, ByVal fyear As String) As DataTable
        Dim adapt As SqlDataAdapter
        Dim dttable As New DataTable
        adapt = New SqlDataAdapter("select chno,chdate,tobank,place,accno,stationname,camt from payment where status=0 and fina_year=@fina_year and chdate between @fdate and @tdate  and chequestatus=0 and cashstate=0 and checkstate=1", con.dupcon())
        adapt.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        adapt.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        adapt.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear

        ' Opens only a closed connection, because opening one that is already open throws. Closing
        ' after the fill leaves it closed for the next query.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adapt.Fill(dttable)
        con.dupcon.Close()
        Return dttable
    End Function
    ''' <summary>
    ''' Fills the grid for the Receipt mode from the payment query.
    ''' </summary>
    Public Sub loadcncelledpaymentcheque()

        Dim dttable As New DataTable
        dttable.Rows.Clear()

        ' The new table and its Rows.Clear above are discarded, because this assignment replaces
        ' them with the query result.
        dttable = loadgridforpayment(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, txtfyear.Text.Trim)
        ' Clearing first makes each refresh replace the grid rather than append to it.
        dgv.Rows.Clear()
        Dim i, j As Integer
        For i = 0 To dttable.Rows.Count - 1
            ' Reading NewRowIndex before Add gives the index the added row takes, while the
            ' placeholder row is shown, since Add inserts ahead of that row.
            j = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(j).Cells("colcno").Value = dttable.Rows(i)(0)
            dgv.Rows(j).Cells("coldate").Value = dttable.Rows(i)(1)
            dgv.Rows(j).Cells("colbank").Value = dttable.Rows(i)(2)
            dgv.Rows(j).Cells("colbranch").Value = dttable.Rows(i)(3)
            dgv.Rows(j).Cells("colaccno").Value = dttable.Rows(i)(4)
            ' Column 5, stationname here and purpose in the other queries, goes into coldealer,
            ' and column 6, the amount, goes into colamt.
            dgv.Rows(j).Cells("coldealer").Value = dttable.Rows(i)(5)
            dgv.Rows(j).Cells("colamt").Value = dttable.Rows(i)(6)
        Next
    End Sub
    ''' <summary>
    ''' Reads withdraw rows with status and chequestatus 0, checkstate 1 and state equal to the text
    ''' 'false', for the given year and inclusive date range. Its columns follow the same order as
    ''' the payment query.
    ''' </summary>
    Public Function loadgridwithdraw(ByVal fdate As String, ByVal tdate As String, ByVal fyear As String) As DataTable
        Dim adapt As SqlDataAdapter
        Dim dttable As New DataTable
        adapt = New SqlDataAdapter("select chno,chdate,bname,place,accno,purpose,chamt from withdraw where status=0 and fina_year=@fina_year and chdate between @fdate and @tdate  and chequestatus=0 and checkstate=1 and state='false'  ", con.dupcon())
        adapt.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        adapt.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        adapt.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adapt.Fill(dttable)
        con.dupcon.Close()
        Return dttable
    End Function
    ''' <summary>
    ''' Fills the grid for the Payment mode from the withdraw query.
    ''' </summary>
    Public Sub loadcancelledwithdrawcheque()
        Dim dttable As New DataTable
        dttable.Rows.Clear()

        dttable = loadgridwithdraw(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, txtfyear.Text.Trim)
        dgv.Rows.Clear()
        Dim i, j As Integer
        For i = 0 To dttable.Rows.Count - 1
            j = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(j).Cells("colcno").Value = dttable.Rows(i)(0)
            dgv.Rows(j).Cells("coldate").Value = dttable.Rows(i)(1)
            dgv.Rows(j).Cells("colbank").Value = dttable.Rows(i)(2)
            dgv.Rows(j).Cells("colbranch").Value = dttable.Rows(i)(3)
            dgv.Rows(j).Cells("colaccno").Value = dttable.Rows(i)(4)
            dgv.Rows(j).Cells("coldealer").Value = dttable.Rows(i)(5)
            dgv.Rows(j).Cells("colamt").Value = dttable.Rows(i)(6)
        Next
    End Sub
    ''' <summary>
    ''' Receipt reads from payment and Payment reads from withdraw. Sales and Purchase read
    ''' bank_detailsnew with type 0 and 1. Income and Expense add a two-character id prefix filter.
    ''' Any other text, including no selection, leaves the grid unchanged.
    ''' </summary>
    Private Sub cbomode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbomode.SelectedIndexChanged
        If cbomode.Text = "Receipt" Then
            loadcncelledpaymentcheque()

        ElseIf cbomode.Text = "Payment" Then
            loadcancelledwithdrawcheque()

        ElseIf cbomode.Text = "Sales" Then
            loadcancelledsalescheque()

        ElseIf cbomode.Text = "Purchase" Then
            loadcancelledpurchsecheque()

        ElseIf cbomode.Text = "Income" Then
            loadcancelledIncome()

        ElseIf cbomode.Text = "Expense" Then
            loadcancelledExpense()
        End If

    End Sub

    ''' <summary>
    ''' Rerunning the dispatch keeps the grid in step with the date range. Until a mode is chosen
    ''' this does nothing.
    ''' </summary>
    Private Sub dtp1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtp1.ValueChanged
        cbomode_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub dtp2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtp2.ValueChanged
        cbomode_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Sales passes type 0 to loadgriddup.
    ''' </summary>
    Public Sub loadcancelledsalescheque()
        Dim dttable As New DataTable
        dttable.Rows.Clear()

        ' The bounds come from the pickers as short-date strings and the year from the trimmed
        ' txtfyear text.
        dttable = loadgriddup(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, 0, txtfyear.Text.Trim)

        dgv.Rows.Clear()
        Dim i, j As Integer
        For i = 0 To dttable.Rows.Count - 1
            j = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(j).Cells("colcno").Value = dttable.Rows(i)(0)
            dgv.Rows(j).Cells("coldate").Value = dttable.Rows(i)(1)
            dgv.Rows(j).Cells("colbank").Value = dttable.Rows(i)(2)
            dgv.Rows(j).Cells("colbranch").Value = dttable.Rows(i)(3)
            dgv.Rows(j).Cells("colaccno").Value = dttable.Rows(i)(4)
            dgv.Rows(j).Cells("coldealer").Value = dttable.Rows(i)(5)
            dgv.Rows(j).Cells("colamt").Value = dttable.Rows(i)(6)
        Next
    End Sub
    ''' <summary>
    ''' Income passes type 0 to loadgrid_Income, which also needs cashstate 0 and an id starting
    ''' with "or".
    ''' </summary>
    Public Sub loadcancelledIncome()
        Dim dttable As New DataTable
        dttable.Rows.Clear()

        dttable = loadgrid_Income(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, 0, txtfyear.Text.Trim)

        dgv.Rows.Clear()
        Dim i, j As Integer
        For i = 0 To dttable.Rows.Count - 1
            j = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(j).Cells("colcno").Value = dttable.Rows(i)(0)
            dgv.Rows(j).Cells("coldate").Value = dttable.Rows(i)(1)
            dgv.Rows(j).Cells("colbank").Value = dttable.Rows(i)(2)
            dgv.Rows(j).Cells("colbranch").Value = dttable.Rows(i)(3)
            dgv.Rows(j).Cells("colaccno").Value = dttable.Rows(i)(4)
            dgv.Rows(j).Cells("coldealer").Value = dttable.Rows(i)(5)
            dgv.Rows(j).Cells("colamt").Value = dttable.Rows(i)(6)
        Next
    End Sub
    ''' <summary>
    ''' Purchase uses the same query as Sales, with type 1.
    ''' </summary>
    Public Sub loadcancelledpurchsecheque()
        Dim dttable As New DataTable
        dttable.Rows.Clear()

        dttable = loadgriddup(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, 1, txtfyear.Text.Trim)

        dgv.Rows.Clear()
        Dim i, j As Integer
        For i = 0 To dttable.Rows.Count - 1
            j = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(j).Cells("colcno").Value = dttable.Rows(i)(0)
            dgv.Rows(j).Cells("coldate").Value = dttable.Rows(i)(1)
            dgv.Rows(j).Cells("colbank").Value = dttable.Rows(i)(2)
            dgv.Rows(j).Cells("colbranch").Value = dttable.Rows(i)(3)
            dgv.Rows(j).Cells("colaccno").Value = dttable.Rows(i)(4)
            dgv.Rows(j).Cells("coldealer").Value = dttable.Rows(i)(5)
            dgv.Rows(j).Cells("colamt").Value = dttable.Rows(i)(6)
        Next
    End Sub
    ''' <summary>
    ''' Expense reads ids starting with "op", always with type 1.
    ''' </summary>
    Public Sub loadcancelledExpense()
        Dim dttable As New DataTable
        dttable.Rows.Clear()

        dttable = loadgrid_Expense(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, 1, txtfyear.Text.Trim)

        dgv.Rows.Clear()
        Dim i, j As Integer
        For i = 0 To dttable.Rows.Count - 1
            j = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(j).Cells("colcno").Value = dttable.Rows(i)(0)
            dgv.Rows(j).Cells("coldate").Value = dttable.Rows(i)(1)
            dgv.Rows(j).Cells("colbank").Value = dttable.Rows(i)(2)
            dgv.Rows(j).Cells("colbranch").Value = dttable.Rows(i)(3)
            dgv.Rows(j).Cells("colaccno").Value = dttable.Rows(i)(4)
            dgv.Rows(j).Cells("coldealer").Value = dttable.Rows(i)(5)
            dgv.Rows(j).Cells("colamt").Value = dttable.Rows(i)(6)
        Next
    End Sub
    ''' <summary>
    ''' Reads cancelled rows (cancelstate 1) from bank_detailsnew for one type, year and inclusive
    ''' date range. The integer type is bound as a Bit, so 0 matches false and 1 matches true.
    ''' </summary>
    Public Function loadgriddup(ByVal fdate As String, ByVal tdate As String, ByVal type As Integer, ByVal fyear As String) As DataTable

        Dim adapt As SqlDataAdapter

        Dim dttable As New DataTable

        ' The select list puts Bankname, branch and purpose in the grid's bank, branch and dealer
        ' positions.
        adapt = New SqlDataAdapter("Select chno,chdate,Bankname,branch,accno,purpose,amount  from bank_detailsnew where cancelstate=1 and chdate between @fdate and @tdate and type=@type and fina_year=@fina_year ", con.dupcon())
        adapt.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        adapt.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        adapt.SelectCommand.Parameters.Add("@type", SqlDbType.Bit, 100).Value = type
        adapt.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        adapt.Fill(dttable)
        con.dupcon.Close()
        Return dttable
    End Function
    Public Function loadgrid_Income(ByVal fdate As String, ByVal tdate As String, ByVal type As Integer, ByVal fina_year As String) As DataTable

        Dim adapt As SqlDataAdapter

        Dim dttable As New DataTable

        ' T-SQL substring is 1-based, so substring(id,1,2) is the first two characters of id. Only
        ' ids beginning "or" with cashstate 0 are kept.
        adapt = New SqlDataAdapter("Select chno,chdate,bankname,branch,accno, purpose,amount from bank_detailsnew where cancelstate=1 and fina_year=@fina_year and chdate between @fdate and @tdate and cashstate=0 and type=@type and substring(id,1,2)='or' ", con.dupcon())
        adapt.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        adapt.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        adapt.SelectCommand.Parameters.Add("@type", SqlDbType.Bit, 100).Value = type
        adapt.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fina_year

        ' Uses the same open-if-closed and close-after pattern as the other queries.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        adapt.Fill(dttable)
        con.dupcon.Close()
        Return dttable
    End Function
    ''' <summary>
    ''' Like the Income query but keeps ids beginning "op" and applies no cashstate filter.
    ''' </summary>
    Public Function loadgrid_Expense(ByVal fdate As String, ByVal tdate As String, ByVal type As Integer, ByVal fina_year As String) As DataTable

        Dim adapt As SqlDataAdapter

        Dim dttable As New DataTable

        adapt = New SqlDataAdapter("Select chno,chdate,bankname,branch,accno, purpose,amount from bank_detailsnew where cancelstate=1 and chdate between @fdate and @tdate and type=@type and fina_year=@fina_year and substring(id,1,2)='op' ", con.dupcon())
        adapt.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        adapt.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        ' The type parameter is bound to the literal 1, so the type argument passed in does not
        ' affect the result.
        adapt.SelectCommand.Parameters.Add("@type", SqlDbType.Bit, 100).Value = 1
        adapt.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fina_year

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        adapt.Fill(dttable)
        con.dupcon.Close()
        Return dttable
    End Function
End Class
