' Fills a payment-entry form for a chosen party: it loads the form's starting state, and
' fetchdetails lists the party's entries in a grid and computes totals and balance. On load, the
' name combo and bank box get autocomplete lists, the id and serial labels are filled, and the
' financial year is shown. When the typed name exists, fetchdetails fills the grid from
' fetchaccountdetails and then sets the total, paid and balance fields. Both the name lists and
' the lookup query depend on whether Trn_Type is empty.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

Partial Public Class salesaccountsOld
    Inherits System.Windows.Forms.Form

    Private Sub salesaccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only a SqlException from these setup steps is caught; it closes the form and shows login
        ' instead.
        Try
            autocompletename()
            autocompletebank()
            cbosuper.Focus()
            rb1.Checked = True
            colslno.Visible = False
            colmodify.Visible = False
            btnmodify.Enabled = False
            lblno.Visible = False
            lblid.Text = (op.gen_id_SA())
            lblno.Text = (pa.fetchslno())
            Dim dt As New DataTable
            dt = fc.fetch_fina_year()

            ' A non-empty Trn_Type resets the receipt, balance and grand total amounts to 0.00 and
            ' clears CheckIsCreditor.
            If Trn_Type <> "" Then

                CheckIsCreditor = False
                txtRctAmt.Text = "0.00"
                txtBAmt.Text = "0.00"
                txtGtotal.Text = "0.00"


            End If

            ' With no financial-year row, Rows(0) throws, the user is told to set the year, and
            ' loading goes on with txtfyear left as it was; a row holding A and B shows "A/B".
            Try
                txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
            Catch ex As IndexOutOfRangeException
                MsgBox("Please set the financial year", MsgBoxStyle.Information)
            End Try


        Catch ex As Data.SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
        ' Rights come from the user label of whichever master form is visible, and this runs even
        ' after the SqlException path.
        If master1.Visible Then
            User.SetUserRights(master1.lblUser.Text.Trim)
        Else
            User.SetUserRights(master2.lblUser.Text.Trim)
        End If
    End Sub
    Sub autocompletename()
        Dim splliercollection As New AutoCompleteStringCollection
        ' The argument, 0 or 1, picks the name list to match Trn_Type.
        If Trn_Type = "" Then
            splliercollection = pa.autocompletename(0)
        Else
            splliercollection = pa.autocompletename(1)
        End If

        cbosuper.AutoCompleteCustomSource = splliercollection
        cbosuper.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cbosuper.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Sub autocompletebank()
        Dim bankcollection As New AutoCompleteStringCollection
        bankcollection = pa.autocompletebankname()

        txtbank.AutoCompleteCustomSource = bankcollection

        txtbank.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

    Private Sub txtPayment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then
            btnPay.Focus()
        End If
    End Sub
    Sub fetchdetails()
        Dim dt As New DataTable
        Dim al As New ArrayList
        Try
            dgv.Rows.Clear()
            txttotalamt.Clear()
            txtBalance.Clear()
            Dim sql As String
            ' With an empty Trn_Type, the name must be an open Debtor in sundry_details; otherwise
            ' it must be a Distributer with status 0 and typ 1 in salesaccounts or
            ' purchaseaccounts.
            If Trn_Type = "" Then
                sql = "Select * from sundry_details where name=@customer and status=0 and type='Debtor'"
            Else
                sql = "SELECT Distributer FROM (SELECT Distributer, status, typ FROM salesaccounts  WHERE (status = 0) AND (typ = 1)  " & _
                      "UNION ALL  SELECT Distributer, status, typ  FROM purchaseaccounts  WHERE  (status = 0) AND (typ = 1)) AS t where distributer=@customer "
            End If

            Dim cmd As New SqlCommand(sql, con.dupcon)
            cmd.Parameters.Add("@customer", SqlDbType.VarChar, 550).Value = cbosuper.Text.Trim
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            ' Only existence matters here, and the reader is closed before fetchaccountdetails
            ' runs its own query.
            Dim found As Boolean = dr.HasRows
            dr.Close()
            If found Then
                dt = fetchaccountdetails(cbosuper.Text.Trim, dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
                ' Table columns 0 to 9 go to grid cells 2 to 11, and columns 10 to 14 go to the
                ' named columns; row i is the row just added because the grid was cleared first.
                For i = 0 To dt.Rows.Count - 1
                    Dim n = dgv.NewRowIndex
                    dgv.Rows.Add()
                    dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(0)
                    dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(1)
                    dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(2)
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(3)
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i).Item(4)
                    dgv.Rows(i).Cells(7).Value = dt.Rows(i).Item(5)
                    dgv.Rows(i).Cells(8).Value = dt.Rows(i).Item(6)
                    dgv.Rows(i).Cells(9).Value = dt.Rows(i).Item(7)
                    dgv.Rows(i).Cells(10).Value = dt.Rows(i).Item(8)
                    dgv.Rows(i).Cells(11).Value = dt.Rows(i).Item(9)
                    dgv.Rows(i).Cells("colSid").Value = dt.Rows(i).Item(10)
                    dgv.Rows(i).Cells("colBranch").Value = dt.Rows(i).Item(11)
                    dgv.Rows(i).Cells("colAccno").Value = dt.Rows(i).Item(12)
                    dgv.Rows(i).Cells("colCheckstate").Value = dt.Rows(i).Item(13)
                    dgv.Rows(i).Cells("colNaration").Value = dt.Rows(i).Item(14)
                Next
                If Trn_Type = "" Then
                    al = pa.loadtotals(cbosuper.Text.Trim.ToUpper)
                Else
                    al = pa.loadtotalsRCT(cbosuper.Text.Trim.ToUpper)
                End If

                ' For totals of 1500.456 and 1000, the fields show 1500.46 and 1000, and the
                ' balance of 500.46 is copied to both the grand total and the balance amount.
                txttotalamt.Text = Math.Round(al(0), 2)
                txtpaidamt.Text = Math.Round(al(1), 2)
                txtBalance.Text = Math.Round((Val(txttotalamt.Text) - Val(txtpaidamt.Text)), 2)
                txtGtotal.Text = txtBalance.Text
                txtBAmt.Text = txtGtotal.Text.Trim
                btnPay.Enabled = True
                cbosuper.Enabled = False
                txtPAmt.Focus()

                changes()
            Else
                ' Leaves the grid empty and the combo enabled, so another name can be tried.
                MsgBox("No such Record")
                Exit Sub
            End If

        Catch ex As Exception
            ' After any failure, such as in fetchaccountdetails, the inputs are cleared and the
            ' totals are still loaded, so the amounts can show with no grid rows; only a second
            ' failure shows a message.
            clear1()
            Try
                If Trn_Type = "" Then
                    al = pa.loadtotals(cbosuper.Text.Trim.ToUpper)
                Else
                    al = pa.loadtotalsRCT(cbosuper.Text.Trim.ToUpper)
                End If
                txttotalamt.Text = Math.Round(al(0), 2)
                txtpaidamt.Text = Math.Round(al(1), 2)
                txtBalance.Text = Math.Round((Val(txttotalamt.Text) - Val(txtpaidamt.Text)), 2)
                txtGtotal.Text = txtBalance.Text
                txtBAmt.Text = txtGtotal.Text.Trim
                btnPay.Enabled = True
                cbosuper.Enabled = False
                txtPAmt.Focus()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Critical)

            End Try
        End Try
    End Sub


End Class
