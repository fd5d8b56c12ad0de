' Sets up a machine purchase entry form. On load it pulls the company record, financial year and
' stored machine identity, fills autocomplete lists and the company dropdown from the data layer,
' and arranges the tax fields for either split CGST/SGST or a single total tax. The small query
' helpers each open their shared connection only if it is closed, read every row, then close it
' again. Because they always close it afterwards, a caller that had the connection open beforehand
' gets it back closed.
Imports System.Data.SqlClient
Partial Public Class machinepurchaseentryvbOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Whenever the form itself gets focus, focus moves on to the date picker so typing starts at
    ''' the purchase date.
    ''' </summary>
    Private Sub machinepurchaseentryvb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        dtppDate.Focus()
    End Sub

    ''' <summary>
    ''' Returns the state of the last row with status 0. On the first null it shows a message,
    ''' closes the reader and connection, and returns Nothing.
    ''' </summary>
    Public Function fetchcompanystate() As String
        Dim cmd As New SqlCommand("select state from companymaster where status=0", con.dupcon)
        Dim dr As SqlDataReader
        Dim str As String
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If dr(0) Is DBNull.Value Then
                MsgBox("Company GST No is not inserted", MsgBoxStyle.Information)
                dr.Close()
                con.dupcon.Close()
                Exit Function
            Else
                str = CType(dr(0), String)
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return str
    End Function

    ''' <summary>
    ''' The company row in dt2 must have at least one row and nine columns, because items 7 and 8
    ''' give the default state and state code.
    ''' </summary>
    Private Sub machinepurchaseentryvb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        state = com.fetchcompanystate
        Dim dt2 As New DataTable
        dt2 = op.selecttype(com.fetch_company)
        lblPNo.Text = mac.fetchpno

        Dim str As String
        ' The value read here is not used later in this handler.
        str = checkdemo1()
        autocompletedistributer()
        autocompleteplace()
        autocompletesalesman()
        autocompleteremarks()
        autocompletebank()
        autocompletecompany()
        btnPurchase.Enabled = True
        rb1.Checked = True
        btnmodify.Enabled = False
        dtppDate.Focus()
        cmbchoice.SelectedIndex = 0
        Dim gststatus As String = com.load_GST_Status()
        txtsgst.Visible = False
        txtcgst.Text = 0
        txtsgst.Text = 0
        Label27.Text = ""
        ' A non-empty GST status shows the separate CGST/SGST percent boxes. An empty one hides
        ' them and shows a single total tax box labelled for it.
        If gststatus <> "" Then
            Label27.Visible = False
            Label31.Text = ""
            txttax.Visible = False
            txtcgstp.Visible = True
            txtsgstp.Visible = True
        Else
            Label27.Visible = False
            Label31.Text = ""
            txtcgst.Visible = False
            txtsgst.Visible = False
            Label18.Text = "Total Tax"
            txttax.Visible = True
            txtcgstp.Visible = False
            txtsgstp.Visible = False
            Label53.Visible = False
            Label54.Text = "P tax %"
        End If
        cmbadv.Text = "None"
        fetchstate()
        ' The handler is run by hand so anything that depends on the selected state is set up
        ' before the company's state is put in.
        cmbstate_SelectedIndexChanged(sender, e)
        cmbstate.Text = dt2.Rows(0).Item(7)
        txtst_code.Text = dt2.Rows(0).Item(8)
        ' Both branches end with the state box holding the company's state and code. The else
        ' branch first clears it and reloads the state list.
        If cmbchoice.Text = "Local" Then
            cmbstate.Enabled = True
            cmbstate.Text = dt2.Rows(0).Item(7)
            txtst_code.Text = dt2.Rows(0).Item(8)
        Else
            cmbstate.Enabled = True
            cmbstate.Text = ""
            fetchstate()
            cmbstate_SelectedIndexChanged(sender, e)
            cmbstate.Text = dt2.Rows(0).Item(7)
            txtst_code.Text = dt2.Rows(0).Item(8)
        End If
        Dim dt As New DataTable
        dt = fc.fetch_fina_year
        ' If the financial year table has no rows, Rows(0) throws IndexOutOfRangeException. The
        ' user is then prompted and txtfyear stays empty.
        Try
            txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
        Dim dt1 As New DataTable
        companyname1 = com.fetch_company
        macid = macclass.getMacAddress
        dt1 = op.fetch_mac_uid(com.fetch_dbname)
        ' A stored row replaces the hardware lookup above, so macid and uid come from the database
        ' whenever one exists.
        If dt1.Rows.Count > 0 Then
            macid = dt1.Rows(0).Item(0)
            uid = dt1.Rows(0).Item(1)
        End If
        Me.ExpCtrl.Visible = False
        ''''''User rights
        User.SetUserRights(My.Forms.master1.lblUser.Text.Trim)
    End Sub


    ''' <summary>
    ''' Returns each distinct state stored on active machine purchase rows, as raw values from the
    ''' reader.
    ''' </summary>
    Public Function loadstate() As ArrayList
        Dim list As New ArrayList
        Dim cmd As New SqlCommand("select distinct(state) from MECHINE_PURCHASE_DETAILS where status=0 ", con.sqlcon)
        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            list.Add(dr(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return list
    End Function

    ''' <summary>
    ''' Returns the code from the last row of demotable, or Nothing when the table is empty.
    ''' </summary>
    Public Function checkdemo1() As String
        Dim str As String

        Dim cmd As New SqlCommand("select code from demotable", con.sqlcon)
        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            str = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Counts are added before the check. For example, 20 machine and 10 spare purchases give 30,
    ''' which reaches the limit and calls changedstatuslogin.
    ''' </summary>
    Sub checkdemo()
        Dim mc As Integer = mac.getcountpurchasemastermachine
        Dim ms As Integer = mac.getcountpurchasemasterspares
        MsgBox(mc + ms)
        If mc + ms >= 30 Then
            Dim status As Integer = mac.changedstatuslogin()

        End If
    End Sub
    ''' <summary>
    ''' Works like checkdemo but uses stock counts. For example, 25 plus 5 equals 30, which also
    ''' triggers the call.
    ''' </summary>
    Sub checkstock()
        Dim mc As Integer = mac.getcountstockmachine
        Dim ms As Integer = mac.getcountstockspares
        MsgBox(mc + ms)
        If mc + ms >= 30 Then
            Dim status As Integer = mac.changedstatuslogin()
        End If
    End Sub
    Sub autocompletebank()
        Dim str As New AutoCompleteStringCollection
        str = mac.autocompletebankname
        txtbank.AutoCompleteCustomSource = str
        txtbank.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtbank.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    ''' <summary>
    ''' Unlike the other text boxes, the distributor box only suggests matches and does not append
    ''' the rest of the text.
    ''' </summary>
    Sub autocompletedistributer()
        Dim str As New AutoCompleteStringCollection
        str = mac.AutocompleteDistributer(0)
        Me.txtDistributer.AutoCompleteCustomSource = str
        Me.txtDistributer.AutoCompleteMode = AutoCompleteMode.Suggest
        Me.txtDistributer.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Sub autocompleteplace()
        Dim plc As New AutoCompleteStringCollection
        plc = mac.AutoCompleteplace
        Me.txtplace.AutoCompleteCustomSource = plc
        Me.txtplace.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtplace.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Sub autocompleteremarks()
        Dim rem1 As New AutoCompleteStringCollection
        rem1 = mac.AutoCompleteRemarks
        txtRemarks.AutoCompleteCustomSource = rem1
        txtRemarks.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtRemarks.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Sub autocompletesalesman()
        Dim sales As New AutoCompleteStringCollection
        sales = mac.AutoCompleteSalesman
        txtSalesman.AutoCompleteCustomSource = sales
        txtSalesman.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtSalesman.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub

    ''' <summary>
    ''' The item list is cleared before filling so repeated calls do not add duplicates.
    ''' </summary>
    Public Sub autocompletecompany()

        Dim cmp As New ArrayList
        Me.cbocompany.Items.Clear()
        cmp = mac.Autocompletecompany

        For i = 0 To cmp.Count - 1

            cbocompany.Items.Add(cmp.Item(i))

        Next
        ' On an empty list, setting SelectedIndex to 0 throws. The exception is swallowed, leaving
        ' the dropdown with no selection.
        Try

            cbocompany.SelectedIndex = 0
        Catch ex As Exception

        End Try


    End Sub

End Class
