' Sets up and runs a spares sales entry form. On load it reads the company's state and GST
' setting, picks the next invoice number, and fills the autocomplete lists and the state combo. It
' then applies the state rule, which shows either split CGST/SGST fields or a single IGST field.
' The shared field state, set by fetchcompanystate, is compared against cmbstate in its change
' handler, so it must be filled first. The flag field decides whether loaditems pulls the normal
' sub-category list or the modify list. changes recomputes the bill totals from the amount boxes,
' and allclear resets the form for a new bill.
Imports System.Data.SqlClient
Partial Public Class sparessalesentry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val reads the leading number of each box and treats blank or non-numeric text as 0. For
    ''' example, net tax 18, amount 100, freight 5, cess 2 and discount 10 give a total of 115.
    ''' </summary>
    Public Sub changes()
        Try

            Me.txttotalamount.Text = Val(Me.txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) + Val(txtFreight.Text) + Val(txtcess.Text) - Val(txtdiscount.Text.Trim)
            ' This uses the total written on the line above, so the order of the two lines
            ' matters. With old balance 50, cash 30 and paid 20, the balance is 50 + 115 - 50 =
            ' 115.
            Me.txtBAmt.Text = Val(txtoldbalance.Text.Trim) + Val(txttotalamount.Text.Trim) - (Val(txtcamt.Text.Trim) + Val(txtpaidamount.Text.Trim))
        Catch ex As Exception


        End Try

    End Sub
    ''' <summary>
    ''' Resets the entry fields and grid for a new bill and re-enables the search and purchase
    ''' controls. Freight is set to "0.00" rather than cleared.
    ''' </summary>
    Sub allclear()
        txtcess.Text = 0
        txtgst.Clear()
        txtcgst.Text = 0
        txtsgst.Text = 0
        txtcgstt.Text = 0
        txtsgstt.Text = 0
        txtInvoiceNo.Clear()
        txtDistributer.Clear()
        txtplace.Clear()
        txtSalesman.Clear()
        txtRemarks.Clear()
        txtdiscount.Clear()
        Me.dgv.Rows.Clear()
        txtTAmt.Clear()
        txtNetTax.Clear()

        txttotalamount.Clear()

        Me.txtpaidamount.Clear()
        Me.txtBAmt.Clear()

        txtoldbalance.Clear()


        Me.txtsearch.Enabled = True
        GroupBox8.Enabled = True
        btnPurchase.Enabled = True
        btndelete.Enabled = False
        Me.GroupBox4.Enabled = True
        ' Setting flag back to 0 makes loaditems use the category/sub-category item list again
        ' instead of the modify list.
        flag = 0
        Me.txtTin.Clear()
        txtFreight.Text = "0.00"
    End Sub

    Private Sub sparessalesentry_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        dtppDate.Focus()
    End Sub

    ''' <summary>
    ''' Only "TCS" or "TDS" show the deduction box and its label, resetting the amount to 0 and
    ''' setting the label to match. Any other choice hides both.
    ''' </summary>
    Private Sub cmbadv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbadv.SelectedIndexChanged
        If cmbadv.Text = "TCS" Or cmbadv.Text = "TDS" Then
            Me.Label64.Visible = True
            txttds.Text = 0
            If cmbadv.Text = "TCS" Then
                Me.Label64.Text = "TCS"
                txttds.Visible = True
            ElseIf cmbadv.Text = "TDS" Then
                Me.Label64.Text = "TDS"
                txttds.Visible = True
            End If
        Else
            txttds.Visible = False
            Me.Label64.Visible = False
        End If

    End Sub

    Public Sub PURCHASEENTRY_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The company state must be read before cmbstate_SelectedIndexChanged runs, because
            ' that handler compares against it.
            state = fetchcompanystate()
            txtcgst.Text = 0
            txtsgst.Text = 0
            txttax.Text = 0
            txttds.Text = 0
            cmbadv.Text = "None"
            ' Called directly so the hidden deduction fields for "None" are applied on load.
            cmbadv_SelectedIndexChanged(sender, e)
            Dim gsts As String = com.load_GST_Status()
            ' Any non-empty GST status shows the CGST/SGST boxes. An empty status falls back to a
            ' single "Tax %" box.
            If gsts <> "" Then
                Me.Label59.Visible = True
                txtcgst.Visible = True
                txtsgst.Visible = True
                txttax.Visible = False
            Else
                Me.Label59.Visible = False
                Me.Label28.Text = "Tax %"
                txtcgst.Visible = False
                txtsgst.Visible = False
                txttax.Visible = True
                txtcgstt.Visible = False
                txtsgstt.Visible = False
                Me.Label60.Visible = False
            End If

            Dim dtcomp As New DataTable
            dtcomp = op.selecttype(com.fetch_company)
            ' Reads the first company row. When one_inv is "YES", the number is "A" followed by
            ' start_inv rounded plus one, so start_inv 41 gives "A42". Otherwise the number comes
            ' from sp.fetchpno.
            If dtcomp.Rows(0).Item("one_inv") = "YES" Then
                txtInvoiceNo.Text = "A" & Math.Round(dtcomp.Rows(0).Item("start_inv"), 0) + 1
            Else
                txtInvoiceNo.Text = sp.fetchpno
            End If
            AutocompleteDistributer()
            AutoCompleteplace()
            AutoCompleteSalesman()
            AutoCompleteRemarks()
            autocompletebank()
            LoadCategory()
            rb1.Checked = True
            btnmodify.Enabled = False
            btndelete.Enabled = False
            txtDistributer.Enabled = True
            txtRemarks.Text = "na"
            txtSalesman.Text = "na"
            btnPurchase.Enabled = True
            Me.rbopt2.Checked = True
            Me.dtppDate.Focus()

            Dim dt As New DataTable
            dt = fc.fetch_fina_year

            ' A missing financial-year row only shows a message, and loading continues.
            Try
                txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)

            Catch ex As IndexOutOfRangeException
                MsgBox("Please set the financial year", MsgBoxStyle.Information)
            End Try
        Catch ex As SqlException
            Me.Close()
            login.Show()
            Exit Sub
        End Try
        ' Runs outside the try block, so it still executes after a missing financial year. It
        ' fills the state list and then applies the interstate or same-state layout.
        fetchstate()
        cmbstate_SelectedIndexChanged(sender, e)
        ' Applied last, so the user's rights take effect after the button states set above.
        User.SetUserRights(master2.lblUser.Text.Trim)
    End Sub
    ''' <summary>
    ''' Returns the state of companymaster rows with status 0; if there are several rows, the last
    ''' one read wins. A null state shows a message and returns Nothing, and no rows also gives
    ''' Nothing.
    ''' </summary>
    Function fetchcompanystate() As String
        Dim cmd As New SqlClient.SqlCommand("select state from companymaster where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        Dim str As String
        While dr.Read
            If dr(0) Is DBNull.Value Then
                MsgBox("Company GST No is not inserted", MsgBoxStyle.Information)
                dr.Close()
                Exit Function
            Else
                str = dr(0)
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' A selected state different from the company state is treated as interstate. SGST is disabled
    ''' and zeroed, and the CGST fields and grid columns are relabelled IGST. The same state
    ''' restores the split CGST/SGST layout.
    ''' </summary>
    Private Sub cmbstate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbstate.SelectedIndexChanged
        Try
            If state <> cmbstate.Text Then
                txtsgst.Enabled = False
                txtcgst.Enabled = True
                txtsgst.Text = 0
                txtcgst.Text = 0
                txtsgstt.Visible = False
                txtcgstt.Visible = False
                Label60.Visible = False
                Label18.Text = "IGST"
                Label7.Text = "IGST%"

                dgv.Columns("colsgstamt").Visible = False
                dgv.Columns("colsgst").Visible = False
                dgv.Columns("colCGST").HeaderText = "IGST %"
                dgv.Columns("colcgstamt").HeaderText = "IGST Amt"

            Else
                Label18.Text = "Net Tax Amt :"
                txtsgstt.Visible = True
                txtcgstt.Visible = True
                Label60.Visible = True
                Label59.Visible = True
                txtsgst.Enabled = True
                txtcgst.Enabled = True
                Label7.Text = "CGST%"
                dgv.Columns("colsgstamt").Visible = True
                dgv.Columns("colsgst").Visible = True
                dgv.Columns("colCGST").HeaderText = "CGST %"
                dgv.Columns("colcgstamt").HeaderText = "CGST Amt"
            End If
            ' Cleared first so that an unknown state, or a failed lookup caught below, leaves the
            ' state code empty.
            txtst_code.Text = ""
            Dim dt As New DataTable
            dt = fetchdata(cmbstate.Text.Trim)

            If dt.Rows.Count > 0 Then
                If Not IsDBNull(dt.Rows(0).Item(0)) Then
                    txtst_code.Text = dt.Rows(0).Item(0)
                End If
            End If

        Catch ex As Exception
            txtst_code.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the state code with a parameter. If the connection is closed, Fill opens and closes
    ''' it itself, and no match returns an empty table.
    ''' </summary>
    Function fetchdata(ByVal state As String) As DataTable
        Dim cmd As New SqlDataAdapter("select state_code from StateMaster where state=@state", con.dupcon)
        cmd.SelectCommand.Parameters.Add("@state", SqlDbType.VarChar, 200).Value = state
        Dim dt As New DataTable
        cmd.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Only the first row is checked for null before every row is added. The text then defaults to
    ''' "KERALA", and the load handler passes that value to the state comparison.
    ''' </summary>
    Function fetchstate()
        Dim dt As New DataTable
        dt = fetch_stateall()

        Me.cmbstate.Items.Clear()


        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0).Item(0)) Then

                For i As Integer = 0 To dt.Rows.Count - 1
                    cmbstate.Items.Add(dt.Rows(i).Item(0))

                Next


            End If
        End If

        Me.cmbstate.Text = "KERALA"


    End Function
    ''' <summary>
    ''' A SqlException is swallowed, so the caller gets an empty table and the combo stays empty.
    ''' </summary>
    Function fetch_stateall() As DataTable

        Dim dt As New DataTable
        Try

            Dim cmd As New SqlDataAdapter("select distinct(state) from  StateMaster where status=0", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            cmd.Fill(dt)
            con.sqlcon.Close()
        Catch ex As SqlException

        End Try
        Return dt
    End Function
    ''' <summary>
    ''' With flag 0 the list comes from the category and sub-category. Otherwise it is narrowed by
    ''' the search text as well. All inputs are trimmed and upper-cased.
    ''' </summary>
    Public Sub loaditems()

        Dim items As New ArrayList
        items.Clear()
        Me.cmbItemname.Items.Clear()
        If flag = 0 Then
            items = sp.LoadProductSubCat_Wise(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper)
        Else
            items = sp.loaditemsmodify(txtsearch.Text.Trim.ToUpper, cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper)

        End If


        For i As Integer = 0 To items.Count - 1
            cmbItemname.Items.Add(items(i))
        Next
        ' Selects the first item. An empty list makes this throw, and the exception is ignored,
        ' leaving nothing selected.
        Try
            cmbItemname.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Distributor names only suggest matches, while place, salesman and remarks below also append
    ''' the completion.
    ''' </summary>
    Public Sub AutocompleteDistributer()
        Dim acsc As New AutoCompleteStringCollection
        acsc.Clear()
        acsc = sp.AutocompleteDistributer
        Me.txtDistributer.AutoCompleteCustomSource = acsc
        Me.txtDistributer.AutoCompleteMode = AutoCompleteMode.Suggest
        Me.txtDistributer.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    ''' <summary>
    ''' Only the custom source is set here, and the autocomplete mode is left as the combo already
    ''' has it.
    ''' </summary>
    Sub autocompletebank()
        Dim acsc As New AutoCompleteStringCollection
        acsc = sp.autocompletebankname
        Me.cbobank.AutoCompleteCustomSource = acsc
        Me.cbobank.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Public Sub AutoCompleteplace()
        Dim acsc As New AutoCompleteStringCollection
        acsc.Clear()
        acsc = sp.AutoCompleteplace
        Me.txtplace.AutoCompleteCustomSource = acsc
        Me.txtplace.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.txtplace.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Public Sub AutoCompleteSalesman()
        Dim acsc As New AutoCompleteStringCollection
        acsc.Clear()
        acsc = sp.AutoCompleteSalesman
        Me.txtSalesman.AutoCompleteCustomSource = acsc
        Me.txtSalesman.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.txtSalesman.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Public Sub AutoCompleteRemarks()
        Dim acsc As New AutoCompleteStringCollection
        acsc.Clear()
        acsc = sp.AutoCompleteRemarks
        Me.txtRemarks.AutoCompleteCustomSource = acsc
        Me.txtRemarks.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.txtRemarks.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub

End Class
