' Handles the customer-and-machine part of the service entry form. As the customer, place, company
' and model are entered, the serial-number list is filled from stamping_details, falling back to
' customer_records when that finds nothing. FetchMachineID resolves a machine id with the same
' two-table order. IsDupMachine checks whether a serial is already held by a different customer.
' The insert and update helpers run on a connection and transaction supplied by the caller, so the
' caller commits or rolls back. The KeyDown handlers chain the fields so Enter moves forward and
' Escape moves back.
Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class servicedetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the serial so a serial picked for the previous model is not kept for a new one; the
    ''' list is rebuilt when the serial box next gets focus.
    ''' </summary>
    Private Sub cboModel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboModel.TextChanged
        txtSlNo.Text = ""
    End Sub

    ''' <summary>
    ''' Rebuilds the serial list each time the box is entered, using the uppercased, trimmed
    ''' customer name, place, company and model. Only rows with status 0 are offered. Any database
    ''' error is swallowed, leaving the box empty.
    ''' </summary>
    Private Sub txtSlNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSlNo.GotFocus
        Try
            txtSlNo.Text = ""
            txtSlNo.Items.Clear()
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("SELECT  meslno FROM  stamping_details WHERE (name = @name) AND (company = @company) AND (place = @place) AND (model = @model) AND (status = 0) ", con.dupcon)
            da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = txtcustname.Text.Trim.ToUpper
            da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = txtPlace.Text.Trim.ToUpper
            da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = cboCompany.Text.Trim.ToUpper
            da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = cboModel.Text.Trim.ToUpper
            da.Fill(dt)
            For i As Integer = 0 To dt.Rows.Count - 1
                txtSlNo.Items.Add(dt.Rows(i).Item(0))
            Next
            ' Preselects the first serial. When no row came back, Items(0) throws and the empty
            ' catch leaves the text blank.
            Try
                txtSlNo.Text = txtSlNo.Items(0)
            Catch ex As Exception

            End Try
            ' Falls back to customer_records only when stamping_details had no match. The same
            ' table is filled, so the list holds rows from one source only.
            If dt.Rows.Count = 0 Then
                Dim da1 As New SqlDataAdapter("SELECT  meslno FROM  customer_records WHERE (name = @name) AND (company = @company) AND (place = @place) AND (model = @model) AND (status = 0) ", con.dupcon)
                da1.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = txtcustname.Text.Trim.ToUpper
                da1.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = txtPlace.Text.Trim.ToUpper
                da1.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = cboCompany.Text.Trim.ToUpper
                da1.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = cboModel.Text.Trim.ToUpper
                da1.Fill(dt)
                For i As Integer = 0 To dt.Rows.Count - 1
                    txtSlNo.Items.Add(dt.Rows(i).Item(0))
                Next
                Try
                    txtSlNo.Text = txtSlNo.Items(0)
                Catch ex As Exception

                End Try


            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter moves on to the add button and Escape returns to the model box.
    ''' </summary>
    Private Sub txtSlNo_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSlNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnAmcAdd.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cboModel.Focus()
        End If
    End Sub

    Private Sub txtSlNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSlNo.SelectedIndexChanged
    End Sub


    ''' <summary>
    ''' Returns the machine id for an active company, model and serial. If several rows match, the
    ''' last one read wins because each Read overwrites the result.
    ''' </summary>
    Public Function FetchMachineID(company As String, model As String, slno As String) As String
        Dim com As New SqlCommand("select machine_id from stamping_details where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon)
        com.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        com.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        com.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno
        Dim dr As SqlDataReader = com.ExecuteReader
        Try
            While dr.Read
                FetchMachineID = dr.Item(0)
            End While
        Finally
            dr.Close()
        End Try
        ' With no row read, the result is still Nothing, and in VB Nothing = "" is True. So an
        ' empty lookup falls through to customer_records. An empty id stored in stamping_details
        ' does the same.
        If FetchMachineID = "" Then
            Dim com1 As New SqlCommand("select machine_id from customer_records where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon)
            com1.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            com1.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            com1.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno
            Dim dr1 As SqlDataReader = com1.ExecuteReader
            While dr1.Read
                FetchMachineID = dr1.Item(0)
            End While
            dr1.Close()
        End If
    End Function

    Private Sub btnAmcAdd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAmcAdd.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtSlNo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reports True when an active row with this company, model and serial exists whose name and
    ''' place both differ from the given ones. A row that shares either the name or the place is not
    ''' counted.
    ''' </summary>
    Public Function IsDupMachine(ByVal Customer As String, ByVal Place As String, ByVal Phone As String, ByVal Company As String, ByVal Model As String, ByVal MeslNo As String) As Boolean

        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select * from stamping_details where  (name<>@customer and place<>@place) and company=@company and model=@model and meslno=@meslno and status=0 ", con.sqlcon)
        da.SelectCommand.Parameters.Add("@Customer", SqlDbType.VarChar, 500).Value = Customer
        da.SelectCommand.Parameters.Add("@Place", SqlDbType.VarChar, 500).Value = Place
        da.SelectCommand.Parameters.Add("@Phone", SqlDbType.VarChar, 500).Value = Phone
        da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = Company
        da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 500).Value = Model
        da.SelectCommand.Parameters.Add("@MeslNo", SqlDbType.VarChar, 500).Value = MeslNo

        ' Opens the shared connection only when it is closed. It is closed again after the fill,
        ' whether or not this method opened it.
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon().Open()
        End If

        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            ' Looks only at the first column of the first row. A null there counts as no
            ' duplicate; otherwise 1 is converted to True.
            If dt.Rows(0).Item(0) Is DBNull.Value Then
                IsDupMachine = False
            Else
                IsDupMachine = 1
            End If
        Else
            IsDupMachine = False
        End If
        con.sqlcon().Close()
        Return IsDupMachine
    End Function

    ''' <summary>
    ''' Enter on the date moves to the complaint number box.
    ''' </summary>
    Private Sub dtppDate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtppDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCmpNo.Focus()
        End If
    End Sub

    Private Sub dtppDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtppDate.ValueChanged

    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub

    ''' <summary>
    ''' Enter moves to the address and Escape goes back to the complaint number. Together with the
    ''' handlers below, this forms the chain complaint no, name, address, place, phone, company.
    ''' </summary>
    Private Sub txtcustname_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcustname.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcustaddress.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtCmpNo.Focus()
        End If
    End Sub

    Private Sub txtcustname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcustname.TextChanged

    End Sub

    Private Sub txtcustaddress_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcustaddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPlace.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtcustname.Focus()
        End If
    End Sub

    Private Sub txtcustaddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcustaddress.TextChanged

    End Sub

    Private Sub txtPlace_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPlace.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtphone.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtcustaddress.Focus()
        End If
    End Sub

    Private Sub txtphone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtphone.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboCompany.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtPlace.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Updates the active service_details row for a complaint and returns the number of rows
    ''' changed, so 0 means no match. It runs inside the caller's transaction on con1. The row is
    ''' chosen by the complaint number typed in txtCmpNo.
    ''' </summary>
    Function updateservicedetails1(ByVal servicecharge As Double, ByVal servicetype As String, ByVal sparesreplaced As String, ByVal sparecost As Double, ByVal totamt As Double, ByVal serviceno As Integer, ByVal verificationfee As Double, ByVal completed As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim com As New SqlCommand("update service_details set servicecharge=@servicecharge,servicetype=@servicetype,sparesreplaced=@sparesreplaced,sparecost=@sparecost,totamt=@totamt,completed=@completed,verificationfee=@verificationfee , servicedate=@servicedate where status=0 and cno=@serviceno", con1, trans)
        com.Parameters.Add("@servicecharge", SqlDbType.Money, 400).Value = servicecharge
        com.Parameters.Add("@sparecost", SqlDbType.Money, 400).Value = sparecost
        com.Parameters.Add("@sparesreplaced", SqlDbType.Char, 400).Value = sparesreplaced
        com.Parameters.Add("@servicetype", SqlDbType.VarChar, 400).Value = servicetype
        com.Parameters.Add("@completed", SqlDbType.VarChar, 400).Value = completed
        com.Parameters.Add("@serviceno", SqlDbType.BigInt, 400).Value = txtCmpNo.Text.Trim.ToUpper
        com.Parameters.Add("@totamt", SqlDbType.Money, 400).Value = totamt
        com.Parameters.Add("@verificationfee", SqlDbType.Money, 400).Value = verificationfee
        ' Passes the short date string, so the stored service date has no time of day. For
        ' example, a picker value of 5:30 PM is saved as midnight of that day.
        com.Parameters.Add("@servicedate", SqlDbType.DateTime).Value = dtppDate.Value.ToShortDateString
        Dim i As Integer = com.ExecuteNonQuery
        Return i
    End Function

    ''' <summary>
    ''' A new place clears the spares grid so spares listed for another customer do not carry over.
    ''' </summary>
    Private Sub txtPlace_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlace.TextChanged
        dgviewspare.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Only a click in column 0 acts. Column 1 of the clicked row supplies the complaint number
    ''' that LoadComplaint then loads, before the panel collapses. A failure while loading the
    ''' engineer's categories is ignored.
    ''' </summary>
    Private Sub dgvcmp_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvcmp.CellContentClick
        If e.ColumnIndex = 0 Then
            txtCmpNo.Text = dgvcmp.CurrentRow.Cells(1).Value
            LoadComplaint()
            ExpCtrl.Expanded = False
            Try
                LoadCategory(lblEngg.Text.Trim.ToUpper)
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Collapses the complaint picker panel when it loses focus.
    ''' </summary>
    Private Sub ExpCtrl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpCtrl.LostFocus
        ExpCtrl.Expanded = False
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        LoadComplaints2Grid(" and c.custname like @name ")
    End Sub
    ''' <summary>
    ''' Inserts one customer_records row inside the caller's transaction and returns the rows
    ''' affected, normally 1. The shipping fields map to the Sh* columns and the billing mobile maps
    ''' to billmobile.
    ''' </summary>
    Function insertcustomerrecordsService(ByVal name As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal tin As String, ByVal cst As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal custtype As String, ByVal Saddress As String, ByVal Smobile As String, ByVal Semail As String, ByVal Splace As String, ByVal Sphone As String, ByVal Bmobile As String, ByVal CustID As String, ByVal EngName As String, ByVal Machine_ID As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim com As New SqlCommand("INSERT INTO customer_records(name, address, place, phone, tin, cst, company, model, meslno,customertype,Shipaddress, Shphone, shmobile, shemail,shplace, billmobile,Machine_ID)vALUES(@name, @address, @place, @phone, @tin, @cst, @company, @model, @meslno,@customertype,@Shipaddress, @Shphone, @shmobile, @shemail,@shplace, @billmobile,@Machine_ID)", con1, trans)
        com.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        com.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        com.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        com.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        com.Parameters.Add("@address", SqlDbType.VarChar, 200).Value = address
        com.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = place
        com.Parameters.Add("@phone", SqlDbType.VarChar, 200).Value = phone
        com.Parameters.Add("@tin", SqlDbType.VarChar, 200).Value = tin
        com.Parameters.Add("@customertype", SqlDbType.VarChar, 500).Value = custtype
        com.Parameters.Add("@cst", SqlDbType.VarChar, 200).Value = cst
        com.Parameters.Add("@Shipaddress", SqlDbType.VarChar, 1500).Value = Saddress
        com.Parameters.Add("@Shphone", SqlDbType.VarChar, 500).Value = Sphone
        com.Parameters.Add("@shmobile", SqlDbType.VarChar, 500).Value = Smobile
        com.Parameters.Add("@shemail", SqlDbType.VarChar, 500).Value = Semail
        com.Parameters.Add("@billmobile", SqlDbType.VarChar, 500).Value = Bmobile
        com.Parameters.Add("@shplace", SqlDbType.VarChar, 500).Value = Splace
        com.Parameters.Add("@Machine_ID", SqlDbType.VarChar, 500).Value = Machine_ID
        com.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustID
        Dim a As Object = com.ExecuteNonQuery()
        Return a
    End Function

    ''' <summary>
    ''' Returns the custid of every active record with this exact name and place. The table may hold
    ''' zero or several rows, so the caller must handle both.
    ''' </summary>
    Function GetCustID(ByVal Name As String, ByVal Place As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select custid from customer_records where status=0 and name=@name and place=@place", con.dupcon)
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = Name
        da.SelectCommand.Parameters.Add("@Place", SqlDbType.VarChar, 500).Value = Place
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Increments the counter in the machineid table inside the shared transaction. It is meant to
    ''' follow a successful use of the value read by GenerateMachineID.
    ''' </summary>
    Private Function UpdateMachineID() As Integer
        Dim cmd2 As New SqlCommand("update  machineid set no=no+1 ", con1, trans)
        Dim b As Integer = cmd2.ExecuteNonQuery
    End Function

    ''' <summary>
    ''' Reads the current counter. ExecuteScalar runs a second time when the first result is not
    ''' DBNull; a DBNull counter yields 1.
    ''' </summary>
    Private Function GenerateMachineID() As Integer
        Dim cmd As New SqlCommand("select no from machineid  ", con.dupcon)
        Dim i = IIf(Not IsDBNull(cmd.ExecuteScalar), cmd.ExecuteScalar, 1)
        Return CInt(i)

    End Function
    ''' <summary>
    ''' Closes this form, then shows the tax report set up for service transactions, placed 25
    ''' pixels from the top of the screen.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        composition_tax_report.Trn_Type = "service"
        composition_tax_report.Label3.Text = "Service Tax Report"
        composition_tax_report.Show()
        composition_tax_report.Location = New Point(0, 25)
    End Sub


End Class
