''' <summary>
''' Lets the user type a connection string and, on OK, saves it to the NewConnection column of
''' CompanyMaster through the SqlConnection held by a connectionclass instance. checkConnection
''' reads the stored value back from rows whose status is 0. Both database methods open that shared
''' connection only when it is closed, and close it when done.
''' </summary>
Public Class NewConnectionDialog
    Public connection As String
    Dim con As New connectionclass
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Blank or whitespace-only input skips saving, yet the dialog still closes with OK.
        If txtConString.Text.Trim <> "" Then
            addConnection(txtConString.Text.Trim)
        End If
       
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Function checkConnection() As String
        Dim cmd As New SqlClient.SqlCommand("SELECT NEWCONNECTION FROM COMPANYMASTER where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlClient.SqlDataReader
        reader = cmd.ExecuteReader
        Dim conStr As String

        ' When several rows match, each one overwrites conStr, so the last row read wins. With no
        ' rows, the function returns Nothing.
        While reader.Read
            If reader.HasRows Then
                conStr = reader.Item(0).ToString
            End If
        End While
        reader.Close()
        con.sqlcon.Close()
        Return conStr
    End Function
    Function addConnection(ByVal mystr As String) As Integer
        Dim result As Integer = 0
        ' The update has no WHERE clause, so every CompanyMaster row receives the value.
        ' ExecuteNonQuery returns the number of rows changed.
        Dim cmd As New SqlClient.SqlCommand("update  CompanyMaster  set NewConnection=@con", con.sqlcon)
        cmd.Parameters.Add("@con", SqlDbType.VarChar, 2200).Value = mystr
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If

        result = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return result
    End Function

End Class
