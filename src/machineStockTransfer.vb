' Windows form that records machine stock transfers and returns. The user builds a grid of
' machines (make, model, serial number, prices, tax) and saves them as one master row plus one
' detail row per machine under a generated id. Reads for combo boxes, suggestions and lookups go
' through con.sqlcon, which each helper opens if closed and closes itself. All saving runs on con1
' inside the single transaction held in trans, which btnSubmit_Click or btnmodify_Click begins
' before calling any helper that uses con1. The flag field switches between new-entry mode (0) and
' modify mode (1): btnsearch_Click sets it after loading a saved transfer, and btnRefresh_Click
' resets it.
Imports System.Data.SqlClient

Public Class machineStockTransfer
    ''' <summary>
    ''' Shared helper whose sqlcon connection serves every read outside a transaction; each reader
    ''' opens it if closed and closes it when done.
    ''' </summary>
    Dim con As New connectionclass
    Dim mac As New machinepurchaseentryclass
    Dim se As New machinesalesentryclass
    ''' <summary>
    ''' Second connection built from con.dupconstr and kept apart from con.sqlcon, so the open/close
    ''' cycle of the read helpers never touches the transaction running on this one.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Set by BeginTransaction in the two save handlers. Every command built on con1 passes it,
    ''' because ADO.NET refuses to run a command on a connection with a pending local transaction
    ''' unless the command carries that transaction.
    ''' </summary>
    Dim trans As SqlTransaction
    Dim qry As String
    ''' <summary>
    ''' flag is 0 while entering a new transfer and 1 after a saved one has been loaded by search.
    ''' The field i is also written by addintostock and by the stamping loop in btnSubmit_Click.
    ''' </summary>
    Dim i, flag As Integer
    ''' <summary>
    ''' Rights are filled by SetUserRights in the Load handler, so the Right_To_Add_Trn and
    ''' Right_To_Mod_Trn checks depend on Load having run first.
    ''' </summary>
    Dim User As New clsUserRights
    Public Sub New()

        flag = 0
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Fills the make combo. Selecting index 0 raises SelectedIndexChanged, which loads models;
    ''' that in turn loads serial numbers and then prices, so one call primes the whole chain. In
    ''' modify mode the lookup also uses the text in txtsearch.
    ''' </summary>
    Public Sub loadcompany()
        Dim dt As New ArrayList
        cbocompany.Items.Clear()
        If flag = 0 Then
            dt = mac.Autocompletecompany()
        Else
            dt = mac.Autocompletecompany()(txtsearch.Text.Trim().ToUpper())

        End If

        For i As Integer = 0 To dt.Count - 1
            cbocompany.Items.Add(dt(i))
        Next
        ' With an empty list, setting SelectedIndex to 0 throws ArgumentOutOfRangeException; the
        ' empty Catch lets the form carry on with nothing selected.
        Try
            cbocompany.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub
    Private Sub cbocompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocompany.SelectedIndexChanged
        autocompletemodel()
    End Sub
    ''' <summary>
    ''' Rebuilds the model list for the chosen make. In modify mode the lookup also takes the
    ''' transfer id typed in txtsearch.
    ''' </summary>
    Public Sub autocompletemodel()
        Dim dt As New ArrayList
        cbomodel.Items.Clear()
        ' Clearing the text as well as the items keeps a model from the previous make from
        ' lingering when the new make has no models.
        cbomodel.Text = ""
        If flag = 0 Then
            dt = mac.Autocompletemodel(cbocompany.Text.Trim().ToUpper())
        Else
            dt = mac.Autocompletemodelmodify(cbocompany.Text.Trim().ToUpper(), txtsearch.Text.Trim().ToUpper())
        End If
        For i As Integer = 0 To dt.Count - 1
            cbomodel.Items.Add(dt(i))
        Next
        ' Same empty-list guard as in loadcompany. A successful select triggers Loadmeslno through
        ' cbomodel_SelectedIndexChanged.
        Try
            cbomodel.SelectedIndex = 0
        Catch ex As Exception


        End Try
    End Sub
   
    ''' <summary>
    ''' Adds one machine to the grid after checks in this order: make, model and serial present; tax
    ''' numeric; purchase and selling prices numeric and above zero; no identical make/model/serial
    ''' already in the grid; and, for the first type in cboType, presence in stock. The first
    ''' failing check shows a message, focuses its field and leaves the grid unchanged.
    ''' </summary>
    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        If cbocompany.Text.Trim() = "" Then
            MsgBox("Please select a manufacturar's name", MsgBoxStyle.Information, "Select Manufacturar")
            cbocompany.Focus()
            Exit Sub
        End If
        If cbomodel.Text.Trim() = "" Then
            MsgBox("Please select a mechine model", MsgBoxStyle.Information, "Select Model")
            cbomodel.Focus()
            Exit Sub
        End If
        If txtSlno.Text.Trim() = "" Then
            MsgBox("Please enter MECINE SLNO ", MsgBoxStyle.Information, "Mechine Slno")
            txtSlno.Focus()
            Exit Sub
        End If
     
        If Not IsNumeric(txtTax.Text.Trim().Trim()) Then
            MsgBox("Please enter tax percent", MsgBoxStyle.Information, "Tax Amount")
            txtTax.Clear()
            txtTax.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtPPrice.Text.Trim()) Then
            MsgBox("Please enter the purchase price", MsgBoxStyle.Information, "Purchase Price")
            txtPPrice.Clear()
            txtPPrice.Focus()
            Exit Sub
        End If
        ' Val reads the leading number, so input that passes IsNumeric but is zero or negative,
        ' such as "0" or "-5", is refused here.
        If Val(txtPPrice.Text.Trim()) <= 0 Then
            MsgBox("Please enter the purchase price", MsgBoxStyle.Information, "Purchase Price")
            txtPPrice.Clear()
            txtPPrice.Focus()
            Exit Sub
        End If

        If Not IsNumeric(txtSPrice.Text.Trim()) Then
            MsgBox("Please enter the selling price", MsgBoxStyle.Information, "Selling Price")
            txtSPrice.Clear()
            txtSPrice.Focus()
            Exit Sub
        End If
        If Val(txtSPrice.Text.Trim()) <= 0 Then
            MsgBox("Please enter the selling price", MsgBoxStyle.Information, "Selling Price")
            txtSPrice.Clear()
            txtSPrice.Focus()
            Exit Sub
        End If
       
        ' The grid keeps a new-row placeholder as its last row, so the upper bound Count - 2
        ' visits only real entries. With nothing entered, Count is 1 and the loop does not run.
        For i As Integer = 0 To dgv.Rows.Count - 2
            ' Grid values are stored upper-cased below, so comparing the upper-cased inputs
            ' matches however the user typed them.
            If cbocompany.Text.Trim().ToUpper() = dgv.Rows(i).Cells("colMake").Value _
              And cbomodel.Text.Trim().ToUpper() = dgv.Rows(i).Cells("colModel").Value _
              And txtSlno.Text.Trim().ToUpper() = dgv.Rows(i).Cells("colMeSlno").Value Then

                MsgBox("The machine is already entered", MsgBoxStyle.Information, "Duplicate Entry")
                cbocompany.Focus()

                Exit Sub
            End If
        Next
        ' Only the first entry of cboType requires the machine to be found in stock; for any other
        ' type the row is added without this check.
        If cboType.SelectedIndex = 0 Then
            If flag = 0 Then
                If mac.checkduplicate(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtSlno.Text.Trim().ToUpper()) <> "exist" Then
                    MsgBox("Item does not exist in the stock")
                    Exit Sub
                End If
            Else
                ' In modify mode the machine passes if either of the two lookups reports "exist";
                ' it is refused only when both report something else.
                If mac.checkduplicatemodify(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtSlno.Text.Trim().ToUpper(), txtsearch.Text.Trim()) <> "exist" And mac.checkduplicatemodifyST(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtSlno.Text.Trim().ToUpper()) <> "exist" Then
                    MsgBox("Item does not exist in the stock")
                    Exit Sub
                End If
            End If
        End If
        ' NewRowIndex is the placeholder's index before Rows.Add, and the added row takes that
        ' index, so i addresses the new row. For example, with two entries the placeholder sits at
        ' 2, the new machine lands at 2 and gets item number 3.
        i = dgv.NewRowIndex

        dgv.Rows.Add()
        dgv.Rows(i).Cells("colItemSlno").Value = i + 1
        dgv.Rows(i).Cells("colMake").Value = cbocompany.Text.Trim().ToUpper()
        dgv.Rows(i).Cells("colModel").Value = cbomodel.Text.Trim().ToUpper()
        dgv.Rows(i).Cells("colPrice").Value = txtPPrice.Text.Trim().ToUpper()
        dgv.Rows(i).Cells("colMeSlno").Value = txtSlno.Text.Trim().ToUpper()
        dgv.Rows(i).Cells("colSprice").Value = txtSPrice.Text.Trim()
        dgv.Rows(i).Cells("colStax").Value = txtTax.Text.Trim()

        ' Only the price and tax boxes are cleared, leaving make, model and serial selected for
        ' the next entry.
        clearitem()
        cbocompany.Focus()
    End Sub
    Public Sub clearitem()
        

        txtPPrice.Clear()
        txtSPrice.Clear()
        txtTax.Clear()

    End Sub

    ''' <summary>
    ''' Handles clicks in the remove-button column. A grid holding only the placeholder row has
    ''' nothing to remove, and a current row whose button cell text is empty is skipped.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If dgv.Rows.Count = 1 Then
            MsgBox("No rows to remove", MsgBoxStyle.Information, "Invalid")
            Exit Sub
        End If
        If dgv.Columns(e.ColumnIndex).Name = "colbtnRemove" Then
            If dgv.CurrentRow.Cells("colbtnRemove").Value.ToString() = "" Then
                Exit Sub
            End If
            If MsgBox("Are you sure want to remove the item", MsgBoxStyle.YesNo, "Remove Item") = MsgBoxResult.Yes Then
                ' Removes the grid's current row after confirmation. Item numbers already written
                ' into colItemSlno are not renumbered.
                dgv.Rows.Remove(dgv.CurrentRow)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Points txtName's suggestions at the distributor list; autocompletename below points them at
    ''' the names from the sales class instead. The Load handler picks one of the two based on
    ''' cboType.
    ''' </summary>
    Public Sub autocompletedistributer()
        Dim dt As New AutoCompleteStringCollection
        dt = mac.AutocompleteDistributer(0)
        txtName.AutoCompleteCustomSource = dt
        txtName.AutoCompleteMode = AutoCompleteMode.Suggest
        txtName.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Public Sub autocompletename()
        Dim dt As New AutoCompleteStringCollection
        dt = se.autocompletename(0)
        txtName.AutoCompleteCustomSource = dt
        txtName.AutoCompleteMode = AutoCompleteMode.Suggest
        txtName.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Public Sub autocompletepurpose1()
        Dim dt As New AutoCompleteStringCollection
        dt = AutocompletePurpose()
        txtPurpose.AutoCompleteCustomSource = dt
        txtPurpose.AutoCompleteMode = AutoCompleteMode.Suggest
        txtPurpose.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    ''' <summary>
    ''' Suggests each distinct purpose already saved in STOCKTRANSFER_MASTER. It runs on con.sqlcon,
    ''' outside any transaction.
    ''' </summary>
    Public Function AutocompletePurpose() As AutoCompleteStringCollection
        Dim coll As New AutoCompleteStringCollection
        Dim cmd As New SqlClient.SqlCommand("SELECT   Distinct( purpose)  FROM   STOCKTRANSFER_MASTER", con.sqlcon)

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim r As SqlClient.SqlDataReader = cmd.ExecuteReader()

        Do While r.Read
            coll.Add(r(0))
        Loop
        r.Close()
        con.sqlcon.Close()
        Return coll
    End Function

    ''' <summary>
    ''' Saves a new transfer in one transaction on con1 in stages: detail rows, then the master row,
    ''' then per-machine stock changes, then stamping updates. Each stage runs only if the count
    ''' from the previous stage is above zero. The commit happens only when the final stamping count
    ''' is above zero; otherwise, or on any exception, everything is rolled back and the form keeps
    ''' its data.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Dim rval1, rval2, rval3, rval4 As Integer
        If Not User.Right_To_Add_Trn Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If cboType.Text.Trim() = "" Then
            MsgBox("Please Select the Type of transfer", MsgBoxStyle.Information, "Type")
            cboType.Focus()
            Exit Sub
        End If
        If txtPurpose.Text.Trim() = "" Then
            MsgBox("please Enter the Purpose", MsgBoxStyle.Information, "Purpose")
            txtPurpose.Focus()
            Exit Sub
        End If
        If txtName.Text.Trim() = "" Then
            MsgBox("please Enter the Purpose", MsgBoxStyle.Information, "Name")
            txtName.Focus()
            Exit Sub
        End If
      
        If dgv.Rows.Count = 1 Then
            MsgBox("Enter the Machine details", MsgBoxStyle.Information)
            cbocompany.Focus()
            Exit Sub
        End If
        ' The cboType entry "Stock_Transfer" maps to the code "ST", stored in detail and stock
        ' rows; every other type is saved as "SR".
        Dim stocktype As String
        If cboType.Text.Trim() = "Stock_Transfer" Then
            stocktype = "ST"
        Else
            stocktype = "SR"

        End If
        Try
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            trans = con1.BeginTransaction
            ' The id is taken again at save, so transfers other users saved since the form opened count.
            lblId.Text = genid(cboType.Text.Trim())

            ' Each grid row becomes one STOCKTRANSFER_DETAILS row under lblId. The date picker's
            ' text is converted implicitly to the DateTime parameter, and the price and tax cells
            ' to Double.
            For i As Integer = 0 To dgv.Rows.Count - 2
                rval1 = insertstocktransferdetails(txtPurpose.Text.Trim().ToUpper(), txtName.Text.Trim().ToUpper(), dtpstockdate.Text.Trim().ToUpper(), "", dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, "", dgv.Rows(i).Cells("colMeSlno").Value, dgv.Rows(i).Cells("colPrice").Value, dgv.Rows(i).Cells("colSprice").Value, dgv.Rows(i).Cells("colStax").Value, lblId.Text.Trim(), stocktype)
            Next
            ' rval1 holds the count from the last detail insert only, so the master insert depends
            ' on that last row.
            If rval1 > 0 Then
                rval2 = insertstocktransfermaster(txtPurpose.Text.Trim().ToUpper(), txtName.Text.Trim().ToUpper(), dtpstockdate.Text.Trim().ToUpper(), cboType.Text.Trim(), lblId.Text.Trim())
            End If

            If rval2 > 0 Then
                ' For "SR", a machine already in machine_stock with status 0 is updated in place
                ' by addintostock; any other machine is inserted as a new stock row with its code
                ' from mac.getcode. checkduplicate runs on con1 within trans, so it sees rows
                ' already changed in this transaction.
                If stocktype = "SR" Then
                    For i As Integer = 0 To dgv.Rows.Count - 2
                        If checkduplicate(dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colMeSlno").Value) = "exist" Then
                            rval3 = addintostock(dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colMeSlno").Value, dgv.Rows(i).Cells("colPrice").Value, dgv.Rows(i).Cells("colSprice").Value, dgv.Rows(i).Cells("colStax").Value, stocktype, con1, trans)
                        Else
                            rval3 = insertstock(mac.getcode(dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, con1, trans), dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colMeSlno").Value, dgv.Rows(i).Cells("colPrice").Value, dgv.Rows(i).Cells("colSprice").Value, dgv.Rows(i).Cells("colStax").Value, "", "", "", stocktype)
                        End If
                    Next
                Else
                    ' For "ST", each machine is marked status 1 in machine_stock, which drops it
                    ' from the serial list built by Loadmeslno. Its stamping_details row is also
                    ' marked status 1 when already stamped.
                    For i As Integer = 0 To dgv.Rows.Count - 2
                        rval3 = updatestockTrue(dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colMeSlno").Value)
                        rval1 = updatestockTrueStampingStatus(dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colMeSlno").Value)
                    Next
                End If
            End If
            ' UpdateStampingDetails then marks status 1 on every stamping row of each machine.
            ' Because rval4 comes from the last machine alone, a transfer whose last machine has
            ' no stamping_details row is rolled back.
            If rval3 > 0 Then
                For i = 0 To dgv.Rows.Count - 2
                    rval4 = UpdateStampingDetails(Trim(dgv.Rows(i).Cells("colMake").Value), Trim(dgv.Rows(i).Cells("colModel").Value), Trim(dgv.Rows(i).Cells("colMeSlno").Value))
                Next
            End If

            If rval4 > 0 Then
                trans.Commit()
                con1.Close()
                MsgBox("successfully submitted the details")
                ' Calling the Refresh handler clears the grid and fields, returns to new-entry
                ' mode and shows the next id.
                btnRefresh_Click(sender, e)
            Else
                trans.Rollback()
                con1.Close()
                MsgBox("The details were not saved")
            End If
        Catch ex As Exception
            ' A failure in any helper aborts the whole save, and the exception's own message is
            ' shown.
            trans.Rollback()
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Marks status 1 on every stamping_details row for the machine, whatever its stampstatus. It
    ''' returns the affected row count, which decides the commit in btnSubmit_Click.
    ''' </summary>
    Private Function UpdateStampingDetails(ByVal Company As String, ByVal Model As String, ByVal MeslNo As String) As Integer

        Dim cmd As New SqlClient.SqlCommand("update stamping_details set status=1  where meslno=@meslno and company=@company and model=@model", con1, trans)

        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = MeslNo
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = Company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = Model

        Dim i As Integer = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Writes the header row of a transfer within trans. It returns the rows inserted, which gates
    ''' the stock stage of the save.
    ''' </summary>
    Public Function insertstocktransfermaster(ByVal purpose As String, ByVal Name As String, _
                                           ByVal Transdate As DateTime, _
                                           ByVal type As String, _
                                           ByVal transId As String) As Integer
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO STOCKTRANSFER_MASTER (purpose, Name, Transdate, type, transId) VALUES (@purpose, @Name, @Transdate,@type,@transId)", con1, trans)
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        cmd.Parameters.Add("@Name", SqlDbType.VarChar, 250).Value = Name
        cmd.Parameters.Add("@Transdate", SqlDbType.DateTime, 250).Value = Transdate


        cmd.Parameters.Add("@type", SqlDbType.VarChar, 250).Value = type
        cmd.Parameters.Add("@transId", SqlDbType.VarChar, 250).Value = transId

        Dim i As Integer = cmd.ExecuteNonQuery()
        Return i
    End Function

    ''' <summary>
    ''' Returns serial numbers of the given make and model that are in stock (status 0), not sold
    ''' (soldstatus 0) and not held by an open stamping request (status 0, stampstatus 0), sorted
    ''' ascending.
    ''' </summary>
    Public Function Loadmeslno(ByVal company As String, ByVal model As String) As ArrayList
        Dim dt As New ArrayList
        Dim cmd As New SqlClient.SqlCommand("select meslno from( select distinct(meslno) meslno from machine_stock where status=0 and soldstatus=0  and company=@company and model=@model and meslno not in(  SELECT DISTINCT meslno  FROM stampingrequest  WHERE (status = 0) AND (stampstatus = 0) AND (model = @model) AND (make = @company))) as t order by 1", con.sqlcon)
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
       
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
        Dim prev As String = ""

        ' Rows arrive sorted, so comparing each value with the previous one drops repeats. For
        ' example, A1, A1, B2 yields A1, B2.
        Do While dr.Read
            If prev <> dr(0) Then
                prev = dr(0)
                dt.Add(dr(0))
            End If
        Loop
        dr.Close()
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Used in modify mode. The list holds serials available in stock for the make and model plus
    ''' any serial already recorded under this transfer id, so machines the transfer took out of
    ''' stock stay selectable while editing.
    ''' </summary>
    Public Function Loadmeslnomodify(ByVal company As String, ByVal model As String, ByVal id As String) As ArrayList
        Dim dt As New ArrayList
        Dim cmd As New SqlClient.SqlCommand("select distinct(meslno) from machine_stock where status=0 and soldstatus=0  and company=@company and model=@model or meslno in (SELECT meslno FROM STOCKTRANSFER_DETAILS where make=@company and model=@model and status=0 and transid=@id)", con.sqlcon)

        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        Do While dr.Read
            dt.Add(dr(0))
        Loop
        dr.Close()
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Rewrites purpose, name and date of an open (status 0) transfer matched by id and type. The
    ''' type itself is not changed, so a type different from the saved one matches no row and
    ''' returns 0, which makes btnmodify_Click roll back.
    ''' </summary>
    Public Function updatestocktransfermaster(ByVal purpose As String, ByVal Name As String, _
                                           ByVal Transdate As DateTime, _
                                           ByVal type As String, _
                                           ByVal transId As String) As Integer
        Dim cmd As New SqlClient.SqlCommand("UPDATE STOCKTRANSFER_MASTER SET    purpose = @purpose, Name = @Name, Transdate = @Transdate where status=0 and transid =@transid and type=@type", con1, trans)
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        cmd.Parameters.Add("@Name", SqlDbType.VarChar, 250).Value = Name
        cmd.Parameters.Add("@Transdate", SqlDbType.DateTime, 250).Value = Transdate


        cmd.Parameters.Add("@type", SqlDbType.VarChar, 250).Value = type
        cmd.Parameters.Add("@transId", SqlDbType.VarChar, 250).Value = transId

        Dim i As Integer = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Writes one detail row per machine inside trans. Both callers in this form pass empty strings
    ''' for machinecode and capacity; prices go as Money and tax as Float.
    ''' </summary>
    Public Function insertstocktransferdetails(ByVal purpose As String, ByVal Name As String, _
                                          ByVal Transdate As DateTime, _
                                          ByVal machinecode As String, ByVal make As String, ByVal model As String, ByVal capacity As String, ByVal meslno As String, ByVal p_price As Double, ByVal s_price As Double, ByVal saletax As Double, ByVal transId As String, ByVal type As String) As Integer
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO STOCKTRANSFER_DETAILS(purpose, Name, Transdate, machinecode, make, model, capacity, meslno, p_price, s_price, saletax, transId,type) VALUES(@purpose, @Name, @Transdate, @machinecode, @make, @model, @capacity, @meslno,@p_price,@s_price,@saletax,@transId,@type)", con1, trans)
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        cmd.Parameters.Add("@Name", SqlDbType.VarChar, 250).Value = Name
        cmd.Parameters.Add("@Transdate", SqlDbType.DateTime, 250).Value = Transdate

        cmd.Parameters.Add("@machinecode", SqlDbType.VarChar, 250).Value = machinecode
        cmd.Parameters.Add("@make", SqlDbType.VarChar, 250).Value = make
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 250).Value = model
        cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 250).Value = capacity
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 250).Value = meslno

        cmd.Parameters.Add("@p_price", SqlDbType.Money, 250).Value = p_price
        cmd.Parameters.Add("@s_price", SqlDbType.Money, 250).Value = s_price
        cmd.Parameters.Add("@saletax", SqlDbType.Float, 250).Value = saletax


        cmd.Parameters.Add("@transId", SqlDbType.VarChar, 250).Value = transId
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 250).Value = type

        Dim i As Integer = cmd.ExecuteNonQuery()
        Return i
    End Function

    
    ''' <summary>
    ''' Builds the next id by counting master rows of the type and adding one, prefixed "ST" for
    ''' "Stock_Transfer" and "SR" otherwise. For example, with four saved Stock_Transfer rows the id
    ''' is ST5. The count runs on con.sqlcon, outside trans.
    ''' </summary>
    Public Function genid(ByVal type As String) As String
        Dim cmd As New SqlClient.SqlCommand("SELECT count(slno) FROM STOCKTRANSFER_MASTER where type=@type", con.sqlcon)
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 550).Value = type
        Dim id As Integer = 0
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim a = cmd.ExecuteScalar()
        con.sqlcon.Close()
        ' A DBNull result is treated as a count of zero, giving id 1.
        If IsDBNull(a) Then
            id = 1
        Else
            id = a + 1
        End If
        If type = "Stock_Transfer" Then
            Return "ST" & id
        Else
            Return "SR" & id
        End If
    End Function
   
    ''' <summary>
    ''' Loads makes (and, through the selection chain, models, serials and prices), purpose
    ''' suggestions and name suggestions matching cboType. It then shows the next id and loads the
    ''' current user's rights from the main form's user label.
    ''' </summary>
    Private Sub machineStockTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadcompany()
        autocompletepurpose1()
        If cboType.Text.Trim() = "Stock_Transfer" Then
            autocompletedistributer()
        Else
            autocompletename()
        End If
        txtPurpose.Focus()
        lblId.Text = genid(cboType.Text.Trim())
        User.SetUserRights(My.Forms.master1.lblUser.Text.Trim())
    End Sub
    ''' <summary>
    ''' Returns the form to new-entry mode: fields and grid cleared, Modify disabled, Submit enabled
    ''' and flag 0.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        clear()
        btnmodify.Enabled = False
        btnSubmit.Enabled = True
        flag = 0
    End Sub
    ''' <summary>
    ''' Besides clearing, shows a fresh id for the current type. The make, model, serial and price
    ''' boxes are left as they are.
    ''' </summary>
    Public Sub clear()
        dgv.Rows.Clear()
        txtName.Clear()
        txtPurpose.Clear()
        dtpstockdate.Value = Date.Today()
        lblId.Text = genid(cboType.Text.Trim())
    End Sub
    ''' <summary>
    ''' Runs on con1 inside trans, so a rolled-back transfer leaves no stock row behind.
    ''' </summary>
    Public Function insertstock(ByVal code As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal p_price As Double, ByVal s_price As Double, ByVal tax As Double, ByVal macid As String, ByVal uid As String, ByVal companyname As String, ByVal stocktype As String) As Integer
        ' Adds a machine row carrying the given stock type; the callers in this form pass empty
        ' macid, uid and companyname.
        Dim cmd As SqlClient.SqlCommand

        Dim qry As String = "insert into machine_stock(code,company,model,meslno,p_price,s_price,TAXper,stocktype,macid,uid,companyname) values(@code,@company,@model,@meslno,@p_price,@s_price,@taxper,@stocktype,@macid,@uid,@companyname)"
        cmd = New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = code
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@macid", SqlDbType.VarChar, 500).Value = macid
        cmd.Parameters.Add("@uid", SqlDbType.VarChar, 500).Value = uid
        cmd.Parameters.Add("@companyname", SqlDbType.VarChar, 1500).Value = companyname
        cmd.Parameters.Add("@stocktype", SqlDbType.VarChar, 500).Value = stocktype
        cmd.Parameters.Add("@p_price", SqlDbType.Money, 50).Value = p_price
        cmd.Parameters.Add("@s_price", SqlDbType.Money, 50).Value = s_price
        cmd.Parameters.Add("@taxper", SqlDbType.Float, 50).Value = tax

        Dim i As Integer = cmd.ExecuteNonQuery()
        Return (i)
    End Function


    ''' <summary>
    ''' Marks the machine out of stock (status 1) within trans. It returns the rows changed, which
    ''' feeds rval3 in a new save and rval4 in a modify.
    ''' </summary>
    Public Function updatestockTrue(ByVal company As String, ByVal model As String, ByVal slno As String) As Integer
        Dim cmd As SqlClient.SqlCommand

        Dim qry As String = "update machine_stock set status=1 where company=@company and model=@model and meslno=@meslno "
        cmd = New SqlClient.SqlCommand(qry, con1, trans)

        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = slno

        Dim i As Integer = cmd.ExecuteNonQuery()
        Return (i)

    End Function
    ''' <summary>
    ''' Marks stamping_details status 1 only where the machine is already stamped (stampstatus 1). A
    ''' machine with no stamped row returns 0, and neither save handler's commit depends on this
    ''' count.
    ''' </summary>
    Public Function updatestockTrueStampingStatus(ByVal company As String, ByVal model As String, ByVal slno As String) As Integer
        Dim cmd As SqlClient.SqlCommand

        Dim qry As String = "update stamping_details set status=1 where company=@company and model=@model and meslno=@meslno and stampstatus=1 "
        cmd = New SqlClient.SqlCommand(qry, con1, trans)

        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = slno

        Dim i As Integer = cmd.ExecuteNonQuery()
        Return (i)

    End Function
    ''' <summary>
    ''' Puts a machine back in stock, on con1 inside trans.
    ''' </summary>
    Public Function updatestockstatusFalse(ByVal company As String, ByVal model As String, ByVal slno As String) As Integer
        Dim cmd As SqlClient.SqlCommand

        ' btnmodify_Click uses this to undo an "ST" transfer's saved machines before the details
        ' are rewritten.
        Dim qry As String = "update machine_stock set status=0 where company=@company and model=@model and meslno=@meslno "
        cmd = New SqlClient.SqlCommand(qry, con1, trans)

        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = slno
        Dim i As Integer = cmd.ExecuteNonQuery()
        Return (i)
    End Function
    ''' <summary>
    ''' Reverses the status only for stamped rows, on con1 inside trans.
    ''' </summary>
    Public Function updatestockstatusFalseStampingStatus(ByVal company As String, ByVal model As String, ByVal slno As String) As Integer
        Dim cmd As SqlClient.SqlCommand

        ' Pairs with updatestockTrueStampingStatus, so only the rows that save could have changed
        ' are set back.
        Dim qry As String = "update stamping_details set status=0 where company=@company and model=@model and meslno=@meslno  and stampstatus=1"
        cmd = New SqlClient.SqlCommand(qry, con1, trans)

        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = slno
        Dim i As Integer = cmd.ExecuteNonQuery()
        Return (i)
    End Function
    ''' <summary>
    ''' For a machine still in stock (status 0), clears soldstatus and overwrites prices, tax and
    ''' stock type. Its own con1 and trans parameters hide the form's fields, and the count is
    ''' stored in the form field i.
    ''' </summary>
    Public Function addintostock(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal p_price As Double, ByVal s_price As Double, ByVal tax As Double, ByVal stocktype As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer

        Dim cmd As New SqlClient.SqlCommand("update machine_stock set soldstatus=0  , p_price=@p_price , s_price=@s_price , TAXper=@taxper, stocktype=@stocktype where company=@company and model=@model and meslno=@meslno and status=0", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno ", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@stocktype", SqlDbType.VarChar, 500).Value = stocktype
        cmd.Parameters.Add("@p_price", SqlDbType.Money, 50).Value = p_price
        cmd.Parameters.Add("@s_price", SqlDbType.Money, 50).Value = s_price
        cmd.Parameters.Add("@taxper", SqlDbType.Float, 50).Value = tax

        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Fills the price and tax boxes from an unsold stock row of the machine and locks them; if no
    ''' row exists, the boxes are unlocked for manual entry. When the row exists and cboType is not
    ''' "Stock_Transfer", Enter is disabled with a message that the machine is already in stock.
    ''' </summary>
    Public Function getmachinedetails(ByVal company As String, ByVal model As String, ByVal slno As String) As Integer
        qry = "select p_price,s_price,taxper from machine_stock where meslno=@slno and company=@company and model=@model and soldstatus=0 "
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@slno", SqlDbType.VarChar, 100).Value = slno
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 100).Value = model
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
        If dr.HasRows Then
            ' If several rows match, the values of the last row read stay in the boxes.
            Do While dr.Read
                txtPPrice.Text = (dr(0))
                txtSPrice.Text = (dr(1))
                txtTax.Text = (dr(2))

            Loop
            txtPPrice.ReadOnly = True
            txtSPrice.ReadOnly = True
            txtTax.ReadOnly = True
            If cboType.Text.Trim() = "Stock_Transfer" Then
                btnEnter.Enabled = True
            Else
                btnEnter.Enabled = False
                MsgBox("The machine already in stock")
            End If
        Else
            txtTax.ReadOnly = False
            txtPPrice.ReadOnly = False
            txtSPrice.ReadOnly = False
            btnEnter.Enabled = True

        End If
        dr.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Enter moves forward and Escape back along the entry order: purpose, name, date, make, model,
    ''' serial, purchase price, tax, selling price, then the Enter button. Purpose itself has no
    ''' Escape step.
    ''' </summary>
    Private Sub txtPurpose_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPurpose.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtName.Focus()
        End If
    End Sub

    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpstockdate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtPurpose.Focus()
        End If
    End Sub
    Private Sub dtpstockdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpstockdate.KeyDown

        If e.KeyCode = Keys.Enter Then
            cbocompany.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtName.Focus()
        End If
    End Sub
    Private Sub cbocompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbocompany.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbomodel.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            dtpstockdate.Focus()
        End If
    End Sub

    Private Sub cbomodel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbomodel.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSlno.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            cbocompany.Focus()
        End If
    End Sub
    Private Sub txtPPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTax.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtSlno.Focus()
        End If
    End Sub

    Private Sub txtTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTax.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSPrice.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtPPrice.Focus()
        End If
    End Sub

    Private Sub txtSPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnEnter.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtTax.Focus()
        End If
    End Sub
   
    ''' <summary>
    ''' Enter in the search box only moves focus to the Search button; the lookup runs when the
    ''' button is clicked.
    ''' </summary>
    Private Sub txtsearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnsearch.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Loads a saved transfer by the id typed in txtsearch: header fields from the master row, then
    ''' one grid row per detail row. It then switches to modify mode with Submit disabled. Only rows
    ''' with status 0 are found.
    ''' </summary>
    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        Dim dt1, dt2 As New DataTable
        dgv.Rows.Clear()
        dt1 = loadstocktransfermaster(txtsearch.Text.Trim().ToUpper(), cboType.Text.Trim())
        If dt1.Rows.Count > 0 Then
            txtPurpose.Text = dt1.Rows(0)(0)
            txtName.Text = dt1.Rows(0)(1)
            dtpstockdate.Value = dt1.Rows(0)(2)
            ' Column 4 of the master query is transId, so lblId shows the stored id.
            lblId.Text = dt1.Rows(0)(4)
            dt2 = loadstocktransferdetails(txtsearch.Text.Trim().ToUpper())
            For i As Integer = 0 To dt2.Rows.Count - 1
                dgv.Rows.Add()
                dgv.Rows(i).Cells("colItemSlno").Value = i + 1
                dgv.Rows(i).Cells("colMake").Value = dt2.Rows(i)(0)
                dgv.Rows(i).Cells("colModel").Value = dt2.Rows(i)(1)
                dgv.Rows(i).Cells("colMeSlno").Value = dt2.Rows(i)(2)
                dgv.Rows(i).Cells("colPrice").Value = dt2.Rows(i)(3)
                dgv.Rows(i).Cells("colSprice").Value = dt2.Rows(i)(4)
                dgv.Rows(i).Cells("colStax").Value = dt2.Rows(i)(5)

            Next
            btnSubmit.Enabled = False
            btnmodify.Enabled = True
            flag = 1
        Else
            MsgBox("such id does not Exist")
        End If

    End Sub
    ''' <summary>
    ''' Returns the open master rows for the id. Columns come back in the order purpose, Name,
    ''' Transdate, type, transId, and btnsearch_Click reads them by position.
    ''' </summary>
    Public Function loadstocktransfermaster(ByVal id As String, ByVal type As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter("SELECT  purpose, Name, Transdate, type, transId  FROM  STOCKTRANSFER_MASTER where transid=@transid and status=0 ", con.sqlcon)
        da.SelectCommand.Parameters.Add("@transid", SqlDbType.VarChar, 500).Value = id


        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Same positional contract: make, model, meslno, p_price, s_price and saletax at indexes 0 to
    ''' 5. These are used both to fill the grid and, in btnmodify_Click, to undo the old stock
    ''' changes.
    ''' </summary>
    Public Function loadstocktransferdetails(ByVal id As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter("SELECT  make, model, meslno, p_price, s_price, saletax, transId, status  FROM  STOCKTRANSFER_DETAILS where transid=@transid and status=0 ", con.sqlcon)
        da.SelectCommand.Parameters.Add("@transid", SqlDbType.VarChar, 500).Value = id


        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Deletes the open detail rows of the transfer within trans so the grid can be written back in
    ''' full. A transfer with no open detail rows returns 0, which ends the modify with a rollback.
    ''' </summary>
    Public Function Deletestocktransferdetails(ByVal id As String) As Integer
        Dim cmd As New SqlClient.SqlCommand("DELETE FROM STOCKTRANSFER_DETAILS where transid=@transid and status=0 ", con1, trans)
        cmd.Parameters.Add("@transid", SqlDbType.VarChar, 500).Value = id

        Dim i As Integer = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Rewrites a loaded transfer in one transaction. It first undoes the stock effect of the saved
    ''' details, then updates the master, deletes and reinserts the details from the grid, and
    ''' reapplies the stock effect. The commit depends on rval4 from the last machine's stock step;
    ''' anything else rolls back.
    ''' </summary>
    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        Dim rval1, rval2, rval3, rval4 As Integer
        If Not User.Right_To_Mod_Trn Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If cboType.Text.Trim() = "" Then
            MsgBox("Please Select the Type of transfer", MsgBoxStyle.Information, "Type")
            cboType.Focus()
            Exit Sub
        End If
        If txtPurpose.Text.Trim() = "" Then
            MsgBox("please Enter the Purpose", MsgBoxStyle.Information, "Purpose")
            txtPurpose.Focus()
            Exit Sub
        End If
        If txtName.Text.Trim() = "" Then
            MsgBox("please Enter the Purpose", MsgBoxStyle.Information, "Name")
            txtName.Focus()
            Exit Sub
        End If


        If dgv.Rows.Count = 1 Then
            MsgBox("Enter the Machine details", MsgBoxStyle.Information)
            cbocompany.Focus()
            Exit Sub
        End If
        Dim stocktype As String
        If cboType.Text.Trim() = "Stock_Transfer" Then
            stocktype = "ST"
        Else
            stocktype = "SR"

        End If

        Dim dt1 As New DataTable
        ' The old details are read on con.sqlcon, by the id in txtsearch, before the transaction
        ' starts, so they reflect the saved state rather than the grid.
        dt1 = loadstocktransferdetails(txtsearch.Text.Trim().ToUpper())
        Try
            con1.Open()
            trans = con1.BeginTransaction
            ' The undo mirrors the save. For "SR", machines that were put into stock are marked
            ' status 1; for "ST", machines taken out are set back to status 0 together with their
            ' stamped rows.
            If stocktype = "SR" Then
                For i As Integer = 0 To dt1.Rows.Count - 1
                    updatestockTrue(dt1.Rows(i)(0), dt1.Rows(i)(1), dt1.Rows(i)(2))
                Next
            Else
                For i As Integer = 0 To dt1.Rows.Count - 1
                    updatestockstatusFalse(dt1.Rows(i)(0), dt1.Rows(i)(1), dt1.Rows(i)(2))
                    updatestockstatusFalseStampingStatus(dt1.Rows(i)(0), dt1.Rows(i)(1), dt1.Rows(i)(2))
                Next
            End If
            rval1 = updatestocktransfermaster(txtPurpose.Text.Trim().ToUpper(), txtName.Text.Trim().ToUpper(), dtpstockdate.Text.Trim().ToUpper(), cboType.Text.Trim(), txtsearch.Text.Trim().ToUpper())

            If rval1 > 0 Then
                rval2 = Deletestocktransferdetails(txtsearch.Text.Trim())
            End If
            If rval2 > 0 Then
                For i As Integer = 0 To dgv.Rows.Count - 2
                    rval3 = insertstocktransferdetails(txtPurpose.Text.Trim().ToUpper(), txtName.Text.Trim().ToUpper(), dtpstockdate.Text.Trim().ToUpper(), "", dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, "", dgv.Rows(i).Cells("colMeSlno").Value, dgv.Rows(i).Cells("colPrice").Value, dgv.Rows(i).Cells("colSprice").Value, dgv.Rows(i).Cells("colStax").Value, txtsearch.Text.Trim().ToUpper(), stocktype)
                Next
            End If
            ' Same stock step as in btnSubmit_Click, except that no UpdateStampingDetails pass
            ' follows. Here rval4 takes the count of the last machine's stock update or insert,
            ' and the stamping calls do not affect the commit.
            If rval3 > 0 Then
                If stocktype = "SR" Then
                    For i As Integer = 0 To dgv.Rows.Count - 2
                        If checkduplicate(dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colMeSlno").Value) = "exist" Then
                            rval4 = addintostock(dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colMeSlno").Value, dgv.Rows(i).Cells("colPrice").Value, dgv.Rows(i).Cells("colSprice").Value, dgv.Rows(i).Cells("colStax").Value, stocktype, con1, trans)
                        Else
                            rval4 = insertstock(mac.getcode(dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, con1, trans), dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colMeSlno").Value, dgv.Rows(i).Cells("colPrice").Value, dgv.Rows(i).Cells("colSprice").Value, dgv.Rows(i).Cells("colStax").Value, "", "", "", stocktype)
                        End If
                    Next
                Else
                    For i As Integer = 0 To dgv.Rows.Count - 2
                        rval4 = updatestockTrue(dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colMeSlno").Value)
                        updatestockTrueStampingStatus(dgv.Rows(i).Cells("colMake").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colMeSlno").Value)
                    Next
                End If
            End If
            If rval4 > 0 Then
                trans.Commit()
                con1.Close()
                MsgBox("successfully Modified ")
                btnRefresh_Click(sender, e)
            Else
                trans.Rollback()
                con1.Close()
                MsgBox("The details were not saved")
            End If
        Catch ex As Exception
            trans.Rollback()
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reports "exist" when machine_stock holds a status-0 row with exactly this make, model and
    ''' serial, comparing in VB over all status-0 rows. It runs on con1 inside trans, so it must
    ''' only be called while a save transaction is open. The reader is closed before returning so
    ''' con1 can run the next command.
    ''' </summary>
    Public Function checkduplicate(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim result As String = "notexist"

        Dim cmd As New SqlClient.SqlCommand("select company,model,meslno from machine_stock where status=0", con1, trans)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        Do While dr.Read
            If dr(0) = company And dr(1) = model And dr(2) = slno Then
                result = "exist"
            End If
        Loop
        dr.Close()
        Return result
    End Function
    ''' <summary>
    ''' Same scan and result strings, over open stamping_details rows, also on con1 inside trans.
    ''' </summary>
    Public Function checkduplicateStamping(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim result As String = "notexist"

        Dim cmd As New SqlClient.SqlCommand("select company,model,meslno from stamping_details where status=0", con1, trans)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        Do While dr.Read
            If dr(0) = company And dr(1) = model And dr(2) = slno Then
                result = "exist"
            End If
        Loop
        dr.Close()
        Return result
    End Function
    ''' <summary>
    ''' Same scan and result strings, over open customer_records rows, also on con1 inside trans.
    ''' </summary>
    Public Function checkduplicateCustomer(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim result As String = "notexist"

        Dim cmd As New SqlClient.SqlCommand("select company,model,meslno from customer_records where status=0", con1, trans)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        Do While dr.Read
            If dr(0) = company And dr(1) = model And dr(2) = slno Then
                result = "exist"
            End If
        Loop
        dr.Close()
        Return result
    End Function
   
    

    ''' <summary>
    ''' Each model choice reloads the serial list for the current make and model.
    ''' </summary>
    Private Sub cbomodel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbomodel.SelectedIndexChanged
        Loadmeslno()
    End Sub
    ''' <summary>
    ''' Fills the serial combo from the in-stock list in new-entry mode, or from the list that also
    ''' includes the transfer's own serials in modify mode. Selecting index 0 triggers the price
    ''' lookup through SelectedIndexChanged.
    ''' </summary>
    Public Sub Loadmeslno()
        Dim dt As New ArrayList
        txtSlno.Items.Clear()
        If flag = 0 Then
            dt = Loadmeslno(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper())
        Else
            dt = Loadmeslnomodify(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtsearch.Text.Trim().ToUpper())
        End If
        
        For i As Integer = 0 To dt.Count - 1
            txtSlno.Items.Add(dt(i))
        Next
        ' Empty-list guard as in loadcompany.
        Try
            txtSlno.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter in the serial box looks up prices for the typed or chosen serial, so a serial typed by
    ''' hand still fills or unlocks the price boxes.
    ''' </summary>
    Private Sub txtSlno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSlno.KeyDown

        If e.KeyCode = Keys.Enter Then
            getmachinedetails(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtSlno.Text.Trim().ToUpper())
            txtPPrice.Focus()
        End If
        
    End Sub

  
    ''' <summary>
    ''' Leaving the box repeats the lookup, so a serial changed by typing is checked even without
    ''' Enter. Focus is then moved to purchase price.
    ''' </summary>
    Private Sub txtSlno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSlno.Leave
        getmachinedetails(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtSlno.Text.Trim().ToUpper())
        txtPPrice.Focus()
    End Sub

    ''' <summary>
    ''' Picking from the list runs the same lookup, so one change can run it from Enter, Leave and
    ''' this event alike.
    ''' </summary>
    Private Sub txtSlno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlno.SelectedIndexChanged
        getmachinedetails(cbocompany.Text.Trim().ToUpper(), cbomodel.Text.Trim().ToUpper(), txtSlno.Text.Trim().ToUpper())
        txtPPrice.Focus()
    End Sub
End Class
