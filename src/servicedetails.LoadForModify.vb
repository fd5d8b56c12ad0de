' Reloads a completed service complaint into the form so it can be modified. It fetches the
' complaint's part rows through se and fills the dgviewspare grid, adding an AMC lookup for each
' row. It then copies header values from the grid into labels and switches the form from
' completion mode to modify mode. The remaining handlers move focus between entry fields on Enter,
' and usually step back on Escape. A separate routine attaches panchayath suggestions from se to
' the panchayath textbox.
Imports System.Data.SqlClient
Partial Public Class servicedetails
    Inherits System.Windows.Forms.Form

#Region "LOAD REPORT FOR MODIFICATION"
    Public Sub loadreportformodify()
        Try
            Dim dtbl As New DataTable
            Dim rownumber As Integer

            dtbl.Rows.Clear()
            dgviewspare.Rows.Clear()
            ' The rows are keyed by the trimmed search text, and the grid has already been
            ' emptied, so an unknown complaint leaves it blank.
            dtbl = se.loadreportformodifyNew(cmbSearch.Text.Trim)
            If dtbl.Rows.Count <= 0 Then
                MsgBox("Such compaint does not exist")
                Exit Sub
            End If
            txtCmpNo.Text = cmbSearch.Text.Trim.ToUpper
            loadservicemaster(cmbSearch.Text.Trim)
            'CODE FOR DISPLAYING PARTS IN THE GRID
            For cnt As Integer = 0 To dtbl.Rows.Count - 1
                ' Column 16 holds the verification status. A single row marked "no" aborts the
                ' whole load, so only fully verified complaints reach modify mode.
                Dim verificationstatus As String = dtbl.Rows(cnt).Item(16).ToString.Trim
                If verificationstatus = "no" Then
                    MsgBox("The complaint does not completed")
                    Exit Sub
                Else
                    dgviewspare.Rows.Add()
                    ' This is the index of the row just added. After the loop it points at the
                    ' last added row, which the header fields below read from.
                    rownumber = dgviewspare.Rows.Count() - 1
                    txtCmpNo.Text = cmbSearch.Text.Trim()
                    dgviewspare.Rows(rownumber).Cells("btnselect").Value = "Remove"
                    ' Grid cells are shifted one to the right of the table columns because cell 0
                    ' holds the Remove button. For example, table column 0 lands in cell 1 and
                    ' column 10 in cell 11.
                    dgviewspare.Rows(rownumber).Cells(1).Value = dtbl.Rows(cnt).Item(0)
                    dgviewspare.Rows(rownumber).Cells(2).Value = dtbl.Rows(cnt).Item(1)
                    dgviewspare.Rows(rownumber).Cells(3).Value = dtbl.Rows(cnt).Item(2)
                    dgviewspare.Rows(rownumber).Cells(4).Value = dtbl.Rows(cnt).Item(3)
                    dgviewspare.Rows(rownumber).Cells(5).Value = dtbl.Rows(cnt).Item(4)
                    dgviewspare.Rows(rownumber).Cells(6).Value = dtbl.Rows(cnt).Item(5)
                    dgviewspare.Rows(rownumber).Cells(7).Value = dtbl.Rows(cnt).Item(6)
                    dgviewspare.Rows(rownumber).Cells(8).Value = dtbl.Rows(cnt).Item(7)
                    dgviewspare.Rows(rownumber).Cells(9).Value = dtbl.Rows(cnt).Item(8)
                    dgviewspare.Rows(rownumber).Cells(10).Value = UCase(dtbl.Rows(cnt).Item(9))
                    dgviewspare.Rows(rownumber).Cells(11).Value = dtbl.Rows(cnt).Item(10)
                    If dtbl.Rows(cnt).Item(11) = "01-jan-1900" Then
                    Else
                    End If
                    dgviewspare.Rows(rownumber).Cells(15).Value = dtbl.Rows(cnt).Item(14)
                    dgviewspare.Rows(rownumber).Cells(16).Value = dtbl.Rows(cnt).Item(15)
                    dgviewspare.Rows(rownumber).Cells(17).Value = txtCmpNo.Text.Trim.ToUpper
                    dgviewspare.Rows(rownumber).Cells("colMachineID").Value = dtbl.Rows(cnt).Item(18)

                    ''CHECK THE AMC
                    Dim amcdtbl As New DataTable
                    ' Only AMC records with status 0 are matched. Company, model and serial number
                    ' come from grid cells 7 to 9, while customer and place come from table
                    ' columns 2 and 4.
                    Dim amcsda As New SqlDataAdapter("SELECT  todate, withspare, amcstatus FROM   AMC_DETAILS WHERE        (status = 0) AND (company = @company) AND (model = @MODEL) AND (meslno = @meslno) AND (customer = @customer) AND (place = @place)", con.dupcon)
                    amcsda.SelectCommand.Parameters.Add("@Customer", SqlDbType.VarChar, 500).Value = dtbl.Rows(cnt).Item(2)
                    amcsda.SelectCommand.Parameters.Add("@Place", SqlDbType.VarChar, 500).Value = dtbl.Rows(cnt).Item(4)
                    amcsda.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = dgviewspare.Rows(rownumber).Cells(7).Value
                    amcsda.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 500).Value = dgviewspare.Rows(rownumber).Cells(8).Value
                    amcsda.SelectCommand.Parameters.Add("@MeslNo", SqlDbType.VarChar, 500).Value = dgviewspare.Rows(rownumber).Cells(9).Value
                    amcsda.Fill(amcdtbl)
                    ' When no AMC record matches, cells 12 to 14 stay empty. When several match,
                    ' only the first one returned is used.
                    If amcdtbl.Rows.Count > 0 Then
                        ' An end date of "01-jan-1900" marks a missing date and is shown as
                        ' "Nill". Any other value is copied as it is, and cells 13 and 14 receive
                        ' withspare and amcstatus.
                        If amcdtbl.Rows(0).Item(0) = "01-jan-1900" Then
                            dgviewspare.Rows(rownumber).Cells(12).Value = "Nill"
                        Else
                            dgviewspare.Rows(rownumber).Cells(12).Value = amcdtbl.Rows(0).Item(0)
                        End If

                        dgviewspare.Rows(rownumber).Cells(13).Value = amcdtbl.Rows(0).Item(1)
                        dgviewspare.Rows(rownumber).Cells(14).Value = amcdtbl.Rows(0).Item(2)

                    End If
                End If
            Next
            ' The engineer, number, date and type come from the last grid row. The date in column
            ' 17, however, comes from the first table row.
            lblEngg.Text = dgviewspare.Rows(rownumber).Cells(2).Value
            txtservicecharge.Enabled = True
            lblsno.Text = dgviewspare.Rows(rownumber).Cells(1).Value
            DtCmpDate.Value = dgviewspare.Rows(rownumber).Cells(15).Value
            lblTYpe.Text = dgviewspare.Rows(rownumber).Cells(16).Value
            lblRctNo.Text = txtCmpNo.Text.Trim.ToUpper
            dtppDate.Value = dtbl.Rows(0).Item(17)
            ' Disabling the completed button and enabling modify puts the form in modify mode. It
            ' also steers the Enter key in the total amount handler toward btnModify.
            ExpCtrl.Enabled = False
            bntcompleted.Enabled = False
            btnModify.Enabled = True
            txtcustaddress.ReadOnly = True
            txtPlace.ReadOnly = True
            txtphone.ReadOnly = True
            cboCompany.Focus()
            LoadCategory(lblEngg.Text.Trim.ToUpper)
        Catch ex As Exception
            ' Any failure is only shown as a message, so grid rows added before the error stay in
            ' place.
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region

    Public Sub autocompletepanchayath()
        Dim searchpanchayath As New AutoCompleteStringCollection
        searchpanchayath = se.autocompletepanchayath
        txtpanchayath.AutoCompleteCustomSource = searchpanchayath
        txtpanchayath.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtpanchayath.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub


    ''' <summary>
    ''' Choosing yes continues to the category box, while choosing no skips straight to the service
    ''' charge.
    ''' </summary>
    Private Sub rbyes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbyes.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbCategory.Focus()

        End If
    End Sub

    Private Sub rbno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbno.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtservicecharge.Focus()
        End If
    End Sub

    Private Sub txtservicecharge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtservicecharge.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Val reads only a leading number, so "150" and "50" give 200, and "150" with "abc"
            ' gives 150.
            txttotalamount.Text = Val(txtservicecharge.Text) + Val(txtverification.Text)
            txtverification.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtlmoregion.Focus()
        End If
    End Sub

    Private Sub txttotalamount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txttotalamount.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter goes to whichever save button is active: completed for a new entry, or modify
            ' after loadreportformodify has run.
            If bntcompleted.Enabled = True Then
                bntcompleted.Focus()
            Else
                btnModify.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            txtservicecharge.Focus()
        End If
    End Sub

    ''' <summary>
    ''' From the spare box, Enter moves on to the code box and Escape returns to the subcategory.
    ''' </summary>
    Private Sub cmbspare_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbspare.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbobcode.Focus()

        ElseIf e.KeyCode = Keys.Escape Then
            cmbSubcategory.Focus()

        End If
    End Sub

    ''' <summary>
    ''' From the quantity box, Enter moves to the add button and Escape returns to the spare box.
    ''' </summary>
    Private Sub txtquantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtquantity.KeyDown
        If e.KeyCode = Keys.Enter Then
            bntadd.Focus()

        ElseIf e.KeyCode = Keys.Escape Then
            cmbspare.Focus()

        End If
    End Sub

End Class
