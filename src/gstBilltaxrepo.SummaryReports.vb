' Builds GST purchase and sales register reports in the Dgv grid from the machine purchase and
' sale master tables. Each routine builds a filtered SELECT from the form's filter controls:
' party, B2B/B2C, intra/inter state, customer state and date range. It fills a DataTable through
' con1, then copies each record into grid cells. Tax goes into CGST/SGST or IGST columns depending
' on whether the record's state matches the form's state field. Running sums are read back from
' the grid, and footer rows with separators, totals and a grand total are added; each call clears
' the grid first, so it replaces the previous report.
Imports System
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO.StringReader
Partial Public Class gstBilltaxrepo
    Inherits System.Windows.Forms.Form

    Private Sub Purchase()
        Try

            ' con1 is shared with the rest of the form, so it is opened only when closed and
            ' closed again right after Fill.
            If con1.State = ConnectionState.Closed Then
                con1.Open()

            End If
            Dim p As SqlDataAdapter
            Dim tp As New DataTable
            Dim tk, tg, t5, t6, t4, a As Double
            Dim query, str1 As String
            ' Only rows with status 0 are reported; the conditions collected in str1 are appended
            ' after the date range and before the ORDER BY.
            query = "SELECT billno, PDATE,  tin, DISTRIBUTER, place, tamt,  nettaxamt, ACTUALPRICE, discount,fright,gtotal,CGST,SGST,cu_state,cu_gst FROM MECHINE_PURCHASE_MASTER h where h.status=0 and h.pdate between @Sdate and @Edate "
            str1 = ""


            ' Index 0 of cmbDist is treated as the unfiltered choice; any other selection
            ' restricts the report to that distributor's exact trimmed text.
            If cmbDist.SelectedIndex <> 0 Then

                str1 = str1 + " and h.DISTRIBUTER=@DISTRIBUTER"

            End If
            ' B2B means the party has a non-empty GSTIN in cu_gst, B2C means it is null or empty;
            ' any other cmbinvty text adds no filter.
            If cmbinvty.Text = "B2B" Then
                str1 = str1 + " and (cu_gst IS NOT null and cu_gst<>'') "
            ElseIf cmbinvty.Text = "B2C" Then
                str1 = str1 + " and (cu_gst IS null or cu_gst='') "
            End If

            ' Intra State forces cmbstate to the form's state in upper case, so the cmbstate check
            ' below also adds cu_state=@cu_state with that value.
            If cmbTin.Text = "Intra State" Then

                cmbstate.Enabled = False
                str1 = str1 + " and cu_state=@com_state"
                cmbstate.Text = state.ToUpper

            ElseIf cmbTin.Text = "Inter State" Then


                ' Only this branch renames column 11 to IGST; the other branches leave the header
                ' as it stands.
                str1 = str1 + " and cu_state<>@com_state"
                cmbstate.Enabled = True
                Dgv.Columns(11).HeaderText = "IGST"
            Else
                cmbstate.Enabled = False
                cmbstate.SelectedIndex = 0

            End If
            ' Runs after the cmbTin block, so it sees any text that block has just set.
            If cmbstate.Text <> "All" Then
                str1 = str1 & " and cu_state=@cu_state"
            End If

            query = query + str1 + " order by h.pdate asc"
            p = New SqlDataAdapter(query, con1)
            ' ToShortDateString drops the time of day, so both bounds become midnight of the
            ' chosen days when converted back to DateTime.
            p.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtfrom.Value.ToShortDateString()
            p.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString()
            ' All five parameters are added every time, whether or not str1 references them.
            p.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim
            p.SelectCommand.Parameters.Add("@com_state", SqlDbType.VarChar, 200).Value = state
            p.SelectCommand.Parameters.Add("@cu_state", SqlDbType.VarChar, 200).Value = cmbstate.Text

            p.Fill(tp)
            con1.Close()
            ' This is declared outside the loop and reset for each row, so a row with a null
            ' cu_state has the label Nothing, which matches neither branch at 122, so that row
            ' takes the intra-state columns.
            Dim tmustate As String

            Dgv.Rows.Clear()
            For i As Integer = 0 To tp.Rows.Count - 1
                tmustate = Nothing
                ' Column 13 is cu_state; a state equal to the form's state marks the bill
                ' intra-state, and any other non-null state marks it inter-state.
                If Not IsDBNull(tp.Rows(i)(13)) Then
                    If tp.Rows(i)(13) = state Then
                        tmustate = "Intra State"
                    Else
                        tmustate = "Inter State"
                    End If
                End If
                Dgv.Rows.Add()
                Dgv.Rows(i).Cells(0).Value = i + 1
                Dgv.Rows(i).Cells(1).Value = tp.Rows(i)(0)
                If Not IsDBNull(tp.Rows(i)(2)) Then
                    ' A TIN shorter than 11 characters is replaced by the 11-digit placeholder, so
                    ' a 9-character TIN shows as 99999999999; null TINs get the same placeholder
                    ' just below.
                    Dgv.Rows(i).Cells(3).Value = IIf(Len(tp.Rows(i)(2)) < 11, "99999999999", tp.Rows(i)(2))
                End If
                If IsDBNull(tp.Rows(i)(2)) Then
                    Dgv.Rows(i).Cells(3).Value = "99999999999"
                End If
                Dgv.Rows(i).Cells(2).Value = tp.Rows(i)(1)
                Dgv.Rows(i).Cells(4).Value = tp.Rows(i)(3)
                Dgv.Rows(i).Cells(5).Value = tp.Rows(i)(4)

                Dgv.Rows(i).Cells("colTaxable").Value = tp.Rows(i)(5)
                Dgv.Rows(i).Cells("colTaxAmt").Value = tp.Rows(i)(6)
                Dgv.Rows(i).Cells("colNetAmount").Value = tp.Rows(i)(7)
                ' The discount is written as negative text, so 50 becomes "-50.00", Val later
                ' returns -50, and the discount is subtracted in the grand total.
                Dgv.Rows(i).Cells("colDiscount").Value = "-" & Format(tp.Rows(i)(8), "0.00")
                Dgv.Rows(i).Cells("colFright").Value = Format(tp.Rows(i)(9), "0.00")
                Dgv.Rows(i).Cells("colstate1").Value = tp.Rows(i)(13)
                Dgv.Rows(i).Cells("colGst").Value = tp.Rows(i)(14)
                Dgv.Rows(i).Cells("coltype").Value = tmustate

                ' Inter-state rows put the whole tax amount in column 11 and zero in columns 9 and
                ' 10; all other rows take CGST and SGST from the record and zero column 11.
                If tmustate = "Inter State" Then
                    Dgv.Rows(i).Cells(9).Value = 0.0
                    Dgv.Rows(i).Cells(10).Value = 0.0
                    Dgv.Rows(i).Cells(11).Value = tp.Rows(i)(6)

                Else

                    Dgv.Rows(i).Cells(9).Value = tp.Rows(i)(11)
                    Dgv.Rows(i).Cells(10).Value = tp.Rows(i)(12)
                    Dgv.Rows(i).Cells(11).Value = 0.0


                End If

                ' Totals are read back from the grid with Val, which parses only the leading
                ' number; the "0.00" format has no thousands separators, so discount and freight
                ' parse fully.
                tk = tk + Val(Dgv.Rows(i).Cells("colTaxAmt").Value)
                tg = tg + Val(Dgv.Rows(i).Cells("colTaxable").Value)
                t5 = t5 + Val(Dgv.Rows(i).Cells("colDiscount").Value)
                t6 = t6 + Val(Dgv.Rows(i).Cells("colFright").Value)
            Next
            ' The grid was cleared before the loop, so a count above zero means at least one
            ' record was found; with none, no footer rows are added.
            If Dgv.Rows.Count > 0 Then

                ' Example: taxable 1000, tax 180, discount 50 and freight 20 give t4 = 1180 for
                ' the net column and a = 1180 - 50 + 20 = 1150 for the grand total.
                t4 = tk + tg
                a = t4 + t5 + t6
                ' Each footer row is addressed as the last row just added, since its index follows
                ' the data rows.
                Dgv.Rows.Add()
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colTaxable").Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colTaxAmt").Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colNetAmount").Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colDiscount").Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colFright").Value = "__________________"

                Dgv.Rows.Add()
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Total              ===> "
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colTaxable").Value = tg
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colTaxAmt").Value = tk
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colNetAmount").Value = t4
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colDiscount").Value = t5
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colFright").Value = t6



                Dgv.Rows.Add()

                ' The grand total appears only in the taxable column; the other cells of this row
                ' stay empty.
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Grand Total ===> "
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colTaxable").Value = a

                Dgv.Rows.Add()
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colTaxable").Value = "==================="
            End If

        Catch ex As Exception
            ' Any failure, from opening the connection to reading a cell, is shown in a message
            ' box, and the grid keeps whatever rows were already filled.
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Follows the same steps as Purchase over machine_sale_master, with a customer filter and a
    ''' cess column, and with tax and state fields at different positions in the query.
    ''' </summary>
    Private Sub Sales()
        Try
            If con1.State = ConnectionState.Closed Then
                con1.Open()

            End If
            Dim p As SqlDataAdapter
            Dim tp As New DataTable
            Dim tk, tg, t5, t6, t7, t4, a As Double
            Dim query, str2 As String
            ' Taxable is derived in SQL as total minus taxamt, so a total of 1180 with taxamt 180
            ' gives 1000.
            query = "SELECT invoiceno, saledate, tin, customer,address, total - taxamt AS taxable, taxamt, netamt, discount, fright,CGST,SGST,cu_state,cu_gst,cess FROM machine_sale_master h where h.status=0 and h.saledate between @Sdate and @Edate and h.status=0 "
            str2 = ""


            If cmbDist.SelectedIndex <> 0 Then

                ' The @DISTRIBUTER parameter name is reused here, but it filters the customer
                ' column.
                str2 = str2 + " and h.customer=@DISTRIBUTER"

            End If
            If cmbinvty.Text = "B2B" Then
                str2 = str2 + " and (cu_gst IS NOT null and cu_gst<>'') "
            ElseIf cmbinvty.Text = "B2C" Then
                str2 = str2 + " and (cu_gst IS null or cu_gst='') "
            End If

            If cmbTin.Text = "Intra State" Then

                cmbstate.Enabled = False
                str2 = str2 + " and cu_state=@com_state"
                cmbstate.Text = state.ToUpper

            ElseIf cmbTin.Text = "Inter State" Then


                str2 = str2 + " and cu_state<>@com_state"
                cmbstate.Enabled = True
                Dgv.Columns(11).HeaderText = "IGST"
            Else
                cmbstate.Enabled = False
                cmbstate.SelectedIndex = 0

            End If
            If cmbstate.Text <> "All" Then
                str2 = str2 & " and cu_state=@cu_state"
            End If

            query = query + str2 + " order by h.saledate asc"
            p = New SqlDataAdapter(query, con1)
            p.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtfrom.Value.ToShortDateString()
            p.SelectCommand.Parameters.Add("@Edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString()
            p.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 550).Value = cmbDist.Text.Trim
            p.SelectCommand.Parameters.Add("@com_state", SqlDbType.VarChar, 200).Value = state
            p.SelectCommand.Parameters.Add("@cu_state", SqlDbType.VarChar, 200).Value = cmbstate.Text

            p.Fill(tp)
            con1.Close()
            Dim tmustate As String
            Dgv.Rows.Clear()
            For i As Integer = 0 To tp.Rows.Count - 1
                tmustate = Nothing
                ' Column 12 holds cu_state in this query, one position earlier than in Purchase.
                If Not IsDBNull(tp.Rows(i)(12)) Then
                    If tp.Rows(i)(12) = state Then
                        tmustate = "Intra State"
                    Else
                        tmustate = "Inter State"
                    End If
                End If
                Dgv.Rows.Add()
                Dgv.Rows(i).Cells(0).Value = i + 1
                Dgv.Rows(i).Cells(1).Value = tp.Rows(i)(0)
                Dgv.Rows(i).Cells(2).Value = tp.Rows(i)(1)
                ' IIf evaluates both sides, and a null TIN turns into an empty string of length 0
                ' through ToString, so the length test alone already picks the placeholder.
                Dgv.Rows(i).Cells(3).Value = IIf(Len(tp.Rows(i)(2).ToString) < 11 Or IsDBNull(tp.Rows(i)(2)), "99999999999", tp.Rows(i)(2))
                Dgv.Rows(i).Cells(4).Value = tp.Rows(i)(3)
                Dgv.Rows(i).Cells(5).Value = tp.Rows(i)(4)

                Dgv.Rows(i).Cells("colTaxable").Value = tp.Rows(i)(5)
                Dgv.Rows(i).Cells("colTaxAmt").Value = tp.Rows(i)(6)
                Dgv.Rows(i).Cells("colNetAmount").Value = tp.Rows(i)(7)
                Dgv.Rows(i).Cells("colDiscount").Value = "-" & Format(tp.Rows(i)(8), "0.00")
                Dgv.Rows(i).Cells("colFright").Value = Format(tp.Rows(i)(9), "0.00")
                ' Cess is read by column name, so its position in the SELECT does not matter.
                Dgv.Rows(i).Cells("colcess").Value = Format(tp.Rows(i)("cess"), "0.00")
                Dgv.Rows(i).Cells("colstate1").Value = tp.Rows(i)(12)
                Dgv.Rows(i).Cells("colGst").Value = tp.Rows(i)(13)
                Dgv.Rows(i).Cells("coltype").Value = tmustate

                If tmustate = "Inter State" Then
                    Dgv.Rows(i).Cells(9).Value = 0.0
                    Dgv.Rows(i).Cells(10).Value = 0.0
                    Dgv.Rows(i).Cells(11).Value = tp.Rows(i)(6)

                Else

                    ' Columns 10 and 11 of this query are CGST and SGST.
                    Dgv.Rows(i).Cells(9).Value = tp.Rows(i)(10)
                    Dgv.Rows(i).Cells(10).Value = tp.Rows(i)(11)
                    Dgv.Rows(i).Cells(11).Value = 0.0


                End If
                tk = tk + Val(Dgv.Rows(i).Cells("colTaxAmt").Value)
                tg = tg + Val(Dgv.Rows(i).Cells("colTaxable").Value)
                t5 = t5 + Val(Dgv.Rows(i).Cells("colDiscount").Value)
                t6 = t6 + Val(Dgv.Rows(i).Cells("colFright").Value)
                ' t7 totals cess for its own footer cell but is not part of t4 or the grand total
                ' a.
                t7 = t7 + Val(Dgv.Rows(i).Cells("colcess").Value)
            Next
            If Dgv.Rows.Count > 0 Then

                t4 = tk + tg
                ' As in Purchase, t5 holds a negative sum, so discounts reduce the grand total.
                a = t4 + t5 + t6
                Dgv.Rows.Add()
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colTaxable").Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colTaxAmt").Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colNetAmount").Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colDiscount").Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colFright").Value = "__________________"
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colcess").Value = "__________"
                Dgv.Rows.Add()
                Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Total ===> "
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colTaxable").Value = tg
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colTaxAmt").Value = tk
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colNetAmount").Value = t4
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colDiscount").Value = t5
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colFright").Value = t6
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colcess").Value = t7


                Dgv.Rows.Add()

                Dgv.Rows(Dgv.Rows.Count - 1).Cells(5).Value = "Grand Total ===> "
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colTaxable").Value = a

                Dgv.Rows.Add()
                Dgv.Rows(Dgv.Rows.Count - 1).Cells("colTaxable").Value = "==================="
            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
End Class
