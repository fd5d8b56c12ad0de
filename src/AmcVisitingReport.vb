Imports System.Drawing.Printing
Imports Excel=Microsoft.Office.Interop.Excel
Public Class AmcVisitingReport
    Inherits System.Windows.Forms.Form
    Dim con As New connectionclass
    Private con1 As New SqlClient.SqlConnection(con.dupconstr)


    ''' <summary>
    ''' Clears both grids so that details from an earlier selection never outlive the header list,
    ''' then adds one header row per visit id among status 0 entries in the date range.
    ''' </summary>
    Private Sub LoadHeader()
        Me.dgvH.Rows.Clear()
        Me.dgvD.Rows.Clear()
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        ' Grouping by vid with MAX on each other column gives one row per visit. For example, a
        ' visit stored as three machine rows shows once, with the largest date, engineer, customer
        ' and purpose values.
        da = New SqlClient.SqlDataAdapter("SELECT  MAX(visitingdate) AS Expr1, vid, MAX(engineer) AS Expr2, MAX(custname) AS Expr3, MAX(purpose) AS Expr4 FROM amcvisitingentry WHERE (status = 0) and visitingdate between @fromdate and @todate  GROUP BY vid", con.dupcon)
        ' Both bounds are short date strings, so the range runs from midnight of the From day to
        ' midnight of the To day.
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = Me.dtpFrom.Value.ToShortDateString
        da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = Me.dtpTo.Value.ToShortDateString
        da.Fill(dt)
        For i As Integer = 0 To dt.Rows.Count - 1
            Me.dgvH.Rows.Add()

            ' Column 0 holds the clickable "Select" text that dgvH_CellContentClick responds to.
            Me.dgvH.Rows(i).Cells(0).Value = "Select"
            Me.dgvH.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
            Me.dgvH.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
            Me.dgvH.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
            Me.dgvH.Rows(i).Cells(4).Value = dt.Rows(i).Item(3)
            Me.dgvH.Rows(i).Cells(5).Value = dt.Rows(i).Item(4)
        Next
    End Sub

    ''' <summary>
    ''' Lists the machine, model and meslno rows of one status 0 visit, numbered from 1.
    ''' </summary>
    Private Sub LoadDetails(ByVal No As String)
        Me.dgvD.Rows.Clear()
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlClient.SqlDataAdapter("SELECT  machine,model,meslno FROM amcvisitingentry WHERE (status = 0) and vid =@vid ", con.dupcon)
        da.SelectCommand.Parameters.Add("@vid", SqlDbType.VarChar, 100).Value = No

        da.Fill(dt)
        For i As Integer = 0 To dt.Rows.Count - 1
            Me.dgvD.Rows.Add()

            Me.dgvD.Rows(i).Cells(0).Value = i + 1
            Me.dgvD.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
            Me.dgvD.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
            Me.dgvD.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
        Next
    End Sub


    Private Sub dgvH_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvH.CellContentClick
        If e.ColumnIndex = 0 Then
            ' Cells(2) holds the vid, which is item 1 of the header query.
            LoadDetails(Me.dgvH.CurrentRow.Cells(2).Value)
        End If
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        ' Any change to either date reloads the headers and empties the details.
        LoadHeader()
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        LoadHeader()
    End Sub

    Private Sub AmcVisitingReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the header grid from the pickers' starting dates.
        LoadHeader()
    End Sub
End Class
