Imports System.Data.SqlClient
''' <summary>
''' Returns one machine sale by invoice number (menu Sales > Sales Return), as the DC return and
''' the purchase return do: the sale is cancelled, its machines go back to stock and stamping,
''' the debtor is recomputed and the refund leaves cash in hand, all in one transaction.
''' </summary>
Public Class MachineSalesReturn
    ''' <summary>
    ''' Supplies fetchsalesmaster and fetchsalesdetails for the search, and addintostock for each
    ''' returned machine.
    ''' </summary>
    Dim se As New machinesalesentryclass
    Dim dc As New dcqueueclass
    Dim op As New operations
    Dim oe As New otherexpensesclassnew
    Dim cash As New cashclass
    Dim com As New companyregisteration
    Dim fc As New Finantialclass
    Dim con As New connectionclass
    ''' <summary>
    ''' A single connection built from con.dupconstr and reused by every return: btnReturn_Click
    ''' opens it, starts trans on it and closes it on each exit path.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    Dim trans As SqlTransaction
    Dim User As New clsUserRights

    Private Sub MachineSalesReturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpReturnDate.Value = Date.Today
        Dim dtyear As DataTable = fc.fetch_fina_year
        Try
            ' Shown as "first/second" from the first row of the financial-year table; the return
            ' later stamps this text on its expense and cash entries. With no row set, Rows(0)
            ' throws IndexOutOfRangeException, which leads to the message below.
            txtfyear.Text = dtyear.Rows(0)(0) & "/" & dtyear.Rows(0)(1)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
        ' Loads the rights that btnReturn_Click checks before it writes anything.
        User.SetUserRights(master1.lblUser.Text.Trim)
    End Sub

    Private Sub txtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtInvoiceNo.KeyDown
        If e.KeyCode = Keys.Enter Then btnSearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Loads the live sale: customer, grand total, paid amount (cash + cheque, the most that can
    ''' be refunded) and its machines.
    ''' </summary>
    Public Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            ' Trimmed and upper-cased here, so the search and the return (which normalises it
            ' again) use the same key.
            txtInvoiceNo.Text = txtInvoiceNo.Text.Trim.ToUpper
            dgv.Rows.Clear()
            ' Return stays disabled until a sale has loaded; a failed or missing search leaves it
            ' off.
            btnReturn.Enabled = False
            Dim dt As DataTable = se.fetchsalesmaster(txtInvoiceNo.Text)
            If dt.Rows.Count = 0 Then
                MsgBox("Invoice Number Does Not Exist", MsgBoxStyle.Information, "Sales Return")
                txtInvoiceNo.Focus()
                Exit Sub
            End If
            txtName.Text = dt.Rows(0)("customer").ToString
            txtTotal.Text = Math.Round(Val(dt.Rows(0)("granttotal").ToString), 2)
            ' The refund ceiling: for example paidamt 3000 and camt 2000 give 5000, which is
            ' stored in lblretamt and checked again at return time.
            lblretamt.Text = Math.Round(Val(dt.Rows(0)("paidamt").ToString) + Val(dt.Rows(0)("camt").ToString), 2)
            txtretamt.Text = lblretamt.Text
            Dim dtd As DataTable = se.fetchsalesdetails(txtInvoiceNo.Text)
            For i As Integer = 0 To dtd.Rows.Count - 1
                ' The grid columns filled here are read back by name (colManufacturar, colmodel,
                ' colSlno) when the machines are returned.
                dgv.Rows.Add(dtd.Rows(i)("ItemSlno"), dtd.Rows(i)("Company"), dtd.Rows(i)("Model"), dtd.Rows(i)("MeSlno"), dtd.Rows(i)("netvalue"))
            Next
            btnReturn.Enabled = True
            btnReturn.Focus()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The refund must be numeric and lie between 0 and the loaded paid amount, for example 0
        ' to 5000. A refund of 0 is allowed and skips the cash steps below.
        If Not IsNumeric(txtretamt.Text.Trim) OrElse Val(txtretamt.Text) < 0 OrElse Val(txtretamt.Text) > Val(lblretamt.Text) Then
            MsgBox("Return amount should be less than or equal to paid amount ", MsgBoxStyle.Information, "Return amount")
            txtretamt.Focus()
            Exit Sub
        End If
        If MsgBox("Are you sure to return?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim inv As String = txtInvoiceNo.Text.Trim.ToUpper
        Dim name As String = txtName.Text.Trim.ToUpper
        Dim retamt As Double = Val(txtretamt.Text)
        Try
            con1.Open()
            trans = con1.BeginTransaction
            ' The sales-account amount for "ms" plus the invoice is read inside the transaction.
            ' It is later posted negated as the return's own entry.
            Dim actualamt As Double = op.getActualamtsalesaccounts1("ms" & inv, con1, trans)
            ' The status=0 filter makes an invoice that was already returned update zero rows.
            Dim cmd As New SqlCommand("update salesaccounts set status=1 where invoiceno=@invoiceno and status=0", con1, trans)
            cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 100).Value = "ms" & inv
            Dim acc As Integer = cmd.ExecuteNonQuery
            Dim cmd1 As New SqlCommand("update machine_sale_master set status=1 where invoiceno=@invoiceno and status=0", con1, trans)
            cmd1.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = inv
            Dim mst As Integer = cmd1.ExecuteNonQuery
            ' Both the account row and the master row must change. A second return of the same
            ' invoice finds status 1 in both, so it is rolled back here.
            If acc = 0 Or mst = 0 Then
                MsgBox("failed")
                trans.Rollback()
                con1.Close()
                Exit Sub
            End If
            Dim cmd2 As New SqlCommand("update machine_sale_details set status=1 where invoiceno=@invoiceno and status=0", con1, trans)
            cmd2.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = inv
            cmd2.ExecuteNonQuery()
            ' For each machine shown in the grid, its stamping row is updated, it goes back into
            ' stock and its AMC details are removed, all in the same transaction.
            For i As Integer = 0 To dgv.Rows.Count - 1
                Dim company As String = dgv.Rows(i).Cells("colManufacturar").Value.ToString
                Dim model As String = dgv.Rows(i).Cells("colmodel").Value.ToString
                Dim meslno As String = dgv.Rows(i).Cells("colSlno").Value.ToString
                dc.updatestamping(company, model, meslno, con1, trans)
                se.addintostock(company, model, meslno, con1, trans)
                op.remove_amcdetails(company, model, meslno, con1, trans)
            Next
            op.Removebalancepayment("ms" & inv, con1, trans)
            ' This runs after the balance payment has been removed, so the debtor balance written
            ' back to the sundry details is taken after that change.
            Dim bal As Double = op.getbalancesalesaccounts1(name, "Debtor", con1, trans)
            op.modifysundrydetails(name, bal, "Debtor", con1, trans)
            ' The return is posted as "<invoice>-Return" with the sale amount and the refund both
            ' negated, for example -12000 and -5000.
            op.insertsalesaccountforreturn(inv & "-Return", dtpReturnDate.Value.ToShortDateString, name, -actualamt, "Cash", -retamt, 0, con1, trans)
            oe.insertotherexpensesduplicate(dtpReturnDate.Value.ToShortDateString, retamt, name & "-Sales Return", "Debit", 0, txtfyear.Text.Trim, con1, trans)
            If retamt > 0 Then
                ' Without a cash-in-hand entry for the company the whole return is rolled back,
                ' including the status and stock changes above.
                If cash.cashstatuscheck(com.fetch_companyTrans(con1, trans), con1, trans) = 0 Then
                    MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                    trans.Rollback()
                    con1.Close()
                    Exit Sub
                End If
                cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), retamt, con1, trans)
                ' The cash transaction id is generated on the same connection and transaction, so
                ' it commits or rolls back together with the return.
                cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpReturnDate.Value.ToShortDateString, 0, retamt, inv & "-Return", name & "-Sales Return", txtfyear.Text.Trim, con1, trans)
            End If
            trans.Commit()
            con1.Close()
            MsgBox("Sales returned", MsgBoxStyle.Information, "Sales Return")
            btnRefresh_Click(sender, e)
        Catch ex As Exception
            ' Any exception undoes every step taken since BeginTransaction.
            MsgBox("failed")
            trans.Rollback()
            con1.Close()
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        txtInvoiceNo.Clear()
        txtName.Clear()
        txtTotal.Clear()
        txtretamt.Clear()
        ' Resets the refund ceiling so that no limit from the previous sale is left behind.
        lblretamt.Text = 0
        dgv.Rows.Clear()
        btnReturn.Enabled = False
        dtpReturnDate.Value = Date.Today
        txtInvoiceNo.Focus()
    End Sub
End Class
