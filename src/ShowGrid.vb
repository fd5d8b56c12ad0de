''' <summary>
''' Shows the public DataTable dt in the grid by binding it when the form loads.
''' </summary>
Public Class ShowGrid
    Public dt As New DataTable
    Private Sub ShowGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            dgv.DataSource = dt
        Catch ex As Exception

        End Try
    End Sub

End Class
