' Handles returning a machine purchase: it looks up a purchase by number, shows its header and
' machine lines in two grids, and allows the return only if no machine is sold, stamped or waiting
' on an unsettled cheque. Reads go through the shared connection object. The return itself runs on
' a separate connection inside one transaction that the helper write methods share. The
' transaction marks purchase, account and stock rows inactive, posts the refund to expenses and
' cash, recomputes the distributor's creditor balance, and rolls everything back if any step
' fails.
Imports System.Data.SqlClient
Public Class PurchaseReturn
    Dim mac As New machinepurchasesearchclass
    Dim mp As New machinepurchaseentryclass
    Dim con As New connectionclass
    Dim msg As String
    Dim cash As New cashclass
    Dim com As New companyregisteration
    Dim fc As New Finantialclass
    Dim oe As New otherexpensesclassnew
    ''' <summary>
    ''' A second connection built from the same connection string. It is opened only in
    ''' btnReturn_Click and carries every write of the return, so RemoveStock, the balance helpers
    ''' and the account insert must only be called while it is open.
    ''' </summary>
    Dim con1 As New SqlClient.SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Shared by every write helper below. It is set only when btnReturn_Click begins a
    ''' transaction, so calling those helpers outside that handler gives them no transaction.
    ''' </summary>
    Dim trans As SqlClient.SqlTransaction
    Dim User As New clsUserRights
    ''' <summary>
    ''' On Enter this loads the purchase, then blocks the return if any machine serial in the detail
    ''' grid has an active sale. It then checks whether the cheque linked to the purchase is still
    ''' open.
    ''' </summary>
    Private Sub txtno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtno.KeyDown
        Dim strState As String
        Dim strCanceState As String
        If e.KeyCode = Keys.Enter Then

            Call fetchbypno()
            Dim i As Integer
            ' The upper bound is Count - 2 because the last grid row is the empty new-row
            ' placeholder. The first sold machine shows the message and leaves the handler with
            ' the button disabled.
            For i = 0 To dgv1.Rows.Count - 2
                msg = fetchsales(dgv1.Rows(i).Cells("colSlno").Value)
                If msg = "Sold" Then
                    MsgBox("This purchase cannot be return", MsgBoxStyle.Information, "Purchase return")
                    btnReturn.Enabled = False
                    Exit Sub
                Else
                    btnReturn.Enabled = True
                    btnReturn.Focus()
                End If
            Next

            Dim cmd2 As New SqlClient.SqlCommand("select status from mechine_purchase_master where purchaseno =@purchaseno ", con.dupcon)
            cmd2.Parameters.Add("@purchaseno", SqlDbType.VarChar, 500).Value = txtno.Text.Trim.ToUpper

            Dim rdr11 As SqlClient.SqlDataReader = cmd2.ExecuteReader
            If rdr11.HasRows Then

                strState = getchequestatussearch(txtBank.Text.Trim, txtBranch.Text.Trim, txtaccno.Text.Trim, dgv.CurrentRow.Cells("cno").Value)

                strCanceState = getcancelstate(txtBank.Text.Trim, txtBranch.Text.Trim, txtaccno.Text.Trim, dgv.CurrentRow.Cells("cno").Value)
                ' Both helpers return the text "a" when no matching cheque row exists, so only a
                ' row whose cheque is neither paid nor cancelled ("False" and "False") disables
                ' the return.
                If strState = "False" And strCanceState = "False" Then
                    MsgBox("Please Pay/Cancel The Cheque associated with this purchase")
                    btnReturn.Enabled = False
                Else
                    btnReturn.Enabled = True
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the header grid and the amount boxes for the typed purchase number. An unknown number
    ''' resets the form, and an already returned purchase (status other than 0) does the same after
    ''' telling the user.
    ''' </summary>
    Sub fetchbypno()
        Dim dt As New DataTable
        Dim s11 As Integer
        Dim i As Integer
        dgv.Rows.Clear()
        dgv1.Rows.Clear()
        Dim cmd2 As New SqlClient.SqlCommand("select status from mechine_purchase_master where purchaseno =@purchaseno ", con.dupcon)
        cmd2.Parameters.Add("@purchaseno", SqlDbType.VarChar, 500).Value = txtno.Text.Trim.ToUpper

        Dim rdr11 As SqlClient.SqlDataReader = cmd2.ExecuteReader
        If rdr11.HasRows Then
            ' If several master rows match, the status of the last row read is the one kept.
            While rdr11.Read = True
                s11 = rdr11(0)
            End While
        Else
            MsgBox("There is no such purchase number", MsgBoxStyle.Information, "Not Matching")
            txtno.Clear()
            dgv1.Rows.Clear()
            dgv.Rows.Clear()
            btnReturn.Enabled = False
            txtretamt.Clear()
            txtno.Focus()
            Exit Sub
        End If
        ' Status 0 marks a purchase that has not been returned. The reader and connection are
        ' closed here before the purchase class runs its own query.
        If s11 = 0 Then
            rdr11.Close()
            con.dupcon.Close()
            dt = mac.fetchbypno(txtno.Text.Trim)
            dgv.Rows.Add()
            ' The columns of the fetched row map one-to-one onto grid cells 2 to 17, shifted by
            ' two. Columns 16 and 20 go to the named freight and grand total cells.
            dgv.Rows(0).Cells(2).Value = dt.Rows(0)(0)
            dgv.Rows(0).Cells(3).Value = dt.Rows(0)(1)
            dgv.Rows(0).Cells(4).Value = dt.Rows(0)(2)
            dgv.Rows(0).Cells(5).Value = dt.Rows(0)(3)
            dgv.Rows(0).Cells(6).Value = dt.Rows(0)(4)
            dgv.Rows(0).Cells(7).Value = dt.Rows(0)(5)
            dgv.Rows(0).Cells(8).Value = dt.Rows(0)(6)
            dgv.Rows(0).Cells(9).Value = dt.Rows(0)(7)
            dgv.Rows(0).Cells(10).Value = dt.Rows(0)(8)
            dgv.Rows(0).Cells(11).Value = dt.Rows(0)(9)
            dgv.Rows(0).Cells(12).Value = dt.Rows(0)(10)
            dgv.Rows(0).Cells(13).Value = dt.Rows(0)(11)
            dgv.Rows(0).Cells(14).Value = dt.Rows(0)(12)
            dgv.Rows(0).Cells(15).Value = dt.Rows(0)(13)
            dgv.Rows(0).Cells(16).Value = dt.Rows(0)(14)
            dgv.Rows(0).Cells(17).Value = dt.Rows(0)(15)
            dgv.Rows(0).Cells("colFright").Value = dt.Rows(0)(16)
            dgv.Rows(0).Cells("colGrantTotal").Value = dt.Rows(0)(20)
            ' A cash purchase has no cheque, so cell 11 shows "Nill" in place of the fetched
            ' value.
            If dgv.Rows(0).Cells(9).Value = "Cash" Then
                dgv.Rows(0).Cells(11).Value = "Nill"
            End If
            ' The default return amount is the sum of the rounded values in columns 12 and 10. For
            ' example, 1234.6 and 100.4 give 1235 + 100 = 1335. The label keeps this figure as the
            ' ceiling that btnReturn_Click checks against the editable text box.
            txtretamt.Text = Math.Round(dt.Rows(0)(12)) + Math.Round(dt.Rows(0)(10))
            lblretamt.Text = Math.Round(dt.Rows(0)(12)) + Math.Round(dt.Rows(0)(10))
            txtbal.Text = dt.Rows(0)(13)
            Label4.Text = dt.Rows(0)(5)
            ' The bank, branch and account number are kept so that txtno_KeyDown can look up the
            ' cheque state after this method returns.
            txtBank.Text = dt.Rows(0)(17)
            txtBranch.Text = dt.Rows(0)(18)
            txtaccno.Text = dt.Rows(0)(19)
            Call loaddetails()
        Else
            MsgBox("Purchase returned", MsgBoxStyle.Information, "Returned")
            txtno.Clear()
            txtno.Focus()
            btnReturn.Enabled = False
            dgv1.Rows.Clear()
            dgv.Rows.Clear()
            txtretamt.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Loads the machine lines for the purchase number held in cell 2 of the header row.
    ''' </summary>
    Sub loaddetails()
        Dim dialert As New DataTable
        dgv1.Rows.Clear()
        dialert = mac.fetchdetails(dgv.CurrentRow.Cells(2).Value)
        Dim j As Integer
        Dim n As Integer
        For j = 0 To dialert.Rows.Count - 1
            ' The grid is cleared first, so the new-row index equals j on each pass. Row n of the
            ' data table is therefore the matching source row, and cell 0 gets a 1-based serial
            ' number.
            n = dgv1.NewRowIndex
            dgv1.Rows.Add()
            dgv1.Rows(n).Cells(0).Value = n + 1
            dgv1.Rows(n).Cells(1).Value = dialert.Rows(n)(0)
            dgv1.Rows(n).Cells(2).Value = dialert.Rows(n)(1)
            dgv1.Rows(n).Cells(3).Value = dialert.Rows(n)(2)
            dgv1.Rows(n).Cells(4).Value = dialert.Rows(n)(3)

        Next
    End Sub

    ''' <summary>
    ''' Also runs again after a successful return, which refreshes the date and the financial year
    ''' box.
    ''' </summary>
    Private Sub PurchaseReturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtReturnDate.Text = Date.Today
        Dim dtyear As New DataTable
        dtyear = fc.fetch_fina_year
        ' When no financial year row exists, reading row 0 throws IndexOutOfRangeException. The
        ' user is then asked to set one, and the box stays empty.
        Try
            txtfyear.Text = dtyear.Rows(0)(0) & "/" & dtyear.Rows(0)(1)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try

        User.SetUserRights(master1.lblUser.Text.Trim)
    End Sub
    ''' <summary>
    ''' Each write step runs only when the previous one reports the expected row count. A step that
    ''' fails leaves the next condition false, so the chain ends at the final p2 check, which rolls
    ''' back.
    ''' </summary>
    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim status As Integer = 0
        Dim i As Integer
        Dim y As Integer = 0
        Dim a As Integer
        Dim x As Integer
        Dim c As Integer = 0
        Dim b As Integer

        If txtReturnDate.Text = "" Then
            MsgBox("Please enter return date ", MsgBoxStyle.Information, "Return date")
            txtReturnDate.Focus()
            Exit Sub
        End If
        ' The return amount must lie between 0 and the amount computed at load time.
        If lblretamt.Text < Val(txtretamt.Text) Then
            MsgBox("Return amount should be less than or equal to paid amount ", MsgBoxStyle.Information, "Return date")
            txtretamt.Focus()
            Exit Sub
        End If
        If Val(txtretamt.Text) < 0 Then
            MsgBox("Return amount should be less than or equal to paid amount  ", MsgBoxStyle.Information, "Return date")
            txtretamt.Focus()
            Exit Sub
        End If
        If MsgBox("Are you sure to return?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            For i = 0 To dgv1.Rows.Count - 2
                Dim stampstatus As Integer
                stampstatus = 0
                stampstatus = checkstampstatus(dgv1.Rows(i).Cells("colManufacturar").Value, dgv1.Rows(i).Cells("colmodel").Value, dgv1.Rows(i).Cells("colSlno").Value)
                If stampstatus = 1 Then

                    ' MsgBox with the default OK button returns a nonzero result, so one stamped
                    ' machine or one pending request always stops the whole return.
                    If MsgBox("The machine with slno " & dgv1.Rows(i).Cells("colSlno").Value & " is either Stamped or Request send to Lmo ! This Purchase cannot be Return") Then
                        Exit Sub
                    End If

                End If
            Next
            Try
                con1.Open()
                trans = con1.BeginTransaction
                ''  query(updating )
                Dim x1 As Object
                Dim j As Integer

                Dim paidtal As Double = 0
                Dim balance As Double = 0
                Dim p1, p2 As Double

                ' a first serves as the header row index. The details update then reuses it for
                ' its affected row count.
                a = 0


                ' paidtal is the paid amount plus the value in colcamt. balance is what stays with
                ' the distributor after the refund. For example, 5000 + 2000 paid and 6000
                ' returned leave a balance of 1000.
                paidtal = dgv.Rows(a).Cells("colPaidAmt").Value + dgv.Rows(a).Cells("colcamt").Value
                balance = paidtal - Val(txtretamt.Text)

                Dim cmd As New SqlCommand("update purchaseaccounts set status=1 where purchase_no=@pno and status=0", con1, trans)
                ' Account rows store the purchase number with an "mpu" prefix. Exactly one active
                ' row must be updated, or status stays 0 and later steps are skipped.
                cmd.Parameters.Add("@pno", SqlDbType.VarChar, 100).Value = ("mpu" & txtno.Text.Trim)
                y = cmd.ExecuteNonQuery

                If y = 1 Then

                    Dim CMD1 As New SqlClient.SqlCommand("UPDATE mechine_purchase_master set status=1 where purchaseno=@purchaseno", con1, trans)
                    CMD1.Parameters.Add("@purchaseno", SqlDbType.VarChar, 500).Value = txtno.Text
                    status = CMD1.ExecuteNonQuery

                Else

                End If
                x1 = dgv.Rows.Count
                If status = 1 Then
                    ' The same statement runs once for each header grid row. Each run updates
                    ' every detail row of the purchase, so a ends up as the count from the last
                    ' run.
                    For j = 0 To x1 - 1
                        Dim CMD2 As New SqlClient.SqlCommand("UPDATE mechine_purchase_details SET status=1 where purchaseno=@purchaseno", con1, trans)
                        CMD2.Parameters.Add("@purchaseno", SqlDbType.VarChar, 500).Value = txtno.Text
                        a = CMD2.ExecuteNonQuery
                    Next
                End If
                If a > 0 Then
                    ' The refund is recorded as a credit other-expense entry on the same
                    ' connection and transaction, and it must report 1 to continue.
                    b = oe.insertotherexpensesduplicate(txtReturnDate.Text.Trim, Val(txtretamt.Text.Trim), dgv.CurrentRow.Cells("colbillno").Value.ToString & " Purchase Return", "Credit", 0, txtfyear.Text.Trim, con1, trans)
                End If
                If b = 1 Then
                    ' Every machine is removed from stock and from stamping. c keeps only the
                    ' count from the last machine, and that count gates the balance step.
                    For x = 0 To dgv1.Rows.Count - 2
                        c = RemoveStock(dgv1.Rows(x).Cells("colManufacturar").Value.ToString, dgv1.Rows(x).Cells("colmodel").Value, dgv1.Rows(x).Cells("colSlno").Value)
                        x1 = mp.deletefromstamping(dgv1.Rows(x).Cells("colManufacturar").Value.ToString, dgv1.Rows(x).Cells("colmodel").Value, dgv1.Rows(x).Cells("colSlno").Value, con1, trans)
                    Next
                End If
                Dim bal As Double
                If c > 0 Then
                    ' This runs after the purchase's account row was set to status 1, so that row
                    ' is no longer part of the active sum. If balance is positive it is
                    ' subtracted. For example, a bal of 3000 and a balance of 1000 give p1 = 2000.
                    ' A zero or negative balance leaves bal unchanged.
                    bal = getbalancepurchaseaccountsduplicate(dgv.CurrentRow.Cells("colDistributer").Value, "Creditor")
                    If balance <= 0 Then
                        p1 = bal - 0 - 0
                    Else
                        p1 = bal - balance - 0

                    End If
                    ' The creditor row must update exactly one row. Otherwise the else branch
                    ' rolls back.
                    p2 = modifysundrydetailsduplicate(dgv.CurrentRow.Cells("colDistributer").Value, p1, "Creditor")
                End If
                If p2 = 1 Then
                    Dim cashstatus As Integer
                    ' The company must have a cash-in-hand entry before cash can be added. Without
                    ' one, the whole transaction is rolled back.
                    cashstatus = cash.cashstatuscheck(com.fetch_companyTrans(con1, trans), con1, trans)
                    If cashstatus = 0 Then
                        MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                        trans.Rollback()
                        con1.Close()
                        Exit Sub
                    End If
                    cash.addcashinhand(com.fetch_companyTrans(con1, trans), txtretamt.Text, con1, trans)
                    cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), txtReturnDate.Text, txtretamt.Text.Trim, 0, txtno.Text.Trim, dgv.Rows(0).Cells("colDistributer").Value & "-purchase return", txtfyear.Text.Trim, con1, trans)
                    ' The reversing account row carries the negative of price + freight - discount
                    ' as the actual amount and the negative return amount as the paid amount. It
                    ' is inserted with status 1, so the active balance sums that read status 0
                    ' leave it out.
                    insertpurchaseaccount(txtReturnDate.Text.Trim, dgv.CurrentRow.Cells("colDistributer").Value, -(Val(dgv.CurrentRow.Cells("colPrice").Value) + Val(dgv.CurrentRow.Cells("colFright").Value) - Val(dgv.CurrentRow.Cells("coldiscount").Value)), "Cash", -txtretamt.Text.Trim, 0, txtno.Text.Trim & "Return", con1, trans)
                    trans.Commit()
                    con1.Close()
                    MsgBox("Purchase returned", MsgBoxStyle.Information, "Purchase Returned")
                    PurchaseReturn_Load(sender, e)
                    Call clear()
                    btnReturn.Enabled = False

                Else
                    MsgBox("failed")
                    trans.Rollback()
                    con1.Close()
                End If

            Catch ex As Exception
                MsgBox("failed")
                trans.Rollback()
                con1.Close()
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Returns "Sold" when an active sale detail row has this serial number, and an empty string
    ''' otherwise. The shared connection is opened if needed and always closed before returning.
    ''' </summary>
    Function fetchsales(ByVal meslno As String) As String
        Dim value As String = ""
        Dim status As Boolean
        Dim cmd12 As New SqlClient.SqlCommand("Select meslno from machine_sale_details where status=0 and meslno=@meslno", con.dupcon)
        cmd12.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rdr12 As SqlClient.SqlDataReader = cmd12.ExecuteReader
        While rdr12.Read = True
            status = meslno = rdr12(0)
            If status = True Then
                value = "Sold"
            End If
        End While
        rdr12.Close()
        con.dupcon.Close()
        Return value
    End Function
    ''' <summary>
    ''' Marks the stock row for this company, model and serial as inactive inside the open
    ''' transaction. It returns the affected row count, and the caller treats 0 as failure.
    ''' </summary>
    Public Function RemoveStock(ByVal company As String, ByVal model As String, ByVal slno As String) As Integer
        Dim cmd3 As SqlClient.SqlCommand
        Dim value As Integer
        Dim str3 As String = "update machine_stock set status=1 where company=@company and model=@model and meslno=@meslno "
        cmd3 = New SqlClient.SqlCommand(str3, con1, trans)
        cmd3.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd3.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd3.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = slno
        value = cmd3.ExecuteNonQuery
        Return value
    End Function
    Sub clear()
        txtno.Clear()
        dgv.Rows.Clear()
        dgv1.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Computes the distributor's outstanding amount as the sum of actualamt minus the sums of
    ''' paidamt and camt over active account rows. SUM yields NULL when no rows match, and that case
    ''' becomes 0. The type argument is not used in the query.
    ''' </summary>
    Public Function getbalancepurchaseaccountsduplicate(ByVal dealer As String, ByVal type As String) As Double
        Dim cmd22 As New SqlClient.SqlCommand("select sum(actualamt)-(sum(paidamt)+sum(camt)) as bal from purchaseaccounts where status=0 and distributer=@dealer", con1, trans)
        cmd22.Parameters.Add("@dealer", SqlDbType.VarChar, 100).Value = dealer
        Dim rdr22 As SqlClient.SqlDataReader = cmd22.ExecuteReader
        Dim bal As Double
        While rdr22.Read = True
            If rdr22(0) Is DBNull.Value Then
                bal = 0
            Else
                bal = rdr22(0)
            End If
        End While
        rdr22.Close()
        Return bal
    End Function
    ''' <summary>
    ''' Overwrites the stored balance of the active sundry record with this name and type. It
    ''' returns the number of rows changed.
    ''' </summary>
    Public Function modifysundrydetailsduplicate(ByVal name As String, ByVal bal As Double, ByVal type As String) As Integer
        Dim cmd6 As New SqlClient.SqlCommand("update sundry_details set bal=@bal  where name=@name and type=@type and status=0", con1, trans)
        cmd6.Parameters.Add("@name", SqlDbType.VarChar, 100).Value = name
        cmd6.Parameters.Add("@bal", SqlDbType.Money, 100).Value = bal
        cmd6.Parameters.Add("@type", SqlDbType.VarChar, 100).Value = type
        Dim w As Integer = cmd6.ExecuteNonQuery
        Return w
    End Function
    ''' <summary>
    ''' Returns the cheque status of the active, checked cheque row as text. A bit value converts to
    ''' "True" or "False". If there is no row or the value is NULL, it returns "a", and when several
    ''' rows match, the last one read wins.
    ''' </summary>
    Function getchequestatussearch(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        Dim value As String = "a"
        Dim cmd30 As New SqlClient.SqlCommand("select chequestatus from bank_detailsnew where status=0 and bankname=@bankname and branch=@branch and accno=@accno and chno=@chno and checkstate=1", con.dupcon)
        cmd30.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        cmd30.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd30.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd30.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rdr30 As SqlClient.SqlDataReader = cmd30.ExecuteReader
        While rdr30.Read = True
            If rdr30(0) Is DBNull.Value Then

            Else
                value = rdr30(0)
            End If
        End While
        rdr30.Close()
        con.dupcon.Close()

        Return value
    End Function
    ''' <summary>
    ''' Same lookup as getchequestatussearch, but it reads the cancel flag, with the same "a"
    ''' default.
    ''' </summary>
    Function getcancelstate(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        Dim value As String = "a"
        Dim cmd30 As New SqlClient.SqlCommand("select cancelstate from bank_detailsnew where status=0 and bankname=@bankname and branch=@branch and accno=@accno and chno=@chno and checkstate=1", con.dupcon)
        cmd30.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        cmd30.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd30.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd30.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rdr30 As SqlClient.SqlDataReader = cmd30.ExecuteReader
        While rdr30.Read = True
            If rdr30(0) Is DBNull.Value Then

            Else
                value = rdr30(0)
            End If
        End While
        rdr30.Close()
        con.dupcon.Close()

        Return value
    End Function
    ''' <summary>
    ''' Uses the connection and transaction passed in, not the form fields. The new row is written
    ''' with status 1.
    ''' </summary>
    Public Function insertpurchaseaccount(ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal paidamt As Double, ByVal pid As String, ByVal purchase_no As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd7 As New SqlClient.SqlCommand("insert into purchaseaccounts(paydate,distributer,actualamt,mode,paidamt,pid,purchase_no,status)values(@paydate,@distributer,@actualamt,@mode,@paidamt,@pid,@purchase_no,1)", con1, trans)
        cmd7.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd7.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd7.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd7.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd7.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd7.Parameters.Add("@pid", SqlDbType.BigInt, 300).Value = pid

        cmd7.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        Dim g As Integer = cmd7.ExecuteNonQuery

        Return g
    End Function

    Private Sub txtno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtno.TextChanged

    End Sub

    ''' <summary>
    ''' Clears the grids and the purchase, amount and cheque boxes so a new purchase number can be
    ''' entered.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        dgv1.Rows.Clear()
        dgv.Rows.Clear()
        txtno.Clear()
        txtretamt.Clear()
        txtbal.Clear()
        txtBank.Clear()
        txtBranch.Clear()
        txtaccno.Clear()
    End Sub


    ''' <summary>
    ''' Returns 1 if any active stamping row for the machine has a true stamp status, and 0
    ''' otherwise. It reads through a different shared connection, outside the return transaction,
    ''' and closes that connection afterwards.
    ''' </summary>
    Function checkstampstatus(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim value As Integer
        Dim cmd As New SqlClient.SqlCommand("select stampstatus from stamping_details where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If

        Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
        While rdr.Read = True
            If rdr(0) = True Then
                value = 1
            End If
        End While
        rdr.Close()
        con.sqlcon.Close()
        Return value
    End Function

End Class
