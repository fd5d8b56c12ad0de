' Prepares the sales accounts form when it opens. It fills the autocomplete lists for the supplier
' name, bank and group boxes, sets the default control states, and shows a generated id, a serial
' number and the financial year. A non-empty Trn_Type picks the second group list and starts the
' amount boxes at zero. A SqlException during setup closes the form and shows the login form. User
' rights are then applied from whichever master form is visible.
Imports System.Data.SqlClient
Partial Public Class salesaccounts
    Inherits System.Windows.Forms.Form

    Private Sub salesaccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            autocompletename()
            autocompletebank()
            autocompletegroup()
            cbosuper.Focus()                                                  'cursor focust on supplier name
            rb1.Checked = True
            colslno.Visible = False
            colmodify.Visible = False
            btnmodify.Enabled = False
            lblno.Visible = False

            lblid.Text = op.gen_id_SA()
            lblno.Text = pa.fetchslno
            Dim dtfin As New DataTable
            dtfin = fc.fetch_fina_year()
            ' Any non-empty Trn_Type clears CheckIsCreditor and resets receipt, balance and grand
            ' total to zero.
            If Trn_Type <> "" Then
                CheckIsCreditor = False
                txtRctAmt.Text = "0.00"
                txtBAmt.Text = "0.00"
                txtGtotal.Text = "0.00"
            End If
            Try
                ' Joins the first two columns of the first row with a slash, so values A and B
                ' show as "A/B". An empty table throws IndexOutOfRangeException, which prompts the
                ' user instead.
                txtfyear.Text = dtfin.Rows(0).Item(0) & "/" & dtfin.Rows(0).Item(1)
            Catch ex As IndexOutOfRangeException
                MsgBox("Please set the financial year", MsgBoxStyle.Information)
            End Try
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
        If master1.Visible = True Then
            User.SetUserRights(master1.lblUser.Text.Trim)
        Else
            User.SetUserRights(master2.lblUser.Text.Trim)
        End If
        txtGroup.Focus()
    End Sub
    Sub autocompletename()
        Dim collectionname As New AutoCompleteStringCollection
        If Trn_Type = "" Then
            collectionname = autocompletename1(0)
        Else
            collectionname = autocompletename1(1) 'credit record show
        End If
        cbosuper.AutoCompleteCustomSource = collectionname
        cbosuper.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cbosuper.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Function autocompletename1(ByVal typ As Integer) As AutoCompleteStringCollection
        Dim collectionname As New AutoCompleteStringCollection
        Dim qryname As String = ("select distinct(distributer) from salesaccounts where status=0 ")
        Dim namevalue As New SqlCommand(qryname, con.sqlcon)
        ' Opens the shared connection only if it is closed. The Close after the read leaves it
        ' closed either way.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim datareader As SqlDataReader = namevalue.ExecuteReader()
        While datareader.Read()
            ' Null distributors are skipped because the collection holds only strings.
            If datareader(0) Is DBNull.Value Then
                Continue While
            End If
            collectionname.Add(datareader(0))
        End While
        datareader.Close()
        con.sqlcon.Close()
        Return collectionname
    End Function
    Sub autocompletegroup()
        Dim collectionname As New AutoCompleteStringCollection
        If Trn_Type = "" Then
            collectionname = pa.autocompleteGroup(0)
        Else
            collectionname = pa.autocompleteGroup(1)
        End If
        txtGroup.AutoCompleteCustomSource = collectionname
        txtGroup.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtGroup.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Sub autocompletebank()

        Dim collectionbank As New AutoCompleteStringCollection
        collectionbank = pa.autocompletebankname()

        txtbank.AutoCompleteCustomSource = collectionbank
        txtbank.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Private Sub txtPayment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter moves focus on to the pay button.
        If e.KeyCode = Keys.Enter Then
            btnPay.Focus()
        End If
    End Sub

End Class
