' Handles field events of the spares purchase entry form: keyboard navigation between inputs,
' clearing dependent category fields, filling in distributor details, switching tax entry between
' IGST and CGST/SGST by state, and two stock helpers that run on a connection and transaction
' supplied by the caller. Choosing a category reloads subcategories, choosing a subcategory
' reloads items, and editing either blanks the fields below it. The tax percentage and amount
' boxes keep txttax and txtSaletax equal to the sum of their two parts while those totals are
' hidden. Leaving the distributor box fetches the old balance and then the last known details.
Imports System.Data.SqlClient

Partial Public Class SPARESPURCHASEENTRY
    Inherits System.Windows.Forms.Form

    Private Sub cmbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategory.SelectedIndexChanged
        LoadSubCategory()
    End Sub
    Private Sub cmbSubcategory_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbSubcategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbItemname.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cmbCategory.Focus()
        End If
    End Sub
    Private Sub cmbSubcategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSubcategory.SelectedIndexChanged
        loaditems()
    End Sub

    ''' <summary>
    ''' Editing the category invalidates the lower levels, so subcategory and item text are blanked.
    ''' Blanking the subcategory also fires cmbSubcategory_TextChanged, which blanks the item again.
    ''' </summary>
    Private Sub cmbCategory_TextChanged(sender As Object, e As EventArgs) Handles cmbCategory.TextChanged
        cmbSubcategory.Text = ""
        cmbItemname.Text = ""
    End Sub

    Private Sub cmbSubcategory_TextChanged(sender As Object, e As EventArgs) Handles cmbSubcategory.TextChanged
        cmbItemname.Text = ""
    End Sub
    ''' <summary>
    ''' Returns 1 when spares_stock has at least one active (status=0) row matching item, category,
    ''' subcategory and batch code, and 0 otherwise. Only existence is tested; the quantity column
    ''' is never read. The query runs inside the caller's transaction, and the reader is closed
    ''' before returning so the connection can run the next command.
    ''' </summary>
    Public Function itemcheckinstock(ByVal itemname As String, ByVal Category As String, ByVal Subcategory As String, ByVal bcode As String, ByVal con1 As SqlConnection, trans As SqlTransaction) As Integer

        itemcheckinstock = 0

        Dim da As New SqlCommand("select quantity from spares_stock where itemname=@itemname and status=0 and batchcode=@bcode and Subcategory=@Subcategory and category=@category", con1, trans)
        da.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        da.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = Category
        da.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        da.Parameters.Add("@bcode", SqlDbType.VarChar, 500).Value = bcode
        Dim dr As SqlDataReader = da.ExecuteReader
        If dr.HasRows Then
            itemcheckinstock = 1
        Else
            itemcheckinstock = 0
        End If
        dr.Close()

    End Function

    Public Function updatestock(ByVal itemname As String, ByVal category As String, ByVal Subcategory As String, ByVal quantity As Integer, ByVal batchcode As String, ByVal con1 As SqlConnection, trans As SqlTransaction) As Integer
        ' Adds the given quantity to the stored quantity rather than overwriting it: stock 10 plus
        ' 5 gives 15. Unlike itemcheckinstock, no status filter is applied. Returns the number of
        ' affected rows, which is 0 when nothing matches.
        Dim da As New SqlCommand("update spares_stock set quantity=(quantity+@quantity) where itemname=@itemname and batchcode=@batchcode and Subcategory=@Subcategory and category=@category ", con1, trans)
        da.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = itemname
        da.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = category
        da.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = Subcategory
        da.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = batchcode
        da.Parameters.Add("@quantity", SqlDbType.Int, 30).Value = Val(quantity)
        Dim i As Integer = da.ExecuteNonQuery
        Return i
    End Function

    Private Sub txtplace_TextChanged(sender As Object, e As EventArgs) Handles txtplace.TextChanged

    End Sub

    Private Sub txtSalesman_TextChanged(sender As Object, e As EventArgs) Handles txtSalesman.TextChanged

    End Sub

    Private Sub txtTIN_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTIN.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSalesman.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtplace.Focus()

        End If
    End Sub

    Private Sub txtTIN_TextChanged(sender As Object, e As EventArgs) Handles txtTIN.TextChanged

    End Sub

    Private Sub txtDistributer_Leave(sender As Object, e As EventArgs) Handles txtDistributer.Leave
        Try
            ' The old balance is looked up as a Creditor using the trimmed, upper-cased name. Any
            ' SqlException here or in FillDetails closes the form and returns to the login window.
            txtoldbalance.Text = sp.fetcholdbalance(txtDistributer.Text.Trim.ToUpper, "Creditor")
            FillDetails()
        Catch ex As SqlException
            Me.Close()
            login.Show()

        End Try
    End Sub

    Private Sub txtDistributer_TextChanged(sender As Object, e As EventArgs) Handles txtDistributer.TextChanged

    End Sub
    Sub FillDetails()
        Dim dt As New DataTable
        ' Groups all past purchases of this distributor into one row and takes MAX of each column
        ' separately, so place, salesman, TIN and GST may come from different purchase rows. The
        ' columns are read by position below, so the select order must stay as it is.
        Dim da As New SqlDataAdapter(" SELECT MAX(slno) AS slno, DISTRIBUTER, MAX(place) AS place, MAX(SALESMAN) AS SALESMAN, MAX(tin) AS tin,max(cu_gst) as gst FROM spares_PURCHASE_MASTER where DISTRIBUTER=@DISTRIBUTER group by DISTRIBUTER", con.dupcon)
        da.SelectCommand.Parameters.Add("@DISTRIBUTER", SqlDbType.VarChar, 500).Value = txtDistributer.Text.Trim.ToUpper
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            ' Replaces the typed name with the stored spelling. TIN and GST can be NULL; they
            ' become empty text.
            txtDistributer.Text = dt.Rows(0).Item(1)
            txtplace.Text = dt.Rows(0).Item(2)
            txtSalesman.Text = dt.Rows(0).Item(3)
            txtTIN.Text = IIf(IsDBNull(dt.Rows(0).Item(4)), "", dt.Rows(0).Item(4))
            txtgst.Text = IIf(IsDBNull(dt.Rows(0).Item(5)), "", dt.Rows(0).Item(5))
            txtRemarks.Text = "na"
            txtRemarks.Focus()
        Else
            ' For an unknown distributor, the details are cleared so nothing from a previously
            ' shown distributor remains.
            txtplace.Text = ""
            txtSalesman.Text = ""
            txtTIN.Text = ""
            txtgst.Text = ""
            txtRemarks.Text = "na"
        End If
    End Sub

    Private Sub txtFrieght_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFrieght.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When both payment boxes are enabled, the second Focus call wins and txtchamt gets
            ' focus.
            If txtpaidamount.Enabled Then
                txtpaidamount.Focus()
            End If
            If txtchamt.Enabled Then
                txtchamt.Focus()
            End If

        ElseIf e.KeyCode = Keys.Escape Then
            txtdiscount.Focus()
        End If
    End Sub

    Private Sub txtFrieght_TextChanged(sender As Object, e As EventArgs) Handles txtFrieght.TextChanged
        changes()
    End Sub


    Private Sub cmbstate_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbstate.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbCategory.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtgst.Focus()
        End If
    End Sub

    Private Sub cmbstate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbstate.SelectedIndexChanged
        Try
            ' state holds the home state, and the comparison ignores case. A different selected
            ' state means inter-state IGST entry with a single rate in txtcgstp. The same state
            ' shows both the CGST and SGST boxes.
            If state.ToUpper <> cmbstate.Text.ToUpper Then
                txtsgstp.Enabled = False
                txtcgstp.Enabled = True

                Label54.Text = "IGST %"

                ' Assigning these texts fires their TextChanged handlers, so in CGST/SGST mode txttax and
                ' txtSaletax are recalculated to 0 as a side effect.
                txtsgstp.Text = 0
                txtcgstp.Text = 0
                Label18.Text = "IGST"
                txtcgstt.Visible = False
                txtsgstt.Visible = False
                Label60.Visible = False
                txtsgst.Text = 0
                txtcgst.Text = 0
            Else
                txtcgstt.Visible = True
                txtsgstt.Visible = True
                Label60.Visible = True

                txtsgstp.Visible = True
                txtcgstp.Visible = True


                txtcgstt.Enabled = True
                txtsgstp.Enabled = True

                Label53.Visible = True
                txtsgstp.Visible = True

                txtsgst.Text = 0
                txtcgst.Text = 0


                Label54.Text = "CGST %"
                Label18.Text = "Net Tax Amt :"

            End If
            ' The code is cleared first so that a failed or empty lookup leaves it blank instead
            ' of showing the previous state's code.
            txtst_code.Text = ""
            Dim st_dt As New DataTable
            st_dt = fetchdata(cmbstate.Text.Trim)
            If st_dt.Rows.Count > 0 Then
                If Not IsDBNull(st_dt.Rows(0).Item(0)) Then
                    txtst_code.Text = st_dt.Rows(0).Item(0)
                End If
            End If
        Catch ex As Exception
            ' Any error in the mode switch or the lookup is absorbed and only clears the state
            ' code.
            txtst_code.Text = ""
        End Try
    End Sub
    Function fetchdata(ByVal state As String) As DataTable
        ' Returns an empty table when no state name matches, so callers must check Rows.Count
        ' before reading.
        Dim da As New SqlDataAdapter("select state_code from StateMaster where state=@state", con.dupcon)
        da.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 50).Value = state
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    Private Sub txtcgst_KeyDown(sender As Object, e As KeyEventArgs) Handles txtcgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtsgst.Focus()
        End If
    End Sub

    Private Sub txtcgst_TextChanged(sender As Object, e As EventArgs) Handles txtcgst.TextChanged
        ' txtSaletax is kept as the sum only while it is hidden: 9 and 9 give 18. Val turns
        ' non-numeric text into 0.
        If Not txtSaletax.Visible Then txtSaletax.Text = Val(txtcgst.Text) + Val(txtsgst.Text)
    End Sub

    Private Sub txtsgst_KeyDown(sender As Object, e As KeyEventArgs) Handles txtsgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            bntAdd.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtSalesprice.Focus()
        End If
    End Sub

    Private Sub txtsgst_TextChanged(sender As Object, e As EventArgs) Handles txtsgst.TextChanged
        If Not txtSaletax.Visible Then txtSaletax.Text = Val(txtcgst.Text) + Val(txtsgst.Text)
    End Sub
    Private Sub txtgst_KeyDown(sender As Object, e As KeyEventArgs) Handles txtgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbstate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtRemarks.Focus()
        End If
    End Sub


    Private Sub txtcgstp_KeyDown(sender As Object, e As KeyEventArgs) Handles txtcgstp.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' In IGST mode txtsgstp is disabled, so Enter skips straight to the sale price.
            If Not txtsgstp.Enabled Then
                txtSalesprice.Focus()
            Else

                txtsgstp.Focus()
            End If
        End If
    End Sub
    Private Sub txtcgstp_TextChanged(sender As Object, e As EventArgs) Handles txtcgstp.TextChanged
        ' txttax mirrors the sum of the two percentages only while it is hidden: 6 and 6 give 12.
        ' Switching to IGST sets txtsgstp to 0, so the total then equals the single rate.
        If Not txttax.Visible Then txttax.Text = Val(txtcgstp.Text.Trim) + Val(txtsgstp.Text.Trim)
    End Sub

    Private Sub txtsgstp_KeyDown(sender As Object, e As KeyEventArgs) Handles txtsgstp.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSalesprice.Focus()
        End If
    End Sub
    Private Sub txtsgstp_TextChanged(sender As Object, e As EventArgs) Handles txtsgstp.TextChanged
        ' Same sum as txtcgstp_TextChanged, so the total stays current whichever part is edited.
        If Not txttax.Visible Then txttax.Text = Val(txtcgstp.Text) + Val(txtsgstp.Text)
    End Sub
End Class
