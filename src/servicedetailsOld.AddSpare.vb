' Handles the service-completion screen for a complaint. Selecting a row in dgviewspare loads its
' customer, warranty and engineer details into the form. Spares are then added to or removed from
' dgviewspares, and their line totals roll into txtsparecost and txttotalamount. Totals live only
' as text in those boxes and are rebuilt with Val by several handlers, so txtservicecharge,
' txtverification and txtsparecost together drive txttotalamount. The spare stock and batch
' lookups read the engineer from the current dgviewspare row, so a row must be selected before
' spares are chosen. Other handlers move focus on Enter/Escape, cancel a complaint and print the
' saved service through a Crystal report.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class servicedetailsOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only clicks in the btnselect column load the row. Cells are read both by position and by
    ''' column name, so reordering the grid's columns changes what the positional reads return: 1
    ''' service number, 3 name, 4 address, 5 place, 6 phone, 10 complaint, 11 complaint number, 12
    ''' warranty date, 14 service site, 16 old flag.
    ''' </summary>
    Private Sub dgviewspare_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgviewspare.CellContentClick
        Dim complaintcode As New ArrayList
        If dgviewspare.Columns(e.ColumnIndex).Name = "btnselect" Then
            Dim cr As New complaintregisterOld
            Button1.Enabled = True
            bntcompleted.Enabled = True
            dgviewspare.CurrentRow.Selected = True
            ' A null cell raises NullReferenceException, which is reported and the row's buttons
            ' are disabled. Fields filled before that point keep their values, and the rest keep
            ' earlier text.
            Try

                ' These five boxes are blanked first, so if a later null cell aborts the load they
                ' show empty rather than the previous row's text. txtcustaddress, txtcomplaint and
                ' the labels are not blanked here.
                txtcustname.Text = ""
                txtPlace.Text = ""
                txtphone.Text = ""
                txtcno.Text = ""
                txtmeslno.Text = ""
                txtcustname.Text = dgviewspare.CurrentRow.Cells(3).Value.ToString
                txtPlace.Text = dgviewspare.CurrentRow.Cells(5).Value.ToString
                txtcustaddress.Text = dgviewspare.CurrentRow.Cells(4).Value.ToString
                txtphone.Text = dgviewspare.CurrentRow.Cells(6).Value.ToString
                txtcomplaint.Text = dgviewspare.CurrentRow.Cells(10).Value.ToString
                ' lblcno and lblsno are read back by Button1_Click to cancel this complaint and
                ' its service record.
                lblcno.Text = dgviewspare.CurrentRow.Cells(11).Value
                lblsno.Text = dgviewspare.CurrentRow.Cells(1).Value
                txtmeslno.Text = dgviewspare.CurrentRow.Cells("colslno").Value
                txtcno.Text = dgviewspare.CurrentRow.Cells("colRctNo").Value

                lblEngg.Text = dgviewspare.CurrentRow.Cells("colsname").Value
                txtComplaintRegno.Clear()
                ' Rows whose cell 16 reads "old" disable GroupBox1, so its controls cannot be
                ' edited for them.
                If dgviewspare.CurrentRow.Cells(16).Value.ToString = "old" Then
                    GroupBox1.Enabled = False
                Else
                    GroupBox1.Enabled = True
                End If
                txtservicecharge.Focus()
                Dim nilldate As String
                Dim warrantydate As Date
                ' When the cell reads "Nill", warrantydate keeps its default Date (year 1). The
                ' comparison below is then false, so the row is treated as out of warranty.
                If dgviewspare.CurrentRow.Cells(12).Value.ToString = "Nill" Then
                    nilldate = "01-Jun-1900"
                Else
                    warrantydate = CDate(dgviewspare.CurrentRow.Cells(12).Value)
                End If
                ' In warranty means the warranty date is on or after dtppDate. Within warranty,
                ' only Offsite jobs leave the charge open for entry; any other site forces it to
                ' 0. Example: warranty 31-Dec, service 10-Dec, site Onsite gives a disabled box
                ' holding 0. Out of warranty the box is always editable and blank. Changing its
                ' text raises txtservicecharge_TextChanged, which rebuilds the total.
                If warrantydate >= dtppDate.Value Then
                    If dgviewspare.CurrentRow.Cells(14).Value.ToString = "Offsite" Then
                        txtservicecharge.Enabled = True
                        txtservicecharge.Clear()
                    Else
                        txtservicecharge.Enabled = False
                        txtservicecharge.Text = 0
                    End If
                Else
                    txtservicecharge.Enabled = True
                    txtservicecharge.Clear()
                End If
                ' The date is passed through ToShortDateString and CDate, so it carries no time of
                ' day. Val turns blank spare cost or incentive boxes into 0.
                cr.insertprintcomplaint(dgviewspare.CurrentRow.Cells("colCust").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("coladdress").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colplace").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colphone").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("cxolComapny").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colModel").Value.ToString.Trim, dgviewspare.CurrentRow.Cells("colslno").Value.ToString.Trim, 0, dgviewspare.CurrentRow.Cells("colComplaint").Value.ToString.Trim, CDate(dtppDate.Value.ToShortDateString), Val(txtsparecost.Text), Val(txtIncentive.Text))
                ' serviceprint reads this box, trimmed and upper-cased, as @receiptno.
                txtComplaintRegno.Text = UCase(dgviewspare.CurrentRow.Cells("colRctNo").Value.ToString.Trim)
                LoadCategory(dgviewspare.CurrentRow.Cells("colsname").Value)
                LoadSubCategory(dgviewspare.CurrentRow.Cells("colsname").Value)
            Catch ex As NullReferenceException
                Button1.Enabled = False
                bntcompleted.Enabled = False
                MsgBox(ex.Message)
            Catch ex As SqlException
                Me.Close()
                MsgBox(ex.Message)
            End Try
        End If
        ' Clicks on any other column re-enable the service charge box, even after an in-warranty
        ' row had disabled it.
        If dgviewspare.Columns(e.ColumnIndex).Name <> "btnselect" Then txtservicecharge.Enabled = True
    End Sub

    Private Sub rbyes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbyes.CheckedChanged
        bntadd.Enabled = True
    End Sub
    Private Sub bntadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntadd.Click
        Try

            ' Forcing rbyes on raises rbyes_CheckedChanged, which keeps bntadd enabled.
            rbyes.Checked = True
            Dim dt As DataTable
            dt = New DataTable

            If cmbspare.Text = "" Then
                MsgBox("Please select an item ", MsgBoxStyle.Information, "Select Item")
                cmbspare.Focus()
                Exit Sub
            End If
            If cbobcode.Text = "" Then
                MsgBox("Please select an batchcode ", MsgBoxStyle.Information, "Select batchcode")
                cmbspare.Focus()
                Exit Sub
            End If
            ' Val reads only leading digits. "abc" gives 0 and is rejected here, while "3x" gives
            ' 3, passes, and is caught by the IsNumeric test below.
            If txtquantity.Text = "" Or Val(txtquantity.Text) = 0 Or Val(txtquantity.Text) = 0 Then
                MsgBox("Please select quantity ", MsgBoxStyle.Information, "Quantity")
                txtquantity.Clear()
                txtquantity.Focus()
                Exit Sub
            End If
            If IsNumeric(txtquantity.Text) = False Then
                MsgBox("Please enter quantity in numbers ", MsgBoxStyle.Information, "Quantity")
                txtquantity.Clear()
                txtquantity.Focus()
                Exit Sub
            End If

            ' Only the exact reply "No such spare" blocks the add; category, subcategory and spare
            ' are trimmed and upper-cased before the check.
            Dim valcheck = sp.itemcheck(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbspare.Text.Trim.ToUpper)
            If valcheck = "No such spare" Then
                MsgBox("No such spare", MsgBoxStyle.Information, "Invalid")
                cmbspare.Text = ""
                ' With an empty list, SelectedIndex = 0 throws ArgumentOutOfRangeException. The
                ' exception is ignored, so the box simply stays blank.
                Try
                    cmbspare.SelectedIndex = 0
                Catch ex As ArgumentOutOfRangeException

                End Try
                cmbspare.Focus()
                Exit Sub
            End If

            ' Rows.Count - 2 skips the grid's trailing new-row placeholder. The same spare may be
            ' entered again only under a different batch code.
            For j = 0 To dgviewspares.Rows.Count - 2 'checks whether an spare already entered in data grid view or not

                If dgviewspares.Rows(j).Cells(4).Value = cmbspare.Text.Trim.ToUpper And dgviewspares.Rows(j).Cells("colBatchcode").Value = cbobcode.Text.Trim Then
                    MsgBox("Item already entered")
                    cmbspare.Text = ""
                    Try
                        cmbspare.SelectedIndex = 0
                    Catch ex As ArgumentOutOfRangeException

                    End Try
                    cmbspare.Focus()
                    Exit Sub
                End If
            Next
            ' The value from se.getmaximumqtybyEng, for the selected row's engineer, is taken as
            ' stock, and OldQty() is added to it before comparing; zero stock always blocks.
            ' Example: stock 4, OldQty() 2, quantity 7 gives 6 < 7, so the add is rejected.
            Dim stock As Integer
            stock = se.getmaximumqtybyEng(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbspare.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper, dgviewspare.CurrentRow.Cells("colsname").Value)
            If stock = 0 Or stock + OldQty() < Val(txtquantity.Text.Trim) Then
                MsgBox("Quantity is more than stock", MsgBoxStyle.Information, "Stock")
                txtquantity.Text = stock
                ' The Else branch covers both statements after the colon. With zero stock, the
                ' quantity box shows 0 and focus goes to the spare. Otherwise the stock figure
                ' just written is cleared and focus returns to the quantity.
                If stock = 0 Then cmbspare.Focus() Else txtquantity.Clear() : txtquantity.Focus()
                Exit Sub
            End If
            ' Columns 0 to 2 of each returned row fill grid cells 1 to 3; column 3 is the unit
            ' price and column 4 the tax percentage.
            dt = se.fetchingsparedetails(cmbCategory.Text.Trim, cmbSubcategory.Text.Trim, cmbspare.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper)

            For i = 0 To dt.Rows.Count - 1
                Dim rowindex As Integer = dgviewspares.NewRowIndex
                dgviewspares.Rows.Add()
                dgviewspares.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgviewspares.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgviewspares.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgviewspares.Rows(rowindex).Cells("colBatchcode").Value = cbobcode.Text.Trim
                dgviewspares.Rows(rowindex).Cells(4).Value = cmbspare.Text.Trim.ToUpper
                dgviewspares.Rows(rowindex).Cells(6).Value = dt.Rows(i)(3)
                dgviewspares.Rows(rowindex).Cells(5).Value = txtquantity.Text
                ' amount is held in an Integer, so a fractional product is rounded to a whole
                ' number before tax is taken. Example: quantity 3, price 50, tax 12 gives amount
                ' 150, tax 18, and a line total of 168, which is added to both txttotalamount and
                ' txtsparecost.
                Dim amount As Integer = Val(txtquantity.Text) * dt.Rows(i)(3)
                Dim tax As Object = amount * dt.Rows(i)(4) / 100
                dgviewspares.Rows(rowindex).Cells(7).Value = tax
                dgviewspares.Rows(rowindex).Cells(8).Value = tax + amount
                txttotalamount.Text = Val(txttotalamount.Text) + dgviewspares.Rows(rowindex).Cells(8).Value
                txtsparecost.Text = Val(txtsparecost.Text) + dgviewspares.Rows(rowindex).Cells(8).Value
                txtquantity.Clear()
                cmbCategory.Focus()
            Next

        Catch ex As SqlException
            ' A database error closes the form and shows the login form.
            Me.Close()
            login.Show()
        End Try

    End Sub
    ''' <summary>
    ''' This runs on any change of rbno, including being unchecked. Each time it empties the spare
    ''' list, zeroes the spare cost and disables bntadd.
    ''' </summary>
    Private Sub rbno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbno.CheckedChanged
        dgviewspares.Rows.Clear()
        If rbno.Checked = True Then txtservicecharge.Enabled = True
        bntadd.Enabled = False
        txtsparecost.Text = 0
    End Sub
    ''' <summary>
    ''' The grid keeps one new-row placeholder, so a Rows.Count of 1 means no spares; removal is
    ''' only attempted above that.
    ''' </summary>
    Private Sub dgviewspares_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgviewspares.CellContentClick
        Try


            Dim irowsparelist As Integer
            irowsparelist = dgviewspares.Rows.Count
            If irowsparelist > 1 Then
                If dgviewspares.Columns(e.ColumnIndex).Name = "bntremove" Then
                    dgviewspares.CurrentRow.Selected = True
                    If dgviewspares.Rows.Count = 1 Then
                        MsgBox("No rows to remove", MsgBoxStyle.Information, "Invalid")
                        Exit Sub
                    Else
                        ' The row's total is captured before the row is removed, since the row is
                        ' gone afterwards.
                        Dim totamnt As Integer = dgviewspares.CurrentRow.Cells(8).Value
                        If MsgBox("Do you want to remove this item", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            dgviewspares.Rows.Remove(dgviewspares.CurrentRow)
                            MsgBox("Row removed")
                            Dim balance = Val(txtsparecost.Text) - totamnt
                            txtsparecost.Text = balance
                        End If

                    End If
                    ' Once the last spare is gone, the total falls back to service charge plus
                    ' verification fee.
                    If dgviewspares.Rows.Count = 1 Then
                        txttotalamount.Text = Val(txtservicecharge.Text) + Val(txtverification.Text)
                        txtsparecost.Text = 0
                    End If

                End If
            End If
            ' Whatever column was clicked, the spare cost is rebuilt from the coltamt cells of
            ' every real row and the grand total recomputed. This replaces the value set by the
            ' subtraction above.
            txtquantity.Focus()
            txtsparecost.Text = 0
            For i = 0 To dgviewspares.Rows.Count - 2
                txtsparecost.Text = Val(txtsparecost.Text) + dgviewspares.Rows(i).Cells("coltamt").Value

            Next
            txttotalamount.Text = Val(txtservicecharge.Text) + Val(txtverification.Text) + Val(txtsparecost.Text)
        Catch ex As InvalidOperationException

        Catch ex As NullReferenceException

        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Blanks the entry boxes and sets verification fee, incentive and spare cost to 0, so later
    ''' Val-based totals start from zero. txtmeslno, txtcno, txtcustaddress, lblcno and lblsno keep
    ''' their values.
    ''' </summary>
    Private Sub clear()
        txtcustname.Clear()
        txtphone.Clear()
        txtcomplaint.Clear()
        txtPlace.Clear()
        txtquantity.Clear()
        txtservicecharge.Clear()
        txttotalamount.Clear()
        txtverification.Text = 0
        dgviewspares.Rows.Clear()
        txtComplaintRegno.Clear()
        txtsparecost.Clear()
        txttotalamount.Clear()
        lblEngg.Text = ""

        txtIncentive.Text = 0
        txtsparecost.Text = 0
        bntadd.Enabled = False
    End Sub
    ''' <summary>
    ''' Refills the batch codes for the chosen spare and the selected row's engineer, then picks the
    ''' first one. If the list is empty, SelectedIndex = 0 throws and the exception is swallowed. No
    ''' batch is then chosen, and bntadd_Click asks for one.
    ''' </summary>
    Private Sub cmbspare_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbspare.SelectedIndexChanged
        txtquantity.Clear()
        Dim barcode As New ArrayList
        cbobcode.Items.Clear()
        barcode = fetch_Bcode_org(cmbspare.Text.Trim.ToUpper, dgviewspare.CurrentRow.Cells("colsname").Value)
        For i = 0 To barcode.Count - 1
            cbobcode.Items.Add(barcode(i))
        Next
        Try
            cbobcode.SelectedIndex = 0
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grand total as service charge plus verification fee plus spare cost, with Val
    ''' turning blank or non-numeric text into 0. Example: 200 + 50 + 168 = 418. It also runs when
    ''' code changes txtservicecharge.Text, as the row-select handler does.
    ''' </summary>
    Private Sub txtservicecharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtservicecharge.TextChanged
        txttotalamount.Text = 0
        txttotalamount.Text = Val(txttotalamount.Text) + Val(txtservicecharge.Text) + Val(txtverification.Text) + Val(txtsparecost.Text)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        GroupBox7.Enabled = True
    End Sub

    ''' <summary>
    ''' rbno1 and rbyes1 toggle GroupBox7; choosing yes also starts the Enter chain at dtpstamp.
    ''' </summary>
    Private Sub rbno1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbno1.CheckedChanged
        GroupBox7.Enabled = False
        txtservicecharge.Focus()
    End Sub

    Private Sub rbyes1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbyes1.CheckedChanged
        GroupBox7.Enabled = True
        dtpstamp.Focus()
    End Sub

    ''' <summary>
    ''' Both updates must return 1: the complaint register first, keyed by lblcno, and only then the
    ''' service record, keyed by lblsno. If the first returns anything else, rservicestatus stays 0
    ''' and no success is reported.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (MsgBox("Are Sure Want to Cancel This Service", MsgBoxStyle.YesNo, "Cancel Service") = MsgBoxResult.No) Then Exit Sub
        Try

            Dim rservicestatus As Integer
            Dim rcomplaintstatus = se.updatecomplaintregister(lblcno.Text.Trim)
            If rcomplaintstatus = 1 Then
                rservicestatus = se.updateservicedetails(lblsno.Text.Trim)
            End If
            If rservicestatus = 1 Then
                MsgBox("Complaint cancelled successfully", MsgBoxStyle.Information, "Assign work")
                Call assignwork_Load(sender, e)
                txtcustname.Text = ""
                txtcomplaint.Text = ""
                txtPlace.Text = ""
                txtphone.Text = ""
                txtmeslno.Text = ""
                txtcno.Text = ""
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub


    ''' <summary>
    ''' The Enter chain runs dtpstamp, txtcapacity, txtpanchayath (lookup), txtlmo, txtlmoregion,
    ''' txtservicecharge; Escape steps back.
    ''' </summary>
    Private Sub dtpstamp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpstamp.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcapacity.Focus()
        End If
    End Sub
    Private Sub txtpanchayath_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtlmo.Focus()
        End If
    End Sub
    Private Sub txtlmo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtlmoregion.Focus()
        End If
    End Sub
    Private Sub txtlmoregion_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtservicecharge.Focus()
        End If
    End Sub
    Private Sub txtcapacity_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcapacity.KeyDown
        If e.KeyCode = Keys.Enter Then txtpanchayath.Focus()
        If e.KeyCode = Keys.Escape Then dtpstamp.Focus()
    End Sub

    ''' <summary>
    ''' Enter triggers the lookup; Escape keeps focus on this box.
    ''' </summary>
    Private Sub txtpanchayath_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpanchayath.KeyDown
        If e.KeyCode = Keys.Enter Then Call fetchlmodetails()
        If e.KeyCode = Keys.Escape Then txtpanchayath.Focus()

    End Sub

    ''' <summary>
    ''' Fills txtlmo and txtlmoregion from the rows returned for the upper-cased panchayath. With
    ''' several rows the last one wins. With none, the boxes keep their text and focus does not
    ''' move. Any exception moves focus to txtlmo.
    ''' </summary>
    Sub fetchlmodetails()
        Try
            Dim dtllmodetails As New DataTable
            dtllmodetails = se.fetchlmodetails(txtpanchayath.Text.Trim.ToUpper)
            For i = 0 To dtllmodetails.Rows.Count - 1
                txtlmo.Text = dtllmodetails.Rows(i)(0)
                txtlmoregion.Text = dtllmodetails.Rows(i)(1)
                txtservicecharge.Focus()
            Next
        Catch ex As Exception
            txtlmo.Focus()
        End Try
    End Sub

    Private Sub txtlmo_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtlmo.KeyDown
        If e.KeyCode = Keys.Enter Then txtlmoregion.Focus()
        If e.KeyCode = Keys.Escape Then txtpanchayath.Focus()
    End Sub

    Private Sub txtlmoregion_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtlmoregion.KeyDown
        If e.KeyCode = Keys.Enter Then txtservicecharge.Focus()
        If e.KeyCode = Keys.Escape Then txtlmo.Focus()
    End Sub

    Private Sub dtpstamp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpstamp.ValueChanged
        ' Date.Month is always 1 to 12, so StamQuarter always returns a value here.
        txtStampingQuarter.Text = StamQuarter(dtpstamp.Value.Month)
    End Sub

    ''' <summary>
    ''' Maps months 1–3 to A, 4–6 to B, 7–9 to C and anything above 9 to D. For example, August (8)
    ''' gives "C Quarter". Values below 1 match no branch and return Nothing.
    ''' </summary>
    Function StamQuarter(ByVal std As Integer) As String
        If std >= 1 And std <= 3 Then
            Return "A Quarter"
        ElseIf std > 3 And std <= 6 Then
            Return "B Quarter"
        ElseIf std > 6 And std <= 9 Then
            Return "C Quarter"
        ElseIf std > 9 Then
            Return "D Quarter"
        End If
    End Function
    Private Sub bntcompleted_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bntcompleted.KeyDown
        If e.KeyCode = Keys.Escape Then txttotalamount.Focus()
    End Sub
    Private Sub servicedetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    Private Sub bntadd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bntadd.KeyDown
        If e.KeyCode = Keys.Escape Then txtquantity.Focus()
    End Sub

    Private Sub txtcomplaint_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcomplaint.TextChanged

    End Sub

    ''' <summary>
    ''' serviceprint catches exceptions itself and shows their message.
    ''' </summary>
    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        Try
            Call serviceprint()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Prints the saved service for txtComplaintRegno. The first table holds the joined service
    ''' rows and the second holds company_master, bound to report tables 0 and 1 in that order.
    ''' </summary>
    Sub serviceprint()
        Dim repo As ReportDocument = Nothing

        Try

            Dim dad, dad1 As SqlDataAdapter
            Dim dta, dta1 As DataTable
            dta = New DataTable
            dta1 = New DataTable
            repo = New ReportDocument

            dad = New SqlDataAdapter
            dad1 = New SqlDataAdapter

            Dim quer2, quer1, quer As String
            ' The inner joins give one row per spare line, repeating the header fields on each. A
            ' service with no status-0 spare rows, or no complaint_records entry, returns nothing,
            ' so nothing prints.
            quer = "SELECT  s.receiptno, s.engineer, s.customer, s.address, s.place, s.phone, s.complaint, s.servicetype, s.sparereplaced, s.servicecharge, s.verificationfee, s.sparecost, s.totalcost, s.machine, s.model, s.meslno, s.incentive, s1.ServiceDate, s1.status, s.status AS Expr1, s2.category, s2.subcategory, s2.spare, s2.batchcode, s2.qty, s2.unitprice, s2.taxamount,s2.taxamount,s2.totalamt,s.totalcost as totamt " _
           & " fROM SERVICEMASTER AS s INNER JOIN  SERVICE_DETAILS AS s1 ON s.receiptno = s1.receiptno INNER JOIN SEVICESPARE_DETAILS AS s2 ON s1.receiptno = s2.receiptno inner join complaint_records c on c.cno=s.receiptno WHERE (s.status = 0) AND (s1.status = 0) AND (s2.status = 0) and s.receiptno=@receiptno"

            dad = New SqlDataAdapter(quer, con.sqlcon)
            ' The receipt number is sent as a parameter, trimmed and upper-cased to match the
            ' value set on row select.
            dad.SelectCommand.Parameters.Add("@receiptno", SqlDbType.VarChar, 500).Value = txtComplaintRegno.Text.Trim.ToUpper
            dta = New DataTable
            dad.Fill(dta)

            quer1 = "select * from company_master"
            dad1 = New SqlDataAdapter(quer1, con.sqlcon)
            dta1 = New DataTable
            dad1.Fill(dta1)
            ' Exiting here still runs Finally, which closes and disposes the plain ReportDocument.
            If dta.Rows.Count = 0 Then
                MsgBox("There is no records to print")
                Exit Sub
            End If
            ' The first ReportDocument is released before the typed report replaces it, so Finally
            ' only has the typed report to dispose.
            repo.Close()
            repo.Dispose()
            repo = New serviceprintreportOld() ' create object for normal report
            repo.Database.Tables(0).SetDataSource(dta)
            repo.Database.Tables(1).SetDataSource(dta1)

            ' The arguments ask for one uncollated copy of page 1 only, sent to the report's
            ' printer.
            repo.PrintToPrinter(1, False, 1, 1)
        Catch ex As Exception
            MsgBox(ex.Message)

        Finally
            If repo IsNot Nothing Then
                repo.Close()
                repo.Dispose()
            End If
        End Try

    End Sub

End Class
