' A Windows form that lists queued machines in dgviewmachine and lets the user return one. On load
' and on each keystroke in a search box, the grid is cleared and refilled from a dc.loaddcqueue*
' call, with the box text used as a prefix pattern. The three labels switch which group of search
' boxes is enabled. Clicking the grid's select button runs a chain of updates on con1 under one
' SqlTransaction; each step runs only if the one before reported success, and the commit happens
' only when the chain reaches its cash entries. The two cheque lookups at the end use the separate
' con.dupcon connection, which they open and close themselves.
Imports System.Data.SqlClient
Public Class DcreturnList
    Dim dc As New dcqueueclass
    Dim oe As New otherexpensesclassnew
    Dim op As New operations
    Dim com As New companyregisteration
    Dim cash As New cashclass
    Dim fc As New Finantialclass
    Dim con As New connectionclass
    ''' <summary>
    ''' Dedicated connection for the return transaction, built from con.dupconstr. It is kept apart
    ''' from con.dupcon, which the cheque lookups open and close on their own.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Kept as a field so the Catch in the cell-click handler can reach it. A new transaction is
    ''' assigned on each click that opens con1.
    ''' </summary>
    Dim trans As SqlTransaction
    ''' <summary>
    ''' The three label handlers enable exactly one of GroupBox5, GroupBox6 and GroupBox8 and move
    ''' focus into that group's search box. This one selects the name search.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
        GroupBox5.Enabled = False
        GroupBox6.Enabled = True
        GroupBox8.Enabled = False
        txtcname.Focus()
    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        GroupBox5.Enabled = False
        GroupBox6.Enabled = False
        GroupBox8.Enabled = True
        txtplacesearch.Focus()
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        GroupBox5.Enabled = True
        GroupBox6.Enabled = False
        GroupBox8.Enabled = False
        txtcom.Focus()
    End Sub

    ''' <summary>
    ''' A SqlException closes this form and brings back the login form, as in the other search boxes.
    ''' </summary>
    Private Sub txtcname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcname.TextChanged
        ' loadreportbyname has no Try of its own, so any SqlException from the name query arrives
        ' here.
        Try
            loadreportbyname()
        Catch ex As SqlException
            Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' The cheque checks run before the clicked column is tested, so they run for a click on any
    ''' cell. Both lookups return strings, and the return is blocked only when both equal "False".
    ''' If no cheque row matches, the lookups return Nothing, which VB compares as "", so the return
    ''' goes ahead. For example, chequestatus "False" with cancelstate "True" also goes ahead.
    ''' </summary>
    Private Sub dgviewmachine_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgviewmachine.CellContentClick
        Dim chequestatus As String
        chequestatus = getchequestatussearch(dgviewmachine.CurrentRow.Cells("colBank").Value, dgviewmachine.CurrentRow.Cells("colBranch").Value, dgviewmachine.CurrentRow.Cells("colAccno").Value, dgviewmachine.CurrentRow.Cells("colCno").Value)
        Dim cancelstate As String
        cancelstate = getcancelstate(dgviewmachine.CurrentRow.Cells("colBank").Value, dgviewmachine.CurrentRow.Cells("colBranch").Value, dgviewmachine.CurrentRow.Cells("colAccno").Value, dgviewmachine.CurrentRow.Cells("colCno").Value)
        If (chequestatus = "False" And cancelstate = "False") Then
            MsgBox("Please Pay/Cancel The Cheque associated with this purchase")
            Return
        End If
        Try
            ' con1 is opened and the transaction started before the column test, so every early
            ' exit below has to close con1 itself.
            con1.Open()
            trans = con1.BeginTransaction
            Dim updcount1, updcount2, updcount3, invcount, checkstatusupdate, cleardebtor, resultr, updcount4, updcount5 As Integer
            Dim balancedebtor, balancecash As Double
            If dgviewmachine.Columns(e.ColumnIndex).Name = "bntselect" Then
                ' A row whose first data cell is empty, such as the grid's blank new row, is
                ' ignored.
                If Convert.ToString(dgviewmachine.CurrentRow.Cells(1).Value) = "" Then
                    con1.Close()
                    Return
                End If
                Dim re As DialogResult
                re = MsgBox("Do you want to return this machine", MsgBoxStyle.YesNo, "Dc Return")

                If re = MsgBoxResult.Yes Then


                    ' The status=0 filter makes the whole return a one-time action. For a second
                    ' return of the same invoice, no row matches, invcount is 0, and every later
                    ' step is skipped. The stored invoice number carries an "ms" prefix that the
                    ' grid value lacks.
                    Dim cmd As New SqlCommand("update salesaccounts set status=1 where invoiceno=@invoiceno and status=0", con1, trans)
                    cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 100).Value = "ms" & dgviewmachine.CurrentRow.Cells("colInvoiceno").Value
                    invcount = cmd.ExecuteNonQuery
                    ' Each step below runs only when the previous counter reached its expected
                    ' value: exactly 1 for updatedcqueue, updatestock, Removebalancepayment,
                    ' updatedcqueuemaster and modifysundrydetails, and above 0 for the others. The
                    ' counters start at 0, so one failed step leaves every later counter at 0 and
                    ' ends in "Failed to return". For example, if updatestock reports 2, no
                    ' expense is inserted.
                    If invcount > 0 Then
                        ' Grid cells 4, 5 and 6 are read by position. They hold source columns 3
                        ' to 5 as placed by the loaders, so reordering grid columns changes which
                        ' values reach the dc update calls.
                        updcount1 = dc.updatedcqueue(dgviewmachine.CurrentRow.Cells(4).Value, dgviewmachine.CurrentRow.Cells(5).Value, dgviewmachine.CurrentRow.Cells(6).Value, con1, trans)
                    End If
                    If updcount1 = 1 Then
                        updcount2 = dc.updatestamping(dgviewmachine.CurrentRow.Cells(4).Value, dgviewmachine.CurrentRow.Cells(5).Value, dgviewmachine.CurrentRow.Cells(6).Value, con1, trans)
                    End If
                    If updcount2 > 0 Then
                        updcount3 = dc.updatestock(dgviewmachine.CurrentRow.Cells(4).Value, dgviewmachine.CurrentRow.Cells(5).Value, dgviewmachine.CurrentRow.Cells(6).Value, con1, trans)
                    End If
                    If updcount3 = 1 Then
                        ' The paid amount is recorded as a Debit expense labelled with the
                        ' customer code plus "-Dc Return". Val yields 0 for non-numeric text and
                        ' reads only the leading number, so "1200x" gives 1200.
                        resultr = oe.insertotherexpensesduplicate(dtpreturndate.Text.Trim, Val(dgviewmachine.CurrentRow.Cells("colpaidamt").Value), dgviewmachine.CurrentRow.Cells("colcustc").Value & "-Dc Return", "Debit", 0, txtfyear.Text.Trim, con1, trans)
                    End If
                    If resultr > 0 Then
                        checkstatusupdate = op.Removebalancepayment("ms" & dgviewmachine.CurrentRow.Cells("colInvoiceno").Value, con1, trans)
                    End If
                    If checkstatusupdate = 1 Then
                        updcount4 = dc.updatedcqueuemaster(dgviewmachine.CurrentRow.Cells("colInvoiceno").Value.ToString.Trim, con1, trans)
                    End If
                    If updcount4 = 1 Then
                        updcount5 = dc.updatedcaccounts(dgviewmachine.CurrentRow.Cells(4).Value, dgviewmachine.CurrentRow.Cells(5).Value, dgviewmachine.CurrentRow.Cells(6).Value, con1, trans)
                    End If
                    If updcount5 > 0 Then
                        ' The Debtor balance is read inside the same transaction, so it already
                        ' sees the uncommitted changes made above. It is then passed straight to
                        ' modifysundrydetails.
                        balancedebtor = op.getbalancesalesaccounts1(dgviewmachine.CurrentRow.Cells("colcustc").Value.ToString, "Debtor", con1, trans)
                        cleardebtor = op.modifysundrydetails(dgviewmachine.CurrentRow.Cells("colcustc").Value.ToString, balancedebtor, "Debtor", con1, trans)

                    End If
                    If cleardebtor = 1 Then

                        ' The return is booked as a sales entry with negated totals. A grand total
                        ' of 5000 with 2000 paid is written as -5000 and -2000 against the invoice
                        ' number plus "-Return". The results of this call and the two cash calls
                        ' are not checked, so the commit follows whenever they do not throw.
                        op.insertsalesaccountforreturn(dgviewmachine.CurrentRow.Cells("colInvoiceno").Value & "-Return", dtpreturndate.Text.Trim, dgviewmachine.CurrentRow.Cells("colcustc").Value, -dgviewmachine.CurrentRow.Cells("colGtotal").Value, "Cash", -dgviewmachine.CurrentRow.Cells("colpaidamt").Value, 0, con1, trans)
                        ' Cash in hand for the company from fetch_company drops by the paid
                        ' amount. A matching cash transaction is then written with an id generated
                        ' inside the same transaction.
                        cash.subtractcashinhand(com.fetch_company(), dgviewmachine.CurrentRow.Cells("colpaidamt").Value, con1, trans)
                        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpreturndate.Text, 0, dgviewmachine.CurrentRow.Cells("colpaidamt").Value, 0, dgviewmachine.CurrentRow.Cells("colcustc").Value & "-Dc Return", txtfyear.Text.Trim, con1, trans)
                        ' After the commit, the row is removed from the grid directly rather than
                        ' reloading the list, so the current search results stay in place.
                        trans.Commit()
                        con1.Close()
                        MsgBox("The machine is returned", MsgBoxStyle.Information, "DC Return")
                        dgviewmachine.Rows.Remove(dgviewmachine.CurrentRow)

                    Else
                        ' Here the transaction is neither committed nor rolled back explicitly.
                        ' Closing con1 ends the connection, and SQL Server discards the
                        ' uncommitted work.
                        MsgBox("Failed to return", MsgBoxStyle.Information, "DC Return")
                        con1.Close()
                    End If
                Else
                    con1.Close()
                End If
            Else
                con1.Close()
            End If
        Catch ex As SqlException
            ' A transaction that has already been committed or rolled back has no Connection. The
            ' check prevents a second Rollback, and a Rollback on a connection that never started
            ' one. Exceptions other than SqlException are not caught here and pass to the caller
            ' after Finally.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            MsgBox("Failed to return", MsgBoxStyle.Information, "DC Return")
        Finally
            ' Close on an already closed SqlConnection does nothing, so the repeated Close calls
            ' in the branches above do no harm.
            con1.Close()
        End Try

    End Sub

    Private Sub txtplacesearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtplacesearch.TextChanged
        Try
            loadreportbyplace()
        Catch ex As SqlException
            Close()
            login.Show()
        End Try

    End Sub

    Private Sub txtcom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcom.TextChanged
        Try
            loadreportbycompany()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub

    Private Sub txtmodel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtmodel.TextChanged
        Try
            loadreportbymodel()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtslno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtslno.TextChanged
        Try
            loadreportbymeslno()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' loadreport rethrows whatever it hits, so any load failure closes the form and shows the
    ''' login form. The financial year lookup below still runs afterwards.
    ''' </summary>
    Private Sub dcqueue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            loadreport()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
        Dim fin As New DataTable
        fin = fc.fetch_fina_year
        Try
            ' The first row's first two columns are joined with "/" into txtfyear. That text is
            ' later passed to the expense and cash entries of a return. An empty table makes
            ' Rows(0) throw IndexOutOfRangeException, which leads to the prompt instead.
            txtfyear.Text = fin.Rows(0).Item(0) & "/" & fin.Rows(0).Item(1)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Source columns 0 to 7 go to grid cells 1 to 8 by position, and columns 8 to 14 go to named
    ''' columns. The five search loaders below repeat this same mapping, so a change to the query's
    ''' column order must be made in all six.
    ''' </summary>
    Sub loadreport()
        Dim dt As DataTable
        Try
            dt = New DataTable
            ' The grid is cleared first, so each call replaces the list rather than appending to
            ' it.
            dgviewmachine.Rows.Clear()
            dt.Rows.Clear()
            dt = dc.loaddcqueue(1)
            For i As Integer = 0 To dt.Rows.Count - 1
                ' NewRowIndex is read before Add because Add inserts above the grid's blank new
                ' row and takes its index. For example, on an empty grid the new row sits at 0;
                ' Add places the data row at 0 and the new row moves to 1.
                Dim n As Integer = dgviewmachine.NewRowIndex
                dgviewmachine.Rows.Add()
                dgviewmachine.Rows(n).Cells(1).Value = dt.Rows(i)(0)
                dgviewmachine.Rows(n).Cells(2).Value = dt.Rows(i)(1)
                dgviewmachine.Rows(n).Cells(3).Value = dt.Rows(i)(2)
                dgviewmachine.Rows(n).Cells(4).Value = dt.Rows(i)(3)
                dgviewmachine.Rows(n).Cells(5).Value = dt.Rows(i)(4)
                dgviewmachine.Rows(n).Cells(6).Value = dt.Rows(i)(5)
                dgviewmachine.Rows(n).Cells(7).Value = dt.Rows(i)(6)
                dgviewmachine.Rows(n).Cells(8).Value = dt.Rows(i)(7)
                dgviewmachine.Rows(n).Cells("colCno").Value = dt.Rows(i)(8)
                dgviewmachine.Rows(n).Cells("colBank").Value = dt.Rows(i)(9)
                dgviewmachine.Rows(n).Cells("colBranch").Value = dt.Rows(i)(10)
                dgviewmachine.Rows(n).Cells("colAccno").Value = dt.Rows(i)(11)
                dgviewmachine.Rows(n).Cells("colCheckstatus").Value = dt.Rows(i)(12)
                dgviewmachine.Rows(n).Cells("colInvoiceno").Value = dt.Rows(i)(13)
                dgviewmachine.Rows(n).Cells("colGtotal").Value = dt.Rows(i)(14)

            Next
        Catch ex As Exception
            ' Rethrown so the Load handler can close the form.
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Serial-number search uses the trimmed text plus "%" as a prefix. Every exception is
    ''' swallowed here, so a failed query leaves the grid empty or partly filled, and no message is
    ''' shown.
    ''' </summary>
    Sub loadreportbymeslno()
        Dim dt As DataTable
        Try
            dt = New DataTable
            dgviewmachine.Rows.Clear()
            dt.Rows.Clear()
            dt = dc.loaddcqueuebymeslno(txtslno.Text.Trim & "%", 1)
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim n As Integer = dgviewmachine.NewRowIndex
                dgviewmachine.Rows.Add()
                dgviewmachine.Rows(n).Cells(1).Value = dt.Rows(i)(0)
                dgviewmachine.Rows(n).Cells(2).Value = dt.Rows(i)(1)
                dgviewmachine.Rows(n).Cells(3).Value = dt.Rows(i)(2)
                dgviewmachine.Rows(n).Cells(4).Value = dt.Rows(i)(3)
                dgviewmachine.Rows(n).Cells(5).Value = dt.Rows(i)(4)
                dgviewmachine.Rows(n).Cells(6).Value = dt.Rows(i)(5)
                dgviewmachine.Rows(n).Cells(7).Value = dt.Rows(i)(6)
                dgviewmachine.Rows(n).Cells(8).Value = dt.Rows(i)(7)
                dgviewmachine.Rows(n).Cells("colCno").Value = dt.Rows(i)(8)
                dgviewmachine.Rows(n).Cells("colBank").Value = dt.Rows(i)(9)
                dgviewmachine.Rows(n).Cells("colBranch").Value = dt.Rows(i)(10)
                dgviewmachine.Rows(n).Cells("colAccno").Value = dt.Rows(i)(11)
                dgviewmachine.Rows(n).Cells("colCheckstatus").Value = dt.Rows(i)(12)
                dgviewmachine.Rows(n).Cells("colInvoiceno").Value = dt.Rows(i)(13)
                dgviewmachine.Rows(n).Cells("colGtotal").Value = dt.Rows(i)(14)
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Model search upper-cases the text before adding "%" and, like the other loaders, swallows
    ''' errors.
    ''' </summary>
    Sub loadreportbymodel()
        Dim dt As DataTable
        Try
            dt = New DataTable
            dt.Rows.Clear()
            dgviewmachine.Rows.Clear()
            dt = dc.loaddcqueuebymodel(txtmodel.Text.Trim.ToUpper & "%", 1)
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim n As Integer = dgviewmachine.NewRowIndex
                dgviewmachine.Rows.Add()
                dgviewmachine.Rows(n).Cells(1).Value = dt.Rows(i)(0)
                dgviewmachine.Rows(n).Cells(2).Value = dt.Rows(i)(1)
                dgviewmachine.Rows(n).Cells(3).Value = dt.Rows(i)(2)
                dgviewmachine.Rows(n).Cells(4).Value = dt.Rows(i)(3)
                dgviewmachine.Rows(n).Cells(5).Value = dt.Rows(i)(4)
                dgviewmachine.Rows(n).Cells(6).Value = dt.Rows(i)(5)
                dgviewmachine.Rows(n).Cells(7).Value = dt.Rows(i)(6)
                dgviewmachine.Rows(n).Cells(8).Value = dt.Rows(i)(7)
                dgviewmachine.Rows(n).Cells("colCno").Value = dt.Rows(i)(8)
                dgviewmachine.Rows(n).Cells("colBank").Value = dt.Rows(i)(9)
                dgviewmachine.Rows(n).Cells("colBranch").Value = dt.Rows(i)(10)
                dgviewmachine.Rows(n).Cells("colAccno").Value = dt.Rows(i)(11)
                dgviewmachine.Rows(n).Cells("colCheckstatus").Value = dt.Rows(i)(12)
                dgviewmachine.Rows(n).Cells("colInvoiceno").Value = dt.Rows(i)(13)
                dgviewmachine.Rows(n).Cells("colGtotal").Value = dt.Rows(i)(14)
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Company search upper-cases the text, adds "%", and swallows any exception.
    ''' </summary>
    Sub loadreportbycompany()
        Dim dt As DataTable
        Try
            dt = New DataTable
            dt.Rows.Clear()
            dgviewmachine.Rows.Clear()
            dt = dc.loaddcqueuebycompany(txtcom.Text.Trim.ToUpper & "%", 1)
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim n As Integer = dgviewmachine.NewRowIndex
                dgviewmachine.Rows.Add()
                dgviewmachine.Rows(n).Cells(1).Value = dt.Rows(i)(0)
                dgviewmachine.Rows(n).Cells(2).Value = dt.Rows(i)(1)
                dgviewmachine.Rows(n).Cells(3).Value = dt.Rows(i)(2)
                dgviewmachine.Rows(n).Cells(4).Value = dt.Rows(i)(3)
                dgviewmachine.Rows(n).Cells(5).Value = dt.Rows(i)(4)
                dgviewmachine.Rows(n).Cells(6).Value = dt.Rows(i)(5)
                dgviewmachine.Rows(n).Cells(7).Value = dt.Rows(i)(6)
                dgviewmachine.Rows(n).Cells(8).Value = dt.Rows(i)(7)
                dgviewmachine.Rows(n).Cells("colCno").Value = dt.Rows(i)(8)
                dgviewmachine.Rows(n).Cells("colBank").Value = dt.Rows(i)(9)
                dgviewmachine.Rows(n).Cells("colBranch").Value = dt.Rows(i)(10)
                dgviewmachine.Rows(n).Cells("colAccno").Value = dt.Rows(i)(11)
                dgviewmachine.Rows(n).Cells("colCheckstatus").Value = dt.Rows(i)(12)
                dgviewmachine.Rows(n).Cells("colInvoiceno").Value = dt.Rows(i)(13)
                dgviewmachine.Rows(n).Cells("colGtotal").Value = dt.Rows(i)(14)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Name search does not upper-case the text and has no Try, so a failure reaches
    ''' txtcname_TextChanged.
    ''' </summary>
    Sub loadreportbyname()
        Dim dt As DataTable
        dt = New DataTable
        dgviewmachine.Rows.Clear()
        dt.Rows.Clear()
        dt = dc.loaddcqueuebyname(txtcname.Text.Trim & "%", 1)
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim n As Integer = dgviewmachine.NewRowIndex
            dgviewmachine.Rows.Add()
            dgviewmachine.Rows(n).Cells(1).Value = dt.Rows(i)(0)
            dgviewmachine.Rows(n).Cells(2).Value = dt.Rows(i)(1)
            dgviewmachine.Rows(n).Cells(3).Value = dt.Rows(i)(2)
            dgviewmachine.Rows(n).Cells(4).Value = dt.Rows(i)(3)
            dgviewmachine.Rows(n).Cells(5).Value = dt.Rows(i)(4)
            dgviewmachine.Rows(n).Cells(6).Value = dt.Rows(i)(5)
            dgviewmachine.Rows(n).Cells(7).Value = dt.Rows(i)(6)
            dgviewmachine.Rows(n).Cells(8).Value = dt.Rows(i)(7)
            dgviewmachine.Rows(n).Cells("colCno").Value = dt.Rows(i)(8)
            dgviewmachine.Rows(n).Cells("colBank").Value = dt.Rows(i)(9)
            dgviewmachine.Rows(n).Cells("colBranch").Value = dt.Rows(i)(10)
            dgviewmachine.Rows(n).Cells("colAccno").Value = dt.Rows(i)(11)
            dgviewmachine.Rows(n).Cells("colCheckstatus").Value = dt.Rows(i)(12)
            dgviewmachine.Rows(n).Cells("colInvoiceno").Value = dt.Rows(i)(13)
            dgviewmachine.Rows(n).Cells("colGtotal").Value = dt.Rows(i)(14)
        Next
    End Sub
    ''' <summary>
    ''' Place search upper-cases the text, adds "%", and swallows any exception.
    ''' </summary>
    Sub loadreportbyplace()
        Dim dt2 As DataTable
        Try
            dt2 = New DataTable
            dgviewmachine.Rows.Clear()
            dt2.Rows.Clear()
            dt2 = dc.loaddcqueuebyplace(txtplacesearch.Text.Trim.ToUpper & "%", 1)
            For i As Integer = 0 To dt2.Rows.Count - 1
                Dim n As Integer = dgviewmachine.NewRowIndex
                dgviewmachine.Rows.Add()
                dgviewmachine.Rows(n).Cells(1).Value = dt2.Rows(i)(0)
                dgviewmachine.Rows(n).Cells(2).Value = dt2.Rows(i)(1)
                dgviewmachine.Rows(n).Cells(3).Value = dt2.Rows(i)(2)
                dgviewmachine.Rows(n).Cells(4).Value = dt2.Rows(i)(3)
                dgviewmachine.Rows(n).Cells(5).Value = dt2.Rows(i)(4)
                dgviewmachine.Rows(n).Cells(6).Value = dt2.Rows(i)(5)
                dgviewmachine.Rows(n).Cells(7).Value = dt2.Rows(i)(6)
                dgviewmachine.Rows(n).Cells(8).Value = dt2.Rows(i)(7)
                dgviewmachine.Rows(n).Cells("colCno").Value = dt2.Rows(i)(8)
                dgviewmachine.Rows(n).Cells("colBank").Value = dt2.Rows(i)(9)
                dgviewmachine.Rows(n).Cells("colBranch").Value = dt2.Rows(i)(10)
                dgviewmachine.Rows(n).Cells("colAccno").Value = dt2.Rows(i)(11)
                dgviewmachine.Rows(n).Cells("colCheckstatus").Value = dt2.Rows(i)(12)
                dgviewmachine.Rows(n).Cells("colInvoiceno").Value = dt2.Rows(i)(13)
                dgviewmachine.Rows(n).Cells("colGtotal").Value = dt2.Rows(i)(14)
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Looks up the cheque by bank, branch, account and cheque number among rows with status=0 and
    ''' checkstate=1. con.dupcon is opened only if it is closed, and it is closed after reading.
    ''' </summary>
    Public Function getchequestatussearch(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        Dim cmd As New SqlCommand("select chequestatus from bank_detailsnew where status=0 and bankname=@bankname and branch=@branch and accno=@accno and chno=@chno and checkstate=1", con.dupcon)
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        Dim reader As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        reader = cmd.ExecuteReader
        Dim status As String
        ' When several rows match, the last non-null value wins. For example, rows "True" then
        ' null give "True". If no row matches, or all values are null, status stays Nothing.
        While reader.Read
            If reader(0) Is DBNull.Value Then

            Else
                status = reader(0)
            End If

        End While
        reader.Close()
        con.dupcon.Close()
        Return status
    End Function
    ''' <summary>
    ''' Same lookup as getchequestatussearch, reading cancelstate instead. It has the same
    ''' last-non-null result and returns Nothing when nothing is found.
    ''' </summary>
    Public Function getcancelstate(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        Dim cmd As New SqlCommand("select cancelstate from bank_detailsnew where status=0 and bankname=@bankname and branch=@branch and accno=@accno and chno=@chno and checkstate=1", con.dupcon)
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        Dim reader As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        reader = cmd.ExecuteReader
        Dim status As String
        While reader.Read
            If reader(0) Is DBNull.Value Then

            Else
                status = reader(0)
            End If

        End While
        reader.Close()
        con.dupcon.Close()
        Return status
    End Function
End Class
