Imports System.Data.SqlClient
Public Class cashinhandreport
    ''' <summary>
    ''' Both query methods share this connection. Each opens it only when it is closed and closes it
    ''' again after a successful fill.
    ''' </summary>
    Dim con As New connectionclass
    Dim com As New companyregisteration
    Dim fc As New Finantialclass
    Private Sub cashinhandreport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtyr As New DataTable
        dtyr = fc.fetch_fina_year
        Try
            ' Fills the year box before loadgrid1 reads it. If no year row exists, the Catch
            ' skips everything below and shows the error.
            txtfyear.Text = dtyr.Rows(0)(0) & "/" & dtyr.Rows(0)(1)
            loadgrid1()
            ' This call is made only for its effect on txtcashbal. The returned table is
            ' discarded.
            getcashinhand(com.fetch_company)
            TextBox1.Text = com.fetch_company
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub



    Function loadcashdetails(ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        ' Only active (status 0) rows for the given year that record cash coming in or going out
        ' are returned, with the newest slno first.
        Dim da As New SqlDataAdapter("select cashdate,particular,cashinc,cashexp from cashtransactionhistory where status=0  and fina_year=@fina_year and (cashinc>0 or cashexp>0) order by slno desc", con.dupcon)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Public Sub loadgrid1()
        Dim dt As New DataTable
        Dim sno As Integer
        Dim dt1 As New DataTable
        dt.Rows.Clear()
        ' Clearing first means a reload replaces the grid's rows rather than appending to them.
        dgv1.Rows.Clear()
        dt = loadcashdetails(txtfyear.Text.Trim())
        For i As Integer = 0 To dt.Rows.Count - 1
            sno = dgv1.NewRowIndex
            dgv1.Rows.Add()
            ' Serial numbers follow the result order, not slno, so rows with slno 9, 7 and 4 show
            ' as 1, 2 and 3.
            dgv1.Rows(sno).Cells("colslno").Value = i + 1
            dgv1.Rows(sno).Cells("coldate").Value = dt.Rows(i)(0)
            dgv1.Rows(sno).Cells("colparticular").Value = dt.Rows(i)(1)
            dgv1.Rows(sno).Cells("colcashinc").Value = dt.Rows(i)(2)
            dgv1.Rows(sno).Cells("colcashexp").Value = dt.Rows(i)(3)
        Next
    End Sub

    Function getcashinhand(ByVal company As String) As DataTable

        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select cashinhand from cashstatus  where company=@company and status=0 ", con.dupcon)
            da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
            da.Fill(dt)
            con.dupcon.Close()
            ' With no matching row, Rows(0) throws an IndexOutOfRangeException. The Catch swallows
            ' it, so the function returns Nothing and the balance box keeps its old text. A null
            ' balance also leaves the box unchanged.
            If dt.Rows(0)(0) Is DBNull.Value Then

            Else
                ' The balance is rounded to two decimals, so 1234.567 shows as 1234.57.
                txtcashbal.Text = Math.Round(dt.Rows(0)(0), 2)
            End If
            Return dt
        Catch exp As IndexOutOfRangeException

        End Try

    End Function

End Class
