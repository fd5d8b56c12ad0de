' Shows queued machine sale records in the dgviewmachine grid and lets the user reverse one of
' them as a return. On load, loadreport fills the grid. One filter method per search box refills
' it, and each one clears the grid and copies the same fifteen data-table columns into the same
' cells. The three label handlers choose which search group is enabled. A click on the grid's
' select button first checks the linked cheque through getchequestatussearch and getcancelstate.
' It then runs a chain of updates on con1 inside one transaction, where each step runs only if the
' step before it reported success, and commits only when the whole chain succeeds.
Imports System.Data.SqlClient
Public Class dcqueue
    Dim dc As New dcqueueclass()
    Dim oe As New otherexpensesclassnew()
    Dim op As New operations()
    Dim com As New companyregisteration()
    Dim cash As New cashclass()
    Dim fc As New Finantialclass
    ''' <summary>
    ''' con supplies both the connection string for con1 and the separate dupcon connection that the
    ''' cheque lookups open and close for themselves.
    ''' </summary>
    Dim con As New connectionclass()
    ''' <summary>
    ''' All return updates share this one connection with trans, so they commit or roll back as one
    ''' unit; it is opened and closed on every grid click.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Kept as a field and overwritten on each return click; the catch block checks its Connection
    ''' to tell whether it is still pending.
    ''' </summary>
    Dim trans As SqlTransaction

    ''' <summary>
    ''' Enables GroupBox6 alone, disables the other two groups and puts the cursor in txtcname, so
    ''' further typing drives the name filter.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
        GroupBox5.Enabled = False
        GroupBox6.Enabled = True
        GroupBox8.Enabled = False
        txtcname.Focus()

    End Sub


    ''' <summary>
    ''' Enables GroupBox8 alone and focuses txtplacesearch, so further typing drives the place
    ''' filter.
    ''' </summary>
    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        GroupBox5.Enabled = False
        GroupBox6.Enabled = False
        GroupBox8.Enabled = True
        txtplacesearch.Focus()

    End Sub

    ''' <summary>
    ''' Enables GroupBox5 alone and focuses txtcom, so further typing drives the company filter.
    ''' </summary>
    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        GroupBox5.Enabled = True
        GroupBox6.Enabled = False
        GroupBox8.Enabled = False
        txtcom.Focus()

    End Sub


    ''' <summary>
    ''' Reloads the grid on every keystroke. loadreportbyname has no catch of its own, so a
    ''' SqlException from its lookup reaches this handler, which closes the form and shows login.
    ''' </summary>
    Private Sub txtcname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcname.TextChanged
        Try
            loadreportbyname()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub

    Private Sub dgviewmachine_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgviewmachine.CellContentClick
        Dim chequestatus As String
        Dim cancelstate As String
        ' The two cheque lookups run before the column test, so they run on a content click in any
        ' cell. Both use the row's bank, branch, account number and cheque number.
        chequestatus = getchequestatussearch(dgviewmachine.CurrentRow.Cells("colBank").Value, dgviewmachine.CurrentRow.Cells("colBranch").Value, dgviewmachine.CurrentRow.Cells("colAccno").Value, dgviewmachine.CurrentRow.Cells("colCno").Value)
        cancelstate = getcancelstate(dgviewmachine.CurrentRow.Cells("colBank").Value, dgviewmachine.CurrentRow.Cells("colBranch").Value, dgviewmachine.CurrentRow.Cells("colAccno").Value, dgviewmachine.CurrentRow.Cells("colCno").Value)
        ' The return is blocked only when both strings equal "False". A lookup that finds no
        ' matching row returns Nothing, which VB compares as an empty string, so that case does
        ' not block.
        If chequestatus = "False" And cancelstate = "False" Then
            MsgBox("Please Pay/Cancel The Cheque associated with this purchase")
            Exit Sub
        End If
        ' Each variable holds the result of one step in the chain. They start at 0, so a skipped
        ' step leaves every later test false and the flow falls through to "Failed to return".
        Dim rst As Integer
        Dim rstamount As Integer
        Dim rstgtotal As Integer
        Dim updatestockset As Integer
        Dim stockaccount As Integer
        Dim rst1 As Integer
        Dim rst2 As Integer
        Dim modifysales As Integer
        Dim rstamount1 As Integer
        Dim rst3 As Integer
        Dim modifyamt As Double

        Try
            con1.Open()
            ' The transaction starts before the handler knows the click was on the button. The
            ' non-button paths simply close con1 without committing.
            trans = con1.BeginTransaction
            If dgviewmachine.Columns(e.ColumnIndex).Name = "bntselect" Then
                ' A row whose first data cell is empty is ignored.
                If dgviewmachine.CurrentRow.Cells(1).Value.ToString = "" Then
                    con1.Close()
                    Exit Sub
                Else
                    Dim selected As MsgBoxResult = MsgBox("Do you want to return this machine", MsgBoxStyle.YesNo, "Dc Return")
                    If selected = MsgBoxResult.Yes Then
                        Dim cmdmasterrst As New SqlClient.SqlCommand("update salesaccounts set status=1 where invoiceno=@invoiceno and status=0", con1, trans)

                        ' Sales account rows are keyed by the invoice number with an "ms" prefix,
                        ' so invoice 105 becomes "ms105". Only rows still at status 0 change, so a
                        ' second return of the same invoice updates nothing, rst stays 0 and the
                        ' chain stops.
                        cmdmasterrst.Parameters.Add("@invoiceno", SqlDbType.VarChar, 100).Value = "ms" & dgviewmachine.CurrentRow.Cells("colInvoiceno").Value
                        rst = cmdmasterrst.ExecuteNonQuery()
                        If rst > 0 Then
                            ' Grid cells 4 to 6 are the key passed to this call and to the later
                            ' dc calls. This step must report exactly 1 to continue, while
                            ' updatestamping below may report any positive count.
                            rstamount = dc.updatedcqueue(dgviewmachine.CurrentRow.Cells(4).Value, dgviewmachine.CurrentRow.Cells(5).Value, dgviewmachine.CurrentRow.Cells(6).Value, con1, trans)
                        End If

                        If rstamount = 1 Then
                            rstgtotal = dc.updatestamping(dgviewmachine.CurrentRow.Cells(4).Value, dgviewmachine.CurrentRow.Cells(5).Value, dgviewmachine.CurrentRow.Cells(6).Value, con1, trans)
                        End If

                        If rstgtotal > 0 Then
                            updatestockset = dc.updatestock(dgviewmachine.CurrentRow.Cells(4).Value, dgviewmachine.CurrentRow.Cells(5).Value, dgviewmachine.CurrentRow.Cells(6).Value, con1, trans)
                        End If
                        If updatestockset = 1 Then
                            ' Val turns the paid-amount cell into a number and gives 0 for text
                            ' that does not start with digits. The amount is posted as a debit
                            ' with the customer code plus "-Dc Return", under the financial year
                            ' shown in txtfyear.
                            rst1 = oe.insertotherexpensesduplicate(dtpreturndate.Text.Trim, Val(dgviewmachine.CurrentRow.Cells("colpaidamt").Value), dgviewmachine.CurrentRow.Cells("colcustc").Value & "-Dc Return", "Debit", 0, txtfyear.Text.Trim, con1, trans)
                        End If
                        If rst1 > 0 Then
                            rst2 = op.Removebalancepayment("ms" & dgviewmachine.CurrentRow.Cells("colInvoiceno").Value, con1, trans)
                            ' When the paid amount equals the grand total, the chain goes on
                            ' whatever Removebalancepayment returned. For example, a total of 5000
                            ' with 5000 paid forces rst2 to 1.
                            If dgviewmachine.CurrentRow.Cells("colpaidamt").Value = dgviewmachine.CurrentRow.Cells("colGtotal").Value Then
                                rst2 = 1
                            End If
                        End If
                        If rst2 = 1 Then
                            ' Unlike the sales-account steps, the master update receives the
                            ' trimmed invoice number without the "ms" prefix.
                            modifysales = dc.updatedcqueuemaster(dgviewmachine.CurrentRow.Cells("colInvoiceno").Value.ToString().Trim(), con1, trans)
                        End If
                        If modifysales = 1 Then
                            rstamount1 = dc.updatedcaccounts(dgviewmachine.CurrentRow.Cells(4).Value, dgviewmachine.CurrentRow.Cells(5).Value, dgviewmachine.CurrentRow.Cells(6).Value, con1, trans)
                        End If
                        If rstamount1 > 0 Then
                            ' The debtor balance is read and then written back through con1 and
                            ' trans, inside the same transaction as the updates above. As at the
                            ' earlier check, a fully paid row forces rst3 to 1.
                            modifyamt = op.getbalancesalesaccounts1(dgviewmachine.CurrentRow.Cells("colcustc").Value.ToString(), "Debtor", con1, trans)
                            rst3 = op.modifysundrydetails(dgviewmachine.CurrentRow.Cells("colcustc").Value.ToString(), modifyamt, "Debtor", con1, trans)
                            If dgviewmachine.CurrentRow.Cells("colpaidamt").Value = dgviewmachine.CurrentRow.Cells("colGtotal").Value Then
                                rst3 = 1
                            End If
                        End If
                        If rst3 = 1 Then
                            ' Posts a reversing sales entry under the invoice number plus
                            ' "-Return" with both amounts negated. A total of 5000 with 2000 paid
                            ' is stored as -5000 and -2000.
                            op.insertsalesaccountforreturn(dgviewmachine.CurrentRow.Cells("colInvoiceno").Value & "-Return", dtpreturndate.Text.Trim, dgviewmachine.CurrentRow.Cells("colcustc").Value, -dgviewmachine.CurrentRow.Cells("colGtotal").Value, "Cash", -dgviewmachine.CurrentRow.Cells("colpaidamt").Value, 0, con1, trans)
                            ' Lowers the cash in hand of the company from com.fetch_company by the
                            ' paid amount. The next line logs a cash transaction with a freshly
                            ' generated id, inside the same transaction.
                            cash.subtractcashinhand(com.fetch_company, dgviewmachine.CurrentRow.Cells("colpaidamt").Value, con1, trans)
                            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpreturndate.Text, 0.0, dgviewmachine.CurrentRow.Cells("colpaidamt").Value, 0, dgviewmachine.CurrentRow.Cells("colcustc").Value & "-Dc Return", txtfyear.Text.Trim, con1, trans)
                            ' Commits only after every step above. Removing the row afterwards
                            ' keeps the returned machine out of the grid until the next reload.
                            trans.Commit()
                            con1.Close()
                            MsgBox("The machine is returned", MsgBoxStyle.Information, "DC Return")
                            dgviewmachine.Rows.Remove(dgviewmachine.CurrentRow)
                        Else
                            ' Commit is not reached on this path. Closing con1 with trans still
                            ' pending makes SqlClient roll back every step already run.
                            MsgBox("Failed to return", MsgBoxStyle.Information, "DC Return")
                            con1.Close()
                        End If
                    Else
                        con1.Close()
                    End If
                End If
            Else
                con1.Close()
            End If
        Catch ex As SqlException
            ' After Commit or Rollback, a transaction's Connection is Nothing. This test therefore
            ' skips a transaction that has already finished, including one left over from an
            ' earlier click.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "DC Return")
        Finally
            ' Close on a connection that is already closed does not raise, so the repeated closes
            ' on the paths above do no harm here.
            con1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' loadreportbyplace catches every exception itself. On an error the grid keeps whatever rows
    ''' were added before the failure, and this catch is not reached.
    ''' </summary>
    Private Sub txtplacesearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtplacesearch.TextChanged
        Try
            loadreportbyplace()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' loadreportbycompany swallows its own exceptions, so this catch is not reached by errors
    ''' raised inside it.
    ''' </summary>
    Private Sub txtcom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcom.TextChanged
        Try
            loadreportbycompany()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' loadreportbymodel swallows its own exceptions, so a failed lookup leaves the grid as filled
    ''' so far.
    ''' </summary>
    Private Sub txtmodel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtmodel.TextChanged
        Try
            loadreportbymodel()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' loadreportbymeslno swallows its own exceptions, so a failed lookup leaves the grid as filled
    ''' so far.
    ''' </summary>
    Private Sub txtslno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtslno.TextChanged
        Try
            loadreportbymeslno()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dcqueue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' loadreport shows its own error message. Only exceptions escaping it close the form
            ' and return to login.
            loadreport()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
        Dim dt As New DataTable
        dt = fc.fetch_fina_year()
        Try
            ' Joins the first row's two columns with "/", so values X and Y show as "X/Y". The
            ' return chain passes this text to the expense and cash entries. An empty table makes
            ' Rows(0) throw IndexOutOfRangeException, which prompts the user and leaves the box
            ' blank.
            txtfyear.Text = dt.Rows(0)(0) & "/" & dt.Rows(0)(1)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the whole queue without a filter. Unlike the filter methods, it reports any exception
    ''' in a message box.
    ''' </summary>
    Sub loadreport()
        Dim i As Integer
        Dim n As Integer
        Try

            Dim dtm As New DataTable

            dgviewmachine.Rows.Clear()
            dtm.Rows.Clear()
            dtm = dc.loaddcqueue(0)

            For i = 0 To dtm.Rows.Count - 1

                ' The placeholder row's index is read before Add. Add inserts the new row just
                ' above that placeholder, so the added row takes index n.
                n = dgviewmachine.NewRowIndex()

                dgviewmachine.Rows.Add()
                ' Data-table columns 0 to 7 go to grid cells 1 to 8 by position, and columns 8 to
                ' 14 go to named columns; cell 0 is not written. The return handler reads cells 4
                ' to 6 by position, so this column order must stay in step with it.
                dgviewmachine.Rows(n).Cells(1).Value = dtm.Rows(i)(0)
                dgviewmachine.Rows(n).Cells(2).Value = dtm.Rows(i)(1)
                dgviewmachine.Rows(n).Cells(3).Value = dtm.Rows(i)(2)
                dgviewmachine.Rows(n).Cells(4).Value = dtm.Rows(i)(3)
                dgviewmachine.Rows(n).Cells(5).Value = dtm.Rows(i)(4)
                dgviewmachine.Rows(n).Cells(6).Value = dtm.Rows(i)(5)
                dgviewmachine.Rows(n).Cells(7).Value = dtm.Rows(i)(6)
                dgviewmachine.Rows(n).Cells(8).Value = dtm.Rows(i)(7)
                dgviewmachine.Rows(n).Cells("colCno").Value = dtm.Rows(i)(8)
                dgviewmachine.Rows(n).Cells("colBank").Value = dtm.Rows(i)(9)
                dgviewmachine.Rows(n).Cells("colBranch").Value = dtm.Rows(i)(10)
                dgviewmachine.Rows(n).Cells("colAccno").Value = dtm.Rows(i)(11)
                dgviewmachine.Rows(n).Cells("colCheckstatus").Value = dtm.Rows(i)(12)
                dgviewmachine.Rows(n).Cells("colInvoiceno").Value = dtm.Rows(i)(13)
                dgviewmachine.Rows(n).Cells("colGtotal").Value = dtm.Rows(i)(14)
            Next
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub loadreportbymeslno()
        Dim i As Integer
        Dim n As Integer
        Try

            Dim dtm As New DataTable

            dgviewmachine.Rows.Clear()
            dtm.Rows.Clear()
            ' Appends "%" to the serial-number text, so "AB" becomes "AB%" and an empty box
            ' becomes "%". The text is not uppercased, unlike the model, company and place
            ' searches.
            dtm = dc.loaddcqueuebymeslno(txtslno.Text.Trim + "%", 0)

            For i = 0 To dtm.Rows.Count - 1

                n = dgviewmachine.NewRowIndex()

                dgviewmachine.Rows.Add()
                dgviewmachine.Rows(n).Cells(1).Value = dtm.Rows(i)(0)
                dgviewmachine.Rows(n).Cells(2).Value = dtm.Rows(i)(1)
                dgviewmachine.Rows(n).Cells(3).Value = dtm.Rows(i)(2)
                dgviewmachine.Rows(n).Cells(4).Value = dtm.Rows(i)(3)
                dgviewmachine.Rows(n).Cells(5).Value = dtm.Rows(i)(4)
                dgviewmachine.Rows(n).Cells(6).Value = dtm.Rows(i)(5)
                dgviewmachine.Rows(n).Cells(7).Value = dtm.Rows(i)(6)
                dgviewmachine.Rows(n).Cells(8).Value = dtm.Rows(i)(7)
                dgviewmachine.Rows(n).Cells("colCno").Value = dtm.Rows(i)(8)
                dgviewmachine.Rows(n).Cells("colBank").Value = dtm.Rows(i)(9)
                dgviewmachine.Rows(n).Cells("colBranch").Value = dtm.Rows(i)(10)
                dgviewmachine.Rows(n).Cells("colAccno").Value = dtm.Rows(i)(11)
                dgviewmachine.Rows(n).Cells("colCheckstatus").Value = dtm.Rows(i)(12)
                dgviewmachine.Rows(n).Cells("colInvoiceno").Value = dtm.Rows(i)(13)
                dgviewmachine.Rows(n).Cells("colGtotal").Value = dtm.Rows(i)(14)
            Next
        Catch exp As Exception

        End Try
    End Sub

    Sub loadreportbymodel()
        Dim i As Integer
        Dim n As Integer
        Try

            Dim dtm As New DataTable
            dtm.Rows.Clear()
            dgviewmachine.Rows.Clear()
            ' The model text is trimmed and uppercased before "%" is added, so "ab " becomes
            ' "AB%".
            dtm = dc.loaddcqueuebymodel(txtmodel.Text.Trim.ToUpper + "%", 0)
            For i = 0 To dtm.Rows.Count - 1
                n = dgviewmachine.NewRowIndex()
                dgviewmachine.Rows.Add()
                dgviewmachine.Rows(n).Cells(1).Value = dtm.Rows(i)(0)
                dgviewmachine.Rows(n).Cells(2).Value = dtm.Rows(i)(1)
                dgviewmachine.Rows(n).Cells(3).Value = dtm.Rows(i)(2)
                dgviewmachine.Rows(n).Cells(4).Value = dtm.Rows(i)(3)
                dgviewmachine.Rows(n).Cells(5).Value = dtm.Rows(i)(4)
                dgviewmachine.Rows(n).Cells(6).Value = dtm.Rows(i)(5)
                dgviewmachine.Rows(n).Cells(7).Value = dtm.Rows(i)(6)
                dgviewmachine.Rows(n).Cells(8).Value = dtm.Rows(i)(7)
                dgviewmachine.Rows(n).Cells("colCno").Value = dtm.Rows(i)(8)
                dgviewmachine.Rows(n).Cells("colBank").Value = dtm.Rows(i)(9)
                dgviewmachine.Rows(n).Cells("colBranch").Value = dtm.Rows(i)(10)
                dgviewmachine.Rows(n).Cells("colAccno").Value = dtm.Rows(i)(11)
                dgviewmachine.Rows(n).Cells("colCheckstatus").Value = dtm.Rows(i)(12)
                dgviewmachine.Rows(n).Cells("colInvoiceno").Value = dtm.Rows(i)(13)
                dgviewmachine.Rows(n).Cells("colGtotal").Value = dtm.Rows(i)(14)
            Next
        Catch exp As Exception
        End Try

    End Sub

    Sub loadreportbycompany()
        Dim i As Integer
        Dim n As Integer
        Try

            Dim dtm As New DataTable
            dtm.Rows.Clear()
            dgviewmachine.Rows.Clear()
            ' The company text is trimmed and uppercased before "%" is added.
            dtm = dc.loaddcqueuebycompany(txtcom.Text.Trim.ToUpper + "%", 0)
            For i = 0 To dtm.Rows.Count - 1

                n = dgviewmachine.NewRowIndex()

                dgviewmachine.Rows.Add()
                dgviewmachine.Rows(n).Cells(1).Value = dtm.Rows(i)(0)
                dgviewmachine.Rows(n).Cells(2).Value = dtm.Rows(i)(1)
                dgviewmachine.Rows(n).Cells(3).Value = dtm.Rows(i)(2)
                dgviewmachine.Rows(n).Cells(4).Value = dtm.Rows(i)(3)
                dgviewmachine.Rows(n).Cells(5).Value = dtm.Rows(i)(4)
                dgviewmachine.Rows(n).Cells(6).Value = dtm.Rows(i)(5)
                dgviewmachine.Rows(n).Cells(7).Value = dtm.Rows(i)(6)
                dgviewmachine.Rows(n).Cells(8).Value = dtm.Rows(i)(7)
                dgviewmachine.Rows(n).Cells("colCno").Value = dtm.Rows(i)(8)
                dgviewmachine.Rows(n).Cells("colBank").Value = dtm.Rows(i)(9)
                dgviewmachine.Rows(n).Cells("colBranch").Value = dtm.Rows(i)(10)
                dgviewmachine.Rows(n).Cells("colAccno").Value = dtm.Rows(i)(11)
                dgviewmachine.Rows(n).Cells("colCheckstatus").Value = dtm.Rows(i)(12)
                dgviewmachine.Rows(n).Cells("colInvoiceno").Value = dtm.Rows(i)(13)
                dgviewmachine.Rows(n).Cells("colGtotal").Value = dtm.Rows(i)(14)
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same copy loop as loadreport but with no Try, so lookup exceptions go to
    ''' txtcname_TextChanged. The name text is trimmed but not uppercased.
    ''' </summary>
    Sub loadreportbyname()
        Dim i As Integer
        Dim n As Integer
        Dim dtm As New DataTable

        dgviewmachine.Rows.Clear()
        dtm.Rows.Clear()
        dtm = dc.loaddcqueuebyname(txtcname.Text.Trim + "%", 0)
        For i = 0 To dtm.Rows.Count - 1

            n = dgviewmachine.NewRowIndex()

            dgviewmachine.Rows.Add()
            dgviewmachine.Rows(n).Cells(1).Value = dtm.Rows(i)(0)
            dgviewmachine.Rows(n).Cells(2).Value = dtm.Rows(i)(1)
            dgviewmachine.Rows(n).Cells(3).Value = dtm.Rows(i)(2)
            dgviewmachine.Rows(n).Cells(4).Value = dtm.Rows(i)(3)
            dgviewmachine.Rows(n).Cells(5).Value = dtm.Rows(i)(4)
            dgviewmachine.Rows(n).Cells(6).Value = dtm.Rows(i)(5)
            dgviewmachine.Rows(n).Cells(7).Value = dtm.Rows(i)(6)
            dgviewmachine.Rows(n).Cells(8).Value = dtm.Rows(i)(7)
            dgviewmachine.Rows(n).Cells("colCno").Value = dtm.Rows(i)(8)
            dgviewmachine.Rows(n).Cells("colBank").Value = dtm.Rows(i)(9)
            dgviewmachine.Rows(n).Cells("colBranch").Value = dtm.Rows(i)(10)
            dgviewmachine.Rows(n).Cells("colAccno").Value = dtm.Rows(i)(11)
            dgviewmachine.Rows(n).Cells("colCheckstatus").Value = dtm.Rows(i)(12)
            dgviewmachine.Rows(n).Cells("colInvoiceno").Value = dtm.Rows(i)(13)
            dgviewmachine.Rows(n).Cells("colGtotal").Value = dtm.Rows(i)(14)
        Next
    End Sub

    Sub loadreportbyplace()
        Dim i As Integer
        Dim n As Integer
        Try

            Dim dtm As New DataTable

            dgviewmachine.Rows.Clear()
            dtm.Rows.Clear()
            ' The place text is trimmed and uppercased before "%" is added.
            dtm = dc.loaddcqueuebyplace(txtplacesearch.Text.Trim.ToUpper + "%", 0)

            For i = 0 To dtm.Rows.Count - 1

                n = dgviewmachine.NewRowIndex()

                dgviewmachine.Rows.Add()
                dgviewmachine.Rows(n).Cells(1).Value = dtm.Rows(i)(0)
                dgviewmachine.Rows(n).Cells(2).Value = dtm.Rows(i)(1)
                dgviewmachine.Rows(n).Cells(3).Value = dtm.Rows(i)(2)
                dgviewmachine.Rows(n).Cells(4).Value = dtm.Rows(i)(3)
                dgviewmachine.Rows(n).Cells(5).Value = dtm.Rows(i)(4)
                dgviewmachine.Rows(n).Cells(6).Value = dtm.Rows(i)(5)
                dgviewmachine.Rows(n).Cells(7).Value = dtm.Rows(i)(6)
                dgviewmachine.Rows(n).Cells(8).Value = dtm.Rows(i)(7)
                dgviewmachine.Rows(n).Cells("colCno").Value = dtm.Rows(i)(8)
                dgviewmachine.Rows(n).Cells("colBank").Value = dtm.Rows(i)(9)
                dgviewmachine.Rows(n).Cells("colBranch").Value = dtm.Rows(i)(10)
                dgviewmachine.Rows(n).Cells("colAccno").Value = dtm.Rows(i)(11)
                dgviewmachine.Rows(n).Cells("colCheckstatus").Value = dtm.Rows(i)(12)
                dgviewmachine.Rows(n).Cells("colInvoiceno").Value = dtm.Rows(i)(13)
                dgviewmachine.Rows(n).Cells("colGtotal").Value = dtm.Rows(i)(14)
            Next
        Catch exp As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Looks up the cheque's status on con.dupcon, opening the connection only if it is closed and
    ''' closing it afterwards. It matches only rows with status 0 and checkstate 1 for the given
    ''' bank, branch, account and cheque number. VB converts the value to a String.
    ''' </summary>
    Public Function getchequestatussearch(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        Dim chequestatus As String
        Dim selectstatements As New SqlCommand("select chequestatus from bank_detailsnew where status=0 and bankname=@bankname and branch=@branch and accno=@accno and chno=@chno and checkstate=1", con.dupcon)
        selectstatements.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        selectstatements.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        selectstatements.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        selectstatements.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        Dim sda As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sda = selectstatements.ExecuteReader()
        ' Reads every matching row, so the last non-null value wins. With no match or only nulls,
        ' the function returns Nothing.
        While sda.Read
            If sda(0) Is DBNull.Value Then

            Else
                chequestatus = sda(0)
            End If
        End While
        sda.Close()
        con.dupcon.Close()
        Return chequestatus
    End Function
    ''' <summary>
    ''' Same lookup as getchequestatussearch but reads cancelstate, with the same filters and the
    ''' same last-non-null rule. It returns Nothing when no row matches.
    ''' </summary>
    Public Function getcancelstate(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        Dim chequestatus As String
        Dim selectstatements As New SqlCommand("select cancelstate from bank_detailsnew where status=0 and bankname=@bankname and branch=@branch and accno=@accno and chno=@chno and checkstate=1", con.dupcon)
        selectstatements.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        selectstatements.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        selectstatements.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        selectstatements.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        Dim sda As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sda = selectstatements.ExecuteReader()
        While sda.Read
            If sda(0) Is DBNull.Value Then

            Else
                chequestatus = sda(0)
            End If
        End While
        sda.Close()
        con.dupcon.Close()
        Return chequestatus
    End Function
End Class
