Imports System.Data.SqlClient
''' <summary>
''' Stamping report: the machines stamped between two dates, optionally for one panchayath or LMO,
''' with their count and the total stamping charge.
''' </summary>
Public Class stampingDetails
    ''' <summary>
    ''' Shows the machines stamped between two picked days, optionally narrowed to one panchayath or
    ''' LMO. On load it sets the range to the current month up to today and fills both combos with
    ''' "All" plus the values from stampingclass, then runs the search once. Each search rebuilds
    ''' the grid and recomputes the row count and charge total.
    ''' </summary>
    Dim con As New connectionclass
    Dim sc As New stampingclass

    Private Sub stampingDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            dtpFrom.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
            dtpTo.Value = Date.Today
            cbopanchayath.Items.Clear()
            cbopanchayath.Items.Add("All")
            Dim al As ArrayList = sc.loadpanchayath()
            For i As Integer = 0 To al.Count - 1
                ' DBNull entries and repeats are skipped, so each value appears once after "All".
                If Not IsDBNull(al(i)) AndAlso Not cbopanchayath.Items.Contains(al(i)) Then cbopanchayath.Items.Add(al(i))
            Next
            cbolmo.Items.Clear()
            cbolmo.Items.Add("All")
            al = sc.loadpanchayath_stamping()
            For i As Integer = 0 To al.Count - 1
                If Not IsDBNull(al(i)) AndAlso Not cbolmo.Items.Contains(al(i)) Then cbolmo.Items.Add(al(i))
            Next
            ' Selecting "All" before the first search means that search adds no panchayath or LMO
            ' filter.
            cbopanchayath.SelectedIndex = 0
            cbolmo.SelectedIndex = 0
            btnSearch_Click(sender, e)
        Catch ex As SqlException
            ' Any SqlException during loading closes this form and brings up the login form.
            Me.Close()
            login.Show()
        End Try
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim sql As String = "select company,model,meslno,capacity,stampdate,certno,panchayath,lmo,lmoregion,name,place,phone,stampingcharge,todate from stamping_details where status=0 and stampstatus=1 and stampdate between @f and @t"
        ' A blank or "All" choice adds no clause, so that field is not filtered.
        If cbopanchayath.Text.Trim <> "" And cbopanchayath.Text <> "All" Then sql &= " and panchayath=@panchayath"
        If cbolmo.Text.Trim <> "" And cbolmo.Text <> "All" Then sql &= " and lmo=@lmo"
        Dim da As New SqlDataAdapter(sql & " order by stampdate", con.sqlcon)
        ' Both bounds are midnight of the picked days, and BETWEEN includes both ends.
        da.SelectCommand.Parameters.Add("@f", SqlDbType.DateTime).Value = dtpFrom.Value.Date
        da.SelectCommand.Parameters.Add("@t", SqlDbType.DateTime).Value = dtpTo.Value.Date
        da.SelectCommand.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = cbopanchayath.Text.Trim
        da.SelectCommand.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = cbolmo.Text.Trim
        Dim dt As New DataTable
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        dgv.Rows.Clear()
        Dim total As Double = 0
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim values As New List(Of Object)
            ' The grid's first column is a 1-based serial number, followed by the 14 selected
            ' columns in query order.
            values.Add(i + 1)
            For c As Integer = 0 To dt.Columns.Count - 1
                values.Add(dt.Rows(i)(c))
            Next
            dgv.Rows.Add(values.ToArray)
            ' Appending "" turns a null charge into "", which Val reads as 0. For example, charges
            ' of "250" and null give a total of 250.
            total += Val(dt.Rows(i)("stampingcharge") & "")
        Next
        lblcount.Text = dt.Rows.Count
        lblTotal.Text = total
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
