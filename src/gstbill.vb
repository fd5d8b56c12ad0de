''' <summary>
''' Viewer for the GST machine invoice: machinesalesentry puts the report in CrystalReportViewer1
''' itself and shows the form.
''' </summary>
Public Class gstbill
End Class
