' Prepares the purchase accounts form when it loads. It fills the autocomplete lists for the
' supplier, group and bank fields from the database, puts the controls into a fresh entry state,
' and shows a serial number, an id and the financial year. The two list queries each open the
' shared connection only if it is closed and close it when done, so they run one after another. A
' database error closes the form, but user rights are still applied afterwards from whichever
' master form is visible.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data
Partial Public Class purchaseaccounts
    Inherits System.Windows.Forms.Form

    Private Sub purchaseaccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            autocompletename()
            autocompleteGroup()
            rb1.Checked = True
            colslno.Visible = False
            colmodify.Visible = False
            btnmodify.Enabled = False
            autocompletebank()
            lblno.Text = pa.fetchslno()
            lblid.Text = op.gen_id()
            ' The debtor flag starts off, and the receipt amount stays hidden with a value of
            ' 0.00.
            CheckIsDebtor = False
            lblRctAmt.Visible = False
            txtRctAmt.Visible = False
            txtRctAmt.Text = "0.00"

            changes()
            txtGroup.Focus()
            Dim dt As New DataTable
            dt = fc.fetch_fina_year()
            Try
                ' Shows the first two columns of the first row joined by a slash. If no year row
                ' exists, the row lookup throws, a prompt appears, and loading carries on.
                txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
            Catch ex As IndexOutOfRangeException
                MsgBox("Please set the financial year", MsgBoxStyle.Information)
            End Try

        Catch ex As SqlException
            ' The form closes before the error text is shown. The rights step below still runs.
            Me.Close()
            MsgBox(ex.Message)
        End Try
        If master1.Visible Then
            User.SetUserRights(master1.lblUser.Text.Trim)
        Else
            User.SetUserRights(master2.lblUser.Text.Trim)
        End If
    End Sub
    Public Sub autocompletename()
        Dim mode As New AutoCompleteStringCollection
        ' An empty transaction type passes 0 and anything else passes 1. The name query below does
        ' not read this argument, so both cases give the same distributor list.
        If Trn_Type = "" Then
            mode = autocompletename1(0)

        Else
            mode = autocompletename1(1)
        End If

        cbosuper.AutoCompleteCustomSource = mode
        cbosuper.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cbosuper.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Public Function autocompletename1(ByVal typ As Integer) As AutoCompleteStringCollection

        Dim nam As String
        Dim col As New AutoCompleteStringCollection

        nam = "select distinct(distributer) from purchaseaccounts where status=0 "
        Dim cmdname As New SqlCommand(nam, con.sqlcon)
        ' The connection is closed again at the end even if it was already open on entry.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim str3 As SqlDataReader
        str3 = cmdname.ExecuteReader()
        While str3.Read()
            ' A null name is skipped and reading carries on.
            If str3(0) Is DBNull.Value Then
                Continue While
            End If
            col.Add(str3(0))
        End While
        str3.Close()
        con.sqlcon.Close()
        Return col
    End Function
    Public Sub autocompleteGroup()
        Dim mode As New AutoCompleteStringCollection
        If Trn_Type = "" Then
            mode = autocompleteGroup1(0)

        Else
            mode = autocompleteGroup1(1)
        End If

        txtGroup.AutoCompleteCustomSource = mode
        txtGroup.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtGroup.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Public Function autocompleteGroup1(ByVal typ As Integer) As AutoCompleteStringCollection

        Dim nam As String
        Dim col As New AutoCompleteStringCollection
        ' With 0 the group box suggests distributor names. Otherwise it suggests pay modes from
        ' both purchase and sales accounts. UNION ALL keeps a mode that appears in both tables
        ' twice.
        If typ = 0 Then
            nam = "select distinct(distributer) from purchaseaccounts where status=0"
        Else
            nam = "SELECT paymode FROM  (select distinct(paymode) paymode from purchaseaccounts where status=0 union all select distinct(paymode) paymode from salesaccounts where status=0 ) as t"
        End If
        Dim cmdname As New SqlCommand(nam, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim str3 As SqlDataReader
        str3 = cmdname.ExecuteReader()
        While str3.Read()
            ' Null values fall into the empty branch and are left out.
            If str3(0) Is DBNull.Value Then
            Else
                col.Add(str3(0))
            End If
        End While
        str3.Close()
        con.sqlcon.Close()
        Return col
    End Function
    Public Sub autocompletebank()

        Dim col As New AutoCompleteStringCollection
        ' Only the source is set here. The autocomplete mode keeps whatever value the control
        ' already has.
        col = pa.autocompletebankname
        txtbank.AutoCompleteCustomSource = col
        txtbank.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

End Class
