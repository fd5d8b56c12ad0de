Imports System.Data.SqlClient
''' <summary>
''' Cash deposited into the bank (Reports > Bank Transactions > Deposit Report): the live
''' DEPOSIT_BANK rows of the year between two dates, optionally for one bank, with their total.
''' </summary>
Public Class DepositReport
    Dim con As New connectionclass
    Dim bank As New bankdetailsclass
    Dim fc As New Finantialclass

    Private Sub DepositReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        ' fetch_fina_year gives the current year's start in item 0 and its end in item 1; the year
        ' text reads "start/end".
        dt = fc.fetch_fina_year
        Try
            txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
            dtp1.Value = dt.Rows(0).Item(0)
            dtp2.Value = dt.Rows(0).Item(1)
        Catch ex As Exception
        End Try
        cbobank.Items.Clear()
        dt = bank.getbankname1_dupe
        For i As Integer = 0 To dt.Rows.Count - 1
            cbobank.Items.Add(dt.Rows(i).Item(0))
        Next
        ' The first load runs with no bank chosen, so it lists all banks.
        loadgrid()
    End Sub

    Function loaddeposits(ByVal fdate As Date, ByVal tdate As Date, ByVal bankname As String, ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        ' The dates are passed with .Date, so the range runs from midnight of fdate to midnight of
        ' tdate, both ends included.
        Dim qry As String = "select id,ddate,incharge,bank,branch,accno,amt from deposit_bank where status=0 and fina_year=@fina_year and ddate between @fdate and @tdate"
        ' A blank bank adds no filter, so every bank's deposits are listed.
        If bankname <> "" Then qry = qry & " and bank=@bank"
        Dim cn As SqlConnection = con.dupcon
        ' Rows come ordered by deposit date and then slno, so deposits on the same day keep their
        ' entry order.
        Dim da As New SqlDataAdapter(qry & " order by ddate,slno", cn)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate.Date
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate.Date
        If bankname <> "" Then da.SelectCommand.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bankname
        da.Fill(dt)
        cn.Close()
        Return dt
    End Function

    Sub loadgrid()
        Dim total As Double = 0
        Dim dt As DataTable = loaddeposits(dtp1.Value, dtp2.Value, cbobank.Text.Trim, txtfyear.Text.Trim)
        dgv.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim r As Integer = dgv.Rows.Add()
            ' colslno is a running count from 1 for display, not the table's slno.
            dgv.Rows(r).Cells("colslno").Value = i + 1
            dgv.Rows(r).Cells("colid").Value = dt.Rows(i).Item(0)
            dgv.Rows(r).Cells("coldate").Value = dt.Rows(i).Item(1)
            dgv.Rows(r).Cells("colincharge").Value = dt.Rows(i).Item(2)
            dgv.Rows(r).Cells("colbank").Value = dt.Rows(i).Item(3)
            dgv.Rows(r).Cells("colbranch").Value = dt.Rows(i).Item(4)
            dgv.Rows(r).Cells("colaccno").Value = dt.Rows(i).Item(5)
            dgv.Rows(r).Cells("colamt").Value = dt.Rows(i).Item(6)
            ' total adds up the amt column; for example, 1500 and 250.5 show as "1750.50".
            total = total + dt.Rows(i).Item(6)
        Next
        txttotal.Text = Format(total, "0.00")
    End Sub

    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        loadgrid()
    End Sub
End Class
