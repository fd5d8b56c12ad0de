' Prints the most recent machine sale invoice from form8bilmaster through Crystal Reports and runs
' the keyboard and selection logic of the sale entry form. The print routines each fill a
' DataTable from the same table, bind it to both tables of a chosen report class, then either
' print it directly or show it in the gstbill viewer. The key handlers move focus along a fixed
' chain: Enter goes forward and Escape goes back. The payment radio buttons enable or clear the
' cheque, bank and amount fields. The bank, branch and account combos must be filled in that
' order, since each selection loads the next list.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports excel = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.Shared
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks a query and a report layout from the company settings row, blanks the company header
    ''' when asked, computes running net amounts, and shows the result in the gstbill viewer. Any
    ''' failure is reported in a message box.
    ''' </summary>
    Public Sub print8withoutbranchgst()
        Try
            Dim dt As New DataTable
            Dim cryrpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim sqlda As New SqlClient.SqlDataAdapter
            Dim qry As String
            Dim totnetamt As Double
            Dim i As Integer
            Dim papkind As Integer
            totnetamt = 0
            Dim dtA As New DataTable
            ' Company settings row; its slno_based_print, Print_Without_CmpName and bill_type
            ' columns steer the query, the header and the layout chosen below.
            dtA = op.selecttype(com.fetch_company)
            ' "NO" fetches every item row of the highest invoice number unchanged.
            If dtA.Rows(0).Item("slno_based_print") = "NO" Then
                qry = "select " &
            "company,regaddress,regphone,regmobile,regemail," &
            "address,phone,mobile,email,tin,cst,dealershipno,repairno,issuedate," &
            "t1,t2,t3,t4,t5,cusname, custin, custcst,cusaddress, sdate, invoiceno, slno, manufacturer," &
            " model, meslno, capacity, guaranty, price, taxper, tax, netvalue, " &
            "stampdate, taxamount,cess, total, discount, granttotal, paidamount, " &
            "netamount, balamount,nextquarter,minvalue,maxvalue,sensitivity," &
            "mfl,fright,SaleType,class,forwarding,rounded,stamping,cgstper,cgstamt,sgstper,sgstamt,IGSTper,IGSTamt,cu_gst,com_gst,type,STATE,STATE_CODE" &
            " from form8bilmaster where INVOICENO in (select max(INVOICENO) from form8bilmaster)"
            Else
                ' Otherwise groups form8bilmaster rows that share all listed invoice and item
                ' columns into one line each. The lowest meslno is carried in the taxper column,
                ' the highest meslno in meslno, the row count in tax, and netamount starts at zero
                ' so the loop below can fill it.
                qry = "SELECT  invoiceno, cusname, mfl, cusaddress, custin, custcst, sdate, manufacturer, model, " &
            "capacity, guaranty, price,sum( netvalue) as netvalue, " &
            "stampdate, taxamount, cess, fright, total, discount, granttotal, paidamount, balamount, nextquarter, company, " &
            "regaddress, regphone, regmobile, regemail, address, phone, mobile, email, tin, cst, dealershipno, repairno, issuedate, " &
            "t1, t2, t3, t4, t5, minvalue, maxvalue, sensitivity, saletype, Class, forwarding, rounded, stamping, cgstper, sgstper, " &
            "IGSTper, SUM(cgstamt) AS cgstamt, SUM(sgstamt) AS sgstamt, SUM(IGSTamt) AS IGSTamt, cu_gst, com_gst, type, " &
            "MIN(CAST(meslno AS Int)) AS taxper, MAX(CAST(meslno AS Int)) AS meslno, COUNT(invoiceno) AS tax,0 as netamount,STATE,STATE_CODE " &
            "FROM            form8bilmaster " &
            "GROUP BY invoiceno, cusname, mfl, cusaddress, custin, custcst, sdate, manufacturer, model, capacity, guaranty, price, netvalue, stampdate, " &
            "taxamount, cess, fright, total, discount, granttotal, paidamount, netamount, balamount, nextquarter, company, regaddress, " &
            "regphone, regmobile, regemail, address, phone, mobile, email, tin, cst, dealershipno, repairno, issuedate, t1, t2, t3, t4, t5, " &
            "minvalue, maxvalue, sensitivity, saletype, Class, forwarding, rounded, stamping, cgstper, sgstper, IGSTper, cu_gst, com_gst, type,STATE,STATE_CODE"
            End If

            sqlda = New SqlClient.SqlDataAdapter(qry, con.sqlcon)
            dt = New DataTable
            sqlda.Fill(dt)
            ' Clears the registered company name and contact fields on the first row only, so the
            ' report header prints without them.
            If dtA.Rows(0).Item("Print_Without_CmpName") = True Then
                dt.Rows(0).Item("company") = ""
                dt.Rows(0).Item("regphone") = ""
                dt.Rows(0).Item("regmobile") = ""
                dt.Rows(0).Item("regemail") = ""
                dt.Rows(0).Item("regaddress") = ""
            End If

            ' Each row gets the cumulative sum of tax times price so far. For example, with the
            ' grouped query, a first row of count 3 at price 1000 gets 3000, and a next row of
            ' count 2 at price 500 gets 4000. The last row therefore holds the overall total.
            If dt.Rows.Count > 0 Then
                ' A null first column means the row carries no invoice data, and the totals are
                ' skipped.
                If IsDBNull(dt.Rows(0).Item(0)) = False Then
                    For i = 0 To dt.Rows.Count - 1
                        totnetamt = totnetamt + (dt.Rows(i).Item("tax") * dt.Rows(i).Item("price"))

                        dt.Rows(i).Item("netamount") = totnetamt
                    Next
                End If

            End If
            Dim type As String
            ' The sale type is read from the first row; "Inter State" selects the layouts meant
            ' for IGST.
            type = dt.Rows(0).Item("type")
            If dtA.Rows(0).Item("slno_based_print") = "NO" Then
                ' With serial-number printing off, bill_type "NO" selects between the inter-state
                ' and local layouts. Any other value uses the compound layout whatever the sale
                ' type is.
                If dtA.Rows(0).Item("bill_type") = "NO" Then
                    If type = "Inter State" Then
                        cryrpt = New machine_sale_print_inter
                    Else
                        cryrpt = New machine_sale_print
                    End If
                Else
                    cryrpt = New machinesaleprint_compound
                End If

            Else
                If type = "Inter State" Then
                    cryrpt = New machine_sale_print_inter_slno
                Else
                    cryrpt = New machine_sale_print_slno
                End If

            End If

            ' Both tables of the report are bound to the same DataTable, so each table sees
            ' identical rows.
            cryrpt.Database.Tables(0).SetDataSource(dt)
            cryrpt.Database.Tables(1).SetDataSource(dt)
            Dim recPrintDoc As New PrintDocument
            ' Searches the default printer's paper sizes for one named weighview and reads its
            ' kind from the non-public kind field by reflection. The search stops at the first
            ' match.
            For i = 0 To recPrintDoc.PrinterSettings.PaperSizes.Count - 1
                If recPrintDoc.PrinterSettings.PaperSizes(i).PaperName = "weighview" Then
                    papkind = recPrintDoc.PrinterSettings.PaperSizes(i).GetType().GetField(
                              "kind", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(
                              recPrintDoc.PrinterSettings.PaperSizes(i))
                    Exit For
                End If
            Next
            gstbill.CrystalReportViewer1.ReportSource = cryrpt
            gstbill.CrystalReportViewer1.RefreshReport()
            gstbill.Show()
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads all rows of the highest invoice number into the form81 layout and sends one uncollated
    ''' copy of page 1 to the default printer.
    ''' </summary>
    Public Sub print8()
        Dim dt As New DataTable
        Dim cryrpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim sqlda As New SqlClient.SqlDataAdapter
        Dim qry As String
        qry = "select * from form8bilmaster where INVOICENO in (select max(INVOICENO) from form8bilmaster)"
        sqlda = New SqlClient.SqlDataAdapter(qry, con.sqlcon)
        dt = New DataTable
        sqlda.Fill(dt)
        cryrpt = New form81
        cryrpt.Database.Tables(0).SetDataSource(dt)
        cryrpt.Database.Tables(1).SetDataSource(dt)
        cryrpt.PrintToPrinter(1, False, 1, 1)
    End Sub
    ''' <summary>
    ''' Fetches the latest invoice and binds it to the form8withOutBranch1 layout the same way
    ''' print8 does.
    ''' </summary>
    Public Sub print8withoutbranch()
        Dim dt As New DataTable
        Dim cryrpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim sqlda As New SqlClient.SqlDataAdapter
        Dim qry As String
        qry = "select * from form8bilmaster where INVOICENO in (select max(INVOICENO) from form8bilmaster)"
        sqlda = New SqlClient.SqlDataAdapter(qry, con.sqlcon)
        dt = New DataTable
        sqlda.Fill(dt)
        cryrpt = New form8withOutBranch1
        cryrpt.Database.Tables(0).SetDataSource(dt)
        cryrpt.Database.Tables(1).SetDataSource(dt)
    End Sub
    ''' <summary>
    ''' Same flow as print8 with the form8b1 layout. Exceptions are caught and dropped, so a failed
    ''' print gives no message.
    ''' </summary>
    Public Sub print8b()

        Try
            Dim dt As New DataTable
            Dim cryrpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim sqlda As New SqlClient.SqlDataAdapter
            Dim qry As String
            qry = "select * from form8bilmaster where INVOICENO in (select max(INVOICENO) from form8bilmaster)"
            sqlda = New SqlClient.SqlDataAdapter(qry, con.sqlcon)
            dt = New DataTable
            sqlda.Fill(dt)
            cryrpt = New form8b1
            cryrpt.Database.Tables(0).SetDataSource(dt)
            cryrpt.Database.Tables(1).SetDataSource(dt)
            cryrpt.PrintToPrinter(1, False, 1, 1)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Prints the latest invoice with the form8bwithoutbranch layout. The end page passed to
    ''' PrintToPrinter is the report's Rows count, and errors are dropped silently.
    ''' </summary>
    Public Sub print8bwithoutbranch()

        Try
            Dim dt As New DataTable
            Dim cryrpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim sqlda As New SqlClient.SqlDataAdapter
            Dim qry As String
            qry = "select * from form8bilmaster where INVOICENO in (select max(INVOICENO) from form8bilmaster)"
            sqlda = New SqlClient.SqlDataAdapter(qry, con.sqlcon)
            dt = New DataTable
            sqlda.Fill(dt)
            cryrpt = New form8bwithoutbranch
            cryrpt.Database.Tables(0).SetDataSource(dt)
            cryrpt.Database.Tables(1).SetDataSource(dt)
            cryrpt.PrintToPrinter(1, False, 1, cryrpt.Rows.Count)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter loads details for the typed value through fetchlmodetails; Escape moves back to
    ''' txtcst. Any exception closes this form and returns to the login screen.
    ''' </summary>
    Private Sub txtlmo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtlmo.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                fetchlmodetails()
            End If
            If e.KeyCode = Keys.Escape Then
                txtcst.Focus()
            End If
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    Private Sub txtdiscount_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtdiscount.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtFright.Focus()
        End If
    End Sub

    ''' <summary>
    ''' On Enter, a "Weekly" mode goes to the pay-day box; every other mode goes to the date picker.
    ''' Both of those then lead on to the instalment amount.
    ''' </summary>
    Private Sub cbomode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbomode.KeyDown
        If e.KeyCode = Keys.Enter Then

            If cbomode.Text = "Weekly" Then
                txtpayday.Focus()
            Else
                DateTimePicker1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            txtPaidAmt.Focus()
        End If
    End Sub

    Private Sub txtpayday_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpayday.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtinstallamt.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            cbomode.Focus()
        End If
    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtinstallamt.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            cbomode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The D key jumps straight from the Add button to the discount box.
    ''' </summary>
    Private Sub btnAdd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAdd.KeyDown
        If e.KeyCode = Keys.D Then
            txtdiscount.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            cbowaranty.Focus()
        End If
    End Sub
    Private Sub dtpchdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpchdate.ValueChanged
        Try
            ' Compares dates only, so a cheque dated the same day as payment raises no prompt.
            If dtpchdate.Value.Date < dtpPaydate.Value.Date Then
                MsgBox("Outdated cheque ! wish to continue", MsgBoxStyle.YesNo, "Machine purchase entry")
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnSubmit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnSubmit.KeyDown
        If e.KeyCode = Keys.Escape Then
            cbomode.Focus()
        End If
    End Sub

    Private Sub rb1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtPaidAmt.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtdiscount.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Enter goes to Modify while that button is enabled, otherwise to Submit.
    ''' </summary>
    Private Sub txtinstallamt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtinstallamt.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnmodify.Enabled Then
                btnmodify.Focus()
            Else
                btnSubmit.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            cbomode.Focus()
        End If
    End Sub
    ''' <summary>
    ''' "Local" sets the state to column 1 of the company settings row. Any other choice clears the
    ''' state and refills the list from past sales. An exception closes the form and reopens login.
    ''' </summary>
    Private Sub cmbchoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbchoice.SelectedIndexChanged
        Try
            Dim i As Integer
            Dim dt As New DataTable
            dt = op.selecttype(com.fetch_company)
            If cmbchoice.Text = "Local" Then
                cmbstate.Text = dt.Rows(0).Item(1)
            Else
                cmbstate.Text = ""
                Dim arrst As New ArrayList
                arrst = loadstate()
                cmbstate.Items.Clear()
                For i = 0 To arrst.Count - 1
                    cmbstate.Items.Add(arrst(i))
                Next
            End If
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try

    End Sub
    ''' <summary>
    ''' Returns the distinct states recorded on machine_sale_details rows with status 0. The shared
    ''' connection is opened only when closed, and it is always closed afterwards, even if it was
    ''' open before the call.
    ''' </summary>
    Function loadstate() As ArrayList
        Dim arrstate As New ArrayList
        Dim cmd As New SqlCommand("select distinct(state) from machine_sale_details where status=0 ", con.sqlcon)
        Dim reader As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        reader = cmd.ExecuteReader
        While reader.Read
            arrstate.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return arrstate

    End Function

    ''' <summary>
    ''' When both boxes are enabled, focus ends on txtcamt because it is set second.
    ''' </summary>
    Private Sub txtFright_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFright.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtPaidAmt.Enabled Then
                txtPaidAmt.Focus()
            End If
            If txtcamt.Enabled Then
                txtcamt.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            txtdiscount.Focus()
        End If
    End Sub

    Private Sub txtFright_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFright.TextChanged
        changes()
    End Sub
    Private Sub cmbchoice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbchoice.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbstate.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
        End If
    End Sub

    Private Sub cmbstate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            cboSaleType.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cmbchoice.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills price, tax and machine ID for the chosen company, model and serial number. All three
    ''' keys are trimmed and upper-cased before lookup.
    ''' </summary>
    Private Sub cbomeslno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbomeslno.SelectedIndexChanged
        txtPrice.Text = se.FetchPrice(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, cbomeslno.Text.Trim.ToUpper)
        txttax.Text = se.Fetchtax(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, cbomeslno.Text.Trim.ToUpper, "taxper")

        Dim gststatus As String
        ' A non-empty GST status zeroes the percentage in txttax; otherwise the value is fetched
        ' again with the same arguments as the line above.
        gststatus = com.load_GST_Status
        If (gststatus <> "") Then
            txttax.Text = 0
        Else
            txttax.Text = se.Fetchtax(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, cbomeslno.Text.Trim.ToUpper, "taxper")
        End If


        ' SGST and CGST rates are fetched only while the SGST box is enabled; otherwise both are
        ' set to zero.
        If txtsgst.Enabled = True Then
            txtsgst.Text = se.Fetchtax(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, cbomeslno.Text.Trim.ToUpper, "SGST")
            txtcgst.Text = se.Fetchtax(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, cbomeslno.Text.Trim.ToUpper, "CGST")
        Else
            txtcgst.Text = 0
            txtsgst.Text = 0

        End If

        lblMachineID.Text = ""
        lblMachineID.Text = se.FetchMachineID(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, cbomeslno.Text.Trim.ToUpper)
    End Sub

    ''' <summary>
    ''' Runs on the caller's connection and transaction, so the caller must pass the open
    ''' transaction the connection is enlisted in. When several active rows share the payid, the
    ''' last row read is returned.
    ''' </summary>
    Public Function getcashid(ByVal payid As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim cmd As New SqlCommand("select cashid from cashtransactionhistory where  status=0 and payid=@payid", con1, trans)
        cmd.Parameters.Add("@payid", SqlDbType.VarChar, 200).Value = payid
        Dim reader As SqlDataReader
        reader = cmd.ExecuteReader
        Dim cashid As String
        While reader.Read
            cashid = reader.Item(0)
        End While
        reader.Close()

        Return cashid
    End Function

    ''' <summary>
    ''' Cash mode disables cheque number, cheque amount, bank, branch, account and cheque date. It
    ''' marks the cheque number as "nill" and zeroes the amounts while leaving the paid amount
    ''' editable.
    ''' </summary>
    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        If rb1.Checked Then
            txtcno.Text = "nill"
            txtcno.Enabled = False
            txtcamt.Text = 0
            txtcamt.Enabled = False
            txtPaidAmt.Text = 0
            txtPaidAmt.ReadOnly = False
            txtdiscount.Focus()
            cbobank.Enabled = False
            cboaccno.Enabled = False
            cbobranch.Enabled = False
            cbobank.Text = ""
            cbobranch.Text = ""
            cboaccno.Text = ""
            dtpchdate.Enabled = False
            txtdiscount.Text = 0
            ' Unchecking rb5 and rb6 fires their handlers, but those act only while rb4 is
            ' checked.
            rb5.Checked = False
            rb6.Checked = False
            Try
                ExpandablePanel1.Expanded = False
                ExpandablePanel1.Enabled = False
            Catch ex As Exception

            End Try

        End If
        ' This block runs on both check and uncheck. It refreshes the rounded cash-in-hand
        ' balance, and a null-reference failure shows 0.
        Dim dt As New DataTable
        dt = cash.getcashinhand(com.fetch_company)
        If dt.Rows.Count <> 0 Then
            Try
                txtcashbal.Text = Math.Round(dt.Rows(0).Item(0))
            Catch ex As NullReferenceException
                txtcashbal.Text = 0
            End Try
        End If

        txtPaidAmt.Enabled = True
    End Sub

    ''' <summary>
    ''' Cheque mode enables only the bank combo. Branch and account stay disabled until the bank and
    ''' then the branch are picked. The paid amount becomes read-only and the bank list is reloaded.
    ''' </summary>
    Private Sub rb2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        If rb2.Checked Then
            cbobank.Enabled = True
            txtcno.Enabled = True
            txtcamt.Enabled = True
            txtPaidAmt.Text = 0
            txtPaidAmt.ReadOnly = True
            txtcamt.Clear()
            txtcno.Clear()
            cbobank.Focus()
            cbobank.Enabled = True
            cbobranch.Enabled = False
            cboaccno.Enabled = False
            rb5.Checked = False
            rb6.Checked = False
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            dtpchdate.Enabled = True
            txtdiscount.Text = 0
            loadbankname_dupe()
        End If

    End Sub

    ''' <summary>
    ''' This mode works like cheque mode, but the cheque number is fixed to "nill" and the cheque
    ''' date is disabled.
    ''' </summary>
    Private Sub rb3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        If rb3.Checked Then
            txtcno.Text = "nill"
            txtcno.Enabled = False
            txtcamt.Enabled = True
            txtPaidAmt.Text = 0
            txtPaidAmt.ReadOnly = True
            txtcamt.Clear()
            cbobank.Enabled = True
            rb5.Checked = False
            rb6.Checked = False
            cbobank.Enabled = True
            dtpchdate.Enabled = False
            txtdiscount.Text = 0
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            loadbankname_dupe()
            cbobank.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the expandable panel and checks rb5, which runs rb5's handler with rb4 already
    ''' checked. Every change of rb4, including uncheck, makes the paid amount editable.
    ''' </summary>
    Private Sub rb4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb4.CheckedChanged
        txtPaidAmt.ReadOnly = False
        ExpandablePanel1.Enabled = True
        ExpandablePanel1.Expanded = True
        rb5.Checked = True
    End Sub

    ''' <summary>
    ''' Acts only while rb4 is checked. Checking rb5 opens the bank and cheque inputs; unchecking it
    ''' disables bank and cheque number but keeps the cheque amount enabled.
    ''' </summary>
    Private Sub rb5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb5.CheckedChanged
        If rb4.Checked Then
            If rb5.Checked Then
                cbobank.Enabled = True
                txtcno.Enabled = True
                cbobank.Enabled = True
                txtcamt.Enabled = True
                loadbankname_dupe()
                cbobank.Focus()
                dtpchdate.Enabled = True
                txtdiscount.Text = 0
            Else
                cbobank.Enabled = False
                txtcno.Enabled = False
                txtcamt.Enabled = True

            End If
        Else

        End If

    End Sub

    ''' <summary>
    ''' Acts only while rb4 is checked. Checking rb6 opens the bank and amount inputs, with the
    ''' cheque number fixed to "nill" and the date disabled; unchecking it disables all three.
    ''' </summary>
    Private Sub rb6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb6.CheckedChanged
        If rb4.Checked Then
            If rb6.Checked Then
                cbobank.Enabled = True
                cbobank.Enabled = True
                txtcno.Enabled = False
                txtcno.Text = "nill"
                dtpchdate.Enabled = False
                txtdiscount.Text = 0
                txtcamt.Enabled = True
                loadbankname_dupe()
                cbobank.Focus()
            Else
                cbobank.Enabled = False
                txtcno.Enabled = False
                txtcamt.Enabled = False

            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Replaces the bank list with column 0 of each row returned by getbankname1_dupe.
    ''' </summary>
    Sub loadbankname_dupe()
        Dim dt As New DataTable
        dt = bank.getbankname1_dupe()
        cbobank.Items.Clear()
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            cbobank.Items.Add(dt.Rows(i).Item(0))
        Next
    End Sub
    ''' <summary>
    ''' Returns the next serial for 'Sales' rows of other_expenses as text, inside the caller's
    ''' transaction. An empty table yields "1", and a max of 41 yields "42".
    ''' </summary>
    Public Function generate_otherexp_Id(ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim id As String
        Dim newid As String
        Dim cmd As New SqlCommand("select max(slno) from other_expenses where type='Sales'", con1, trans)
        Dim obj As Object
        obj = cmd.ExecuteScalar
        If obj Is DBNull.Value Then
            id = 1
        Else
            newid = obj
            id = newid + 1
        End If
        newid = id.ToString
        Return newid
    End Function
    ''' <summary>
    ''' A new bank clears the balance and branch text and reloads the branch list. The account is
    ''' only refilled after a branch is picked.
    ''' </summary>
    Private Sub cbobank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobank.SelectedIndexChanged
        txtcbal.Text = ""
        cbobranch.Enabled = True
        cbobranch.Text = ""
        loadbranch()
    End Sub

    Private Sub cbobranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobranch.SelectedIndexChanged
        txtcbal.Text = ""
        cboaccno.Text = ""
        cboaccno.Enabled = True
        loadaccno()
    End Sub

    ''' <summary>
    ''' Looks up the balance for the chosen bank, branch and account when focus leaves the account
    ''' box. When no row comes back, the index error is caught and 0 is shown.
    ''' </summary>
    Private Sub cboaccno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboaccno.Leave
        Dim dt As New DataTable
        dt = bank.getbal_dupe(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper)
        Try
            txtcbal.Text = dt.Rows(0).Item(0)
        Catch ex As IndexOutOfRangeException
            txtcbal.Text = 0
        End Try
    End Sub

    Private Sub cboaccno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboaccno.SelectedIndexChanged
        txtcbal.Text = ""
        txtcbal.Text = ""

    End Sub
    ''' <summary>
    ''' Fills the branch list from getbranch_dupe using the bank text as typed, without trimming or
    ''' upper-casing.
    ''' </summary>
    Sub loadbranch()
        Dim dt As New DataTable
        dt = bank.getbranch_dupe(cbobank.Text)
        cbobranch.Items.Clear()
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            cbobranch.Items.Add(dt.Rows(i).Item(0))
        Next
    End Sub
End Class
