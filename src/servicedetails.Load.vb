' Loads the service details form and fills it from the service and complaint tables. On load it
' resets the controls, fills the company list, shows the financial year and calls
' LoadComplaints2Grid to list open complaints. LoadComplaint fills the customer fields for the
' number typed in txtCmpNo by calling loadreport. What loadreport returns depends on whether
' bntcompleted is enabled, and the load handler enables it before any lookup runs.
Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class servicedetails
    Inherits System.Windows.Forms.Form

    Private Sub servicedetails_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Only a plain Ctrl+F triggers the search, because Modifiers must equal Control exactly;
        ' Ctrl+Shift+F does nothing.
        If e.KeyCode = Keys.F AndAlso e.Modifiers = Keys.Control Then
            FindEntry()
        End If
    End Sub

    Private Sub assignwork_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rbno.Focus()


        txtservicecharge.Text = 0
        txtverification.Text = 0
        ' bntcompleted is enabled again at the end of this handler, so loadreport always sees it
        ' enabled after load.
        bntcompleted.Enabled = False

        GroupBox7.Enabled = False
        rb2.Checked = True
        colcno.Visible = False
        GroupBox1.Enabled = False
        rbno1.Checked = True
        Button1.Enabled = False
        lblcno.Visible = False
        lblsno.Visible = False
        dtpstamp_ValueChanged(sender, e)

        autocompletepanchayath()
        autocompletecompany()
        lblRctNo.Text = ""
        lblTYpe.Text = ""
        DtCmpDate.Value = Now
        Dim fyear = New DataTable
        fyear = fc.fetch_fina_year()
        Try
            ' Joins the first two columns of the first row with a slash. If the table has no rows,
            ' the exception is caught and the user is told to set the year.
            txtfyear.Text = fyear.Rows(0).Item(0) & "/" & fyear.Rows(0).Item(1)
        Catch ex As System.IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)

        End Try
        AutoCompleteFields(txtCmpNo)
        User.SetUserRights(master1.lblUser.Text.Trim)
        ' The incentive controls are only ever shown here, never hidden, so their default
        ' visibility applies when incentives are off.
        If Enable_Incentive() = True Then
            lblIncentive.Visible = True
            txtIncentive.Visible = True
        End If

        bntcompleted.Enabled = True
        btnReprint.Enabled = True
        dtppDate.Focus()
        ExpCtrl.Expanded = False
        ExpCtrl.Enabled = True

        ' With no filter given, the grid lists every complaint whose service is not completed.
        Me.LoadComplaints2Grid()
    End Sub

    Sub autocompletecompany()
        Dim cmp = New ArrayList
        cboCompany.Items.Clear()
        cmp = mac.Autocompletecompany
        For i = 0 To cmp.Count - 1
            cboCompany.Items.Add(cmp(i))
        Next
        Try
            ' An empty list makes this assignment throw, and the empty Catch leaves the combo with
            ' no selection.
            cboCompany.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

    Sub loadspares(ByVal EngName As String)
        Dim cmp = New ArrayList
        cmbspare.Items.Clear()
        cmp.Clear()
        ' Category and subcategory are trimmed and upper-cased before the lookup; the engineer
        ' name is passed as given.
        cmp = se.fetchsparesByEng(cmbCategory.Text.Trim.ToUpper, cmbSubcategory.Text.Trim.ToUpper, EngName)
        For i = 0 To cmp.Count - 1
            cmbspare.Items.Add(cmp(i))
        Next
        Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Function LoadComplaint() As DataTable
        Dim i As Integer
        Try
            Dim cmp = New DataTable
            cmp.Rows.Clear()
            dgviewspares.Rows.Clear()
            dgviewspare.Rows.Clear()
            cmp = Me.loadreport(txtCmpNo.Text.Trim.ToUpper)
            If cmp.Rows.Count > 0 Then
                ' Indexes follow loadreport's column list: 1 engname, 2 custname, 3 custaddress, 4
                ' place, 5 phone, 9 complaint.
                lblEngg.Text = cmp.Rows(0).Item(1)
                txtcustname.Text = cmp.Rows(0).Item(2)
                txtPlace.Text = cmp.Rows(0).Item(4)
                txtphone.Text = cmp.Rows(0).Item(5)

                txtcomplaint.Text = cmp.Rows(0).Item(9)
                txtcustaddress.Text = cmp.Rows(0).Item(3)
                ' i is never assigned, so it is 0 and this reads the first row like the lines
                ' around it. Column 14 is the complaint date.
                DtCmpDate.Value = cmp.Rows(i)(14)
                lblTYpe.Text = cmp.Rows(0).Item(15)
                lblRctNo.Text = cmp.Rows(0).Item(16)
                Button1.Enabled = True
                cboCompany.Focus()
            Else
                MsgBox("Complaint does not Exist", MsgBoxStyle.Information)

                lblEngg.Text = ""
                txtcustname.Text = ""
                txtPlace.Text = ""
                txtphone.Text = ""
                txtcomplaint.Text = ""
                txtcustaddress.Text = ""
                Button1.Enabled = False
                txtCmpNo.Focus()
                txtcustname.Clear()

            End If
            ' The table is returned even when empty, so callers must check its row count.
            Return cmp
        Catch ex As Exception
            lblEngg.Text = ""
            txtcustname.Text = ""
            txtPlace.Text = ""
            txtphone.Text = ""
            txtcomplaint.Text = ""
            txtcustaddress.Text = ""
            Button1.Enabled = False
            MsgBox(ex.Message)

        End Try
    End Function

    Function loadreport(ByVal CmpNO As String) As DataTable
        Try
            Dim dt = New DataTable
            dt.Rows.Clear()
            Dim sql As String
            ' While bntcompleted is enabled, only services not yet marked completed are matched.
            ' Otherwise completed ones are included too.
            If bntcompleted.Enabled = True Then
                sql = "select s.serviceno,s.engname,c.custname,c.custaddress,c.custplace,c.custphone,c.company,c.model,c.meslno,c.complaint,c.cno,c.amctodate,c.withspare,c.servicestatus,c.cdate,c.type,c.receiptno from service_details s,complaint_records c where  c.cno=s.cno and s.completed='no' and c.status=0 and s.status=0 and c.cno=@cno"
            Else
                sql = "select s.serviceno,s.engname,c.custname,c.custaddress,c.custplace,c.custphone,c.company,c.model,c.meslno,c.complaint,c.cno,c.amctodate,c.withspare,c.servicestatus,c.cdate,c.type,c.receiptno from service_details s,complaint_records c where  c.cno=s.cno  and c.status=0 and s.status=0 and c.cno=@cno"
            End If

            Dim da = New SqlDataAdapter(sql, con.sqlcon)
            da.SelectCommand.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = CmpNO
            ' The connection is opened only when closed and is closed after Fill, so a connection
            ' that was already open ends up closed.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            con.sqlcon.Close()
            ' On any error the function falls through and returns Nothing, so LoadComplaint's
            ' Catch clears the fields.
            Return dt
        Catch ex As Exception

        End Try
    End Function


    Public Function LoadComplaints2Grid(Optional ByVal Whr As String = "")
        Try
            Dim dt = New DataTable
            dt.Rows.Clear()
            ' Whr is appended after the fixed filters, so it must begin with AND. It may refer to
            ' @name, which is bound on the next line. The complaint number is cast to integer, so
            ' order by 1 sorts numerically: 9 comes before 10.
            Dim da = New SqlDataAdapter("select CAST(c.cno AS integer) AS receiptno,c.custname from service_details s,complaint_records c where  c.cno=s.cno and s.completed='no' and c.status=0 and s.status=0 " & Whr & "  order by 1", con.dupcon)
            ' A search of "ab" binds "AB%", a prefix match for a LIKE clause in Whr.
            da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = txtSearch.Text.Trim.ToUpper & "%"
            da.Fill(dt)
            dgvcmp.Rows.Clear()
            For i = 0 To dt.Rows.Count - 1
                dgvcmp.Rows.Add()
                ' Column 0 shows the text Select; column 1 holds the complaint number and column 2
                ' the customer name.
                dgvcmp.Rows(i).Cells(0).Value = "Select"
                dgvcmp.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                dgvcmp.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
            Next
        Catch ex As Exception

        End Try
    End Function

End Class
