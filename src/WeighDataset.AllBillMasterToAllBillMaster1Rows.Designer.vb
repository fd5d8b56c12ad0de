Option Strict Off
Option Explicit On

Partial Public Class WeighDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ALL_BILL_MASTERRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstampdateNull()
            Me(Me.tableALL_BILL_MASTER.stampdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscapacityNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.capacityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcapacityNull()
            Me(Me.tableALL_BILL_MASTER.capacityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuaderNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.QuaderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuaderNull()
            Me(Me.tableALL_BILL_MASTER.QuaderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbatchcodeNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.batchcodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbatchcodeNull()
            Me(Me.tableALL_BILL_MASTER.batchcodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfrightNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.frightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfrightNull()
            Me(Me.tableALL_BILL_MASTER.frightColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ALL_BILL_MASTER1Row
        Inherits Global.System.Data.DataRow
        
        Private tableALL_BILL_MASTER1 As ALL_BILL_MASTER1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableALL_BILL_MASTER1 = CType(Me.Table,ALL_BILL_MASTER1DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bill_Sl_No() As Long
            Get
                Return CType(Me(Me.tableALL_BILL_MASTER1.Bill_Sl_NoColumn),Long)
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Bill_Sl_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bill_No() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.Bill_NoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bill_No' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Bill_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sl_no() As Long
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.Sl_noColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sl_no' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Sl_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cus_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.Cus_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cus_name' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Cus_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cus_tin() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.Cus_tinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cus_tin' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Cus_tinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cus_Cst() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.Cus_CstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cus_Cst' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Cus_CstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BILL_DATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.BILL_DATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BILL_DATE' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.BILL_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.companyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'company' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.companyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Item_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.Item_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Item_name' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Item_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax() As Double
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.TaxColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.TaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.QtyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Unit_Price() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.Unit_PriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Unit_Price' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Unit_PriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax_Amt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.Tax_AmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax_Amt' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Tax_AmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.TotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.SubTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubTotal' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.SubTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vat_AmOUNT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.Vat_AmOUNTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vat_AmOUNT' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Vat_AmOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cess_amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.Cess_amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cess_amount' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Cess_amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grant_Total() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.Grant_TotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grant_Total' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Grant_TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Discount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.DiscountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Discount' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.DiscountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GrantTotal1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.GrantTotal1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrantTotal1' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.GrantTotal1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.disColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dis' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.disColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Taxable() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.TaxableColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Taxable' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.TaxableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tindetails() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.tindetailsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tindetails' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.tindetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nos() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.nosColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nos' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.nosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property rate() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.rateColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rate' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.rateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.Total1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total1' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.Total1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property status() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.statusColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'status' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company1() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.company1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'company1' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.company1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property phone1() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.phone1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phone1' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.phone1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mobile() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.mobileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mobile' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.mobileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tin() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.tinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tin' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.tinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property address1() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.address1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address1' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property email() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'email' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cst() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.cstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cst' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.cstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fina_year() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.fina_yearColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fina_year' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.fina_yearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property address() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ovcode() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.ovcodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ovcode' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.ovcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stampdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.stampdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stampdate' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.stampdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stampsate() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.stampsateColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stampsate' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.stampsateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property capasity() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.capasityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'capasity' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.capasityColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
