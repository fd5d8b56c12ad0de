' Fills the incharge textbox's autocomplete list with the distinct non-null incharge values from
' the withdraw table, offering the matches in Append mode.
Imports System.Data.SqlClient
Partial Public Class PaymentEntry
    Inherits System.Windows.Forms.Form

    Public Sub autocompleteIncharge()
        Dim collectinmy As New AutoCompleteStringCollection
        collectinmy.Clear()
        Dim myread As SqlDataReader
        Dim mycommand As SqlCommand
        Dim mysqlexp As SqlException
        Try
            mycommand = New SqlCommand("select distinct(incharge) from  withdraw ", con.dupcon())
            ' The connection is opened only if it is closed, and it is closed again once reading
            ' ends.
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            myread = mycommand.ExecuteReader
            Do While myread.Read
                ' Null values are skipped, so only real names are offered.
                If myread.Item(0) Is DBNull.Value Then
                Else
                    collectinmy.Add(myread.Item(0))
                End If
            Loop
            myread.Close()
            con.dupcon.Close()
            ' These settings are applied only if the query succeeds. On a SqlException the textbox
            ' keeps its earlier autocomplete settings.
            txtincharge.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtincharge.AutoCompleteCustomSource = collectinmy
            txtincharge.AutoCompleteMode = AutoCompleteMode.Append

        Catch mysqlexp
        Finally
            ' This closes the reader if an exception skipped the earlier Close call.
            If myread IsNot Nothing Then myread.Close()
        End Try
    End Sub
End Class
