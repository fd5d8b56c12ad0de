''' <summary>
''' Shows payments in a grid, filtered by financial year, date range, person in charge, purpose and
''' pay mode, and builds a printable table from that grid. On load the form fills the year, the
''' person list and the purpose list. Every filter change calls the search path, so the grid is
''' always rebuilt from the current filters through loadgrid. loadgrid chooses one of eight op query
''' methods according to which filters are "All", copies the rows into dgv1 and sums the amounts
''' into three labels. PAYMENTPRINT then reads dgv1 and those labels, so it reflects only the last
''' search.
''' </summary>
Public Class paymentreport
    Dim con As New connectionclass
    Dim fy As New Finantialclass
    Dim op As New operations

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        loadgrid()
    End Sub

    Private Sub paymentreport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, j As Integer
        Dim dtyear As New DataTable
        Dim incharge As New DataTable
        Dim dtin As New DataTable
        ' Setting SelectedIndex here raises the SelectedIndexChanged handlers, so loadgrid already
        ' runs before txtfyear is filled and before the incharge items are added. Index 0
        ' therefore refers to items already in the combo boxes at design time.
        cbxPaymode.SelectedIndex = 0
        cbxName.SelectedIndex = 0

        ' Only the first row of the year table is used: column 0 is the start and column 1 the
        ' end, so a year of 2023 and 2024 shows as "2023/2024".
        dtyear = fy.fetch_fina_year()

        txtfyear.Text = dtyear.Rows(0)(0) & "/" & dtyear.Rows(0)(1)
        ' The person and purpose lists are loaded for the text built just above, so they depend on
        ' that "start/end" format.
        incharge = op.fetch_incharge(txtfyear.Text.Trim())
        For i = 0 To incharge.Rows.Count - 1
            cbxName.Items.Add(incharge.Rows(i)(0))
        Next i
        dtin = op.fetch_purpose(txtfyear.Text.Trim())
        For j = 0 To dtin.Rows.Count - 1
            cbxPurpose.Items.Add(dtin.Rows(j)(0))
        Next
        ' Assigning the start date raises dtpFrom_ValueChanged, so the grid is searched again,
        ' this time with the financial year filled in.
        dtpFrom.Value = dtyear.Rows(0)(0)

    End Sub

    Public Sub loadgrid()
        Dim i, n As Integer
        Dim dt As New DataTable
        Dim total As Double = 0
        Dim G_total As Double = 0
        Dim chqamt As Double = 0
        ' Both tables are emptied so repeated searches replace the rows rather than add to them.
        dt.Rows.Clear()
        dgv1.Rows.Clear()

        ' The three filters give eight All/not-All combinations, and each branch below handles
        ' exactly one of them, so dt is always set by one query. Only this first branch passes the
        ' dates through Value.ToShortDateString; the others pass the picker text.
        If cbxName.Text.Trim <> "All" And cbxPaymode.Text.Trim <> "All" And cbxPurpose.Text.Trim <> "All" Then
            dt = op.searchpayment(dtpFrom.Value.ToShortDateString(), dtpTo.Value.ToShortDateString(), cbxName.Text.Trim(), cbxPurpose.Text.Trim(), txtfyear.Text.Trim(), cbxPaymode.Text.Trim())
        ElseIf cbxName.Text.Trim = "All" And cbxPaymode.Text.Trim = "All" And cbxPurpose.Text.Trim = "All" Then
            dt = op.searchpayment1(txtfyear.Text.Trim, dtpFrom.Text.Trim, dtpTo.Text.Trim)
        ElseIf cbxName.Text.Trim = "All" And cbxPaymode.Text.Trim <> "All" And cbxPurpose.Text.Trim = "All" Then
            dt = op.searchpayment2(txtfyear.Text.Trim, dtpFrom.Text.Trim, dtpTo.Text.Trim, cbxPaymode.Text.Trim)
        ElseIf cbxName.Text.Trim <> "All" And cbxPaymode.Text.Trim = "All" And cbxPurpose.Text.Trim = "All" Then
            dt = op.searchpayment3(txtfyear.Text.Trim, dtpFrom.Text.Trim, dtpTo.Text.Trim, cbxName.Text.Trim)
        ElseIf cbxName.Text.Trim = "All" And cbxPaymode.Text.Trim = "All" And cbxPurpose.Text.Trim <> "All" Then
            dt = op.searchpayment4(txtfyear.Text.Trim, dtpFrom.Text.Trim, dtpTo.Text.Trim, cbxPurpose.Text.Trim)
        ElseIf cbxName.Text.Trim <> "All" And cbxPaymode.Text.Trim = "All" And cbxPurpose.Text.Trim <> "All" Then
            dt = op.searchpayment5(txtfyear.Text.Trim, dtpFrom.Text.Trim, dtpTo.Text.Trim, cbxName.Text.Trim, cbxPurpose.Text.Trim)
        ElseIf cbxName.Text.Trim = "All" And cbxPaymode.Text.Trim <> "All" And cbxPurpose.Text.Trim <> "All" Then
            dt = op.searchpayment6(txtfyear.Text.Trim, dtpFrom.Text.Trim, dtpTo.Text.Trim, cbxPaymode.Text.Trim, cbxPurpose.Text.Trim)
        ElseIf cbxName.Text.Trim <> "All" And cbxPaymode.Text.Trim <> "All" And cbxPurpose.Text.Trim = "All" Then
            dt = op.searchpayment7(txtfyear.Text.Trim, dtpFrom.Text.Trim, dtpTo.Text.Trim, cbxName.Text.Trim, cbxPaymode.Text.Trim)
        End If


        ' Columns are read by position, so the query result must keep this order of 13 columns:
        ' id, purpose, incharge, bank, account, mode, cheque number, cheque date, date, amount,
        ' cheque amount, branch, pay mode.
        For i = 0 To dt.Rows.Count - 1
            ' NewRowIndex is the index the added row will occupy, which lets the cells be set by
            ' index right after Rows.Add.
            n = dgv1.NewRowIndex
            dgv1.Rows.Add()
            dgv1.Rows(n).Cells("colslno").Value = i + 1
            dgv1.Rows(n).Cells("colid").Value = dt.Rows(i)(0)
            dgv1.Rows(n).Cells("colpurpose").Value = dt.Rows(i)(1)
            dgv1.Rows(n).Cells("colincharge").Value = dt.Rows(i)(2)
            dgv1.Rows(n).Cells("colbank").Value = dt.Rows(i)(3)
            dgv1.Rows(n).Cells("colaccno").Value = dt.Rows(i)(4)
            dgv1.Rows(n).Cells("colmode").Value = dt.Rows(i)(5)
            dgv1.Rows(n).Cells("colchequeno").Value = dt.Rows(i)(6)
            dgv1.Rows(n).Cells("colchequedate").Value = dt.Rows(i)(7)
            dgv1.Rows(n).Cells("coldate").Value = dt.Rows(i)(8)
            dgv1.Rows(n).Cells("colamt").Value = dt.Rows(i)(9)
            dgv1.Rows(n).Cells("colchequeamt").Value = dt.Rows(i)(10)
            dgv1.Rows(n).Cells("colbranch").Value = dt.Rows(i)(11)
            dgv1.Rows(n).Cells("colpaymode").Value = dt.Rows(i)(12)

            ' The three running sums are kept separately. For rows with amounts 500/200 and 300/0,
            ' total is 800, chqamt is 200 and G_total is 1000.
            chqamt = Val(chqamt) + Val(dgv1.Rows(n).Cells("colchequeamt").Value)
            total = Val(total) + Val(dgv1.Rows(n).Cells("colamt").Value)
            G_total = G_total + Val(dgv1.Rows(n).Cells("colamt").Value) + Val(dgv1.Rows(n).Cells("colchequeamt").Value)
        Next
        lblAmt.Text = total
        lblchamt.Text = chqamt
        txtTotal.Text = G_total

    End Sub

    ''' <summary>
    ''' Builds one report row per grid row, with the date range, the three totals and the report
    ''' name repeated on every row. This lets a report layout read the header and footer values from
    ''' any row.
    ''' </summary>
    Public Function PAYMENTPRINT() As DataTable
        Dim dtreport As New DataTable

        dtreport.Columns.Add("REPORTNAME")
        dtreport.Columns.Add("FDATE")
        dtreport.Columns.Add("TODATE")
        dtreport.Columns.Add("SLNO")
        dtreport.Columns.Add("DATE")
        dtreport.Columns.Add("PURPOSE")
        dtreport.Columns.Add("INCHARGE")
        dtreport.Columns.Add("BANKNAME")
        dtreport.Columns.Add("BRANCH")
        dtreport.Columns.Add("ACCOUNTNO")
        dtreport.Columns.Add("MODE")
        dtreport.Columns.Add("AMOUNT")
        dtreport.Columns.Add("CHEQUENO")
        dtreport.Columns.Add("CHEQUEDATE")
        dtreport.Columns.Add("CHEQUEAMOUNT")
        dtreport.Columns.Add("PAYMODE")
        dtreport.Columns.Add("GRANDTOT")
        dtreport.Columns.Add("TOTAMT")
        dtreport.Columns.Add("CHQTOTAMT")

        Dim i As Integer
        ' The loop stops at Count - 2 to leave out the grid's trailing new-entry row. That is the
        ' same row reserved through NewRowIndex in loadgrid.
        For i = 0 To dgv1.Rows.Count - 2

            dtreport.Rows.Add()
            dtreport.Rows(i)("FDATE") = dtpFrom.Value.ToShortDateString().Trim
            dtreport.Rows(i)("TODATE") = dtpTo.Value.ToShortDateString().Trim
            dtreport.Rows(i)("GRANDTOT") = txtTotal.Text.Trim()
            dtreport.Rows(i)("SLNO") = dgv1.Rows(i).Cells("colslno").Value
            dtreport.Rows(i)("DATE") = Convert.ToDateTime(dgv1.Rows(i).Cells("coldate").Value).ToShortDateString()
            dtreport.Rows(i)("PURPOSE") = dgv1.Rows(i).Cells("colpurpose").Value
            dtreport.Rows(i)("INCHARGE") = dgv1.Rows(i).Cells("colincharge").Value
            dtreport.Rows(i)("BANKNAME") = dgv1.Rows(i).Cells("colbank").Value
            dtreport.Rows(i)("BRANCH") = dgv1.Rows(i).Cells("colbranch").Value
            dtreport.Rows(i)("ACCOUNTNO") = dgv1.Rows(i).Cells("colaccno").Value
            dtreport.Rows(i)("MODE") = dgv1.Rows(i).Cells("colmode").Value
            dtreport.Rows(i)("AMOUNT") = dgv1.Rows(i).Cells("colamt").Value
            dtreport.Rows(i)("CHEQUENO") = dgv1.Rows(i).Cells("colchequeno").Value
            ' A cheque date that is DBNull is left empty in the report row rather than passed to
            ' Convert.ToDateTime.
            If Not IsDBNull(dgv1.Rows(i).Cells("colchequedate").Value) Then
                dtreport.Rows(i)("CHEQUEDATE") = Convert.ToDateTime(dgv1.Rows(i).Cells("colchequedate").Value).ToShortDateString()
            End If
            dtreport.Rows(i)("CHEQUEAMOUNT") = dgv1.Rows(i).Cells("colchequeamt").Value
            dtreport.Rows(i)("PAYMODE") = dgv1.Rows(i).Cells("colpaymode").Value
            ' The totals are read back from the labels set by loadgrid rather than summed again.
            dtreport.Rows(i)("TOTAMT") = Val(lblAmt.Text)
            dtreport.Rows(i)("CHQTOTAMT") = Val(lblchamt.Text)
            dtreport.Rows(i)("REPORTNAME") = "PAYMENT REPORT"
        Next
        Return dtreport
    End Function

    ''' <summary>
    ''' Each of these handlers reruns the search through btnSearch_Click, so the grid follows every
    ''' change of a filter or date.
    ''' </summary>
    Private Sub cbxPurpose_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxPurpose.SelectedIndexChanged
        btnSearch_Click(sender, e)
    End Sub

    Private Sub cbxName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxName.SelectedIndexChanged
        btnSearch_Click(sender, e)
    End Sub

    Private Sub cbxPaymode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxPaymode.SelectedIndexChanged
        btnSearch_Click(sender, e)
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        btnSearch_Click(sender, e)
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        btnSearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Typing in the purpose box also reruns the search, which includes text that matches no list
    ''' item.
    ''' </summary>
    Private Sub cbxPurpose_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxPurpose.TextChanged
        btnSearch_Click(sender, e)
    End Sub

    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        ' A count of 1 means the grid holds only its new-entry row, so there are no records.
        If dgv1.Rows.Count = 1 Then
            MsgBox("No Records to Print", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The print preview receives only the date range and a type tag here, as the shared
        ' properties it reads before being shown.
        PrintPriview.FromDate = dtpFrom.Value.ToShortDateString()
        PrintPriview.ToDate = dtpTo.Value.ToShortDateString()
        PrintPriview.TrnType = "PaymentReport"
        PrintPriview.Show()
    End Sub
End Class
