' On load, the form sets up autocomplete for the name and bank boxes, puts the controls in their
' default state, fills the number labels and shows the financial year. It then applies user rights
' from whichever master form is visible. fetchdetails fills the grid from fetchaccountdetails for
' the chosen name and date range, then loads the totals and works out a balance. The balance is
' total minus paid, except when Trn_Type is non-empty and CheckIsDebtor is True, where it is total
' plus paid. The balance is then copied into the grand-total and amount boxes, and the name box is
' locked.
Imports System.Data.SqlClient

Partial Public Class purchaseaccountsOld
    Inherits System.Windows.Forms.Form

    Private Sub purchaseaccounts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            autocompletename()
            cbosuper.Focus()
            rb1.Checked = True
            colslno.Visible = False
            colmodify.Visible = False
            btnmodify.Enabled = False
            autocompletebank()
            lblno.Text = pa.fetchslno()
            lblid.Text = op.gen_id()
            ' Starting with False means fetchdetails subtracts the paid amount until CheckIsDebtor
            ' is set True.
            CheckIsDebtor = False
            lblRctAmt.Visible = False
            txtRctAmt.Visible = False
            txtRctAmt.Text = "0.00"
            changes()
            Dim dt As New DataTable
            dt = fc.fetch_fina_year()
            Try
                ' The text is the first two fields of the first row joined by "/". An empty table
                ' throws IndexOutOfRangeException here, which only shows a prompt and lets loading
                ' continue.
                txtfyear.Text = dt.Rows(0)(0) & "/" & dt.Rows(0)(1)
            Catch ex As IndexOutOfRangeException
                MsgBox("Please set the financial year", MsgBoxStyle.Information)
            End Try

        Catch ex As SqlException
            ' A SqlException anywhere above closes the form before showing the message.
            Me.Close()
            MsgBox(ex.Message)
        End Try
        ' This runs after the Try block whether or not an error was caught.
        If master1.Visible Then
            User.SetUserRights(master1.lblUser.Text.Trim)
        Else
            User.SetUserRights(master2.lblUser.Text.Trim)
        End If
    End Sub


    Public Sub autocompletename()
        Dim Val As New AutoCompleteStringCollection()
        ' An empty Trn_Type picks list 0 and any other value picks list 1. Both are bound the same
        ' way.
        If (Trn_Type = "") Then
            Val = pa.autocompletename(0)
        Else
            Val = pa.autocompletename(1)
        End If
        cbosuper.AutoCompleteCustomSource = Val
        cbosuper.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cbosuper.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

    Public Sub autocompletebank()
        Dim Val As New AutoCompleteStringCollection()

        Val = pa.autocompletebankname()

        txtbank.AutoCompleteCustomSource = Val
        txtbank.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    ' fetch function starts here
    Public Sub fetchdetails()
        Dim dt As New DataTable
        Dim totals As New ArrayList
        Try
            dgv.Rows.Clear()
            txttotalamt.Clear()
            txtBalance.Clear()
            ' The dates are passed as short date strings, so their format follows the current
            ' culture.
            dt = fetchaccountdetails(cbosuper.Text.Trim, dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
            If dt IsNot Nothing Then
                For i = 0 To dt.Rows.Count - 1
                    Dim DGrow As Integer = dgv.NewRowIndex
                    dgv.Rows.Add()
                    ' Index i matches the new row only because the grid was cleared above and rows
                    ' are added in order. Cells 0 and 1 stay empty, cells 2 to 11 take fields 0 to
                    ' 9, and fields 10 to 13 go to named columns.
                    dgv.Rows(i).Cells(2).Value = dt.Rows(i)(0)
                    dgv.Rows(i).Cells(3).Value = dt.Rows(i)(1)
                    dgv.Rows(i).Cells(4).Value = dt.Rows(i)(2)
                    dgv.Rows(i).Cells(5).Value = dt.Rows(i)(3)
                    dgv.Rows(i).Cells(6).Value = dt.Rows(i)(4)
                    dgv.Rows(i).Cells(7).Value = dt.Rows(i)(5)
                    dgv.Rows(i).Cells(8).Value = dt.Rows(i)(6)    'cheque slno
                    dgv.Rows(i).Cells(9).Value = dt.Rows(i)(7)    'cheque mode
                    dgv.Rows(i).Cells(10).Value = dt.Rows(i)(8)
                    dgv.Rows(i).Cells(11).Value = dt.Rows(i)(9)
                    dgv.Rows(i).Cells("colpid").Value = dt.Rows(i)(10)  ' pid
                    dgv.Rows(i).Cells("colBranch").Value = dt.Rows(i)(11)  ' Branch
                    dgv.Rows(i).Cells("colAccno").Value = dt.Rows(i)(12)  '    account num
                    dgv.Rows(i).Cells("colCheckstate").Value = dt.Rows(i)(13)  ' checkstate
                Next
            End If
            If Trn_Type = "" Then
                ' The name is upper-cased before loading totals. An empty Trn_Type uses pa's
                ' version and any other value uses the form's own loadtotalsPMT.
                totals = pa.loadtotalsPMT(cbosuper.Text.Trim.ToUpper)
            Else
                totals = loadtotalsPMT(cbosuper.Text.Trim.ToUpper)
            End If

            ' totals(0) is the total and totals(1) the paid amount. A list with fewer items throws
            ' and falls to the Catch below.
            txttotalamt.Text = Math.Round(totals(0), 2)
            txtpaidamt.Text = Math.Round(totals(1), 2)
            If Trn_Type = "" Then
                txtBalance.Text = Math.Round(Val(txttotalamt.Text) - Val(txtpaidamt.Text), 2)
            Else
                If CheckIsDebtor = True Then
                    ' For example, a total of 500 and paid 200 give 700 here and 300 in the other
                    ' branches.
                    txtBalance.Text = Math.Round(Val(txttotalamt.Text) + Val(txtpaidamt.Text), 2)
                Else
                    txtBalance.Text = Math.Round(Val(txttotalamt.Text) - Val(txtpaidamt.Text), 2)
                End If
            End If
            txtGtotal.Text = txtBalance.Text
            txtBAmt.Text = txtGtotal.Text.Trim
            btnPay.Enabled = True
            ' Locking the name box keeps later payment entry tied to the name whose details were
            ' loaded.
            cbosuper.Enabled = False
            txtPAmt.Focus()
        Catch ex As Exception
            ' On any failure the form is cleared and the totals are loaded again without the grid;
            ' this path applies the same balance rule as above, and any error inside it is
            ' ignored.
            clear1()
            Try
                If Trn_Type = "" Then
                    totals = pa.loadtotalsPMT(cbosuper.Text.Trim.ToUpper)
                Else
                    totals = loadtotalsPMT(cbosuper.Text.Trim.ToUpper)
                End If

                txttotalamt.Text = Math.Round(totals(0), 2)
                txtpaidamt.Text = Math.Round(totals(1), 2)
                ' This single condition gives the same result as the nested checks above.
                If Trn_Type <> "" AndAlso CheckIsDebtor = True Then
                    txtBalance.Text = Math.Round(Val(txttotalamt.Text) + Val(txtpaidamt.Text), 2)
                Else
                    txtBalance.Text = Math.Round(Val(txttotalamt.Text) - Val(txtpaidamt.Text), 2)
                End If
                txtGtotal.Text = txtBalance.Text
                txtBAmt.Text = txtGtotal.Text.Trim
                btnPay.Enabled = True
                cbosuper.Enabled = False
                txtPAmt.Focus()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub

End Class
