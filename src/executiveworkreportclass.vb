Imports System.Data.SqlClient
''' <summary>
''' Data access for the sales-executive report: the executive list and the machines each one sold.
''' </summary>
Public Class executiveworkreportclass
    Dim con As New connectionclass
    Dim bc As New balanceclass

    ''' <summary>
    ''' Active staff with designation "Sales Executive" (balanceclass.loadexecutive).
    ''' </summary>
    Function loadexecutive() As ArrayList
        Return bc.loadexecutive()
    End Function

    ''' <summary>
    ''' Machine sales of one executive between the dates, in grid order: invoice, customer,
    ''' address, mobile, date, total, make, model, serial. The join is the one the report's print
    ''' uses.
    ''' </summary>
    Function loadreport(ByVal executive As String, ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As New DataTable
        Dim selectcmd As String = "SELECT machine_sale_master.invoiceno, machine_sale_master.customer, machine_sale_master.address," _
                        & " machine_sale_master.mobile, machine_sale_master.saledate, machine_sale_master.granttotal," _
                        & " machine_sale_details.Company, machine_sale_details.Model, machine_sale_details.MeSlno" _
                        & " FROM machine_sale_master INNER JOIN " _
                        & " machine_sale_details ON machine_sale_details.invoiceno = machine_sale_master.invoiceno" _
                        & " where machine_sale_master.saledate between @sdate and @edate and executive=@excu"
        Dim sa As New SqlDataAdapter(selectcmd, con.sqlcon)
        sa.SelectCommand.Parameters.Add("@sdate", SqlDbType.DateTime).Value = fromdate
        sa.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = todate
        sa.SelectCommand.Parameters.Add("@excu", SqlDbType.VarChar, 500).Value = executive
        sa.Fill(dt)
        sa.SelectCommand.Connection.Close()
        Return dt
    End Function
End Class
