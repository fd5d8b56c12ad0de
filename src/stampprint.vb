''' <summary>
''' Viewer for the stamped stock: the machine lists' viewer (custmachine), whose ShowReport hands
''' the rows its caller built to the report table of the typed DataSet stamp.
''' </summary>
Public Class stampprint
    Inherits custmachine

    Public Sub stamptable(ByVal dt As DataTable)
        ShowReport(dt, "stampstock")
    End Sub
End Class
