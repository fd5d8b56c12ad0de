' Builds a DataTable of stamped machines still in stock: stamping rows flagged stamped, active and
' unsold whose serial, model and company are not found in any detail of a 'Stock_Transfer' header.
' An optional company or model prefix narrows the result. The shared connection is opened only if
' closed, and closed after the fill.
Imports System.Data.SqlClient
Imports evleto.connectionclass
Public Class stampedstockreportclass
    Dim con As New connectionclass

    Public Function loadstampedreport(ByVal ch As String, ByVal opt As String) As DataTable
        ' Any exception ends in the empty Catch and the function returns Nothing.
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter
            ' "ch" picks the filter: "company" or "model" match opt as a prefix, so "AB" becomes
            ' "AB%". Any other value returns all rows and ignores opt.
            If ch = "company" Then
                ' A row is matched by concatenating meslno, model and company against the transfer
                ' detail's meslno, model and make. The same prefix also narrows the subquery.
                da = New SqlDataAdapter("SELECT   company,  Model,meslno,machine_id FROM  stamping_details where stampstatus=1 and status=0 and soldstatus=0 and (meslno + model + company) not in( select d.meslno + d.model + d.make from stocktransfer_details d inner join StockTransfer_master h on d.transid=h.transid where h.type='Stock_Transfer' and company like @company) and company like @company", con.sqlcon)
                da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = opt & "%"
            ElseIf ch = "model" Then
                da = New SqlDataAdapter("SELECT   company,  Model,meslno,machine_id FROM  stamping_details where stampstatus=1 and status=0 and soldstatus=0  and (meslno + model + company) not in( select d.meslno + d.model + d.make  from stocktransfer_details d inner join StockTransfer_master h on d.transid=h.transid where h.type='Stock_Transfer' and model like @Model ) and model like @model", con.sqlcon)
                da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = opt & "%"
            Else
                da = New SqlDataAdapter("SELECT   company,  Model,meslno,machine_id FROM  stamping_details where stampstatus=1 and status=0 and soldstatus=0 and (meslno + model + company) not in( select d.meslno + d.model + d.make  from stocktransfer_details d inner join StockTransfer_master h on d.transid=h.transid where h.type='Stock_Transfer')", con.sqlcon)
            End If

            ' Opening only when closed avoids an error on a connection that is already open.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
        End Try
    End Function

End Class
