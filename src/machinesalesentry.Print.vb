' Handles the print button of the sales-entry form. For each filled grid row it gathers company
' details, customer fields, form totals and that row's cells, passes them in one se insert call,
' and then opens a print screen. An empty result from com.load_GST_Status selects the first
' branch, which passes txttin and ends in the PrintWithOutBranch8Lazer / PrintWithOurBranch8bLazer
' forms or p.SelectPrintFunctions. Any other result selects the GST branch, which adds state, GST
' number and per-row tax columns and ends in print8withoutbranchgst. In both branches the row loop
' and printing run only after se.truncatebilmaster returns -1. Each row's insert sits in a Try
' whose Catch repeats the checks and tries once more.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop

Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form


    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        Dim comp As New DataTable
        ' comp is read at row 0 for columns 0 to 19 in every insert, so the returned table needs
        ' at least one row and twenty columns or indexing throws out of the handler; the GST
        ' branch also overwrites column 5 of this row before its loop.
        comp = co.fetchcompanydetails()
        ' Both loops stop at Count - 2, so a grid whose only row is the last one has nothing to
        ' write; this returns before se.truncatebilmaster or any print code runs.
        If dgv.Rows.Count = 1 Then Exit Sub

        Dim gsttype As String
        ' An empty status string takes the first branch, which passes txttin and the plain
        ' address; any other value goes to the GST branch after the Else.
        gsttype = com.load_GST_Status()
        If gsttype = "" Then
            Dim i As Integer
            Dim r As Integer
            Dim duedate As String
            Dim value As Integer
            ' The row loop and all printing in this branch depend on this call returning -1; on
            ' any other value the handler only clears txtbillno and returns.
            value = se.truncatebilmaster()
            If value = -1 Then
                ' Count - 2 leaves out the final grid row; with 4 rows, rows 0, 1 and 2 are
                ' processed.
                For r = 0 To dgv.Rows.Count - 2
                    Try
                        ' Cells 2, 3 and 4 are converted with ToString, so a cell whose Value is
                        ' Nothing raises here and the Catch below sets the due date to Unstamped.
                        duedate = se.getduedate(dgv.Rows(r).Cells(2).Value.ToString(), dgv.Rows(r).Cells(3).Value.ToString(), dgv.Rows(r).Cells(4).Value.ToString())
                        ' A result of "0" is replaced by the text Unstamped, and that text is what
                        ' the insert receives as the row's due date.
                        If duedate = "0" Then
                            duedate = "Unstamped"
                        Else
                            ' Otherwise se.getduedate is called a second time with the same three
                            ' cell values, and that second result is the one kept.
                            duedate = se.getduedate(dgv.Rows(r).Cells(2).Value.ToString(), dgv.Rows(r).Cells(3).Value.ToString(), dgv.Rows(r).Cells(4).Value.ToString)
                        End If
                    Catch ex As Exception
                        ' Any exception from either call is absorbed here, so a failed due-date
                        ' lookup never stops the row from reaching the insert checks.
                        duedate = "Unstamped"
                    End Try


                    Try
                        ' A DBNull colmin stops this row from being written: the user is told,
                        ' machinemaster gets txtItemGroup set to cell 2, and its TextChanged
                        ' handler is called directly so it reacts as if the text had been typed
                        ' before the form is shown. The loop then carries on, so a message box
                        ' appears for each such row in one click.
                        If dgv.Rows(r).Cells("colmin").Value Is DBNull.Value Then
                            MsgBox("Please update itemmaster")
                            machinemaster.txtItemGroup.Text = dgv.Rows(r).Cells(2).Value
                            machinemaster.txtItemGroup_TextChanged(sender, e)
                            machinemaster.Show()
                        Else

                            ' Rows with DBNull colmax or Colsensi are skipped with no message;
                            ' Exit Try jumps past End Try, so neither the insert nor the Catch
                            ' runs for that row.
                            If dgv.Rows(r).Cells("colmax").Value Is DBNull.Value Then
                                Exit Try
                            Else
                                If dgv.Rows(r).Cells("Colsensi").Value Is DBNull.Value Then
                                    Exit Try
                                Else
                                    ' With txtbillno blank, txtInvoiceNo supplies the bill number
                                    ' argument; otherwise txtbillno does. The two calls differ
                                    ' only in that argument.
                                    If txtbillno.Text.Trim() = "" Then
                                    ' Arguments in order: comp columns 0 to 18, printed name
                                    ' (txtNameInPrint when not empty, else txtName), txttin,
                                    ' txtcst, printed address plus a new line and "Ph:" with the
                                    ' phone, pay date cut to its date part, bill number, row cells
                                    ' 1, 2, 4, 3 then 5 to 11, the Val of each total box (blank
                                    ' text gives 0 and only a leading number is read, so "12.5abc"
                                    ' gives 12.5), due date, colmin, colmax, Colsensi, comp column
                                    ' 19, then freight, sale type, colClass and the remaining
                                    ' boxes.
                                    i = se.insertform8bilmaster(comp.Rows(0)(0), comp.Rows(0)(1), comp.Rows(0)(2), comp.Rows(0)(3), comp.Rows(0)(4), comp.Rows(0)(5), comp.Rows(0)(6), comp.Rows(0)(7), comp.Rows(0)(8), comp.Rows(0)(9), comp.Rows(0)(10), comp.Rows(0)(11), comp.Rows(0)(12), comp.Rows(0)(13), comp.Rows(0)(14), comp.Rows(0)(15), comp.Rows(0)(16), comp.Rows(0)(17), comp.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper() = "", txtName.Text.Trim(), txtNameInPrint.Text.Trim()), txttin.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim() = "", txtaddress.Text.Trim(), txtAddressInPrint.Text.Trim()) & vbNewLine & "Ph:" & txtPhone.Text, CDate(dtpPaydate.Value.ToShortDateString), txtInvoiceNo.Text, dgv.Rows(r).Cells(1).Value, dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(7).Value, dgv.Rows(r).Cells(8).Value, dgv.Rows(r).Cells(9).Value, dgv.Rows(r).Cells(10).Value, dgv.Rows(r).Cells(11).Value, Val(txtTaxAmt.Text.Trim()), Val(txtCess.Text.Trim()), Val(txtTotal.Text.Trim()), Val(txtdiscount.Text.Trim()), Val(txtBillAmt.Text.Trim()), Val(txtPaidAmt.Text.Trim()), Val(txtGtot.Text.Trim()), Val(txtBalAmt.Text.Trim()), duedate, dgv.Rows(r).Cells("colmin").Value, dgv.Rows(r).Cells("colmax").Value, dgv.Rows(r).Cells("Colsensi").Value, comp.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(r).Cells("colClass").Value, Val(txtForward.Text), Val(txtOtStamping.Text), Val(txtRounding.Text))
                                Else
                                    ' Same argument list, with txtbillno.Text in the bill number
                                    ' position.
                                    i = se.insertform8bilmaster(comp.Rows(0)(0), comp.Rows(0)(1), comp.Rows(0)(2), comp.Rows(0)(3), comp.Rows(0)(4), comp.Rows(0)(5), comp.Rows(0)(6), comp.Rows(0)(7), comp.Rows(0)(8), comp.Rows(0)(9), comp.Rows(0)(10), comp.Rows(0)(11), comp.Rows(0)(12), comp.Rows(0)(13), comp.Rows(0)(14), comp.Rows(0)(15), comp.Rows(0)(16), comp.Rows(0)(17), comp.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper() = "", txtName.Text.Trim(), txtNameInPrint.Text.Trim()), txttin.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim() = "", txtaddress.Text.Trim(), txtAddressInPrint.Text.Trim()) & vbNewLine & "Ph:" & txtPhone.Text, CDate(dtpPaydate.Value.ToShortDateString), txtbillno.Text, dgv.Rows(r).Cells(1).Value, dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(7).Value, dgv.Rows(r).Cells(8).Value, dgv.Rows(r).Cells(9).Value, dgv.Rows(r).Cells(10).Value, dgv.Rows(r).Cells(11).Value, Val(txtTaxAmt.Text.Trim()), Val(txtCess.Text.Trim()), Val(txtTotal.Text.Trim()), Val(txtdiscount.Text.Trim()), Val(txtBillAmt.Text.Trim()), Val(txtPaidAmt.Text.Trim()), Val(txtGtot.Text.Trim()), Val(txtBalAmt.Text.Trim()), duedate, dgv.Rows(r).Cells("colmin").Value, dgv.Rows(r).Cells("colmax").Value, dgv.Rows(r).Cells("Colsensi").Value, comp.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(r).Cells("colClass").Value, Val(txtForward.Text), Val(txtOtStamping.Text), Val(txtRounding.Text))
                                End If
                                End If
                            End If
                        End If


                     Catch ex As Exception
                    ' Reached when anything in the Try throws, the insert included; the same
                    ' DBNull checks run again and a row that passes them is retried through
                    ' insertform8bilmasterwithoutdate. If this block throws as well, the exception
                    ' leaves the handler and the remaining rows are not processed.
                    If dgv.Rows(r).Cells("colmin").Value Is DBNull.Value Then
                        MsgBox("Please update itemmaster")
                        machinemaster.txtItemGroup.Text = dgv.Rows(r).Cells(2).Value
                        machinemaster.txtItemGroup_TextChanged(sender, e)
                        machinemaster.Show()
                    Else

                        If dgv.Rows(r).Cells("colmax").Value Is DBNull.Value Then
                            Exit Try
                        Else
                            If dgv.Rows(r).Cells("Colsensi").Value Is DBNull.Value Then
                                Exit Try
                            Else
                                    If Me.txtbillno.Text.Trim() = "" Then
                                        ' Compared with the call in the Try, this retry sends row
                                        ' cells 1 to 10 only, without cell 11, and passes the
                                        ' name-in-print trimmed and upper-cased.
                                        i = se.insertform8bilmasterwithoutdate(comp.Rows(0)(0), comp.Rows(0)(1), comp.Rows(0)(2), comp.Rows(0)(3), comp.Rows(0)(4), comp.Rows(0)(5), comp.Rows(0)(6), comp.Rows(0)(7), comp.Rows(0)(8), comp.Rows(0)(9), comp.Rows(0)(10), comp.Rows(0)(11), comp.Rows(0)(12), comp.Rows(0)(13), comp.Rows(0)(14), comp.Rows(0)(15), comp.Rows(0)(16), comp.Rows(0)(17), comp.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper().Trim() = "", txtName.Text.Trim(), txtNameInPrint.Text.ToUpper().Trim()), txttin.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim() = "", txtaddress.Text.Trim(), txtAddressInPrint.Text.Trim()) & vbNewLine & "Ph:" & txtPhone.Text, CDate(dtpPaydate.Value.ToShortDateString), txtInvoiceNo.Text, dgv.Rows(r).Cells(1).Value, dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(7).Value, dgv.Rows(r).Cells(8).Value, dgv.Rows(r).Cells(9).Value, dgv.Rows(r).Cells(10).Value, Val(txtTaxAmt.Text.Trim()), Val(txtCess.Text.Trim()), Val(txtTotal.Text.Trim()), Val(txtdiscount.Text.Trim()), Val(txtBillAmt.Text.Trim()), Val(txtPaidAmt.Text.Trim()), Val(txtGtot.Text.Trim()), Val(txtBalAmt.Text.Trim()), duedate, dgv.Rows(r).Cells("colmin").Value, dgv.Rows(r).Cells("colmax").Value, dgv.Rows(r).Cells("Colsensi").Value, comp.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(r).Cells("colClass").Value, Val(txtForward.Text), Val(txtRounding.Text), Val(txtOtStamping.Text))
                                Else
                                    ' Same retry call with txtbillno.Text as the bill number.
                                    i = se.insertform8bilmasterwithoutdate(comp.Rows(0)(0), comp.Rows(0)(1), comp.Rows(0)(2), comp.Rows(0)(3), comp.Rows(0)(4), comp.Rows(0)(5), comp.Rows(0)(6), comp.Rows(0)(7), comp.Rows(0)(8), comp.Rows(0)(9), comp.Rows(0)(10), comp.Rows(0)(11), comp.Rows(0)(12), comp.Rows(0)(13), comp.Rows(0)(14), comp.Rows(0)(15), comp.Rows(0)(16), comp.Rows(0)(17), comp.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper().Trim() = "", txtName.Text.Trim(), txtNameInPrint.Text.ToUpper().Trim()), txttin.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim() = "", txtaddress.Text.Trim(), txtAddressInPrint.Text.Trim()) & vbNewLine & "Ph:" & txtPhone.Text, CDate(dtpPaydate.Value.ToShortDateString), txtbillno.Text, dgv.Rows(r).Cells(1).Value, dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(7).Value, dgv.Rows(r).Cells(8).Value, dgv.Rows(r).Cells(9).Value, dgv.Rows(r).Cells(10).Value, Val(txtTaxAmt.Text.Trim()), Val(txtCess.Text.Trim()), Val(txtTotal.Text.Trim()), Val(txtdiscount.Text.Trim()), Val(txtBillAmt.Text.Trim()), Val(txtPaidAmt.Text.Trim()), Val(txtGtot.Text.Trim()), Val(txtBalAmt.Text.Trim()), duedate, dgv.Rows(r).Cells("colmin").Value, dgv.Rows(r).Cells("colmax").Value, dgv.Rows(r).Cells("Colsensi").Value, comp.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(r).Cells("colClass").Value, Val(txtForward.Text), Val(txtRounding.Text), Val(txtOtStamping.Text))
                                End If

                                End If
                            End If
                        End If

                    End Try

                Next
                ' i holds only the return of the last insert that ran, not a total: it stays 0
                ' when no row was written, and a skipped final row leaves the value from an
                ' earlier row. A value of 1 or more locks btnprint and enables btnReprint.
                If i >= 1 Then
                    Me.btnprint.Enabled = False
                    btnReprint.Enabled = True
                    ' Printing follows whether or not i reached 1; only the button states differ.
                    ' An empty PreprintName selects the PrintWithOutBranch8Lazer /
                    ' PrintWithOurBranch8bLazer forms, any other name is handed to
                    ' p.SelectPrintFunctions.
                    If PreprintName() = "" Then
                        ' lbltype text "8" picks PrintWithOutBranch8Lazer; any other text picks
                        ' PrintWithOurBranch8bLazer.
                        If lbltype.Text = "8" Then

                            ' When Print_Without_Cmp_Name returns True, TrnType is set to "EST"
                            ' before showing. In both cases lblBranch gets comp columns 5 and 6
                            ' joined with no separator, so "A" and "B" give "AB".
                            If Print_Without_Cmp_Name() = True Then
                                PrintWithOutBranch8Lazer.TrnType = "EST"
                                PrintWithOutBranch8Lazer.lblBranch.Text = comp.Rows(0)(5) & comp.Rows(0)(6)
                                PrintWithOutBranch8Lazer.Show()
                            Else
                                PrintWithOutBranch8Lazer.lblBranch.Text = comp.Rows(0)(5) & comp.Rows(0)(6)
                                PrintWithOutBranch8Lazer.Show()
                            End If
                        Else
                            If Print_Without_Cmp_Name() = True Then
                                PrintWithOurBranch8bLazer.TrnType = "EST"
                                PrintWithOurBranch8bLazer.lblBranch.Text = comp.Rows(0)(5) & comp.Rows(0)(6)
                                PrintWithOurBranch8bLazer.Show()
                            Else
                                PrintWithOurBranch8bLazer.lblBranch.Text = comp.Rows(0)(5) & comp.Rows(0)(6)
                                PrintWithOurBranch8bLazer.Show()
                            End If
                        End If

                    Else
                        ' rbopt1 sends "Form 8" and rbopt2 "Form 8B"; each is tested on its own,
                        ' so with neither checked nothing is printed.
                        If rbopt1.Checked = True Then
                            p.SelectPrintFunctions(PreprintName(), "Form 8")
                        End If
                        If rbopt2.Checked = True Then
                            p.SelectPrintFunctions(PreprintName(), "Form 8B")
                        End If
                    End If
                Else
                    ' Same print selection as above, run when i is below 1, so a click that wrote
                    ' nothing still opens a print screen but leaves the buttons unchanged.
                    If PreprintName() = "" Then
                        If lbltype.Text = "8" Then
                            If Print_Without_Cmp_Name() = True Then
                                PrintWithOutBranch8Lazer.TrnType = "EST"
                                PrintWithOutBranch8Lazer.lblBranch.Text = comp.Rows(0)(5) & comp.Rows(0)(6)
                                PrintWithOutBranch8Lazer.Show()
                            Else
                                PrintWithOutBranch8Lazer.lblBranch.Text = comp.Rows(0)(5) & comp.Rows(0)(6)
                                PrintWithOutBranch8Lazer.Show()
                            End If
                        Else
                            If Print_Without_Cmp_Name() = True Then
                                PrintWithOurBranch8bLazer.TrnType = "EST"
                                PrintWithOurBranch8bLazer.lblBranch.Text = comp.Rows(0)(5) & comp.Rows(0)(6)
                                PrintWithOurBranch8bLazer.Show()
                            Else
                                PrintWithOurBranch8bLazer.lblBranch.Text = comp.Rows(0)(5) & comp.Rows(0)(6)
                                PrintWithOurBranch8bLazer.Show()
                            End If
                        End If
                    Else
                        If rbopt1.Checked = True Then
                            p.SelectPrintFunctions(PreprintName(), "Form 8")
                        End If
                        If rbopt2.Checked = True Then
                            p.SelectPrintFunctions(PreprintName(), "Form 8B")
                        End If
                    End If
                End If
            End If
            ' Cleared even when se.truncatebilmaster did not return -1, so the next click takes
            ' its bill number from txtInvoiceNo.
            txtbillno.Text = ""
            Exit Sub
        Else
            ' gst becomes "YES" only for the exact text "Reverse Charges" in cmbadv; it is passed
            ' with every GST insert.
            Dim gst As String = "NO"
            If (cmbadv.Text = "Reverse Charges") Then gst = "YES"
            Dim disc As String
            ' disc is "Cash Discount" only when cboexchange reads exactly "Dis"; anything else,
            ' blank included, gives "Exchange".
            If cboexchange.Text = "Dis" Then
                disc = "Cash Discount"
            Else
                disc = "Exchange"
            End If
            Dim companygst As New DataTable
            companygst = co.fetchcompanydetailsgst
            ' Writes disc over comp column 5 before the loop, so every GST insert receives this
            ' label in that position, and no fetched value for that column reaches the insert.
            comp.Rows(0)(5) = disc
            ' companygst needs a first row with STATE and STATE_CODE columns; these two values and
            ' its column 0 are passed unchanged with every row.
            Dim companybranch As String = companygst.Rows(0)("STATE")
            Dim companystatecode As String = companygst.Rows(0)("STATE_CODE")
            Dim companystate As String
            ' cmbstate's text is trimmed and upper-cased before comparing with state, so " abc "
            ' against a state of "ABC" gives Intra State; any mismatch, blank included, gives
            ' Inter State.
            If cmbstate.Text.Trim.ToUpper = state Then
                companystate = "Intra State"
            Else
                companystate = "Inter State"
            End If

            Dim i As Integer
            Dim r As Integer
            Dim duedate As String
            Dim value As Integer
            ' As in the first branch, the loop and printing run only on -1; here txtbillno is also
            ' left as it was when the call returns anything else.
            value = se.truncatebilmaster()
            If value = -1 Then
                ' Same Count - 2 bound as the first branch, so the final grid row is never
                ' written.
                For r = 0 To dgv.Rows.Count - 2
                    Try
                        ' The due date is worked out exactly as in the first branch, falling back
                        ' to Unstamped on "0" or on any exception.
                        duedate = se.getduedate(dgv.Rows(r).Cells(2).Value.ToString(), dgv.Rows(r).Cells(3).Value.ToString(), dgv.Rows(r).Cells(4).Value.ToString())
                        If duedate = "0" Then
                            duedate = "Unstamped"
                        Else
                            duedate = se.getduedate(dgv.Rows(r).Cells(2).Value.ToString(), dgv.Rows(r).Cells(3).Value.ToString(), dgv.Rows(r).Cells(4).Value.ToString)
                        End If
                    Catch ex As Exception
                        duedate = "Unstamped"
                    End Try

                    Try

                        ' Skip and prompt rules match the first branch: DBNull colmin opens
                        ' machinemaster, DBNull colmax or Colsensi skips the row silently.
                        If dgv.Rows(r).Cells("colmin").Value Is DBNull.Value Then
                            MsgBox("Please update itemmaster")
                            machinemaster.txtItemGroup.Text = dgv.Rows(r).Cells(2).Value
                            machinemaster.txtItemGroup_TextChanged(sender, e)
                            machinemaster.Show()
                        Else

                            If dgv.Rows(r).Cells("colmax").Value Is DBNull.Value Then
                                Exit Try
                            Else
                                If dgv.Rows(r).Cells("Colsensi").Value Is DBNull.Value Then
                                    Exit Try
                                Else
                                    ' Inter State rows pass 0 for the four CGST/SGST rate and
                                    ' amount slots and send colTax and colTaxAmt in the last pair;
                                    ' Intra State rows send colCGST, colcgstamt, colSGST and
                                    ' colsgstamt with 0, 0 in the last pair. An intra-state row
                                    ' with colCGST 9 and colSGST 9 passes 9, its CGST amount, 9,
                                    ' its SGST amount, 0, 0.
                                    If companystate = "Inter State" Then
                                        If txtbillno.Text.Trim() = "" Then
                                            ' Compared with the first branch, the second text
                                            ' argument is cmbstate rather than txttin, only cells
                                            ' up to 10 are sent, and companygst column 0, txtgst,
                                            ' the six tax values, companystate, gst, companybranch
                                            ' and companystatecode follow the rounding value.
                                            ' Address "Main Rd", state "S" and phone "99" become
                                            ' "Main Rd", a new line, then ",S,Ph:99".
                                            i = se.insertform8bilmastergst(comp.Rows(0)(0), comp.Rows(0)(1), comp.Rows(0)(2), comp.Rows(0)(3), comp.Rows(0)(4), comp.Rows(0)(5), comp.Rows(0)(6), comp.Rows(0)(7), comp.Rows(0)(8), comp.Rows(0)(9), comp.Rows(0)(10), comp.Rows(0)(11), comp.Rows(0)(12), comp.Rows(0)(13), comp.Rows(0)(14), comp.Rows(0)(15), comp.Rows(0)(16), comp.Rows(0)(17), comp.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper() = "", txtName.Text.Trim(), txtNameInPrint.Text.Trim()), cmbstate.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim() = "", txtaddress.Text.Trim(), txtAddressInPrint.Text.Trim()) & vbNewLine & "," & cmbstate.Text & ",Ph:" & txtPhone.Text, CDate(dtpPaydate.Value.ToShortDateString), txtInvoiceNo.Text, dgv.Rows(r).Cells(1).Value, dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(7).Value, dgv.Rows(r).Cells(8).Value, dgv.Rows(r).Cells(9).Value, dgv.Rows(r).Cells(10).Value, Val(txtTaxAmt.Text.Trim()), Val(txtCess.Text.Trim()), Val(txtTotal.Text.Trim()), Val(txtdiscount.Text.Trim()), Val(txtBillAmt.Text.Trim()), Val(txtPaidAmt.Text.Trim()), Val(txtGtot.Text.Trim()), Val(txtBalAmt.Text.Trim()), duedate, dgv.Rows(r).Cells("colmin").Value, dgv.Rows(r).Cells("colmax").Value, dgv.Rows(r).Cells("Colsensi").Value, comp.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(r).Cells("colClass").Value, Val(txtForward.Text), Val(txtOtStamping.Text), Val(txtRounding.Text), companygst.Rows(0)(0), txtgst.Text.Trim, 0, 0, 0, 0, dgv.Rows(r).Cells("colTax").Value, dgv.Rows(r).Cells("colTaxAmt").Value, companystate, gst, companybranch, companystatecode)
                                        Else
                                            ' Same Inter State call with txtbillno.Text as the
                                            ' bill number.
                                            i = se.insertform8bilmastergst(comp.Rows(0)(0), comp.Rows(0)(1), comp.Rows(0)(2), comp.Rows(0)(3), comp.Rows(0)(4), comp.Rows(0)(5), comp.Rows(0)(6), comp.Rows(0)(7), comp.Rows(0)(8), comp.Rows(0)(9), comp.Rows(0)(10), comp.Rows(0)(11), comp.Rows(0)(12), comp.Rows(0)(13), comp.Rows(0)(14), comp.Rows(0)(15), comp.Rows(0)(16), comp.Rows(0)(17), comp.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper() = "", txtName.Text.Trim(), txtNameInPrint.Text.Trim()), cmbstate.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim() = "", txtaddress.Text.Trim(), txtAddressInPrint.Text.Trim()) & vbNewLine & "," & cmbstate.Text & ",Ph:" & txtPhone.Text, CDate(dtpPaydate.Value.ToShortDateString), txtbillno.Text, dgv.Rows(r).Cells(1).Value, dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(7).Value, dgv.Rows(r).Cells(8).Value, dgv.Rows(r).Cells(9).Value, dgv.Rows(r).Cells(10).Value, Val(txtTaxAmt.Text.Trim()), Val(txtCess.Text.Trim()), Val(txtTotal.Text.Trim()), Val(txtdiscount.Text.Trim()), Val(txtBillAmt.Text.Trim()), Val(txtPaidAmt.Text.Trim()), Val(txtGtot.Text.Trim()), Val(txtBalAmt.Text.Trim()), duedate, dgv.Rows(r).Cells("colmin").Value, dgv.Rows(r).Cells("colmax").Value, dgv.Rows(r).Cells("Colsensi").Value, comp.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(r).Cells("colClass").Value, Val(txtForward.Text), Val(txtOtStamping.Text), Val(txtRounding.Text), companygst.Rows(0)(0), txtgst.Text.Trim, 0, 0, 0, 0, dgv.Rows(r).Cells("colTax").Value, dgv.Rows(r).Cells("colTaxAmt").Value, companystate, gst, companybranch, companystatecode)
                                        End If
                                    Else
                                        If txtbillno.Text.Trim() = "" Then
                                            ' Intra State call: identical to the Inter State ones
                                            ' except for the six tax arguments.
                                            i = se.insertform8bilmastergst(comp.Rows(0)(0), comp.Rows(0)(1), comp.Rows(0)(2), comp.Rows(0)(3), comp.Rows(0)(4), comp.Rows(0)(5), comp.Rows(0)(6), comp.Rows(0)(7), comp.Rows(0)(8), comp.Rows(0)(9), comp.Rows(0)(10), comp.Rows(0)(11), comp.Rows(0)(12), comp.Rows(0)(13), comp.Rows(0)(14), comp.Rows(0)(15), comp.Rows(0)(16), comp.Rows(0)(17), comp.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper() = "", txtName.Text.Trim(), txtNameInPrint.Text.Trim()), cmbstate.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim() = "", txtaddress.Text.Trim(), txtAddressInPrint.Text.Trim()) & vbNewLine & "," & cmbstate.Text & ",Ph:" & txtPhone.Text, CDate(dtpPaydate.Value.ToShortDateString), txtInvoiceNo.Text, dgv.Rows(r).Cells(1).Value, dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(7).Value, dgv.Rows(r).Cells(8).Value, dgv.Rows(r).Cells(9).Value, dgv.Rows(r).Cells(10).Value, Val(txtTaxAmt.Text.Trim()), Val(txtCess.Text.Trim()), Val(txtTotal.Text.Trim()), Val(txtdiscount.Text.Trim()), Val(txtBillAmt.Text.Trim()), Val(txtPaidAmt.Text.Trim()), Val(txtGtot.Text.Trim()), Val(txtBalAmt.Text.Trim()), duedate, dgv.Rows(r).Cells("colmin").Value, dgv.Rows(r).Cells("colmax").Value, dgv.Rows(r).Cells("Colsensi").Value, comp.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(r).Cells("colClass").Value, Val(txtForward.Text), Val(txtOtStamping.Text), Val(txtRounding.Text), companygst.Rows(0)(0), txtgst.Text.Trim, dgv.Rows(r).Cells("colCGST").Value, dgv.Rows(r).Cells("colcgstamt").Value, dgv.Rows(r).Cells("colSGST").Value, dgv.Rows(r).Cells("colsgstamt").Value, 0, 0, companystate, gst, companybranch, companystatecode)
                                        Else
                                            i = se.insertform8bilmastergst(comp.Rows(0)(0), comp.Rows(0)(1), comp.Rows(0)(2), comp.Rows(0)(3), comp.Rows(0)(4), comp.Rows(0)(5), comp.Rows(0)(6), comp.Rows(0)(7), comp.Rows(0)(8), comp.Rows(0)(9), comp.Rows(0)(10), comp.Rows(0)(11), comp.Rows(0)(12), comp.Rows(0)(13), comp.Rows(0)(14), comp.Rows(0)(15), comp.Rows(0)(16), comp.Rows(0)(17), comp.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper() = "", txtName.Text.Trim(), txtNameInPrint.Text.Trim()), cmbstate.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim() = "", txtaddress.Text.Trim(), txtAddressInPrint.Text.Trim()) & vbNewLine & "," & cmbstate.Text & ",Ph:" & txtPhone.Text, CDate(dtpPaydate.Value.ToShortDateString), txtbillno.Text, dgv.Rows(r).Cells(1).Value, dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(7).Value, dgv.Rows(r).Cells(8).Value, dgv.Rows(r).Cells(9).Value, dgv.Rows(r).Cells(10).Value, Val(txtTaxAmt.Text.Trim()), Val(txtCess.Text.Trim()), Val(txtTotal.Text.Trim()), Val(txtdiscount.Text.Trim()), Val(txtBillAmt.Text.Trim()), Val(txtPaidAmt.Text.Trim()), Val(txtGtot.Text.Trim()), Val(txtBalAmt.Text.Trim()), duedate, dgv.Rows(r).Cells("colmin").Value, dgv.Rows(r).Cells("colmax").Value, dgv.Rows(r).Cells("Colsensi").Value, comp.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(r).Cells("colClass").Value, Val(txtForward.Text), Val(txtOtStamping.Text), Val(txtRounding.Text), companygst.Rows(0)(0), txtgst.Text.Trim, dgv.Rows(r).Cells("colCGST").Value, dgv.Rows(r).Cells("colcgstamt").Value, dgv.Rows(r).Cells("colSGST").Value, dgv.Rows(r).Cells("colsgstamt").Value, 0, 0, companystate, gst, companybranch, companystatecode)
                                        End If

                                    End If
                                End If
                            End If
                        End If


                    Catch ex As Exception
                    ' The GST retry repeats the same checks and calls insertform8bilmastergst
                    ' again with arguments built the same way as in the Try; an exception raised
                    ' here propagates out of the handler and stops the remaining rows.
                    If dgv.Rows(r).Cells("colmin").Value Is DBNull.Value Then
                        MsgBox("Please update itemmaster")
                        machinemaster.txtItemGroup.Text = dgv.Rows(r).Cells(2).Value
                        machinemaster.txtItemGroup_TextChanged(sender, e)
                        machinemaster.Show()
                    Else

                        If dgv.Rows(r).Cells("colmax").Value Is DBNull.Value Then
                            Exit Try
                        Else
                            If dgv.Rows(r).Cells("Colsensi").Value Is DBNull.Value Then
                                Exit Try
                            Else
                                ' Same Inter State / Intra State split of the tax arguments as in
                                ' the Try.
                                If companystate = "Inter State" Then
                                    If txtbillno.Text.Trim() = "" Then
                                        i = se.insertform8bilmastergst(comp.Rows(0)(0), comp.Rows(0)(1), comp.Rows(0)(2), comp.Rows(0)(3), comp.Rows(0)(4), comp.Rows(0)(5), comp.Rows(0)(6), comp.Rows(0)(7), comp.Rows(0)(8), comp.Rows(0)(9), comp.Rows(0)(10), comp.Rows(0)(11), comp.Rows(0)(12), comp.Rows(0)(13), comp.Rows(0)(14), comp.Rows(0)(15), comp.Rows(0)(16), comp.Rows(0)(17), comp.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper() = "", txtName.Text.Trim(), txtNameInPrint.Text.Trim()), cmbstate.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim() = "", txtaddress.Text.Trim(), txtAddressInPrint.Text.Trim()) & vbNewLine & "," & cmbstate.Text & ",Ph:" & txtPhone.Text, CDate(dtpPaydate.Value.ToShortDateString), txtInvoiceNo.Text, dgv.Rows(r).Cells(1).Value, dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(7).Value, dgv.Rows(r).Cells(8).Value, dgv.Rows(r).Cells(9).Value, dgv.Rows(r).Cells(10).Value, Val(txtTaxAmt.Text.Trim()), Val(txtCess.Text.Trim()), Val(txtTotal.Text.Trim()), Val(txtdiscount.Text.Trim()), Val(txtBillAmt.Text.Trim()), Val(txtPaidAmt.Text.Trim()), Val(txtGtot.Text.Trim()), Val(txtBalAmt.Text.Trim()), duedate, dgv.Rows(r).Cells("colmin").Value, dgv.Rows(r).Cells("colmax").Value, dgv.Rows(r).Cells("Colsensi").Value, comp.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(r).Cells("colClass").Value, Val(txtForward.Text), Val(txtOtStamping.Text), Val(txtRounding.Text), companygst.Rows(0)(0), txtgst.Text.Trim, 0, 0, 0, 0, dgv.Rows(r).Cells("colTax").Value, dgv.Rows(r).Cells("colTaxAmt").Value, companystate, gst, companybranch, companystatecode)
                                    Else
                                        i = se.insertform8bilmastergst(comp.Rows(0)(0), comp.Rows(0)(1), comp.Rows(0)(2), comp.Rows(0)(3), comp.Rows(0)(4), comp.Rows(0)(5), comp.Rows(0)(6), comp.Rows(0)(7), comp.Rows(0)(8), comp.Rows(0)(9), comp.Rows(0)(10), comp.Rows(0)(11), comp.Rows(0)(12), comp.Rows(0)(13), comp.Rows(0)(14), comp.Rows(0)(15), comp.Rows(0)(16), comp.Rows(0)(17), comp.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper() = "", txtName.Text.Trim(), txtNameInPrint.Text.Trim()), cmbstate.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim() = "", txtaddress.Text.Trim(), txtAddressInPrint.Text.Trim()) & vbNewLine & "," & cmbstate.Text & ",Ph:" & txtPhone.Text, CDate(dtpPaydate.Value.ToShortDateString), txtbillno.Text, dgv.Rows(r).Cells(1).Value, dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(7).Value, dgv.Rows(r).Cells(8).Value, dgv.Rows(r).Cells(9).Value, dgv.Rows(r).Cells(10).Value, Val(txtTaxAmt.Text.Trim()), Val(txtCess.Text.Trim()), Val(txtTotal.Text.Trim()), Val(txtdiscount.Text.Trim()), Val(txtBillAmt.Text.Trim()), Val(txtPaidAmt.Text.Trim()), Val(txtGtot.Text.Trim()), Val(txtBalAmt.Text.Trim()), duedate, dgv.Rows(r).Cells("colmin").Value, dgv.Rows(r).Cells("colmax").Value, dgv.Rows(r).Cells("Colsensi").Value, comp.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(r).Cells("colClass").Value, Val(txtForward.Text), Val(txtOtStamping.Text), Val(txtRounding.Text), companygst.Rows(0)(0), txtgst.Text.Trim, 0, 0, 0, 0, dgv.Rows(r).Cells("colTax").Value, dgv.Rows(r).Cells("colTaxAmt").Value, companystate, gst, companybranch, companystatecode)
                                    End If
                                Else
                                    If txtbillno.Text.Trim() = "" Then
                                        i = se.insertform8bilmastergst(comp.Rows(0)(0), comp.Rows(0)(1), comp.Rows(0)(2), comp.Rows(0)(3), comp.Rows(0)(4), comp.Rows(0)(5), comp.Rows(0)(6), comp.Rows(0)(7), comp.Rows(0)(8), comp.Rows(0)(9), comp.Rows(0)(10), comp.Rows(0)(11), comp.Rows(0)(12), comp.Rows(0)(13), comp.Rows(0)(14), comp.Rows(0)(15), comp.Rows(0)(16), comp.Rows(0)(17), comp.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper() = "", txtName.Text.Trim(), txtNameInPrint.Text.Trim()), cmbstate.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim() = "", txtaddress.Text.Trim(), txtAddressInPrint.Text.Trim()) & vbNewLine & "," & cmbstate.Text & ",Ph:" & txtPhone.Text, CDate(dtpPaydate.Value.ToShortDateString), txtInvoiceNo.Text, dgv.Rows(r).Cells(1).Value, dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(7).Value, dgv.Rows(r).Cells(8).Value, dgv.Rows(r).Cells(9).Value, dgv.Rows(r).Cells(10).Value, Val(txtTaxAmt.Text.Trim()), Val(txtCess.Text.Trim()), Val(txtTotal.Text.Trim()), Val(txtdiscount.Text.Trim()), Val(txtBillAmt.Text.Trim()), Val(txtPaidAmt.Text.Trim()), Val(txtGtot.Text.Trim()), Val(txtBalAmt.Text.Trim()), duedate, dgv.Rows(r).Cells("colmin").Value, dgv.Rows(r).Cells("colmax").Value, dgv.Rows(r).Cells("Colsensi").Value, comp.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(r).Cells("colClass").Value, Val(txtForward.Text), Val(txtOtStamping.Text), Val(txtRounding.Text), companygst.Rows(0)(0), txtgst.Text.Trim, dgv.Rows(r).Cells("colCGST").Value, dgv.Rows(r).Cells("colcgstamt").Value, dgv.Rows(r).Cells("colSGST").Value, dgv.Rows(r).Cells("colsgstamt").Value, 0, 0, companystate, gst, companybranch, companystatecode)
                                    Else
                                        i = se.insertform8bilmastergst(comp.Rows(0)(0), comp.Rows(0)(1), comp.Rows(0)(2), comp.Rows(0)(3), comp.Rows(0)(4), comp.Rows(0)(5), comp.Rows(0)(6), comp.Rows(0)(7), comp.Rows(0)(8), comp.Rows(0)(9), comp.Rows(0)(10), comp.Rows(0)(11), comp.Rows(0)(12), comp.Rows(0)(13), comp.Rows(0)(14), comp.Rows(0)(15), comp.Rows(0)(16), comp.Rows(0)(17), comp.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper() = "", txtName.Text.Trim(), txtNameInPrint.Text.Trim()), cmbstate.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim() = "", txtaddress.Text.Trim(), txtAddressInPrint.Text.Trim()) & vbNewLine & "," & cmbstate.Text & ",Ph:" & txtPhone.Text, CDate(dtpPaydate.Value.ToShortDateString), txtbillno.Text, dgv.Rows(r).Cells(1).Value, dgv.Rows(r).Cells(2).Value, dgv.Rows(r).Cells(4).Value, dgv.Rows(r).Cells(3).Value, dgv.Rows(r).Cells(5).Value, dgv.Rows(r).Cells(6).Value, dgv.Rows(r).Cells(7).Value, dgv.Rows(r).Cells(8).Value, dgv.Rows(r).Cells(9).Value, dgv.Rows(r).Cells(10).Value, Val(txtTaxAmt.Text.Trim()), Val(txtCess.Text.Trim()), Val(txtTotal.Text.Trim()), Val(txtdiscount.Text.Trim()), Val(txtBillAmt.Text.Trim()), Val(txtPaidAmt.Text.Trim()), Val(txtGtot.Text.Trim()), Val(txtBalAmt.Text.Trim()), duedate, dgv.Rows(r).Cells("colmin").Value, dgv.Rows(r).Cells("colmax").Value, dgv.Rows(r).Cells("Colsensi").Value, comp.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(r).Cells("colClass").Value, Val(txtForward.Text), Val(txtOtStamping.Text), Val(txtRounding.Text), companygst.Rows(0)(0), txtgst.Text.Trim, dgv.Rows(r).Cells("colCGST").Value, dgv.Rows(r).Cells("colcgstamt").Value, dgv.Rows(r).Cells("colSGST").Value, dgv.Rows(r).Cells("colsgstamt").Value, 0, 0, companystate, gst, companybranch, companystatecode)
                                    End If
                                End If
                            End If
                        End If
                    End If


                End Try

            Next
            ' Buttons change only when the last insert returned 1 or more, but
            ' print8withoutbranchgst runs in both cases.
            If i >= 1 Then
                btnprint.Enabled = False
                btnReprint.Enabled = True
                print8withoutbranchgst()
            Else
                print8withoutbranchgst()
            End If
            ' Cleared only on this -1 path, unlike the first branch, which clears it even when
            ' nothing ran.
            txtbillno.Text = ""
        End If

        End If

    End Sub
End Class
