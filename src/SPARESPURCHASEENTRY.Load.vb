' Sets up and resets a spare-parts purchase entry form. On load it fills the autocomplete lists,
' the category combo and the state list, shows the financial year, and shows either the CGST/SGST
' fields or a single tax field. changes recomputes the bill, total and balance boxes, and allclear
' empties the inputs and reloads cash in hand. LoadSubCategory and loaditems read the trimmed,
' uppercased text of the combos above them, so category must be set before subcategory, and
' subcategory before items.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class SPARESPURCHASEENTRY
    Inherits System.Windows.Forms.Form

    Public Sub changes()
        Try
            ' Val treats blank or non-numeric text as 0. For example, net tax 18, amount 100,
            ' freight 5 and discount 3 give a bill of 120.
            txtBillAmt.Text = Math.Round(Val(txtNetTax.Text.Trim()) + Val(txtTAmt.Text.Trim()) + Val(txtFrieght.Text) - Val(txtdiscount.Text.Trim()), 2)
            ' The same sum plus the old balance, so an old balance of 50 gives 170.
            txttotalamount.Text = Math.Round(Val(txtoldbalance.Text) + Val(txtNetTax.Text.Trim()) + Val(txtTAmt.Text.Trim()) + Val(txtFrieght.Text) - Val(txtdiscount.Text.Trim()), 2)
            ' This reads the total written on the line above, so the order matters. With the 170
            ' total, cash 20 and paid 100 leave a balance of 50. Any exception is swallowed and
            ' the boxes keep whatever was already written.
            txtBAmt.Text = Math.Round(Val(txttotalamount.Text.Trim()) - (Val(txtchamt.Text.Trim()) + Val(txtpaidamount.Text.Trim())), 2)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub allclear()
        txtInvoiceNo.Clear()
        txtDistributer.Clear()
        txtplace.Clear()
        txtSalesman.Clear()
        txtRemarks.Clear()
        txtdiscount.Clear()
        dgv.Rows.Clear()
        txtTAmt.Clear()
        txtNetTax.Clear()
        txttotalamount.Clear()
        txtpaidamount.Clear()
        txtBAmt.Clear()
        txtoldbalance.Clear()
        txtsearch.Enabled = True
        GroupBox8.Enabled = True
        btnPurchase.Enabled = True
        txtTIN.Clear()
        txtDistributer.Clear()
        txtFrieght.Clear()
        txtgst.Text = ""
        ' CGST and SGST reset to 0 rather than blank, while GST is blanked.
        txtcgst.Text = 0
        txtsgst.Text = 0
        Dim dt As New DataTable
        dt = cash.getcashinhand(com.fetch_company())
        ' Cash in hand is the first cell of the first returned row, rounded to a whole number.
        txtcashbal.Text = Math.Round(dt.Rows(0)(0))
        cmbadv.Text = "None"

    End Sub

    Public Sub PURCHASEENTRY_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Any SqlException raised anywhere below, including one rethrown by fetch_stateall,
            ' closes this form and shows the login form.
            state = com.fetchcompanystate
            lblPNo.Text = sp.fetchpno()
            AutocompleteDistributer()
            AutoCompleteplace()
            AutoCompleteSalesman()
            AutoCompleteRemarks()
            autocompletebank()
            LoadCategory()
            rb1.Checked = True
            btnmodify.Enabled = False
            txtDistributer.Enabled = True
            dtppDate.Focus()
            Dim dt As New DataTable
            dt = fc.fetch_fina_year()
            User.SetUserRights(master2.lblUser.Text.Trim())
            Try
                ' The first two columns of the first financial-year row, joined by a slash. With
                ' no rows, the inner handler shows the message and every step after the failing
                ' line is skipped.
                txtfyear.Text = dt.Rows(0)(0) & "/" & dt.Rows(0)(1)
                cmbadv.Text = "None"
                Dim dt1 As DataTable
                Dim sgstcgst As String = com.load_GST_Status()
                ' A non-empty GST status shows the CGST/SGST percent boxes and hides the single
                ' tax fields. An empty one does the reverse and relabels the tax captions.
                If sgstcgst <> "" Then
                    Label27.Visible = False
                    txtcgstp.Visible = True
                    txtsgstp.Visible = True
                    Label31.Visible = False
                    txttax.Visible = False
                    txtSaletax.Visible = False
                Else
                    txttax.Visible = True
                    Label27.Visible = False
                    Label31.Text = "Tax %"
                    txtcgstp.Visible = False
                    txtsgstp.Visible = False
                    txtSaletax.Visible = True
                    Label18.Text = "Total Tax"
                End If
                fetchstate()
                ' The state list is filled first so the handler runs against loaded items.
                cmbstate_SelectedIndexChanged(sender, e)

                dt1 = New DataTable
                dt1 = op.selecttype(com.fetch_company)
                ' Columns 7 and 8 of the first company row give the state and its code. They
                ' overwrite whatever the handler above left in place.
                cmbstate.Text = dt1.Rows(0)(7)
                txtst_code.Text = dt1.Rows(0)(8)
            Catch ex As IndexOutOfRangeException
                MsgBox("Please set the financial year", MsgBoxStyle.Information)
            End Try

        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub
    ''' <summary>
    ''' Clears the combo first, so reloading does not duplicate states. Rows are added only when the
    ''' first cell is not DBNull.
    ''' </summary>
    Function fetchstate()

        Dim dt As New DataTable
        dt = fetch_stateall()
        cmbstate.Items.Clear()
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0)(0)) Then '---------- IF FIRST ROW IS NOT DBNULL
                For i As Integer = 0 To dt.Rows.Count - 1
                    cmbstate.Items.Add(dt.Rows(i)(0))
                Next
            End If
        End If
    End Function
    Function fetch_stateall() As DataTable
        Dim dt As New DataTable
        Try
            Dim sda As New SqlDataAdapter("select distinct(state) from  StateMaster where status=0", con.sqlcon)
            ' The shared connection is opened only if closed, and it is closed again after the
            ' fill. A SqlException is rethrown to the caller.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            sda.Fill(dt)
            con.sqlcon.Close()
        Catch ex As SqlException
            Throw
        End Try
        Return dt
    End Function

    Public Sub loaditems()
        Dim arr As New ArrayList()
        arr.Clear()
        If cmbItemname.Items.Count > 0 Then cmbItemname.Items.Clear()
        cmbItemname.Text = ""
        arr = sp.LoadProductSubCat_Wise(cmbCategory.Text.Trim().ToUpper(), cmbSubcategory.Text.Trim().ToUpper())
        For i As Integer = 0 To arr.Count - 1
            cmbItemname.Items.Add(arr(i))
        Next
        Try
            ' With no items, setting index 0 throws ArgumentOutOfRangeException, which this method
            ' reports in a message box. LoadCategory and LoadSubCategory swallow the same case
            ' silently.
            cmbItemname.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Public Sub LoadCategory()
        Dim arr As New ArrayList()
        arr.Clear()
        cmbCategory.Items.Clear()
        cmbCategory.Text = ""
        arr = sp.LoadCategory()
        For i As Integer = 0 To arr.Count - 1
            cmbCategory.Items.Add(arr(i))
        Next
        Try
            cmbCategory.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub
    Public Sub LoadSubCategory()
        Dim arr As New ArrayList()
        arr.Clear()
        cmbSubcategory.Items.Clear()
        cmbSubcategory.Text = ""
        cmbItemname.Text = ""
        arr = sp.LoadSubCategory(cmbCategory.Text.Trim().ToUpper())
        For i As Integer = 0 To arr.Count - 1
            cmbSubcategory.Items.Add(arr(i))
        Next
        Try
            cmbSubcategory.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    Public Sub autocompletebank()
        Dim col As New AutoCompleteStringCollection
        col = sp.autocompletebankname()
        cbobank.AutoCompleteCustomSource = col
        cbobank.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Public Sub AutocompleteDistributer()
        Dim col As New AutoCompleteStringCollection
        col.Clear()
        col = sp.AutocompleteDistributer()
        txtDistributer.AutoCompleteCustomSource = col
        ' Distributer uses Suggest without append, unlike place, salesman and remarks. The bank
        ' combo sets no mode here.
        txtDistributer.AutoCompleteMode = AutoCompleteMode.Suggest
        txtDistributer.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Public Sub AutoCompleteplace()
        Dim col As New AutoCompleteStringCollection
        col.Clear()
        col = sp.AutoCompleteplace()
        txtplace.AutoCompleteCustomSource = col
        txtplace.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtplace.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Public Sub AutoCompleteSalesman()
        Dim col As New AutoCompleteStringCollection
        col.Clear()
        col = sp.AutoCompleteSalesman()
        txtSalesman.AutoCompleteCustomSource = col
        txtSalesman.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtSalesman.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Public Sub AutoCompleteRemarks()
        Dim col As New AutoCompleteStringCollection
        col.Clear()
        col = sp.AutoCompleteRemarks()
        txtRemarks.AutoCompleteCustomSource = col
        txtRemarks.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtRemarks.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
End Class
