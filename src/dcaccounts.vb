Imports System.Data.SqlClient
''' <summary>
''' Open DC accounts (menu Sales > Dc Accounts): the machines given on delivery challan that are
''' neither billed nor returned, with the amount paid on the challan, filtered by name and invoice, and
''' their total. Rows are written by the DC sale and closed by the DC return.
''' </summary>
Public Class dcaccounts
    Dim con As New connectionclass

    Function loaddcaccounts(ByVal name As String, ByVal invoiceno As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select invoiceno,name,company,model,meslno,amt from dcaccounts where status=0 and name like @name and invoiceno like @invoiceno order by invoiceno", con.sqlcon)
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name & "%"
        da.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno & "%"
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        Return dt
    End Function

    Sub loadgrid()
        Dim dt As DataTable = loaddcaccounts(txtname.Text.Trim.ToUpper, txtinvoice.Text.Trim.ToUpper)
        Dim tot As Double = 0
        dgv.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim amt As Double = Val(dt.Rows(i)("amt").ToString)
            dgv.Rows.Add(dt.Rows(i)("invoiceno"), dt.Rows(i)("name"), dt.Rows(i)("company"), dt.Rows(i)("model"), dt.Rows(i)("meslno"), Math.Round(amt, 2))
            tot = tot + amt
        Next
        txttotal.Text = Math.Round(tot, 2)
    End Sub

    Private Sub dcaccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            loadgrid()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtname.TextChanged, txtinvoice.TextChanged
        loadgrid()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        txtname.Clear()
        txtinvoice.Clear()
        loadgrid()
    End Sub
End Class
