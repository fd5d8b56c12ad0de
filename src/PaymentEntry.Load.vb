' Runs a Windows form for recording withdrawals from bank accounts: on load it sets up the role
' checkbox, financial year, bank list, grid and a new withdrawal id. Read-only lookups use
' con.dupcon, and the bank, branch, account and balance lookups form a chain keyed on the combo
' box texts. Insert, modify, soft delete and id generation run on con1 inside trans, so a caller
' must open con1 and begin trans before calling them. The grid shows only the rows for the year in
' txtfyear, so that box must be filled before loadgrid runs.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class PaymentEntry
    Inherits System.Windows.Forms.Form

    ''CON1 IS USED FOR SQLCOMMAND AND TRANSACTION CONNECTION
    Private Sub PaymentEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The box starts unchecked. Super Administrator gets it checked and locked, Staff can see
        ' and toggle it, and every other user has it hidden and unchecked.
        Me.cb1.Checked = False
        If login.user = "Super Administrator" Then
            Me.cb1.Visible = True
            Me.cb1.Checked = True
            Me.cb1.Enabled = False
        ElseIf login.user = "Staff" Then
            Me.cb1.Visible = True
        Else
            Me.cb1.Checked = False
            Me.cb1.Visible = False
        End If

        Dim dt11 As New DataTable
        dt11 = fc.fetch_fina_year()
        Try
            ' Joins the first two columns of the first row with "/". If the table has no rows, the
            ' exception is swallowed and txtfyear keeps its previous text.
            Me.txtfyear.Text = dt11.Rows(0)(0) & "/" & dt11.Rows(0)(1)
        Catch ex As IndexOutOfRangeException
        End Try
        Me.txtpurpose.Focus()
        loadbankname()
        txtamt.Enabled = False
        txtchno.Enabled = False
        txtchamt.Enabled = False
        btnmodify.Enabled = False
        rb1.Checked = True
        rbc2.Checked = False
        rb3.Checked = False
        ' Must come after the year is set, because loadgrid filters on txtfyear.
        loadgrid()
        Dim cash As String
        Try
            ' generateid's command is bound to con1 and trans, so the connection must be open and
            ' the transaction begun first.
            con1.Open()
            trans = con1.BeginTransaction
            cash = generateid()
            con1.Close()
        Catch ex As Exception
            ' On any failure the form is closed, and Exit Sub stops the remaining setup from
            ' running on it.
            con1.Close()
            MessageBox.Show(ex.Message)
            Me.Close()
            Exit Sub
        End Try
        Me.txtid.Text = cash
        Me.txtamt.Enabled = True
        ' Assumes cbopay already has at least one item; an empty list makes index 0 throw.
        cbopay.SelectedIndex = 0
        rb3.Enabled = True
        autocompletePurpose()
        autocompleteIncharge()
    End Sub
    Public Function getbankname1() As DataTable
        Dim dt As New DataTable
        ' Lists each active bank name (status=0) once.
        Dim da As New SqlDataAdapter("select distinct(bname) from bankcreation where status=0", con.dupcon)
        ' Opens the shared connection only when it is closed, but closes it after the fill either
        ' way.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Public Sub loadbankname()
        Dim dt As New DataTable
        dt = getbankname1()
        ' Cleared first so repeated calls don't duplicate entries.
        cbobank.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1 Step +1
            cbobank.Items.Add(dt.Rows(i)(0))
        Next
    End Sub
    Public Function getbranch(ByVal bname As String) As DataTable
        Dim da As New SqlDataAdapter("select distinct(place) from bankcreation where bname=@bname and status=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        Dim dt As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function

    Public Sub loadbranch()
        Dim dt As New DataTable
        ' Filters on the combo's text, so a typed name works the same as a selected one.
        dt = getbranch(cbobank.Text)
        cbobranch.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1 Step +1
            cbobranch.Items.Add(dt.Rows(i)(0))
        Next
    End Sub
    Public Function getaccno(ByVal bname As String, ByVal place As String) As DataTable
        Dim da As New SqlDataAdapter("select distinct(accno) from bankcreation where bname=@bname and place=@place and status=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        Dim dt As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Public Sub loadaccno()
        Dim dt As New DataTable
        ' Needs both bank and branch text to match, so it returns nothing until both are chosen.
        dt = getaccno(cbobank.Text, cbobranch.Text)
        cboaccno.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1 Step +1
            cboaccno.Items.Add(dt.Rows(i)(0))
        Next
    End Sub
    Public Function getbal(ByVal bname As String, ByVal place As String, ByVal accno As String) As DataTable
        Try
            Dim dt1 As New DataTable
            ' Reads the current balance for one bank, branch and account.
            Dim da As New SqlDataAdapter("select camt from balance  where bname=@bname and place=@place and accno=@accno  ", con.dupcon)
            da.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
            da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
            da.SelectCommand.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            da.Fill(dt1)
            con.dupcon.Close()
            ' Rounds the first row's balance to two places (1234.567 becomes 1234.57) and writes
            ' it to txtcbal. With no row, the exception is caught, txtcbal is left as it was, and
            ' the function returns Nothing.
            Me.txtcbal.Text = Math.Round(dt1.Rows(0)(0), 2)

            Return dt1
        Catch ex1 As IndexOutOfRangeException
        End Try
    End Function
    Private Sub cbobank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobank.SelectedIndexChanged

        ' Clears the dependent fields so a branch, account or balance from the previous bank is
        ' not kept.
        Me.txtcbal.Text = ""
        cbobranch.Text = ""
        cboaccno.Text = ""
        loadbranch()


    End Sub
    Public Function insertdetails(ByVal id As String, ByVal purpose As String, ByVal incharge As String, ByVal bname As String, ByVal accno As String, ByVal mode As String, ByVal chno As String, ByVal chdate As Date, ByVal wdate As Date, ByVal amount As Double, ByVal chamt As Double, ByVal place As String, ByVal paymode As String, ByVal checkstate As Integer, ByVal bankstate As Integer, ByVal fyear As String) As Integer
        ' Runs on con1 inside trans and commits nothing itself. It returns the number of rows
        ' affected, 1 on a successful insert.
        Dim cmd As New SqlCommand("insert into withdraw(id,purpose,incharge,bname,accno,mode,chno,chdate,wdate,amount,chamt,place,paymode,checkstate,bankstate,fina_year)values(@id,@purpose,@incharge,@bname,@accno,@mode,@chno,@chdate,@wdate,@amount,@chamt,@place,@paymode,@checkstate,@bankstate,@fina_year)", con1, trans)
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@incharge", SqlDbType.VarChar, 500).Value = incharge
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 500).Value = chdate
        cmd.Parameters.Add("@wdate", SqlDbType.DateTime, 500).Value = wdate
        cmd.Parameters.Add("@amount", SqlDbType.Money, 500).Value = amount
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@chamt", SqlDbType.Money, 500).Value = chamt
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = paymode
        ' Integer flags go into bit columns, so 0 stores false.
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 500).Value = checkstate
        cmd.Parameters.Add("@bankstate", SqlDbType.Bit, 500).Value = bankstate
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function
    Public Function modifydetails(ByVal id As String, ByVal purpose As String, ByVal incharge As String, ByVal mode As String, ByVal bname As String, ByVal accno As String, ByVal chno As String, ByVal chdate As Date, ByVal wdate As Date, ByVal amount As Double, ByVal chamt As Double, ByVal place As String, ByVal paymode As String, ByVal checkstate As Integer) As Integer
        ' Only changes rows with status=0, so a soft-deleted or unknown id returns 0. bankstate
        ' and fina_year are not updated.
        Dim cmd As New SqlCommand("update withdraw set purpose=@purpose,incharge=@incharge,bname=@bname,accno=@accno,mode=@mode,chno=@chno,chdate=@chdate,wdate=@wdate,amount=@amount,chamt=@chamt,place=@place,paymode=@paymode,checkstate=@checkstate where status=0 and id=@id", con1, trans)

        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@incharge", SqlDbType.VarChar, 500).Value = incharge
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 500).Value = chdate
        cmd.Parameters.Add("@wdate", SqlDbType.DateTime, 500).Value = wdate
        cmd.Parameters.Add("@amount", SqlDbType.Money, 500).Value = amount
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@chamt", SqlDbType.Money, 500).Value = chamt
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = paymode
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 500).Value = checkstate
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function
    Public Function deletedetails(ByVal id As String) As Integer
        ' Soft delete: status=1 hides the row from loaddetails and modifydetails. The update does
        ' not check status, so deleting the same id again still returns 1.
        Dim cmd As New SqlCommand("update withdraw set status=1 where id=@id", con1, trans)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function
    Public Function loaddetails(ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        ' Returns only active, non-cancelled rows of the given year. loadgrid reads the columns by
        ' position 0 to 12, so their order here must not change.
        Dim da As New SqlDataAdapter("select id,purpose,incharge,bname,accno,mode,chno,chdate,wdate,amount,chamt,place,paymode from withdraw where status=0 and fina_year=@fina_year and cancelstate=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Public Sub loadgrid()
        Dim dt As New DataTable
        dt.Rows.Clear()
        ' Cleared so a reload replaces the rows instead of appending to them.
        dgv1.Rows.Clear()
        dt = loaddetails(txtfyear.Text.Trim)
        For i As Integer = 0 To dt.Rows.Count - 1 Step +1
            ' Takes the new-row placeholder's index before Add, because the added row is inserted
            ' at that position.
            Dim n As Integer = dgv1.NewRowIndex
            dgv1.Rows.Add()
            ' Serial numbers count from 1 in the order the rows are returned.
            dgv1.Rows(n).Cells("colslno").Value = i + 1
            dgv1.Rows(n).Cells("colid").Value = dt.Rows(i)(0)
            dgv1.Rows(n).Cells("colpurpose").Value = dt.Rows(i)(1)
            dgv1.Rows(n).Cells("colincharge").Value = dt.Rows(i)(2)
            dgv1.Rows(n).Cells("colbank").Value = dt.Rows(i)(3)
            dgv1.Rows(n).Cells("colaccno").Value = dt.Rows(i)(4)
            dgv1.Rows(n).Cells("colmode").Value = dt.Rows(i)(5)
            dgv1.Rows(n).Cells("colchequeno").Value = dt.Rows(i)(6)
            dgv1.Rows(n).Cells("colchequedate").Value = dt.Rows(i)(7)
            dgv1.Rows(n).Cells("coldate").Value = dt.Rows(i)(8)
            dgv1.Rows(n).Cells("colamt").Value = dt.Rows(i)(9)
            dgv1.Rows(n).Cells("colchequeamt").Value = dt.Rows(i)(10)
            dgv1.Rows(n).Cells("colbranch").Value = dt.Rows(i)(11)
            dgv1.Rows(n).Cells("colpaymode").Value = dt.Rows(i)(12)
        Next
    End Sub
    Public Function generateid() As String
        ' The next id is "W" followed by max(slno)+1, so a max of 41 gives "W42". An empty table
        ' returns DBNull, which gives "W1".
        Dim cmd As New SqlCommand("select max(slno) from withdraw", con1, trans)
        Dim n As String
        Dim result As Object = cmd.ExecuteScalar
        Dim str As String
        If result Is DBNull.Value Then
            n = "W" & 1
        Else
            str = CStr(result)
            ' Addition binds tighter than &, so the number is incremented before "W" is prefixed.
            n = "W" & CDbl(str) + 1
        End If
        str = n.ToString
        Return str
    End Function
End Class
