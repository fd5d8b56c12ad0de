''' <summary>
''' Spares menu Stock > Move Stock To Engg.: the stock transfer with typ 1, whose purpose is the
''' engineer who receives the spares in eng_stock (StocktransferReportNew lists these with
''' TrnType "Engg").
''' </summary>
Public Class StkTransferToEngg
    Protected Overrides ReadOnly Property Typ() As Integer
        Get
            Return 1
        End Get
    End Property
End Class
