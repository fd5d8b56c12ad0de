Option Strict Off
Option Explicit On

Partial Public Class WeighDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class complaint_recordsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property syear() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.syearColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'syear' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.syearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property lmo() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.lmoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lmo' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.lmoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property lmocircle() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.lmocircleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lmocircle' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.lmocircleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property panchayath() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.panchayathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'panchayath' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.panchayathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property type() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'type' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property amcstatus() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.amcstatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'amcstatus' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.amcstatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property amctodate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.amctodateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'amctodate' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.amctodateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property servicestatus() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.servicestatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'servicestatus' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.servicestatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property withspare() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.withspareColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'withspare' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.withspareColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property status() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.statusColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'status' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property receiptno() As Long
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.receiptnoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'receiptno' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.receiptnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property state() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.stateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'state' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.stateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property custid() As String
            Get
                Try 
                    Return CType(Me(Me.tablecomplaint_records.custidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'custid' in table 'complaint_records' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecomplaint_records.custidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscnoNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.cnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcnoNull()
            Me(Me.tablecomplaint_records.cnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Is_cdateNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.cdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Set_cdateNull()
            Me(Me.tablecomplaint_records.cdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscompanyNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.companyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcompanyNull()
            Me(Me.tablecomplaint_records.companyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsmodelNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.modelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetmodelNull()
            Me(Me.tablecomplaint_records.modelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsmeslnoNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.meslnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetmeslnoNull()
            Me(Me.tablecomplaint_records.meslnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscustnameNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.custnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcustnameNull()
            Me(Me.tablecomplaint_records.custnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscustaddressNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.custaddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcustaddressNull()
            Me(Me.tablecomplaint_records.custaddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscustplaceNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.custplaceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcustplaceNull()
            Me(Me.tablecomplaint_records.custplaceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscustphoneNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.custphoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcustphoneNull()
            Me(Me.tablecomplaint_records.custphoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscomplaintNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.complaintColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcomplaintNull()
            Me(Me.tablecomplaint_records.complaintColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsassignedNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.assignedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetassignedNull()
            Me(Me.tablecomplaint_records.assignedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IslaststampdateNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.laststampdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetlaststampdateNull()
            Me(Me.tablecomplaint_records.laststampdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnextstampdateNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.nextstampdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnextstampdateNull()
            Me(Me.tablecomplaint_records.nextstampdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsquarterNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.quarterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetquarterNull()
            Me(Me.tablecomplaint_records.quarterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IssyearNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.syearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetsyearNull()
            Me(Me.tablecomplaint_records.syearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IslmoNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.lmoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetlmoNull()
            Me(Me.tablecomplaint_records.lmoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IslmocircleNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.lmocircleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetlmocircleNull()
            Me(Me.tablecomplaint_records.lmocircleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IspanchayathNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.panchayathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetpanchayathNull()
            Me(Me.tablecomplaint_records.panchayathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IstypeNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SettypeNull()
            Me(Me.tablecomplaint_records.typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsamcstatusNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.amcstatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetamcstatusNull()
            Me(Me.tablecomplaint_records.amcstatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsamctodateNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.amctodateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetamctodateNull()
            Me(Me.tablecomplaint_records.amctodateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsservicestatusNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.servicestatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetservicestatusNull()
            Me(Me.tablecomplaint_records.servicestatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IswithspareNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.withspareColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetwithspareNull()
            Me(Me.tablecomplaint_records.withspareColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsstatusNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.statusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetstatusNull()
            Me(Me.tablecomplaint_records.statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsreceiptnoNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.receiptnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetreceiptnoNull()
            Me(Me.tablecomplaint_records.receiptnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsstateNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.stateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetstateNull()
            Me(Me.tablecomplaint_records.stateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscustidNull() As Boolean
            Return Me.IsNull(Me.tablecomplaint_records.custidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcustidNull()
            Me(Me.tablecomplaint_records.custidColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class company_masterRow
        Inherits Global.System.Data.DataRow
        
        Private tablecompany_master As company_masterDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecompany_master = CType(Me.Table,company_masterDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property slno() As Long
            Get
                Return CType(Me(Me.tablecompany_master.slnoColumn),Long)
            End Get
            Set
                Me(Me.tablecompany_master.slnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.companyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'company' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.companyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property address() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property regaddress() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.regaddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'regaddress' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.regaddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property regphone() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.regphoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'regphone' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.regphoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property phone() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.phoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phone' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.phoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property regmobile() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.regmobileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'regmobile' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.regmobileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mobile() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.mobileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mobile' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.mobileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property regemail() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.regemailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'regemail' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.regemailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property email() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'email' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tin() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.tinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tin' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.tinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cst() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.cstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cst' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.cstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dealershipno() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.dealershipnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dealershipno' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.dealershipnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property repairno() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.repairnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'repairno' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.repairnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property issuedate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.issuedateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'issuedate' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.issuedateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t1() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompany_master.t1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't1' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompany_master.t1Column) = value
            End Set
        End Property
        
    End Class
    
End Class
