' Builds a trading account for each payment mode over the chosen date range, and can pass it to a
' print form. NewSearch reads each payment mode's per-ledger purchase and sales totals from the
' account tables. It pairs the debit and credit ledgers side by side in the scratch table temp_tbl
' and fills a per-day summary grid. LoadGrid then reads temp_tbl back and lays out one block per
' mode in the main grid, with profit or loss, opening and closing figures and totals, and fills
' the summary text boxes. NewSearch must run before LoadGrid, because LoadGrid only sees what
' NewSearch wrote; printing then empties temp_tbl and refills it from the grids.
Imports System.Data.SqlClient
Public Class TradingAcc
    ''' <summary>
    ''' con supplies the shared connection dupcon, used for all temp_tbl work, and the connection
    ''' string dupconstr from which con1 is built.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' con1 is a second connection on the same connection string, used for the source-table queries
    ''' and the distinct payment mode lists.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    Dim fc As New Finantialclass
    Private Sub TradingAcc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        ' The first cell of the first row of this table is taken as the start of the financial
        ' year.
        dt = fc.fetch_fina_year
        Try
            ' On an empty table Rows(0) throws IndexOutOfRangeException, so the user is told to
            ' set the year, dtFrom keeps its current value and the search below still runs.
            dtFrom.Value = dt.Rows(0).Item(0)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
        ' NewSearch fills temp_tbl and LoadGrid reads it, so this order must be kept.
        Call NewSearch()
        Call LoadGrid()

    End Sub

    Private Sub dtTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTo.ValueChanged
        ' Every change of the end date reruns the full rebuild, which truncates and refills
        ' temp_tbl each time.
        Call btnSearch_Click(sender, e)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' An empty main grid gives nothing to copy into temp_tbl, so the method stops before
        ' truncating and the print form is not opened.
        If dgv.Rows.Count = 0 Then
            MsgBox("No Records To Print", MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            ' GetVal closes dupcon after each read, so it may be closed here, and the direct
            ' ExecuteNonQuery calls below need it open.
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            ' Truncating removes the rows written by NewSearch. From here temp_tbl holds only
            ' print rows, until the next search truncates it again.
            Dim CMdTrunc As New SqlCommand("truncate table temp_tbl ", con.dupcon)
            CMdTrunc.ExecuteNonQuery()


            ' Each main grid row becomes one print row holding both sides, with the period dates,
            ' summary totals and day count repeated on every row.
            For k As Integer = 0 To dgv.Rows.Count - 1
                Dim cmd As New SqlCommand("insert into temp_tbl(debit,drpaymode,drled,dramt,credit,crpaymode,crled,cramt,fromdate,todate,income,expense,profit,loss,netprofit,netloss,noofDays) values (@debit,@drpaymode,@drled,@dramt,@credit,@crpaymode,@crled,@cramt,@fromdate,@todate,@income,@expense,@profit,@loss,@netprofit,@netloss,@noofDays)", con.dupcon)
                cmd.Parameters.Add("@debit", SqlDbType.VarChar, 500).Value = "Debit"
                ' Val of the part text is non-zero only when the text begins with a number, and
                ' such cells are sent as empty. Ledger names and labels such as "Opening :
                ' 7000.00" or "Profit 20.00 %" give 0 and keep their trimmed text.
                cmd.Parameters.Add("@drled", SqlDbType.VarChar, 500).Value = IIf(Val(dgv.Rows(k).Cells("colDrPart").Value) <> 0, "", Trim(dgv.Rows(k).Cells("colDrPart").Value))
                ' Positive amounts are rewritten with two decimals, e.g. 1500 becomes "1500.00".
                ' Zero, negative and text values, such as the dashed and double rule rows, pass
                ' through as trimmed text.
                cmd.Parameters.Add("@dramt", SqlDbType.VarChar, 500).Value = IIf(Val(dgv.Rows(k).Cells("colDr").Value) > 0, Format(Val(dgv.Rows(k).Cells("colDr").Value), "0.00"), Trim(dgv.Rows(k).Cells("colDr").Value))
                If IsDBNull(dgv.Rows(k).Cells("colDrGroup").Value) Then
                    cmd.Parameters.Add("@drpaymode", SqlDbType.VarChar, 500).Value = ""
                Else
                    cmd.Parameters.Add("@drpaymode", SqlDbType.VarChar, 500).Value = Trim(dgv.Rows(k).Cells("colDrGroup").Value)
                End If


                cmd.Parameters.Add("@Credit", SqlDbType.VarChar, 500).Value = "Credit"
                cmd.Parameters.Add("@crled", SqlDbType.VarChar, 500).Value = IIf(Val(dgv.Rows(k).Cells("colCrPart").Value) <> 0, "", Trim(dgv.Rows(k).Cells("colCrPart").Value))
                cmd.Parameters.Add("@cramt", SqlDbType.VarChar, 500).Value = IIf(Val(dgv.Rows(k).Cells("colCr").Value) > 0, Format(Val(dgv.Rows(k).Cells("colCr").Value), "0.00"), Trim(dgv.Rows(k).Cells("colCr").Value))
                If IsDBNull(dgv.Rows(k).Cells("colCrGroup").Value) Then
                    cmd.Parameters.Add("@crpaymode", SqlDbType.VarChar, 500).Value = ""
                Else
                    cmd.Parameters.Add("@crpaymode", SqlDbType.VarChar, 500).Value = Trim(dgv.Rows(k).Cells("colCrGroup").Value)
                End If

                ' The DateTime parameters are set from short date strings, so the time of day on
                ' the pickers is dropped.
                cmd.Parameters.Add("@Fromdate", SqlDbType.DateTime, 500).Value = dtFrom.Value.ToShortDateString()
                cmd.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = dtTo.Value.ToShortDateString()
                cmd.Parameters.Add("@income", SqlDbType.Float).Value = Val(txtIncome.Text)
                cmd.Parameters.Add("@expense", SqlDbType.Float).Value = Val(txtExp.Text)
                cmd.Parameters.Add("@profit", SqlDbType.Float).Value = Val(txtProfit.Text)
                cmd.Parameters.Add("@loss", SqlDbType.Float).Value = Val(txtLoss.Text)
                cmd.Parameters.Add("@netprofit", SqlDbType.Float).Value = Val(txtNetProfit.Text)
                cmd.Parameters.Add("@netloss", SqlDbType.Float).Value = Val(txtNetLoss.Text)
                ' The same whole-day difference that NewSearch shows in lblDays; for example, 1
                ' April to 30 April at the same time of day gives 29.
                cmd.Parameters.Add("@noofDays", SqlDbType.Int).Value = DateDiff(DateInterval.Day, dtFrom.Value, dtTo.Value)
                cmd.ExecuteNonQuery()
            Next

            For j As Integer = 0 To Dgv1.Rows.Count - 1
                ' Each summary row, a payment mode with its per-day figure, is written as a typ 1
                ' row. The @debit parameter name here fills the category column.
                Dim cmd1 As New SqlCommand("insert into temp_tbl(category,amt,typ,income,expense,noofDays) values (@debit,@total,1,@income,@expense,@noofDays)", con.dupcon)
                cmd1.Parameters.Add("@debit", SqlDbType.VarChar, 500).Value = Dgv1.Rows(j).Cells(0).Value
                cmd1.Parameters.Add("@total", SqlDbType.Float).Value = Val(Dgv1.Rows(j).Cells(1).Value)
                cmd1.Parameters.Add("@income", SqlDbType.Float).Value = Val(txtIncome.Text)
                cmd1.Parameters.Add("@expense", SqlDbType.Float).Value = Val(txtExp.Text)
                cmd1.Parameters.Add("@noofDays", SqlDbType.Int).Value = DateDiff(DateInterval.Day, dtFrom.Value, dtTo.Value)
                cmd1.ExecuteNonQuery()
            Next

            PrintWithOutBranch8Lazer.Trade = "TRADE"
            PrintWithOutBranch8Lazer.WindowState = FormWindowState.Maximized
            PrintWithOutBranch8Lazer.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick

    End Sub


    ''' <summary>
    ''' Returns one row per ledger for creditor parties in one payment mode, limited to sstatus 0
    ''' and PayDate within the range. Purchases add camt plus paidamt, and sales to the same parties
    ''' subtract. The inner query groups each side by mode and ledger, and the outer query groups by
    ''' ledger alone, so each ledger appears once. For example, purchases of 1000 and 500 with sales
    ''' of 300 give dramt 1200. The column order (label, ledger, amount, mode) matters because
    ''' InsertTempTblDebit and ModifyTempTblDebit read the columns by position.
    ''' </summary>
    Private Function FillDataDebit(ByVal Mode As String) As DataTable
        Dim da As SqlDataAdapter
        Dim dt As DataTable

        Dim Str As String = "SELECT 'Debit' AS debit, led AS drled, SUM(dramt - cramt) AS dramt, MAX(paymode) AS drpaymode FROM (SELECT 'Debit' AS debit, '' AS credit, purchaseaccounts.ledger AS led, SUM(purchaseaccounts.camt) " & _
                    "+ SUM(purchaseaccounts.paidamt) AS dramt, 0 AS cramt,purchaseaccounts.paymode FROM purchaseaccounts INNER JOIN sundry_details AS s ON s.name = purchaseaccounts.Distributer WHERE (purchaseaccounts.sstatus = 0) " & _
                    "AND (s.type = 'Pmt_Creditor') AND (purchaseaccounts.PayDate BETWEEN @sdate AND @edate) AND                           " & _
                    "(purchaseaccounts.paymode = @paymode) GROUP BY purchaseaccounts.paymode, purchaseaccounts.Ledger UNION ALL SELECT    '' AS debit, 'Credit' AS credit, s1.ledger AS led, 0 AS dramt, SUM(s1.camt) " & _
                    "+ SUM(s1.paidamt) AS cramt, s1.paymode FROM salesaccounts AS s1 INNER JOIN sundry_details AS s ON s.name = s1.Distributer             " & _
                    "WHERE    (s1.sstatus = 0) AND (s.type = 'Pmt_Creditor') AND (s1.PayDate BETWEEN @sdate AND @edate) " & _
                    "AND (s1.paymode = @paymode) GROUP BY s1.paymode, s1.ledger) AS t_2 GROUP BY led "

        dt = New DataTable
        ' con1 may be closed at this point; SqlDataAdapter.Fill opens a closed connection for the
        ' fill and closes it again afterwards.
        da = New SqlDataAdapter(Str, con1)
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = Mode
        da.SelectCommand.Parameters.Add("@sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
        da.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
        da.Fill(dt)

        Return dt
    End Function

    ''' <summary>
    ''' The mirror of FillDataDebit for debtor parties: sales add camt plus paidamt and purchases
    ''' subtract. For example, sales of 2000 against purchases of 400 give cramt 1600. The columns
    ''' (label, ledger, amount, mode) are read by position in InsertTempTblCredit and
    ''' ModifyTempTblCredit.
    ''' </summary>
    Private Function FillDataCredit(ByVal Mode As String) As DataTable
        Dim da As SqlDataAdapter
        Dim dt As DataTable
        Dim str As String = "SELECT  'Credit' AS credit, led AS crled, SUM(dramt - cramt) AS cramt, MAX(paymode) AS crpaymode FROM   (SELECT  '' AS debit, 'Credit' AS credit, salesaccounts.ledger AS led, SUM(salesaccounts.camt) + SUM(salesaccounts.paidamt) " & _
                   "AS dramt, 0 AS cramt, " & _
                   "             salesaccounts.paymode FROM salesaccounts INNER JOIN sundry_details AS s ON s.name = salesaccounts.Distributer WHERE (s.type = 'Rct_Debtor') AND (salesaccounts.sstatus = 0) AND (salesaccounts.PayDate BETWEEN @sdate AND @edate) " & _
                       "AND (salesaccounts.paymode = @paymode) GROUP BY salesaccounts.paymode, salesaccounts.ledger UNION ALL SELECT  'Debit' AS debit, '' AS credit, p1.Ledger AS led, 0 AS dramt, SUM(p1.camt) + SUM(p1.paidamt) AS cramt, p1.paymode FROM purchaseaccounts AS p1 " & _
                       "INNER JOIN sundry_details AS s ON s.name = p1.Distributer WHERE  (s.type = 'Rct_Debtor') AND (p1.sstatus = 0) AND (p1.sstatus = 0) " & _
                       "AND (p1.PayDate BETWEEN @sdate AND @edate) AND (p1.paymode = @paymode) GROUP BY p1.paymode, p1.ledger) AS t_1 " & _
                       "GROUP BY led "
        dt = New DataTable
        da = New SqlDataAdapter(str, con1)
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = Mode
        da.SelectCommand.Parameters.Add("@sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
        da.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
        da.Fill(dt)

        Return dt
    End Function

    ''' <summary>
    ''' Rebuilds temp_tbl for the current range and refills the per-day summary grid, leaving dupcon
    ''' closed after its last GetVal call.
    ''' </summary>
    Private Sub NewSearch()
        Dim dt As New DataTable
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        If con1.State = ConnectionState.Closed Then
            con1.Open()
        End If
        ' Lists the distinct payment modes found in either account table among sstatus 0 rows;
        ' NULL and empty modes are skipped in both loops below.
        da = New SqlDataAdapter("select distinct(paymode) from( select (paymode) from purchaseaccounts where sstatus=0 union all select (paymode) from salesaccounts where sstatus=0 ) as t", con1)
        da.Fill(dt)
        con1.Close()
        ' lblDays holds the day count that later divides each mode's credit total into a per-day
        ' figure.
        lblDays.Text = DateDiff(DateInterval.Day, dtFrom.Value, dtTo.Value)
        ' GetVal may have closed dupcon on an earlier run, and ExecuteNonQuery needs it open.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        cmd = New SqlCommand("truncate table temp_tbl ", con.dupcon)
        cmd.ExecuteNonQuery()

        Dim Dbdt, CrDt As DataTable
        Dbdt = New DataTable
        CrDt = New DataTable
        For i As Integer = 0 To dt.Rows.Count - 1
            If Not IsDBNull(dt.Rows(i).Item(0)) Then
                If dt.Rows(i).Item(0) <> "" Then
                    Dbdt = FillDataDebit(dt.Rows(i).Item(0))
                    CrDt = FillDataCredit(dt.Rows(i).Item(0))
                    ' The side with more ledger rows is inserted as new rows, and the other side
                    ' is written onto those rows by id. Each temp_tbl row then holds one debit
                    ' ledger and one credit ledger side by side. For example, 3 credit rows and 2
                    ' debit rows give 3 inserted rows, with debit data on the first 2. When the
                    ' counts are equal, debit is inserted first.
                    If CrDt.Rows.Count > Dbdt.Rows.Count Then
                        Dim ID As Integer = InsertTempTblCredit(CrDt)
                        ' The start id is the highest id before the insert plus one, or 1 when the
                        ' table was empty; a previous maximum of 5 starts the updates at id 6. The
                        ' pairing relies on the new rows taking consecutive ids right after that
                        ' maximum.
                        Call ModifyTempTblDebit(Dbdt, IIf(ID <> 1, ID + 1, ID))
                    Else
                        Dim ID As Integer = InsertTempTblDebit(Dbdt)
                        Call ModifyTempTblCredit(CrDt, IIf(ID <> 1, ID + 1, ID))
                    End If
                End If
            End If
        Next


        Dgv1.Rows.Clear()
        txtTotal.Text = "0.00"
        For i As Integer = 0 To dt.Rows.Count - 1
            If Not IsDBNull(dt.Rows(i).Item(0)) Then
                If dt.Rows(i).Item(0) <> "" Then
                    Dgv1.Rows.Add()
                    Dgv1.Rows(Dgv1.Rows.Count - 1).Cells(0).Value = dt.Rows(i).Item(0)
                    ' Sums cramt for this mode in temp_tbl, then divides it by lblDays; 3000 over
                    ' 30 days gives "100.00". Both values are Doubles, so a day count of 0 does
                    ' not throw.
                    Dgv1.Rows(Dgv1.Rows.Count - 1).Cells(1).Value = Format(GetVal("cramt", " where crpaymode=@paymode", CStr(dt.Rows(i).Item(0))), "0.00")
                    Dgv1.Rows(Dgv1.Rows.Count - 1).Cells(1).Value = Format(Val(Dgv1.Rows(Dgv1.Rows.Count - 1).Cells(1).Value) / Val(lblDays.Text), "0.00")
                    ' txtTotal accumulates the per-day figures across all modes.
                    txtTotal.Text = Format(Val(txtTotal.Text) + Val(Dgv1.Rows(Dgv1.Rows.Count - 1).Cells(1).Value), "0.00")
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reads the highest id before inserting, then inserts one row per debit ledger with only the
    ''' debit columns set. It returns that id, or 1 for an empty table, so NewSearch can work out
    ''' where the new rows begin.
    ''' </summary>
    Private Function InsertTempTblDebit(ByVal dt As DataTable) As Integer
        Dim cmd As New SqlCommand("select max(id) from temp_tbl", con.dupcon)
        ' IIf evaluates both of its branches, so ExecuteScalar runs twice whenever this line
        ' executes.
        Dim ID As Integer = IIf(IsDBNull(cmd.ExecuteScalar), 1, cmd.ExecuteScalar)
        Dim cmdd As SqlCommand
        For i As Integer = 0 To dt.Rows.Count - 1
            cmdd = New SqlCommand("insert into temp_tbl (debit,drled,dramt,drpaymode)values(@debit,@drled,@dramt,@drpaymode) ", con.dupcon)
            cmdd.Parameters.Add("@debit", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(0)
            cmdd.Parameters.Add("@drled", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(1)
            ' The debit amount goes in as Float here, while the credit methods pass Val of the
            ' amount as VarChar.
            cmdd.Parameters.Add("@dramt", SqlDbType.Float, 500).Value = dt.Rows(i).Item(2)
            cmdd.Parameters.Add("@drpaymode", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(3)
            cmdd.ExecuteNonQuery()
        Next
        If IsDBNull(ID) Then
            ID = 1
        End If
        Return ID
    End Function

    ''' <summary>
    ''' The credit counterpart of InsertTempTblDebit, with the same id handling and only the credit
    ''' columns set.
    ''' </summary>
    Private Function InsertTempTblCredit(ByVal dt As DataTable) As Integer
        Dim cmd As New SqlCommand("select max(id) from temp_tbl", con.dupcon)
        Dim ID As Integer = IIf(IsDBNull(cmd.ExecuteScalar), 1, cmd.ExecuteScalar)
        Dim cmdd As SqlCommand
        For i As Integer = 0 To dt.Rows.Count - 1
            cmdd = New SqlCommand("insert into temp_tbl (credit,crled,cramt,crpaymode)values(@credit,@crled,@cramt,@crpaymode) ", con.dupcon)
            cmdd.Parameters.Add("@credit", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(0)
            cmdd.Parameters.Add("@crled", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(1)
            cmdd.Parameters.Add("@cramt", SqlDbType.VarChar, 500).Value = Val(dt.Rows(i).Item(2))
            cmdd.Parameters.Add("@crpaymode", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(3)
            cmdd.ExecuteNonQuery()
        Next
        If IsDBNull(ID) Then
            ID = 1
        End If
        Return ID
    End Function

    ''' <summary>
    ''' Writes the debit rows onto ids ID, ID+1 and so on, in table order; for example, 2 rows
    ''' starting at 6 update ids 6 and 7. An id with no matching row is updated silently and raises
    ''' no error.
    ''' </summary>
    Private Sub ModifyTempTblDebit(ByVal dt As DataTable, ByVal ID As Integer)
        Dim cmdd As SqlCommand
        For i As Integer = 0 To dt.Rows.Count - 1
            cmdd = New SqlCommand("update temp_tbl set debit=@debit, drled=@drled , dramt=@dramt, drpaymode=@drpaymode where id=@id ", con.dupcon)
            cmdd.Parameters.Add("@debit", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(0)
            cmdd.Parameters.Add("@drled", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(1)
            cmdd.Parameters.Add("@dramt", SqlDbType.Float, 500).Value = dt.Rows(i).Item(2)
            cmdd.Parameters.Add("@drpaymode", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(3)
            cmdd.Parameters.Add("@ID", SqlDbType.Int).Value = ID
            cmdd.ExecuteNonQuery()
            ID = ID + 1
        Next

    End Sub

    ''' <summary>
    ''' The credit counterpart of ModifyTempTblDebit, writing each credit row onto consecutive ids
    ''' starting at Id.
    ''' </summary>
    Private Sub ModifyTempTblCredit(ByVal dt As DataTable, ByVal Id As Integer)
        Dim cmdd As SqlCommand
        For i As Integer = 0 To dt.Rows.Count - 1

            cmdd = New SqlCommand("update temp_tbl set credit=@credit, crled=@crled , cramt=@cramt, crpaymode=@crpaymode where id=@id ", con.dupcon)
            cmdd.Parameters.Add("@credit", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(0)
            cmdd.Parameters.Add("@crled", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(1)
            cmdd.Parameters.Add("@cramt", SqlDbType.VarChar, 500).Value = Val(dt.Rows(i).Item(2))
            cmdd.Parameters.Add("@crpaymode", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(3)
            cmdd.Parameters.Add("@ID", SqlDbType.Int).Value = Id
            cmdd.ExecuteNonQuery()
            Id = Id + 1

        Next
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Call NewSearch()
        Call LoadGrid()
    End Sub

    ''' <summary>
    ''' Turns temp_tbl into the main grid, with one block per payment mode, then derives the summary
    ''' text boxes from temp_tbl and the grid.
    ''' </summary>
    Private Sub LoadGrid()
        Dim ledger As String
        Dim crpaymode As String
        Dim da As SqlDataAdapter
        Dim drAmt, CrAmt As Double
        Dim dt As New DataTable
        If con1.State = ConnectionState.Closed Then
            con1.Open()
        End If
        ' Lists the modes found on either side of temp_tbl; a DBNull mode gets no block.
        da = New SqlDataAdapter("select distinct(paymode) from(select (drpaymode) paymode from temp_tbl union all select (crpaymode) paymode from temp_tbl ) as t ", con1)
        da.Fill(dt)
        con1.Close()

        ' Both net boxes are reset here because only one of them is written at the end.
        dgv.Rows.Clear()
        txtExp.Text = "0.00"
        txtIncome.Text = "0.00"
        txtProfit.Text = "0.00"
        txtLoss.Text = "0.00"
        txtNetLoss.Text = "0.00"
        txtNetProfit.Text = "0.00"
        Dim drt As New DataTable
        For i As Integer = 0 To dt.Rows.Count - 1

            If Not IsDBNull(dt.Rows(i).Item(0)) Then

                ' Fetches every temp_tbl row where this mode appears on either side, in id order,
                ' so the paired rows come back in the order NewSearch wrote them.
                da = New SqlDataAdapter("SELECT   drpaymode, drled, dramt, debit, crpaymode, crled, cramt, credit, id FROM temp_tbl WHERE  (drpaymode = @paymode) OR (crpaymode = @paymode) ORDER BY id", con.dupcon)
                da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = dt.Rows(i).Item(0)

                ' drt is reused for every mode, so its rows are cleared first to keep the previous
                ' mode's rows out of this block.
                drt.Rows.Clear()
                da.Fill(drt)
                ledger = ""
                If drt.Rows.Count > 0 Then
                    drAmt = 0
                    CrAmt = 0

                    For j As Integer = 0 To drt.Rows.Count - 1


                        dgv.Rows.Add()
                        ' The debit group label is shown only when the mode differs from the last
                        ' one shown; ledger tracks that label and is reset for each mode.
                        If ledger <> IIf(IsDBNull(drt.Rows(j).Item(0)), "", drt.Rows(j).Item(0)) Then
                            dgv.Rows(dgv.Rows.Count - 1).Cells("colDrGroup").Value = IIf(IsDBNull(drt.Rows(j).Item(0)) = False, drt.Rows(j).Item(0), "")
                            ledger = IIf(IsDBNull(drt.Rows(j).Item(0)), "", drt.Rows(j).Item(0))
                        End If
                        dgv.Rows(dgv.Rows.Count - 1).Cells("colDrPart").Value = IIf(IsDBNull(drt.Rows(j).Item(1)) = False, drt.Rows(j).Item(1), "")
                        dgv.Rows(dgv.Rows.Count - 1).Cells("colDr").Value = IIf(IsDBNull(drt.Rows(j).Item(2)) = False, drt.Rows(j).Item(2), "")
                        ' crpaymode does the same for the credit side but is not reset between
                        ' modes. It starts as Nothing, which VB string comparison treats as "".
                        If crpaymode <> IIf(IsDBNull(drt.Rows(j).Item(4)), "", drt.Rows(j).Item(4)) Then
                            dgv.Rows(dgv.Rows.Count - 1).Cells("colCrGroup").Value = IIf(IsDBNull(drt.Rows(j).Item(3)) = False, drt.Rows(j).Item(4), "")
                            crpaymode = IIf(IsDBNull(drt.Rows(j).Item(4)), "", drt.Rows(j).Item(4))
                        End If
                        dgv.Rows(dgv.Rows.Count - 1).Cells("colCrPart").Value = IIf(IsDBNull(drt.Rows(j).Item(4)) = False, drt.Rows(j).Item(5), "")
                        ' colCr gets cramt whenever it is present, otherwise Val of crled, or
                        ' empty text when both are DBNull.
                        If IsDBNull(drt.Rows(j).Item(5)) = True And IsDBNull(drt.Rows(j).Item(6)) = True Then
                            dgv.Rows(dgv.Rows.Count - 1).Cells("colCr").Value = ""
                        ElseIf IsDBNull(drt.Rows(j).Item(5)) = True And IsDBNull(drt.Rows(j).Item(6)) = False Then
                            dgv.Rows(dgv.Rows.Count - 1).Cells("colCr").Value = Val(drt.Rows(j).Item(6))

                        ElseIf IsDBNull(drt.Rows(j).Item(6)) = True And IsDBNull(drt.Rows(j).Item(5)) = False Then
                            dgv.Rows(dgv.Rows.Count - 1).Cells("colCr").Value = Val(drt.Rows(j).Item(5))

                        Else
                            dgv.Rows(dgv.Rows.Count - 1).Cells("colCr").Value = Val(drt.Rows(j).Item(6))
                        End If
                        ' Running side totals for the block; Val turns empty cells into 0.
                        drAmt = drAmt + Val(dgv.Rows(dgv.Rows.Count - 1).Cells("colDr").Value)
                        CrAmt = CrAmt + Val(dgv.Rows(dgv.Rows.Count - 1).Cells("colCr").Value)
                    Next

                    ' Adds seven trailing rows, addressed from the end: -7 opening, -6 opening and
                    ' purchase, -5 closing stock, -4 profit or loss, -3 single rule, -2 grand
                    ' totals and -1 double rule.
                    dgv.Rows.Add(7)

                    ' Profit when credit exceeds debit is shown on the debit side as a percentage
                    ' of credit: debit 800 and credit 1000 give "Profit 20.00 %" and 200.
                    ' Otherwise a loss is shown on the credit side as a percentage of debit: 1000
                    ' against 800 gives "Loss 20.00 %" and 200. Equal totals take the loss branch.
                    If CrAmt - drAmt > 0 Then
                        dgv.Rows(dgv.Rows.Count - 4).Cells("colDrPart").Style.ForeColor = Color.Green
                        dgv.Rows(dgv.Rows.Count - 4).Cells("colDrPart").Value = "Profit " & Format(Math.Abs(((drAmt - CrAmt) / CrAmt * 100)), "0.00") & " %"
                        dgv.Rows(dgv.Rows.Count - 4).Cells("colDr").Value = CrAmt - drAmt
                        dgv.Rows(dgv.Rows.Count - 4).Cells("colDr").Style.ForeColor = Color.Green
                    Else
                        dgv.Rows(dgv.Rows.Count - 4).Cells("colCrPart").Style.ForeColor = Color.Red
                        dgv.Rows(dgv.Rows.Count - 4).Cells("colCrPart").Value = "Loss   " & Format(Math.Abs(((CrAmt - drAmt) / drAmt * 100)), "0.00") & " %"
                        dgv.Rows(dgv.Rows.Count - 4).Cells("colCr").Value = drAmt - CrAmt
                        dgv.Rows(dgv.Rows.Count - 4).Cells("colCr").Style.ForeColor = Color.Red
                    End If

                    Dim drpt As New DataTable
                    drpt.Clear()
                    ' Only the first row returned by OpeningClosing is read, and only its first
                    ' two columns.
                    drpt = OpeningClosing(dt.Rows(i).Item(0))
                    If drt.Rows.Count > 0 Then
                        dgv.Rows(dgv.Rows.Count - 7).Cells("colDrPart").Value = "Opening : " & IIf(IsDBNull(drpt.Rows(0).Item(0) = True), "", Format(drpt.Rows(0).Item(0), "0.00"))
                        dgv.Rows(dgv.Rows.Count - 6).Cells("colDrPart").Value = "Opening & Purchase : "
                        ' The debit side total for the block is shown beside the "Opening &
                        ' Purchase" label.
                        dgv.Rows(dgv.Rows.Count - 6).Cells("colDr").Value = drAmt
                        dgv.Rows(dgv.Rows.Count - 5).Cells("colDrPart").Value = "Closing Stock : " & IIf(IsDBNull(drpt.Rows(0).Item(1) = True), "", Format(drpt.Rows(0).Item(1), "0.00"))
                    Else
                        dgv.Rows(dgv.Rows.Count - 7).Cells("colDrPart").Value = "Opening : "
                        dgv.Rows(dgv.Rows.Count - 6).Cells("colDrPart").Value = "Opening & Purchase : "
                        dgv.Rows(dgv.Rows.Count - 6).Cells("colDr").Value = drAmt
                        dgv.Rows(dgv.Rows.Count - 5).Cells("colDrPart").Value = "Closing Stock : "
                    End If

                    dgv.Rows(dgv.Rows.Count - 3).Cells("colDr").Value = "------------------"
                    dgv.Rows(dgv.Rows.Count - 3).Cells("colCr").Value = "------------------"
                    ' Both grand total cells show the larger side; 1000 against 800 shows 1000
                    ' twice, matching the side that the profit or loss line tops up.
                    dgv.Rows(dgv.Rows.Count - 2).Cells("colDr").Value = IIf(drAmt > CrAmt, drAmt, CrAmt)
                    dgv.Rows(dgv.Rows.Count - 2).Cells("colCr").Value = IIf(drAmt > CrAmt, drAmt, CrAmt)
                    dgv.Rows(dgv.Rows.Count - 1).Cells("colDr").Value = "==========="
                    dgv.Rows(dgv.Rows.Count - 1).Cells("colCr").Value = "==========="

                End If
            End If
        Next
        ' Expense and income are the totals of every dramt and cramt in temp_tbl, across all
        ' modes.
        txtExp.Text = Format(GetVal("dramt"), "0.00")
        txtIncome.Text = Format(GetVal("cramt"), "0.00")
        ' These sum Val of the part cells, so only part cells whose text begins with a number add
        ' to the totals.
        txtProfit.Text = Format(GetValFromGrid("Dr"), "0.00")
        txtLoss.Text = Format(GetValFromGrid("Cr"), "0.00")
        ' Only one net box is written and the other keeps "0.00"; equal values write 0.00 to net
        ' loss.
        If Val(txtProfit.Text) > Val(txtLoss.Text) Then
            txtNetProfit.Text = Format(Val(txtProfit.Text) - Val(txtLoss.Text), "0.00")
        Else
            txtNetLoss.Text = Format(Val(txtLoss.Text) - Val(txtProfit.Text), "0.00")
        End If


    End Sub

    Private Function GetVal(ByVal Typ As String, Optional ByVal Whr As String = "", Optional ByVal Paymode As String = Nothing) As Double
        Dim da As SqlDataAdapter
        Dim dt As DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dt = New DataTable
        da = New SqlDataAdapter("select " & Typ & " from temp_tbl " & Whr, con.dupcon)
        If Paymode IsNot Nothing Then
            da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = Paymode
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Dim Amt As Double
        For i As Integer = 0 To dt.Rows.Count - 1
            If Not IsDBNull(dt.Rows(i).Item(0)) Then
                Amt = Amt + Val(dt.Rows(i).Item(0))
            End If
        Next
        GetVal = Amt
    End Function

    ''' <summary>
    ''' Val reads only a leading number, so labels such as "Profit 20.00 %" or "Opening : 7000.00"
    ''' add 0, as do ledger names that start with letters.
    ''' </summary>
    Private Function GetValFromGrid(ByVal Typ As String) As Double
        Dim Amt As Double
        For i As Integer = 0 To dgv.Rows.Count - 1
            If Typ = "Dr" Then
                Amt = Amt + Val(dgv.Rows(i).Cells("colDrPart").Value)
            Else
                Amt = Amt + Val(dgv.Rows(i).Cells("colCrPart").Value)
            End If
        Next
        GetValFromGrid = Amt
    End Function

    Private Sub txtNetLoss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetLoss.TextChanged

    End Sub

    Private Sub txtLoss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoss.TextChanged

    End Sub

    Private Sub txtIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIncome.TextChanged

    End Sub

    ''' <summary>
    ''' The UNION ALL returns two rows: purchase figures (popening, pclosing, with zeros for the
    ''' sales columns), then sales figures in the last two columns. Opening is actualamt from every
    ''' sstatus 1, status 0 row, for any date or mode, plus actualamt from this mode's in-range
    ''' sstatus 0 rows. Closing is opening minus camt plus paidamt of those same in-range rows; for
    ''' example, 5000 + 2000 - 3000 gives opening 7000 and closing 4000. An inner SUM with no
    ''' matching rows is NULL, and the outer SUM skips it.
    ''' </summary>
    Private Function OpeningClosing(ByVal Paymode As String) As DataTable
        Dim Dt As DataTable
        Dim da As SqlDataAdapter
        Dim Str As String = "SELECT        popening, pclosing, sopening, sclosing " & _
                        "FROM            (SELECT        SUM(opening) AS popening, SUM(opening - trans) AS pclosing, 0 AS sopening, 0 AS sclosing  " & _
                        "FROM            (SELECT        SUM(actualamt) AS opening, 0 AS trans " & _
                        "                                                  FROM            purchaseaccounts  " & _
                        "                                                  WHERE        (sstatus = 1) AND (status = 0)  " & _
                        "                                                  UNION ALL  " & _
                        "                                                  SELECT        SUM(actualamt) AS opening, 0 AS trans  " & _
                        "                                                  FROM            purchaseaccounts AS purchaseaccounts_1  " & _
                        "                                                  WHERE        (PayDate BETWEEN @sdate AND @Edate) AND (paymode = @paymode) AND (status = 0) AND (sstatus = 0)  " & _
                        "                                                  UNION ALL  " & _
                        "                                                  SELECT        0 AS opening, SUM(camt + paidamt) AS trans  " & _
                        "                                                  FROM            purchaseaccounts AS purchaseaccounts_1  " & _
                        "                                                  WHERE        (PayDate BETWEEN @sdate AND @Edate) AND (paymode = @paymode) AND (status = 0) AND (sstatus = 0)) AS t2  " & _
                        "                        UNION ALL  " & _
                        "                        SELECT        0 AS popening, 0 AS pclosing, SUM(opening) AS sopening, SUM(opening - trans) AS sclosing  " & _
                        "                        FROM            (SELECT        SUM(actualamt) AS opening, 0 AS trans  " & _
                        "                                                  FROM            salesaccounts  " & _
                        "                                                  WHERE        (sstatus = 1) AND (status = 0)  " & _
                        "                                                  UNION ALL  " & _
                        "                                                  SELECT        SUM(actualamt) AS opening, 0 AS trans  " & _
                        "                                                  FROM            salesaccounts AS salesaccounts_1  " & _
                        "                                                  WHERE        (PayDate BETWEEN @sdate AND @Edate) AND (paymode = @paymode) AND (status = 0) AND (sstatus = 0)  " & _
                        "                                                  UNION ALL  " & _
                        "                                                  SELECT        0 AS opening, SUM(camt + paidamt) AS trans  " & _
                        "                                                  FROM            salesaccounts AS salesaccounts_1  " & _
                        "                                                  WHERE        (PayDate BETWEEN @sdate AND @Edate) AND (paymode = @paymode) AND (status = 0) AND (sstatus = 0)) AS t2_1) AS t11"
        Dt = New DataTable
        ' Runs on dupcon, which GetVal may have closed; Fill opens it for the query and closes it
        ' again.
        da = New SqlDataAdapter(Str, con.dupcon)
        da.SelectCommand.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = Paymode
        da.SelectCommand.Parameters.Add("@sdate", SqlDbType.DateTime).Value = dtFrom.Value.ToShortDateString
        da.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
        da.Fill(Dt)
        Return Dt
    End Function

End Class
