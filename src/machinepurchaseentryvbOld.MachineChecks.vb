Imports System.Data.SqlClient
Partial Public Class machinepurchaseentryvbOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The machineid counter (DBNull gives 1), as in StampingRequest and servicedetails.
    ''' </summary>
    Private Function GenerateMachineID() As Integer
        ' Only reads the counter; it moves on only when UpdateMachineID runs inside the save's
        ' transaction, so two reads with no save between them give the same number.
        Dim cmd As New SqlCommand("select no from machineid  ", con.dupcon)
        Return IIf(IsDBNull(cmd.ExecuteScalar) = False, cmd.ExecuteScalar, 1)
    End Function
    ''' <summary>
    ''' Moves the counter on inside the save's transaction (con1/trans).
    ''' </summary>
    Private Function UpdateMachineID() As Integer
        ' With no WHERE clause every row of machineid is incremented, and the return is the count
        ' of rows changed; rolling back trans undoes the step.
        Dim cmd As New SqlCommand("update  machineid set no=no+1 ", con1, trans)
        Return cmd.ExecuteNonQuery
    End Function

    Function getoeid(ByVal id As String) As String
        ' Delegates to oe and adds no logic of its own.
        Return oe.getoeid(id)
    End Function

    Function getchequestatussearch(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        ' The duplicate connection is passed to bank.getchequestatus with Nothing as the
        ' transaction, and is closed here once the status string comes back.
        Dim cn As SqlConnection = con.dupcon
        getchequestatussearch = bank.getchequestatus(bankname, branch, accno, chno, cn, Nothing)
        cn.Close()
    End Function

    ''' <summary>
    ''' "exist" when the machine has left stock: sold (soldstatus=1) or returned (status=1).
    ''' </summary>
    Function checksoldstatus(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        ' The two leave-stock flags are ORed, so a row with soldstatus=0 and status=1 still
        ' counts; several matching rows give the same "exist" as one.
        Dim cmd As New SqlCommand("select count(*) from machine_stock where company=@company and model=@model and meslno=@meslno and (soldstatus=1 or status=1)", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim n As Integer = cmd.ExecuteScalar
        ' Only the count is needed, so the con.sqlcon connection is closed before the string
        ' result is chosen.
        cmd.Connection.Close()
        If n > 0 Then Return "exist"
        Return "notexist"
    End Function

    ''' <summary>
    ''' 1 when a live stamping row of the machine is stamped (PurchaseReturn.checkstampstatus).
    ''' </summary>
    Function checkstampstatus(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        ' value starts at 0, so no live row, or only unstamped ones, gives 0.
        Dim value As Integer
        Dim cmd As New SqlClient.SqlCommand("select stampstatus from stamping_details where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
        ' Every live row is read; one stamped row is enough for 1, and later unstamped rows never
        ' reset it.
        While rdr.Read = True
            If rdr(0) = True Then
                value = 1
            End If
        End While
        rdr.Close()
        cmd.Connection.Close()
        Return value
    End Function

    ''' <summary>
    ''' True when any grid machine (cells 2, 3, 4) has a live stock transfer row.
    ''' </summary>
    Function IsTransferExist() As Boolean
        Dim cn As SqlConnection = con.sqlcon
        Try
            ' The loop leaves out the last grid row: with 4 rows r runs 0 to 2, and with an empty
            ' grid (0 To -2) it never runs and False is returned.
            For r As Integer = 0 To dgv.Rows.Count - 2
                ' A fresh command is built per row on the one shared connection; the first row
                ' that matches returns True at once, and the Finally block still closes the
                ' connection on that early return.
                Dim cmd As New SqlCommand("select count(*) from STOCKTRANSFER_DETAILS where make=@make and model=@model and meslno=@meslno and status=0", cn)
                ' Grid cell 2 is matched against the make column, because this table names it make
                ' rather than company.
                cmd.Parameters.Add("@make", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells(2).Value
                cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells(3).Value
                cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells(4).Value
                If cmd.ExecuteScalar > 0 Then Return True
            Next
        Finally
            cn.Close()
        End Try
        Return False
    End Function


    Private Sub txtTIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTIN.KeyDown
        ' Enter moves on to the salesman box and Escape goes back to the place box.
        If e.KeyCode = Keys.Enter Then
            txtSalesman.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtplace.Focus()
        End If
    End Sub

    Function generate_otherexp_Id(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        ' The "Purchase" kind is passed along with the caller's connection and transaction, so the
        ' id is drawn inside the same save.
        Return oe.generate_otherexp_Id("Purchase", con1, trans)
    End Function

    ''' <summary>
    ''' Inclusive range of serial numbers, e.g. 5 to 8 gives 5, 6, 7, 8 (StampingRequest.AddSlNos).
    ''' </summary>
    Private Function AddSlNos(ByVal StartNo As Long, ByVal EndNo As Long) As ArrayList
        Dim templist As New ArrayList
        ' The range is inclusive at both ends; StartNo greater than EndNo gives an empty list, and
        ' each number is stored as a boxed Long.
        For i As Long = StartNo To EndNo
            templist.Add(i)
        Next
        Return templist
    End Function

    ''' <summary>
    ''' "exist" when the machine already has a live stamping row.
    ''' </summary>
    Function checkduplicate(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        ' The result string comes straight from mac.checkduplicateStampRequest.
        Return mac.checkduplicateStampRequest(company, model, slno)
    End Function

    ''' <summary>
    ''' As checkduplicate, but a machine already on purchase PNo is not its own duplicate.
    ''' </summary>
    Function checkduplicateModify(ByVal company As String, ByVal model As String, ByVal slno As String, ByVal PNo As String) As String
        Dim resultstr As String = mac.checkduplicateStampRequest(company, model, slno)
        ' The purchase's own live rows are loaded only when the stamp check found the machine and
        ' PNo is numeric, so a new purchase keeps the plain "exist".
        If resultstr = "exist" And IsNumeric(PNo) Then
            Dim dt1 As New DataTable
            Dim dta1 As New SqlDataAdapter("select company,model,meslno from mechine_purchase_details where status=0 and purchaseno=@pno", con.sqlcon)
            dta1.SelectCommand.Parameters.Add("@pno", SqlDbType.VarChar, 500).Value = PNo
            dta1.Fill(dt1)
            dta1.SelectCommand.Connection.Close()
            For i As Integer = 0 To dt1.Rows.Count - 1
                ' The comparison ignores case, so "hp"/"HP" match; any one matching row turns the
                ' result into "notexist", and with no match "exist" stays.
                If UCase(dt1.Rows(i)(0)) = UCase(company) And UCase(dt1.Rows(i)(1)) = UCase(model) And UCase(dt1.Rows(i)(2)) = UCase(slno) Then
                    resultstr = "notexist"
                End If
            Next
        End If
        Return resultstr
    End Function

    ''' <summary>
    ''' A supply state other than the company's switches the purchase tax to IGST (one box), as
    ''' SPARESPURCHASEENTRY does; the state code follows the state.
    ''' </summary>
    Private Sub cmbstate_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbstate.SelectedIndexChanged
        Try
            ' The company's state and the selected state are compared without regard to case.
            If state.ToUpper <> cmbstate.Text.ToUpper Then
                txtsgstp.Enabled = False
                ' In IGST mode only the CGST percent box stays editable and Label54 relabels it,
                ' so that box carries the IGST rate.
                txtcgstp.Enabled = True
                Label54.Text = "IGST %"
                ' In IGST mode all four tax boxes are zeroed; in same-state mode only the two
                ' amounts are zeroed and the typed percentages stay.
                txtsgstp.Text = 0
                txtcgstp.Text = 0
                txtsgst.Text = 0
                txtcgst.Text = 0
            Else
                txtsgstp.Enabled = True
                txtcgstp.Enabled = True
                txtsgst.Text = 0
                txtcgst.Text = 0
                Label54.Text = "CGST %"
            End If
            ' The code is cleared first, so a state with no row, a null code or a failed lookup
            ' all leave the box empty.
            txtst_code.Text = ""
            ' The first column of the first row returned by fetchdata for the trimmed state name
            ' is taken as the state code.
            Dim st_dt As DataTable = fetchdata(cmbstate.Text.Trim)
            If st_dt.Rows.Count > 0 Then
                If Not IsDBNull(st_dt.Rows(0).Item(0)) Then
                    txtst_code.Text = st_dt.Rows(0).Item(0)
                End If
            End If
        Catch ex As Exception
            txtst_code.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' "Tick IsNumeric to add Sl No in Series": the series panel replaces the single serial.
    ''' </summary>
    Private Sub chkIsNumeric_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkIsNumeric.CheckedChanged
        If chkIsNumeric.Checked = True Then
            ' Serial series entry and the quantity option exclude each other, so ticking this one
            ' unticks chkqty.
            chkqty.Checked = False
            ExpCtrl.Visible = True
            ExpCtrl.Expanded = True
        Else
            ExpCtrl.Visible = False
        End If
    End Sub

    Private Sub chkIsNumeric_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles chkIsNumeric.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter leads to the series start box when the tick is on, and to the single serial
            ' box otherwise.
            If chkIsNumeric.Checked = True Then
                ExpCtrl.Expanded = True
                txtSSlno.Focus()
            Else
                txtSLNo.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            cbomodel.Focus()
        End If
    End Sub

    Private Sub txtSLNo_KeyDown_1(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSLNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPPrice.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            chkIsNumeric.Focus()
        End If
    End Sub

    Private Sub cbobank_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cbobank.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The next combo is enabled before it takes focus, because a disabled control cannot
            ' receive focus.
            cbobranch.Enabled = True
            cbobranch.Focus()
        End If
    End Sub

    Private Sub cbobranch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cbobranch.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboaccno.Enabled = True
            cboaccno.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbobank.Focus()
        End If
    End Sub

    Private Sub cboaccno_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboaccno.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Cheque modes go on to the cheque number, cash-through-bank modes to the amount.
            If rb2.Checked = True Or rb5.Checked = True Then
                txtcno.Enabled = True
                txtcno.Clear()
                txtcno.Focus()
            End If
            ' A separate If rather than an ElseIf, so when none of the four options is checked
            ' Enter enables nothing.
            If rb3.Checked = True Or rb6.Checked = True Then
                txtchamt.Enabled = True
                txtchamt.Clear()
                txtchamt.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            cbobranch.Focus()
        End If
    End Sub

    Private Sub dtpcdate_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dtpcdate.KeyDown
        ' Enter moves on to the payment amount and Escape goes back to the cheque amount.
        If e.KeyCode = Keys.Enter Then
            txtPAmt.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtchamt.Focus()
        End If
    End Sub
End Class
