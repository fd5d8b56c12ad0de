Partial Public Class WeighDataset
    Inherits Global.System.Data.DataSet

    Partial Public Class company_masterRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property t2() As String
            Get
                Try
                    Return CType(Me(Me.tablecompany_master.t2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't2' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablecompany_master.t2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property t3() As String
            Get
                Try
                    Return CType(Me(Me.tablecompany_master.t3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't3' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablecompany_master.t3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property t4() As String
            Get
                Try
                    Return CType(Me(Me.tablecompany_master.t4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't4' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablecompany_master.t4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property t5() As String
            Get
                Try
                    Return CType(Me(Me.tablecompany_master.t5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't5' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablecompany_master.t5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property t6() As String
            Get
                Try
                    Return CType(Me(Me.tablecompany_master.t6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't6' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablecompany_master.t6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property t7() As String
            Get
                Try
                    Return CType(Me(Me.tablecompany_master.t7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't7' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablecompany_master.t7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property status() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablecompany_master.statusColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'status' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablecompany_master.statusColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property wmmlno() As String
            Get
                Try
                    Return CType(Me(Me.tablecompany_master.wmmlnoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'wmmlno' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablecompany_master.wmmlnoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property companyicon() As String
            Get
                Try
                    Return CType(Me(Me.tablecompany_master.companyiconColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'companyicon' in table 'company_master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablecompany_master.companyiconColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscodeNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.codeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcodeNull()
            Me(Me.tablecompany_master.codeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscompanyNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.companyColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcompanyNull()
            Me(Me.tablecompany_master.companyColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.addressColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetaddressNull()
            Me(Me.tablecompany_master.addressColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsregaddressNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.regaddressColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetregaddressNull()
            Me(Me.tablecompany_master.regaddressColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsregphoneNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.regphoneColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetregphoneNull()
            Me(Me.tablecompany_master.regphoneColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsphoneNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.phoneColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetphoneNull()
            Me(Me.tablecompany_master.phoneColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsregmobileNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.regmobileColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetregmobileNull()
            Me(Me.tablecompany_master.regmobileColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsmobileNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.mobileColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetmobileNull()
            Me(Me.tablecompany_master.mobileColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsregemailNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.regemailColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetregemailNull()
            Me(Me.tablecompany_master.regemailColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsemailNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.emailColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetemailNull()
            Me(Me.tablecompany_master.emailColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IstinNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.tinColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SettinNull()
            Me(Me.tablecompany_master.tinColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscstNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.cstColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcstNull()
            Me(Me.tablecompany_master.cstColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdealershipnoNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.dealershipnoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdealershipnoNull()
            Me(Me.tablecompany_master.dealershipnoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsrepairnoNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.repairnoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetrepairnoNull()
            Me(Me.tablecompany_master.repairnoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsissuedateNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.issuedateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetissuedateNull()
            Me(Me.tablecompany_master.issuedateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Ist1Null() As Boolean
            Return Me.IsNull(Me.tablecompany_master.t1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Sett1Null()
            Me(Me.tablecompany_master.t1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Ist2Null() As Boolean
            Return Me.IsNull(Me.tablecompany_master.t2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Sett2Null()
            Me(Me.tablecompany_master.t2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Ist3Null() As Boolean
            Return Me.IsNull(Me.tablecompany_master.t3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Sett3Null()
            Me(Me.tablecompany_master.t3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Ist4Null() As Boolean
            Return Me.IsNull(Me.tablecompany_master.t4Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Sett4Null()
            Me(Me.tablecompany_master.t4Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Ist5Null() As Boolean
            Return Me.IsNull(Me.tablecompany_master.t5Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Sett5Null()
            Me(Me.tablecompany_master.t5Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Ist6Null() As Boolean
            Return Me.IsNull(Me.tablecompany_master.t6Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Sett6Null()
            Me(Me.tablecompany_master.t6Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Ist7Null() As Boolean
            Return Me.IsNull(Me.tablecompany_master.t7Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Sett7Null()
            Me(Me.tablecompany_master.t7Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsstatusNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.statusColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetstatusNull()
            Me(Me.tablecompany_master.statusColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IswmmlnoNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.wmmlnoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetwmmlnoNull()
            Me(Me.tablecompany_master.wmmlnoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscompanyiconNull() As Boolean
            Return Me.IsNull(Me.tablecompany_master.companyiconColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcompanyiconNull()
            Me(Me.tablecompany_master.companyiconColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class SaleReportRow
        Inherits Global.System.Data.DataRow

        Private tableSaleReport As SaleReportDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSaleReport = CType(Me.Table, SaleReportDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property invoiceno() As String
            Get
                Try
                    Return CType(Me(Me.tableSaleReport.invoicenoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invoiceno' in table 'SaleReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSaleReport.invoicenoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property executive() As String
            Get
                Try
                    Return CType(Me(Me.tableSaleReport.executiveColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'executive' in table 'SaleReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSaleReport.executiveColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property customer() As String
            Get
                Try
                    Return CType(Me(Me.tableSaleReport.customerColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'customer' in table 'SaleReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSaleReport.customerColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property address() As String
            Get
                Try
                    Return CType(Me(Me.tableSaleReport.addressColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address' in table 'SaleReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSaleReport.addressColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property mobile() As String
            Get
                Try
                    Return CType(Me(Me.tableSaleReport.mobileColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mobile' in table 'SaleReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSaleReport.mobileColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property saledate() As Date
            Get
                Try
                    Return CType(Me(Me.tableSaleReport.saledateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'saledate' in table 'SaleReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSaleReport.saledateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MeSlno() As String
            Get
                Try
                    Return CType(Me(Me.tableSaleReport.MeSlnoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeSlno' in table 'SaleReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSaleReport.MeSlnoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Model() As String
            Get
                Try
                    Return CType(Me(Me.tableSaleReport.ModelColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Model' in table 'SaleReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSaleReport.ModelColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property granttotal() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSaleReport.granttotalColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'granttotal' in table 'SaleReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSaleReport.granttotalColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Company() As String
            Get
                Try
                    Return CType(Me(Me.tableSaleReport.CompanyColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Company' in table 'SaleReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSaleReport.CompanyColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsinvoicenoNull() As Boolean
            Return Me.IsNull(Me.tableSaleReport.invoicenoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetinvoicenoNull()
            Me(Me.tableSaleReport.invoicenoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsexecutiveNull() As Boolean
            Return Me.IsNull(Me.tableSaleReport.executiveColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetexecutiveNull()
            Me(Me.tableSaleReport.executiveColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscustomerNull() As Boolean
            Return Me.IsNull(Me.tableSaleReport.customerColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcustomerNull()
            Me(Me.tableSaleReport.customerColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tableSaleReport.addressColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetaddressNull()
            Me(Me.tableSaleReport.addressColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsmobileNull() As Boolean
            Return Me.IsNull(Me.tableSaleReport.mobileColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetmobileNull()
            Me(Me.tableSaleReport.mobileColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IssaledateNull() As Boolean
            Return Me.IsNull(Me.tableSaleReport.saledateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetsaledateNull()
            Me(Me.tableSaleReport.saledateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMeSlnoNull() As Boolean
            Return Me.IsNull(Me.tableSaleReport.MeSlnoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMeSlnoNull()
            Me(Me.tableSaleReport.MeSlnoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsModelNull() As Boolean
            Return Me.IsNull(Me.tableSaleReport.ModelColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetModelNull()
            Me(Me.tableSaleReport.ModelColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsgranttotalNull() As Boolean
            Return Me.IsNull(Me.tableSaleReport.granttotalColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetgranttotalNull()
            Me(Me.tableSaleReport.granttotalColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCompanyNull() As Boolean
            Return Me.IsNull(Me.tableSaleReport.CompanyColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCompanyNull()
            Me(Me.tableSaleReport.CompanyColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class betWeendatesRow
        Inherits Global.System.Data.DataRow

        Private tablebetWeendates As betWeendatesDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablebetWeendates = CType(Me.Table, betWeendatesDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Mindate() As Date
            Get
                Try
                    Return CType(Me(Me.tablebetWeendates.MindateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mindate' in table 'betWeendates' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablebetWeendates.MindateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Maxdate() As Date
            Get
                Try
                    Return CType(Me(Me.tablebetWeendates.MaxdateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Maxdate' in table 'betWeendates' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablebetWeendates.MaxdateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMindateNull() As Boolean
            Return Me.IsNull(Me.tablebetWeendates.MindateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMindateNull()
            Me(Me.tablebetWeendates.MindateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMaxdateNull() As Boolean
            Return Me.IsNull(Me.tablebetWeendates.MaxdateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMaxdateNull()
            Me(Me.tablebetWeendates.MaxdateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class ServiceReportRow
        Inherits Global.System.Data.DataRow

        Private tableServiceReport As ServiceReportDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableServiceReport = CType(Me.Table, ServiceReportDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property custname() As String
            Get
                Try
                    Return CType(Me(Me.tableServiceReport.custnameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'custname' in table 'ServiceReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableServiceReport.custnameColumn) = value
            End Set
        End Property

    End Class

End Class
