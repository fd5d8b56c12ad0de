' Registers service complaints from a Windows form. The user either types in a new customer or
' picks an existing one from a search grid, adds machine and complaint details, and saves the
' complaint through the complaint data class, first writing an online copy when one is configured.
' Customer searches fill the grid dgv from DataTables, and the grid's select button copies a row
' back into the entry boxes that Btnregister_Click reads. Most database work shares the
' connections held by con: sqlcon or dupcon is opened only when closed and closed again after each
' command, so one method must finish with a connection before the next one reuses it. After a
' successful save, the matching AMC record is marked as visited, printing is offered, and the load
' routine reruns and clears the form for the next entry.
Imports System.Data.SqlClient

Public Class complaintregister

    ''' <summary>
    ''' Provides the customer fetches and the complaint inserts and deletes used below: fetchbyname,
    ''' getallCustomers, insertcomplaintrecords and the online versions.
    ''' </summary>
    Dim com As New complaintregisterclass
    ''' <summary>
    ''' Supplies the suggestion lists for the company, name, place, complaint and model boxes.
    ''' </summary>
    Dim amc As New amcentryclass
    Dim cs As New customersearchingclass
    ''' <summary>
    ''' Holds the shared connections used in this form. sqlcon serves most commands, dupcon serves
    ''' lookups and print checks, and sqlonlinecon serves the newcomplaint table. getconnstr is
    ''' tested to decide whether the online copy is written.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Loaded at the end of the Load handler from the logged-in user's name. Btnregister_Click
    ''' checks its add right before doing anything else.
    ''' </summary>
    Dim User As New clsUserRights
    ''' <summary>
    ''' Set to 1 when a complaint is picked from the online list.
    ''' </summary>
    Dim onlineflag As Integer = 0

    ''' <summary>
    ''' Puts the form into its blank starting state. It also reruns after each registration and from
    ''' BtnRefresh_Click, so whatever is set here defines the empty form the user sees next.
    ''' </summary>
    Private Sub complaintregister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            rbold.Visible = True
            Rbnew.Visible = True
            ' Complaint numbers become suggestions for the search box, which txtSearch_KeyDown
            ' uses to reload a complaint.
            AutoCompleteFields(txtSearch)
            ' Register stays disabled until a key is pressed in the complaint box (see
            ' txtcomplaint_KeyDown), so it cannot be clicked on a blank form.
            Btnregister.Enabled = False
            dtpdate.Value = Date.Today
            gpall.Enabled = False
            gpamc.Enabled = False
            lblAmc.Enabled = False
            ' If rbold was not already checked, this fires rbold_CheckedChanged, which locks the
            ' customer boxes so they can only be filled from a grid selection.
            rbold.Checked = True
            txtamcdate.Clear()
            txtwithspare.Clear()
            txtservicestatus.Clear()

            'autocomplete codes

            autocompletecompany()
            autocompletename()
            autocompleteplace()
            autocompletecomplaint()
            ' The AMC date, spare flag and service status boxes stay hidden. They are filled by
            ' the grid select button and are passed unchanged to both insert calls.
            txtamcdate.Visible = False
            txtwithspare.Visible = False
            txtservicestatus.Visible = False
            ' The companymaster setting decides how numbers are assigned. True locks the box and
            ' fills it with the next number from Generate_ID; False empties it for manual entry.
            ' Example: with the setting True and a highest slno of 41, the box shows 42.
            txtComplaintRegno.ReadOnly = Auto_Gen_Cmp_No()
            If txtComplaintRegno.ReadOnly = True Then txtComplaintRegno.Text = Generate_ID() Else txtComplaintRegno.Text = ""
        Catch ex As Exception
            ' Any failure while preparing the form, for example an unreachable database, closes
            ' the form and returns the user to the login form.
            Me.Close()
            login.Show()
        End Try
        ' This runs after the Try block, so an error raised here is not handled by the login
        ' fallback above. The user name is trimmed from the main form's label.
        User.SetUserRights(master1.lblUser.Text.Trim)

        lblall.Enabled = True

    End Sub
    ''' <summary>
    ''' Each of the four fixed-list routines binds one entry box to a suggestion list fetched from
    ''' amc when the form loads. The new collection made on the first line is replaced by the one
    ''' amc returns.
    ''' </summary>
    Public Sub autocompletecompany()
        Dim autosource As New AutoCompleteStringCollection
        autosource = amc.autocompletecompany

        txtcompanym.AutoCompleteCustomSource = autosource
        txtcompanym.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtcompanym.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Public Sub autocompletename()
        Dim autosource As New AutoCompleteStringCollection
        autosource = amc.autocompletename

        txtcnamem.AutoCompleteCustomSource = autosource
        txtcnamem.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtcnamem.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Public Sub autocompleteplace()
        Dim autosource As New AutoCompleteStringCollection
        autosource = amc.autocompleteplace

        txtplace.AutoCompleteCustomSource = autosource
        txtplace.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtplace.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Public Sub autocompletecomplaint()
        Dim autosource As New AutoCompleteStringCollection
        autosource = amc.autocompletecomplaint

        txtcomplaint.AutoCompleteCustomSource = autosource
        txtcomplaint.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtcomplaint.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    ''' <summary>
    ''' Unlike the fixed lists, model suggestions depend on the company already typed. This is
    ''' therefore called from txtcompanym_KeyDown when Enter is pressed, and a blank company passes
    ''' an empty string.
    ''' </summary>
    Public Sub AutoCompleteModel()
        Dim autosource As New AutoCompleteStringCollection
        autosource = amc.autocompletemodel(txtcompanym.Text.Trim)

        txtmodelm.AutoCompleteCustomSource = autosource
        txtmodelm.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtmodelm.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    ''' <summary>
    ''' No Handles clause is attached; txtcname_TextChanged_1 is the handler wired to txtcname and
    ''' does the same work.
    ''' </summary>
    Private Sub txtcname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        loadbyname()

    End Sub
    ''' <summary>
    ''' Fills the grid with all customers whose name begins with the txtcnameall text, passing "New"
    ''' as the second argument. Example: typing RA queries with RA%, so the results refresh on every
    ''' keystroke.
    ''' </summary>
    Public Sub loadbyallcustomersname()
        Try
            Dim dt As New DataTable
            ' The table and the grid are both emptied first, so the grid shows only the latest
            ' result rather than adding to the previous one.
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = com.getallCustomers(txtcnameall.Text.Trim & "%", "New")
            Dim i As Integer
            Dim rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex  'indicates new row in gridview row index start from 0. so here we have number of row to be filled variable named as rowindex] 
                dgv.Rows.Add() 'To add new row
                ' Result columns 0 to 5 go to grid cells 1 to 6 and column 6 goes to cell 11.
                ' Cells 7 to 10, which loadbyname fills, stay empty for these rows.
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i)(4)
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i)(6)
                ' A null customer ID is shown as an empty string so the select handler can copy
                ' it. Column 3 is also written to the named address column, the one
                ' dgv_CellContentClick reads for txtaddress.
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(7)), "", dt.Rows(i)(7))
                dgv.Rows(rowindex).Cells("coladdress").Value = dt.Rows(i)(3)
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Clears the grid and copies each row of its local table using the loadbyallcustomersname
    ''' layout, without the address column.
    ''' </summary>
    Public Sub loadbyallcustomersplace()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            Dim rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex  'indicates new row in gridview row index start from 0. so here we have number of row to be filled variable named as rowindex] 
                dgv.Rows.Add() 'To add new row
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i)(4)
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i)(6)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(7)), "", dt.Rows(i)(7))
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Uses the same clear-and-copy layout as loadbyallcustomersplace.
    ''' </summary>
    Public Sub loadbyallcustomersbrand()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            Dim rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex  'indicates new row in gridview row index start from 0. so here we have number of row to be filled variable named as rowindex] 
                dgv.Rows.Add() 'To add new row
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i)(4)
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i)(6)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(7)), "", dt.Rows(i)(7))
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Uses the same clear-and-copy layout as loadbyallcustomersplace, writing the customer ID to
    ''' the named column.
    ''' </summary>
    Public Sub loadbyallcustomersbrandmeslno()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            Dim rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex  'indicates new row in gridview row index start from 0. so here we have number of row to be filled variable named as rowindex] 
                dgv.Rows.Add() 'To add new row
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i)(4)
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i)(6)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(7)), "", dt.Rows(i)(7))
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Uses the same clear-and-copy layout as loadbyallcustomersplace.
    ''' </summary>
    Public Sub loadbyallcustomersbrandmodel()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            Dim rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex  'indicates new row in gridview row index start from 0. so here we have number of row to be filled variable named as rowindex] 
                dgv.Rows.Add() 'To add new row
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i)(4)
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i)(6)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(7)), "", dt.Rows(i)(7))
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Searches the AMC customer list. fetchbyname receives the txtcname text plus %, the date
    ''' picker's text and "New", and all twelve result columns go into the grid.
    ''' </summary>
    Public Sub loadbyname()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = com.fetchbyname(txtcname.Text.Trim & "%", dtpdate.Text.Trim, "New")
            Dim i As Integer
            Dim rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex  'indicates new row in gridview row index start from 0. so here we have number of row to be filled variable named as rowindex] 
                dgv.Rows.Add() 'To add new row
                ' Columns 0 to 9 go to cells 1 to 10 in order. Cells 8, 9 and 10 therefore hold
                ' the values that dgv_CellContentClick later copies into txtamcdate, txtwithspare
                ' and txtservicestatus.
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i)(4)
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i)(6)
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i)(7)
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i)(8)
                dgv.Rows(rowindex).Cells(10).Value = dt.Rows(i)(9)
                ' Column 10 fills the named address column and column 11 fills the customer ID
                ' column, with a null ID shown as an empty string.
                dgv.Rows(rowindex).Cells("coladdress").Value = dt.Rows(i)(10)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(11)), "", dt.Rows(i)(11))
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Uses the twelve-column layout of loadbyname, except that column 10 goes to cell 11 instead
    ''' of the address column.
    ''' </summary>
    Public Sub loadbyplace()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            Dim rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex  'indicates new row in gridview row index start from 0. so here we have number of row to be filled variable named as rowindex] 
                dgv.Rows.Add() 'To add new row
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i)(4)

                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i)(6)
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i)(7)
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i)(8)
                dgv.Rows(rowindex).Cells(10).Value = dt.Rows(i)(9)
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i)(10)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(11)), "", dt.Rows(i)(11))
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Uses the same clear-and-copy layout as loadbyplace.
    ''' </summary>
    Public Sub loadbycompany()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            Dim rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex  'indicates new row in gridview row index start from 0. so here we have number of row to be filled variable named as rowindex] 
                dgv.Rows.Add() 'To add new row
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i)(4)

                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i)(6)
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i)(7)
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i)(8)
                dgv.Rows(rowindex).Cells(10).Value = dt.Rows(i)(9)
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i)(10)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(11)), "", dt.Rows(i)(11))
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Uses the same clear-and-copy layout as loadbyplace.
    ''' </summary>
    Public Sub loadbymodel()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            Dim rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex  'indicates new row in gridview row index start from 0. so here we have number of row to be filled variable named as rowindex] 
                dgv.Rows.Add() 'To add new row
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i)(4)

                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i)(6)
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i)(7)
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i)(8)
                dgv.Rows(rowindex).Cells(10).Value = dt.Rows(i)(9)
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i)(10)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(11)), "", dt.Rows(i)(11))
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Uses the same clear-and-copy layout as loadbyplace.
    ''' </summary>
    Public Sub loadbymeslno()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            Dim rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex  'indicates new row in gridview row index start from 0. so here we have number of row to be filled variable named as rowindex] 
                dgv.Rows.Add() 'To add new row
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i)(4)

                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i)(6)
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i)(7)
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i)(8)
                dgv.Rows(rowindex).Cells(10).Value = dt.Rows(i)(9)
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i)(10)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(11)), "", dt.Rows(i)(11))
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Uses the same clear-and-copy layout as loadbyplace.
    ''' </summary>
    Public Sub loadbyCustID()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            Dim rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex  'indicates new row in gridview row index start from 0. so here we have number of row to be filled variable named as rowindex] 
                dgv.Rows.Add() 'To add new row
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i)(4)

                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i)(6)
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i)(7)
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i)(8)
                dgv.Rows(rowindex).Cells(10).Value = dt.Rows(i)(9)
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i)(10)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(11)), "", dt.Rows(i)(11))
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Replaces the contents of the printcomplaint table with a single row built from the
    ''' arguments. It returns the number of rows inserted, which is 1 on success.
    ''' </summary>
    Function insertprintcomplaint(ByVal name As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal scharge As Double, ByVal complaint As String, ByVal amcdate As Date, ByVal Sparecost As Double, ByVal Incentive As Double) As Integer
        Dim sqltruncate As String
        Dim cmdtruncate As SqlCommand

        ' Truncating first means that after this call the table holds just this one row, the one
        ' any print code reading the table will find.
        sqltruncate = "truncate table printcomplaint"
        cmdtruncate = New SqlCommand(sqltruncate, con.sqlcon)
        ' The truncate and the insert run as two separate commands on the shared connection, each
        ' opening it only if closed and closing it afterwards. No transaction joins the two steps.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        cmdtruncate.ExecuteNonQuery()
        con.sqlcon.Close()

        Dim rowAffected As Integer
        rowAffected = 0
        Dim cmdPrintCustomerstemp As SqlCommand
        ' Every value goes in through a typed parameter. Names, address and machine fields are
        ' sent as VarChar, the charges as Money, and amcdate as DateTime.
        cmdPrintCustomerstemp = New SqlCommand("INSERT INTO printcomplaint (custname, custadr, place, phone, company, model, meslno, scharge, complaint,amcdate,sparecost,Incentive) VALUES(@custname, @custadr, @place, @phone, @company, @model, @meslno, @scharge, @complaint,@amcdate,@sparecost,@Incentive)", con.sqlcon)
        cmdPrintCustomerstemp.Parameters.Add("@custname", SqlDbType.VarChar, 300).Value = name
        cmdPrintCustomerstemp.Parameters.Add("@custadr", SqlDbType.VarChar, 2000).Value = address
        cmdPrintCustomerstemp.Parameters.Add("@place", SqlDbType.VarChar, 300).Value = place
        cmdPrintCustomerstemp.Parameters.Add("@phone", SqlDbType.VarChar, 300).Value = phone
        cmdPrintCustomerstemp.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmdPrintCustomerstemp.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmdPrintCustomerstemp.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmdPrintCustomerstemp.Parameters.Add("@scharge", SqlDbType.Money, 300).Value = scharge
        cmdPrintCustomerstemp.Parameters.Add("@complaint", SqlDbType.VarChar, 300).Value = complaint
        cmdPrintCustomerstemp.Parameters.Add("@amcdate", SqlDbType.DateTime, 8).Value = amcdate
        cmdPrintCustomerstemp.Parameters.Add("@Sparecost", SqlDbType.Money, 300).Value = Sparecost
        cmdPrintCustomerstemp.Parameters.Add("@Incentive", SqlDbType.Money, 300).Value = Incentive
        ' The connection was closed after the truncate, so it is opened again here for the insert.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        rowAffected = cmdPrintCustomerstemp.ExecuteNonQuery()
        con.sqlcon.Close()
        Return rowAffected

    End Function
    ''' <summary>
    ''' Changes the service charge, spare cost and incentive on printcomplaint rows whose seven
    ''' identifying text fields all match. It returns how many rows changed, which is 0 when none
    ''' match.
    ''' </summary>
    Function updateprintcomplaint(ByVal name As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal scharge As Double, ByVal amcdate As Date, ByVal sparecost As Double, ByVal Incentive As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer

        Dim rowAffected As Integer = 0
        Dim cmdprintcomplaint As SqlCommand
        ' Runs on the caller's connection and transaction and neither opens nor closes them, so
        ' the caller must pass an open con1 and commit or roll back trans itself.
        cmdprintcomplaint = New SqlCommand("update  printcomplaint set scharge=@scharge ,sparecost=@sparecost,Incentive=@Incentive where custname=@custname and custadr=@custadr and place=@place and phone=@phone and company=@company and model=@model and meslno=@meslno ", con1, trans)
        cmdprintcomplaint.Parameters.Add("@custname", SqlDbType.VarChar, 300).Value = name
        cmdprintcomplaint.Parameters.Add("@custadr", SqlDbType.VarChar, 2000).Value = address
        cmdprintcomplaint.Parameters.Add("@place", SqlDbType.VarChar, 300).Value = place
        cmdprintcomplaint.Parameters.Add("@phone", SqlDbType.VarChar, 300).Value = phone
        cmdprintcomplaint.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmdprintcomplaint.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmdprintcomplaint.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmdprintcomplaint.Parameters.Add("@scharge", SqlDbType.Money, 300).Value = scharge
        cmdprintcomplaint.Parameters.Add("@incentive", SqlDbType.Money, 300).Value = Incentive
        cmdprintcomplaint.Parameters.Add("@sparecost", SqlDbType.Money, 300).Value = sparecost
        cmdprintcomplaint.Parameters.Add("@amcdate", SqlDbType.DateTime, 8).Value = amcdate
        rowAffected = cmdprintcomplaint.ExecuteNonQuery()
        Return rowAffected

    End Function
    ''' <summary>
    ''' Validates the form, checks for duplicates, confirms with the user, and then saves the
    ''' complaint: online first when configured, then locally.
    ''' </summary>
    Private Sub Btnregister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnregister.Click

        Try
            ' The permission check comes first, so a user without the add right never sees
            ' validation prompts.
            If User.Right_To_Add_Trn = False Then
                MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim [cdate] As String
            Dim month As Integer
            ' Required fields are checked in the order name, complaint, complaint number. The
            ' first empty one gets focus and stops the save.
            If txtcnamem.Text.Trim = "" Then
                MsgBox("Please enter customer name", MsgBoxStyle.Information, "Customer")
                txtcnamem.Focus()
                Exit Sub
            ElseIf txtcomplaint.Text.Trim = "" Then
                MsgBox("Please enter complaint", MsgBoxStyle.Information, "Complaint")
                txtcomplaint.Focus()
                Exit Sub
            ElseIf txtComplaintRegno.Text.Trim = "" Then
                MsgBox("Please enter complaint Number", MsgBoxStyle.Information, "Complaint")
                txtComplaintRegno.Focus()
                Exit Sub
            End If
            Dim dup As String
            Dim msg As String
            ' An empty customer ID is written back as "-", so the inserts never receive a blank
            ' ID.
            If txtSCustID.Text = "" Then
                txtSCustID.Text = "-"
            End If
            ' For a new customer, the uppercased name and place pair must not already be
            ' registered. Old customers come from the grid and skip this check.
            If Rbnew.Checked = True Then
                msg = cs.check_nameplacecombination(txtcnamem.Text.ToUpper.Trim, txtplace.Text.ToUpper.Trim)
                If msg = "exist" Then
                    MsgBox("This Customer  already exist", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

            End If
            ' The complaint number is trimmed and uppercased before comparison. On a match the box
            ' is cleared so the user must type a different number.
            dup = checkdupicatecomplaintno(txtComplaintRegno.Text.Trim.ToUpper)
            If dup = "exist" Then
                MsgBox("This complaint no already exist in the database", MsgBoxStyle.OkOnly)
                txtComplaintRegno.Text = ""
                txtComplaintRegno.Focus()
                Exit Sub
            End If


            ' Maps the entry date's month to a quarter label: months 1 to 3 give A, 4 to 6 B, 7 to
            ' 9 C, and 10 to 12 D. Example: an August date (month 8) gives "C Quarter".
            month = dtpdate.Value.Month
            If month >= 1 And month <= 3 Then
                [cdate] = "A Quarter"
            ElseIf month >= 4 And month <= 6 Then
                [cdate] = "B Quarter"
            ElseIf month >= 7 And month <= 9 Then
                [cdate] = "C Quarter"
            Else
                [cdate] = "D Quarter"
            End If

            ' Answering No skips saving and only clears the entry fields. The complaint number is
            ' kept.
            Dim i As Integer = MsgBox("Are you sure to register this complaint", MsgBoxStyle.YesNo, "Proceed")
            If i = vbYes Then
                ' The status is "new" or "old" according to the radio button and is passed to both
                ' insert calls.
                Dim cusstatus As String
                If Rbnew.Checked = True Then
                    cusstatus = "new"
                End If
                If rbold.Checked = True Then
                    cusstatus = "old"
                End If

                Dim constr As String
                Dim value As Integer
                value = 0
                constr = ""
                ' A non-empty connection string from con means online saving is set up. The online
                ' copy is then written before the local one.
                constr = con.getconnstr
                If constr <> "" Then
                    value = com.insertcomplaintrecords_online(txtComplaintRegno.Text.Trim, dtpdate.Value.ToShortDateString.Trim, txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, txtcnamem.Text.Trim.ToUpper, txtaddress.Text.Trim, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, txtcomplaint.Text.Trim, txtamcdate.Text.Trim, txtwithspare.Text.Trim, txtservicestatus.Text.Trim, cusstatus, txtComplaintRegno.Text, txtSCustID.Text.Trim.ToUpper)
                    ' When the complaint was picked from the online list (cmbonline still holds
                    ' its slno) and the online insert returned rows, that pending online entry is
                    ' deleted. The list is then emptied and reloaded so the entry disappears from
                    ' it.
                    If value > 0 And cmbonline.Text <> "" Then
                        com.deletecomplaint_online(cmbonline.Text.Trim)
                    End If
                    cmbonline.Text = ""
                    btnonline_Click(sender, e)
                End If
                ' The local insert receives the same sixteen values as the online one, including
                ' the complaint number twice. Only a result of exactly 1 counts as success.
                Dim rowaffected As Integer = com.insertcomplaintrecords(txtComplaintRegno.Text.Trim, dtpdate.Value.ToShortDateString.Trim, txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, txtcnamem.Text.Trim.ToUpper, txtaddress.Text.Trim, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, txtcomplaint.Text.Trim, txtamcdate.Text.Trim, txtwithspare.Text.Trim, txtservicestatus.Text.Trim, cusstatus, txtComplaintRegno.Text, txtSCustID.Text.Trim.ToUpper)
                If rowaffected = 1 Then
                    ' Marks the active AMC record for this company, model and serial as visited.
                    ' When no AMC record matches, nothing is updated and the save still counts as
                    ' done.
                    updateamcvisitingstatus(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim, txtslnom.Text.Trim)
                    MsgBox("Complaint Registered", MsgBoxStyle.Information, "Registered")

                    ' Both answers reload and clear the form; Yes opens the print window first,
                    ' which reads the complaint number before it is reset.
                    Dim j As Integer = MsgBox("Do you want to Print?", MsgBoxStyle.YesNo)

                    If j = vbNo Then
                        complaintregister_Load(sender, e)
                        allclear()
                    Else
                        PrintEntry()
                        complaintregister_Load(sender, e)
                        allclear()

                    End If

                Else
                    MsgBox("Failed", MsgBoxStyle.Information, "Failed")
                End If
            Else

                allclear()

            End If

        Catch ex As SqlException

            ' Database errors are shown as a message. Other exception types are not caught by this
            ' handler.
            MsgBox(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Returns the quarter label for a month number using the same bands as Btnregister_Click.
    ''' Example: 5 gives "B Quarter" and 12 gives "D Quarter". Values below 1 match no branch, so
    ''' the function returns Nothing.
    ''' </summary>
    Public Function StamQuarter(ByVal std As Integer) As String

        If std >= 1 And std <= 3 Then
            Return "A Quarter"
        ElseIf std > 3 And std <= 6 Then
            Return "B Quarter"
        ElseIf std > 6 And std <= 9 Then
            Return "C Quarter"
        ElseIf std > 9 Then
            Return "D Quarter"
        End If


    End Function
    ''' <summary>
    ''' Empties the search box, the grid and the visible customer, machine and complaint fields. The
    ''' complaint number and the hidden AMC boxes are reset by the load routine, which every caller
    ''' here runs first.
    ''' </summary>
    Public Sub allclear()


        txtcname.Clear()
        dgv.Rows.Clear()
        txtcnamem.Clear()
        txtplace.Clear()
        txtphone.Clear()
        txtcompanym.Clear()
        txtmodelm.Clear()
        txtslnom.Clear()
        txtcomplaint.Clear()
        txtaddress.Clear()

        txtSearch.Clear()


    End Sub
    ''' <summary>
    ''' The Enter and Escape handlers form the keyboard path through the customer fields. Enter
    ''' moves forward (name, address, place, phone, complaint, then Register) and Escape moves back
    ''' one field.
    ''' </summary>
    Private Sub txtcnamem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcnamem.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtaddress.Focus()


        End If
    End Sub
    ''' <summary>
    ''' Place sits between address and phone in that path.
    ''' </summary>
    Private Sub txtplace_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtplace.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtphone.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtaddress.Focus()
        End If
    End Sub

    Private Sub txtphone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtphone.KeyDown
        If e.KeyCode = Keys.Enter Then

            txtcomplaint.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtplace.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter rebuilds the model suggestions for the typed company before moving on, so the model
    ''' box offers that company's models.
    ''' </summary>
    Private Sub txtcompanym_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcompanym.KeyDown
        If e.KeyCode = Keys.Enter Then

            AutoCompleteModel()
            txtmodelm.Focus()
        ElseIf e.KeyCode = Keys.Escape Then

        End If
    End Sub
    ''' <summary>
    ''' Machine path: company, model and serial, then complaint. Escape steps back along the same
    ''' order.
    ''' </summary>
    Private Sub txtmodelm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmodelm.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtslnom.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtcompanym.Focus()
        End If

    End Sub

    Private Sub txtslnom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtslnom.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcomplaint.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtmodelm.Focus()
        End If
    End Sub
    ''' <summary>
    ''' No Handles clause is attached, and the Enter test has no body.
    ''' </summary>
    Private Sub txtcom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
        End If

    End Sub
    Private Sub txtmodel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
        End If

    End Sub
    ''' <summary>
    ''' No Handles clause is attached. Errors from the company search are ignored here.
    ''' </summary>
    Private Sub txtcom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbycompany()

        Catch ex As Exception

        End Try

    End Sub
    Private Sub txtmodel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbymodel()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Switching to a new customer clears the entry fields and the grid, makes the fields editable
    ''' and allows a customer ID to be typed. Both search panels are disabled because there is
    ''' nothing to pick.
    ''' </summary>
    Private Sub Rbnew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rbnew.CheckedChanged
        If Rbnew.Checked = True Then

            txtcnamem.Clear()
            txtplace.Clear()
            txtphone.Clear()
            txtcompanym.Clear()
            txtmodelm.Clear()
            txtslnom.Clear()
            txtaddress.Clear()
            dgv.Rows.Clear()
            txtcnamem.ReadOnly = False
            txtplace.ReadOnly = False
            txtaddress.ReadOnly = False
            txtphone.ReadOnly = False
            txtcompanym.ReadOnly = False
            txtmodelm.ReadOnly = False
            txtslnom.ReadOnly = False

            txtcnamem.Focus()
            txtSCustID.Enabled = True
            txtSCustID.Clear()
            lblAmc.Enabled = False
            lblall.Enabled = False
            gpall.Enabled = False
            gpamc.Enabled = False

        End If
    End Sub
    ''' <summary>
    ''' Switching to an existing customer clears and locks the entry fields so they are filled only
    ''' by a grid selection. The two search labels become clickable.
    ''' </summary>
    Private Sub rbold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbold.CheckedChanged
        If rbold.Checked = True Then

            dgv.Enabled = True

            txtcnamem.Clear()
            txtplace.Clear()
            txtphone.Clear()
            txtcompanym.Clear()
            txtmodelm.Clear()
            txtslnom.Clear()
            txtcnamem.ReadOnly = True
            txtplace.ReadOnly = True
            txtaddress.ReadOnly = True
            txtphone.ReadOnly = True
            txtcompanym.ReadOnly = True
            txtmodelm.ReadOnly = True
            txtslnom.ReadOnly = True
            txtSCustID.Enabled = False
            txtSCustID.Clear()
            lblAmc.Enabled = True
            lblall.Enabled = True
            txtcnameall.ReadOnly = False
            lblall.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' The wired name-search handler: every text change reruns loadbyname. loadbyname catches its
    ''' own errors, so this fallback to the login form sees only failures outside it.
    ''' </summary>
    Private Sub txtcname_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcname.TextChanged
        Try
            loadbyname()


        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try

    End Sub

    Private Sub txtcom_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
        End If

    End Sub

    Private Sub txtmodel_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
        End If

    End Sub

    Private Sub txtslno_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
        End If

    End Sub

    Private Sub txtcom_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbycompany()

        Catch ex As Exception
            Me.Close()
            login.Show()

        End Try

    End Sub

    Private Sub txtmodel_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbymodel()

        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try

    End Sub
    ''' <summary>
    ''' Any key in the complaint box enables Register, which the load routine and a complaint lookup
    ''' leave disabled. Enter moves to Register and Escape goes back to place.
    ''' </summary>
    Private Sub txtcomplaint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcomplaint.KeyDown
        Btnregister.Enabled = True
        If e.KeyCode = Keys.Enter Then
            Btnregister.Focus()


        ElseIf e.KeyCode = Keys.Escape Then
            txtplace.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the all-customers search. The AMC panel is disabled and its name box emptied, so only
    ''' one search panel is active at a time.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblall.Click
        gpamc.Enabled = False
        txtcname.Text = ""

        gpall.Enabled = True
        txtcnameall.Enabled = True
        txtcnameall.Focus()
    End Sub
    ''' <summary>
    ''' No Handles clause is attached; disables the all-customers panel.
    ''' </summary>
    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gpall.Enabled = False
    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gpall.Enabled = False
    End Sub

    Private Sub txtplacesearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbyplace()


        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try

    End Sub

    ''' <summary>
    ''' Wired to the grid but does nothing; selection is handled in dgv_CellContentClick.
    ''' </summary>
    Private Sub dgviewmachine_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentDoubleClick


    End Sub

    Private Sub dtpstamp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Btnregister.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Address follows name in the keyboard path; Escape returns to the name box.
    ''' </summary>
    Private Sub txtaddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtaddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtplace.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtcnamem.Focus()
        End If
    End Sub

    ''' <summary>
    ''' No Handles clause is attached; failures return the user to the login form.
    ''' </summary>
    Private Sub txtslno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbymeslno()

        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try

    End Sub

    ''' <summary>
    ''' Escape on Register returns to the complaint box, the last field before it.
    ''' </summary>
    Private Sub Btnregister_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Btnregister.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtcomplaint.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Opens the AMC customer search, the counterpart of the all-customers label. The other panel
    ''' is disabled and its text cleared before focus moves to txtcname.
    ''' </summary>
    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAmc.Click
        gpall.Enabled = False
        txtcnameall.Clear()
        gpamc.Enabled = True
        txtcname.Enabled = True
        txtcname.Focus()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gpamc.Enabled = False
    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gpamc.Enabled = False
    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    ''' <summary>
    ''' No Handles clause is attached. When rbold is checked, it clears and locks the entry fields
    ''' and disables GroupBox4.
    ''' </summary>
    Private Sub ExpandablePanel1_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rbold.Checked = True Then


            txtcnamem.Clear()
            txtplace.Clear()
            txtphone.Clear()
            txtcompanym.Clear()
            txtmodelm.Clear()
            txtslnom.Clear()
            txtcnamem.ReadOnly = True
            txtplace.ReadOnly = True
            txtaddress.ReadOnly = True
            txtphone.ReadOnly = True
            txtcompanym.ReadOnly = True
            txtmodelm.ReadOnly = True
            txtslnom.ReadOnly = True
            GroupBox4.Enabled = False
            txtcnamem.Focus()

        Else
            If rbold.Checked = True Then

                GroupBox4.Enabled = True
                dgv.Enabled = True
                txtcnamem.Clear()
                txtplace.Clear()
                txtphone.Clear()
                txtcompanym.Clear()
                txtmodelm.Clear()
                txtslnom.Clear()
                lblAmc.Enabled = True
                txtcnameall.ReadOnly = False


            End If

        End If
    End Sub

    ''' <summary>
    ''' Every keystroke in the all-customers name box reruns the search, so the grid tracks the
    ''' typed prefix.
    ''' </summary>
    Private Sub txtcnameall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcnameall.TextChanged
        Try
            loadbyallcustomersname()

        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' No Handles clause is attached; same fallback pattern as the name box.
    ''' </summary>
    Private Sub txtcplaceall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbyallcustomersplace()


        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try

    End Sub

    Private Sub txtcmodelall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbyallcustomersbrandmodel()


        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtcmeslnoall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbyallcustomersbrandmeslno()


        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtcbrandall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbyallcustomersbrand()


        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Scans every active (status=0) receipt number and returns "exist" on an exact, case-sensitive
    ''' match with the argument. With no match, the function returns its default value, Nothing,
    ''' which Btnregister_Click treats as no duplicate.
    ''' </summary>
    Function checkdupicatecomplaintno(ByVal receiptno As String) As String
        Dim sqlslno As String
        Dim slnosqlcmd As SqlCommand
        Dim slnosqlread As SqlDataReader
        ' All active numbers are read, and the comparison is done in code rather than in the
        ' query.
        sqlslno = "select receiptno from complaint_records where status=0"
        slnosqlcmd = New SqlCommand(sqlslno, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        slnosqlread = slnosqlcmd.ExecuteReader
        ' Reading continues after a match; the result stays "exist" and the reader is consumed to
        ' the end before it is closed.
        While slnosqlread.Read = True
            If receiptno = slnosqlread(0).ToString Then
                checkdupicatecomplaintno = "exist"
            End If
        End While
        slnosqlread.Close()
        con.sqlcon.Close()
    End Function

    ''' <summary>
    ''' Copies the chosen customer into the entry fields when the select button column is clicked. A
    ''' click on another cell only selects the row.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        dgv.CurrentRow.Selected = True

        If dgv.Columns(e.ColumnIndex).Name = "bntselect1" Then
            ' A row whose button cell is empty is ignored.
            If dgv.CurrentRow.Cells("bntselect1").Value = "" Then
                Exit Sub
            End If

            Try

                ' Cells 1 to 3 and 8 to 10 follow the layout written by loadbyname. If any copy
                ' fails, the error is ignored, and fields already set keep this row's values while
                ' the rest keep their earlier ones.
                txtcnamem.Text = dgv.CurrentRow.Cells(1).Value.ToString
                txtplace.Text = dgv.CurrentRow.Cells(2).Value.ToString
                txtphone.Text = dgv.CurrentRow.Cells(3).Value.ToString
                txtamcdate.Text = dgv.CurrentRow.Cells(8).Value
                txtwithspare.Text = dgv.CurrentRow.Cells(9).Value
                txtaddress.Text = dgv.CurrentRow.Cells("coladdress").Value
                ' A null service status is shown as an empty string.
                txtservicestatus.Text = IIf(IsDBNull(dgv.CurrentRow.Cells(10).Value), "", dgv.CurrentRow.Cells(10).Value)
                txtSCustID.Text = dgv.CurrentRow.Cells("colCustID").Value
                ' The customer ID comes from the grid, so the ID box is locked against editing.
                txtSCustID.Enabled = False
            Catch ex As Exception

            End Try


        End If

    End Sub
    ''' <summary>
    ''' Returns "exist" when an active mechine_details row matches the company and model, otherwise
    ''' "notexist". The returned rows are compared again in code, ignoring case. Example: arguments
    ''' "abc" and "m1" against a stored "ABC", "M1" row give "exist".
    ''' </summary>
    Function checkmachinedetails(ByVal company As String, ByVal model As String) As String
        Dim cmd As String
        Dim sqlda As SqlDataAdapter
        Dim dt As New DataTable
        dt.Rows.Clear()
        Dim msg As String = "notexist"
        cmd = "select company,model from mechine_details where status=0 and company=@company and model=@model"

        sqlda = New SqlDataAdapter(cmd, con.sqlcon)
        sqlda.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        sqlda.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        Dim i As Integer
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        sqlda.Fill(dt)
        con.sqlcon.Close()

        For i = 0 To dt.Rows.Count - 1

            ' Both fields must match; a match on company alone leaves msg as "notexist".
            If String.Equals(dt.Rows(i)(0).ToString, company, StringComparison.OrdinalIgnoreCase) And String.Equals(dt.Rows(i)(1).ToString, model, StringComparison.OrdinalIgnoreCase) Then


                msg = "exist"


            End If
        Next

        Return msg
    End Function
    ''' <summary>
    ''' Sets visitingstatus to 1 on active AMC_DETAILS rows with this company, model and serial. It
    ''' returns how many rows changed, which is 0 when the machine has no active AMC record.
    ''' </summary>
    Function updateamcvisitingstatus(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim sqlcmd As SqlCommand

        sqlcmd = New SqlCommand("UPDATE AMC_DETAILS set visitingstatus=1 where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        sqlcmd.Parameters.Add("@company", SqlDbType.VarChar, 200).Value = company
        sqlcmd.Parameters.Add("@model", SqlDbType.VarChar, 200).Value = model
        sqlcmd.Parameters.Add("@meslno", SqlDbType.VarChar, 200).Value = meslno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim rowaffected As Integer = sqlcmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return rowaffected
    End Function
    ''' <summary>
    ''' Reads the auto_cmp_no flag from companymaster; if several rows exist, the last one read
    ''' wins. On an error the message is shown and the function returns False, the Boolean default,
    ''' which leaves the number box editable.
    ''' </summary>
    Private Function Auto_Gen_Cmp_No() As Boolean
        Try
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If

            Dim cmd As New SqlCommand("select auto_cmp_no from companymaster ", con.sqlcon)
            Dim b_AUTO_CMP_NO As Boolean
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            Do While dr.Read = True
                b_AUTO_CMP_NO = CBool(dr.Item(0))
            Loop
            dr.Close()
            con.dupcon.Close()
            Return b_AUTO_CMP_NO
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' The next complaint number is max(slno) plus 1 from complaint_records, or 1 when the table is
    ''' empty because MAX then returns NULL. Example: a highest slno of 41 gives 42.
    ''' </summary>
    Function Generate_ID() As Integer
        Dim cmd As New SqlCommand("select max(slno) from  complaint_records", con.sqlcon)
        Dim Slno As Object
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Slno = cmd.ExecuteScalar
        ' ExecuteScalar returns DBNull for MAX over no rows, which is why the empty case is tested
        ' before adding 1.
        If Slno Is DBNull.Value Then
            Generate_ID = 1
        Else
            Generate_ID = Slno + 1
        End If
        con.sqlcon.Close()

    End Function

    ''' <summary>
    ''' Prints only when a complaint_records row with the uppercased complaint number exists;
    ''' otherwise it reports that there is nothing to print.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Try
            Dim sqlcmd As SqlCommand
            Dim sqlread As SqlDataReader
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            sqlcmd = New SqlCommand("select * from complaint_records where cno=@cno ", con.dupcon)
            sqlcmd.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = txtComplaintRegno.Text.Trim.ToUpper

            sqlread = sqlcmd.ExecuteReader
            ' Only the presence of rows is checked; the record itself is read by the print form.
            If sqlread.HasRows = True Then

                PrintEntry()
            Else
                MsgBox("No Records To Print", MsgBoxStyle.Critical)
            End If
            sqlread.Close()
            con.dupcon.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the print form's flag, asks the form to prepare the complaint for the number in the
    ''' box, and then shows it. Printing always follows the complaint number field, not the grid
    ''' selection.
    ''' </summary>
    Private Sub PrintEntry()

        PrintWithOutBranch8Lazer.flag = True

        PrintWithOutBranch8Lazer.PrintCmpRegister(txtComplaintRegno.Text.Trim)
        PrintWithOutBranch8Lazer.Text = "Complaint Register Print"
        PrintWithOutBranch8Lazer.Show()
    End Sub

    ''' <summary>
    ''' Enter looks up a complaint by its exact number and fills the form with it. Register is
    ''' disabled so a complaint loaded this way cannot be saved a second time.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Dim da As SqlDataAdapter
                Dim dtable As DataTable
                Dim i As Integer
                If con.dupcon.State = ConnectionState.Closed Then
                    con.dupcon.Open()
                End If
                ' Eleven columns are read, and their order matches the field assignments below,
                ' from cno at index 0 to custid at index 10.
                da = New SqlDataAdapter("SELECT cno, cdate, company, model, meslno, custname, custaddress, custplace, custphone, complaint,custid FROM complaint_records where cno=@cno", con.dupcon)
                da.SelectCommand.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = txtSearch.Text.Trim
                dtable = New DataTable
                da.Fill(dtable)
                If dtable.Rows.Count > 0 Then
                    Btnregister.Enabled = False
                    ' If several rows share the number, each one overwrites the fields and the
                    ' last one remains. A null in any column fails the string assignment, and the
                    ' catch shows that error.
                    For i = 0 To dtable.Rows.Count - 1
                        txtComplaintRegno.Text = dtable.Rows(i)(0)
                        dtpdate.Value = dtable.Rows(i)(1)
                        txtcompanym.Text = dtable.Rows(i)(2)
                        txtmodelm.Text = dtable.Rows(i)(3)
                        txtslnom.Text = dtable.Rows(i)(4)
                        txtcnamem.Text = dtable.Rows(i)(5)
                        txtaddress.Text = dtable.Rows(i)(6)
                        txtplace.Text = dtable.Rows(i)(7)
                        txtphone.Text = dtable.Rows(i)(8)
                        txtcomplaint.Text = dtable.Rows(i)(9)
                        txtSCustID.Text = dtable.Rows(i)(10)
                    Next

                Else
                    MsgBox("No records found", MsgBoxStyle.Critical)
                End If
                con.dupcon.Close()


            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged

    End Sub

    ''' <summary>
    ''' Resets the form in the same way as after a registration: first reload, then clear.
    ''' </summary>
    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        complaintregister_Load(sender, e)
        allclear()
    End Sub

    Private Sub txtcnamem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcnamem.TextChanged

    End Sub

    Private Sub txtComplaintRegno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComplaintRegno.TextChanged

    End Sub
    ''' <summary>
    ''' Loads every complaint number, sorted, as suggestions for the given text box; the load
    ''' routine calls it for txtSearch. The Try covers only the copy loop, so a failure while
    ''' filling the table reaches the caller's handler.
    ''' </summary>
    Private Function AutoCompleteFields(ByVal TxtBox As TextBox)

        Dim dt As New DataTable
        Dim SqlStr As String = " select cno from complaint_records order by 1"
        Dim sqldt As New SqlDataAdapter(SqlStr, con.dupcon)
        sqldt.Fill(dt)

        Dim i As Integer
        Dim autocompletecol As New AutoCompleteStringCollection
        autocompletecol.Clear()
        Try
            For i = 0 To dt.Rows.Count - 1
                ' CStr converts each number to text for the suggestion list.
                autocompletecol.Add(CStr(dt.Rows(i)(0)))
            Next
        Catch ex As SqlException
            MsgBox(ex.Message)
        End Try

        TxtBox.AutoCompleteCustomSource = autocompletecol
        TxtBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        TxtBox.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Function
    ''' <summary>
    ''' Uses the clear-and-copy pattern of loadbyallcustomersname, except that the customer ID goes
    ''' to cell 12 by index rather than to the named column.
    ''' </summary>
    Public Sub LoadbyallCustomersCustID()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            Dim rowindex As Integer
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex  'indicates new row in gridview row index start from 0. so here we have number of row to be filled variable named as rowindex] 
                dgv.Rows.Add() 'To add new row
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i)(4)
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i)(6)
                dgv.Rows(rowindex).Cells(12).Value = IIf(IsDBNull(dt.Rows(i)(7)), "", dt.Rows(i)(7))
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' No Handles clause is attached; shows any error from the ID search.
    ''' </summary>
    Private Sub txtCustID_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            LoadbyallCustomersCustID()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' No Handles clause is attached; errors are ignored.
    ''' </summary>
    Private Sub txtNCustID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            loadbyCustID()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub grpbrandall_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtslnom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtslnom.TextChanged

    End Sub

    ''' <summary>
    ''' Customer ID sits between phone and complaint in the keyboard path.
    ''' </summary>
    Private Sub txtSCustID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSCustID.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcomplaint.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtphone.Focus()
        End If
    End Sub


    Private Sub txtSCustID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSCustID.TextChanged

    End Sub

    Private Sub txtcomplaint_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcomplaint.TextChanged

    End Sub

    Private Sub txtcompanym_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcompanym.TextChanged

    End Sub

    Private Sub txtphone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtphone.TextChanged

    End Sub

    ''' <summary>
    ''' No Handles clause is attached; Enter moves to the complaint box.
    ''' </summary>
    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtcomplaint.Focus()
        ElseIf e.KeyCode = Keys.Escape Then

        End If
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    ''' <summary>
    ''' Reloads the list of pending online complaint numbers, the distinct slno values from
    ''' newcomplaint. A failed fetch happens before the list is cleared, so the old entries stay and
    ''' "Check Connection" is shown.
    ''' </summary>
    Private Sub btnonline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnonline.Click
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select distinct(slno) from newcomplaint", con.sqlonlinecon)

            ' The fetch comes before Items.Clear, so the list is replaced only after a successful
            ' read.
            da.Fill(dt)
            cmbonline.Items.Clear()
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                cmbonline.Items.Add(dt.Rows(i)(0))
            Next
        Catch ex As Exception
            MsgBox("Check Connection", MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Picking an online complaint fills the customer and complaint fields from its first row and
    ''' empties the hidden AMC boxes. Its slno stays in cmbonline so that Btnregister_Click can
    ''' delete it after the online save.
    ''' </summary>
    Private Sub cmbonline_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbonline.SelectedIndexChanged
        onlineflag = 1
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select * from newcomplaint where slno=@tid", con.sqlonlinecon)
        da.SelectCommand.Parameters.Add("@tid", SqlDbType.VarChar, 100).Value = cmbonline.Text.Trim
        ' No Try surrounds this handler, so a failed fetch or an empty result at Rows(0) raises an
        ' exception.
        da.Fill(dt)

        txtcnamem.Text = dt.Rows(0)("shopname")
        txtplace.Text = dt.Rows(0)("place")
        txtphone.Text = dt.Rows(0)("mob")
        txtamcdate.Text = ""
        txtwithspare.Text = ""
        txtaddress.Text = dt.Rows(0)("Address")
        txtservicestatus.Text = ""
        ' The ID box is locked because the online entry brings no customer ID; Btnregister_Click
        ' then stores "-" if the box is empty.
        txtSCustID.Enabled = False
        txtcomplaint.Text = dt.Rows(0)("complaint")

    End Sub
End Class
