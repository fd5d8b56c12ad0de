' Partial form code that sets up the machine sales entry screen and gives it its database helpers.
' The Load handler resets totals and tax fields, picks the GST or single-tax layout, fills the
' combo boxes and auto-complete lists, reads the company's default state and stamping form, the
' financial year and the machine id, and ends by reloading the state list and applying the chosen
' state. The state and company/model lists are filled by clearing the control, adding each
' returned value and selecting the first item. Update and demo-limit helpers run queries on the
' connections exposed by con.
Imports System.Data.SqlClient
Imports System.Windows.Forms.MessageBox
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form

    Private Sub machinesalesentry_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        cboSaleType.Focus()
    End Sub
    ''' <summary>
    ''' Returns one less than the grid's row count, so 4 rows give 3 and an empty grid gives -1.
    ''' </summary>
    Public Function getMachineNos() As Integer
        Dim count As Integer = 0
        count = dgv.RowCount - 1
        Return count
    End Function
    ''' <summary>
    ''' Runs on the caller's connection and transaction, so committing or rolling back is left to
    ''' the caller. Only invoice rows still at status 0 are changed. The return value is the number
    ''' of rows affected, which is 0 when no such invoice exists.
    ''' </summary>
    Public Function updateSales_byCount(ByVal InvoiceNo As String, ByVal count As Integer, ByVal s_choice As String, ByVal state As String, ByVal NameInPrint As String, ByVal AddressInPrint As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim ret As Integer = 0
        Dim cmd111 As New SqlClient.SqlCommand("update machine_sale_master Set count=@count,s_choice=@s_choice,state=@state,NameInPrint=@NameInPrint,AddressInPrint=@AddressInPrint where status=0 and invoiceno=@PURCHASENO", con1, trans)
        ' The parameter named @PURCHASENO carries the invoice number that the WHERE clause
        ' matches.
        cmd111.Parameters.Add("@PURCHASENO", SqlDbType.VarChar, 108).Value = InvoiceNo
        cmd111.Parameters.Add("@count", SqlDbType.BigInt, 8).Value = count
        cmd111.Parameters.Add("@s_choice", SqlDbType.VarChar, 150).Value = s_choice
        cmd111.Parameters.Add("@state", SqlDbType.VarChar, 208).Value = state
        cmd111.Parameters.Add("@NameInPrint", SqlDbType.VarChar, 500).Value = NameInPrint
        cmd111.Parameters.Add("@AddressInPrint", SqlDbType.VarChar, 500).Value = AddressInPrint
        ret = cmd111.ExecuteNonQuery()

        Return ret
    End Function

    ''' <summary>
    ''' When several rows match, the last non-null value read wins. If a null is met, a message is
    ''' shown and the function exits early, returning Nothing.
    ''' </summary>
    Public Function fetchcompanystate() As String
        Dim stateGST_No As String
        Dim cmd As New SqlClient.SqlCommand("select state from companymaster where status=0", con.dupcon)
        Dim dtr As SqlClient.SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        Do While dtr.Read
            If dtr(0) Is System.DBNull.Value Then
                MsgBox("Company GST No is not inserted", MsgBoxStyle.Information)
                dtr.Close()
                Exit Function
            Else
                stateGST_No = dtr(0)
            End If
        Loop
        dtr.Close()
        con.dupcon.Close()
        Return stateGST_No
    End Function

    Private Sub machinesalesentry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        User.SetUserRights(master1.lblUser.Text.Trim)

        ' The company state is read first, before any controls are filled.
        state = fetchcompanystate()
        ' Integer literals are converted to the text "0" by implicit conversion.
        txtcgst.Text = 0
        txtsgst.Text = 0
        txttcs.Text = 0
        txttax.Text = 0
        cmbadv.Text = "None"
        ' The handler is called directly, so controls that depend on the advance choice follow the
        ' "None" value just set.
        cmbadv_SelectedIndexChanged(sender, e)
        Dim GST_Status As String = com.load_GST_Status()
        ' A non-empty GST status shows separate CGST and SGST fields. An empty status hides them
        ' and relabels the single tax box "Tax %".
        If GST_Status <> "" Then
            Label59.Visible = True
            txtcgst.Visible = True
            txtsgst.Visible = True
            txttax.Visible = False

        Else
            Label59.Visible = False
            Label28.Text = "Tax %"
            txtcgst.Visible = False
            txtsgst.Visible = False
            txttax.Visible = True
            txtcgstt.Visible = False
            txtsgstt.Visible = False
            Label60.Visible = False
        End If

        Dim dt As New DataTable
        ' In the first row of this table, column 1 holds the state used for local sales and column
        ' 4 decides the stamping form. An empty table makes both later reads throw.
        dt = op.selecttype(com.fetch_company)
        GroupBox2.Enabled = True
        cboSaleType.SelectedIndex = 0
        Loadexecutive()
        rbopt2.Checked = True
        txttin.Text = 0
        txtcst.Text = 0
        rb1.Checked = True
        autocompletename()
        autocompleteplace()
        autocompletebank()
        autocompletepanchayath()
        Label35.Visible = True
        txtCess.Visible = True

        txtdiscount.Text = 0
        cbowaranty.SelectedIndex = 0
        cbomode.SelectedIndex = 0
        txtpayday.SelectedIndex = 0
        btnmodify.Enabled = False
        btnprint.Enabled = False
        Label30_Click(sender, e)
        lblno.Visible = False

        cboexchange.SelectedIndex = 0
        cmbchoice.Focus()
        lblid.Text = op.gen_id_SA
        cmbchoice.SelectedIndex = 0
        ' Index 0 is selected just above, so this branch depends on the order of the combo's
        ' items.
        If cmbchoice.Text = "Local" Then
            cmbstate.Text = dt.Rows(0).Item(1)
        Else
            cmbstate.Text = ""
            Dim stat As New ArrayList
            Dim k As Integer
            stat = loadstate()
            cmbstate.Items.Clear()
            For k = 0 To stat.Count - 1
                cmbstate.Items.Add(stat(k))
            Next
        End If
        If dt.Rows(0).Item(4) = "Form8" Then
            rbopt1.Checked = True
        Else
            rbopt2.Checked = True
        End If
        Dim fin As New DataTable
        ' The text is built as "start/end" from columns 0 and 1. A table with no rows raises
        ' IndexOutOfRangeException, which becomes a prompt to set the year.
        fin = fc.fetch_fina_year
        Try
            txtfyear.Text = fin.Rows(0).Item(0) & "/" & fin.Rows(0).Item(1)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
        Dim dt1 As New DataTable
        companyname = com.fetch_company
        ' The id read from this machine is replaced by the stored id whenever fetch_mac_uid
        ' returns a row, and uid is only set in that case.
        macid = macclass.getMacAddress
        dt1 = op.fetch_mac_uid(com.fetch_dbname)
        If dt1.Rows.Count > 0 Then
            macid = dt1.Rows(0).Item(0)
            uid = dt1.Rows(0).Item(1)
        End If
        If UCase(PreprintName()) = "WELNORIO INDIA" Then
            lblForward.Visible = True
            txtForward.Visible = True
            lblRounded.Visible = True
            txtRounding.Visible = True
            lblOther.Visible = True
            txtOtStamping.Visible = True
        End If
        ' One boolean from update_model makes all six model-detail columns either editable or
        ' read-only together.
        Dim aa As Boolean = update_model()

        dgv.Columns("colCapacity").ReadOnly = aa
        dgv.Columns("colmax").ReadOnly = aa
        dgv.Columns("colmin").ReadOnly = aa
        dgv.Columns("Colsensi").ReadOnly = aa
        dgv.Columns("colClass").ReadOnly = aa
        dgv.Columns("colGuaranty").ReadOnly = aa
        ' fetchstate clears and reloads the state list set above and ends with KERALA as the
        ' text; a local sale then takes the company's state again, now that the list holds it
        ' (set above, the list was still empty). The handler is then called directly so
        ' dependent fields follow that state.
        fetchstate()
        If cmbchoice.Text = "Local" Then cmbstate.Text = dt.Rows(0).Item(1)
        cmbstate_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' The state list comes only from StateMaster. Nothing is added when the first returned value
    ''' is null, yet the text is still set afterwards.
    ''' </summary>
    Function fetchstate()
        Dim dt As New DataTable
        dt = fetch_stateall()
        cmbstate.Items.Clear()
        If dt.Rows.Count > 0 Then

            If IsDBNull(dt.Rows(0).Item(0)) = False Then
                Dim i As Integer
                For i = 0 To dt.Rows.Count - 1
                    cmbstate.Items.Add(dt.Rows(i).Item(0))
                Next
            End If

        End If
        cmbstate.Text = "KERALA"
    End Function
    ''' <summary>
    ''' A SqlException is swallowed, so callers receive an empty or partly filled table instead of
    ''' an error.
    ''' </summary>
    Function fetch_stateall() As DataTable
        Dim dt As New DataTable
        Try

            Dim da As New SqlDataAdapter("select distinct(state) from  StateMaster where status=0", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            con.sqlcon.Close()
        Catch ex As SqlException

        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Returns the code from the last row of Demotable, or Nothing when the table has no rows.
    ''' </summary>
    Function checkdemo1() As String
        Dim code As String
        Dim cmd As New SqlCommand("select code from Demotable", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dtr As SqlDataReader
        dtr = cmd.ExecuteReader
        Do While dtr.Read
            code = dtr(0)
        Loop
        dtr.Close()
        con.sqlcon.Close()
        Return code
    End Function
    ''' <summary>
    ''' Mirrors checkdemo1 for the status column: the last row wins and no rows return Nothing.
    ''' </summary>
    Function checkdemo2() As String
        Dim status As String
        Dim cmd As New SqlCommand("select status from Demotable", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dtr As SqlDataReader
        dtr = cmd.ExecuteReader
        Do While dtr.Read
            status = dtr(0)
        Loop
        dtr.Close()
        con.sqlcon.Close()
        Return status
    End Function

    ''' <summary>
    ''' Adds machine sales and spare sales and compares the sum with maxlimit. For example, 30 and
    ''' 20 against a limit of 50 reach the limit. In that case changedstatuslogin is called unless
    ''' both Demotable values match the fixed values below.
    ''' </summary>
    Sub checkdemo(ByVal maxlimit As Integer)
        Dim countmachine As Integer
        countmachine = se.getcountsalesmastermachine()

        Dim countspares As Integer
        countspares = se.getcountsalesmasterspares()
        Dim abc As Integer
        If countmachine + countspares >= maxlimit Then
            Dim fetch_max As String
            fetch_max = checkdemo1()
            Dim maxlimitstatus As String
            maxlimitstatus = checkdemo2()
            If fetch_max = "zenlavio" And maxlimitstatus = "True" Then

            Else
                abc = se.changedstatuslogin()

            End If
        End If
    End Sub
    Sub autocompletebank()
        Dim coll As New AutoCompleteStringCollection()
        ' The collection created on the line above is replaced by the one returned from se.
        coll = se.autocompletebankname
        cbobank.AutoCompleteCustomSource = coll
        cbobank.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Sub autocompletename()
        Dim coll As New AutoCompleteStringCollection()
        coll = se.autocompletename(0)
        txtName.AutoCompleteCustomSource = coll
        txtName.AutoCompleteMode = AutoCompleteMode.Suggest
        txtName.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Sub autocompleteplace()

        Dim coll As New AutoCompleteStringCollection()
        coll = se.AutoCompleteplace()
        txtplace.AutoCompleteCustomSource = coll
        txtplace.AutoCompleteMode = AutoCompleteMode.Suggest
        txtplace.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    ''' <summary>
    ''' Panchayath suggestions use SuggestAppend, which also completes the typed text inline, unlike
    ''' the name and place boxes.
    ''' </summary>
    Sub autocompletepanchayath()

        Dim coll As New AutoCompleteStringCollection()
        coll = se.autocompletepanchayath()
        txtpanchayath.AutoCompleteCustomSource = coll
        txtpanchayath.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtpanchayath.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    ''' <summary>
    ''' Selecting index 0 on an empty list throws, and the empty Catch then leaves the combo with no
    ''' selection.
    ''' </summary>
    Public Sub LoadCompanyforstamping()
        Dim list As New ArrayList
        cboCompany.Items.Clear()
        list = se.LoadCompanyforstamping
        Dim i As Integer
        For i = 0 To list.Count - 1
            cboCompany.Items.Add(list(i))
        Next
        Try
            cboCompany.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same as LoadCompanyforstamping, but the list is limited by the trimmed, upper-cased invoice
    ''' number.
    ''' </summary>
    Public Sub LoadCompanyforstampingmodify()
        Dim list As New ArrayList
        cboCompany.Items.Clear()
        list = se.LoadCompanyforstampingmodify(txtInvoiceNo.Text.Trim.ToUpper)
        Dim i As Integer
        For i = 0 To list.Count - 1
            cboCompany.Items.Add(list(i))
        Next
        Try
            cboCompany.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads cboCompany's current text, so a company must be chosen before the models are loaded.
    ''' </summary>
    Public Sub Loadmodelforstamping()
        Dim list As New ArrayList
        cboModel.Items.Clear()
        list = se.Loadmodelforstamping(cboCompany.Text.Trim.ToUpper)
        Dim i As Integer
        For i = 0 To list.Count - 1
            cboModel.Items.Add(list(i))
        Next
        Try
            cboModel.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Filters by both the selected company and the invoice number, so that when editing only the
    ''' models tied to that invoice are offered.
    ''' </summary>
    Public Sub Loadmodelforstampingmodify()
        Dim list As New ArrayList
        cboModel.Items.Clear()
        list = se.Loadmodelforstampingmodify(cboCompany.Text.Trim.ToUpper, txtInvoiceNo.Text.Trim.ToUpper)
        Dim i As Integer
        For i = 0 To list.Count - 1
            cboModel.Items.Add(list(i))
        Next
        Try
            cboModel.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
End Class
