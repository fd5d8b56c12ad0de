' Provides the customer search grid and the removal of a machine's AMC contract on this form. Each
' filter text box reloads the grid through a cm query. The Remove button runs a fixed sequence:
' validate the fields, check the cash state, confirm the machine is eligible and not being
' visited, read the contract amount, mark the amc_details row and the latest amc machine_history
' row with status 1, then record an expense and a cash deduction for that amount. The helper
' queries open con.sqlcon only when it is closed and close it after use. The cash calls share con1
' and the trans field. The amount has to be read before the removal step.
Imports System.Data.SqlClient
Imports evleto.common
Partial Public Class amccreationOld
    Inherits Form
#Region "Methods"
    ''' <summary>
    ''' Rebuilds the grid from cm.getallCustomers_byplace using the place box. The four loaders
    ''' after it repeat these steps and differ only in the query they call and the text box they
    ''' read.
    ''' </summary>
    Sub loadbyallcustomersplace()
        Dim custTable As DataTable
        ' Any error is swallowed without a message, so the grid keeps whatever rows were added
        ' before the failure.
        Try
            Dim index As Integer
            Dim j As Integer
            custTable = New DataTable
            custTable.Rows.Clear()
            ' The grid is cleared first, so each search replaces the previous results instead of
            ' adding to them.
            dgv.Rows.Clear()
            ' A trailing % is appended to the trimmed text: typing " ab " sends "ab%", and an
            ' empty box sends just "%".
            custTable = cm.getallCustomers_byplace(txtcplaceall.Text.Trim & "%")
            For j = 0 To custTable.Rows.Count - 1
                ' NewRowIndex is the grid's new-row placeholder. Rows.Add inserts the row at that
                ' position, so index then addresses the row just added. This depends on the grid
                ' showing that placeholder.
                index = dgv.NewRowIndex
                dgv.Rows.Add()
                ' Result columns 0 to 5 go to grid cells 1 to 6, and cell 0 is never written.
                ' Column 6 goes to colAddress, and columns 7 and 8 go to the ID columns, so the
                ' query has to return at least nine columns in this order.
                dgv.Rows(index).Cells(1).Value = custTable.Rows(j)(0)
                dgv.Rows(index).Cells(2).Value = custTable.Rows(j)(1)
                dgv.Rows(index).Cells(3).Value = custTable.Rows(j)(2)
                dgv.Rows(index).Cells(4).Value = custTable.Rows(j)(3)
                dgv.Rows(index).Cells(5).Value = custTable.Rows(j)(4)
                dgv.Rows(index).Cells(6).Value = custTable.Rows(j)(5)
                dgv.Rows(index).Cells("colAddress").Value = custTable.Rows(j)(6)
                ' A DBNull in either ID column is shown as an empty string. The other columns are
                ' copied as they come.
                dgv.Rows(index).Cells("colCustID").Value = IIf(IsDBNull(custTable.Rows(j)(7)) = True, "", custTable.Rows(j)(7))
                dgv.Rows(index).Cells("colMachineID").Value = IIf(IsDBNull(custTable.Rows(j)(8)) = True, "", custTable.Rows(j)(8))
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as the place search, filtered by txtcbrandall.
    ''' </summary>
    Sub loadbyallcustomersbrand()
        Dim custTable As DataTable
        Try
            Dim index As Integer
            Dim j As Integer
            custTable = New DataTable
            custTable.Rows.Clear()
            dgv.Rows.Clear()
            custTable = cm.getallCustomers_bybrand(txtcbrandall.Text.Trim & "%")
            For j = 0 To custTable.Rows.Count - 1
                index = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(index).Cells(1).Value = custTable.Rows(j)(0)
                dgv.Rows(index).Cells(2).Value = custTable.Rows(j)(1)
                dgv.Rows(index).Cells(3).Value = custTable.Rows(j)(2)
                dgv.Rows(index).Cells(4).Value = custTable.Rows(j)(3)
                dgv.Rows(index).Cells(5).Value = custTable.Rows(j)(4)
                dgv.Rows(index).Cells(6).Value = custTable.Rows(j)(5)
                dgv.Rows(index).Cells("colAddress").Value = custTable.Rows(j)(6)
                dgv.Rows(index).Cells("colCustID").Value = IIf(IsDBNull(custTable.Rows(j)(7)) = True, "", custTable.Rows(j)(7))
                dgv.Rows(index).Cells("colMachineID").Value = IIf(IsDBNull(custTable.Rows(j)(8)) = True, "", custTable.Rows(j)(8))
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same steps, filtered by txtcmeslnoall through getallCustomers_bybrandmeslno.
    ''' </summary>
    Sub loadbyallcustomersbrandmeslno()
        Dim custTable As DataTable
        Try
            Dim index As Integer
            Dim j As Integer
            custTable = New DataTable
            custTable.Rows.Clear()
            dgv.Rows.Clear()
            custTable = cm.getallCustomers_bybrandmeslno(txtcmeslnoall.Text.Trim & "%")
            For j = 0 To custTable.Rows.Count - 1
                index = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(index).Cells(1).Value = custTable.Rows(j)(0)
                dgv.Rows(index).Cells(2).Value = custTable.Rows(j)(1)
                dgv.Rows(index).Cells(3).Value = custTable.Rows(j)(2)
                dgv.Rows(index).Cells(4).Value = custTable.Rows(j)(3)
                dgv.Rows(index).Cells(5).Value = custTable.Rows(j)(4)
                dgv.Rows(index).Cells(6).Value = custTable.Rows(j)(5)
                dgv.Rows(index).Cells("colAddress").Value = custTable.Rows(j)(6)
                dgv.Rows(index).Cells("colCustID").Value = IIf(IsDBNull(custTable.Rows(j)(7)) = True, "", custTable.Rows(j)(7))
                dgv.Rows(index).Cells("colMachineID").Value = IIf(IsDBNull(custTable.Rows(j)(8)) = True, "", custTable.Rows(j)(8))
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same steps, filtered by the text in txtCustIDAll through getallCustomers_byAmcCustID.
    ''' </summary>
    Sub loadbyallcustomersCustID()
        Dim custTable As DataTable
        Try
            Dim index As Integer
            Dim j As Integer
            custTable = New DataTable
            custTable.Rows.Clear()
            dgv.Rows.Clear()
            custTable = cm.getallCustomers_byAmcCustID(txtCustIDAll.Text.Trim() & "%")
            For j = 0 To custTable.Rows.Count - 1
                index = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(index).Cells(1).Value = custTable.Rows(j)(0)
                dgv.Rows(index).Cells(2).Value = custTable.Rows(j)(1)
                dgv.Rows(index).Cells(3).Value = custTable.Rows(j)(2)
                dgv.Rows(index).Cells(4).Value = custTable.Rows(j)(3)
                dgv.Rows(index).Cells(5).Value = custTable.Rows(j)(4)
                dgv.Rows(index).Cells(6).Value = custTable.Rows(j)(5)
                dgv.Rows(index).Cells("colAddress").Value = custTable.Rows(j)(6)
                dgv.Rows(index).Cells("colCustID").Value = IIf(IsDBNull(custTable.Rows(j)(7)) = True, "", custTable.Rows(j)(7))
                dgv.Rows(index).Cells("colMachineID").Value = IIf(IsDBNull(custTable.Rows(j)(8)) = True, "", custTable.Rows(j)(8))
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same steps, filtered by txtcmodelall through getallCustomers_bybrandmodel.
    ''' </summary>
    Sub loadbyallcustomersbrandmodel()
        Dim custTable As DataTable
        Try
            Dim index As Integer
            Dim j As Integer
            custTable = New DataTable
            custTable.Rows.Clear()
            dgv.Rows.Clear()
            custTable = cm.getallCustomers_bybrandmodel(txtcmodelall.Text.Trim & "%")
            For j = 0 To custTable.Rows.Count - 1
                index = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(index).Cells(1).Value = custTable.Rows(j)(0)
                dgv.Rows(index).Cells(2).Value = custTable.Rows(j)(1)
                dgv.Rows(index).Cells(3).Value = custTable.Rows(j)(2)
                dgv.Rows(index).Cells(4).Value = custTable.Rows(j)(3)
                dgv.Rows(index).Cells(5).Value = custTable.Rows(j)(4)
                dgv.Rows(index).Cells(6).Value = custTable.Rows(j)(5)
                dgv.Rows(index).Cells("colAddress").Value = custTable.Rows(j)(6)
                dgv.Rows(index).Cells("colCustID").Value = IIf(IsDBNull(custTable.Rows(j)(7)) = True, "", custTable.Rows(j)(7))
                dgv.Rows(index).Cells("colmachineiD").Value = IIf(IsDBNull(custTable.Rows(j)(8)) = True, "", custTable.Rows(j)(8))
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "events"
    ''' <summary>
    ''' Every TextChanged on a filter box reloads the grid, so each keystroke runs a new query and
    ''' replaces the results.
    ''' </summary>
    Private Sub txtcnameall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcnameall.TextChanged
        Try
            loadbyallcustomersname()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtcplaceall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcplaceall.TextChanged
        Try
            loadbyallcustomersplace()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtcbrandall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcbrandall.TextChanged
        Try
            loadbyallcustomersbrand()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtcmodelall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcmodelall.TextChanged
        Try
            loadbyallcustomersbrandmodel()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtcmeslnoall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcmeslnoall.TextChanged
        Try
            loadbyallcustomersbrandmeslno()
        Catch ex As Exception

        End Try
    End Sub

#End Region
#Region "all in one save"

    ''' <summary>
    ''' Returns "exist" only on an exact match of company, model and meslno against active
    ''' (status=0) customer records, which are all loaded and compared in memory. A NULL field
    ''' compares as an empty string. If an exception occurs, it is passed on to the caller.
    ''' </summary>
    Function checkduplicatecustomer(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Try
            Dim dt As New DataTable
            Dim checkcompany As String = "notexist"
            Dim da As SqlDataAdapter = New SqlDataAdapter("select company,model,meslno from customer_records where status=0", con.sqlcon())
            ' The connection is opened before Fill, so the adapter uses it as it stands. It is
            ' closed again once the rows are loaded.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            con.sqlcon.Close()
            ' The loop does not stop at the first match, but no later row can reset the result to
            ' "notexist", so the answer is the same.
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i)(0).ToString() = company And dt.Rows(i)(1).ToString() = model And dt.Rows(i)(2).ToString() = slno Then
                    checkcompany = "exist"
                End If
            Next
            Return checkcompany
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Removes an AMC contract in order: permission, required fields, confirmation, cash state,
    ''' existence, eligibility, visiting status, amount, cash-in-hand check, removal, history
    ''' update, expense and cash entries. Each guard that fails shows a message and leaves the data
    ''' unchanged.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' The delete-rights check comes before any field is validated.
        If User.Right_To_Del_Trn = False Then
            MsgBox("You Have No Right To Remove Transaction", MsgBoxStyle.Critical)
            Return
        End If
        If txtcnamem.Text.Trim = "" Then
            MsgBox("Please enter customer name", MsgBoxStyle.Information, "Customer")
            txtcnamem.Focus()
            Exit Sub
        End If
        If txtplace.Text.Trim = "" Then
            MsgBox("Please enter customer place", MsgBoxStyle.Information, "Place")
            txtplace.Focus()
            Exit Sub
        End If
        ' Phone has to be non-blank and numeric. Unlike the other fields, a bad phone value is
        ' cleared before focus returns.
        If txtphone.Text.Trim = "" Or IsNumeric(txtphone.Text.Trim()) = False Then
            MsgBox("Please enter customer phone", MsgBoxStyle.Information, "Phone")
            txtphone.Clear()
            txtphone.Focus()
            Exit Sub
        End If
        If txtcompanym.Text.Trim = "" Then
            MsgBox("Please enter company", MsgBoxStyle.Information, "Company")
            txtcompanym.Focus()
            Exit Sub
        End If

        If txtmodelm.Text.Trim = "" Then
            MsgBox("Please enter model", MsgBoxStyle.Information, "Model")
            txtmodelm.Focus()
            Exit Sub
        End If
        If txtslnom.Text.Trim = "" Then
            MsgBox("Please enter machine slno", MsgBoxStyle.Information, "Machine Slno")
            txtslnom.Focus()
            Exit Sub
        End If
        Try
            If MsgBox("Do you want to Remove the Amc Details", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' When checkcashstate returns 0, changecashstate is called on the same connection
                ' and transaction. con1 is closed again before the AMC lookups.
                con1.Open()
                If cash.checkcashstate(com.fetch_company(), con1, trans) = 0 Then
                    cash.changecashstate(com.fetch_company(), con1, trans)
                End If
                con1.Close()
                ''check amceligibility
                Dim eligible, exist, rows, i As Integer
                ' Company, model and slno are trimmed and uppercased the same way for every lookup
                ' and update below. This matches what removeamc reads from the form.
                eligible = amc.getslno(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper)
                exist = amc.getslnoExist(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper)
                ' The exist check runs before the eligible check. If exist is nonzero but eligible
                ' is zero or less, the handler ends without any message.
                If exist = 0 Then
                    MsgBox("This Machine does not exist in Amc Details", MsgBoxStyle.OkOnly)
                    Return
                End If
                If eligible > 0 Then
                    ' A visitingstatus of "True" blocks removal. getvisitingstatus turns NULL into
                    ' "False", which allows it.
                    If getvisitingstatus(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper).ToString = "True" Then
                        MsgBox("can not Remove", MsgBoxStyle.OkOnly)
                        Return
                    End If
                    ' The amount has to be read before removeamc runs. getAmcAmt reads only
                    ' status=0 rows and removeamc sets status=1, so reading it afterwards would
                    ' give 0.
                    Dim amcamt As Double = getAmcAmt(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper)
                    con1.Open()
                    ' A missing cash-in-hand entry stops the handler here, before any row is
                    ' changed.
                    If cash.cashstatuscheck(com.fetch_company(), con1, trans) = 0 Then
                        MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                        con1.Close()
                        Exit Sub
                    End If
                    con1.Close()
                    ' rows counts the amc_details rows moved from status 0 to 1. i stays 0 unless
                    ' rows is positive, and oid stays 0 unless i is positive. So if any of these
                    ' steps changes nothing, the handler ends in "Failed".
                    rows = removeamc()
                    If rows > 0 Then
                        i = updateamcdetails(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper)
                    End If
                    Dim oid As Integer
                    con1.Open()
                    ' The expense is inserted with the literal "Amc" joined to 0, which gives
                    ' "Amc0". Its ID is "ca" followed by generate_otherexp_Id, for example "ca42"
                    ' when that returns "42".
                    If i > 0 Then
                        ' The expense entry and the cash-in-hand and cash transaction entries
                        ' below all use amcamt read from amc_details.
                        oid = oe.insertotherexpenseswithidduplicate("Amc" & 0, dtpdate.Value.ToShortDateString(), amcamt, txtcnamem.Text.Trim.ToUpper & "-Amc Cancellation", "Debit", "Amc", 0, "ca" & generate_otherexp_Id(), txtfyear.Text.Trim(), con1, trans)
                    End If
                    If oid > 0 Then
                        ' The cash-in-hand entry was checked before the removal above.
                        cash.subtractcashinhand(com.fetch_company(), amcamt, con1, trans)
                        ' The cash transaction uses the same date, narration and financial year as
                        ' the expense entry. The form is cleared only on this success path.
                        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpdate.Value.ToShortDateString(), 0, amcamt, 0, txtcnamem.Text.Trim.ToUpper & "-Amc Cancellation", txtfyear.Text.Trim(), con1, trans)
                        MsgBox("Amc removed Successfully", MsgBoxStyle.OkOnly)
                        clear()
                    Else
                        MsgBox("Failed", MsgBoxStyle.OkOnly)
                    End If
                    con1.Close()
                End If
            End If
        Catch ex As Exception
            ' SqlTransaction.Connection becomes Nothing once a transaction is committed or rolled
            ' back, so only a still-pending trans is rolled back.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            ' Any error in the removal sends the user back to the login form and closes this form.
            login.Show()
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the visitingstatus of the last matching row as a string: NULL gives "False", and no
    ''' matching row gives Nothing. Unlike getAmcAmt, it does not filter on status.
    ''' </summary>
    Function getvisitingstatus(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        Dim visitingstatus As String
        Dim cmd As New SqlCommand("select visitingstatus from amc_details where company=@company and model=@model and meslno=@meslno", con.sqlcon())
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader()
        While dr.Read()
            If dr(0) Is System.DBNull.Value Then
                visitingstatus = "False"
            Else
                visitingstatus = dr(0)
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return visitingstatus
    End Function
    ''' <summary>
    ''' NULL or no matching row gives 0. If several rows match, the last one read wins. Only
    ''' active (status=0) contracts are read, so a removed contract is not used.
    ''' </summary>
    Function getAmcAmt(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        ' VB's conversion to Integer rounds any fractional amcamount to the nearest whole number,
        ' with ties to even: 1250.5 becomes 1250 and 1251.5 becomes 1252.
        Dim amount As Integer
        Dim cmd As New SqlCommand("select amcamount from amc_details where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon())
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader()
        While dr.Read()
            If dr(0) Is System.DBNull.Value Then
                amount = 0
            Else
                amount = dr(0)
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return amount
    End Function
    ''' <summary>
    ''' Deactivates the active contract using the form's company, model and slno boxes, trimmed and
    ''' uppercased, instead of parameters. Because of the status=0 filter, a repeat call returns 0.
    ''' </summary>
    Function removeamc() As Integer
        Dim cmd As New SqlCommand("update amc_details set status=1 where company=@company and model=@model and meslno=@meslno and status=0", con.dupcon())
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = txtcompanym.Text.Trim.ToUpper
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = txtmodelm.Text.Trim.ToUpper
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = txtslnom.Text.Trim.ToUpper
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim rows As Integer = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return rows
    End Function
    Function updateamcdetails(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        ' Only the newest amc-purpose machine_history row for the machine, the one with the
        ' highest slno, is set to status 1. With no such row, max returns NULL, IN (NULL) matches
        ' nothing, and 0 is returned.
        Dim cmd As New SqlCommand("update machine_history set status=1 where slno in (select max(slno) from machine_history where company=@company and model=@model and meslno=@meslno and purpose=@purpose)", con.sqlcon())
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "amc"
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim rows As Integer = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return rows
    End Function


    ''' <summary>
    ''' The next ID is the highest slno among other_expenses rows of type 'Purchase' plus one, or 1
    ''' when there are none. VB converts the string for the addition, so "41" becomes 42 and is
    ''' returned as "42". A non-numeric slno would throw.
    ''' </summary>
    Function generate_otherexp_Id() As String
        Dim id As String
        Dim cmd As New SqlCommand("select max(slno) from other_expenses where type='Purchase'", con.sqlcon())
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim obj As Object = cmd.ExecuteScalar()
        ' max over no rows returns DBNull, which gives the starting ID of 1.
        If obj Is System.DBNull.Value Then
            id = 1
        Else
            Dim sid As String = obj
            id = sid + 1
        End If
        Dim generatedid As String = id.ToString()
        con.sqlcon.Close()
        Return generatedid
    End Function

    ''' <summary>
    ''' Same scheme over all amc_details rows, with no type filter: the maximum slno plus one, or 1
    ''' when the table is empty.
    ''' </summary>
    Function generate_Id() As String
        Dim id As String
        Dim cmd As New SqlCommand("select max(slno) from amc_details ", con.sqlcon())
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim obj As Object = cmd.ExecuteScalar()
        If obj Is System.DBNull.Value Then
            id = 1
        Else
            Dim sid As String = obj
            id = sid + 1
        End If
        Dim generatedid As String = id.ToString()
        con.sqlcon.Close()
        Return generatedid
    End Function
#End Region

End Class
