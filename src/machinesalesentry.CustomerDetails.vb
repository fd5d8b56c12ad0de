' Handles the customer and sale-type part of the machine sales form. Choosing a sale type reloads
' the company list and, when flag is zero, selects invoice option 2 and regenerates the invoice
' number; otherwise the modify loaders run instead. Enter in the name box fills address, balance
' and credit limit, and Enter in the panchayath box fills the LMO fields. The combo key handlers
' chain company, model and serial-number lookups, each keyed on the current sale type. The
' group-box toggles switch between entering a price and entering a total price.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clearing the three combos first keeps a company, model or serial from the previous sale type
    ''' from surviving the reload. Index 0 is treated as the stamping sale type.
    ''' </summary>
    Private Sub cboSaleType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSaleType.SelectedIndexChanged
        cboCompany.Text = ""
        cboModel.Text = ""
        cbomeslno.Text = ""

        If (cboSaleType.SelectedIndex = 0) Then
            If flag = 0 Then
                LoadCompanyforstamping()
                rbopt2.Checked = True
                ' Setting Checked raises CheckedChanged only when the value actually changes, so
                ' the direct call makes sure the invoice number is refreshed even if option 2 was
                ' already checked.
                rbopt2_CheckedChanged(sender, e)
            Else
                LoadCompanyforstampingmodify()
            End If

        Else
            If flag = 0 Then

                LoadCompanyfornonstamping()
                rbopt2.Checked = True

                rbopt2_CheckedChanged(sender, e)

            Else
                LoadCompanyfornonstampingmodify()
            End If
        End If
        ' Declining resets the index to 0, which raises this handler again and reloads the
        ' stamping company list.
        If (cboSaleType.Text.Trim = "DC" And dgv.Rows.Count > 2) Then
            If (MsgBox("you are selected the DC sale. The current machine delails you are entered will be clear.. Do you want to proceed now?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                dgv.Rows.Clear()
            Else
                cboSaleType.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on both check and uncheck, so the enabled state below follows the new Checked value.
    ''' Each branch reads dt.Rows(0), which needs at least one company row.
    ''' </summary>
    Private Sub rbopt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbopt2.CheckedChanged
        lbltype.Text = "8b"
        Dim dt As New DataTable
        dt = op.selecttype(com.fetch_company)
        If cboSaleType.Text = "DC" Then
            txtInvoiceNo.Text = se.fetchinvoicedc
            lblno.Text = se.fetchinvoicedc
        Else
            If dt.Rows(0).Item("one_inv") = "YES" Then
                ' When one shared invoice series is used, the next number is the rounded start
                ' plus one. For example, start_inv 41.6 rounds to 42, so the box shows "A43" and
                ' lblno shows 43, because + binds tighter than &.
                txtInvoiceNo.Text = "A" & Math.Round(dt.Rows(0).Item("start_inv"), 0) + 1
                lblno.Text = Math.Round(dt.Rows(0).Item("start_inv"), 0) + 1
            Else
                ' Column 2 of the company row selects the series for the 8b type; the rbopt1
                ' handler uses column 3 for type 8.
                txtInvoiceNo.Text = se.fetchinvoice8b(dt.Rows(0).Item(2))
                lblno.Text = se.fetchinno8b(dt.Rows(0).Item(2))
            End If
        End If
        If (rbopt2.Checked = True) Then
            txtOtStamping.Enabled = True
        Else
            txtOtStamping.Enabled = False
        End If
        txtOtStamping.Text = 0
        lblRounded.Text = "Round Off :"
    End Sub

    ''' <summary>
    ''' Mirrors rbopt2_CheckedChanged for type "8", but disables the stamping charge box when this
    ''' option is checked.
    ''' </summary>
    Private Sub rbopt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbopt1.CheckedChanged
        Dim dt As New DataTable
        dt = op.selecttype(com.fetch_company)
        lbltype.Text = "8"
        If cboSaleType.Text = "DC" Then
            txtInvoiceNo.Text = se.fetchinvoicedc
            lblno.Text = se.fetchinvoicedc
        Else
            If dt.Rows(0).Item("one_inv") = "YES" Then
                txtInvoiceNo.Text = "A" & Math.Round(dt.Rows(0).Item("start_inv"), 0) + 1
                lblno.Text = Math.Round(dt.Rows(0).Item("start_inv"), 0) + 1
            Else
                txtInvoiceNo.Text = se.fetchinvoice8(dt.Rows(0).Item(3))
                lblno.Text = se.fetchinno8(dt.Rows(0).Item(3))
            End If
        End If

        If (rbopt1.Checked = True) Then
            txtOtStamping.Enabled = False
        Else
            txtOtStamping.Enabled = True
        End If
        txtOtStamping.Text = 0
        lblRounded.Text = "Round Off:"
    End Sub

    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        ' Lookup errors in fetchaddress are swallowed, so balance and credit limit are still
        ' fetched. Names are matched trimmed and uppercased against the "Debtor" group.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            Try
                fetchaddress()
            Catch ex As Exception
                txtaddress.Focus()
            End Try
            txtoldbalance.Text = 0
            txtoldbalance.Text = se.fetcholdbalance(txtName.Text.Trim.ToUpper, "Debtor")
            txtCreditLimit.Text = se.fetchcreditlimit(txtName.Text.Trim.ToUpper, "Debtor")
            ' Overrides the panchayath focus set inside fetchaddress.
            txtaddress.Focus()
        End If
        If (e.KeyCode = Keys.Escape) Then
            dtpPaydate.Focus()
        End If
    End Sub

    Sub fetchaddress()
        Dim dtaddress As New DataTable
        dtaddress = se.fetchaddressdetails(txtName.Text.Trim.ToUpper)
        ' Every row is copied in turn, so with several matches the last row's values remain. With
        ' no rows, the fields keep their previous contents.
        For i As Integer = 0 To dtaddress.Rows.Count - 1
            txtaddress.Text = dtaddress.Rows(i).Item(0)
            txtplace.Text = dtaddress.Rows(i).Item(1)
            txtPhone.Text = dtaddress.Rows(i).Item(2)
            txttin.Text = dtaddress.Rows(i).Item(3)
            txtcst.Text = dtaddress.Rows(i).Item(4)
            txtCustID.Text = dtaddress.Rows(i).Item(5)
            txtgst.Text = dtaddress.Rows(i).Item(6)
        Next

        txtpanchayath.Focus()


    End Sub

    Private Sub GetCustID()

    End Sub

    Sub fetchlmodetails()
        Dim dtlmo As DataTable
        Try
            dtlmo = New DataTable
            dtlmo = se.fetchlmodetails(txtpanchayath.Text.Trim.ToUpper)
            ' Same last-row-wins copy as fetchaddress. On success focus moves on to the company
            ' combo; on a lookup error it stays on the LMO box for manual entry.
            For i As Integer = 0 To dtlmo.Rows.Count - 1
                txtlmo.Text = dtlmo.Rows(i).Item(0)
                txtlmoregion.Text = dtlmo.Rows(i).Item(1)
            Next
            cboCompany.Focus()
        Catch ex As Exception
            txtlmo.Focus()
        End Try
    End Sub

    Private Sub txtpanchayath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpanchayath.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                fetchlmodetails()
            End If
            If (e.KeyCode = Keys.Escape) Then
                txtcst.Focus()
            End If

        Catch ex As Exception
            ' Any exception from the lookup path closes this form and returns to the login form.
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub cbocompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' The sale-type index decides between the stamping and non-stamping model lists for
            ' the chosen company.
            If cboSaleType.SelectedIndex = 0 Then
                Loadmodelforstamping()
            Else
                Loadmodelfornonstamping()
            End If
            cboModel.Focus()
        End If
    End Sub

    Private Sub cbomodel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Enter) Then
            ' Serial numbers are loaded for the chosen model from the list matching the sale type.
            If cboSaleType.SelectedIndex = 0 Then
                Loadmeslnoforstamping()
            Else
                Loadmeslnofornonstamping()
            End If
            cbomeslno.Focus()
        End If
    End Sub

    Private Sub cbomeslno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter opens the price group and locks the total-price group; Tab does the reverse, so
        ' only one of the two can be edited at a time.
        If e.KeyCode = Keys.Enter Then
            GroupBox3.Enabled = True
            GroupBox4.Enabled = False
            txtPrice.Focus()
        End If
        If (e.KeyCode = Keys.Tab) Then
            GroupBox4.Enabled = True
            GroupBox3.Enabled = False
            txttotalprice.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The labels give mouse access to the same two-way toggle as Enter and Tab in the
    ''' serial-number combo.
    ''' </summary>
    Private Sub Label30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label30.Click
        GroupBox3.Enabled = True
        GroupBox4.Enabled = False
    End Sub

    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label31.Click
        GroupBox4.Enabled = True
        GroupBox3.Enabled = False
        txttotalprice.Focus()
    End Sub

End Class
