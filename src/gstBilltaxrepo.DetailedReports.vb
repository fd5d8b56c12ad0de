' Builds two GST detail reports, sales and purchases, that fill a caller-supplied grid from SQL
' Server, and looks up HSN codes for them. Each report method puts together a parameterised SELECT
' from the form's filter combos and date pickers, fills a DataTable on con1, then copies it row by
' row into the grid. Invoice-level fields go only on the first row of each invoice, and CGST/SGST
' or IGST columns are chosen by comparing the customer state with the form's state. For each row
' the report calls fetchhsn, which runs on con.dupcon, so that connection must already be open.
' Totals and separator rows are added after the data rows.
Imports System.Data.SqlClient
Partial Public Class gstBilltaxrepo
    Inherits System.Windows.Forms.Form

#Region "GST BILL SALES N RETURN n SALESREUYUURN BLOCK IMPORTANT IN GST BLL STARTING "

    ''' <summary>
    ''' Fills dgv with one grid row per sales detail line, then appends the total rows. The grid
    ''' columns are read by name elsewhere, so the column names used here must exist in dgv.
    ''' </summary>
    Private Sub SalesDetailed(ByVal dgv As DataGridView)
        Try
            ' The connection is opened only if it is closed, and it is closed again right after
            ' Fill.
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If

            Dim dt As New DataTable
            Dim cmd As SqlDataAdapter
            ' Later code reads this result by column position: 11 is d.invoiceno, 16 is cu_state,
            ' 17 is cu_gst, and 18 to 20 are Company, Model and MeSlno. Adding or reordering
            ' columns here means changing those indexes too. The taxable value is the line net
            ' value minus the line tax.
            Dim str As String = "SELECT h.invoiceno,h.saledate, h.tin, h.customer,h.address,company+' - '+model +' - '+ meslno,d.netvalue-d.taxamt AS taxable, d.taxamt, h.netamt, h.discount, h.fright,d.invoiceno,CGSTper,CGSTamt,SGSTper,SGSTamt,h.cu_state,h.cu_gst, Company, Model , MeSlno,h.cess as cess,d.cess as itemcess FROM machine_sale_master h inner join  machine_sale_details d on d.invoiceno=h.invoiceno  where h.status=0 and d.status=0 and h.saledate between @Sdate and @Edate "
            Dim str1 As String = ""

            ' Index 0 of cmbDist means no customer filter. Any other choice limits rows to an
            ' exact customer name match.
            If cmbDist.SelectedIndex <> 0 Then
                str1 &= " and h.customer=@distname"
            End If
            ' B2B keeps customers that have a non-empty GST number, and B2C keeps those with a
            ' null or empty one. Any other text applies no filter.
            If cmbinvty.Text = "B2B" Then
                str1 &= " and (cu_gst IS NOT null and cu_gst<>'') "
            ElseIf cmbinvty.Text = "B2C" Then
                str1 &= " and (cu_gst IS null or cu_gst='') "
            End If
            ' Intra State locks the state combo to the form's own state in upper case. Because
            ' that text is not "All", the check below also adds cu_state=@cu_state, so both
            ' conditions apply. Inter State unlocks the combo so one other state can be chosen.
            If cmbTin.Text = "Intra State" Then
                cmbstate.Enabled = False
                str1 &= " and cu_state=@com_state"
                cmbstate.Text = state.ToUpper
            ElseIf cmbTin.Text = "Inter State" Then
                str1 &= " and cu_state<>@com_state"
                cmbstate.Enabled = True
            Else
                cmbstate.Enabled = False
                cmbstate.SelectedIndex = 0
            End If
            If cmbstate.Text <> "All" Then
                str1 &= " and cu_state=@cu_state"
            End If
            ' Every filter is ANDed onto the WHERE clause before the ORDER BY, so the order of the
            ' appends does not matter.
            str &= str1 & " order by h.saledate asc"
            cmd = New SqlDataAdapter(str, con1)
            ' The date pickers are sent as short-date strings into DateTime parameters, so the
            ' time of day is dropped and both bounds are inclusive dates.
            cmd.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtfrom.Value.ToShortDateString
            cmd.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
            ' Every parameter is added whatever filters were chosen. Only the ones named in the
            ' final SQL text affect the query.
            cmd.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
            cmd.SelectCommand.Parameters.Add("@distname", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim
            cmd.SelectCommand.Parameters.Add("@com_state", SqlDbType.VarChar, 200).Value = state
            cmd.SelectCommand.Parameters.Add("@cu_state", SqlDbType.VarChar, 200).Value = cmbstate.Text
            cmd.Fill(dt)
            con1.Close()
            dgv.Rows.Clear()
            Dim founddate As String
            Dim st As String
            Dim tottaxablevalue As Double
            Dim totdiscount As Double
            Dim totdis As Double
            Dim totfright As Double
            Dim totstcharge As Double
            ' Grid row i matches table row i, because the grid was just cleared and one grid row
            ' is added per table row before the totals.
            For i = 0 To dt.Rows.Count - 1
                st = ""
                ' st stays empty when cu_state is null. Such rows then take the CGST/SGST branch
                ' below, not the IGST branch.
                If Not IsDBNull(dt.Rows(i).Item(16)) Then
                    If dt.Rows(i).Item(16) = state Then
                        st = "Intra State"
                    Else
                        st = "Inter State"
                    End If
                End If
                dgv.Rows.Add()
                dgv.Rows(i).Cells(0).Value = i + 1
                ' Header columns are filled only when this row's invoice number differs from the
                ' previous row's. Repeated lines of the same invoice show only their item columns.
                ' founddate starts as Nothing, so the first row always passes.
                If founddate <> dt.Rows(i).Item(11) Then
                    founddate = dt.Rows(i).Item(11)
                    dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                    dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                    ' A GST/TIN value shorter than 11 characters, or null, is shown as eleven
                    ' nines. For example "29AB" has length 4, so it is replaced. DBNull.ToString
                    ' gives an empty string, so Len is 0 for nulls.
                    dgv.Rows(i).Cells(3).Value = IIf(Len(dt.Rows(i).Item(2).ToString) < 11 Or IsDBNull(dt.Rows(i).Item(2)) = True, "99999999999", dt.Rows(i).Item(2))
                    dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(3)
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(4)
                    dgv.Rows(i).Cells("colnet1").Value = dt.Rows(i).Item(8)
                    ' The discount is stored as text with a leading minus sign, for example
                    ' "-50.00". When Val reads it back for the totals it is negative, so adding it
                    ' to the total subtracts it.
                    dgv.Rows(i).Cells("coldis2").Value = "-" & Format(dt.Rows(i).Item(9), "0.00")
                    dgv.Rows(i).Cells("colfri1").Value = Format(dt.Rows(i).Item(10), "0.00")
                    dgv.Rows(i).Cells("colstate").Value = dt.Rows(i).Item(16)
                    dgv.Rows(i).Cells("colgst1").Value = dt.Rows(i).Item(17)
                    dgv.Rows(i).Cells("coltype1").Value = st
                    dgv.Rows(i).Cells("colcess1").Value = dt.Rows(i).Item("cess")
                End If
                dgv.Rows(i).Cells("colmac1").Value = dt.Rows(i).Item(5)
                dgv.Rows(i).Cells("coltaxa1").Value = dt.Rows(i).Item(6)
                dgv.Rows(i).Cells("coltaxam1").Value = dt.Rows(i).Item(7)
                dgv.Rows(i).Cells("colpno4").Value = dt.Rows(i).Item(11)
                dgv.Rows(i).Cells("colitemcess").Value = dt.Rows(i).Item("itemcess")

                ' For inter-state rows the CGST and SGST rates are added to give the IGST rate,
                ' for example 9 + 9 = 18. The whole line tax amount goes in the IGST amount
                ' column.
                If st = "Inter State" Then
                    dgv.Rows(i).Cells("colCGST2").Value = 0
                    dgv.Rows(i).Cells("colcgstamt1").Value = 0
                    dgv.Rows(i).Cells("colSGST2").Value = 0
                    dgv.Rows(i).Cells("colsgstamt1").Value = 0
                    dgv.Rows(i).Cells("coligst1").Value = Val(dt.Rows(i).Item(12)) + Val(dt.Rows(i).Item(14))
                    dgv.Rows(i).Cells("coligstamt").Value = dt.Rows(i).Item(7)
                Else
                    dgv.Rows(i).Cells("colCGST2").Value = IIf(IsDBNull(dt.Rows(i).Item(12)), 0, dt.Rows(i).Item(12))
                    dgv.Rows(i).Cells("colcgstamt1").Value = IIf(IsDBNull(dt.Rows(i).Item(13)), 0, dt.Rows(i).Item(13))
                    dgv.Rows(i).Cells("colSGST2").Value = IIf(IsDBNull(dt.Rows(i).Item(14)), 0, dt.Rows(i).Item(14))
                    dgv.Rows(i).Cells("colsgstamt1").Value = IIf(IsDBNull(dt.Rows(i).Item(15)), 0, dt.Rows(i).Item(15))
                    dgv.Rows(i).Cells("coligst1").Value = 0
                    dgv.Rows(i).Cells("coligstamt").Value = 0
                End If
                ' This runs one extra query per line, on the connection used by fetchhsn, not on
                ' con1.
                Dim h As String = fetchhsn(dt.Rows(i).Item(18), dt.Rows(i).Item(19), dt.Rows(i).Item(20))
                dgv.Rows(i).Cells("colhsn2").Value = h
                ' Cess, discount and freight are set only on the first row of each invoice, so
                ' they are counted once per invoice. Tax amount and taxable value are summed on
                ' every line. totdiscount actually holds the total tax amount.
                totstcharge += Val(dgv.Rows(i).Cells("colcess1").Value)
                totdiscount += Val(dgv.Rows(i).Cells("coltaxam1").Value)
                tottaxablevalue += Val(dgv.Rows(i).Cells("coltaxa1").Value)
                totdis += Val(dgv.Rows(i).Cells("coldis2").Value)
                totfright += Val(dgv.Rows(i).Cells("colfri1").Value)
            Next
            ' Nothing is added when the query returns no rows. Otherwise four rows follow: a rule
            ' line, the column totals, the grand total, and a closing rule.
            If dgv.Rows.Count > 0 Then
                Dim adtax As Double
                Dim nettotal As Double
                ' Worked example: taxable 1000, tax 180, discount -50 and freight 20 give adtax
                ' 1180 and a grand total of 1180 - 50 + 20 = 1150.
                adtax = totdiscount + tottaxablevalue
                nettotal = adtax + totdis + totfright
                dgv.Rows.Add()
                dgv.Rows(dgv.Rows.Count - 1).Cells("coltaxa1").Value = "__________________"
                dgv.Rows(dgv.Rows.Count - 1).Cells("coltaxam1").Value = "__________________"
                dgv.Rows(dgv.Rows.Count - 1).Cells("colnet1").Value = "__________________"
                dgv.Rows(dgv.Rows.Count - 1).Cells("coldis2").Value = "__________________"
                dgv.Rows(dgv.Rows.Count - 1).Cells("colfri1").Value = "__________________"
                dgv.Rows(dgv.Rows.Count - 1).Cells("colcess1").Value = "__________"
                dgv.Rows.Add()
                dgv.Rows(dgv.Rows.Count - 1).Cells("colmac1").Value = "Total              ===> "
                dgv.Rows(dgv.Rows.Count - 1).Cells("coltaxa1").Value = tottaxablevalue
                dgv.Rows(dgv.Rows.Count - 1).Cells("coltaxam1").Value = totdiscount
                dgv.Rows(dgv.Rows.Count - 1).Cells("colnet1").Value = adtax
                dgv.Rows(dgv.Rows.Count - 1).Cells("coldis2").Value = totdis
                dgv.Rows(dgv.Rows.Count - 1).Cells("colfri1").Value = totfright
                dgv.Rows(dgv.Rows.Count - 1).Cells("colcess1").Value = totstcharge
                dgv.Rows.Add()
                dgv.Rows(dgv.Rows.Count - 1).Cells("colmac1").Value = "Grand Total ===> "
                dgv.Rows(dgv.Rows.Count - 1).Cells("coltaxa1").Value = nettotal
                dgv.Rows.Add()
                dgv.Rows(dgv.Rows.Count - 1).Cells("coltaxa1").Value = "==================="
            End If
        Catch ex As Exception
            ' Any failure in the query or the grid filling is shown in a message box, and the grid
            ' keeps whatever rows were already added.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Purchase version of the sales report, over the machine purchase master and detail tables,
    ''' with the same filters and layout of total rows.
    ''' </summary>
    Private Sub PurchaseDetails(ByVal dgv As DataGridView)
        Try
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If

            Dim dt As New DataTable
            Dim cmd As SqlDataAdapter
            ' Column positions used later: 12 is purchaseno, which groups the rows; 17 is
            ' cu_state; 18 is cu_gst; and 19 to 21 are Company, Model and MeSlno. netvalue is
            ' worked out in SQL as Price plus TaxAmt.
            Dim str As String = "SELECT h.billno, h.PDATE, tin, DISTRIBUTER, place, Company + ' - ' + Model + ' - ' + MeSlno AS Expr1, Price, TaxAmt,Price+TaxAmt netvalue, discount,fright,gtotal,h.purchaseno,CGSTperp,CGSTamt,SGSTperp,SGSTamt,h.cu_state,h.cu_gst, Company, Model , MeSlno FROM MECHINE_PURCHASE_MASTER h inner join MECHINE_PURCHASE_details d on h.purchaseno=d.purchaseno where h.status=0 and h.pdate between @Sdate and @Edate "

            Dim str1 As String = ""
            If cmbDist.SelectedIndex <> 0 Then
                str1 &= " and h.DISTRIBUTER=@distname"
            End If
            If cmbinvty.Text = "B2B" Then
                str1 &= " and (cu_gst IS NOT null and cu_gst<>'') "
            ElseIf cmbinvty.Text = "B2C" Then
                str1 &= " and (cu_gst IS null or cu_gst='') "
            End If
            If cmbTin.Text = "Intra State" Then
                cmbstate.Enabled = False
                str1 &= " and cu_state=@com_state"
                cmbstate.Text = state.ToUpper
            ElseIf cmbTin.Text = "Inter State" Then
                str1 &= " and cu_state<>@com_state"
                cmbstate.Enabled = True
                ' Choosing Inter State renames the header of grid column 11 to "IGST". The other
                ' branches do not set it back.
                dgv.Columns(11).HeaderText = "IGST"
            Else
                cmbstate.Enabled = False
                cmbstate.SelectedIndex = 0
            End If
            If cmbstate.Text <> "All" Then
                str1 &= " and cu_state=@cu_state"
            End If
            str &= str1 & " order by h.pdate asc"

            cmd = New SqlDataAdapter(str, con1)
            cmd.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtfrom.Value.ToShortDateString
            cmd.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
            cmd.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim.ToUpper
            cmd.SelectCommand.Parameters.Add("@distname", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim
            cmd.SelectCommand.Parameters.Add("@com_state", SqlDbType.VarChar, 200).Value = state
            cmd.SelectCommand.Parameters.Add("@cu_state", SqlDbType.VarChar, 200).Value = cmbstate.Text
            cmd.Fill(dt)
            con1.Close()
            dgv.Rows.Clear()
            Dim founddate As String
            Dim st As String
            Dim tottaxablevalue As Double
            Dim totdiscount As Double
            Dim totnetvalue As Double
            Dim totdis As Double
            Dim totfright As Double
            For i = 0 To dt.Rows.Count - 1
                dgv.Rows.Add()
                st = ""
                ' Same state logic as in sales: a null cu_state leaves st empty, so the CGST/SGST
                ' columns are used.
                If Not IsDBNull(dt.Rows(i).Item(17)) Then
                    If dt.Rows(i).Item(17) = state Then
                        st = "Intra State"
                    Else
                        st = "Inter State"
                    End If
                End If
                dgv.Rows(i).Cells(0).Value = i + 1
                ' Header columns are filled once per purchase number. Unlike the sales report,
                ' founddate is updated after the block on every row, which has the same effect.
                If founddate <> dt.Rows(i).Item(12) Then
                    dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                    dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                    ' A GST/TIN value that is null or shorter than 11 characters is shown as
                    ' eleven nines. The null case is handled separately below, so Len never gets
                    ' DBNull.
                    If Not IsDBNull(dt.Rows(i).Item(2)) Then
                        dgv.Rows(i).Cells(3).Value = IIf(Len(dt.Rows(i).Item(2)) < 11, "99999999999", dt.Rows(i).Item(2))
                    End If
                    If IsDBNull(dt.Rows(i).Item(2)) Then dgv.Rows(i).Cells(3).Value = "99999999999"
                    dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(3)
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(4)
                    ' Here the discount is stored as a positive "0.00" string, so the grand total
                    ' below subtracts it explicitly instead of adding a negative value.
                    dgv.Rows(i).Cells("coldis2").Value = Format(dt.Rows(i).Item(9), "0.00")
                    dgv.Rows(i).Cells("colfri1").Value = Format(dt.Rows(i).Item(10), "0.00")
                    dgv.Rows(i).Cells("colstate").Value = dt.Rows(i).Item(17)
                    dgv.Rows(i).Cells("colgst1").Value = dt.Rows(i).Item(18)
                    dgv.Rows(i).Cells("coltype1").Value = st
                End If
                founddate = dt.Rows(i).Item(12)
                dgv.Rows(i).Cells("colmac1").Value = dt.Rows(i).Item(5)
                ' Taxable value, tax and net value are formatted to two decimals as strings. Val
                ' turns them back into numbers for the totals.
                dgv.Rows(i).Cells("coltaxa1").Value = Format(dt.Rows(i).Item(6), "0.00")
                dgv.Rows(i).Cells("coltaxam1").Value = Format(dt.Rows(i).Item(7), "0.00")
                dgv.Rows(i).Cells("colnet1").Value = Format(dt.Rows(i).Item(8), "0.00")
                dgv.Rows(i).Cells("colpno4").Value = dt.Rows(i).Item(12)
                If st = "Inter State" Then
                    dgv.Rows(i).Cells("colCGST2").Value = 0
                    dgv.Rows(i).Cells("colcgstamt1").Value = 0
                    dgv.Rows(i).Cells("colSGST2").Value = 0
                    dgv.Rows(i).Cells("colsgstamt1").Value = 0
                    ' The inter-state IGST rate is the sum of the stored CGST and SGST rates, and
                    ' the IGST amount is the whole line tax.
                    dgv.Rows(i).Cells("colIGST1").Value = Val(dt.Rows(i).Item(13)) + Val(dt.Rows(i).Item(15))
                    dgv.Rows(i).Cells("coligstamt").Value = dt.Rows(i).Item(7)
                Else
                    dgv.Rows(i).Cells("colCGST2").Value = IIf(IsDBNull(dt.Rows(i).Item(13)), 0, dt.Rows(i).Item(13))
                    dgv.Rows(i).Cells("colcgstamt1").Value = IIf(IsDBNull(dt.Rows(i).Item(14)), 0, dt.Rows(i).Item(14))
                    dgv.Rows(i).Cells("colSGST2").Value = IIf(IsDBNull(dt.Rows(i).Item(15)), 0, dt.Rows(i).Item(15))
                    dgv.Rows(i).Cells("colsgstamt1").Value = IIf(IsDBNull(dt.Rows(i).Item(16)), 0, dt.Rows(i).Item(16))
                    dgv.Rows(i).Cells("colIGST1").Value = 0
                    dgv.Rows(i).Cells("coligstamt").Value = 0
                End If
                Dim h As String = fetchhsn(dt.Rows(i).Item(19), dt.Rows(i).Item(20), dt.Rows(i).Item(21))
                dgv.Rows(i).Cells("colhsn2").Value = h

                ' Discount and freight add up once per purchase, because they are set only on
                ' header rows. Taxable value and tax add up on every line.
                tottaxablevalue += Val(dgv.Rows(i).Cells("coltaxa1").Value)
                totdiscount += Val(dgv.Rows(i).Cells("coltaxam1").Value)
                totnetvalue += Val(dgv.Rows(i).Cells("colnet1").Value)
                totdis += Val(dgv.Rows(i).Cells("coldis2").Value)
                totfright += Val(dgv.Rows(i).Cells("colfri1").Value)
            Next
            If dgv.Rows.Count > 0 Then
                Dim adtax As Double
                Dim nettotal As Double
                adtax = tottaxablevalue + totdiscount
                ' Worked example: taxable 1000, tax 180, discount 50 and freight 20 give adtax
                ' 1180 and a grand total of 1180 - 50 + 20 = 1150.
                nettotal = adtax - totdis + totfright
                dgv.Rows.Add()
                dgv.Rows(dgv.Rows.Count - 1).Cells("coltaxa1").Value = "__________________"
                dgv.Rows(dgv.Rows.Count - 1).Cells("coltaxam1").Value = "__________________"
                dgv.Rows(dgv.Rows.Count - 1).Cells("colnet1").Value = "__________________"
                dgv.Rows(dgv.Rows.Count - 1).Cells("coldis2").Value = "__________________"
                dgv.Rows(dgv.Rows.Count - 1).Cells("colfri1").Value = "__________________"
                dgv.Rows.Add()
                dgv.Rows(dgv.Rows.Count - 1).Cells("colmac1").Value = "Total              ===> "
                dgv.Rows(dgv.Rows.Count - 1).Cells("coltaxa1").Value = tottaxablevalue
                dgv.Rows(dgv.Rows.Count - 1).Cells("coltaxam1").Value = totdiscount
                dgv.Rows(dgv.Rows.Count - 1).Cells("colnet1").Value = adtax
                dgv.Rows(dgv.Rows.Count - 1).Cells("coldis2").Value = totdis
                dgv.Rows(dgv.Rows.Count - 1).Cells("colfri1").Value = totfright
                dgv.Rows.Add()
                dgv.Rows(dgv.Rows.Count - 1).Cells("colmac1").Value = "Grand Total ===> "
                dgv.Rows(dgv.Rows.Count - 1).Cells("coltaxa1").Value = nettotal
                dgv.Rows.Add()
                dgv.Rows(dgv.Rows.Count - 1).Cells("coltaxa1").Value = "==================="
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Returns the HSN code for a machine by matching active MECHINE_DETAILS rows on company and
    ''' model. It runs on con.dupcon, so it can be called while the report loops. That connection
    ''' must already be open, because this function never opens it.
    ''' </summary>
    Public Function fetchhsn(ByVal company As String, ByVal model As String, ByVal MECODE As String) As String
        Dim cmd As New SqlCommand("select hsn from MECHINE_DETAILS where status=0 and COMPANY=@company and model=@item", con.dupcon)
        Dim dr As SqlDataReader
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = company
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 100).Value = model
        cmd.Parameters.Add("@MECODE", SqlDbType.VarChar, 100).Value = MECODE
        ' If several rows match, the loop keeps overwriting the result, so the last row read wins.
        ' A null hsn becomes an empty string. If nothing matches, the function returns Nothing,
        ' the default String value.
        dr = cmd.ExecuteReader
        If dr.HasRows Then
            While dr.Read
                fetchhsn = IIf(IsDBNull(dr(0)) = True, "", dr(0))
            End While
        End If
        ' The reader is closed so that the same connection can run the next lookup. Only one open
        ' reader per connection is allowed unless multiple active result sets are enabled.
        dr.Close()
    End Function
End Class
