Option Strict Off
Option Explicit On

Partial Public Class stamp
    Inherits Global.System.Data.DataSet
    
    Partial Public Class stktrnfrRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFDateNull()
            Me(Me.tablestktrnfr.FDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTDateNull() As Boolean
            Return Me.IsNull(Me.tablestktrnfr.TDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTDateNull()
            Me(Me.tablestktrnfr.TDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Is_DateNull() As Boolean
            Return Me.IsNull(Me.tablestktrnfr.DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Set_DateNull()
            Me(Me.tablestktrnfr.DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tablestktrnfr.CategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCategoryNull()
            Me(Me.tablestktrnfr.CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSubCategoryNull() As Boolean
            Return Me.IsNull(Me.tablestktrnfr.SubCategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSubCategoryNull()
            Me(Me.tablestktrnfr.SubCategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tablestktrnfr.ItemNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetItemNameNull()
            Me(Me.tablestktrnfr.ItemNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBatchCodeNull() As Boolean
            Return Me.IsNull(Me.tablestktrnfr.BatchCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBatchCodeNull()
            Me(Me.tablestktrnfr.BatchCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPurposeNull() As Boolean
            Return Me.IsNull(Me.tablestktrnfr.PurposeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPurposeNull()
            Me(Me.tablestktrnfr.PurposeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class purchasesearchRow
        Inherits Global.System.Data.DataRow
        
        Private tablepurchasesearch As purchasesearchDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablepurchasesearch = CType(Me.Table,purchasesearchDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BillNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.BillNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNo' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.BillNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.PDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PDate' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.PDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Distributer() As String
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.DistributerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Distributer' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.DistributerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Place() As String
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.PlaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Place' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.PlaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Tax() As Double
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.TaxColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.TaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Discount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.DiscountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Discount' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.DiscountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Fright() As Double
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.FrightColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fright' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.FrightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PayMode() As String
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.PayModeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PayMode' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.PayModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Totalamt() As Double
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.TotalamtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Totalamt' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.TotalamtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PaidAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.PaidAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidAmount' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.PaidAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BalanceAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.BalanceAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BalanceAmount' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.BalanceAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TotalAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.TotalAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalAmount' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.TotalAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.FDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDate' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.FDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablepurchasesearch.TDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDate' in table 'purchasesearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepurchasesearch.TDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBillNoNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.BillNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBillNoNull()
            Me(Me.tablepurchasesearch.BillNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPDateNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.PDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPDateNull()
            Me(Me.tablepurchasesearch.PDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDistributerNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.DistributerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDistributerNull()
            Me(Me.tablepurchasesearch.DistributerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPlaceNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.PlaceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPlaceNull()
            Me(Me.tablepurchasesearch.PlaceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTaxNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.TaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTaxNull()
            Me(Me.tablepurchasesearch.TaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDiscountNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.DiscountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDiscountNull()
            Me(Me.tablepurchasesearch.DiscountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFrightNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.FrightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFrightNull()
            Me(Me.tablepurchasesearch.FrightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPayModeNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.PayModeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPayModeNull()
            Me(Me.tablepurchasesearch.PayModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTotalamtNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.TotalamtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTotalamtNull()
            Me(Me.tablepurchasesearch.TotalamtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPaidAmountNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.PaidAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPaidAmountNull()
            Me(Me.tablepurchasesearch.PaidAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBalanceAmountNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.BalanceAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBalanceAmountNull()
            Me(Me.tablepurchasesearch.BalanceAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTotalAmountNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.TotalAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTotalAmountNull()
            Me(Me.tablepurchasesearch.TotalAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFDateNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.FDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFDateNull()
            Me(Me.tablepurchasesearch.FDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTDateNull() As Boolean
            Return Me.IsNull(Me.tablepurchasesearch.TDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTDateNull()
            Me(Me.tablepurchasesearch.TDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class salessearchRow
        Inherits Global.System.Data.DataRow
        
        Private tablesalessearch As salessearchDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesalessearch = CType(Me.Table,salessearchDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Ivno() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.IvnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ivno' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.IvnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property _Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Date' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Customer() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.CustomerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Customer' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.CustomerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SaleDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.SaleDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaleDate' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.SaleDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SaleType() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.SaleTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaleType' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.SaleTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Tax() As Double
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.TaxColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.TaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Discount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.DiscountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Discount' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.DiscountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Fright() As Double
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.FrightColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fright' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.FrightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NetAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.NetAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetAmount' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.NetAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PaidAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.PaidAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidAmount' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.PaidAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BalanceAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.BalanceAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BalanceAmount' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.BalanceAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TotalAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.TotalAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalAmount' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.TotalAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.FDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDate' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.FDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablesalessearch.TDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDate' in table 'salessearch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalessearch.TDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsIvnoNull() As Boolean
            Return Me.IsNull(Me.tablesalessearch.IvnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetIvnoNull()
            Me(Me.tablesalessearch.IvnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Is_DateNull() As Boolean
            Return Me.IsNull(Me.tablesalessearch.DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Set_DateNull()
            Me(Me.tablesalessearch.DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCustomerNull() As Boolean
            Return Me.IsNull(Me.tablesalessearch.CustomerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCustomerNull()
            Me(Me.tablesalessearch.CustomerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me.tablesalessearch.AddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddressNull()
            Me(Me.tablesalessearch.AddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSaleDateNull() As Boolean
            Return Me.IsNull(Me.tablesalessearch.SaleDateColumn)
        End Function
        
    End Class
    
End Class
