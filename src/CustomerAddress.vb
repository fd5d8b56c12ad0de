Imports System.Data.SqlClient
''' <summary>
''' Shows and edits a customer's billing and shipping address. The caller fills txtName (and, from
''' the customer history, the machine boxes); the other boxes follow txtName.
''' </summary>
Public Class CustomerAddress
    Dim con As New connectionclass
    Dim op As New operations

    ''' <summary>
    ''' Loads the first customer_records row of the name (operations.loadCurtomeraddress).
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        Try
            ' This handler runs on every change to txtName, so each keystroke looks the name up
            ' again.
            Dim dt As DataTable = op.loadCurtomeraddress(txtName.Text.Trim)
            ' When the name matches no row, the boxes keep whatever they already showed; they are
            ' not cleared.
            If dt.Rows.Count = 0 Then Exit Sub
            Dim r As DataRow = dt.Rows(0)
            ' Each NULL column is shown as an empty box, so saving later writes "" rather than
            ' NULL.
            txtphone.Text = IIf(IsDBNull(r("phone")), "", r("phone"))
            txtaddress.Text = IIf(IsDBNull(r("address")), "", r("address"))
            txtplace.Text = IIf(IsDBNull(r("place")), "", r("place"))
            txttin.Text = IIf(IsDBNull(r("tin")), "", r("tin"))
            txtcst.Text = IIf(IsDBNull(r("cst")), "", r("cst"))
            txtShipaddress.Text = IIf(IsDBNull(r("Shipaddress")), "", r("Shipaddress"))
            txtShphone.Text = IIf(IsDBNull(r("Shphone")), "", r("Shphone"))
            txtshmobile.Text = IIf(IsDBNull(r("shmobile")), "", r("shmobile"))
            txtshemail.Text = IIf(IsDBNull(r("shemail")), "", r("shemail"))
            txtshplace.Text = IIf(IsDBNull(r("shplace")), "", r("shplace"))
            txtbillmobile.Text = IIf(IsDBNull(r("billmobile")), "", r("billmobile"))
            txtbillemail.Text = IIf(IsDBNull(r("billemail")), "", r("billemail"))
        Catch ex As SqlException
            ' A database error closes this form and shows the login form.
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the boxes to the customer's live records; with a machine given, only that machine's
    ''' record.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If txtName.Text.Trim = "" Then
            MsgBox("Please enter customer name", MsgBoxStyle.Information, "Customer")
            Exit Sub
        End If
        Try
            Dim sql As String = "update customer_records set address=@address,place=@place,phone=@phone,tin=@tin,cst=@cst,Shipaddress=@Shipaddress,Shphone=@Shphone,shmobile=@shmobile,shemail=@shemail,shplace=@shplace,billmobile=@billmobile,billemail=@billemail where name=@name and status=0"
            ' With a machine company given, the update is narrowed to rows whose model and meslno
            ' also equal the boxes, even when those boxes are blank. For example, company "X" with
            ' a blank model matches only rows whose model is ''.
            If txtcompany.Text.Trim <> "" Then
                sql = sql & " and company=@company and model=@model and meslno=@meslno"
            End If
            ' con.sqlcon is used here as an open connection, and it is closed once the update has
            ' run.
            Dim cmd As New SqlCommand(sql, con.sqlcon)
            cmd.Parameters.Add("@address", SqlDbType.VarChar, 500).Value = txtaddress.Text.Trim
            cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = txtplace.Text.Trim
            cmd.Parameters.Add("@phone", SqlDbType.VarChar, 500).Value = txtphone.Text.Trim
            cmd.Parameters.Add("@tin", SqlDbType.VarChar, 500).Value = txttin.Text.Trim
            cmd.Parameters.Add("@cst", SqlDbType.VarChar, 500).Value = txtcst.Text.Trim
            cmd.Parameters.Add("@Shipaddress", SqlDbType.VarChar, 1500).Value = txtShipaddress.Text.Trim
            cmd.Parameters.Add("@Shphone", SqlDbType.VarChar, 50).Value = txtShphone.Text.Trim
            cmd.Parameters.Add("@shmobile", SqlDbType.VarChar, 50).Value = txtshmobile.Text.Trim
            cmd.Parameters.Add("@shemail", SqlDbType.VarChar, 150).Value = txtshemail.Text.Trim
            cmd.Parameters.Add("@shplace", SqlDbType.VarChar, 750).Value = txtshplace.Text.Trim
            cmd.Parameters.Add("@billmobile", SqlDbType.VarChar, 150).Value = txtbillmobile.Text.Trim
            cmd.Parameters.Add("@billemail", SqlDbType.VarChar, 150).Value = txtbillemail.Text.Trim
            cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = txtName.Text.Trim
            cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = txtcompany.Text.Trim
            cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = txtmodel.Text.Trim
            cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = txtmeslno.Text.Trim
            ' Without a machine, n counts every live record of the name, so a customer who has
            ' several machine records gets all of them changed.
            Dim n As Integer = cmd.ExecuteNonQuery()
            cmd.Connection.Close()
            If n > 0 Then
                MsgBox("Address updated successfully", MsgBoxStyle.Information, "Customer")
            Else
                ' No matching live record is reported as a message, not as an error.
                MsgBox("No customer record found", MsgBoxStyle.Information, "Customer")
            End If
        Catch ex As SqlException
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
