' Reads payment rows for one distributor from the purchaseaccounts table for the
' purchaseaccountsOld form. fetchaccountdetails returns the status 0 rows whose paydate falls in a
' range, while loadtotalsPMT returns the summed amounts for the distributor's status 0, typ 1
' rows. Both methods use the shared con.sqlcon connection: they open it only if it is closed and
' close it before returning data.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Math
Imports System.IndexOutOfRangeException
Imports System.ArgumentOutOfRangeException

Partial Public Class purchaseaccountsOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No return type is declared, so the result is an Object that holds the filled DataTable.
    ''' BETWEEN includes both dates, so rows dated exactly fromdate or todate are kept.
    ''' </summary>
    Public Function fetchaccountdetails(ByVal company As String, ByVal fromdate As Date, ByVal todate As Date)
        Try
            ' An empty Trn_Type selects typ=0 rows and any other value selects typ=1 rows. The two
            ' branches differ only in that filter.
            If Trn_Type = "" Then
                Dim dt2 As New DataTable
                Dim str2 As String = "select purchase_no,paydate,actualamt,mode,bank,cno,camt,chdate,paidamt,slno ,pid,branch,accno,checkstate from purchaseaccounts  where distributer=@company and (paydate between @fromdate and @todate) and status=0 and typ=0"
                Dim cmd As New SqlDataAdapter(str2, con.sqlcon)
                cmd.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
                cmd.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
                cmd.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
                If con.sqlcon.State = ConnectionState.Closed Then
                    con.sqlcon.Open()
                End If
                cmd.Fill(dt2)
                ' An empty result has no Rows(0), so this line raises the IndexOutOfRangeException
                ' caught below, and the caller gets Nothing. A DBNull first column also ends with
                ' Nothing.
                If IsDBNull(dt2.Rows(0).Item(0)) Then
                Else
                    con.sqlcon.Close()
                    Return dt2
                End If
            Else
                Dim dt2 As New DataTable
                Dim str2 As String = "select purchase_no,paydate,actualamt,mode,bank,cno,camt,chdate,paidamt,slno ,pid,branch,accno,checkstate from purchaseaccounts  where distributer=@company and (paydate between @fromdate and @todate) and status=0 and typ=1"
                Dim cmd As New SqlDataAdapter(str2, con.sqlcon)
                cmd.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
                cmd.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
                cmd.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
                If con.sqlcon.State = ConnectionState.Closed Then
                    con.sqlcon.Open()
                End If
                cmd.Fill(dt2)
                If IsDBNull(dt2.Rows(0).Item(0)) Then
                Else
                    con.sqlcon.Close()
                    Return dt2
                End If
            End If

        Catch ex As IndexOutOfRangeException

        End Try
    End Function
    ''' <summary>
    ''' Returns a two-item list: the sum of actualamt, then the sum of paidamt plus the sum of camt.
    ''' </summary>
    Public Function loadtotalsPMT(ByVal distributer As String) As ArrayList
        Dim ar1 As New ArrayList
        Dim a2 As New ArrayList
        ' Both branches run the same query. Only this Else branch catches errors, which it reports
        ' in a message box.
        If CheckIsDebtor = False Then
            Dim sq As New SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from purchaseaccounts where distributer=@id and status=0 and typ=1", con.sqlcon)

            sq.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim r12 As SqlDataReader = sq.ExecuteReader
            ' An aggregate with no GROUP BY returns exactly one row. For example, rows with
            ' actualamt 100 and 50, paidamt 30 and 0, and camt 20 and 10 give [150, 60]. With no
            ' matching rows, both items are DBNull.
            While r12.Read = True
                ar1.Add(r12.Item(0))
                ar1.Add(r12.Item(1))
            End While
            r12.Close()
            con.sqlcon.Close()
        Else
            Try
                Dim sq As New SqlCommand("select sum(actualamt),sum(paidamt)+sum(camt) from purchaseaccounts where distributer=@id and status=0 and typ=1", con.sqlcon)

                sq.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = distributer
                If con.sqlcon.State = ConnectionState.Closed Then
                    con.sqlcon.Open()
                End If
                Dim r12 As SqlDataReader = sq.ExecuteReader
                While r12.Read = True
                    a2.Add(r12.Item(0))
                    a2.Add(r12.Item(1))
                End While
                r12.Close()
                con.sqlcon.Close()

                ' If the query fails before this line, ar1 stays empty.
                ar1 = a2
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        Return ar1
    End Function

End Class
