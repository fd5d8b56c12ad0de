' Shows stock transfers for a chosen date range and financial year in a grid, and sends that grid
' to a print form. On load, the financial year box is filled from the first row Finantialclass
' returns. Search and any change to either date picker go through loadgrid, which calls getdetails
' and copies each result row into dgviewitem by column position. Printing reads back from the
' grid, not the database, so it prints whatever the last search loaded.
Imports System.Data.SqlClient

Public Class StocktransferReportNew
    Dim con As New connectionclass
    Dim fc As New Finantialclass
    Public TrnType As String
    Private Sub StocktransferReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = fc.fetch_fina_year()
        ' If no financial year row comes back, Rows(0) throws IndexOutOfRangeException, which is
        ' swallowed and leaves txtfyear as it was.
        Try
            txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
        Catch ex As System.IndexOutOfRangeException

        End Try
    End Sub
    Function getdetails(ByVal fdate As Date, ByVal todate As Date, ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        ' Only rows with status 0 are returned, and header and detail rows must share both id and
        ' status.
        Dim da As New SqlDataAdapter("select a.purpose,a.trans_date,b.company,b.item,b.qty,b.rack,b.bcode,b.category,b.subcategory from StockTransferMaster a,Stocktransferdetails b where a.status=0 and a.id=b.id and a.status=b.status and a.trans_date between @fdate and @todate and a.fina_year=@fina_year and a.typ=@typ ", con.dupcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 8).Value = fdate
        da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 8).Value = todate
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        ' In VB a String compared with = Nothing is also true for "", so typ is 0 when TrnType is
        ' unset or empty and 1 otherwise.
        da.SelectCommand.Parameters.Add("@typ", SqlDbType.VarChar, 300).Value = IIf(TrnType = Nothing, 0, 1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        ' The connection is closed after every fill, even if it was already open before this call.
        con.dupcon.Close()
        Return dt
    End Function
    Sub loadgrid()
        dgviewitem.Rows.Clear()
        Dim dt As New DataTable
        dt.Rows.Clear()
        ' The round trip through ToShortDateString drops the time of day, so both bounds are
        ' passed as midnight of the picked dates.
        dt = getdetails(dtp1.Value.ToShortDateString, Dtp2.Value.ToShortDateString, txtfyear.Text.Trim)
        For i = 0 To dt.Rows.Count - 1
            ' The new row index is taken before Rows.Add, so n points at the row just added.
            Dim n As Integer = dgviewitem.NewRowIndex
            dgviewitem.Rows.Add()
            dgviewitem.Rows(n).Cells("colslno").Value = i + 1
            ' Item indexes 0 to 8 follow the column order of the select in getdetails, so changing
            ' that query means changing these lines too.
            dgviewitem.Rows(n).Cells("colpurpose").Value = dt.Rows(i).Item(0)
            dgviewitem.Rows(n).Cells("coldate").Value = dt.Rows(i).Item(1)
            dgviewitem.Rows(n).Cells("colcompany").Value = dt.Rows(i).Item(2)
            dgviewitem.Rows(n).Cells("colItem").Value = dt.Rows(i).Item(3)
            dgviewitem.Rows(n).Cells("colqty").Value = dt.Rows(i).Item(4)
            dgviewitem.Rows(n).Cells("colrack").Value = dt.Rows(i).Item(5)
            dgviewitem.Rows(n).Cells("colbcode").Value = dt.Rows(i).Item(6)
            dgviewitem.Rows(n).Cells("colCategory").Value = dt.Rows(i).Item(7)
            dgviewitem.Rows(n).Cells("colSubcategory").Value = dt.Rows(i).Item(8)
        Next
    End Sub
    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        loadgrid()
    End Sub

    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged
        ' Changing either date picker runs a full search at once.
        btnsearch_Click(sender, e)
    End Sub

    Private Sub Dtp2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dtp2.ValueChanged
        btnsearch_Click(sender, e)
    End Sub

    Private Sub Butnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butnprint.Click
        If dgviewitem.Rows.Count > 0 Then
            ' Turning off the blank entry row keeps it out of Rows.Count, so it is not copied. The
            ' setting is turned back on after the print form is shown.
            dgviewitem.AllowUserToAddRows = False
            Dim dt As New DataTable
            dt.Columns.Add("FDate")
            dt.Columns.Add("TDate")
            dt.Columns.Add("Date")
            dt.Columns.Add("Category")
            dt.Columns.Add("SubCategory")
            dt.Columns.Add("ItemName")
            dt.Columns.Add("BatchCode")
            dt.Columns.Add("Purpose")
            For i = 0 To dgviewitem.Rows.Count - 1
                dt.Rows.Add()
                ' The range bounds are repeated on every row, so the print form can read them from
                ' any row.
                dt.Rows(i).Item("FDate") = dtp1.Value.ToShortDateString
                dt.Rows(i).Item("TDate") = Dtp2.Value.ToShortDateString
                dt.Rows(i).Item("Date") = Convert.ToDateTime(dgviewitem.Rows(i).Cells("coldate").Value).ToShortDateString
                dt.Rows(i).Item("Category") = dgviewitem.Rows(i).Cells("colCategory").Value
                dt.Rows(i).Item("SubCategory") = dgviewitem.Rows(i).Cells("colSubcategory").Value
                dt.Rows(i).Item("ItemName") = dgviewitem.Rows(i).Cells("colItem").Value
                dt.Rows(i).Item("BatchCode") = dgviewitem.Rows(i).Cells("colbcode").Value
                dt.Rows(i).Item("Purpose") = dgviewitem.Rows(i).Cells("colpurpose").Value
            Next
            custmachine.Sparestocktransfer(dt)
            custmachine.Show()
            dgviewitem.AllowUserToAddRows = True
        End If
    End Sub
End Class
