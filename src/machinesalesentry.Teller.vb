' Saves the sale lines shown in the grid as bill records through se, then opens a print form.
' Company details are fetched once into dt, and its first row's columns 0 to 19 are repeated on
' every record. Rows are written only after se.truncatebilmaster returns -1. Each row gets a due
' date and a check of its min, max and sensitivity cells. Its insert then falls back to a dateless
' variant if the first attempt throws. The value returned by the last insert decides whether
' printing is offered, and a SqlException that reaches the outer handler sends the user back to
' the login form.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The outer Try catches only SqlException, so any other exception escaping the loop leaves
    ''' this handler unhandled.
    ''' </summary>
    Private Sub btnTeller_Click(sender As System.Object, e As System.EventArgs) Handles btnTeller.Click
        Try
            Dim result As Integer
            Dim dt As New DataTable
            ' Every insert reads dt.Rows(0), so this must return at least one row with at least 20
            ' columns.
            dt = co.fetchcompanydetails()
            ' The loop stops at Count - 2, treating the grid's last row as the blank entry row, so
            ' a count of 1 means there is nothing to save.
            If dgv.Rows.Count = 1 Then
                Exit Sub
            End If
            Dim i As Integer
            Dim duedate As String

            ' Only a return of -1 lets rows be written; any other value ends the handler with no
            ' message.
            Dim sno As Integer = CInt(se.truncatebilmaster())
            If sno = -1 Then
                For i = 0 To dgv.Rows.Count - 2
                    Try
                        ' Cells 2, 3 and 4 feed the due-date lookup. A result of "0", or any
                        ' exception such as an empty cell whose Value is Nothing, stores the text
                        ' "Unstamped" instead of a date.
                        duedate = se.getduedate(dgv.Rows(i).Cells(2).Value.ToString, dgv.Rows(i).Cells(3).Value.ToString, dgv.Rows(i).Cells(4).Value.ToString)
                        If duedate = "0" Then
                            duedate = "Unstamped"
                        Else
                            duedate = se.getduedate(dgv.Rows(i).Cells(2).Value.ToString, dgv.Rows(i).Cells(3).Value.ToString, dgv.Rows(i).Cells(4).Value.ToString)
                        End If
                    Catch ex As Exception
                        duedate = "Unstamped"
                    End Try
                    Try
                        ' A blank colmin shows a message and opens machinemaster filtered by the
                        ' row's cell 2 value, and no record is written for that row. A blank
                        ' colmax or Colsensi skips the row silently through Exit Try, and the loop
                        ' moves on to the next row.
                        If dgv.Rows(i).Cells("colmin").Value Is DBNull.Value Then
                            MsgBox("Please update itemmaster")
                            machinemaster.txtItemGroup.Text = dgv.Rows(i).Cells(2).Value
                            Call machinemaster.txtItemGroup_TextChanged(sender, e)
                            machinemaster.Show()
                        ElseIf dgv.Rows(i).Cells("colmax").Value Is DBNull.Value Then
                            Exit Try
                        ElseIf dgv.Rows(i).Cells("Colsensi").Value Is DBNull.Value Then
                            Exit Try
                        Else
                            ' With no bill number typed, txtInvoiceNo is passed in the bill-number
                            ' position; otherwise txtbillno is passed. The two calls are otherwise
                            ' identical.
                            If txtbillno.Text.Trim = "" Then
                                ' Cells 7 to 10 go through CDbl and cell 11 through CDate, so a
                                ' non-numeric or non-date cell throws here and sends the row to
                                ' the Catch. Val turns blank or non-numeric text boxes into 0. The
                                ' printed name falls back to txtName when txtNameInPrint is blank,
                                ' and the address gets "Ph:" plus the phone on a new line.
                                result = se.insertform8bilmaster(dt.Rows(0)(0), dt.Rows(0)(1), dt.Rows(0)(2), dt.Rows(0)(3), dt.Rows(0)(4), dt.Rows(0)(5), dt.Rows(0)(6), dt.Rows(0)(7), dt.Rows(0)(8), dt.Rows(0)(9), dt.Rows(0)(10), dt.Rows(0)(11), dt.Rows(0)(12), dt.Rows(0)(13), dt.Rows(0)(14), dt.Rows(0)(15), dt.Rows(0)(16), dt.Rows(0)(17), dt.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper = "", txtName.Text.Trim(), txtNameInPrint.Text.Trim()), txttin.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim = "", txtaddress.Text.Trim, txtAddressInPrint.Text.Trim) & vbNewLine & "Ph:" & txtPhone.Text, dtpPaydate.Value.ToShortDateString, txtInvoiceNo.Text, CInt(dgv.Rows(i).Cells(1).Value), dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(4).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(5).Value, dgv.Rows(i).Cells(6).Value, CDbl(dgv.Rows(i).Cells(7).Value), CDbl(dgv.Rows(i).Cells(8).Value), CDbl(dgv.Rows(i).Cells(9).Value), CDbl(dgv.Rows(i).Cells(10).Value), CDate(dgv.Rows(i).Cells(11).Value), Val(txtTaxAmt.Text.Trim), Val(txtCess.Text.Trim), Val(txtTotal.Text.Trim), Val(txtdiscount.Text.Trim), Val(txtBillAmt.Text.Trim), Val(txtPaidAmt.Text.Trim), Val(txtGtot.Text.Trim), Val(txtBalAmt.Text.Trim), duedate, dgv.Rows(i).Cells("colmin").Value, dgv.Rows(i).Cells("colmax").Value, dgv.Rows(i).Cells("Colsensi").Value, dt.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(i).Cells("colClass").Value, Val(txtForward.Text), Val(txtOtStamping.Text), Val(txtRounding.Text))
                            Else
                                result = se.insertform8bilmaster(dt.Rows(0)(0), dt.Rows(0)(1), dt.Rows(0)(2), dt.Rows(0)(3), dt.Rows(0)(4), dt.Rows(0)(5), dt.Rows(0)(6), dt.Rows(0)(7), dt.Rows(0)(8), dt.Rows(0)(9), dt.Rows(0)(10), dt.Rows(0)(11), dt.Rows(0)(12), dt.Rows(0)(13), dt.Rows(0)(14), dt.Rows(0)(15), dt.Rows(0)(16), dt.Rows(0)(17), dt.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper = "", txtName.Text.Trim(), txtNameInPrint.Text.Trim()), txttin.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim = "", txtaddress.Text.Trim, txtAddressInPrint.Text.Trim) & vbNewLine & "Ph:" & txtPhone.Text, dtpPaydate.Value.ToShortDateString, txtbillno.Text, CInt(dgv.Rows(i).Cells(1).Value), dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(4).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(5).Value, dgv.Rows(i).Cells(6).Value, CDbl(dgv.Rows(i).Cells(7).Value), CDbl(dgv.Rows(i).Cells(8).Value), CDbl(dgv.Rows(i).Cells(9).Value), CDbl(dgv.Rows(i).Cells(10).Value), CDate(dgv.Rows(i).Cells(11).Value), Val(txtTaxAmt.Text.Trim), Val(txtCess.Text.Trim), Val(txtTotal.Text.Trim), Val(txtdiscount.Text.Trim), Val(txtBillAmt.Text.Trim), Val(txtPaidAmt.Text.Trim), Val(txtGtot.Text.Trim), Val(txtBalAmt.Text.Trim), duedate, dgv.Rows(i).Cells("colmin").Value, dgv.Rows(i).Cells("colmax").Value, dgv.Rows(i).Cells("Colsensi").Value, dt.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(i).Cells("colClass").Value, Val(txtForward.Text), Val(txtOtStamping.Text), Val(txtRounding.Text))
                            End If
                        End If
                    Catch ex As Exception
                        ' This block runs for any exception in the first attempt, including one
                        ' raised by insertform8bilmaster itself. The row is then retried with the
                        ' dateless insert, so a SqlException from the first insert never reaches
                        ' the outer handler.
                        If dgv.Rows(i).Cells("colmin").Value Is DBNull.Value Then
                            MsgBox("Please update itemmaster")
                            machinemaster.txtItemGroup.Text = dgv.Rows(i).Cells(2).Value
                            Call machinemaster.txtItemGroup_TextChanged(sender, e)
                            machinemaster.Show()
                        ElseIf dgv.Rows(i).Cells("colmax").Value Is DBNull.Value Then
                            Exit Try
                        ElseIf dgv.Rows(i).Cells("Colsensi").Value Is DBNull.Value Then
                            Exit Try
                        Else
                            If txtbillno.Text.Trim = "" Then
                                ' The dateless call drops the cell 11 date and upper-cases the
                                ' print name. It also passes txtRounding before txtOtStamping, the
                                ' reverse of the order in the first call. An exception here is not
                                ' caught by the row's Try and leaves the loop.
                                result = se.insertform8bilmasterwithoutdate(dt.Rows(0)(0), dt.Rows(0)(1), dt.Rows(0)(2), dt.Rows(0)(3), dt.Rows(0)(4), dt.Rows(0)(5), dt.Rows(0)(6), dt.Rows(0)(7), dt.Rows(0)(8), dt.Rows(0)(9), dt.Rows(0)(10), dt.Rows(0)(11), dt.Rows(0)(12), dt.Rows(0)(13), dt.Rows(0)(14), dt.Rows(0)(15), dt.Rows(0)(16), dt.Rows(0)(17), dt.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper.Trim = "", txtName.Text.Trim(), txtNameInPrint.Text.ToUpper.Trim), txttin.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim = "", txtaddress.Text.Trim, txtAddressInPrint.Text.Trim) & vbNewLine & "Ph:" & txtPhone.Text, dtpPaydate.Value.ToShortDateString, txtInvoiceNo.Text, CInt(dgv.Rows(i).Cells(1).Value), dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(4).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(5).Value, dgv.Rows(i).Cells(6).Value, CDbl(dgv.Rows(i).Cells(7).Value), CDbl(dgv.Rows(i).Cells(8).Value), CDbl(dgv.Rows(i).Cells(9).Value), CDbl(dgv.Rows(i).Cells(10).Value), Val(txtTaxAmt.Text.Trim), Val(txtCess.Text.Trim), Val(txtTotal.Text.Trim), Val(txtdiscount.Text.Trim), Val(txtBillAmt.Text.Trim), Val(txtPaidAmt.Text.Trim), Val(txtGtot.Text.Trim), Val(txtBalAmt.Text.Trim), duedate, dgv.Rows(i).Cells("colmin").Value, dgv.Rows(i).Cells("colmax").Value, dgv.Rows(i).Cells("Colsensi").Value, dt.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(i).Cells("colClass").Value, Val(txtForward.Text), Val(txtRounding.Text), Val(txtOtStamping.Text))
                            Else
                                result = se.insertform8bilmasterwithoutdate(dt.Rows(0)(0), dt.Rows(0)(1), dt.Rows(0)(2), dt.Rows(0)(3), dt.Rows(0)(4), dt.Rows(0)(5), dt.Rows(0)(6), dt.Rows(0)(7), dt.Rows(0)(8), dt.Rows(0)(9), dt.Rows(0)(10), dt.Rows(0)(11), dt.Rows(0)(12), dt.Rows(0)(13), dt.Rows(0)(14), dt.Rows(0)(15), dt.Rows(0)(16), dt.Rows(0)(17), dt.Rows(0)(18), IIf(txtNameInPrint.Text.ToUpper.Trim = "", txtName.Text.Trim(), txtNameInPrint.Text.ToUpper.Trim), txttin.Text, txtcst.Text, IIf(txtAddressInPrint.Text.Trim = "", txtaddress.Text.Trim, txtAddressInPrint.Text.Trim) & vbNewLine & "Ph:" & txtPhone.Text, dtpPaydate.Value.ToShortDateString, txtbillno.Text, CInt(dgv.Rows(i).Cells(1).Value), dgv.Rows(i).Cells(2).Value, dgv.Rows(i).Cells(4).Value, dgv.Rows(i).Cells(3).Value, dgv.Rows(i).Cells(5).Value, dgv.Rows(i).Cells(6).Value, CDbl(dgv.Rows(i).Cells(7).Value), CDbl(dgv.Rows(i).Cells(8).Value), CDbl(dgv.Rows(i).Cells(9).Value), CDbl(dgv.Rows(i).Cells(10).Value), Val(txtTaxAmt.Text.Trim), Val(txtCess.Text.Trim), Val(txtTotal.Text.Trim), Val(txtdiscount.Text.Trim), Val(txtBillAmt.Text.Trim), Val(txtPaidAmt.Text.Trim), Val(txtGtot.Text.Trim), Val(txtBalAmt.Text.Trim), duedate, dgv.Rows(i).Cells("colmin").Value, dgv.Rows(i).Cells("colmax").Value, dgv.Rows(i).Cells("Colsensi").Value, dt.Rows(0)(19), Val(txtFright.Text), cboSaleType.Text.Trim, dgv.Rows(i).Cells("colClass").Value, Val(txtForward.Text), Val(txtRounding.Text), Val(txtOtStamping.Text))
                            End If
                        End If
                    End Try


                Next
                ' result keeps only the value from the last row that reached an insert. If the
                ' final rows were skipped, the earlier value remains; if no insert ran, result
                ' stays 0 and nothing is printed.
                If result >= 1 Then
                    ' Disabling print and enabling reprint keeps the same lines from being saved
                    ' twice through the print path.
                    btnprint.Enabled = False
                    btnReprint.Enabled = True
                    ' Yes opens the print form with "TELLER8" and No with "TELLER8B". Both set
                    ' Flag to True before Show, so the choice only picks the transaction type.
                    If MsgBox("Do you want to print Form8 Print?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        PrintWithOurBranch8bLazer.TrnType = "TELLER8"
                        PrintWithOurBranch8bLazer.Flag = True
                        PrintWithOurBranch8bLazer.Show()
                    Else
                        PrintWithOurBranch8bLazer.TrnType = "TELLER8B"
                        PrintWithOurBranch8bLazer.Flag = True
                        PrintWithOurBranch8bLazer.Show()
                    End If
                End If
            End If
        Catch ex As SqlException
            ' This handles a SqlException from the company-details fetch, from truncatebilmaster
            ' or from a dateless retry. The form closes and login is shown with no message, and
            ' rows already written are not undone here.
            Me.Close()
            login.Show()
        End Try
    End Sub

End Class
