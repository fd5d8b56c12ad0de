' Shows one sales executive's report for a date range in a grid, and opens a print preview for the
' same filters. On load the executive list comes from cr, and picking the first entry triggers the
' grid to fill. Changing the executive or either date refills the grid through loaddgv. Enter
' moves focus forward through From, To, executive and Print, then wraps to From; Escape steps back
' one field. Printing runs its own query on con1 only to check that rows exist, then passes the
' filters to PrintPriview.
Imports System.Data.SqlClient
Public Class salesexecutivereport
    Dim con As New connectionclass
    ''' <summary>
    ''' Only PrintEntry uses this connection. It is opened on demand and closed after each print
    ''' attempt.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    Dim cr As New executiveworkreportclass

    Private Sub salesexecutivereport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call loadexecutive()
            dtpFrom.Focus()
        Catch ex As Exception
            ' If the first load fails, the form closes and the login form is shown instead.
            Me.Close()
            login.Show()
        End Try
    End Sub
    Sub loadexecutive()
        Dim a As New ArrayList
        a.Clear()
        Me.cboexecutive.Items.Clear()
        a = cr.loadexecutive()
        For n As Integer = 0 To a.Count - 1 Step 1
            ' Each name is trimmed before it is added, so the combo text matches what loaddgv
            ' uppercases and sends.
            Me.cboexecutive.Items.Add(a(n).ToString.Trim)
        Next
        Try
            ' Setting index 0 raises SelectedIndexChanged, which fills the grid for the first
            ' executive. With an empty list this assignment throws; the exception is swallowed and
            ' the grid stays empty.
            Me.cboexecutive.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cboexecutive_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboexecutive.SelectedIndexChanged
        Try
            Call loaddgv()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    Sub loaddgv()
        Dim dt As New DataTable
        ' The grid is cleared first, so each refresh replaces the rows rather than appending to
        ' them.
        Me.dgv.Rows.Clear()
        ' The executive goes in trimmed and uppercased. The dates are passed as short date strings
        ' in the current culture's format.
        dt = cr.loadreport(cboexecutive.Text.Trim.ToUpper, dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
        For n As Integer = 0 To dt.Rows.Count - 1 Step 1
            Dim rowno As Integer
            ' NewRowIndex is the position of the grid's placeholder row, and Rows.Add inserts
            ' there, so rowno addresses the row just added.
            rowno = Me.dgv.NewRowIndex
            Me.dgv.Rows.Add()
            ' The nine cells are copied by position. The table and the grid both need at least
            ' nine columns in matching order.
            Me.dgv.Rows(rowno).Cells(0).Value = dt.Rows(n)(0)
            Me.dgv.Rows(rowno).Cells(1).Value = dt.Rows(n)(1)
            Me.dgv.Rows(rowno).Cells(2).Value = dt.Rows(n)(2)
            Me.dgv.Rows(rowno).Cells(3).Value = dt.Rows(n)(3)
            Me.dgv.Rows(rowno).Cells(4).Value = dt.Rows(n)(4)
            Me.dgv.Rows(rowno).Cells(5).Value = dt.Rows(n)(5)
            Me.dgv.Rows(rowno).Cells(6).Value = dt.Rows(n)(6)
            Me.dgv.Rows(rowno).Cells(7).Value = dt.Rows(n)(7)
            Me.dgv.Rows(rowno).Cells(8).Value = dt.Rows(n)(8)
        Next
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Try
            Call loaddgv()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try
            Call loaddgv()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpTo.Focus()
        End If
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboexecutive.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            dtpFrom.Focus()
        End If
    End Sub

    Private Sub cboexecutive_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboexecutive.KeyDown
        If e.KeyCode = Keys.Escape Then
            dtpTo.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            btnPrint.Focus()
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The short date strings are converted back to Date by the Date parameters of PrintEntry.
        Call PrintEntry(cboexecutive.Text.Trim.ToUpper, dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
    End Sub
    Private Sub PrintEntry(ByVal Exec As String, ByVal FromDate As Date, ByVal ToDate As Date)
        Try

            ' The connection is opened only if it is closed, so a connection left open is reused.
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            Dim selectcmd As String
            selectcmd = "SELECT machine_sale_master.invoiceno, machine_sale_master.executive, " _
                            & " machine_sale_master.customer, machine_sale_master.address," _
                            & " machine_sale_master.mobile, machine_sale_master.saledate," _
                            & " machine_sale_master.granttotal, machine_sale_details.Company," _
                            & " machine_sale_details.Model, machine_sale_details.MeSlno" _
                            & " FROM machine_sale_master INNER JOIN " _
                            & " machine_sale_details ON machine_sale_details.invoiceno = machine_sale_master.invoiceno" _
                            & " where machine_sale_master.saledate between @sdate and @edate and executive=@excu"
            Dim scmd As New SqlDataAdapter(selectcmd, con1)
            ' Both dates are inclusive ends of the BETWEEN range and are sent as DateTime values.
            scmd.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = FromDate
            scmd.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = ToDate
            scmd.SelectCommand.Parameters.Add("@Excu", SqlDbType.VarChar, 500).Value = Exec
            Dim dta As New DataTable
            scmd.Fill(dta)

            If dta.Rows.Count > 0 Then
                ' A null invoice number in the first row counts the same as no rows at all.
                If IsDBNull(dta.Rows(0)(0)) Then
                    MsgBox("No records to Print", MsgBoxStyle.Critical)
                Else
                    ' The filled table is used only as an existence check. The preview receives
                    ' the filters, not the rows.
                    PrintPriview.ExecName = Exec
                    PrintPriview.FromDate = FromDate
                    PrintPriview.ToDate = ToDate
                    PrintPriview.TrnType = "SaleReport"
                    PrintPriview.Show()
                End If
            Else
                MsgBox("No records to Print", MsgBoxStyle.Critical)
            End If
            con1.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Finally closes the connection even after an error; closing an already closed
            ' SqlConnection does nothing.
            con1.Close()
        End Try
    End Sub

    Private Sub btnPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnPrint.KeyDown
        If e.KeyCode = Keys.Escape Then
            cboexecutive.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter on Print wraps focus back to the start date, completing the keyboard cycle.
            dtpFrom.Focus()
        End If
    End Sub
End Class
