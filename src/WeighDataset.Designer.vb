Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("WeighDataset"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class WeighDataset
    Inherits Global.System.Data.DataSet
    
    Private tableALL_BILL_MASTER As ALL_BILL_MASTERDataTable
    
    Private tableALL_BILL_MASTER1 As ALL_BILL_MASTER1DataTable
    
    Private tablecomplaint_records As complaint_recordsDataTable
    
    Private tablecompany_master As company_masterDataTable
    
    Private tableSaleReport As SaleReportDataTable
    
    Private tablebetWeendates As betWeendatesDataTable
    
    Private tableServiceReport As ServiceReportDataTable
    
    Private tableBetweenDates1 As BetweenDates1DataTable
    
    Private tableOTHER_EXPENSES As OTHER_EXPENSESDataTable
    
    Private tablePAYMENT As PAYMENTDataTable
    
    Private tableTax As TaxDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("ALL_BILL_MASTER")) Is Nothing) Then
                MyBase.Tables.Add(New ALL_BILL_MASTERDataTable(ds.Tables("ALL_BILL_MASTER")))
            End If
            If (Not (ds.Tables("ALL_BILL_MASTER1")) Is Nothing) Then
                MyBase.Tables.Add(New ALL_BILL_MASTER1DataTable(ds.Tables("ALL_BILL_MASTER1")))
            End If
            If (Not (ds.Tables("complaint_records")) Is Nothing) Then
                MyBase.Tables.Add(New complaint_recordsDataTable(ds.Tables("complaint_records")))
            End If
            If (Not (ds.Tables("company_master")) Is Nothing) Then
                MyBase.Tables.Add(New company_masterDataTable(ds.Tables("company_master")))
            End If
            If (Not (ds.Tables("SaleReport")) Is Nothing) Then
                MyBase.Tables.Add(New SaleReportDataTable(ds.Tables("SaleReport")))
            End If
            If (Not (ds.Tables("betWeendates")) Is Nothing) Then
                MyBase.Tables.Add(New betWeendatesDataTable(ds.Tables("betWeendates")))
            End If
            If (Not (ds.Tables("ServiceReport")) Is Nothing) Then
                MyBase.Tables.Add(New ServiceReportDataTable(ds.Tables("ServiceReport")))
            End If
            If (Not (ds.Tables("BetweenDates1")) Is Nothing) Then
                MyBase.Tables.Add(New BetweenDates1DataTable(ds.Tables("BetweenDates1")))
            End If
            If (Not (ds.Tables("OTHER_EXPENSES")) Is Nothing) Then
                MyBase.Tables.Add(New OTHER_EXPENSESDataTable(ds.Tables("OTHER_EXPENSES")))
            End If
            If (Not (ds.Tables("PAYMENT")) Is Nothing) Then
                MyBase.Tables.Add(New PAYMENTDataTable(ds.Tables("PAYMENT")))
            End If
            If (Not (ds.Tables("Tax")) Is Nothing) Then
                MyBase.Tables.Add(New TaxDataTable(ds.Tables("Tax")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ALL_BILL_MASTER() As ALL_BILL_MASTERDataTable
        Get
            Return Me.tableALL_BILL_MASTER
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ALL_BILL_MASTER1() As ALL_BILL_MASTER1DataTable
        Get
            Return Me.tableALL_BILL_MASTER1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property complaint_records() As complaint_recordsDataTable
        Get
            Return Me.tablecomplaint_records
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property company_master() As company_masterDataTable
        Get
            Return Me.tablecompany_master
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SaleReport() As SaleReportDataTable
        Get
            Return Me.tableSaleReport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property betWeendates() As betWeendatesDataTable
        Get
            Return Me.tablebetWeendates
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ServiceReport() As ServiceReportDataTable
        Get
            Return Me.tableServiceReport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BetweenDates1() As BetweenDates1DataTable
        Get
            Return Me.tableBetweenDates1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OTHER_EXPENSES() As OTHER_EXPENSESDataTable
        Get
            Return Me.tableOTHER_EXPENSES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PAYMENT() As PAYMENTDataTable
        Get
            Return Me.tablePAYMENT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Tax() As TaxDataTable
        Get
            Return Me.tableTax
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As WeighDataset = CType(MyBase.Clone,WeighDataset)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("ALL_BILL_MASTER")) Is Nothing) Then
                MyBase.Tables.Add(New ALL_BILL_MASTERDataTable(ds.Tables("ALL_BILL_MASTER")))
            End If
            If (Not (ds.Tables("ALL_BILL_MASTER1")) Is Nothing) Then
                MyBase.Tables.Add(New ALL_BILL_MASTER1DataTable(ds.Tables("ALL_BILL_MASTER1")))
            End If
            If (Not (ds.Tables("complaint_records")) Is Nothing) Then
                MyBase.Tables.Add(New complaint_recordsDataTable(ds.Tables("complaint_records")))
            End If
            If (Not (ds.Tables("company_master")) Is Nothing) Then
                MyBase.Tables.Add(New company_masterDataTable(ds.Tables("company_master")))
            End If
            If (Not (ds.Tables("SaleReport")) Is Nothing) Then
                MyBase.Tables.Add(New SaleReportDataTable(ds.Tables("SaleReport")))
            End If
            If (Not (ds.Tables("betWeendates")) Is Nothing) Then
                MyBase.Tables.Add(New betWeendatesDataTable(ds.Tables("betWeendates")))
            End If
            If (Not (ds.Tables("ServiceReport")) Is Nothing) Then
                MyBase.Tables.Add(New ServiceReportDataTable(ds.Tables("ServiceReport")))
            End If
            If (Not (ds.Tables("BetweenDates1")) Is Nothing) Then
                MyBase.Tables.Add(New BetweenDates1DataTable(ds.Tables("BetweenDates1")))
            End If
            If (Not (ds.Tables("OTHER_EXPENSES")) Is Nothing) Then
                MyBase.Tables.Add(New OTHER_EXPENSESDataTable(ds.Tables("OTHER_EXPENSES")))
            End If
            If (Not (ds.Tables("PAYMENT")) Is Nothing) Then
                MyBase.Tables.Add(New PAYMENTDataTable(ds.Tables("PAYMENT")))
            End If
            If (Not (ds.Tables("Tax")) Is Nothing) Then
                MyBase.Tables.Add(New TaxDataTable(ds.Tables("Tax")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableALL_BILL_MASTER = CType(MyBase.Tables("ALL_BILL_MASTER"),ALL_BILL_MASTERDataTable)
        If (initTable = true) Then
            If (Not (Me.tableALL_BILL_MASTER) Is Nothing) Then
                Me.tableALL_BILL_MASTER.InitVars
            End If
        End If
        Me.tableALL_BILL_MASTER1 = CType(MyBase.Tables("ALL_BILL_MASTER1"),ALL_BILL_MASTER1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableALL_BILL_MASTER1) Is Nothing) Then
                Me.tableALL_BILL_MASTER1.InitVars
            End If
        End If
        Me.tablecomplaint_records = CType(MyBase.Tables("complaint_records"),complaint_recordsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablecomplaint_records) Is Nothing) Then
                Me.tablecomplaint_records.InitVars
            End If
        End If
        Me.tablecompany_master = CType(MyBase.Tables("company_master"),company_masterDataTable)
        If (initTable = true) Then
            If (Not (Me.tablecompany_master) Is Nothing) Then
                Me.tablecompany_master.InitVars
            End If
        End If
        Me.tableSaleReport = CType(MyBase.Tables("SaleReport"),SaleReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSaleReport) Is Nothing) Then
                Me.tableSaleReport.InitVars
            End If
        End If
        Me.tablebetWeendates = CType(MyBase.Tables("betWeendates"),betWeendatesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebetWeendates) Is Nothing) Then
                Me.tablebetWeendates.InitVars
            End If
        End If
        Me.tableServiceReport = CType(MyBase.Tables("ServiceReport"),ServiceReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableServiceReport) Is Nothing) Then
                Me.tableServiceReport.InitVars
            End If
        End If
        Me.tableBetweenDates1 = CType(MyBase.Tables("BetweenDates1"),BetweenDates1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableBetweenDates1) Is Nothing) Then
                Me.tableBetweenDates1.InitVars
            End If
        End If
        Me.tableOTHER_EXPENSES = CType(MyBase.Tables("OTHER_EXPENSES"),OTHER_EXPENSESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOTHER_EXPENSES) Is Nothing) Then
                Me.tableOTHER_EXPENSES.InitVars
            End If
        End If
        Me.tablePAYMENT = CType(MyBase.Tables("PAYMENT"),PAYMENTDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePAYMENT) Is Nothing) Then
                Me.tablePAYMENT.InitVars
            End If
        End If
        Me.tableTax = CType(MyBase.Tables("Tax"),TaxDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTax) Is Nothing) Then
                Me.tableTax.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "WeighDataset"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/WeighDataset.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableALL_BILL_MASTER = New ALL_BILL_MASTERDataTable()
        MyBase.Tables.Add(Me.tableALL_BILL_MASTER)
        Me.tableALL_BILL_MASTER1 = New ALL_BILL_MASTER1DataTable()
        MyBase.Tables.Add(Me.tableALL_BILL_MASTER1)
        Me.tablecomplaint_records = New complaint_recordsDataTable()
        MyBase.Tables.Add(Me.tablecomplaint_records)
        Me.tablecompany_master = New company_masterDataTable()
        MyBase.Tables.Add(Me.tablecompany_master)
        Me.tableSaleReport = New SaleReportDataTable()
        MyBase.Tables.Add(Me.tableSaleReport)
        Me.tablebetWeendates = New betWeendatesDataTable()
        MyBase.Tables.Add(Me.tablebetWeendates)
        Me.tableServiceReport = New ServiceReportDataTable()
        MyBase.Tables.Add(Me.tableServiceReport)
        Me.tableBetweenDates1 = New BetweenDates1DataTable()
        MyBase.Tables.Add(Me.tableBetweenDates1)
        Me.tableOTHER_EXPENSES = New OTHER_EXPENSESDataTable()
        MyBase.Tables.Add(Me.tableOTHER_EXPENSES)
        Me.tablePAYMENT = New PAYMENTDataTable()
        MyBase.Tables.Add(Me.tablePAYMENT)
        Me.tableTax = New TaxDataTable()
        MyBase.Tables.Add(Me.tableTax)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeALL_BILL_MASTER() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeALL_BILL_MASTER1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializecomplaint_records() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializecompany_master() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSaleReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializebetWeendates() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeServiceReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBetweenDates1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeOTHER_EXPENSES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePAYMENT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTax() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As WeighDataset = New WeighDataset()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ALL_BILL_MASTERDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnBill_Sl_No As Global.System.Data.DataColumn
        
        Private columnformtype As Global.System.Data.DataColumn
        
        Private columnBill_No As Global.System.Data.DataColumn
        
        Private columnSl_No As Global.System.Data.DataColumn
        
        Private columnCus_name As Global.System.Data.DataColumn
        
        Private columnCus_Tin As Global.System.Data.DataColumn
        
        Private columnCus_Cst As Global.System.Data.DataColumn
        
        Private columnBill_Date As Global.System.Data.DataColumn
        
        Private columncompany As Global.System.Data.DataColumn
        
        Private columnItem_Name As Global.System.Data.DataColumn
        
        Private columnTax As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnUnit_Price As Global.System.Data.DataColumn
        
        Private columnTax_amt As Global.System.Data.DataColumn
        
        Private columnTotal As Global.System.Data.DataColumn
        
        Private columnSubTotal As Global.System.Data.DataColumn
        
        Private columnVat_Amount As Global.System.Data.DataColumn
        
        Private columnCess_Amount As Global.System.Data.DataColumn
        
        Private columnGrant_Total As Global.System.Data.DataColumn
        
        Private columnDiscount As Global.System.Data.DataColumn
        
        Private columnGrantTotal1 As Global.System.Data.DataColumn
        
        Private columndis As Global.System.Data.DataColumn
        
        Private columntaxable As Global.System.Data.DataColumn
        
        Private columnTotal1 As Global.System.Data.DataColumn
        
        Private columntindetails As Global.System.Data.DataColumn
        
        Private columnnos As Global.System.Data.DataColumn
        
        Private columnrate As Global.System.Data.DataColumn
        
        Private columnAddress1 As Global.System.Data.DataColumn
        
        Private columnmrp As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnphone1 As Global.System.Data.DataColumn
        
        Private columnemail As Global.System.Data.DataColumn
        
        Private columnmobile As Global.System.Data.DataColumn
        
        Private columntin As Global.System.Data.DataColumn
        
        Private columncst As Global.System.Data.DataColumn
        
        Private columncompany1 As Global.System.Data.DataColumn
        
        Private columnfina_year As Global.System.Data.DataColumn
        
        Private columnaddress As Global.System.Data.DataColumn
        
        Private columnovcode As Global.System.Data.DataColumn
        
        Private columnstampstatus As Global.System.Data.DataColumn
        
        Private columnstampdate As Global.System.Data.DataColumn
        
        Private columncapacity As Global.System.Data.DataColumn
        
        Private columnQuader As Global.System.Data.DataColumn
        
        Private columnbatchcode As Global.System.Data.DataColumn
        
        Private columnfright As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ALL_BILL_MASTER"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Bill_Sl_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBill_Sl_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property formtypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnformtype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Bill_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBill_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Sl_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSl_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cus_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCus_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cus_TinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCus_Tin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cus_CstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCus_Cst
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Bill_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBill_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property companyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Item_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItem_Name
            End Get
        End Property
        
        Public Event ALL_BILL_MASTERRowChanging As ALL_BILL_MASTERRowChangeEventHandler
        
        Public Event ALL_BILL_MASTERRowChanged As ALL_BILL_MASTERRowChangeEventHandler
        
        Public Event ALL_BILL_MASTERRowDeleting As ALL_BILL_MASTERRowChangeEventHandler
        
        Public Event ALL_BILL_MASTERRowDeleted As ALL_BILL_MASTERRowChangeEventHandler
        
    End Class
    
End Class
