' Shows the history of one machine serial number: customer details, stamping, sales, AMC contract,
' service and open AMC visit records. A search by serial fills the customer, company and model
' boxes, then capacity and sensitivity, then every grid. Picking a serial in cbomeslno fetches
' company and model again and reloads the grids. Each grid loader reads the current text of
' txtcompany, txtmodel and cbomeslno (and txtName for visits), so those boxes must be filled
' before any loader runs. On a caught exception the form closes and the login form is shown.
Imports System.Data.SqlClient
Public Class customerhistory
    Dim ch As New customerhistoryclass
    Dim con As New connectionclass
    Public name1 As String
    Public place As String
    ''' <summary>
    ''' address, tin and cst are set from the customer lookup in btnsearch_Click and are public, so
    ''' other forms can read them.
    ''' </summary>
    Public address As String
    Public tin As String
    Public cst As String
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub customerhistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Any exception while filling the serial list closes this form and returns to login.
            loadmeslno()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try

    End Sub

    ''' <summary>
    ''' The list is filtered by whatever txtName and txtplace hold when this runs; at Load that is
    ''' only what a caller set beforehand. A failure while loading the list is passed on to the
    ''' caller, so the Load handler's catch sees it.
    ''' </summary>
    Sub loadmeslno()
        Try
            Dim array As New ArrayList
            cbomeslno.Items.Clear()
            ' The ArrayList created above is replaced by the one returned here.
            array = ch.loadmeslno(txtName.Text.Trim(), txtplace.Text.Trim())
            Dim i As Integer
            For i = 0 To array.Count - 1 Step 1
                cbomeslno.Items.Add(array(i))
            Next
            Try
                ' Selecting the first item raises SelectedIndexChanged, which loads all details.
                ' On an empty list this throws, and the empty catch swallows it, so nothing more
                ' is loaded.
                cbomeslno.SelectedIndex = 0
            Catch ex As Exception

            End Try
        Catch ex As Exception
            ' Rethrown so the caller decides what to do, keeping the original stack trace.
            Throw
        End Try
    End Sub

    Private Sub cbomeslno_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbomeslno.SelectedIndexChanged
        Try
            Dim array As New ArrayList
            ' Item 0 is the company and item 1 is the model. A shorter result throws and reaches
            ' the outer catch, which closes the form.
            array = ch.fetchcompanyandmodel(cbomeslno.Text.Trim())
            txtcompany.Text = (array(0))
            txtmodel.Text = (array(1))
            'select capacity and sensitivity
            Try
                ' If the capacity lookup fails in any way, both boxes show 0 and the grids still
                ' load.
                Dim Crs As New ArrayList
                Crs = ch.fetchcapacityandsensitivity(array(0), array(1))
                txtcapacity.Text = (Crs(0))
                txtsensitivity.Text = (Crs(1))

            Catch ex As Exception
                txtcapacity.Text = 0
                txtsensitivity.Text = 0
            End Try


            ' These run after txtcompany and txtmodel are set, because every loader filters on
            ' them.
            loaddgvstamping()
            loaddgvsales()
            loaddgvamcdetails()
            loaddgvservicedetails()
            loadgridAmcvisiting()


        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try


    End Sub

    Sub loaddgvstamping()
        Dim dt As New DataTable
        dt.Rows.Clear()
        dgvstamping.Rows.Clear()
        ' Company, model and serial are trimmed and upper-cased before the lookup. Columns 0 to 4
        ' are copied by position, so the grid needs at least five columns in the same order.
        dt = ch.fetchstampdetails((txtcompany.Text.Trim().ToUpper), (txtmodel.Text.Trim().ToUpper), (cbomeslno.Text.Trim().ToUpper()))
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            dgvstamping.Rows.Add()
            ' The index of the row just added.
            Dim a As Integer = dgvstamping.Rows.Count - 1
            dgvstamping.Rows(a).Cells(0).Value = (dt.Rows(i)(0))
            dgvstamping.Rows(a).Cells(1).Value = (dt.Rows(i)(1))
            dgvstamping.Rows(a).Cells(2).Value = (dt.Rows(i)(2))
            dgvstamping.Rows(a).Cells(3).Value = (dt.Rows(i)(3))
            dgvstamping.Rows(a).Cells(4).Value = (dt.Rows(i)(4))
        Next
    End Sub

    Sub loaddgvsales()
        Dim dt As New DataTable
        dgvsales.Rows.Clear()
        dt.Rows.Clear()
        dt = ch.fetchsalesdetails((txtcompany.Text.Trim().ToUpper), (txtmodel.Text.Trim().ToUpper), (cbomeslno.Text.Trim().ToUpper()))
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            dgvsales.Rows.Add()
            Dim a As Integer = dgvsales.Rows.Count - 1
            dgvsales.Rows(a).Cells(0).Value = (dt.Rows(i)(0))
            dgvsales.Rows(a).Cells(1).Value = (dt.Rows(i)(1))
        Next
    End Sub

    Sub loaddgvamcdetails()
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        dgvamc.Rows.Clear()
        dt.Rows.Clear()
        dt = ch.fetchamcdetailsnew((txtcompany.Text.Trim().ToUpper), (txtmodel.Text.Trim().ToUpper), (cbomeslno.Text.Trim().ToUpper()))
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1

            dgvamc.Rows.Add()
            Dim a As Integer = dgvamc.Rows.Count - 1
            ' Columns are addressed by name: result column 0 goes to colAmcdateTo and column 1 to
            ' colamcdate.
            dgvamc.Rows(a).Cells("colAmcdateTo").Value = (dt.Rows(i)(0))
            dgvamc.Rows(a).Cells("colamcdate").Value = (dt.Rows(i)(1))
            dgvamc.Rows(a).Cells("colwithspare").Value = (dt.Rows(i)(2))

        Next
    End Sub


    Sub loaddgvservicedetails()
        Dim dt As New DataTable
        dt.Rows.Clear()
        dgvservicedetails.Rows.Clear()
        Dim dt1 As New DataTable
        ' The result goes into dt1; dt is only cleared. Columns 0 to 4 are copied by position.
        dt1 = ch.fetchservicedetails((txtcompany.Text.Trim().ToUpper), (txtmodel.Text.Trim().ToUpper), (cbomeslno.Text.Trim().ToUpper()))
        Dim i As Integer
        For i = 0 To dt1.Rows.Count - 1
            dgvservicedetails.Rows.Add()
            Dim a As Integer = dgvservicedetails.Rows.Count - 1
            dgvservicedetails.Rows(a).Cells(0).Value = (dt1.Rows(i)(0))
            dgvservicedetails.Rows(a).Cells(1).Value = (dt1.Rows(i)(1))
            dgvservicedetails.Rows(a).Cells(2).Value = (dt1.Rows(i)(2))
            dgvservicedetails.Rows(a).Cells(3).Value = (dt1.Rows(i)(3))
            dgvservicedetails.Rows(a).Cells(4).Value = (dt1.Rows(i)(4))

        Next
    End Sub

    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub btnmodify_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        Try
            ' With txtName blank, which is the case until a search has filled it, the click does
            ' nothing.
            If txtName.Text = "" Then

            Else
                ' The customer's fields are copied into the CustomerAddress form before it is
                ' shown as an MDI child of master1.
                CustomerAddress.txtName.Text = (txtName.Text.Trim().ToUpper)
                CustomerAddress.txtcompany.Text = (txtcompany.Text.Trim())
                CustomerAddress.txtmodel.Text = (txtmodel.Text.Trim())
                CustomerAddress.txtmeslno.Text = (cbomeslno.Text.Trim())
                CustomerAddress.MdiParent = master1
                CustomerAddress.Show()
                CustomerAddress.Location = New Point(0, 0)
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtmeslno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmeslno.KeyDown

        ' Enter moves focus to the search button, so the next key press can trigger the search.
        If e.KeyCode = Keys.Enter Then
            btnsearch.Focus()
        End If


    End Sub

    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        Dim array, array1, array2 As ArrayList

        If txtmeslno.Text = "" Then
            MsgBox("Please select a machine Slno")
            txtmeslno.Focus()
        Else

            Try

                cbomeslno.Text = (txtmeslno.Text)
                array2 = ch.fetchcustomerdetails(txtmeslno.Text.Trim())
                ' An empty result means no customer owns this serial. The method exits before any
                ' company lookup, so the grids keep their previous contents.
                If array2.Count = 0 Then
                    MsgBox("Customer with this Mechine Slno Does not Exist ", MsgBoxStyle.Information, "Not Exist")
                    Exit Sub
                Else
                    txtName.Text = (array2(0))
                    txtplace.Text = (array2(1))
                    txtphone.Text = (array2(2))
                    address = (array2(3))
                    tin = (array2(4))
                    cst = (array2(5))
                    ' Shows "-" when the customer ID is a database null.
                    txtCustID.Text = IIf(IsDBNull(array2(6)), "-", array2(6))
                End If

                array = ch.fetchcompanyandmodel(txtmeslno.Text.Trim())
                txtcompany.Text = (array(0))
                txtmodel.Text = (array(1))
                array1 = ch.fetchcapacityandsensitivity(array(0), array(1))
                ' If no capacity or sensitivity is on record for this company and model,
                ' machinemaster opens with both names upper-cased so the details can be entered.
                ' This form then closes.
                If array1.Count = 0 Then
                    MsgBox("Please Enter Machine Details")
                    machinemaster.Show()
                    machinemaster.txtcompany.Text = (txtcompany.Text.Trim().ToUpper)
                    machinemaster.txtmodel.Text = (txtmodel.Text.Trim().ToUpper)
                    Me.Close()
                    Exit Sub

                Else
                    txtcapacity.Text = (array1(0))
                    txtsensitivity.Text = (array1(1))


                    loaddgvstamping()
                    loaddgvsales()
                    loaddgvamcdetails()
                    loaddgvservicedetails()
                    loadgridAmcvisiting()

                End If

            Catch ex As SqlException
                Me.Close()
                login.Show()
            End Try
        End If


    End Sub

    Sub loadgridAmcvisiting()
        Dim dt As New DataTable
        ' Selects only visits with status 0 that match all four keys exactly. Each key is trimmed
        ' and upper-cased before it is bound.
        Dim adp As New SqlDataAdapter("SELECT   custname, machine, model, meslno, visitingdate, purpose ,vid,engineer FROM amcvisitingentry WHERE  (status = 0) AND (custname = @custname) AND (machine = @machine) AND (model = @model) AND (meslno = @meslno)", con.sqlcon)
        adp.SelectCommand.Parameters.Add("@custname", SqlDbType.VarChar, 500).Value = (txtName.Text.Trim.ToUpper)
        adp.SelectCommand.Parameters.Add("@machine", SqlDbType.VarChar, 500).Value = (txtcompany.Text.Trim.ToUpper)
        adp.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = (txtmodel.Text.Trim.ToUpper)
        adp.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = (cbomeslno.Text.Trim.ToUpper)
        ' The shared connection is opened only if it is closed, and it is closed right after the
        ' fill.
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        adp.Fill(dt)
        con.sqlcon.Close()
        dgv.Rows.Clear()
        Dim i As Integer
        ' Rows are addressed by i. This matches the row just added because the grid was cleared
        ' first.
        For i = 0 To dt.Rows.Count - 1
            dgv.Rows.Add()
            dgv.Rows(i).Cells("colCustomer").Value = dt.Rows(i)(0)
            dgv.Rows(i).Cells("colCompany").Value = dt.Rows(i)(1)
            dgv.Rows(i).Cells("colModel1").Value = dt.Rows(i)(2)
            dgv.Rows(i).Cells("colmeslno").Value = dt.Rows(i)(3)
            dgv.Rows(i).Cells("colDate").Value = dt.Rows(i)(4)
            dgv.Rows(i).Cells("ColPurpose").Value = dt.Rows(i)(5)
            dgv.Rows(i).Cells("colId").Value = dt.Rows(i)(6)
            ' A null engineer is shown as an empty string.
            dgv.Rows(i).Cells("colENg").Value = IIf(Not IsDBNull(dt.Rows(i)(7)), dt.Rows(i)(7), "")
        Next

    End Sub
End Class
