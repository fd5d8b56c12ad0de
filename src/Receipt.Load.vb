' Loads the receipt form and switches its inputs between payment modes. On load, the form shows a
' new id and the financial year, fills the destination bank list and disables the bank fields. It
' then selects rb1, loads the grid and autocomplete sources, and applies the user's rights. Bank,
' account and station lookups read distinct values from rows with status 0 through the shared
' con.dupcon. Each lookup opens that connection only if it is closed, and closes it after filling.
' The rb1 to rb4 handlers enable or disable fields for each mode. rb1 also checks the cash-in-hand
' balance and blocks payment entry when it is zero.
Imports System.Data.SqlClient

Partial Public Class Receipt
    Inherits System.Windows.Forms.Form

    Private Sub payment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnPay.Enabled = True
        Dim id As String
        Dim dt As DataTable
        id = generateid1()
        txtid.Text = id
        dt = New DataTable
        dt = fc.fetch_fina_year()
        Try
            ' Joins the first row's first two columns with a slash, so values A and B show as
            ' "A/B". With no rows, Rows(0) throws IndexOutOfRangeException, which is caught,
            ' leaving txtfyear as it was.
            txtfyear.Text = dt.Rows(0)(0) & ("/") & dt.Rows(0)(1)
        Catch ex As IndexOutOfRangeException

        End Try
        loadbankname()
        txtbank.Enabled = False
        txtcno.Enabled = False
        txtPayment.Enabled = False
        txtcamt.Enabled = False
        txtPayment.Enabled = False
        ExpandablePanel1.Expanded = False
        ExpandablePanel1.Enabled = False
        btnmodify.Enabled = False
        txttobank.Enabled = False
        txtaccno.Enabled = False
        cbobranch.Enabled = False

        ' rb2 to rb6 are cleared before rb1 is checked. When rb1 changes to checked, its handler
        ' runs the cash-in-hand check.
        rb2.Checked = False
        rb3.Checked = False
        rb4.Checked = False
        rb5.Checked = False
        rb6.Checked = False

        txtPayment.Enabled = True
        rb1.Checked = True
        cbostation.Focus()
        loadgrid()

        Dim source As AutoCompleteStringCollection = New AutoCompleteStringCollection
        ' The collection returned by autocompletebank replaces the empty one created above.
        source = autocompletebank()
        txtbank.AutoCompleteCustomSource = source
        txtbank.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtbank.AutoCompleteSource = AutoCompleteSource.CustomSource
        cbostation.Focus()
        ' Rights are looked up by the trimmed user name shown in master1's label.
        User.SetUserRights(master1.lblUser.Text.Trim)
        autocompletePurpose()
        autocompleteName()
        autocompletebank()
    End Sub

    Public Function getbankname1() As DataTable
        getbankname1 = New DataTable
        Dim cmd As SqlDataAdapter
        ' Returns one row per distinct bank name. The connection is closed after the fill even if
        ' it was already open beforehand.
        cmd = New SqlDataAdapter("select distinct(bname) from bankcreation where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        cmd.Fill(getbankname1)
        con.dupcon.Close()
    End Function

    Public Sub loadbankname()
        Dim dt As DataTable
        dt = New DataTable
        dt = getbankname1()
        txttobank.Items.Clear()
        ' Each row's first column becomes one item; an empty result leaves the list empty.
        For i = 0 To dt.Rows.Count - 1
            txttobank.Items.Add(dt.Rows(i)(0))
        Next
    End Sub

    Public Function getaccno(ByVal bname As String, ByVal place As String) As DataTable
        getaccno = New DataTable
        Dim cmd As SqlDataAdapter
        ' Both filters are passed as varchar parameters of size 500. Only accounts matching both
        ' the bank name and the place are returned.
        cmd = New SqlDataAdapter("select distinct(accno) from bankcreation where bname=@bname and place=@place and status=0", con.dupcon)
        cmd.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        cmd.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        cmd.Fill(getaccno)
        con.dupcon.Close()
    End Function

    Public Sub loadaccno()
        Dim dt As DataTable
        dt = New DataTable
        ' Uses the current text of txttobank and cbobranch, so both should be set before this is
        ' called.
        dt = getaccno(txttobank.Text.Trim, cbobranch.Text.Trim)
        txtaccno.Items.Clear()
        For i = 0 To dt.Rows.Count - 1
            txtaccno.Items.Add(dt.Rows(i)(0))
        Next
    End Sub

    Public Function getstationname() As DataTable
        getstationname = New DataTable
        Dim cmd As SqlDataAdapter
        ' Same connection handling as the bank lookups, reading distinct station names from
        ' otherstationstock.
        cmd = New SqlDataAdapter("select distinct(stationname) from otherstationstock where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        cmd.Fill(getstationname)
        con.dupcon.Close()
    End Function

    ''' <summary>
    ''' In rb1 mode, the cheque and bank fields are cleared and bank and cheque number read "Nil".
    ''' Payment entry depends on the cash balance.
    ''' </summary>
    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        If rb1.Checked = True Then
            txtPayment.Clear()
            txtbank.Clear()
            txtcno.Clear()
            txtcamt.Clear()
            txtcamt.Enabled = False
            txtPayment.Enabled = True
            rb5.Checked = False
            rb6.Checked = False
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            txttobank.Items.Clear()
            txtaccno.Items.Clear()
            cbobranch.Items.Clear()
            txtaccno.Enabled = False
            txttobank.Enabled = False
            cbobranch.Enabled = False
            dtpcdate.Enabled = False
            txtbank.Text = "Nil"
            txtcno.Text = "Nil"
            Dim balance As Integer
            ' Any exception leaves balance at 0, so a failed check is handled like a zero balance
            ' and payment entry is disabled.
            Try
                con1.Open()
                trans = con1.BeginTransaction
                balance = cashstatuscheck(com.fetch_company)
                con1.Close()
            Catch ex As Exception
                con1.Close()
            End Try
            ' With a zero balance the user is told to enter the cash-in-hand amount first. The
            ' handler then exits with txtPayment disabled.
            If balance = 0 Then
                MsgBox("Please enter the cashinhand amount", MsgBoxStyle.Information, "cash in hand entry")
                txtPayment.Enabled = False
                Exit Sub
            Else
                ' A non-zero balance loads the company's cash-in-hand figures and allows payment
                ' entry.
                getcashinhand(com.fetch_company)
                txtPayment.Enabled = True
            End If
        Else
            txtPayment.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' rb2 enables txtbank, txtcno, txtcamt and dtpcdate plus the destination bank fields, and
    ''' disables txtPayment. The bank list is reloaded so it is filled again after rb1 cleared it.
    ''' </summary>
    Private Sub rb2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        If rb2.Checked Then
            txttobank.Text = ""
            cbobranch.Text = ""
            txtaccno.Text = ""
            txtPayment.Clear()
            txtbank.Clear()
            txtcno.Clear()
            txtcamt.Clear()
            txtbank.Enabled = True
            txtcno.Enabled = True
            txtcamt.Enabled = True
            dtpcdate.Enabled = True
            txtPayment.Enabled = False
            rb5.Checked = False
            rb6.Checked = False
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            txtaccno.Enabled = True
            txttobank.Enabled = True
            cbobranch.Enabled = True
            loadbankname()
        Else
            txtbank.Enabled = False
            txtcno.Enabled = False
            txtcamt.Enabled = False
            txtPayment.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' rb3 is like rb2, except txtcno is disabled and set to "Nil" and dtpcdate is disabled.
    ''' </summary>
    Private Sub rb3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        If rb3.Checked Then
            txtPayment.Clear()
            txtbank.Clear()
            txtcno.Clear()
            txtcamt.Clear()
            txtbank.Enabled = True
            txtcamt.Enabled = True
            txtcno.Enabled = False
            txtPayment.Enabled = False
            rb5.Checked = False
            rb6.Checked = False
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            txtcno.Text = "Nil"
            txtaccno.Enabled = True
            txttobank.Enabled = True
            cbobranch.Enabled = True
            dtpcdate.Enabled = False
            loadbankname()
        Else
            txtbank.Enabled = False
            txtcno.Enabled = False
            txtcamt.Enabled = False
            txtPayment.Enabled = False
        End If
    End Sub

    Private Sub rb4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb4.CheckedChanged
        If rb4.Checked = True Then
            txtPayment.Clear()
            txtbank.Clear()
            txtcno.Clear()
            txtcamt.Clear()
            ' rb4 selects rb5 and opens ExpandablePanel1. rb1, rb2 and rb3 each uncheck rb5 and
            ' rb6 when they are chosen.
            rb5.Checked = True
            txtPayment.Enabled = True
            ExpandablePanel1.Enabled = True
            ExpandablePanel1.Expanded = True
            txtaccno.Enabled = False
            txttobank.Enabled = False
            cbobranch.Enabled = False
            ' Because rb5 was just checked, this branch runs and re-enables the destination fields
            ' that were disabled just above.
            If rb5.Checked = True Then
                txtaccno.Enabled = True
                txttobank.Enabled = True
                cbobranch.Enabled = True
            End If
            loadbankname()
        Else
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the entry fields, the id and the station to empty. It does not change the radio
    ''' buttons or generate a new id.
    ''' </summary>
    Public Sub clear()
        txtincharge.Text = ""
        txtbank.Text = ""
        txtcamt.Text = ""
        txtcno.Text = ""
        txtPayment.Text = ""
        txttobank.Text = ""
        txtaccno.Text = ""
        txtid.Text = ""
        cbobranch.Text = ""
        cbostation.Text = ""
        cbostation.Clear()
    End Sub

End Class
