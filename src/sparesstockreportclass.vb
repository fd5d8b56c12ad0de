''' <summary>
''' Returns all spares stock with status 0 and positive quantity, opening the shared connection if
''' it is closed. It returns Nothing when no rows come back or the first item name is null.
''' </summary>
Public Class sparesstockreportclass
    Dim con As New connectionclass

    Public Function loadreport() As DataTable
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter("select itemname,quantity,batchcode,pprice,category,subcategory from spares_stock where status=0 and quantity>0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count = 0 OrElse dt.Rows(0)(0) Is DBNull.Value Then
        Else
            Return dt
        End If
    End Function
End Class
