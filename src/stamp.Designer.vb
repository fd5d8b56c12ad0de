'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("stamp"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class stamp
    Inherits Global.System.Data.DataSet
    
    Private tableStampPrint As StampPrintDataTable
    
    Private tablecustomer As customerDataTable
    
    Private tablemachine As machineDataTable
    
    Private tableprice As priceDataTable
    
    Private tablestampstock As stampstockDataTable
    
    Private tablestampdata As stampdataDataTable
    
    Private tablemanufacture As manufactureDataTable
    
    Private tablesparestock As sparestockDataTable
    
    Private tableengrstock As engrstockDataTable
    
    Private tablePurchaseaccount As PurchaseaccountDataTable
    
    Private tablesalesaccount As salesaccountDataTable
    
    Private tableAmc As AmcDataTable
    
    Private tableAmcduelist As AmcduelistDataTable
    
    Private tableStockvalue As StockvalueDataTable
    
    Private tableSundry As SundryDataTable
    
    Private tableSalesreturn As SalesreturnDataTable
    
    Private tablepurchasereturn As purchasereturnDataTable
    
    Private tablestocktransfer As stocktransferDataTable
    
    Private tableengstock As engstockDataTable
    
    Private tablestktrnfr As stktrnfrDataTable
    
    Private tablepurchasesearch As purchasesearchDataTable
    
    Private tablesalessearch As salessearchDataTable
    
    Private tableWaranty As WarantyDataTable
    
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
            If (Not (ds.Tables("StampPrint")) Is Nothing) Then
                MyBase.Tables.Add(New StampPrintDataTable(ds.Tables("StampPrint")))
            End If
            If (Not (ds.Tables("customer")) Is Nothing) Then
                MyBase.Tables.Add(New customerDataTable(ds.Tables("customer")))
            End If
            If (Not (ds.Tables("machine")) Is Nothing) Then
                MyBase.Tables.Add(New machineDataTable(ds.Tables("machine")))
            End If
            If (Not (ds.Tables("price")) Is Nothing) Then
                MyBase.Tables.Add(New priceDataTable(ds.Tables("price")))
            End If
            If (Not (ds.Tables("stampstock")) Is Nothing) Then
                MyBase.Tables.Add(New stampstockDataTable(ds.Tables("stampstock")))
            End If
            If (Not (ds.Tables("stampdata")) Is Nothing) Then
                MyBase.Tables.Add(New stampdataDataTable(ds.Tables("stampdata")))
            End If
            If (Not (ds.Tables("manufacture")) Is Nothing) Then
                MyBase.Tables.Add(New manufactureDataTable(ds.Tables("manufacture")))
            End If
            If (Not (ds.Tables("sparestock")) Is Nothing) Then
                MyBase.Tables.Add(New sparestockDataTable(ds.Tables("sparestock")))
            End If
            If (Not (ds.Tables("engrstock")) Is Nothing) Then
                MyBase.Tables.Add(New engrstockDataTable(ds.Tables("engrstock")))
            End If
            If (Not (ds.Tables("Purchaseaccount")) Is Nothing) Then
                MyBase.Tables.Add(New PurchaseaccountDataTable(ds.Tables("Purchaseaccount")))
            End If
            If (Not (ds.Tables("salesaccount")) Is Nothing) Then
                MyBase.Tables.Add(New salesaccountDataTable(ds.Tables("salesaccount")))
            End If
            If (Not (ds.Tables("Amc")) Is Nothing) Then
                MyBase.Tables.Add(New AmcDataTable(ds.Tables("Amc")))
            End If
            If (Not (ds.Tables("Amcduelist")) Is Nothing) Then
                MyBase.Tables.Add(New AmcduelistDataTable(ds.Tables("Amcduelist")))
            End If
            If (Not (ds.Tables("Stockvalue")) Is Nothing) Then
                MyBase.Tables.Add(New StockvalueDataTable(ds.Tables("Stockvalue")))
            End If
            If (Not (ds.Tables("Sundry")) Is Nothing) Then
                MyBase.Tables.Add(New SundryDataTable(ds.Tables("Sundry")))
            End If
            If (Not (ds.Tables("Salesreturn")) Is Nothing) Then
                MyBase.Tables.Add(New SalesreturnDataTable(ds.Tables("Salesreturn")))
            End If
            If (Not (ds.Tables("purchasereturn")) Is Nothing) Then
                MyBase.Tables.Add(New purchasereturnDataTable(ds.Tables("purchasereturn")))
            End If
            If (Not (ds.Tables("stocktransfer")) Is Nothing) Then
                MyBase.Tables.Add(New stocktransferDataTable(ds.Tables("stocktransfer")))
            End If
            If (Not (ds.Tables("engstock")) Is Nothing) Then
                MyBase.Tables.Add(New engstockDataTable(ds.Tables("engstock")))
            End If
            If (Not (ds.Tables("stktrnfr")) Is Nothing) Then
                MyBase.Tables.Add(New stktrnfrDataTable(ds.Tables("stktrnfr")))
            End If
            If (Not (ds.Tables("purchasesearch")) Is Nothing) Then
                MyBase.Tables.Add(New purchasesearchDataTable(ds.Tables("purchasesearch")))
            End If
            If (Not (ds.Tables("salessearch")) Is Nothing) Then
                MyBase.Tables.Add(New salessearchDataTable(ds.Tables("salessearch")))
            End If
            If (Not (ds.Tables("Waranty")) Is Nothing) Then
                MyBase.Tables.Add(New WarantyDataTable(ds.Tables("Waranty")))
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
    Public ReadOnly Property StampPrint() As StampPrintDataTable
        Get
            Return Me.tableStampPrint
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property customer() As customerDataTable
        Get
            Return Me.tablecustomer
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property machine() As machineDataTable
        Get
            Return Me.tablemachine
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property price() As priceDataTable
        Get
            Return Me.tableprice
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property stampstock() As stampstockDataTable
        Get
            Return Me.tablestampstock
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property stampdata() As stampdataDataTable
        Get
            Return Me.tablestampdata
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property manufacture() As manufactureDataTable
        Get
            Return Me.tablemanufacture
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sparestock() As sparestockDataTable
        Get
            Return Me.tablesparestock
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property engrstock() As engrstockDataTable
        Get
            Return Me.tableengrstock
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Purchaseaccount() As PurchaseaccountDataTable
        Get
            Return Me.tablePurchaseaccount
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property salesaccount() As salesaccountDataTable
        Get
            Return Me.tablesalesaccount
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Amc() As AmcDataTable
        Get
            Return Me.tableAmc
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Amcduelist() As AmcduelistDataTable
        Get
            Return Me.tableAmcduelist
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Stockvalue() As StockvalueDataTable
        Get
            Return Me.tableStockvalue
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Sundry() As SundryDataTable
        Get
            Return Me.tableSundry
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Salesreturn() As SalesreturnDataTable
        Get
            Return Me.tableSalesreturn
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property purchasereturn() As purchasereturnDataTable
        Get
            Return Me.tablepurchasereturn
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property stocktransfer() As stocktransferDataTable
        Get
            Return Me.tablestocktransfer
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property engstock() As engstockDataTable
        Get
            Return Me.tableengstock
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property stktrnfr() As stktrnfrDataTable
        Get
            Return Me.tablestktrnfr
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property purchasesearch() As purchasesearchDataTable
        Get
            Return Me.tablepurchasesearch
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property salessearch() As salessearchDataTable
        Get
            Return Me.tablesalessearch
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Waranty() As WarantyDataTable
        Get
            Return Me.tableWaranty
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
        Dim cln As stamp = CType(MyBase.Clone,stamp)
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
            If (Not (ds.Tables("StampPrint")) Is Nothing) Then
                MyBase.Tables.Add(New StampPrintDataTable(ds.Tables("StampPrint")))
            End If
            If (Not (ds.Tables("customer")) Is Nothing) Then
                MyBase.Tables.Add(New customerDataTable(ds.Tables("customer")))
            End If
            If (Not (ds.Tables("machine")) Is Nothing) Then
                MyBase.Tables.Add(New machineDataTable(ds.Tables("machine")))
            End If
            If (Not (ds.Tables("price")) Is Nothing) Then
                MyBase.Tables.Add(New priceDataTable(ds.Tables("price")))
            End If
            If (Not (ds.Tables("stampstock")) Is Nothing) Then
                MyBase.Tables.Add(New stampstockDataTable(ds.Tables("stampstock")))
            End If
            If (Not (ds.Tables("stampdata")) Is Nothing) Then
                MyBase.Tables.Add(New stampdataDataTable(ds.Tables("stampdata")))
            End If
            If (Not (ds.Tables("manufacture")) Is Nothing) Then
                MyBase.Tables.Add(New manufactureDataTable(ds.Tables("manufacture")))
            End If
            If (Not (ds.Tables("sparestock")) Is Nothing) Then
                MyBase.Tables.Add(New sparestockDataTable(ds.Tables("sparestock")))
            End If
            If (Not (ds.Tables("engrstock")) Is Nothing) Then
                MyBase.Tables.Add(New engrstockDataTable(ds.Tables("engrstock")))
            End If
            If (Not (ds.Tables("Purchaseaccount")) Is Nothing) Then
                MyBase.Tables.Add(New PurchaseaccountDataTable(ds.Tables("Purchaseaccount")))
            End If
            If (Not (ds.Tables("salesaccount")) Is Nothing) Then
                MyBase.Tables.Add(New salesaccountDataTable(ds.Tables("salesaccount")))
            End If
            If (Not (ds.Tables("Amc")) Is Nothing) Then
                MyBase.Tables.Add(New AmcDataTable(ds.Tables("Amc")))
            End If
            If (Not (ds.Tables("Amcduelist")) Is Nothing) Then
                MyBase.Tables.Add(New AmcduelistDataTable(ds.Tables("Amcduelist")))
            End If
            If (Not (ds.Tables("Stockvalue")) Is Nothing) Then
                MyBase.Tables.Add(New StockvalueDataTable(ds.Tables("Stockvalue")))
            End If
            If (Not (ds.Tables("Sundry")) Is Nothing) Then
                MyBase.Tables.Add(New SundryDataTable(ds.Tables("Sundry")))
            End If
            If (Not (ds.Tables("Salesreturn")) Is Nothing) Then
                MyBase.Tables.Add(New SalesreturnDataTable(ds.Tables("Salesreturn")))
            End If
            If (Not (ds.Tables("purchasereturn")) Is Nothing) Then
                MyBase.Tables.Add(New purchasereturnDataTable(ds.Tables("purchasereturn")))
            End If
            If (Not (ds.Tables("stocktransfer")) Is Nothing) Then
                MyBase.Tables.Add(New stocktransferDataTable(ds.Tables("stocktransfer")))
            End If
            If (Not (ds.Tables("engstock")) Is Nothing) Then
                MyBase.Tables.Add(New engstockDataTable(ds.Tables("engstock")))
            End If
            If (Not (ds.Tables("stktrnfr")) Is Nothing) Then
                MyBase.Tables.Add(New stktrnfrDataTable(ds.Tables("stktrnfr")))
            End If
            If (Not (ds.Tables("purchasesearch")) Is Nothing) Then
                MyBase.Tables.Add(New purchasesearchDataTable(ds.Tables("purchasesearch")))
            End If
            If (Not (ds.Tables("salessearch")) Is Nothing) Then
                MyBase.Tables.Add(New salessearchDataTable(ds.Tables("salessearch")))
            End If
            If (Not (ds.Tables("Waranty")) Is Nothing) Then
                MyBase.Tables.Add(New WarantyDataTable(ds.Tables("Waranty")))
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
        Me.tableStampPrint = CType(MyBase.Tables("StampPrint"),StampPrintDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStampPrint) Is Nothing) Then
                Me.tableStampPrint.InitVars
            End If
        End If
        Me.tablecustomer = CType(MyBase.Tables("customer"),customerDataTable)
        If (initTable = true) Then
            If (Not (Me.tablecustomer) Is Nothing) Then
                Me.tablecustomer.InitVars
            End If
        End If
        Me.tablemachine = CType(MyBase.Tables("machine"),machineDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemachine) Is Nothing) Then
                Me.tablemachine.InitVars
            End If
        End If
        Me.tableprice = CType(MyBase.Tables("price"),priceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableprice) Is Nothing) Then
                Me.tableprice.InitVars
            End If
        End If
        Me.tablestampstock = CType(MyBase.Tables("stampstock"),stampstockDataTable)
        If (initTable = true) Then
            If (Not (Me.tablestampstock) Is Nothing) Then
                Me.tablestampstock.InitVars
            End If
        End If
        Me.tablestampdata = CType(MyBase.Tables("stampdata"),stampdataDataTable)
        If (initTable = true) Then
            If (Not (Me.tablestampdata) Is Nothing) Then
                Me.tablestampdata.InitVars
            End If
        End If
        Me.tablemanufacture = CType(MyBase.Tables("manufacture"),manufactureDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemanufacture) Is Nothing) Then
                Me.tablemanufacture.InitVars
            End If
        End If
        Me.tablesparestock = CType(MyBase.Tables("sparestock"),sparestockDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesparestock) Is Nothing) Then
                Me.tablesparestock.InitVars
            End If
        End If
        Me.tableengrstock = CType(MyBase.Tables("engrstock"),engrstockDataTable)
        If (initTable = true) Then
            If (Not (Me.tableengrstock) Is Nothing) Then
                Me.tableengrstock.InitVars
            End If
        End If
        Me.tablePurchaseaccount = CType(MyBase.Tables("Purchaseaccount"),PurchaseaccountDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePurchaseaccount) Is Nothing) Then
                Me.tablePurchaseaccount.InitVars
            End If
        End If
        Me.tablesalesaccount = CType(MyBase.Tables("salesaccount"),salesaccountDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesalesaccount) Is Nothing) Then
                Me.tablesalesaccount.InitVars
            End If
        End If
        Me.tableAmc = CType(MyBase.Tables("Amc"),AmcDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAmc) Is Nothing) Then
                Me.tableAmc.InitVars
            End If
        End If
        Me.tableAmcduelist = CType(MyBase.Tables("Amcduelist"),AmcduelistDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAmcduelist) Is Nothing) Then
                Me.tableAmcduelist.InitVars
            End If
        End If
        Me.tableStockvalue = CType(MyBase.Tables("Stockvalue"),StockvalueDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStockvalue) Is Nothing) Then
                Me.tableStockvalue.InitVars
            End If
        End If
        Me.tableSundry = CType(MyBase.Tables("Sundry"),SundryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSundry) Is Nothing) Then
                Me.tableSundry.InitVars
            End If
        End If
        Me.tableSalesreturn = CType(MyBase.Tables("Salesreturn"),SalesreturnDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesreturn) Is Nothing) Then
                Me.tableSalesreturn.InitVars
            End If
        End If
        Me.tablepurchasereturn = CType(MyBase.Tables("purchasereturn"),purchasereturnDataTable)
        If (initTable = true) Then
            If (Not (Me.tablepurchasereturn) Is Nothing) Then
                Me.tablepurchasereturn.InitVars
            End If
        End If
        Me.tablestocktransfer = CType(MyBase.Tables("stocktransfer"),stocktransferDataTable)
        If (initTable = true) Then
            If (Not (Me.tablestocktransfer) Is Nothing) Then
                Me.tablestocktransfer.InitVars
            End If
        End If
        Me.tableengstock = CType(MyBase.Tables("engstock"),engstockDataTable)
        If (initTable = true) Then
            If (Not (Me.tableengstock) Is Nothing) Then
                Me.tableengstock.InitVars
            End If
        End If
        Me.tablestktrnfr = CType(MyBase.Tables("stktrnfr"),stktrnfrDataTable)
        If (initTable = true) Then
            If (Not (Me.tablestktrnfr) Is Nothing) Then
                Me.tablestktrnfr.InitVars
            End If
        End If
        Me.tablepurchasesearch = CType(MyBase.Tables("purchasesearch"),purchasesearchDataTable)
        If (initTable = true) Then
            If (Not (Me.tablepurchasesearch) Is Nothing) Then
                Me.tablepurchasesearch.InitVars
            End If
        End If
        Me.tablesalessearch = CType(MyBase.Tables("salessearch"),salessearchDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesalessearch) Is Nothing) Then
                Me.tablesalessearch.InitVars
            End If
        End If
        Me.tableWaranty = CType(MyBase.Tables("Waranty"),WarantyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableWaranty) Is Nothing) Then
                Me.tableWaranty.InitVars
            End If
        End If
    End Sub
    
End Class
