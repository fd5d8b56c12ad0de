' Lists cheques marked as passed for one kind of transaction over a chosen date range within the
' current financial year. On load, the financial year text is filled from Finantialclass. After
' that, changing the mode combo or either date picker reruns the dispatch in
' cbomode_SelectedIndexChanged, which picks one loader. Each loader calls a query function that
' fills a DataTable from rows with status=0 and chequestatus=1, then copies seven columns by
' position into dgv. All queries share the connection held in con.dupcon, which each opens when
' closed and closes after its fill.
Imports System.Data.SqlClient
Public Class bankpassedcheque
    ''' <summary>
    ''' Shared by every query function below; each leaves con.dupcon closed once its Fill returns
    ''' normally.
    ''' </summary>
    Dim con As New connectionclass
    Dim fc As New Finantialclass
    Private Sub bankpassedcheque_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtym As New DataTable
        dtym = fc.fetch_fina_year
        Try
            ' The year shows as the first two columns of the first row joined by a slash, so
            ' values A and B give "A/B". This exact text is later sent as @fina_year, so it must
            ' match the fina_year stored in the queried tables.
            txtfyear.Text = dtym.Rows(0).Item(0) & "/" & dtym.Rows(0).Item(1)
        Catch ex As System.IndexOutOfRangeException
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Reads the payment table, shown under the "Receipt" mode, and also requires cashstate=0 and
    ''' checkstate=1. The dates arrive as short date strings and are converted to DateTime when the
    ''' parameters are sent, so they must parse in the current culture. With no time part, BETWEEN
    ''' runs from midnight of fdate to midnight of tdate, both inclusive.
    ''' </summary>
    Function loadgridforpayment(ByVal fdate As String, ByVal tdate As String, ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select chno,chdate,tobank,place,accno,stationname,camt from payment where status=0 and fina_year=@fina_year and chdate between @fdate and @tdate  and chequestatus=1 and cashstate=0 and checkstate=1", con.dupcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        ' Because the connection is opened here, Fill does not close it itself, which is why Close
        ' follows the fill.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Sub loadpassedpaymentcheque()
        Dim dt As New DataTable
        dt.Rows.Clear()
        ' The pickers' dates and the trimmed year text are read on every call, so the grid
        ' reflects the controls' current values.
        dt = loadgridforpayment(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, txtfyear.Text.Trim)
        ' Clearing first makes a mode or date change replace the grid's rows instead of appending
        ' to them.
        dgv.Rows.Clear()
        Dim r As Integer
        For i As Integer = 0 To dt.Rows.Count - 1
            ' NewRowIndex is read before Add so that r names the index the added row takes, and
            ' the cells below are set on that row.
            r = dgv.NewRowIndex
            dgv.Rows.Add()
            ' Columns are copied by position. The SELECT list must therefore keep this order:
            ' cheque number, date, bank, branch or place, account number, the text shown as
            ' dealer, then amount.
            dgv.Rows(r).Cells("colcno").Value = dt.Rows(i).Item(0)
            dgv.Rows(r).Cells("coldate").Value = dt.Rows(i).Item(1)
            dgv.Rows(r).Cells("colbank").Value = dt.Rows(i).Item(2)
            dgv.Rows(r).Cells("colbranch").Value = dt.Rows(i).Item(3)
            dgv.Rows(r).Cells("colaccno").Value = dt.Rows(i).Item(4)
            dgv.Rows(r).Cells("coldealer").Value = dt.Rows(i).Item(5)
            dgv.Rows(r).Cells("colamt").Value = dt.Rows(i).Item(6)
        Next
    End Sub
    ''' <summary>
    ''' Reads the withdraw table for the "Payment" mode. Unlike the payment query, it has no
    ''' cashstate filter. The purpose column fills the grid's dealer column.
    ''' </summary>
    Function loadgridwithdraw(ByVal fdate As String, ByVal tdate As String, ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select chno,chdate,bname,place,accno,purpose,chamt from withdraw where status=0 and fina_year=@fina_year and (chdate between @fdate and @tdate)  and chequestatus=1  and checkstate=1", con.dupcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Sub loadpassedwithdrawcheque()
        Dim dt As New DataTable
        dt.Rows.Clear()
        dt = loadgridwithdraw(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, txtfyear.Text.Trim)
        dgv.Rows.Clear()
        Dim r As Integer
        For i As Integer = 0 To dt.Rows.Count - 1
            r = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(r).Cells("colcno").Value = dt.Rows(i).Item(0)
            dgv.Rows(r).Cells("coldate").Value = dt.Rows(i).Item(1)
            dgv.Rows(r).Cells("colbank").Value = dt.Rows(i).Item(2)
            dgv.Rows(r).Cells("colbranch").Value = dt.Rows(i).Item(3)
            dgv.Rows(r).Cells("colaccno").Value = dt.Rows(i).Item(4)
            dgv.Rows(r).Cells("coldealer").Value = dt.Rows(i).Item(5)
            dgv.Rows(r).Cells("colamt").Value = dt.Rows(i).Item(6)
        Next
    End Sub
   
    ''' <summary>
    ''' "Receipt" reads payment and "Payment" reads withdraw. "Sales" and "Purchase" share
    ''' bank_detailsnew split by type, and "Income" and "Expense" add an id prefix test. Matching is
    ''' on exact text, so any other text leaves the grid as it was.
    ''' </summary>
    Private Sub cbomode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbomode.SelectedIndexChanged
        If cbomode.Text = "Receipt" Then
            loadpassedpaymentcheque()
        ElseIf cbomode.Text = "Payment" Then
            loadpassedwithdrawcheque()
        ElseIf cbomode.Text = "Sales" Then
            loadpassedsalescheque()
        ElseIf cbomode.Text = "Purchase" Then
            loadpassedpurchasecheque()
        ElseIf cbomode.Text = "Income" Then
            LoadIncomeCheque()
        ElseIf cbomode.Text = "Expense" Then
            LoadExpCheque()

        End If
    End Sub
    Sub loadpassedsalescheque()
        Dim dt As New DataTable
        dt.Rows.Clear()
        ' Type 0 selects the sales rows of bank_detailsnew; the purchase loader passes 1 to the
        ' same function.
        dt = loadgriddup_sale(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, 0, txtfyear.Text.Trim)

        dgv.Rows.Clear()
        Dim r As Integer
        For i As Integer = 0 To dt.Rows.Count - 1
            r = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(r).Cells("colcno").Value = dt.Rows(i).Item(0)
            dgv.Rows(r).Cells("coldate").Value = dt.Rows(i).Item(1)
            dgv.Rows(r).Cells("colbank").Value = dt.Rows(i).Item(2)
            dgv.Rows(r).Cells("colbranch").Value = dt.Rows(i).Item(3)
            dgv.Rows(r).Cells("colaccno").Value = dt.Rows(i).Item(4)
            dgv.Rows(r).Cells("coldealer").Value = dt.Rows(i).Item(5)
            dgv.Rows(r).Cells("colamt").Value = dt.Rows(i).Item(6)
        Next
    End Sub
    Sub LoadIncomeCheque()
        Dim dt As New DataTable
        dt.Rows.Clear()
        ' Income rows are type 0 with an id beginning 'or'.
        dt = loadgrid_Income(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, 0, txtfyear.Text.Trim)

        dgv.Rows.Clear()
        Dim r As Integer
        For i As Integer = 0 To dt.Rows.Count - 1
            r = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(r).Cells("colcno").Value = dt.Rows(i).Item(0)
            dgv.Rows(r).Cells("coldate").Value = dt.Rows(i).Item(1)
            dgv.Rows(r).Cells("colbank").Value = dt.Rows(i).Item(2)
            dgv.Rows(r).Cells("colbranch").Value = dt.Rows(i).Item(3)
            dgv.Rows(r).Cells("colaccno").Value = dt.Rows(i).Item(4)
            dgv.Rows(r).Cells("coldealer").Value = dt.Rows(i).Item(5)
            dgv.Rows(r).Cells("colamt").Value = dt.Rows(i).Item(6)
        Next
    End Sub
    Sub LoadExpCheque()
        Dim dt As New DataTable
        dt.Rows.Clear()
        ' The 0 passed here does not reach the query, because loadgrid_Expense binds @type to 1
        ' itself.
        dt = loadgrid_Expense(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, 0, txtfyear.Text.Trim)

        dgv.Rows.Clear()
        Dim r As Integer
        For i As Integer = 0 To dt.Rows.Count - 1
            r = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(r).Cells("colcno").Value = dt.Rows(i).Item(0)
            dgv.Rows(r).Cells("coldate").Value = dt.Rows(i).Item(1)
            dgv.Rows(r).Cells("colbank").Value = dt.Rows(i).Item(2)
            dgv.Rows(r).Cells("colbranch").Value = dt.Rows(i).Item(3)
            dgv.Rows(r).Cells("colaccno").Value = dt.Rows(i).Item(4)
            dgv.Rows(r).Cells("coldealer").Value = dt.Rows(i).Item(5)
            dgv.Rows(r).Cells("colamt").Value = dt.Rows(i).Item(6)
        Next
    End Sub
    Sub loadpassedpurchasecheque()
        Dim dt As New DataTable
        dt.Rows.Clear()
        ' Passing 1 makes the shared query return the type 1 rows instead of the sales rows.
        dt = loadgriddup_sale(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, 1, txtfyear.Text.Trim)

        dgv.Rows.Clear()
        Dim r As Integer
        For i As Integer = 0 To dt.Rows.Count - 1
            r = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(r).Cells("colcno").Value = dt.Rows(i).Item(0)
            dgv.Rows(r).Cells("coldate").Value = dt.Rows(i).Item(1)
            dgv.Rows(r).Cells("colbank").Value = dt.Rows(i).Item(2)
            dgv.Rows(r).Cells("colbranch").Value = dt.Rows(i).Item(3)
            dgv.Rows(r).Cells("colaccno").Value = dt.Rows(i).Item(4)
            dgv.Rows(r).Cells("coldealer").Value = dt.Rows(i).Item(5)
            dgv.Rows(r).Cells("colamt").Value = dt.Rows(i).Item(6)
        Next
    End Sub
    Function loadgriddup_sale(ByVal fdate As String, ByVal tdate As String, ByVal type As Integer, ByVal fina_year As String) As DataTable
        Dim dt As New DataTable
        ' bankname, branch and purpose fill the grid's bank, branch and dealer columns, keeping
        ' the same seven-column order as the other queries.
        Dim da As New SqlDataAdapter("Select chno,chdate,bankname,branch,accno, purpose,amount from bank_detailsnew where status=0 and fina_year=@fina_year and chdate between @fdate and @tdate and chequestatus=1 and cashstate=0 and type=@type ", con.dupcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        ' @type is a Bit parameter, so 0 and 1 are sent as false and true.
        da.SelectCommand.Parameters.Add("@type", SqlDbType.Bit, 100).Value = type
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fina_year
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Function loadgrid_Income(ByVal fdate As String, ByVal tdate As String, ByVal type As Integer, ByVal fina_year As String) As DataTable
        Dim dt As New DataTable
        ' SQL Server's substring is 1-based, so substring(id,1,2) keeps rows whose id starts with
        ' the two characters 'or'.
        Dim da As New SqlDataAdapter("Select chno,chdate,bankname,branch,accno, purpose,amount from bank_detailsnew where status=0 and fina_year=@fina_year and chdate between @fdate and @tdate and chequestatus=1 and cashstate=0 and type=@type and substring(id,1,2)='or' ", con.dupcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        da.SelectCommand.Parameters.Add("@type", SqlDbType.Bit, 100).Value = type
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fina_year
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Function loadgrid_Expense(ByVal fdate As String, ByVal tdate As String, ByVal type As Integer, ByVal fina_year As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("Select chno,chdate,bankname,branch,accno, purpose,amount from bank_detailsnew where status=0 and fina_year=@fina_year and chdate between @fdate and @tdate and chequestatus=1 and cashstate=0 and type=@type and substring(id,1,2)='op' ", con.dupcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        ' @type is bound to the literal 1 whatever the type argument holds, and it is combined
        ' with ids beginning 'op'.
        da.SelectCommand.Parameters.Add("@type", SqlDbType.Bit, 100).Value = 1
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fina_year
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Reruns the current mode's loader so the grid follows the new start date. The mode handler
    ''' does not read sender or e.
    ''' </summary>
    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged
        cbomode_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Same as the start picker: a new end date reloads the grid for whichever mode is selected.
    ''' </summary>
    Private Sub dtp2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp2.ValueChanged
        cbomode_SelectedIndexChanged(sender, e)
    End Sub
End Class
