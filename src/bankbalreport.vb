' Lets the user pick a bank, then one of its branches, then an account, and shows that account's
' transactions for the current financial year in a grid along with its current balance. Each
' choice narrows the next one: a bank loads its branches, a branch loads that bank's accounts
' there, and an account fills the grid and the balance box. Every query runs on the shared
' connection con.dupcon, which is opened only when closed and closed right after Fill. The
' financial year is read from fc at load time and becomes the year filter for the transaction
' query.
Imports System.Data.SqlClient
Imports System.Data
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class bankbalreport
    ''' <summary>
    ''' Single connection shared by every query in this form, so each method checks its state before
    ''' opening it and closes it once its table is filled.
    ''' </summary>
    Dim con As New connectionclass
    Dim fc As New Finantialclass
    Private Sub bankbalreport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadbankname()
        Dim dtfyear As New DataTable
        dtfyear = fc.fetch_fina_year()
        Try
            ' The year box joins the first row's first two columns with "/", so values A and B
            ' give "A/B"; with no rows, Rows(0) throws, the exception is swallowed and the box
            ' keeps its current text.
            txtfyear.Text = (dtfyear.Rows(0).Item(0)) & "/" & dtfyear.Rows(0).Item(1)
        Catch ex As IndexOutOfRangeException

        End Try
    End Sub
    Function getbankname1() As DataTable
        Dim dt As New DataTable
        ' Distinct keeps each bank name once even when the bank has several branches or accounts,
        ' and only rows with status 0 are listed.
        Dim sda As New SqlDataAdapter("select distinct(bname) from bankcreation where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()

        End If
        sda.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Public Sub loadbankname()
        Dim dt As New DataTable
        dt = getbankname1()
        ' Clearing before the loop keeps repeated loads from stacking duplicate names in the list.
        cbobank.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            cbobank.Items.Add(dt.Rows(i).Item(0))

        Next
    End Sub

    Public Function getaccno(ByVal bname As String, ByVal place As String) As DataTable

        Dim dt As New DataTable

        ' Both bank and branch must match, so an account number held under another branch of the
        ' same bank is not offered.
        Dim sda As New SqlDataAdapter("select distinct(accno) from bankcreation where bname=@bname and place=@place and status=0", con.dupcon)
        sda.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        sda.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()

        End If
        sda.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Public Sub loadaccno()
        Dim dt As New DataTable
        dt = getaccno(cbobank.Text, cbobranch.Text)
        cboaccno.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            cboaccno.Items.Add(dt.Rows(i).Item(0))

        Next
    End Sub

    Private Sub cbobank_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbobank.SelectedIndexChanged
        ' Branch and account text are cleared before loading, so a branch or account left over
        ' from the previous bank is never sent with the new bank in later queries.
        cboaccno.Enabled = True
        cboaccno.Text = ""
        cbobranch.Enabled = True
        cbobranch.Text = ""
        ' loadbranch reads cbobank.Text, which already holds the newly selected bank when this
        ' event fires.
        loadbranch()
    End Sub
    Public Function getbranch(ByVal bname As String) As DataTable
        Dim dt As New DataTable

        Dim sda As New SqlDataAdapter("select distinct(place) from bankcreation where bname=@bname and status=0", con.dupcon)
        sda.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()

        End If
        sda.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Public Sub loadbranch()
        Dim dt As New DataTable
        dt = getbranch(cbobank.Text)
        cbobranch.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            cbobranch.Items.Add(dt.Rows(i).Item(0))

        Next
    End Sub
    Public Function loadbankdetails(ByVal bank As String, ByVal accno As String, ByVal place As String, ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        ' Rows come back highest slno first, and the year filter is the trimmed text of the year
        ' box, so an empty or failed year load narrows the result to whatever that text matches.
        Dim sda As New SqlDataAdapter("select bank,branch,acno,transdate,invest,withdraw,particular from TranscationHistory where status=0 and fina_year=@fina_year and bank=@bank and acno=@acno and branch=@branch order by slno desc ", con.dupcon)
        sda.SelectCommand.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        sda.SelectCommand.Parameters.Add("@acno", SqlDbType.VarChar, 500).Value = accno
        sda.SelectCommand.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = place
        sda.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()

        End If
        sda.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Public Function loadbankdetailsall() As DataTable
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        ' No year, bank, branch or account filter is applied and the particular column is not
        ' selected, so loadgrid1all leaves colparticular empty.
        Dim sda As New SqlDataAdapter("select bank,branch,acno,transdate,invest,withdraw from TranscationHistory where status=0", con.dupcon)

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()

        End If
        sda.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Public Sub loadgrid1()
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        dt.Rows.Clear()
        ' Clearing the grid first means switching accounts replaces the previous account's rows
        ' instead of appending to them.
        dgv1.Rows.Clear()

        dt = loadbankdetails(cbobank.Text, cboaccno.Text, cbobranch.Text, txtfyear.Text.Trim)
        For j As Integer = 0 To dt.Rows.Count - 1
            ' The index is read before Add because the added row takes the index the new-row
            ' placeholder held; its cells are then set by column name.
            Dim n As Integer = dgv1.NewRowIndex
            dgv1.Rows.Add()
            ' Serial numbers are display positions 1 to N in query order, so 1 marks the row with
            ' the highest stored slno, not the stored slno itself.
            dgv1.Rows(n).Cells("colslno").Value = j + 1
            dgv1.Rows(n).Cells("colbank").Value = (dt.Rows(j).Item(0))
            dgv1.Rows(n).Cells("colbranch").Value = (dt.Rows(j).Item(1))
            dgv1.Rows(n).Cells("colaccno").Value = (dt.Rows(j).Item(2))
            dgv1.Rows(n).Cells("colpdate").Value = (dt.Rows(j).Item(3))
            dgv1.Rows(n).Cells("colpayamt").Value = (dt.Rows(j).Item(4))
            dgv1.Rows(n).Cells("colwithdrawamt").Value = (dt.Rows(j).Item(5))
            dgv1.Rows(n).Cells("colparticular").Value = (dt.Rows(j).Item(6))
        Next


    End Sub
    Public Sub loadgrid1all()
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        dt.Rows.Clear()
        dgv1.Rows.Clear()

        dt = loadbankdetailsall()
        For j As Integer = 0 To dt.Rows.Count - 1
            Dim n As Integer = dgv1.NewRowIndex
            dgv1.Rows.Add()
            dgv1.Rows(n).Cells("colslno").Value = j + 1
            dgv1.Rows(n).Cells("colbank").Value = (dt.Rows(j).Item(0))
            dgv1.Rows(n).Cells("colbranch").Value = (dt.Rows(j).Item(1))
            dgv1.Rows(n).Cells("colaccno").Value = (dt.Rows(j).Item(2))
            dgv1.Rows(n).Cells("colpdate").Value = (dt.Rows(j).Item(3))
            dgv1.Rows(n).Cells("colpayamt").Value = (dt.Rows(j).Item(4))
            dgv1.Rows(n).Cells("colwithdrawamt").Value = (dt.Rows(j).Item(5))
        Next


    End Sub

    Private Sub cboaccno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboaccno.SelectedIndexChanged
        ' The grid is filled before the balance is read, and both take the current text of all
        ' three combo boxes.
        loadgrid1()
        getbal(cbobank.Text, cbobranch.Text, cboaccno.Text)
    End Sub

    Private Sub cbobranch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbobranch.SelectedIndexChanged
        ' Only the account text is cleared here, because loadaccno filters by bank and branch
        ' alone and refills the account list.
        cboaccno.Text = ""

        loadaccno()
    End Sub
    Public Function getbal(ByVal bname As String, ByVal place As String, ByVal accno As String) As DataTable
        Try
            Dim dt As New DataTable
            ' Matches on bank, branch and account with no status filter; when several rows match,
            ' only the first row's camt is shown.
            Dim sda As New SqlDataAdapter("select camt from balance  where bname=@bname and place=@place and accno=@accno  ", con.dupcon)
            sda.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
            sda.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
            sda.SelectCommand.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            sda.Fill(dt)
            con.dupcon.Close()
            ' If no balance row matches, Rows(0) throws IndexOutOfRangeException, which is
            ' swallowed. txtcbal is then cleared and the function returns
            ' Nothing. Example: 1234.567 is shown as 1234.57.
            txtcbal.Text = Math.Round(dt.Rows(0).Item(0), 2)
            Return dt
        Catch ex As IndexOutOfRangeException
            txtcbal.Text = ""
        End Try
    End Function
    Public Function getcashinhand(ByVal company As String) As DataTable
        Dim dt As New DataTable
        Dim sda As New SqlDataAdapter("select cashinhand from cashstatus  where company=@company and status=0 ", con.dupcon)
        sda.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sda.Fill(dt)
        con.dupcon.Close()
        ' Rows(0) is read without a guard, so when no row matches the company,
        ' IndexOutOfRangeException reaches the caller.
        If dt.Rows(0).Item(0) Is DBNull.Value Then
        Else
        End If
        Return dt
    End Function

    Private Sub cbobank_KeyDown(sender As Object, e As KeyEventArgs) Handles cbobank.KeyDown
        ' Enter moves focus forward from bank to branch, matching the order in which each choice
        ' loads the next list.
        If e.KeyCode = Keys.Enter Then
            cbobranch.Focus()
        End If

    End Sub

    Private Sub cbobranch_KeyDown(sender As Object, e As KeyEventArgs) Handles cbobranch.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboaccno.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbobank.Focus()
        End If
    End Sub

    Private Sub cboaccno_KeyDown(sender As Object, e As KeyEventArgs) Handles cboaccno.KeyDown
        ' Escape steps back from account to branch; the account box has no Enter handling.
        If e.KeyCode = Keys.Escape Then
            cbobranch.Focus()
        End If
    End Sub

End Class
