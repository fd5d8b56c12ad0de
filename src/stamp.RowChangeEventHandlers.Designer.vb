Partial Public Class stamp
    Inherits Global.System.Data.DataSet

    Partial Public Class WarantyRowChangeEvent
        Inherits Global.System.EventArgs

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property

    End Class

    Public Delegate Sub AmcRowChangeEventHandler(ByVal sender As Object, ByVal e As AmcRowChangeEvent)

    Public Delegate Sub AmcduelistRowChangeEventHandler(ByVal sender As Object, ByVal e As AmcduelistRowChangeEvent)

    Public Delegate Sub PurchaseaccountRowChangeEventHandler(ByVal sender As Object, ByVal e As PurchaseaccountRowChangeEvent)

    Public Delegate Sub SalesreturnRowChangeEventHandler(ByVal sender As Object, ByVal e As SalesreturnRowChangeEvent)

    Public Delegate Sub StampPrintRowChangeEventHandler(ByVal sender As Object, ByVal e As StampPrintRowChangeEvent)

    Public Delegate Sub StockvalueRowChangeEventHandler(ByVal sender As Object, ByVal e As StockvalueRowChangeEvent)

    Public Delegate Sub SundryRowChangeEventHandler(ByVal sender As Object, ByVal e As SundryRowChangeEvent)

    Public Delegate Sub WarantyRowChangeEventHandler(ByVal sender As Object, ByVal e As WarantyRowChangeEvent)

    Public Delegate Sub customerRowChangeEventHandler(ByVal sender As Object, ByVal e As customerRowChangeEvent)

    Public Delegate Sub engrstockRowChangeEventHandler(ByVal sender As Object, ByVal e As engrstockRowChangeEvent)

    Public Delegate Sub engstockRowChangeEventHandler(ByVal sender As Object, ByVal e As engstockRowChangeEvent)

    Public Delegate Sub machineRowChangeEventHandler(ByVal sender As Object, ByVal e As machineRowChangeEvent)

    Public Delegate Sub manufactureRowChangeEventHandler(ByVal sender As Object, ByVal e As manufactureRowChangeEvent)

    Public Delegate Sub priceRowChangeEventHandler(ByVal sender As Object, ByVal e As priceRowChangeEvent)

    Public Delegate Sub purchasereturnRowChangeEventHandler(ByVal sender As Object, ByVal e As purchasereturnRowChangeEvent)

    Public Delegate Sub purchasesearchRowChangeEventHandler(ByVal sender As Object, ByVal e As purchasesearchRowChangeEvent)

    Public Delegate Sub salesaccountRowChangeEventHandler(ByVal sender As Object, ByVal e As salesaccountRowChangeEvent)

    Public Delegate Sub salessearchRowChangeEventHandler(ByVal sender As Object, ByVal e As salessearchRowChangeEvent)

    Public Delegate Sub sparestockRowChangeEventHandler(ByVal sender As Object, ByVal e As sparestockRowChangeEvent)

    Public Delegate Sub stampdataRowChangeEventHandler(ByVal sender As Object, ByVal e As stampdataRowChangeEvent)

    Public Delegate Sub stampstockRowChangeEventHandler(ByVal sender As Object, ByVal e As stampstockRowChangeEvent)

    Public Delegate Sub stktrnfrRowChangeEventHandler(ByVal sender As Object, ByVal e As stktrnfrRowChangeEvent)

    Public Delegate Sub stocktransferRowChangeEventHandler(ByVal sender As Object, ByVal e As stocktransferRowChangeEvent)

End Class
