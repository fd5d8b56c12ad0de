Imports System.Data.SqlClient
''' <summary>
''' Stock return list: the transfer list's screen for the machines brought back into stock by
''' machineStockTransfer, whose STOCKTRANSFER_DETAILS rows carry type 'SR' (transfers out are 'ST').
''' </summary>
Public Class MachineStockReturnReport
    Inherits MachineStockTransferReport
    Overrides Function loadstocktransferdetails(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("SELECT   purpose, Name, Transdate, make, model,  meslno  FROM STOCKTRANSFER_DETAILS where transdate between @from and @to and status=0 and type='SR'", New connectionclass().sqlcon)
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 500).Value = fromdate
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 500).Value = todate
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        Return dt
    End Function
End Class
