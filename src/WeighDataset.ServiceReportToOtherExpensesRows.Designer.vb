Option Strict Off
Option Explicit On

Partial Public Class WeighDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ServiceReportRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property custaddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.custaddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'custaddress' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.custaddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property custphone() As String
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.custphoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'custphone' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.custphoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company() As String
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.companyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'company' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.companyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property model() As String
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.modelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'model' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.modelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property meslno() As String
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.meslnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'meslno' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.meslnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SparesReplaced() As String
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.SparesReplacedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SparesReplaced' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.SparesReplacedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sparecost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.sparecostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sparecost' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.sparecostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceCharge() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.ServiceChargeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceCharge' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.ServiceChargeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.TotAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotAmt' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.TotAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property servicetype() As String
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.servicetypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'servicetype' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.servicetypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property verificationfee() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.verificationfeeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'verificationfee' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.verificationfeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property receiptno() As String
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.receiptnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'receiptno' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.receiptnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property engname() As String
            Get
                Try 
                    Return CType(Me(Me.tableServiceReport.engnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'engname' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServiceReport.engnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscustnameNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.custnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcustnameNull()
            Me(Me.tableServiceReport.custnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscustaddressNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.custaddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcustaddressNull()
            Me(Me.tableServiceReport.custaddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscustphoneNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.custphoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcustphoneNull()
            Me(Me.tableServiceReport.custphoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscompanyNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.companyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcompanyNull()
            Me(Me.tableServiceReport.companyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmodelNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.modelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmodelNull()
            Me(Me.tableServiceReport.modelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmeslnoNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.meslnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmeslnoNull()
            Me(Me.tableServiceReport.meslnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSparesReplacedNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.SparesReplacedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSparesReplacedNull()
            Me(Me.tableServiceReport.SparesReplacedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssparecostNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.sparecostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsparecostNull()
            Me(Me.tableServiceReport.sparecostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServiceChargeNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.ServiceChargeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServiceChargeNull()
            Me(Me.tableServiceReport.ServiceChargeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotAmtNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.TotAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotAmtNull()
            Me(Me.tableServiceReport.TotAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsservicetypeNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.servicetypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetservicetypeNull()
            Me(Me.tableServiceReport.servicetypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsverificationfeeNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.verificationfeeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetverificationfeeNull()
            Me(Me.tableServiceReport.verificationfeeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreceiptnoNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.receiptnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreceiptnoNull()
            Me(Me.tableServiceReport.receiptnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsengnameNull() As Boolean
            Return Me.IsNull(Me.tableServiceReport.engnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetengnameNull()
            Me(Me.tableServiceReport.engnameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BetweenDates1Row
        Inherits Global.System.Data.DataRow
        
        Private tableBetweenDates1 As BetweenDates1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBetweenDates1 = CType(Me.Table,BetweenDates1DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mindate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBetweenDates1.mindateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mindate' in table 'BetweenDates1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBetweenDates1.mindateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maxdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBetweenDates1.maxdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maxdate' in table 'BetweenDates1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBetweenDates1.maxdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Particulers() As String
            Get
                Try 
                    Return CType(Me(Me.tableBetweenDates1.ParticulersColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Particulers' in table 'BetweenDates1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBetweenDates1.ParticulersColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Debit() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBetweenDates1.DebitColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Debit' in table 'BetweenDates1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBetweenDates1.DebitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Credit() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBetweenDates1.CreditColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Credit' in table 'BetweenDates1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBetweenDates1.CreditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmindateNull() As Boolean
            Return Me.IsNull(Me.tableBetweenDates1.mindateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmindateNull()
            Me(Me.tableBetweenDates1.mindateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaxdateNull() As Boolean
            Return Me.IsNull(Me.tableBetweenDates1.maxdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaxdateNull()
            Me(Me.tableBetweenDates1.maxdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParticulersNull() As Boolean
            Return Me.IsNull(Me.tableBetweenDates1.ParticulersColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParticulersNull()
            Me(Me.tableBetweenDates1.ParticulersColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDebitNull() As Boolean
            Return Me.IsNull(Me.tableBetweenDates1.DebitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDebitNull()
            Me(Me.tableBetweenDates1.DebitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreditNull() As Boolean
            Return Me.IsNull(Me.tableBetweenDates1.CreditColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreditNull()
            Me(Me.tableBetweenDates1.CreditColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class OTHER_EXPENSESRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOTHER_EXPENSES = CType(Me.Table,OTHER_EXPENSESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property slno() As Long
            Get
                Return CType(Me(Me.tableOTHER_EXPENSES.slnoColumn),Long)
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.slnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.pdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pdate' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.pdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property purpose() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.purposeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'purpose' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.purposeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property debit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.debitColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'debit' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.debitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property credit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.creditColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'credit' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.creditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property amounttype() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.amounttypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'amounttype' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.amounttypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mindate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.MindateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mindate' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.MindateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.MaxDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaxDate' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.MaxDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotInc() As Double
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.TotIncColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotInc' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.TotIncColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotExp() As Double
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.TotExpColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotExp' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.TotExpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DIff() As Double
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.DIffColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIff' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.DIffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cashbal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.cashbalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cashbal' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.cashbalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property bankbal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.bankbalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bankbal' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.bankbalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totamt() As Double
            Get
                Try 
                    Return CType(Me(Me.tableOTHER_EXPENSES.totamtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'totamt' in table 'OTHER_EXPENSES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTHER_EXPENSES.totamtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspdateNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.pdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpdateNull()
            Me(Me.tableOTHER_EXPENSES.pdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspurposeNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.purposeColumn)
        End Function
        
    End Class
    
End Class
