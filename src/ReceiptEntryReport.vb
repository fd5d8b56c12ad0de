' Shows receipt entries for the current financial year in a grid, filtered by date range, name and
' purpose, with running totals, and prepares them for printing. On load the form reads the
' financial year, makes the first selection in the name box (which fills the grid), and then fills
' the purpose and name lists from the payment table. Every change to a date picker or filter box
' rebuilds the grid through loadgrid. PAYMENTPRINT flattens the grid rows and totals into a report
' table, and Button1 opens the print preview with the chosen date range.
Imports System.Data.SqlClient

Public Class ReceiptEntryReport
    ''' <summary>
    ''' op supplies the receipt search, fy supplies the financial year, and con supplies the shared
    ''' dupcon connection used by Load.
    ''' </summary>
    Dim op As New operations
    Dim fy As New Finantialclass
    Dim con As New connectionclass

    ''' <summary>
    ''' Rebuilds the grid on each call from the financial-year text, both date pickers and the text
    ''' of the two filter boxes. A date text that CDate cannot parse throws, and the throw lands in
    ''' the Catch.
    ''' </summary>
    Private Sub loadgrid()
        Try
            Dim tot As Double
            Dim chamt As Double
            Dim Amount As Double = 0
            Dim i As Integer
            tot = 0
            chamt = 0
            Amount = 0
            ' Clearing first stops repeated filter events from appending duplicate rows.
            dgv1.Rows.Clear()
            Dim dt As DataTable
            ' Result columns are read by position, so the column order of searchreceipt must stay
            ' in step with the cell mapping below.
            dt = op.searchreceipt(txtfyear.Text.Trim, CDate(dtpFrom.Text.Trim), CDate(dtpTo.Text.Trim), cboName.Text.Trim, cboPurpose.Text.Trim)
            For i = 0 To dt.Rows.Count - 1
                ' n is read before Add because the added row takes the placeholder's index.
                ' Rows.Count therefore still includes the trailing new-row placeholder, which
                ' PAYMENTPRINT and Button1_Click depend on.
                Dim n As Integer = dgv1.NewRowIndex
                dgv1.Rows.Add()
                dgv1.Rows(n).Cells("colid").Value = dt.Rows(i).Item(0)
                dgv1.Rows(n).Cells("colstation").Value = dt.Rows(i).Item(1)   'purpose
                dgv1.Rows(n).Cells("colincharge").Value = dt.Rows(i).Item(2)    '(name)
                dgv1.Rows(n).Cells("colbank").Value = dt.Rows(i).Item(3)
                dgv1.Rows(n).Cells("colmode").Value = dt.Rows(i).Item(4)    'mode
                dgv1.Rows(n).Cells("colchno").Value = dt.Rows(i).Item(5)
                dgv1.Rows(n).Cells("colchdate").Value = dt.Rows(i).Item(6)
                dgv1.Rows(n).Cells("colPaydate1").Value = dt.Rows(i).Item(7)
                dgv1.Rows(n).Cells("colPayment1").Value = dt.Rows(i).Item(8)
                dgv1.Rows(n).Cells("colcamt").Value = dt.Rows(i).Item(9)
                dgv1.Rows(n).Cells("coltobank").Value = dt.Rows(i).Item(10)
                dgv1.Rows(n).Cells("colaccno").Value = dt.Rows(i).Item(11)
                ' Result column 12 is not shown in the grid.
                dgv1.Rows(n).Cells("colsstate").Value = dt.Rows(i).Item(13)
                dgv1.Rows(n).Cells("colbranch").Value = dt.Rows(i).Item(14)

                ' A null amount counts as 0. If anything else fails, the Catch clears the grid
                ' and the total boxes and shows the error.
                tot = tot + Val(operations.check_null(dgv1.Rows(n).Cells.Item("colPayment1").Value)) + Val(operations.check_null(dgv1.Rows(n).Cells.Item("colcamt").Value))
                ' check_null and Val read a null, blank or non-numeric cell as 0. For example, payment
                ' 500 and bank 200 give Amount 500, chamt 200 and tot 700.
                chamt = Val(chamt) + Val(operations.check_null(dgv1.Rows(n).Cells.Item("colcamt").Value))
                Amount = Val(Amount) + Val(operations.check_null(dgv1.Rows(n).Cells.Item("colPayment1").Value))
            Next

            txtTotal.Text = tot
            LBLAMT.Text = Amount
            LBLCHAMT.Text = chamt
        Catch ex As Exception
            ' Resetting the grid and labels together keeps the totals from disagreeing with rows
            ' left over from a failed load.
            dgv1.Rows.Clear()
            txtTotal.Text = "0"
            LBLAMT.Text = "0"
            LBLCHAMT.Text = "0"
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Load has no Try, so an empty financial-year table or a failed query raises straight out of
    ''' the form load.
    ''' </summary>
    Private Sub ReceiptEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Dim dtn As New DataTable
        Dim dtpurp As New DataTable
        Dim da, dan As SqlClient.SqlDataAdapter
        dt = fy.fetch_fina_year()
        ' Joins the first two columns of the first row with "/". The same string is later used as
        ' the fina_year parameter for both lookups.
        txtfyear.Text = dt.Rows(0)(0) & "/" & dt.Rows(0)(1)
        ' Selecting "All" raises SelectedIndexChanged, so loadgrid runs here once txtfyear is set.
        cboName.SelectedIndex = 0
        ' Only rows with status 0 and cancelstate 0 supply the distinct station names. These fill
        ' the purpose box.
        da = New SqlClient.SqlDataAdapter("select DISTINCT(stationname) from payment where status=0 and cancelstate=0 and fina_year=@fina_year", con.dupcon)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = txtfyear.Text
        ' The connection is opened only when closed and is closed again after each Fill.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dtpurp)
        con.dupcon.Close()
        For i As Integer = 0 To dtpurp.Rows.Count - 1
            cboPurpose.Items.Add(dtpurp.Rows(i).Item(0))
        Next

        ' Distinct incharge values from the same filtered rows are appended to the name box after
        ' its existing entries.
        dan = New SqlClient.SqlDataAdapter("select DISTINCT(incharge) from payment where status=0 and cancelstate=0 and fina_year=@fina_year", con.dupcon)
        dan.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = txtfyear.Text
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dan.Fill(dtn)
        con.dupcon.Close()
        For j As Integer = 0 To dtn.Rows.Count - 1
            cboName.Items.Add(dtn.Rows(j).Item(0))
        Next
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        loadgrid()
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        loadgrid()
    End Sub

    Private Sub cboName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboName.SelectedIndexChanged
        loadgrid()
    End Sub

    Private Sub cboPurpose_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPurpose.SelectedIndexChanged
        loadgrid()
    End Sub

    ''' <summary>
    ''' Typing in the purpose box reloads on every keystroke. Picking an item can raise both this
    ''' event and SelectedIndexChanged, so the grid may load twice.
    ''' </summary>
    Private Sub cboPurpose_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPurpose.TextChanged
        loadgrid()
    End Sub

    ''' <summary>
    ''' Builds one report row per grid row, with every column untyped. The date range, grand total,
    ''' both sub-totals and the report name repeat on each row.
    ''' </summary>
    Public Function PAYMENTPRINT() As DataTable
        Dim dtrecep As New DataTable
        dtrecep.Columns.Add("REPORTNAME")
        dtrecep.Columns.Add("FDATE")
        dtrecep.Columns.Add("TODATE")
        dtrecep.Columns.Add("SLNO")
        dtrecep.Columns.Add("DATE")
        dtrecep.Columns.Add("PURPOSE")
        dtrecep.Columns.Add("INCHARGE")
        dtrecep.Columns.Add("BANKNAME")
        dtrecep.Columns.Add("BRANCH")
        dtrecep.Columns.Add("ACCOUNTNO")
        dtrecep.Columns.Add("MODE")
        dtrecep.Columns.Add("AMOUNT")
        dtrecep.Columns.Add("CHEQUENO")
        dtrecep.Columns.Add("CHEQUEDATE")
        dtrecep.Columns.Add("CHEQUEAMOUNT")
        dtrecep.Columns.Add("PAYMODE")
        dtrecep.Columns.Add("GRANDTOT")
        dtrecep.Columns.Add("TOTAMT")
        dtrecep.Columns.Add("CHQTOTAMT")
        ' Stopping at Count - 2 skips the new-row placeholder. A grid with only the placeholder
        ' yields an empty table.
        For i As Integer = 0 To dgv1.Rows.Count - 2
            dtrecep.Rows.Add()
            dtrecep.Rows(i)("FDATE") = dtpFrom.Value.ToShortDateString.Trim
            dtrecep.Rows(i)("TODATE") = dtpTo.Value.ToShortDateString.Trim
            dtrecep.Rows(i)("GRANDTOT") = txtTotal.Text.Trim
            dtrecep.Rows(i)("SLNO") = dgv1.Rows(i).Cells("colid").Value
            dtrecep.Rows(i)("DATE") = Convert.ToDateTime(dgv1.Rows(i).Cells("colPaydate1").Value).ToShortDateString
            dtrecep.Rows(i)("PURPOSE") = dgv1.Rows(i).Cells("colstation").Value
            dtrecep.Rows(i)("INCHARGE") = dgv1.Rows(i).Cells("colincharge").Value
            dtrecep.Rows(i)("BANKNAME") = dgv1.Rows(i).Cells("colbank").Value
            dtrecep.Rows(i)("BRANCH") = dgv1.Rows(i).Cells("colbranch").Value
            dtrecep.Rows(i)("ACCOUNTNO") = dgv1.Rows(i).Cells("colaccno").Value
            dtrecep.Rows(i)("MODE") = dgv1.Rows(i).Cells("colmode").Value
            dtrecep.Rows(i)("AMOUNT") = dgv1.Rows(i).Cells("colPayment1").Value
            dtrecep.Rows(i)("CHEQUENO") = dgv1.Rows(i).Cells("colchno").Value
            ' A DBNull cheque date becomes an empty string; any other value is converted and
            ' shortened. The payment date is converted without a null check.
            dtrecep.Rows(i)("CHEQUEDATE") = If(IsDBNull(dgv1.Rows(i).Cells("colchdate").Value), "", Convert.ToDateTime(dgv1.Rows(i).Cells("colchdate").Value).ToShortDateString)
            dtrecep.Rows(i)("CHEQUEAMOUNT") = dgv1.Rows(i).Cells("colcamt").Value
            dtrecep.Rows(i)("PAYMODE") = dgv1.Rows(i).Cells("coltobank").Value
            ' Sub-totals come back from the label text through Val, so a non-numeric label gives
            ' 0.
            dtrecep.Rows(i)("TOTAMT") = Val(LBLAMT.Text)
            dtrecep.Rows(i)("CHQTOTAMT") = Val(LBLCHAMT.Text)
            dtrecep.Rows(i)("REPORTNAME") = "RECEIPT REPORT"
        Next
        Return dtrecep
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A count of 1 means only the new-row placeholder is present.
        If dgv1.Rows.Count = 1 Then
            MsgBox("No Records to Print", MsgBoxStyle.Critical)
            Exit Sub
        Else
            ' The preview receives the date range and the "ReceiptReport" type through its
            ' properties before it is shown.
            PrintPriview.FromDate = dtpFrom.Value.ToShortDateString
            PrintPriview.ToDate = dtpTo.Value.ToShortDateString
            PrintPriview.TrnType = "ReceiptReport"
            PrintPriview.Show()
        End If
    End Sub
End Class
