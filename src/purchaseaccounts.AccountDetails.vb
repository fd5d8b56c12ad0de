' Loads a supplier's status-0 purchase-account entries for a date range into the payment grid,
' then fills the total, paid and balance boxes used to make a payment. fetchdetails drives the
' work: it calls fetchaccountdetails for the rows, then loadtotalsPMT (or the one on pa when
' Trn_Type is empty) for the sums, and works out the balance. All three share the connection
' con.sqlcon and open it only when it is closed. Trn_Type and CheckIsDebtor decide which rows are
' listed and whether paid amounts are added to or taken from the total.
Imports System
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class purchaseaccounts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the grid and total boxes, then rebuilds them. If anything fails, the Catch path still
    ''' fills the totals so the form can be used for paying.
    ''' </summary>
    Public Sub fetchdetails()
        Dim dt As New DataTable
        Dim ar As New ArrayList
        Try
            Dim row As Integer
            dgv.Rows.Clear()
            txttotalamt.Clear()
            txtBalance.Clear()
            ' The short date strings convert back to Date, so both bounds reach the query at
            ' midnight. When the lookup returns Nothing, the loop is skipped and only the totals
            ' are shown.
            dt = fetchaccountdetails(Me.cbosuper.Text.Trim, Me.dtpFrom.Value.ToShortDateString(), Me.dtpTo.Value.ToShortDateString)
            If dt IsNot Nothing Then

                For i = 0 To dt.Rows.Count - 1
                    row = dgv.NewRowIndex
                    dgv.Rows.Add()
                    ' Columns 2 to 11 take query fields 0 to 9 in order, purchase_no through slno.
                    ' The named columns below take pid, branch, accno, checkstate and paymode.
                    dgv.Rows(Me.i).Cells(2).Value = dt.Rows(i).Item(0)
                    dgv.Rows(Me.i).Cells(3).Value = dt.Rows(i).Item(1)
                    dgv.Rows(Me.i).Cells(4).Value = dt.Rows(i).Item(2)
                    dgv.Rows(Me.i).Cells(5).Value = dt.Rows(i).Item(3)
                    dgv.Rows(Me.i).Cells(6).Value = dt.Rows(i).Item(4)
                    dgv.Rows(Me.i).Cells(7).Value = dt.Rows(i).Item(5)
                    dgv.Rows(Me.i).Cells(8).Value = dt.Rows(i).Item(6)
                    dgv.Rows(Me.i).Cells(9).Value = dt.Rows(i).Item(7)
                    dgv.Rows(Me.i).Cells(10).Value = dt.Rows(i).Item(8)
                    dgv.Rows(Me.i).Cells(11).Value = dt.Rows(i).Item(9)
                    dgv.Rows(Me.i).Cells("colpid").Value = dt.Rows(i).Item(10)
                    dgv.Rows(Me.i).Cells("colBranch").Value = dt.Rows(i).Item(11)
                    dgv.Rows(Me.i).Cells("colAccno").Value = dt.Rows(i).Item(12)
                    dgv.Rows(Me.i).Cells("colCheckstate").Value = dt.Rows(i).Item(13)
                    ' A NULL paymode becomes an empty string, so the group-box test below sees no
                    ' value.
                    dgv.Rows(Me.i).Cells("colGroup").Value = IIf(IsDBNull(dt.Rows(i).Item(14)) = True, "", dt.Rows(i).Item(14))
                    ' Only the first row's group is copied, and only while the box is still empty.
                    ' Later rows never overwrite it.
                    If txtGroup.Text.Trim() = "" Then
                        txtGroup.Text = dgv.Rows(0).Cells("colGroup").Value
                    End If
                    ' This label is overwritten on each pass, so it ends with the typ of the last
                    ' row.
                    lblType.Text = dt.Rows(i).Item(15)

                Next
            End If

            ' An empty Trn_Type takes the totals from pa; otherwise the local loadtotalsPMT is
            ' used. The name is upper-cased here but not in the row query.
            If Trn_Type = "" Then
                ar = pa.loadtotalsPMT(cbosuper.Text.Trim().ToUpper())
            Else
                ar = loadtotalsPMT(cbosuper.Text.Trim().ToUpper())
            End If

            ' Item 0 is the summed actual amount and item 1 is the paid plus cheque amount. An
            ' empty list makes these lines throw, which sends control to the Catch path.
            txttotalamt.Text = Math.Round(ar.Item(0), 2)
            txtpaidamt.Text = Math.Round(ar.Item(1), 2)


            If Trn_Type = "" Then
                txtBalance.Text = Math.Round(Val(txttotalamt.Text) - Val(txtpaidamt.Text), 2)
            Else
                ' For a debtor the paid figure is added instead of subtracted. With a total of
                ' 1000 and paid of 400 the balance is 1400, otherwise 600.
                If CheckIsDebtor Then


                    txtBalance.Text = Math.Round(Val(txttotalamt.Text) + Val(txtpaidamt.Text), 2)
                Else
                    txtBalance.Text = Math.Round(Val(txttotalamt.Text) - Val(txtpaidamt.Text), 2)
                End If
            End If
            ' The balance is copied to both the grand-total and balance-amount boxes, so payment
            ' entry starts from it.
            txtGtotal.Text = txtBalance.Text

            txtBAmt.Text = txtGtotal.Text.Trim()

            btnPay.Enabled = True
            txtPAmt.Focus()
            ' Locks the supplier so the loaded rows and totals stay tied to the selected name.
            cbosuper.Enabled = False
            If txtGroup.Text <> "" Then
                txtGroup.Enabled = False
            End If

        Catch ex As Exception
            ' This path runs when the grid load fails. Here the balance follows the same rules as
            ' the main path, and any error raised in this block is silently
            ' ignored.
            clear1()
            Try


                If Trn_Type = "" Then
                    ar = pa.loadtotalsPMT(cbosuper.Text.Trim().ToUpper())
                Else
                    ar = loadtotalsPMT(cbosuper.Text.Trim().ToUpper())
                End If

                txttotalamt.Text = Math.Round(ar.Item(0), 2)
                txtpaidamt.Text = Math.Round(ar.Item(1), 2)


                If Trn_Type <> "" AndAlso CheckIsDebtor Then
                    txtBalance.Text = Math.Round(Val(txttotalamt.Text) + Val(txtpaidamt.Text), 2)
                Else
                    txtBalance.Text = Math.Round(Val(txttotalamt.Text) - Val(txtpaidamt.Text), 2)
                End If
                txtGtotal.Text = txtBalance.Text

                txtBAmt.Text = txtGtotal.Text.Trim()

                btnPay.Enabled = True

                cbosuper.Enabled = False
                If txtGroup.Text <> "" Then
                    txtGroup.Enabled = False
                End If
                txtPAmt.Focus()
            Catch ex1 As Exception

            End Try

        End Try
    End Sub
    ''' <summary>
    ''' No return type is declared, so it returns Object. That is the filled table, or Nothing when
    ''' the table is empty or its first row's first column is NULL.
    ''' </summary>
    Public Function fetchaccountdetails(ByVal company As String, ByVal fromdate As Date, ByVal todate As Date)
        Try
            ' With an empty Trn_Type only typ=0 rows are listed; otherwise every typ with status 0
            ' for the supplier is listed.
            If Trn_Type = "" Then

                Dim dt As New DataTable
                Dim str As String = "select purchase_no,paydate,actualamt,mode,bank,cno,camt,chdate,paidamt,slno" & _
                                    " ,pid,branch,accno,checkstate,paymode,typ" & _
                                   " from purchaseaccounts " & _
                                   " where distributer=@company and (paydate between @fromdate and @todate) and status=0 and typ=0"
                Dim da As New SqlDataAdapter(str, con.sqlcon)

                da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company

                da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
                da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate

                If con.sqlcon.State = ConnectionState.Closed Then
                    con.sqlcon.Open()
                End If
                da.Fill(dt)
                ' On an empty table, Rows(0) raises IndexOutOfRangeException. The Catch below
                ' absorbs it and the function ends with Nothing.
                If dt.Rows(0).Item(0) Is DBNull.Value Then
                    Exit Function
                Else
                    ' The connection is closed only on this returning path.
                    con.sqlcon.Close()
                    Return dt
                End If
            Else
                Dim dt As New DataTable
                Dim str As String = "select purchase_no,paydate,actualamt,mode,bank,cno,camt,chdate,paidamt,slno" & _
                                    " ,pid,branch,accno,checkstate,paymode,typ" & _
                                   " from purchaseaccounts " & _
                                   " where distributer=@company and (paydate between @fromdate and @todate) and status=0 "
                Dim da As New SqlDataAdapter(str, con.sqlcon)

                da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company

                da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
                da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate

                If con.sqlcon.State = ConnectionState.Closed Then
                    con.sqlcon.Open()
                End If
                da.Fill(dt)
                If dt.Rows(0).Item(0) Is DBNull.Value Then
                    Exit Function
                Else
                    con.sqlcon.Close()
                    Return dt
                End If
            End If
        Catch ex As IndexOutOfRangeException

        End Try
    End Function
    ''' <summary>
    ''' Both branches run the same aggregate over every status-0 entry for the supplier, ignoring
    ''' dates and typ. They differ only in how errors are handled.
    ''' </summary>
    Public Function loadtotalsPMT(ByVal distributer As String) As ArrayList
        Dim ar As New ArrayList
        Dim ar1 As New ArrayList
        ' This branch has no Try, so database errors reach fetchdetails' Catch.
        If CheckIsDebtor = False Then


            ' Without GROUP BY, the aggregate yields exactly one row, so the list holds two items.
            ' If either sum is NULL, the added second value is NULL.
            Dim cmd As New SqlClient.SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from purchaseaccounts where distributer=@id and status=0 ", con.sqlcon)
            cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            While dr.Read()

                ar.Add(dr.Item(0))
                ar.Add(dr.Item(1))

            End While
            dr.Close()
            con.sqlcon.Close()
            Return ar
        Else
            ' Here a database error shows a message box and falls through to return the empty
            ' list. Indexing that list in the caller then fails.
            Try


                Dim cmd As New SqlClient.SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from purchaseaccounts where distributer=@id and status=0 ", con.sqlcon)
                cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
                If con.sqlcon.State = ConnectionState.Closed Then
                    con.sqlcon.Open()
                End If


                Dim dr As SqlDataReader
                dr = cmd.ExecuteReader()
                While dr.Read()

                    ar1.Add(dr.Item(0))
                    ar1.Add(dr.Item(1))

                End While
                dr.Close()
                con.sqlcon.Close()
                Return ar1
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        Return ar
    End Function

End Class
