' Lists voucher rows for a date range in a grid, reading purchaseaccounts when Trn_Type is
' "PAYMENT" and salesaccounts for any other value. The caller sets FromDate, ToDate and Trn_Type
' before the form loads, and the load handler copies the dates into the two pickers. A change to
' either picker calls LoadGrid, which reruns the query and refills the grid. All calls share one
' connection field, which is opened only when it is closed.
Imports System.Data.SqlClient
Public Class VoucherReport
    Dim con As New connectionclass
    Dim con1 As New SqlConnection(con.dupconstr())
    Public FromDate As Date
    Public ToDate As Date
    Public Trn_Type As String

    Private Sub VoucherReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The from-date is cut back to midnight, while ToDate keeps any time of day it carries.
        DtFrom.Value = CDate(FromDate.ToShortDateString)
        dtTo.Value = ToDate
    End Sub

    Public Sub LoadGrid()
        Try
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            Dim dt As New DataTable
            Dim sql As String
            ' Both queries keep only rows with typ = 1 where the paid amount or the cheque amount
            ' is nonzero.
            If Trn_Type = "PAYMENT" Then
                sql = "SELECT Distributer, PayDate, cno, chdate, camt, actualamt, paidamt, BalAmt, bank, branch, accno, typ FROM  purchaseaccounts WHERE (typ = 1) and PayDate between @FromDate and @ToDate and (paidamt<>0 or camt<>0) "
            Else
                sql = "SELECT  Distributer, PayDate, cno, chdate, camt, actualamt, paidamt, BalAmt, bank, branch, accno, typ FROM  salesaccounts WHERE (typ = 1) and PayDate between @FromDate and @ToDate and (paidamt<>0 or camt<>0)  "
            End If
            Dim da As New SqlDataAdapter(sql, con1)
            ' Both parameters get date-only text, so BETWEEN compares against midnight of each
            ' chosen day.
            da.SelectCommand.Parameters.Add("@FromDate", SqlDbType.DateTime).Value = DtFrom.Value.ToShortDateString
            da.SelectCommand.Parameters.Add("@ToDate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
            da.Fill(dt)
            con1.Close()
            Dgv.Rows.Clear()
            ' Cell 0 holds a 1-based serial number, so the first row shows 1. Cells 1 to 11 take
            ' the first eleven query columns in order, which leaves typ out of the grid.
            For i As Integer = 0 To dt.Rows.Count - 1
                Dgv.Rows.Add()
                Dgv.Rows(i).Cells(0).Value = i + 1
                Dgv.Rows(i).Cells(1).Value = dt.Rows(i)(0)
                Dgv.Rows(i).Cells(2).Value = dt.Rows(i)(1)
                Dgv.Rows(i).Cells(3).Value = dt.Rows(i)(2)
                Dgv.Rows(i).Cells(4).Value = dt.Rows(i)(3)
                Dgv.Rows(i).Cells(5).Value = dt.Rows(i)(4)
                Dgv.Rows(i).Cells(6).Value = dt.Rows(i)(5)
                Dgv.Rows(i).Cells(7).Value = dt.Rows(i)(6)
                Dgv.Rows(i).Cells(8).Value = dt.Rows(i)(7)
                Dgv.Rows(i).Cells(9).Value = dt.Rows(i)(8)
                Dgv.Rows(i).Cells(10).Value = dt.Rows(i)(9)
                Dgv.Rows(i).Cells(11).Value = dt.Rows(i)(10)
            Next
        Catch ex As Exception
            ' On any failure the shared connection is closed and the message is shown.
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub DtFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtFrom.ValueChanged
        LoadGrid()
    End Sub
    Private Sub dtTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTo.ValueChanged
        LoadGrid()
    End Sub
End Class
