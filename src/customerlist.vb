''' <summary>
''' Viewer for the customer list: the machine lists' viewer (custmachine), whose ShowReport hands
''' the rows its caller built to the report table of the typed DataSet stamp.
''' </summary>
Public Class customerlist
    Inherits custmachine

    Public Sub customerreport(ByVal dt As DataTable)
        ShowReport(dt, "customer")
    End Sub
End Class
