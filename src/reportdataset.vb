Partial Class reportdataset
    Partial Class DataTable1DataTable
    End Class
End Class
