' Loads the unsettled (status=0) account rows for the distributor named in cbosuper into the grid
' dgv, then fills the total, paid and balance boxes and locks the distributor box so a payment can
' be entered. fetchdetails first asks con.dupcon whether any matching row exists at all. It then
' pulls the date-ranged rows through fetchaccountdetails and the totals through pa.loadtotals or
' loadtotalsRCT, chosen by whether Trn_Type is empty. loadtotalsRCT falls back from salesaccounts
' to purchaseaccounts when the sales sum is null. Each query opens its connection only if it is
' closed and closes it afterwards.
Imports System.Data.SqlClient
Partial Public Class salesaccounts
    Inherits System.Windows.Forms.Form

    Public Sub fetchdetails()
        Dim dt As New DataTable
        Dim list As New ArrayList

        Try
            ' The loop below writes to dgv.Rows(i), so grid row i must line up with table row i;
            ' without this clear, new rows would be appended after old ones while the loop
            ' overwrote the old ones.
            dgv.Rows.Clear()

            txttotalamt.Clear()
            txtBalance.Clear()
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            ' This existence check ignores the date range, so found can be true while
            ' fetchaccountdetails returns no rows; the totals are still loaded in that case.
            Dim sql As String = "Select * from salesaccounts where distributer=@customer and status=0 "
            cmd = New SqlCommand(sql, con.dupcon)
            cmd.Parameters.Add("@customer", SqlDbType.VarChar, 550).Value = cbosuper.Text.Trim()


            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            dr = cmd.ExecuteReader
            Dim found As Boolean = dr.HasRows
            dr.Close()

            con.dupcon.Close()
            Dim selectedRowIndex As Integer
            If found Then
                ' The short date strings are converted back to Date parameters, so the time of day
                ' is dropped and both bounds fall at midnight.
                dt = fetchaccountdetails(cbosuper.Text.Trim(), dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
                For i = 0 To dt.Rows.Count - 1
                    selectedRowIndex = dgv.NewRowIndex()
                    dgv.Rows.Add()
                    ' Table columns 0 to 9 go in order to grid cells 2 to 11, for example
                    ' invoiceno to cell 2 and slno to cell 11; cells 0 and 1 are not filled here.
                    dgv.Rows(i).Cells(2).Value = dt.Rows(i)(0)
                    dgv.Rows(i).Cells(3).Value = dt.Rows(i)(1)
                    dgv.Rows(i).Cells(4).Value = dt.Rows(i)(2)
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i)(3)
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i)(4)
                    dgv.Rows(i).Cells(7).Value = dt.Rows(i)(5)
                    dgv.Rows(i).Cells(8).Value = dt.Rows(i)(6)
                    dgv.Rows(i).Cells(9).Value = dt.Rows(i)(7)
                    dgv.Rows(i).Cells(10).Value = dt.Rows(i)(8)
                    dgv.Rows(i).Cells(11).Value = dt.Rows(i)(9)
                    ' The remaining columns go by name: sid, branch, accno and checkstate, then
                    ' paymode into colNaration.
                    dgv.Rows(i).Cells("colSid").Value = dt.Rows(i)(10)
                    dgv.Rows(i).Cells("colBranch").Value = dt.Rows(i)(11)
                    dgv.Rows(i).Cells("colAccno").Value = dt.Rows(i)(12)
                    dgv.Rows(i).Cells("colCheckstate").Value = dt.Rows(i)(13)
                    dgv.Rows(i).Cells("colNaration").Value = dt.Rows(i)(14)
                    ' Only the first row's paymode is taken, and only when txtGroup is still
                    ' empty.
                    If txtGroup.Text.Trim = "" Then
                        txtGroup.Text = dt.Rows(i)(14)
                    End If
                    ' Overwritten on each pass, so lblTyp ends up with the typ of the last row.
                    lblTyp.Text = dt.Rows(i)(15)
                Next
                ' The totals lookup receives the upper-cased distributor, while the row queries
                ' receive it as typed.
                If Trn_Type = "" Then
                    list = pa.loadtotals(cbosuper.Text.Trim.ToUpper)
                Else
                    list = loadtotalsRCT(cbosuper.Text.Trim.ToUpper)
                End If
                ' list(0) is the total and list(1) the paid amount. The balance is computed from
                ' the already rounded texts, for example 1000.456 and 400.2 give 1000.46 - 400.2 =
                ' 600.26.
                txttotalamt.Text = Math.Round(list(0), 2)
                txtpaidamt.Text = Math.Round(list(1), 2)
                txtBalance.Text = Math.Round(Val(txttotalamt.Text) - Val(txtpaidamt.Text), 2)
                txtGtotal.Text = txtBalance.Text
                txtBAmt.Text = txtGtotal.Text.Trim
                btnPay.Enabled = True

                ' Locks the distributor once its rows are loaded, so the displayed figures stay
                ' tied to that distributor.
                cbosuper.Enabled = False
                If txtGroup.Text <> "" Then
                    txtGroup.Enabled = False
                End If

                txtPAmt.Focus()
                ' changes() runs only after every amount box has been filled.
                Call changes()
            Else
                MsgBox("No such Record")
                Exit Sub

            End If
        Catch ex As Exception
            ' If loading the grid fails, the form is cleared and the totals are still fetched and
            ' shown. Unlike the normal path, txtGroup is left alone here.
            clear1()
            Try
                If Trn_Type = "" Then
                    list = pa.loadtotals(cbosuper.Text.Trim.ToUpper)
                Else
                    list = loadtotalsRCT(cbosuper.Text.Trim.ToUpper)
                End If
                txttotalamt.Text = Math.Round(list(0), 2)
                txtpaidamt.Text = Math.Round(list(1), 2)
                txtBalance.Text = Math.Round(Val(txttotalamt.Text) - Val(txtpaidamt.Text), 2)
                txtGtotal.Text = txtBalance.Text
                txtBAmt.Text = txtGtotal.Text.Trim
                btnPay.Enabled = True

                cbosuper.Enabled = False
                txtPAmt.Focus()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Critical)

            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Returns the sum of actualamt and the sum of paidamt plus camt over status 0 rows. A SQL SUM
    ''' over no rows still returns one row of NULLs, so HasRows is true and array(0) is DBNull; the
    ''' purchaseaccounts query then runs instead. The second value is also NULL if either sum is
    ''' NULL.
    ''' </summary>
    Function loadtotalsRCT(ByVal distributer As String) As ArrayList
            Dim array As New ArrayList
            Dim arr As New ArrayList
            Dim cmd As New SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from salesaccounts where distributer=@id and status=0  ", con.sqlcon)
            cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            If dr.HasRows Then
                While dr.Read()

                    array.Add(dr(0))
                    array.Add(dr(1))


                End While
                dr.Close()
                con.sqlcon.Close()
                If IsDBNull(array(0)) Then
                Else
                    Return array
                End If
            End If

            Dim cmd1 As New SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from purchaseaccounts where distributer=@id and status=0", con.sqlcon)
            cmd1.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim dr1 As SqlDataReader = cmd1.ExecuteReader()
            While dr1.Read()

                arr.Add(dr1(0))
                arr.Add(dr1(1))


            End While
            dr1.Close()
            con.sqlcon.Close()
            ' The purchaseaccounts result is returned as read, even if its sums are NULL as well.
            array = arr
            Return array
    End Function


    ''' <summary>
    ''' Both Trn_Type branches return the same 16 columns in the order fetchdetails maps them, with
    ''' paydate limited to the inclusive range fromdate to todate.
    ''' </summary>
    Function fetchaccountdetails(ByVal company As String, ByVal fromdate As Date, ByVal todate As Date)
        Dim dt As New DataTable
        If Trn_Type = "" Then
            Dim sql As String = "select invoiceno,paydate,actualamt,mode,bank,cno,camt,chdate,paidamt,slno,sid,branch,accno,checkstate,paymode,typ from salesaccounts  where distributer=@company and (paydate between @fromdate and @todate) and status=0 "
            Dim sda As New SqlDataAdapter(sql, con.sqlcon)
            sda.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            sda.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            sda.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            sda.Fill(dt)
            con.sqlcon.Close()
            Return dt
        Else
            Dim sql As String = "select invoiceno,paydate,actualamt,mode,bank,cno,camt,chdate,paidamt,slno,sid,branch,accno,checkstate,paymode,typ from salesaccounts  where distributer=@company and (paydate between @fromdate and @todate) and status=0 "
            Dim sda As New SqlDataAdapter(sql, con.sqlcon)
            sda.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            sda.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            sda.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            sda.Fill(dt)
            con.sqlcon.Close()
            Return dt
        End If
    End Function

End Class
