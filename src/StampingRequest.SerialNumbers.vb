' Decides whether a machine serial number is already recorded, fills in its bill number and
' machine code when a serial is chosen, and switches serial entry between one value and a
' start-to-end range. Most lookups share the connection con.sqlcon. Each lookup opens it only if
' it is closed and closes it right after reading, so no call depends on it staying open. IsStamped
' uses the form's own con1 instead.
Imports System.Data.SqlClient

Partial Public Class StampingRequest
    Inherits System.Windows.Forms.Form

    Dim se As New machinesalesentryclass
    ''' <summary>
    ''' Built from dupconstr rather than the shared connection; in this file only IsStamped opens
    ''' and closes it.
    ''' </summary>
    Dim con1 As New SqlConnection(New connectionclass().dupconstr)

    ''' <summary>
    ''' Passed unchanged as the last argument to Loadmeslnofornonstamping when autocomplete
    ''' suggestions are built.
    ''' </summary>
    Public TrnType As String

    Friend WithEvents txtESlno As System.Windows.Forms.TextBox
    Friend WithEvents txtSSlno As System.Windows.Forms.TextBox
    Friend WithEvents Lblreference As System.Windows.Forms.Label
    Friend WithEvents lblMachineID As System.Windows.Forms.Label

    ''' <summary>
    ''' Returns the string "exist" or "notexist", not a Boolean. It loads every active (status=0)
    ''' row and filters in memory, comparing company, model and serial in upper case. So
    ''' "abc"/"m1"/"x9" matches a stored "ABC"/"M1"/"X9".
    ''' </summary>
    Function checkexiststock(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim dt1 As New DataTable

        Dim result As String = "notexist"

        da = New SqlDataAdapter("select company,model,meslno from stamping_details where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        For i As Integer = 0 To dt.Rows.Count - 1
            ' The loop does not stop at the first match; later rows cannot reset the result to
            ' "notexist".
            If UCase(dt.Rows(i)(0)) = company.ToUpper And UCase(dt.Rows(i)(1)) = model.ToUpper And UCase(dt.Rows(i)(2)) = slno.ToUpper Then
                result = "exist"
            End If
        Next

        ' machine_stock is queried only when stamping_details held no match, so a hit in the first
        ' table skips the second round trip.
        If result = "notexist" Then

            da = New SqlDataAdapter("select company,model,meslno from machine_stock where status=0", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt1)
            con.sqlcon.Close()

            For i As Integer = 0 To dt1.Rows.Count - 1
                If UCase(dt1.Rows(i)(0)) = company.ToUpper And UCase(dt1.Rows(i)(1)) = model.ToUpper And UCase(dt1.Rows(i)(2)) = slno.ToUpper Then
                    result = "exist"
                End If
            Next

        End If
        Return result
    End Function

    ''' <summary>
    ''' Uses the same "exist"/"notexist" strings as checkexiststock, but compares the column values
    ''' as returned without UCase. Matching therefore follows the project's string comparison
    ''' setting rather than forcing upper case. Errors are rethrown to the caller unchanged.
    ''' </summary>
    Function checkexistcustomer(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Try
            Dim da As SqlDataAdapter
            Dim dt As New DataTable

            Dim result As String = "notexist"

            da = New SqlDataAdapter("select company,model,meslno from customer_records where status=0", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            con.sqlcon.Close()

            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i).Item(0) = company And dt.Rows(i).Item(1) = model And dt.Rows(i).Item(2) = slno Then
                    result = "exist"
                End If
            Next

            Return result
        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Bill number lookup falls back in stages. A reference from load_pno is turned into a bill
    ''' number by load_billno. If that yields nothing, or there was no reference, load_RefNo
    ''' supplies the value. The label shows "BillNo : " even when every stage returns an empty
    ''' string.
    ''' </summary>
    Private Sub cbomeSlno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbomeSlno.SelectedIndexChanged
        Dim Ref As String = ""
        Dim Machid As String = ""
        Ref = load_pno(cboCompany.Text.Trim, cboModel.Text.Trim, cbomeSlno.Text.Trim)
        If Ref <> "" Then
            Machid = load_billno(Ref)
        End If
        If Machid = "" Then
            Machid = load_RefNo(cboCompany.Text.Trim, cboModel.Text.Trim, cbomeSlno.Text.Trim)

        End If
        Lblreference.Text = "BillNo : " + Machid
        lblMachineID.Text = ""
        lblMachineID.Text = load_MachineCode(cboCompany.Text.Trim, cboModel.Text.Trim, cbomeSlno.Text.Trim)
    End Sub
    ''' <summary>
    ''' The suggestion list depends on the form's state. While btnSubmit is enabled, an empty search
    ''' id is passed; otherwise the text of cbosearchid is. Company and model are trimmed and
    ''' upper-cased before the call.
    ''' </summary>
    Private Function AutoCompleteFeilds(ByVal feildname As String, ByVal TxtBox As TextBox)
        Dim fill As New DataTable
        Dim meslnolist As New ArrayList
        If btnSubmit.Enabled = True Then
            meslnolist = se.Loadmeslnofornonstamping(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, "", TrnType)
        Else
            meslnolist = se.Loadmeslnofornonstamping(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, cbosearchid.Text.Trim, TrnType)
        End If
        Dim autolist As New AutoCompleteStringCollection()
        autolist.Clear()
        Try
            For i As Integer = 0 To meslnolist.Count - 1
                autolist.Add(meslnolist(i))
            Next
        Catch ex As SqlException
            MsgBox(ex.Message)
        End Try
        ' The custom source is assigned only after the collection is filled. SuggestAppend both
        ' drops down matches and completes the typed text inline.
        TxtBox.AutoCompleteCustomSource = autolist
        TxtBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        TxtBox.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Function
    ''' <summary>
    ''' Shows the serial combo when unchecked and the expanded range panel when checked. Both
    ''' branches clear the combo text and both range boxes, so values typed in one mode never carry
    ''' into the other.
    ''' </summary>
    Private Sub chkIsNumeric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not chkIsNumeric.Checked Then
            ExpCtrl.Visible = False
            cbomeSlno.Visible = True
            cbomeSlno.Text = ""
        Else
            cbomeSlno.Visible = False
            ExpCtrl.Expanded = True
            ExpCtrl.Visible = True
            cbomeSlno.Text = ""
        End If

        txtESlno.Clear()
        txtSSlno.Clear()
    End Sub
    Private Sub txtSSlno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Enter advances from the start serial to the end serial; Escape steps back to the checkbox.
    ''' </summary>
    Private Sub txtSSlno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtESlno.Focus()

        ElseIf e.KeyCode = Keys.Escape Then
            chkIsNumeric.Focus()

        End If
    End Sub

    Private Sub txtSSlno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtESlno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Enter leaves the range for the collect amount and collapses the range panel; Escape returns
    ''' to the start serial.
    ''' </summary>
    Private Sub txtESlno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtCollectAmt.Focus()
            ExpCtrl.Expanded = False
        ElseIf e.KeyCode = Keys.Escape Then
            txtSSlno.Focus()

        End If
    End Sub

    Private Sub txtESlno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtCollectAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCollectAmt.TextChanged

    End Sub

    ''' <summary>
    ''' Pressing Enter on the checkbox shows the input that matches its state and moves focus into
    ''' it. Unlike CheckedChanged, this does not clear any text.
    ''' </summary>
    Private Sub chkIsNumeric_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            If Not chkIsNumeric.Checked Then
                ExpCtrl.Visible = False
                cbomeSlno.Focus()
                cbomeSlno.Visible = True
            Else
                cbomeSlno.Visible = False
                ExpCtrl.Expanded = True
                ExpCtrl.Visible = True
                txtSSlno.Focus()
            End If

        End If
    End Sub


    Private Sub txtclass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtclass.TextChanged

    End Sub

    Private Sub txtFees_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFees.TextChanged

    End Sub
    ''' <summary>
    ''' Builds an inclusive run of Long values, so 5 to 8 gives 5, 6, 7, 8 (four items). When EndNo
    ''' is below StartNo the loop body never runs and the list is empty. The items are numbers, not
    ''' strings.
    ''' </summary>
    Private Function AddSlNos(ByVal StartNo As Long, ByVal EndNo As Long) As ArrayList
        Dim templist As New ArrayList
        templist.Clear()
        For i As Long = StartNo To EndNo
            templist.Add(i)
        Next
        Return templist
    End Function

    ''' <summary>
    ''' Reads panchayath from the default LMO row. If several rows qualify, the last one read wins;
    ''' if none do, the empty initial value is returned.
    ''' </summary>
    Private Function fetch_purchaseno() As String
        Dim Query As String = ""
        Query = "select panchayath from lmo_details where status=0 and defaultlmo=1"
        Dim cmd As New SqlCommand(Query, con.sqlcon)
        Dim dr As SqlDataReader
        Dim accnumber As String = ""
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            accnumber = dr.Item(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return accnumber

    End Function

    ''' <summary>
    ''' True when any stampingrequest row with stampstatus=1 matches make, model and serial, bound
    ''' as parameters rather than concatenated. On any error the message is shown and False is
    ''' returned. Finally closes con1 whether or not the query succeeded.
    ''' </summary>
    Private Function IsStamped(ByVal Company As String, ByVal Model As String, ByVal MeSlNo As String) As Boolean
        Dim Stamped As Boolean = False
        Try


        If con1.State = ConnectionState.Closed Then
            con1.Open()
        End If
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlDataAdapter(" select meslno from stampingrequest where make=@company and model=@model and meslno=@meslno and stampstatus=1 ", con1)
        da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = Company
        da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 500).Value = Model
        da.SelectCommand.Parameters.Add("@MeSlNo", SqlDbType.VarChar, 500).Value = MeSlNo
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Stamped = True
        Else : Stamped = False
        End If

        con1.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If con1 IsNot Nothing Then con1.Close()
        End Try
        Return Stamped
    End Function
    Private Function IsDup(ByVal Company As String, ByVal Model As String, ByVal SlNo As String) As Boolean
        Dim Dup As Boolean

    End Function


End Class
