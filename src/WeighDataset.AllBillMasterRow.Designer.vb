Option Strict Off
Option Explicit On

Partial Public Class WeighDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ALL_BILL_MASTERRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tindetails() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.tindetailsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tindetails' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.tindetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nos() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.nosColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nos' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.nosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property rate() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.rateColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rate' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.rateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address1() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Address1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address1' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mrp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.mrpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mrp' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.mrpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As Boolean
            Get
                Return CType(Me(Me.tableALL_BILL_MASTER.StatusColumn),Boolean)
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property phone1() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.phone1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phone1' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.phone1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property email() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'email' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mobile() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.mobileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mobile' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.mobileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tin() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.tinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tin' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.tinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cst() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.cstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cst' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.cstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company1() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.company1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'company1' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.company1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fina_year() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.fina_yearColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fina_year' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.fina_yearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property address() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ovcode() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.ovcodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ovcode' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.ovcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stampstatus() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.stampstatusColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stampstatus' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.stampstatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stampdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.stampdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stampdate' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.stampdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property capacity() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.capacityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'capacity' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.capacityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quader() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.QuaderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quader' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.QuaderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property batchcode() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.batchcodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'batchcode' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.batchcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fright() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.frightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fright' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.frightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsformtypeNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.formtypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetformtypeNull()
            Me(Me.tableALL_BILL_MASTER.formtypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBill_NoNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Bill_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBill_NoNull()
            Me(Me.tableALL_BILL_MASTER.Bill_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSl_NoNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Sl_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSl_NoNull()
            Me(Me.tableALL_BILL_MASTER.Sl_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCus_nameNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Cus_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCus_nameNull()
            Me(Me.tableALL_BILL_MASTER.Cus_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCus_TinNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Cus_TinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCus_TinNull()
            Me(Me.tableALL_BILL_MASTER.Cus_TinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCus_CstNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Cus_CstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCus_CstNull()
            Me(Me.tableALL_BILL_MASTER.Cus_CstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBill_DateNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Bill_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBill_DateNull()
            Me(Me.tableALL_BILL_MASTER.Bill_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscompanyNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.companyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcompanyNull()
            Me(Me.tableALL_BILL_MASTER.companyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItem_NameNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Item_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItem_NameNull()
            Me(Me.tableALL_BILL_MASTER.Item_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaxNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.TaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaxNull()
            Me(Me.tableALL_BILL_MASTER.TaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.QtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNull()
            Me(Me.tableALL_BILL_MASTER.QtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnit_PriceNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Unit_PriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnit_PriceNull()
            Me(Me.tableALL_BILL_MASTER.Unit_PriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax_amtNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Tax_amtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax_amtNull()
            Me(Me.tableALL_BILL_MASTER.Tax_amtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tableALL_BILL_MASTER.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubTotalNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.SubTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubTotalNull()
            Me(Me.tableALL_BILL_MASTER.SubTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVat_AmountNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Vat_AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVat_AmountNull()
            Me(Me.tableALL_BILL_MASTER.Vat_AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCess_AmountNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Cess_AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCess_AmountNull()
            Me(Me.tableALL_BILL_MASTER.Cess_AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrant_TotalNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Grant_TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrant_TotalNull()
            Me(Me.tableALL_BILL_MASTER.Grant_TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiscountNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.DiscountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiscountNull()
            Me(Me.tableALL_BILL_MASTER.DiscountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrantTotal1Null() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.GrantTotal1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrantTotal1Null()
            Me(Me.tableALL_BILL_MASTER.GrantTotal1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdisNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.disColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdisNull()
            Me(Me.tableALL_BILL_MASTER.disColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstaxableNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.taxableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettaxableNull()
            Me(Me.tableALL_BILL_MASTER.taxableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotal1Null() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Total1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotal1Null()
            Me(Me.tableALL_BILL_MASTER.Total1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstindetailsNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.tindetailsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettindetailsNull()
            Me(Me.tableALL_BILL_MASTER.tindetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnosNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.nosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnosNull()
            Me(Me.tableALL_BILL_MASTER.nosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrateNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.rateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrateNull()
            Me(Me.tableALL_BILL_MASTER.rateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.Address1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress1Null()
            Me(Me.tableALL_BILL_MASTER.Address1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmrpNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.mrpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmrpNull()
            Me(Me.tableALL_BILL_MASTER.mrpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isphone1Null() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.phone1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setphone1Null()
            Me(Me.tableALL_BILL_MASTER.phone1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsemailNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetemailNull()
            Me(Me.tableALL_BILL_MASTER.emailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmobileNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.mobileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmobileNull()
            Me(Me.tableALL_BILL_MASTER.mobileColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstinNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.tinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettinNull()
            Me(Me.tableALL_BILL_MASTER.tinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscstNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.cstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcstNull()
            Me(Me.tableALL_BILL_MASTER.cstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany1Null() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.company1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany1Null()
            Me(Me.tableALL_BILL_MASTER.company1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfina_yearNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.fina_yearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfina_yearNull()
            Me(Me.tableALL_BILL_MASTER.fina_yearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaddressNull()
            Me(Me.tableALL_BILL_MASTER.addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsovcodeNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.ovcodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetovcodeNull()
            Me(Me.tableALL_BILL_MASTER.ovcodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstampstatusNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.stampstatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstampstatusNull()
            Me(Me.tableALL_BILL_MASTER.stampstatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstampdateNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER.stampdateColumn)
        End Function
        
    End Class
    
End Class
