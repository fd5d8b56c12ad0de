Partial Class WeighDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ALL_BILL_MASTER1Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quader() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.quaderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quader' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.quaderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property batchcode() As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.batchcodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'batchcode' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.batchcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fright() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER1.frightColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fright' in table 'ALL_BILL_MASTER1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER1.frightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBill_NoNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.Bill_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBill_NoNull()
            Me(Me.tableALL_BILL_MASTER1.Bill_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSl_noNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.Sl_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSl_noNull()
            Me(Me.tableALL_BILL_MASTER1.Sl_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCus_nameNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.Cus_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCus_nameNull()
            Me(Me.tableALL_BILL_MASTER1.Cus_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCus_tinNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.Cus_tinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCus_tinNull()
            Me(Me.tableALL_BILL_MASTER1.Cus_tinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCus_CstNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.Cus_CstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCus_CstNull()
            Me(Me.tableALL_BILL_MASTER1.Cus_CstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBILL_DATENull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.BILL_DATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBILL_DATENull()
            Me(Me.tableALL_BILL_MASTER1.BILL_DATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscompanyNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.companyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcompanyNull()
            Me(Me.tableALL_BILL_MASTER1.companyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItem_nameNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.Item_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItem_nameNull()
            Me(Me.tableALL_BILL_MASTER1.Item_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaxNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.TaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaxNull()
            Me(Me.tableALL_BILL_MASTER1.TaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.QtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNull()
            Me(Me.tableALL_BILL_MASTER1.QtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnit_PriceNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.Unit_PriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnit_PriceNull()
            Me(Me.tableALL_BILL_MASTER1.Unit_PriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax_AmtNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.Tax_AmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax_AmtNull()
            Me(Me.tableALL_BILL_MASTER1.Tax_AmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tableALL_BILL_MASTER1.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubTotalNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.SubTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubTotalNull()
            Me(Me.tableALL_BILL_MASTER1.SubTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVat_AmOUNTNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.Vat_AmOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVat_AmOUNTNull()
            Me(Me.tableALL_BILL_MASTER1.Vat_AmOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCess_amountNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.Cess_amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCess_amountNull()
            Me(Me.tableALL_BILL_MASTER1.Cess_amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrant_TotalNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.Grant_TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrant_TotalNull()
            Me(Me.tableALL_BILL_MASTER1.Grant_TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiscountNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.DiscountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiscountNull()
            Me(Me.tableALL_BILL_MASTER1.DiscountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrantTotal1Null() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.GrantTotal1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrantTotal1Null()
            Me(Me.tableALL_BILL_MASTER1.GrantTotal1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdisNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.disColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdisNull()
            Me(Me.tableALL_BILL_MASTER1.disColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaxableNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.TaxableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaxableNull()
            Me(Me.tableALL_BILL_MASTER1.TaxableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstindetailsNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.tindetailsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettindetailsNull()
            Me(Me.tableALL_BILL_MASTER1.tindetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnosNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.nosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnosNull()
            Me(Me.tableALL_BILL_MASTER1.nosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrateNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.rateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrateNull()
            Me(Me.tableALL_BILL_MASTER1.rateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotal1Null() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.Total1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotal1Null()
            Me(Me.tableALL_BILL_MASTER1.Total1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstatusNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.statusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstatusNull()
            Me(Me.tableALL_BILL_MASTER1.statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany1Null() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.company1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany1Null()
            Me(Me.tableALL_BILL_MASTER1.company1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isphone1Null() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.phone1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setphone1Null()
            Me(Me.tableALL_BILL_MASTER1.phone1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmobileNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.mobileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmobileNull()
            Me(Me.tableALL_BILL_MASTER1.mobileColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstinNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.tinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettinNull()
            Me(Me.tableALL_BILL_MASTER1.tinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isaddress1Null() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.address1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setaddress1Null()
            Me(Me.tableALL_BILL_MASTER1.address1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsemailNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetemailNull()
            Me(Me.tableALL_BILL_MASTER1.emailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscstNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.cstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcstNull()
            Me(Me.tableALL_BILL_MASTER1.cstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfina_yearNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.fina_yearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfina_yearNull()
            Me(Me.tableALL_BILL_MASTER1.fina_yearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaddressNull()
            Me(Me.tableALL_BILL_MASTER1.addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsovcodeNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.ovcodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetovcodeNull()
            Me(Me.tableALL_BILL_MASTER1.ovcodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstampdateNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.stampdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstampdateNull()
            Me(Me.tableALL_BILL_MASTER1.stampdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstampsateNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.stampsateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstampsateNull()
            Me(Me.tableALL_BILL_MASTER1.stampsateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscapasityNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.capasityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcapasityNull()
            Me(Me.tableALL_BILL_MASTER1.capasityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsquaderNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.quaderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetquaderNull()
            Me(Me.tableALL_BILL_MASTER1.quaderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbatchcodeNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.batchcodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbatchcodeNull()
            Me(Me.tableALL_BILL_MASTER1.batchcodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfrightNull() As Boolean
            Return Me.IsNull(Me.tableALL_BILL_MASTER1.frightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfrightNull()
            Me(Me.tableALL_BILL_MASTER1.frightColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class complaint_recordsRow
        Inherits Global.System.Data.DataRow
        
        Private tablecomplaint_records As complaint_recordsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecomplaint_records = CType(Me.Table,complaint_recordsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property slno() As Long
            Get
                Return CType(Me(Me.tablecomplaint_records.slnoColumn),Long)
            End Get
            Set
                Me(Me.tablecomplaint_records.slnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cno() As Long
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.cnoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cno' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.cnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _cdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.cdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cdate' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.cdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.companyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'company' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.companyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property model() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.modelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'model' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.modelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property meslno() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.meslnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'meslno' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.meslnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property custname() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.custnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'custname' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.custnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property custaddress() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.custaddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'custaddress' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.custaddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property custplace() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.custplaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'custplace' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.custplaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property custphone() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.custphoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'custphone' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.custphoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property complaint() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.complaintColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'complaint' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.complaintColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property assigned() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.assignedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'assigned' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.assignedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property laststampdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.laststampdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'laststampdate' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.laststampdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nextstampdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.nextstampdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nextstampdate' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.nextstampdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quarter() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.quarterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quarter' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.quarterColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
