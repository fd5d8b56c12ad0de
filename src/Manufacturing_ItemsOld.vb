''' <summary>
''' Production entry when manufacturing is engineer wise (companymaster.mf_engineer_wise): the
''' spares come out of the chosen engineer's stock (eng_stock used_qty) instead of SPARES_STOCK.
''' </summary>
Public Class Manufacturing_ItemsOld
    Protected Overrides ReadOnly Property EngineerWise() As Boolean
        Get
            Return True
        End Get
    End Property
End Class
