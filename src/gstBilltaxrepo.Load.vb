' Loads and fills the GST tax report form. On load it shows or hides controls by transaction type
' and the company's bill type, stores the company's state in the shared state field, and fills the
' state and name filter lists. LoadSales then reads active sales bills in the chosen date range
' and narrows them by B2B/B2C, by intra/inter state and by customer state. It writes one dgv1 row
' per bill, with amounts net of any credit notes, and closes the grid with a totals row. The load
' handler must set state before LoadSales runs, because both its SQL filter and its intra/inter
' test compare against it.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView

Partial Public Class gstBilltaxrepo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception in these steps goes to the Catch, which shows the message and skips every
    ''' later step, so the combo boxes and grids may be left only partly set up.
    ''' </summary>
    Private Sub gstBilltaxrepo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' This is a shared property, so it turns off the cross-thread control-access check for
            ' every form in the process, not only this one.
            Control.CheckForIllegalCrossThreadCalls = False

            ' Only a "SAL" transaction type shows the form selector. For any other type the
            ' selector is hidden and btncompo is hidden until the bill_type check below.
            If Trn_Type = "SAL" Then
                lblForm.Visible = True
                cmbForm.Visible = True

            Else
                lblForm.Visible = False
                cmbForm.Visible = False
                btncompo.Visible = False
            End If

            Dim dt As New DataTable
            dt.Rows.Clear()

            dt = op.selecttype(com.fetch_company)
            ' bill_type decides btncompo for every Trn_Type, overriding the hide in the branch
            ' above; with no company row this throws and the Catch shows the error and skips the
            ' rest of the setup.
            If dt.Rows(0).Item("bill_type") = "YES" Then
                btncompo.Visible = True
            Else
                btncompo.Visible = False
            End If


            ' The state must be read before fetchstate and the report run. LoadSales passes it as
            ' @com_state and compares each customer state with it.
            state = fetchcompanystate()
            fetchstate()

            ' Setting SelectedIndex to 0 needs both combo boxes to already hold items from the
            ' designer; on an empty list it throws and the Catch ends the load.
            cmbTin.SelectedIndex = 0
            cmbinvty.SelectedIndex = 0

            FillName()


            ' The sales report writes to dgv1, so for SAL the Dgv grid is hidden; for other types
            ' dgv1 is hidden instead.
            If Trn_Type = "SAL" Then
                cmbCat.Enabled = False
                Dgv.Visible = False
                btnPrintNew.Visible = True
                btnpri1.Visible = False

            Else
                dgv1.Visible = False
                btnPrintNew.Visible = True
                btnpri1.Visible = False

            End If

            dtfrom.Value = Now
            dtTo.Value = Now

            lblStatus.Text = ""
            pb1.Value = 0
            cmbForm.SelectedIndex = 0
            cmbTin.SelectedIndex = 0
            btnPrintNew.Visible = True
            btnpri1.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills cmbstate with "All" followed by every distinct active state. When the first returned
    ''' value is DBNull, no state is added. It ends with "All" as the text, which LoadSales reads as
    ''' no customer-state filter.
    ''' </summary>
    Function fetchstate()
        Dim dt As New DataTable
        dt = fetch_stateall()
        cmbstate.Items.Clear()
        cmbstate.Items.Add("All")
        If dt.Rows.Count > 0 Then
            If (IsDBNull(dt.Rows(0)(0)) = False) Then


                For i As Integer = 0 To dt.Rows.Count - 1
                    cmbstate.Items.Add(dt.Rows(i)(0))
                Next

            End If

        End If
        cmbstate.Text = "All"

    End Function

    ''' <summary>
    ''' Opens sqlcon only when it is closed and always closes it afterwards. A SqlException is
    ''' swallowed, so the caller gets an empty table and the list holds only "All".
    ''' </summary>
    Function fetch_stateall() As DataTable
        Dim dt As New DataTable
        Try
            Dim sda As New SqlDataAdapter("select distinct(state) from  StateMaster where status=0", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            sda.Fill(dt)
            con.sqlcon.Close()
        Catch ex As SqlException

        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Every active company row is read and each non-null state overwrites value, so the last row
    ''' wins. With no rows the function returns Nothing.
    ''' </summary>
    Function fetchcompanystate() As String
        Dim cmd As New SqlCommand("select state from companymaster where status=0", con.dupcon)
        Dim dr As SqlDataReader = Nothing
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim value As String
        Try
            dr = cmd.ExecuteReader
            While dr.Read

                ' A null state shows the message and leaves the function with Nothing. The Finally
                ' block still closes the reader and the connection.
                If dr(0) Is DBNull.Value Then
                    MsgBox("Company GST No is not inserted", MsgBoxStyle.Information)
                    Exit Function
                End If
                value = dr(0)

            End While
        Finally
            If dr IsNot Nothing Then
                dr.Close()
            End If
            cmd.Connection.Close()
        End Try
        Return value
    End Function

    ''' <summary>
    ''' Reads distinct tax rates from purchase details for "PUR" and from sales details for any
    ''' other type.
    ''' </summary>
    Private Sub FillPercentage()

        Dim qry As String
        If Trn_Type = "PUR" Then
            qry = "select distinct tax from purchasedetails where status=0 "

        Else
            qry = "select distinct taxpercent from salesdetails where status=0 "

        End If
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(qry, con.dupcon)
        da.Fill(dt)


    End Sub

    ''' <summary>
    ''' Lists distributors for "PUR" and customers for any other type. SqlDataAdapter.Fill opens and
    ''' closes dupcon itself when it starts closed.
    ''' </summary>
    Private Sub FillName()

        Dim qry As String
        If Trn_Type = "PUR" Then
            qry = "select distinct distributer  from mechine_purchase_master where status=0 "

        Else
            qry = "select distinct customer from machine_sale_master where status=0 "

        End If
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(qry, con.dupcon)
        da.Fill(dt)


        cmbDist.Items.Clear()
        ' "< All>" stays at index 0 so that the names after it, upper-cased, never hide the
        ' no-filter choice.
        cmbDist.Items.Add("< All>")
        cmbDist.Text = "< All>"
        For i As Integer = 0 To dt.Rows.Count - 1
            cmbDist.Items.Add(UCase(dt.Rows(i)(0)))

        Next
    End Sub

    ''' <summary>
    ''' SelectType is put into the SQL text as a column name, so it must name a column of
    ''' itemmaster; it cannot be passed as a parameter. The box is reset to "&lt; All&gt;" followed
    ''' by the upper-cased distinct values.
    ''' </summary>
    Private Sub FillCategory(ByVal SelectType As String, ByVal cmbBox As System.Windows.Forms.ComboBox)

        Dim qry As String = "select distinct " & SelectType & " from itemmaster where status=0 "

        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(qry, con.dupcon)
        da.Fill(dt)


        cmbBox.Items.Clear()
        cmbBox.Items.Add("< All>")
        cmbBox.Text = cmbBox.Items(0)
        For i As Integer = 0 To dt.Rows.Count - 1
            cmbBox.Items.Add(UCase(dt.Rows(i)(0)))

        Next
    End Sub
    Private Sub Clear()

    End Sub


    ''' <summary>
    ''' SUM over no matching rows still returns one row holding NULL, so a purchase number with no
    ''' debit-note details yields 0.
    ''' </summary>
    Function loadcgst(ByVal pno As String) As Double
        Dim sda As New SqlDataAdapter("select sum(CGSTamt) from debitnote_details where PurchaseNo=@PurchaseNo", con.dupcon)
        sda.SelectCommand.Parameters.Add("@PurchaseNo", SqlDbType.VarChar, 100).Value = pno
        Dim dt As New DataTable
        sda.Fill(dt)
        loadcgst = 0
        If dt.Rows.Count > 0 Then
            If (IsDBNull(dt.Rows(0)(0)) = False) Then
                loadcgst = dt.Rows(0)(0)
            End If
        End If
    End Function

    Function loadsgst(ByVal pno As String) As Double
        Dim sda As New SqlDataAdapter("select sum(SGSTamt) from debitnote_details where PurchaseNo=@PurchaseNo", con.dupcon)
        sda.SelectCommand.Parameters.Add("@PurchaseNo", SqlDbType.VarChar, 100).Value = pno
        Dim dt As New DataTable
        sda.Fill(dt)
        loadsgst = 0
        If dt.Rows.Count > 0 Then
            If (IsDBNull(dt.Rows(0)(0)) = False) Then
                loadsgst = dt.Rows(0)(0)
            End If
        End If
    End Function

    Function loadcgstsales(ByVal pno As String) As Double
        Dim sda As New SqlDataAdapter("select sum(CGSTamt) from creditnote_details where invoiceNo=@PurchaseNo", con.dupcon)
        sda.SelectCommand.Parameters.Add("@PurchaseNo", SqlDbType.VarChar, 100).Value = pno
        Dim dt As New DataTable
        sda.Fill(dt)
        loadcgstsales = 0
        If dt.Rows.Count > 0 Then
            If (IsDBNull(dt.Rows(0)(0)) = False) Then
                loadcgstsales = dt.Rows(0)(0)
            End If
        End If
    End Function

    Function loadsgstsales(ByVal pno As String) As Double
        Dim sda As New SqlDataAdapter("select sum(SGSTamt) from creditnote_details where invoiceNo=@PurchaseNo", con.dupcon)
        sda.SelectCommand.Parameters.Add("@PurchaseNo", SqlDbType.VarChar, 100).Value = pno
        Dim dt As New DataTable
        sda.Fill(dt)
        loadsgstsales = 0
        If dt.Rows.Count > 0 Then
            If (IsDBNull(dt.Rows(0)(0)) = False) Then
                loadsgstsales = dt.Rows(0)(0)
            End If
        End If
    End Function
    ''' <summary>
    ''' Result columns are read by position: 0 date, 1 invoice number, 2 customer, 3 address, 4 tin,
    ''' 5 taxable, 6 tax, 7 subtotal+tax, 8 discount, 9 freight, 10 roundoff, 11 grand total, 12
    ''' CGST, 13 SGST, 14 customer state, 15 customer GST. Reordering the SELECT breaks every cell
    ''' assignment below.
    ''' </summary>
    Private Sub LoadSales()
        Try

            Dim sdaqry As String = UCase("SELECT  h.BillDate AS date, h.invoiceNo, h.custname as customer,h.address,h.tin,h.subtotal AS taxable,h.taxamt, h.subtotal+h.taxamt as netvalue, h.discount , h.fright AS freight,h.roundoff, h.granttotal AS netvalue,CGST,SGST,cu_state,cu_gst FROM SALESMASTER AS h WHERE h.status=0 and h.billdate between @sdate and @edate")
            Dim subqry As String = ""
            ' Sorts by the invoice number without its first character as an integer, so "S2" comes
            ' before "S12". Any number whose remainder is not numeric makes the cast fail, and the
            ' Catch reports it.
            Dim ordby As String = " order by  CAST(SUBSTRING(h.invoiceNo, 2, LEN(h.invoiceNo)) AS int)"

            ' B2B keeps bills that have a customer GST number, and B2C keeps those with a null or
            ' empty one. Any other text adds no filter.
            If cmbinvty.Text = "B2B" Then
                subqry += " and (cu_gst IS NOT null and cu_gst<>'') "
            ElseIf cmbinvty.Text = "B2C" Then
                subqry += " and (cu_gst IS null or cu_gst='') "
            End If

            ' Intra State also puts the upper-cased company state into cmbstate. The check below
            ' then adds a second, matching cu_state filter.
            If cmbTin.Text = "Intra State" Then
                cmbstate.Enabled = False
                subqry += " and cu_state=@com_state"

                cmbstate.Text = state.ToUpper

            ElseIf cmbTin.Text = "Inter State" Then
                subqry += " and cu_state<>@com_state"
                cmbstate.Enabled = True
                Dgv.Columns(11).HeaderText = "IGST"

            Else
                cmbstate.Enabled = False
                cmbstate.SelectedIndex = 0

            End If

            If cmbstate.Text <> "All" Then
                subqry += " and cu_state=@cu_state"
            End If

            sdaqry += subqry + ordby

            Dim dt As New DataTable
            Dim sda As New SqlDataAdapter(sdaqry, con.dupcon)
            ' ToShortDateString drops the time, so both BETWEEN bounds are midnight of the chosen
            ' days.
            sda.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtfrom.Value.ToShortDateString
            sda.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = dtTo.Value.ToShortDateString
            sda.SelectCommand.Parameters.Add("@invoicetype", SqlDbType.VarChar, 500).Value = cmbForm.Text.Trim
            sda.SelectCommand.Parameters.Add("@com_state", SqlDbType.VarChar, 200).Value = state
            sda.SelectCommand.Parameters.Add("@cu_state", SqlDbType.VarChar, 200).Value = cmbstate.Text
            sda.Fill(dt)

            dgv1.Rows.Clear()

            Dim frmdt As String = ""
            Dim todt As String = ""

            Dim dtsr As New DataTable
            Dim dtcom As New DataTable
            dtcom = op.selecttype(com.fetch_company)

            Dim dis As Double = 0
            Dim tot1 As Double = 0
            Dim tot2 As Double = 0
            Dim tot3 As Double = 0
            Dim tot4 As Double = 0
            Dim tot5 As Double = 0
            Dim tot6 As Double = 0
            Dim cg As Double = 0
            Dim sg As Double = 0

            ' The loop variable is overwritten with the grid's new-row index. This lines up with
            ' the table row only because dgv1 was cleared just above and gets exactly one row per
            ' pass.
            For index As Integer = 0 To dt.Rows.Count - 1
                index = dgv1.NewRowIndex
                dgv1.Rows.Add()

                Dim ty As String = ""

                ' A customer state equal to the company state gives "Intra State", and any other
                ' state gives "Inter State". A null state leaves ty empty, which later takes the
                ' CGST/SGST branch.
                If IsDBNull(dt.Rows(index)(14)) = False Then
                    If dt.Rows(index)(14) = state Then
                        ty = "Intra State"
                    Else
                        ty = "Inter State"
                    End If

                End If


                ' Totals the active credit notes for this invoice. SUM always returns one row, so
                ' a null first value means there are no credit notes.
                Dim dasr As New SqlDataAdapter("SELECT sum(h.subtotal) AS taxable,sum(h.taxamt), sum(h.subtotal+h.taxamt) as netvalue, sum(h.discount) , sum(h.fright) AS freight,sum(h.roundoff), sum(h.granttotal) AS netvalue FROM creditnote_header AS h WHERE (h.status = 0) AND (h.invoiceno = @invoiceno) ", con.dupcon)
                dasr.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = dt.Rows(index)(1)
                dtsr.Rows.Clear()
                dasr.Fill(dtsr)
                dgv1.Rows(index).Cells(0).Value = dt.Rows(index)(0)
                ' When the company row's column 31 is True, the invoice number is shown in full.
                ' Otherwise its first character is removed, so "S12" shows as "12".
                dgv1.Rows(index).Cells(1).Value = IIf(dtcom.Rows(0)(31) = True, dt.Rows(index)(1), dt.Rows(index)(1).ToString().Remove(0, 1))
                dgv1.Rows(index).Cells(2).Value = dt.Rows(index)(2)
                dgv1.Rows(index).Cells(3).Value = dt.Rows(index)(3)
                dgv1.Rows(index).Cells(4).Value = dt.Rows(index)(4)
                dgv1.Rows(index).Cells(5).Value = dt.Rows(index)(14)
                dgv1.Rows(index).Cells(6).Value = dt.Rows(index)(15)
                dgv1.Rows(index).Cells(16).Value = ty
                If dtsr.Rows.Count > 0 Then
                    If (IsDBNull(dtsr.Rows(0)(0)) = False) Then

                        ' Each amount is the bill value minus its credit notes. For example,
                        ' taxable 1000 with credit-note subtotal 200 shows 800.
                        dgv1.Rows(index).Cells(7).Value = dt.Rows(index)(5) - dtsr.Rows(0)(0)
                        dgv1.Rows(index).Cells(10).Value = dt.Rows(index)(6) - dtsr.Rows(0)(1)
                        dgv1.Rows(index).Cells(11).Value = dt.Rows(index)(7) - dtsr.Rows(0)(2)
                        dgv1.Rows(index).Cells(12).Value = dt.Rows(index)(8) - dtsr.Rows(0)(3)
                        dgv1.Rows(index).Cells(13).Value = dt.Rows(index)(9) - dtsr.Rows(0)(4)
                        dgv1.Rows(index).Cells(14).Value = dt.Rows(index)(10) - dtsr.Rows(0)(5)
                        dgv1.Rows(index).Cells(15).Value = Format(dt.Rows(index)(11) - dtsr.Rows(0)(6), "0.00")
                        ' Column 10 holds the whole net tax for inter-state bills and 0 otherwise.
                        ' Columns 8 and 9 hold CGST and SGST net of credit-note details, and a
                        ' null CGST or SGST becomes 0.
                        If ty = "Inter State" Then
                            dgv1.Rows(index).Cells(8).Value = 0.0
                            dgv1.Rows(index).Cells(9).Value = 0.0
                            dgv1.Rows(index).Cells(10).Value = dt.Rows(index)(6) - dtsr.Rows(0)(1)
                        Else
                            dgv1.Rows(index).Cells(8).Value = If(IsDBNull(dt.Rows(index)(12)) = True, 0, dt.Rows(index)(12) - loadcgstsales(dt.Rows(index)(1)))
                            dgv1.Rows(index).Cells(9).Value = If(IsDBNull(dt.Rows(index)(13)) = True, 0, dt.Rows(index)(13) - loadsgstsales(dt.Rows(index)(1)))
                            dgv1.Rows(index).Cells(10).Value = 0.0
                        End If
                    Else
                        dgv1.Rows(index).Cells(7).Value = dt.Rows(index)(5)
                        dgv1.Rows(index).Cells(10).Value = dt.Rows(index)(6)
                        dgv1.Rows(index).Cells(11).Value = dt.Rows(index)(7)
                        dgv1.Rows(index).Cells(12).Value = dt.Rows(index)(8)
                        dgv1.Rows(index).Cells(13).Value = dt.Rows(index)(9)
                        dgv1.Rows(index).Cells(14).Value = dt.Rows(index)(10)
                        dgv1.Rows(index).Cells(15).Value = Format(dt.Rows(index)(11), "0.00")
                        If ty = "Inter State" Then
                            dgv1.Rows(index).Cells(8).Value = 0.0
                            dgv1.Rows(index).Cells(9).Value = 0.0
                            dgv1.Rows(index).Cells(10).Value = dt.Rows(index)(6)
                        Else
                            dgv1.Rows(index).Cells(8).Value = dt.Rows(index)(12)
                            dgv1.Rows(index).Cells(9).Value = dt.Rows(index)(13)
                            dgv1.Rows(index).Cells(10).Value = 0.0
                        End If
                    End If
                Else
                    dgv1.Rows(index).Cells(7).Value = dt.Rows(index)(5)
                    dgv1.Rows(index).Cells(10).Value = dt.Rows(index)(6)
                    dgv1.Rows(index).Cells(11).Value = dt.Rows(index)(7)
                    dgv1.Rows(index).Cells(12).Value = dt.Rows(index)(8)
                    dgv1.Rows(index).Cells(13).Value = dt.Rows(index)(9)
                    dgv1.Rows(index).Cells(14).Value = dt.Rows(index)(10)
                    dgv1.Rows(index).Cells(15).Value = Format(dt.Rows(index)(11), "0.00")
                    If ty = "Inter State" Then
                        dgv1.Rows(index).Cells(8).Value = 0.0
                        dgv1.Rows(index).Cells(9).Value = 0.0
                        dgv1.Rows(index).Cells(10).Value = dt.Rows(index)(6)
                    Else
                        dgv1.Rows(index).Cells(8).Value = dt.Rows(index)(12)
                        dgv1.Rows(index).Cells(9).Value = dt.Rows(index)(13)
                        dgv1.Rows(index).Cells(10).Value = 0.0
                    End If
                End If

                ' Val turns each cell back into a number, including column 15, which was formatted
                ' as text. dis collects column 7, tot1 column 8, sg column 9, tot2 to tot6 columns
                ' 10 to 14, and cg the grand total in column 15.
                dis += Val(dgv1.Rows(index).Cells(7).Value)
                tot2 += Val(dgv1.Rows(index).Cells(10).Value)
                tot3 += Val(dgv1.Rows(index).Cells(11).Value)
                tot4 += Val(dgv1.Rows(index).Cells(12).Value)
                tot5 += Val(dgv1.Rows(index).Cells(13).Value)
                tot6 += Val(dgv1.Rows(index).Cells(14).Value)
                cg += Val(dgv1.Rows(index).Cells(15).Value)
                tot1 += Val(dgv1.Rows(index).Cells(8).Value)
                sg += Val(dgv1.Rows(index).Cells(9).Value)

            Next

            ' The Count - 3 and Count - 2 indexes below count back past the grid's trailing new
            ' row. They therefore address the underline row and the totals row just added.
            dgv1.Rows.Add(2)
            dgv1.Rows(dgv1.Rows.Count - 3).Cells(7).Value = "_____________________"
            dgv1.Rows(dgv1.Rows.Count - 3).Cells(10).Value = "_____________________"
            dgv1.Rows(dgv1.Rows.Count - 3).Cells(11).Value = "_____________________"
            dgv1.Rows(dgv1.Rows.Count - 3).Cells(12).Value = "_____________________"
            dgv1.Rows(dgv1.Rows.Count - 3).Cells(13).Value = "_____________________"
            dgv1.Rows(dgv1.Rows.Count - 3).Cells(14).Value = "_____________________"
            dgv1.Rows(dgv1.Rows.Count - 3).Cells(15).Value = "_____________________"
            dgv1.Rows(dgv1.Rows.Count - 3).Cells(8).Value = "_____________________"
            dgv1.Rows(dgv1.Rows.Count - 3).Cells(9).Value = "_____________________"

            dgv1.Rows(dgv1.Rows.Count - 2).Cells(4).Value = "Total =====>"
            dgv1.Rows(dgv1.Rows.Count - 2).Cells(7).Value = dis
            dgv1.Rows(dgv1.Rows.Count - 2).Cells(10).Value = tot2
            dgv1.Rows(dgv1.Rows.Count - 2).Cells(11).Value = tot3
            dgv1.Rows(dgv1.Rows.Count - 2).Cells(12).Value = tot4
            dgv1.Rows(dgv1.Rows.Count - 2).Cells(13).Value = tot5
            dgv1.Rows(dgv1.Rows.Count - 2).Cells(14).Value = tot6
            dgv1.Rows(dgv1.Rows.Count - 2).Cells(15).Value = cg
            dgv1.Rows(dgv1.Rows.Count - 2).Cells(8).Value = tot1
            dgv1.Rows(dgv1.Rows.Count - 2).Cells(9).Value = sg

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub


End Class
