' Refills the model list with the entries found for the trimmed, uppercased company text, then
' selects the first one.
Imports System.Data.OleDb

Partial Public Class machinepurchaseentryvbOld
    Inherits System.Windows.Forms.Form

    Public Sub autocompletemodel()

        Dim a As New ArrayList
        cbomodel.Items.Clear()
        cbomodel.Text = ""
        a = mac.Autocompletemodel(cbocompany.Text.Trim.ToUpper)

        For i = 0 To a.Count - 1
            cbomodel.Items.Add(a(i))
        Next

        Try
            ' With no entries this throws, and the model box stays blank.
            cbomodel.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

End Class
