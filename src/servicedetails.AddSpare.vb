' These handlers run the spare-parts, cancellation and stamping parts of the service details form.
' Adding a spare checks it against the catalogue, the grid and the stock limit, then appends price
' rows to dgviewspares and adds each line total to txtsparecost and txttotalamount. Removing rows,
' toggling the spare choice and editing the service charge then rebuild those two boxes from the
' grid and the other charge fields. Cancelling a complaint runs two guarded status updates inside
' one transaction on con1. Both the stock check and the batch-code lookup read colsname from the
' current row of dgviewspare, so that grid needs a current row first.
Imports System.Data.SqlClient
Partial Public Class servicedetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicking column 2 reloads categories for the row's colsname value. Clicking any other column
    ''' enables Button1, and column 2 leaves Button1 as it is.
    ''' </summary>
    Private Sub dgviewspare_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgviewspare.CellClick
        If e.ColumnIndex = 1 Then
            Button1.Enabled = True
        ElseIf e.ColumnIndex = 2 Then
            Try
                ' A failed category load is shown as a message and the grid stays usable.
                LoadCategory(dgviewspare.CurrentRow.Cells("colsname").Value)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, "Category")
            End Try
        Else
            Button1.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Only the btnselect column deletes a row, and only after the user confirms. A click in any
    ''' other column just enables Button1.
    ''' </summary>
    Private Sub dgviewspare_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgviewspare.CellContentClick
        Dim al As New ArrayList

        If dgviewspare.Columns(e.ColumnIndex).Name = "btnselect" Then
            If MsgBox("Do you want to remove this row?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            Else
                dgviewspare.Rows.Remove(dgviewspare.CurrentRow)
            End If
        Else
            Button1.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Selecting the yes option is what re-enables the add button, which rbno turns off.
    ''' </summary>
    Private Sub rbyes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbyes.CheckedChanged
        bntadd.Enabled = True
    End Sub
    ''' <summary>
    ''' Validates the chosen spare, batch code and quantity, rejects duplicates and over-stock
    ''' requests, then appends one grid row per price row returned for the spare and batch. Each
    ''' row's line total is added into both running totals.
    ''' </summary>
    Private Sub bntadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntadd.Click
        Try
            Dim index, getmaximumqty, i, amt As Integer
            Dim itemcheck As String
            Dim tamtper As Double
            ' Checking rbyes here keeps the option in step with adding a spare, and it also raises
            ' rbyes_CheckedChanged.
            rbyes.Checked = True
            Dim dtspareprice, billtype As New DataTable
            billtype.Rows.Clear()
            ' The first row of this table supplies the bill_type flag that decides below whether
            ' tax is added.
            billtype = op.selecttype(com.fetch_company)

            ' The checks run in order and each one exits early, so nothing reaches the database
            ' until the spare, batch code and a non-zero quantity are present.
            If cmbspare.Text = "" Then
                MsgBox("Please select an item ", MsgBoxStyle.Information, "Select Item")
                cmbspare.Focus()
                Exit Sub
            ElseIf cbobcode.Text = "" Then
                MsgBox("Please select an batchcode ", MsgBoxStyle.Information, "Select batchcode")
                cmbspare.Focus()
                Exit Sub
            ElseIf txtquantity.Text = "" Or Val(txtquantity.Text) = 0 Or Val(txtquantity.Text) = 0 Then
                MsgBox("Please select quantity ", MsgBoxStyle.Information, "Quantity")
                txtquantity.Clear()
                txtquantity.Focus()
                Exit Sub
            ElseIf Not IsNumeric(txtquantity.Text) Then

                MsgBox("Please enter quantity in numbers ", MsgBoxStyle.Information, "Quantity")
                txtquantity.Clear()
                txtquantity.Focus()
            Else
                ' Category, subcategory and spare are trimmed and uppercased before the lookup.
                ' Only the exact reply "No such spare" rejects the item.
                itemcheck = sp.itemcheck(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbspare.Text.Trim.ToUpper)
                If itemcheck = "No such spare" Then
                    MsgBox("No such spare", MsgBoxStyle.Information, "Invalid")
                    cmbspare.Text = ""
                    ' Resetting the index throws ArgumentOutOfRangeException when the combo is
                    ' empty. That case is ignored so focus still returns to the spare box.
                    Try
                        cmbspare.SelectedIndex = 0
                    Catch ex As ArgumentOutOfRangeException
                    End Try
                    cmbspare.Focus()
                    Exit Sub
                End If

                ' The loop stops at Count - 2 to skip the new-row placeholder. A spare counts as a
                ' duplicate only when both its uppercased name in cell 4 and its batch code match.
                For i = 0 To dgviewspares.Rows.Count - 2
                    If dgviewspares.Rows().Item(i).Cells(4).Value = cmbspare.Text.Trim.ToUpper And dgviewspares.Rows().Item(i).Cells("colBatchcode").Value = cbobcode.Text Then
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
                ' The stock lookup also takes the colsname value of the current dgviewspare row,
                ' so it fails when that grid has no current row.
                getmaximumqty = se.getmaximumqtybyEng(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, cmbspare.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper, dgviewspare.CurrentRow.Cells("colsname").Value)
                ' The request passes when quantity ≤ getmaximumqty + OldQty(). For example, a
                ' limit of 5 with OldQty() returning 2 rejects 8 but allows 7. A limit of zero
                ' always rejects.
                If getmaximumqty = 0 Or (getmaximumqty + OldQty()) < Val(txtquantity.Text.Trim) Then
                    MsgBox("Quantity is more than stock", MsgBoxStyle.Information, "Stock")
                    ' When stock is zero the box is left showing 0 and focus moves to the spare.
                    ' Otherwise the box is cleared for a fresh entry.
                    txtquantity.Text = getmaximumqty
                    If getmaximumqty = 0 Then
                        cmbspare.Focus()
                    Else
                        txtquantity.Clear()
                        txtquantity.Focus()
                    End If
                    Exit Sub

                End If
                tamtper = 0

                ' Category and subcategory are only trimmed here, unlike the checks above, which
                ' also uppercase them.
                dtspareprice = se.fetchingsparedetails(cmbCategory.Text.Trim, cmbSubcategory.Text.Trim, cmbspare.Text.Trim.ToUpper, cbobcode.Text.Trim.ToUpper)
                For i = 0 To dtspareprice.Rows.Count - 1

                    ' Rows.Add inserts just before the placeholder, so the new row takes the
                    ' placeholder's old index. That index stays valid for the cell writes that
                    ' follow.
                    index = dgviewspares.NewRowIndex
                    dgviewspares.Rows.Add()

                    ' Cells 1–3 take price-row items 0–2, cell 4 the uppercased spare name used as
                    ' the duplicate key, cell 5 the quantity and cell 6 the unit price from item
                    ' 3.
                    dgviewspares.Rows(index).Cells(1).Value = dtspareprice.Rows(i).Item(0)

                    dgviewspares.Rows(index).Cells(2).Value = dtspareprice.Rows(i).Item(1)
                    dgviewspares.Rows(index).Cells(3).Value = dtspareprice.Rows(i).Item(2)
                    dgviewspares.Rows(index).Cells("colBatchcode").Value = cbobcode.Text.Trim
                    dgviewspares.Rows(index).Cells(4).Value = cmbspare.Text.Trim.ToUpper
                    dgviewspares.Rows(index).Cells(6).Value = dtspareprice.Rows(i).Item(3)
                    dgviewspares.Rows(index).Cells(5).Value = txtquantity.Text

                    ' amt is an Integer, so the product is rounded. For example, a quantity of 3
                    ' at 12.5 gives 37.5, which is stored as 38.
                    amt = Val(txtquantity.Text) * dtspareprice.Rows(i).Item(3)
                    ' If bill_type is "No", tax is amt times the percentage in item 4. For
                    ' example, 150 at 12 gives 18 and a line total of 168. Any other value adds no
                    ' tax.
                    If billtype.Rows(0)("bill_type") = "No" Then
                        tamtper = (amt * dtspareprice.Rows(i).Item(4)) / 100
                    Else
                        tamtper = 0
                    End If
                    dgviewspares.Rows(index).Cells(7).Value = tamtper
                    dgviewspares.Rows(index).Cells(8).Value = tamtper + amt
                    ' Both boxes grow by the same line total. Val treats an empty box as 0.
                    txttotalamount.Text = Val(txttotalamount.Text) + dgviewspares.Rows(index).Cells(8).Value
                    txtsparecost.Text = Val(txtsparecost.Text) + dgviewspares.Rows(index).Cells(8).Value
                    txtquantity.Clear()
                    cmbCategory.Focus()
                Next
            End If
        Catch ex As SqlException
            ' A database error closes the form and shows the login screen again.
            Me.Close()

            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Choosing no drops every added spare and zeroes the spare cost. The total amount is left as
    ''' it is until the service charge changes.
    ''' </summary>
    Private Sub rbno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbno.CheckedChanged
        dgviewspares.Rows.Clear()
        bntadd.Enabled = False
        txtsparecost.Text = 0

    End Sub
    ''' <summary>
    ''' Handles the remove button in dgviewspares. It then always recomputes txtsparecost from the
    ''' remaining rows, whatever cell was clicked.
    ''' </summary>
    Private Sub dgviewspares_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgviewspares.CellContentClick
        Dim index, rowcnt, delcost As Integer
        Dim total
        Try

            rowcnt = dgviewspares.Rows.Count
            ' A count above 1 means at least one real row besides the placeholder.
            If rowcnt > 1 Then
                If dgviewspares.Columns(e.ColumnIndex).Name = "bntremove" Then
                    dgviewspares.CurrentRow.Selected = True
                    If dgviewspares.Rows.Count = 1 Then
                        MsgBox("No rows to remove", MsgBoxStyle.Information, "Invalid")
                        Exit Sub
                    End If
                    ' The line total is read into an Integer before removal, so a fractional total
                    ' is rounded when it is subtracted.
                    delcost = dgviewspares.CurrentRow.Cells(8).Value
                    If MsgBox("Do you want to remove this item", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        dgviewspares.Rows.Remove(dgviewspares.CurrentRow)
                        MsgBox("Row removed")
                        ' The subtracted figure lasts only until the recount below.
                        total = Val(txtsparecost.Text) - delcost
                        txtsparecost.Text = total
                    End If

                End If
                ' Once only the placeholder remains, the spare cost is reset to zero and the total
                ' keeps the service charge and verification fee.
                If dgviewspares.Rows.Count = 1 Then
                    txttotalamount.Text = Val(txtservicecharge.Text) + Val(txtverification.Text)
                    txtsparecost.Text = 0
                End If
            End If
            txtquantity.Focus()

            ' The spare cost is rebuilt as the sum of coltamt over every row except the
            ' placeholder. The box ends up matching the grid whatever was subtracted above.
            txtsparecost.Text = 0
            For index = 0 To dgviewspares.Rows.Count - 2
                txtsparecost.Text = Val(txtsparecost.Text) + dgviewspares.Rows(index).Cells("coltamt").Value
            Next
        Catch ex As System.InvalidOperationException
        Catch ex1 As System.NullReferenceException
        Catch ex As SqlException
            Me.Close()

            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the form to a blank entry state. It empties both grids, zeroes the verification,
    ''' incentive and spare-cost boxes, unlocks the customer fields and complaint number, and
    ''' collapses and disables ExpCtrl.
    ''' </summary>
    Private Sub clear()
        txtcustname.Clear()
        txtcustaddress.Clear()
        txtphone.Clear()
        txtcomplaint.Clear()
        txtPlace.Clear()
        txtquantity.Clear()
        txtservicecharge.Clear()
        txttotalamount.Clear()
        txtverification.Text = 0
        dgviewspares.Rows.Clear()
        txtsparecost.Clear()
        txttotalamount.Clear()
        lblEngg.Text = ""
        txtIncentive.Text = 0
        txtsparecost.Text = 0
        bntadd.Enabled = False
        dgviewspare.Rows.Clear()
        dgviewspares.Rows.Clear()
        txtCmpNo.Clear()
        btnModify.Enabled = False
        txtCmpNo.ReadOnly = False
        dtppDate.Focus()
        txtcustaddress.ReadOnly = False
        txtPlace.ReadOnly = False

        txtphone.ReadOnly = False
        DtCmpDate.Value = Now
        lblRctNo.Text = ""
        lblTYpe.Text = ""
        dtppDate.Value = Now

        txtsparecost.ReadOnly = True
        ExpCtrl.Expanded = False
        LoadComplaints2Grid("")
        ExpCtrl.Enabled = False
        txtSearch.Clear()
    End Sub
    ''' <summary>
    ''' Refills the batch-code list for the newly chosen spare. The lookup is keyed by the
    ''' uppercased spare name and the current dgviewspare row's colsname. It also clears any
    ''' quantity typed for the previous spare.
    ''' </summary>
    Private Sub cmbspare_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbspare.SelectedIndexChanged
        txtquantity.Clear()
        Dim al As New ArrayList
        cbobcode.Items.Clear()
        al = fetch_Bcode_org(cmbspare.Text.Trim.ToUpper, dgviewspare.CurrentRow.Cells("colsname").Value)
        For i = 0 To al.Count - 1
            cbobcode.Items.Add(al(i))
        Next
        ' Selecting index 0 throws when no batch codes were found. The exception is swallowed and
        ' the combo stays empty, so bntadd then stops at the batch-code check.
        Try
            cbobcode.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The total is rebuilt as service charge + verification + spare cost. For example, 200 + 50 +
    ''' 168 gives 418. Non-numeric text counts as 0.
    ''' </summary>
    Private Sub txtservicecharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtservicecharge.TextChanged
        txttotalamount.Text = 0
        txttotalamount.Text = Val(txttotalamount.Text) + Val(txtservicecharge.Text) + Val(txtverification.Text) + Val(txtsparecost.Text)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        GroupBox7.Enabled = True
    End Sub

    Private Sub rbno1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbno1.CheckedChanged
        GroupBox7.Enabled = False
        txtservicecharge.Focus()
    End Sub

    Private Sub rbyes1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbyes1.CheckedChanged
        GroupBox7.Enabled = True
        dtpstamp.Focus()
    End Sub

    ''' <summary>
    ''' Cancels the complaint in txtCmpNo after confirmation. The service_details update runs only
    ''' if the complaint_records update changed a row, and the commit needs both to have changed
    ''' rows.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Check, Check1 As Integer
        If MsgBox("Are Sure Want to Cancel This Service", MsgBoxStyle.YesNo, "Cancel Service") = MsgBoxResult.No Then
            Exit Sub
        End If
        Try

            ' con1 is opened only if closed, so an already-open connection is reused for the
            ' transaction.
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            trans = con1.BeginTransaction
            ' txtCmpNo text is converted to Integer for the parameter. Non-numeric text throws
            ' here and lands in the Catch block.
            Check = updatecomplaintregister(txtCmpNo.Text.Trim, con1, trans)
            If Check > 0 Then
                Check1 = updateservicedetails(txtCmpNo.Text.Trim, con1, trans)
            End If
            ' Check1 stays 0 when the first update touched no row, for example on an
            ' already-cancelled complaint. That path takes the rollback branch.
            If Check1 > 0 Then
                trans.Commit()
                con1.Close()

                MsgBox("Complaint cancelled successfully", MsgBoxStyle.Information, "Assign work")
                ' After the commit the form is refreshed and the customer fields are blanked.
                btnrefresh_Click(sender, e)
                txtcustname.Text = ""
                txtcomplaint.Text = ""
                txtPlace.Text = ""
                txtphone.Text = ""
                txtmeslno.Text = ""
                txtcno.Text = ""
            Else
                trans.Rollback()
                con1.Close()

                MsgBox("Complaint cancelled failed", MsgBoxStyle.Information, "")
            End If
        Catch ex As Exception
            ' A failure rolls back both updates, so neither table is left half-cancelled.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            MsgBox("Complaint cancel failed: " & ex.Message, MsgBoxStyle.Information, "Cancel Service")
        End Try

    End Sub
    ''' <summary>
    ''' Sets a complaint's status from 0 to 1 and returns the number of rows changed. The status=0
    ''' condition makes a repeated cancel return 0.
    ''' </summary>
    Function updatecomplaintregister(ByVal cno As Integer, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' Runs on the caller's connection and transaction, so its change is committed or rolled
        ' back together with updateservicedetails.
        Dim cmd As New SqlCommand("update complaint_records set status=1 where cno=@cno and status=0 ", con1, trans)
        cmd.Parameters.Add("@cno", SqlDbType.BigInt, 100).Value = cno
        updatecomplaintregister = cmd.ExecuteNonQuery()
    End Function
    ''' <summary>
    ''' Sets the matching service record's status from 0 to 1. Like the complaint update, it returns
    ''' 0 when no row still has status 0.
    ''' </summary>
    Function updateservicedetails(ByVal sno As Integer, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update service_details set status=1 where serviceno=@sno and status=0", con1, trans)
        cmd.Parameters.Add("@sno", SqlDbType.BigInt, 100).Value = sno
        updateservicedetails = cmd.ExecuteNonQuery()
    End Function
    ''' <summary>
    ''' Enter moves through the stamping fields in order: stamp date, capacity, panchayath, then the
    ''' LMO fields and service charge. Escape steps back one field.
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

    ''' <summary>
    ''' Escape from capacity goes back to the stamp date.
    ''' </summary>
    Private Sub txtcapacity_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcapacity.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtpanchayath.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            dtpstamp.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter here looks up the LMO details instead of only moving on. Escape keeps focus in this
    ''' box.
    ''' </summary>
    Private Sub txtpanchayath_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpanchayath.KeyDown
        If e.KeyCode = Keys.Enter Then
            fetchlmodetails()
        End If

        If e.KeyCode = Keys.Escape Then
            txtpanchayath.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Fills txtlmo and txtlmoregion from the rows returned for the uppercased panchayath. If
    ''' several rows come back, the last one wins.
    ''' </summary>
    Sub fetchlmodetails()
        Dim i As Integer
        Dim dt As New DataTable
        Try
            dt = se.fetchlmodetails(txtpanchayath.Text.Trim.ToUpper)
            ' Focus moves to the service charge only when at least one row came back. With no
            ' rows, focus stays in the panchayath box.
            For i = 0 To dt.Rows.Count - 1
                txtlmo.Text = dt.Rows(i)(0)
                txtlmoregion.Text = dt.Rows(i)(1)
                txtservicecharge.Focus()
            Next
        Catch ex As Exception
            txtlmo.Focus()
        End Try

    End Sub

    Private Sub txtlmo_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtlmo.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtlmoregion.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            txtpanchayath.Focus()
        End If
    End Sub

    Private Sub txtlmoregion_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtlmoregion.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtservicecharge.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            txtlmo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every date change rewrites the quarter label from the month.
    ''' </summary>
    Private Sub dtpstamp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpstamp.ValueChanged
        txtStampingQuarter.Text = StamQuarter(dtpstamp.Value.Month)
    End Sub
    ''' <summary>
    ''' Maps a month number to a quarter label: 1–3 gives A, 4–6 B, 7–9 C and 10 or more D. For
    ''' example, 8 gives "C Quarter". A value below 1 matches no branch and returns Nothing.
    ''' </summary>
    Public Function StamQuarter(ByVal std As Integer) As String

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


    ''' <summary>
    ''' Escape from the completed button returns to the total amount box.
    ''' </summary>
    Private Sub bntcompleted_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bntcompleted.KeyDown
        If e.KeyCode = Keys.Escape Then
            txttotalamount.Focus()
        End If
    End Sub

    Private Sub servicedetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub


    ''' <summary>
    ''' Escape from the add button returns to the quantity box.
    ''' </summary>
    Private Sub bntadd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bntadd.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtquantity.Focus()
        End If
    End Sub

    Private Sub txtcomplaint_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcomplaint.TextChanged

    End Sub

    ''' <summary>
    ''' Printing shares the database-error handling: a SqlException closes the form and reopens
    ''' login.
    ''' </summary>
    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        Try
            serviceprint()
        Catch ex As SqlException
            Me.Close()

            login.Show()
        End Try
    End Sub
End Class
