Imports System.Data.SqlClient
''' <summary>
''' Engineer-wise spares stock (eng_stock): what each engineer received, used and still holds.
''' </summary>
Public Class Engg_Stock
    Dim con As New connectionclass
    Dim em As New engineermasterclass

    Private Sub Engg_Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cboEngineer.Items.Clear()
            ' "ALL" is added first, so the SelectedIndex = 0 below selects it. That selection
            ' raises SelectedIndexChanged, which loads the grid with every engineer when the form
            ' opens.
            cboEngineer.Items.Add("ALL")
            For Each r As DataRow In em.fetchdetailsengineerforloadgrid.Rows
                cboEngineer.Items.Add(r("empname"))
            Next
            cboEngineer.SelectedIndex = 0
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Sub loadgrid()
        Dim dt As New DataTable
        ' @e='ALL' switches the engineer filter off. bal is trn_qty-used_qty, so 10 received and 4
        ' used shows 6. The item box is a prefix match: "BE" becomes "BE%", and a blank box
        ' becomes "%", which matches every item.
        Dim da As New SqlDataAdapter("select engname,category,subcategory,itemname,batchcode,trn_qty,used_qty,trn_qty-used_qty as bal from eng_stock where (@e='ALL' or engname=@e) and itemname like @item order by engname,itemname", con.sqlcon)
        da.SelectCommand.Parameters.Add("@e", SqlDbType.VarChar, 550).Value = cboEngineer.Text.Trim
        da.SelectCommand.Parameters.Add("@item", SqlDbType.VarChar, 550).Value = txtItem.Text.Trim & "%"
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        dgv.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Each row is added by position, so the grid's columns must follow the select's column
            ' order.
            dgv.Rows.Add(dt.Rows(i).ItemArray)
        Next
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        loadgrid()
    End Sub

    Private Sub cboEngineer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEngineer.SelectedIndexChanged
        loadgrid()
    End Sub

    Private Sub txtItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItem.TextChanged
        ' Every keystroke in the item box runs the query again.
        loadgrid()
    End Sub
End Class
