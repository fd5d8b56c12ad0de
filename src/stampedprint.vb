''' <summary>
''' Viewer for the stamped and unstamped machines: the machine lists' viewer (custmachine), whose
''' ShowReport hands the rows its caller built to the report table of the typed DataSet stamp.
''' </summary>
Public Class stampedprint
    Inherits custmachine

    Public Sub PrintStamp(ByVal dt As DataTable)
        ShowReport(dt, "StampPrint")
    End Sub
End Class
