' Builds a profit grid for machines whose purchase date falls in the range picked on dtp1 and
' dtp2. btnsearch_Click gets the stock rows from loadstock_dup. It adds one grid row per machine
' and, for machines marked sold, calls fetch_actual_s_price to look up the recorded sale price.
' Each row gets quantities, prices, listed profit and two percentages, and a running total goes
' into txtgprofit. Both queries take their connection from con.sqlcon.
Imports System.Data
Imports System.Data.SqlClient
Public Class StatusReport
    Dim con As New connectionclass
    Private Sub StatusReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Function loadstock_dup() As DataTable
        ' The column order matters: btnsearch_Click reads items by index, with 0 company, 1 model,
        ' 2 meslno, 3 p_price, 4 s_price and 5 soldstatus.
        Dim dp As New SqlDataAdapter("SELECT company, model, meslno, p_price, s_price,soldstatus FROM   machine_stock where pdate between @fdate and @tdate ", con.sqlcon())
        ' Both bounds are cut to their date part, at midnight, and BETWEEN includes both ends.
        dp.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 50).Value = dtp1.Value.Date
        dp.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 50).Value = dtp2.Value.Date
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dp.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        Dim dt1 As New DataTable
        Dim dt2 As New DataTable
        dt1 = loadstock_dup()
        ' Clearing the grid and resetting the total first means a repeated search replaces the old
        ' results instead of adding to them.
        dgv.Rows.Clear()
        txtgprofit.Text = 0
        Try
            Dim i As Integer
            Dim j As Integer
            Dim primarypercent As Double
            Dim profitpercent As Double
            Dim totalbuy As Double
            Dim salesprofitpercent As Double
            For i = 0 To dt1.Rows.Count - 1

                ' The index is read before Add, so it is the index the added row takes.
                j = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(j).Cells("colslno").Value = i + 1
                dgv.Rows(j).Cells("colmeslno").Value = dt1.Rows(i).Item(2)
                dgv.Rows(j).Cells("colcompany").Value = dt1.Rows(i).Item(0)
                dgv.Rows(j).Cells("colmodel").Value = dt1.Rows(i).Item(1)
                dgv.Rows(j).Cells("colpqty").Value = 1
                ' A sold machine gets quantity 1 and its actual price from the sale table. An
                ' unsold one gets zero for both, which makes every profit term below zero.
                If dt1.Rows(i).Item(5) = True Then
                    dgv.Rows(j).Cells("colsqty").Value = 1
                    dt2 = fetch_actual_s_price(dgv.Rows(j).Cells("colmodel").Value, dgv.Rows(j).Cells("colcompany").Value, dgv.Rows(j).Cells("colmeslno").Value)
                    ' If no sale record matches, or its price is NULL, the actual price is shown
                    ' as 0.
                    If dt2.Rows.Count = 0 OrElse dt2.Rows(0).Item(0) Is DBNull.Value Then
                        dgv.Rows(j).Cells("colActualSellingPrice").Value = 0
                    Else
                        dgv.Rows(j).Cells("colActualSellingPrice").Value = dt2.Rows(0).Item(0)
                    End If
                Else

                    dgv.Rows(j).Cells("colsqty").Value = 0
                    dgv.Rows(j).Cells("colActualSellingPrice").Value = 0

                End If

                If dt1.Rows(i).Item(3) Is DBNull.Value Then
                    dgv.Rows(j).Cells("colpprice").Value = 0
                Else
                    dgv.Rows(j).Cells("colpprice").Value = dt1.Rows(i).Item(3)
                End If
                If dt1.Rows(i).Item(4) Is DBNull.Value Then
                    dgv.Rows(j).Cells("colsprice").Value = 0
                Else
                    dgv.Rows(j).Cells("colsprice").Value = dt1.Rows(i).Item(4)
                End If

                ' Despite its name, this is money: sold qty times listed price minus sold qty
                ' times purchase price. For example, 1 × 1200 − 1 × 1000 = 200.
                profitpercent = Val(dgv.Rows(j).Cells("colsqty").Value) * Val(dgv.Rows(j).Cells("colsprice").Value) - Val(dgv.Rows(j).Cells("colsqty").Value) * Val(dgv.Rows(j).Cells("colpprice").Value)
                primarypercent = ((Val(dgv.Rows(j).Cells("colsqty").Value) * Val(dgv.Rows(j).Cells("colsprice").Value)) - (Val(dgv.Rows(j).Cells("colsqty").Value) * Val(dgv.Rows(j).Cells("colpprice").Value))) / 100
                totalbuy = Val(dgv.Rows(j).Cells("colsqty").Value) * Val(dgv.Rows(j).Cells("colpprice").Value)
                If dgv.Rows(j).Cells("colsqty").Value = 0 Then
                    dgv.Rows(j).Cells("colprofit").Value = 0
                Else
                    dgv.Rows(j).Cells("colprofit").Value = (dgv.Rows(j).Cells("colsqty").Value * dgv.Rows(j).Cells("colsprice").Value) - (dgv.Rows(j).Cells("colpqty").Value * dgv.Rows(j).Cells("colpprice").Value)
                End If

                ' Unsold rows skip the percentage maths, since their totalbuy is 0.
                If dgv.Rows(j).Cells("colsqty").Value = 0 Then
                    dgv.Rows(j).Cells("colprofit").Value = 0
                    dgv.Rows(j).Cells("colpercent").Value = 0
                    dgv.Rows(j).Cells("colProfitPercent").Value = 0
                Else


                    dgv.Rows(j).Cells("colprofit").Value = (dgv.Rows(j).Cells("colsqty").Value * dgv.Rows(j).Cells("colsprice").Value) - (dgv.Rows(j).Cells("colpqty").Value * dgv.Rows(j).Cells("colpprice").Value)
                    ' Markup on the listed price. With the numbers above, 200 / 1000 × 100 = 20.
                    dgv.Rows(j).Cells("colpercent").Value = (profitpercent / totalbuy) * 100

                    ' The same margin, but on the actual sale price. For example, 1150 − 1000 =
                    ' 150, which gives 15 percent.
                    salesprofitpercent = Val(dgv.Rows(j).Cells("colActualSellingPrice").Value) - (Val(dgv.Rows(j).Cells("colsqty").Value) * Val(dgv.Rows(j).Cells("colpprice").Value))
                    dgv.Rows(j).Cells("colProfitPercent").Value = (salesprofitpercent / totalbuy) * 100

                End If


                ' Adds actual price minus cost to the running total. Unsold rows add 0 − 0.
                txtgprofit.Text = Val(txtgprofit.Text.Trim) + (dgv.Rows(j).Cells("colActualSellingPrice").Value - (dgv.Rows(j).Cells("colpprice").Value * dgv.Rows(j).Cells("colsqty").Value))
            Next
        Catch ex As Exception
            ' Any exception ends the loop, leaving the rows and the total built so far.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Function fetch_actual_s_price(ByVal model As String, ByVal company As String, ByVal slno As String) As DataTable
        Dim dp As SqlDataAdapter
        Dim dt As New DataTable
        ' Only sale rows with status 0 match. If several match, the caller uses the first one.
        dp = New SqlDataAdapter("SELECT  Price  FROM   machine_sale_details WHERE(MeSlno = @meslno) AND (Model = @model) AND (Company = @company) AND (status = 0)", con.sqlcon)
        dp.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 50).Value = model
        dp.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 50).Value = company
        dp.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 100).Value = slno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dp.Fill(dt)
        Return dt

    End Function
End Class
