' Removes an AMC entry. After permission and field checks, it reads the entry's item rows through
' ModifyDetails and refuses removal if any item has already been visited. Otherwise, in one
' SqlTransaction on con1, it removes the AMC, updates each item's amc_details and customer record,
' books a cancellation expense and subtracts the amount from cash in hand. btnRemove_Click runs
' this sequence for the user, and RemoveAmcWhnModify repeats it as a Boolean step for
' modification. The helpers look up amc_details and customer_records by company, model and meslno
' on con.sqlcon, and FindEntry lists open AMC numbers in cmbSearch; the class-level trans is
' rolled back by the error handler only while still attached to a connection.
Imports System.Data.SqlClient
Partial Public Class amccreation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears dgv and copies each row of dt4 into it. Source columns 0 to 5 go to cells 1 to 6,
    ''' leaving cell 0 untouched; column 6 goes to colAddress and column 7 to colCustID. Any error
    ''' is swallowed, leaving the grid as far as it got.
    ''' </summary>
    Public Sub loadbyallcustomersplace()
        Try
            Dim dt4 As New DataTable
            dt4.Rows.Clear()
            dgv.Rows.Clear()
            Dim i, row As Int32

            For i = 0 To dt4.Rows.Count - 1
                ' Reading NewRowIndex before Add gives the index the added row takes, because Add
                ' inserts in front of the grid's new-row placeholder.
                row = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(row).Cells(1).Value = dt4.Rows(i)(0)
                dgv.Rows(row).Cells(2).Value = dt4.Rows(i)(1)
                dgv.Rows(row).Cells(3).Value = dt4.Rows(i)(2)
                dgv.Rows(row).Cells(4).Value = dt4.Rows(i)(3)
                dgv.Rows(row).Cells(5).Value = dt4.Rows(i)(4)
                dgv.Rows(row).Cells(6).Value = dt4.Rows(i)(5)
                dgv.Rows(row).Cells("colAddress").Value = dt4.Rows(i)(6)
                ' A DBNull customer id becomes an empty string, so this cell never holds DBNull.
                dgv.Rows(row).Cells("colCustID").Value = IIf(IsDBNull(dt4.Rows(i)(7)), "", dt4.Rows(i)(7))
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same clear-and-copy column mapping and silent error handling as loadbyallcustomersplace.
    ''' </summary>
    Public Sub loadbyallcustomersbrand()

        Try
            Dim dt4 As New DataTable
            dt4.Rows.Clear()
            dgv.Rows.Clear()
            Dim i, row As Int32

            For i = 0 To dt4.Rows.Count - 1
                row = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(row).Cells(1).Value = dt4.Rows(i)(0)
                dgv.Rows(row).Cells(2).Value = dt4.Rows(i)(1)
                dgv.Rows(row).Cells(3).Value = dt4.Rows(i)(2)
                dgv.Rows(row).Cells(4).Value = dt4.Rows(i)(3)
                dgv.Rows(row).Cells(5).Value = dt4.Rows(i)(4)
                dgv.Rows(row).Cells(6).Value = dt4.Rows(i)(5)
                dgv.Rows(row).Cells("colAddress").Value = dt4.Rows(i)(6)
                dgv.Rows(row).Cells("colCustID").Value = IIf(IsDBNull(dt4.Rows(i)(7)), "", dt4.Rows(i)(7))
            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same clear-and-copy column mapping and silent error handling as loadbyallcustomersplace.
    ''' </summary>
    Public Sub loadbyallcustomersbrandmeslno()

        Try
            Dim dt4 As New DataTable
            dt4.Rows.Clear()
            dgv.Rows.Clear()
            Dim i, row As Int32

            For i = 0 To dt4.Rows.Count - 1
                row = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(row).Cells(1).Value = dt4.Rows(i)(0)
                dgv.Rows(row).Cells(2).Value = dt4.Rows(i)(1)
                dgv.Rows(row).Cells(3).Value = dt4.Rows(i)(2)
                dgv.Rows(row).Cells(4).Value = dt4.Rows(i)(3)
                dgv.Rows(row).Cells(5).Value = dt4.Rows(i)(4)
                dgv.Rows(row).Cells(6).Value = dt4.Rows(i)(5)
                dgv.Rows(row).Cells("colAddress").Value = dt4.Rows(i)(6)
                dgv.Rows(row).Cells("colCustID").Value = IIf(IsDBNull(dt4.Rows(i)(7)), "", dt4.Rows(i)(7))
            Next

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same clear-and-copy column mapping and silent error handling as loadbyallcustomersplace.
    ''' </summary>
    Public Sub loadbyallcustomersCustID()

        Try
            Dim dt4 As New DataTable
            dt4.Rows.Clear()
            dgv.Rows.Clear()
            Dim i, row As Int32

            For i = 0 To dt4.Rows.Count - 1
                row = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(row).Cells(1).Value = dt4.Rows(i)(0)
                dgv.Rows(row).Cells(2).Value = dt4.Rows(i)(1)
                dgv.Rows(row).Cells(3).Value = dt4.Rows(i)(2)
                dgv.Rows(row).Cells(4).Value = dt4.Rows(i)(3)
                dgv.Rows(row).Cells(5).Value = dt4.Rows(i)(4)
                dgv.Rows(row).Cells(6).Value = dt4.Rows(i)(5)
                dgv.Rows(row).Cells("colAddress").Value = dt4.Rows(i)(6)
                dgv.Rows(row).Cells("colCustID").Value = IIf(IsDBNull(dt4.Rows(i)(7)), "", dt4.Rows(i)(7))
            Next

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same clear-and-copy column mapping and silent error handling as loadbyallcustomersplace.
    ''' </summary>
    Public Sub loadbyallcustomersbrandmodel()

        Try
            Dim dt4 As New DataTable
            dt4.Rows.Clear()
            dgv.Rows.Clear()
            Dim i, row As Int32

            For i = 0 To dt4.Rows.Count - 1
                row = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(row).Cells(1).Value = dt4.Rows(i)(0)
                dgv.Rows(row).Cells(2).Value = dt4.Rows(i)(1)
                dgv.Rows(row).Cells(3).Value = dt4.Rows(i)(2)
                dgv.Rows(row).Cells(4).Value = dt4.Rows(i)(3)
                dgv.Rows(row).Cells(5).Value = dt4.Rows(i)(4)
                dgv.Rows(row).Cells(6).Value = dt4.Rows(i)(5)
                dgv.Rows(row).Cells("colAddress").Value = dt4.Rows(i)(6)
                dgv.Rows(row).Cells("colCustID").Value = IIf(IsDBNull(dt4.Rows(i)(7)), "", dt4.Rows(i)(7))
            Next

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The grid is reloaded on every keystroke. loadbyallcustomersname shows its own errors.
    ''' </summary>
    Private Sub txtcnameall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcnameall.TextChanged
        Try

            loadbyallcustomersname()

        Catch ex As Exception


        End Try
    End Sub
    ''' <summary>
    ''' Reloads the grid through loadbyallcustomersplace and discards any error.
    ''' </summary>
    Private Sub txtcplaceall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            loadbyallcustomersplace()

        Catch ex As Exception


        End Try
    End Sub
    ''' <summary>
    ''' Reloads the grid through loadbyallcustomersbrand and discards any error.
    ''' </summary>
    Private Sub txtcbrandall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbyallcustomersbrand()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the grid through loadbyallcustomersbrandmodel and discards any error.
    ''' </summary>
    Private Sub txtcmodelall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            loadbyallcustomersbrandmodel()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reloads the grid through loadbyallcustomersbrandmeslno and discards any error.
    ''' </summary>
    Private Sub txtcmeslnoall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbyallcustomersbrandmeslno()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows and focuses cmbSearch, then refills it with the AMC numbers whose amc_details rows
    ''' have status 0.
    ''' </summary>
    Private Sub FindEntry()
        Try
            cmbSearch.Visible = True
            cmbSearch.Focus()
            Dim dt As New DataTable
            ' GROUP BY makes each amc_no appear once, and the CAST to integer makes the sort
            ' numeric, so 9 comes before 10 rather than after it as text would sort.
            Dim da As New SqlDataAdapter("SELECT  amc_no fROM (SELECT        CAST(amc_no AS integer) AS amc_no FROM AMC_DETAILS WHERE (status = 0) GROUP BY amc_no) AS t ORDER BY amc_no", con.sqlcon)
            da.Fill(dt)
            ' The old items and typed text are cleared only after the query succeeds, so a failed
            ' query leaves the previous list in place.
            cmbSearch.Items.Clear()
            cmbSearch.Text = ""
            For i As Integer = 0 To dt.Rows.Count - 1
                cmbSearch.Items.Add(dt.Rows(i)(0))
            Next
        Catch ex As Exception
            ' Any failure, including an amc_no that cannot be cast to integer, is reported here
            ' and the combo stays visible.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Returns "exist" if any customer_records row with status 0 matches all three values exactly,
    ''' otherwise "notexist". It does not open the connection itself, so it relies on con.sqlcon
    ''' being open when called.
    ''' </summary>
    Function checkduplicatecustomer(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim arr As New ArrayList
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim returnValue As String = "notexist"
        cmd = New SqlCommand("select company,model,meslno from customer_records where status=0 and company=@company and model=@model and meslno=@meslno", con.sqlcon())
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = slno
        dr = cmd.ExecuteReader
        ' Reading just one row would settle the answer; the loop only keeps setting the same value
        ' until the reader is exhausted.
        Do While dr.Read
            returnValue = "exist"
        Loop
        dr.Close()

        Return returnValue
    End Function

    ''' <summary>
    ''' Checks the user's delete right and the customer fields, and refuses entries whose
    ''' lblServiceStatus is anything other than "No". After confirmation it runs the removal, with
    ''' every database write after BeginTransaction committed together or rolled back together.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If User.Right_To_Del_Trn = False Then
            MsgBox("You Have No Right To Remove Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If txtcnamem.Text.Trim = "" Then
            MsgBox("Please enter customer name", MsgBoxStyle.Information, "Customer")
            txtcnamem.Focus()
            Exit Sub
        ElseIf txtplace.Text.Trim = "" Then
            MsgBox("Please enter customer place", MsgBoxStyle.Information, "Place")
            txtplace.Focus()
            Exit Sub
        ElseIf txtphone.Text.Trim = "" Or IsNumeric(txtphone.Text.Trim) = False Then
            MsgBox("Please enter customer phone", MsgBoxStyle.Information, "Phone")
            txtphone.Clear()
            txtphone.Focus()
            Exit Sub

        ElseIf lblServiceStatus.Text <> "No" Then
            MsgBox("This Amc Entry gets from sales. You can't Remove", MsgBoxStyle.Information)
        Else
            Try
                If MsgBox("Do you want to Remove the Amc Details", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim id, cashstate, stateid, expflag, flag As Integer, NewAmc As Double
                    If con1.State = ConnectionState.Closed Then
                        con1.Open()
                    End If
                    ' Makes sure the company's cash state is set before the transaction starts.
                    ' The call receives whatever trans currently holds, because a new transaction
                    ' is not begun until later.
                    cashstate = cash.checkcashstate(com.fetch_company(), con1, trans)
                    If cashstate = 0 Then
                        cash.changecashstate(com.fetch_company(), con1, trans)
                    End If
                    con1.Close()
                    Dim da As New DataTable
                    ' ModifyDetails supplies one row per item: columns 0 to 2 are company, model
                    ' and meslno, and column 3 is the amount.
                    da = ModifyDetails()
                    For i As Integer = 0 To da.Rows.Count - 1
                        ' flag is overwritten on each pass, so only the last row's getslno result
                        ' decides whether removal proceeds; an empty table leaves flag at 0 and
                        ' nothing happens.
                        flag = amc.getslno(da.Rows(i)(0), da.Rows(i)(1), da.Rows(i)(2))


                    Next
                    If flag > 0 Then
                        For f As Integer = 0 To da.Rows.Count - 1
                            ' A single visited item blocks the whole removal before any
                            ' transaction is opened.
                            If getvisitingstatus(da.Rows(f)(0), da.Rows(f)(1), da.Rows(f)(2)).ToString = "True" Then
                                MsgBox("can't Remove", MsgBoxStyle.Information)
                                Exit Sub
                            End If
                        Next
                        ' The cancellation amount is taken from the first row only. At least one
                        ' row exists here, because flag can only be above 0 after the loop has
                        ' run.
                        NewAmc = da.Rows(0)(3)
                        If con1.State = ConnectionState.Closed Then
                            con1.Open()
                        End If
                        ' From here on every call receives con1 and trans, so the removal, item
                        ' updates, expense and cash entries share one transaction.
                        trans = con1.BeginTransaction
                        id = removeamc(con1, trans)
                        If id > 0 Then
                            For i As Integer = 0 To da.Rows.Count - 1
                                ' stateid ends up holding the last item's result. If removeamc
                                ' returned 0 this loop is skipped, stateid stays 0, expflag stays
                                ' 0 and the transaction is rolled back as "Failed".
                                stateid = updateamcdetails(da.Rows(i)(0), da.Rows(i)(1), da.Rows(i)(2), con1, trans)
                                se.updatecustomerrecordsNew(da.Rows(i)(0), da.Rows(i)(1), da.Rows(i)(2), con1, trans)
                            Next
                        End If
                        If stateid > 0 Then
                            ' Records the cancellation as a debit expense of NewAmc, with the
                            ' customer name in upper case followed by "-Amc Cancellation" and an
                            ' id built from "ca" plus generate_otherexp_Id().
                            expflag = oe.insertotherexpenseswithidduplicate("Amc" & 0, dtpdate.Value.ToShortDateString(), NewAmc, txtcnamem.Text.Trim.ToUpper & "-Amc Cancellation", "Debit", "Amc", 0, "ca" & generate_otherexp_Id(), txtfyear.Text.Trim, con1, trans)
                        End If

                        If expflag > 0 Then
                            Dim cashcheck As Integer
                            cashcheck = cash.cashstatuscheck(com.fetch_company(), con1, trans)
                            ' When cashstatuscheck reports 0, the whole removal, including the
                            ' expense already inserted, is rolled back until a cash-in-hand entry
                            ' has been made.
                            If cashcheck = 0 Then
                                MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                                trans.Rollback()
                                con1.Close()
                                Exit Sub
                            End If
                            ' Subtracts NewAmc from cash in hand and logs it as a cash transaction
                            ' with the same narration, in the same transaction, before Commit.
                            cash.subtractcashinhand(com.fetch_company(), NewAmc, con1, trans)
                            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpdate.Value.ToShortDateString(), 0, NewAmc, 0, txtcnamem.Text.Trim.ToUpper & "-Amc Cancellation", txtfyear.Text.Trim, con1, trans)
                            trans.Commit()
                            con1.Close()
                            MsgBox("Amc removed Successfully")
                            clear()
                        Else
                            trans.Rollback()
                            con1.Close()
                            MsgBox("Failed", MsgBoxStyle.Critical)
                            Exit Sub

                        End If

                    End If
                End If


            Catch ex As Exception
                ' After Commit or Rollback a SqlTransaction's Connection becomes Nothing, so this
                ' test skips a second rollback of a finished transaction. Any error then closes
                ' the form and returns to login.
                If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                    trans.Rollback()
                End If
                con1.Close()
                login.Show()
                Me.Close()


            End Try

        End If
    End Sub
    ''' <summary>
    ''' Runs the same removal sequence as btnRemove_Click without the field checks and confirmation,
    ''' showing "can't Modify" for a visited item. It returns True only after Commit; exceptions are
    ''' not caught here and pass to the caller.
    ''' </summary>
    Private Function RemoveAmcWhnModify() As Boolean
        Dim id, cashstate, stateid, expflag, flag As Integer, NewAmc As Double, RetBool As Boolean = False
        If con1.State = ConnectionState.Closed Then
            con1.Open()
        End If
        cashstate = cash.checkcashstate(com.fetch_company(), con1, trans)
        If cashstate = 0 Then
            cash.changecashstate(com.fetch_company(), con1, trans)
        End If
        con1.Close()
        Dim da As New DataTable
        da = ModifyDetails()
        For i As Integer = 0 To da.Rows.Count - 1
            ' As in btnRemove_Click, only the last row's getslno result is kept. If it is 0 the
            ' function returns False with no transaction opened.
            flag = amc.getslno(da.Rows(i)(0), da.Rows(i)(1), da.Rows(i)(2))


        Next
        If flag > 0 Then
            For f As Integer = 0 To da.Rows.Count - 1
                If getvisitingstatus(da.Rows(f)(0), da.Rows(f)(1), da.Rows(f)(2)).ToString = "True" Then
                    MsgBox("can't Modify", MsgBoxStyle.Information)
                    ' Exit Function returns RetBool's default of False, which is also what the
                    ' rollback paths below return.
                    Exit Function
                End If
            Next
            NewAmc = da.Rows(0)(3)
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            trans = con1.BeginTransaction
            id = removeamc(con1, trans)
            If id > 0 Then
                For i As Integer = 0 To da.Rows.Count - 1
                    stateid = updateamcdetails(da.Rows(i)(0), da.Rows(i)(1), da.Rows(i)(2), con1, trans)
                    se.updatecustomerrecordsNew(da.Rows(i)(0), da.Rows(i)(1), da.Rows(i)(2), con1, trans)
                Next
            End If
            If stateid > 0 Then
                expflag = oe.insertotherexpenseswithidduplicate("Amc" & 0, dtpdate.Value.ToShortDateString(), NewAmc, txtcnamem.Text.Trim.ToUpper & "-Amc Cancellation", "Debit", "Amc", 0, "ca" & generate_otherexp_Id(), txtfyear.Text.Trim, con1, trans)
            End If

            If expflag > 0 Then
                Dim cashcheck As Integer
                cashcheck = cash.cashstatuscheck(com.fetch_company(), con1, trans)
                If cashcheck = 0 Then
                    MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                    trans.Rollback()
                    con1.Close()
                    Exit Function
                End If
                cash.subtractcashinhand(com.fetch_company(), NewAmc, con1, trans)
                cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpdate.Value.ToShortDateString(), 0, NewAmc, 0, txtcnamem.Text.Trim.ToUpper & "-Amc Cancellation", txtfyear.Text.Trim, con1, trans)
                trans.Commit()
                con1.Close()
                RetBool = True
            Else
                trans.Rollback()
                con1.Close()
                MsgBox("Failed", MsgBoxStyle.Critical)
                Exit Function

            End If

        End If
        Return RetBool

    End Function

    ''' <summary>
    ''' Returns the visitingstatus of the amc_details rows matching all three values, whatever their
    ''' status. With several matches the last row read wins, DBNull becomes "False", and no match
    ''' returns Nothing.
    ''' </summary>
    Public Function getvisitingstatus(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        Dim visitingstatus As String
        Dim cmd As New SqlCommand("select visitingstatus from amc_details where company=@company and model=@model and meslno=@meslno", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        Dim dr As SqlDataReader
        ' The connection is opened only if closed, but it is closed after reading in every case
        ' that does not throw, so a connection left open by a caller is closed here too.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        Do While dr.Read
            If dr(0) Is DBNull.Value Then
                visitingstatus = "False"
            Else
                visitingstatus = dr(0)
            End If
        Loop
        dr.Close()
        con.sqlcon.Close()
        Return visitingstatus
    End Function
    ''' <summary>
    ''' Returns the amcamount of the matching amc_details rows, with the last row read winning. Both
    ''' DBNull and no match give 0.
    ''' </summary>
    Public Function getAmcAmt(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim AMCAmt As Integer
        Dim cmd As New SqlCommand("select amcamount from amc_details where company=@company and model=@model and meslno=@meslno", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        Do While dr.Read
            If dr(0) Is DBNull.Value Then
                AMCAmt = 0
            Else
                ' The value is converted implicitly to Integer, so a fractional amount is rounded,
                ' and an amount beyond the Integer range throws.
                AMCAmt = dr(0)
            End If
        Loop
        dr.Close()
        con.sqlcon.Close()
        Return AMCAmt
    End Function

End Class
