' Loads unsettled sales-account payment rows for one distributor within a pay-date range into a
' DataTable. The form's Trn_Type value picks which row type is read. The shared connection is
' opened only if it is closed, and it is closed again after the fill.
Imports System.Data.SqlClient
Partial Public Class salesaccountsOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a new DataTable with one row per matching salesaccounts record, limited to status 0.
    ''' </summary>
    Public Function fetchaccountdetails(ByVal company As String, ByVal fromdate As DateTime, ByVal todate As DateTime)
        Dim DT As New DataTable
        Dim selquery As String
        ' In VB an unset string compares equal to "", so it also gives the typ=0 query.
        If Trn_Type = "" Then
            ' BETWEEN keeps both range ends.
            selquery = "select invoiceno,paydate,actualamt,mode,bank,cno,camt,chdate,paidamt,slno,sid,branch,accno,checkstate,paymode from salesaccounts  where distributer=@company and (paydate between @fromdate and @todate) and status=0 and typ=0"
            Dim sda As New SqlDataAdapter(selquery, con.sqlcon())
            sda.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            sda.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            sda.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            ' Opening is skipped when the connection is already open.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            sda.Fill(DT)
            con.sqlcon.Close()
            Return DT
        Else
            ' Same query as the other branch except typ=1.
            selquery = "select invoiceno,paydate,actualamt,mode,bank,cno,camt,chdate,paidamt,slno,sid,branch,accno,checkstate,paymode from salesaccounts  where distributer=@company and (paydate between @fromdate and @todate) and status=0 and typ=1"
            Dim sda As New SqlDataAdapter(selquery, con.sqlcon())
            sda.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            sda.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            sda.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            sda.Fill(DT)
            con.sqlcon.Close()
            Return DT
        End If
    End Function
End Class
