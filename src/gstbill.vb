''' <summary>
''' Viewer for the GST machine invoice: machinesalesentry puts the report in CrystalReportViewer1
''' itself and shows the form; the form is the machine lists' viewer (custmachine).
''' </summary>
Public Class gstbill
    Inherits custmachine
End Class
