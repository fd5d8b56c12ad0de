Option Strict Off
Option Explicit On

' The ServiceReport typed table of WeighDataset (the service work report's columns), written in the
' generated style of its sibling tables; its Row class, RowChangeEvent and delegate are in the other parts of WeighDataset.
Partial Public Class WeighDataset
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ServiceReportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column field caches the DataColumn that its typed property returns. InitClass
        ''' creates these columns and adds them when the table is built from scratch. InitVars
        ''' re-reads them by name from Columns after deserialization or Clone, so a field is Nothing
        ''' whenever no column of that name exists.
        ''' </summary>
        Private columncustname As Global.System.Data.DataColumn
        
        Private columncustaddress As Global.System.Data.DataColumn
        
        Private columncustphone As Global.System.Data.DataColumn
        
        Private columncompany As Global.System.Data.DataColumn
        
        Private columnmodel As Global.System.Data.DataColumn
        
        Private columnmeslno As Global.System.Data.DataColumn
        
        Private columnSparesReplaced As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' sparecost, ServiceCharge, TotAmt and verificationfee are the only Decimal columns; the
        ''' other ten are Strings. TotAmt is an ordinary stored column, because InitClass passes
        ''' Nothing as its expression. Nothing in this table derives it from the other amounts, so
        ''' whoever fills a row must supply the total.
        ''' </summary>
        Private columnsparecost As Global.System.Data.DataColumn
        
        Private columnServiceCharge As Global.System.Data.DataColumn
        
        Private columnTotAmt As Global.System.Data.DataColumn
        
        Private columnservicetype As Global.System.Data.DataColumn
        
        Private columnverificationfee As Global.System.Data.DataColumn
        
        Private columnreceiptno As Global.System.Data.DataColumn
        
        Private columnengname As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' The table name is set before any column exists. BeginInit and EndInit bracket
            ' InitClass so the column additions are treated as a single initialization of the
            ' table.
            MyBase.New
            Me.TableName = "ServiceReport"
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
            ' Locales are compared by their culture-name strings, so two distinct CultureInfo
            ' objects for the same culture count as equal and no explicit Locale is set.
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
            ' The base constructor restores the columns and rows from the serialized data, so only
            ' InitVars is called. Running InitClass here would try to add a second column under
            ' each name and fail.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns its cached field without a lookup. After InitVars runs on a
        ''' table that lacks that column, the property returns Nothing rather than throwing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property custnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncustname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property custaddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncustaddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property custphoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncustphone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property companyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property modelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmodel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property meslnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmeslno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SparesReplacedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSparesReplaced
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sparecostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsparecost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServiceChargeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceCharge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property servicetypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnservicetype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property verificationfeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnverificationfee
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property receiptnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreceiptno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property engnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnengname
            End Get
        End Property
        
        ''' <summary>
        ''' Counts the entries in Rows, which include rows marked Deleted until changes are
        ''' accepted. Browsable(False) keeps this property out of property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes Rows directly, so an index outside 0 to Count - 1 throws. The cast cannot fail,
        ''' because NewRowFromBuilder makes every row of this table a ServiceReportRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ServiceReportRow
            Get
                Return CType(Me.Rows(index),ServiceReportRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised from the On* overrides below, each one after the base
        ''' class has handled the same change.
        ''' </summary>
        Public Event ServiceReportRowChanging As ServiceReportRowChangeEventHandler
        
        Public Event ServiceReportRowChanged As ServiceReportRowChangeEventHandler
        
        Public Event ServiceReportRowDeleting As ServiceReportRowChangeEventHandler
        
        Public Event ServiceReportRowDeleted As ServiceReportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddServiceReportRow(ByVal row As ServiceReportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddServiceReportRow(ByVal custname As String, ByVal custaddress As String, ByVal custphone As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal SparesReplaced As String, ByVal sparecost As Decimal, ByVal ServiceCharge As Decimal, ByVal TotAmt As Decimal, ByVal servicetype As String, ByVal verificationfee As Decimal, ByVal receiptno As String, ByVal engname As String) As ServiceReportRow
            ' The values are filled in while the row is still detached. Rows.Add is the step that
            ' raises ServiceReportRowChanging and ServiceReportRowChanged with the Add action.
            Dim rowServiceReportRow As ServiceReportRow = CType(Me.NewRow,ServiceReportRow)
            ' Values are placed by position, so this order must match the order in which InitClass
            ' adds columns. For example, custname lands at index 0 and engname at 13, and
            ' sparecost, the eighth value, lands at index 7, which is the Decimal column of that
            ' name. Reordering either list shifts values into the wrong columns or fails a type
            ' conversion.
            Dim columnValuesArray() As Object = New Object() {custname, custaddress, custphone, company, model, meslno, SparesReplaced, sparecost, ServiceCharge, TotAmt, servicetype, verificationfee, receiptno, engname}
            rowServiceReportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowServiceReportRow)
            Return rowServiceReportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone creates the new table through CreateInstance and copies the schema
            ' without rows. InitVars then looks up the clone's fields by name, so they match the
            ' columns the clone actually holds.
            Dim cln As ServiceReportDataTable = CType(MyBase.Clone,ServiceReportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base class calls this whenever it must create a table of the same kind. That is
            ' why the CType in Clone can rely on getting a ServiceReportDataTable.
            Return New ServiceReportDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncustname = MyBase.Columns("custname")
            Me.columncustaddress = MyBase.Columns("custaddress")
            Me.columncustphone = MyBase.Columns("custphone")
            Me.columncompany = MyBase.Columns("company")
            Me.columnmodel = MyBase.Columns("model")
            Me.columnmeslno = MyBase.Columns("meslno")
            Me.columnSparesReplaced = MyBase.Columns("SparesReplaced")
            Me.columnsparecost = MyBase.Columns("sparecost")
            Me.columnServiceCharge = MyBase.Columns("ServiceCharge")
            Me.columnTotAmt = MyBase.Columns("TotAmt")
            Me.columnservicetype = MyBase.Columns("servicetype")
            Me.columnverificationfee = MyBase.Columns("verificationfee")
            Me.columnreceiptno = MyBase.Columns("receiptno")
            Me.columnengname = MyBase.Columns("engname")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncustname = New Global.System.Data.DataColumn("custname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustname)
            Me.columncustaddress = New Global.System.Data.DataColumn("custaddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustaddress)
            Me.columncustphone = New Global.System.Data.DataColumn("custphone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustphone)
            Me.columncompany = New Global.System.Data.DataColumn("company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany)
            Me.columnmodel = New Global.System.Data.DataColumn("model", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmodel)
            Me.columnmeslno = New Global.System.Data.DataColumn("meslno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmeslno)
            Me.columnSparesReplaced = New Global.System.Data.DataColumn("SparesReplaced", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSparesReplaced)
            Me.columnsparecost = New Global.System.Data.DataColumn("sparecost", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsparecost)
            Me.columnServiceCharge = New Global.System.Data.DataColumn("ServiceCharge", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceCharge)
            Me.columnTotAmt = New Global.System.Data.DataColumn("TotAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotAmt)
            Me.columnservicetype = New Global.System.Data.DataColumn("servicetype", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnservicetype)
            Me.columnverificationfee = New Global.System.Data.DataColumn("verificationfee", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnverificationfee)
            Me.columnreceiptno = New Global.System.Data.DataColumn("receiptno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreceiptno)
            Me.columnengname = New Global.System.Data.DataColumn("engname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnengname)
            ' Only the ten String columns get a MaxLength of 500. Assigning a longer string to one
            ' of them throws, so a 501-character customer address is rejected when it is set
            ' rather than truncated.
            Me.columncustname.MaxLength = 500
            Me.columncustaddress.MaxLength = 500
            Me.columncustphone.MaxLength = 500
            Me.columncompany.MaxLength = 500
            Me.columnmodel.MaxLength = 500
            Me.columnmeslno.MaxLength = 500
            Me.columnSparesReplaced.MaxLength = 500
            Me.columnservicetype.MaxLength = 500
            Me.columnreceiptno.MaxLength = 500
            Me.columnengname.MaxLength = 500
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewServiceReportRow() As ServiceReportRow
            Return CType(Me.NewRow,ServiceReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ServiceReportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ServiceReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Calling the base first means untyped RowChanged handlers run before
            ' ServiceReportRowChanged handlers. e.Action is passed through unchanged, so handlers
            ' can tell an add, a change, a commit and a rollback apart.
            MyBase.OnRowChanged(e)
            RaiseEvent ServiceReportRowChanged(Me, New ServiceReportRowChangeEvent(CType(e.Row,ServiceReportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Same order as OnRowChanged: the base's RowChanging handling comes first, then the
            ' typed event.
            MyBase.OnRowChanging(e)
            RaiseEvent ServiceReportRowChanging(Me, New ServiceReportRowChangeEvent(CType(e.Row,ServiceReportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base's RowDeleted handling runs before the typed event is raised.
            MyBase.OnRowDeleted(e)
            RaiseEvent ServiceReportRowDeleted(Me, New ServiceReportRowChangeEvent(CType(e.Row,ServiceReportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base's RowDeleting handling runs before the typed event is raised.
            MyBase.OnRowDeleting(e)
            RaiseEvent ServiceReportRowDeleting(Me, New ServiceReportRowChangeEvent(CType(e.Row,ServiceReportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveServiceReportRow(ByVal row As ServiceReportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' A whole WeighDataset is built here only to read its Namespace and its serializable
            ' schema.
            Dim ds As WeighDataset = New WeighDataset
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue stands for an unbounded maxOccurs.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            ' The two fixed attributes record the dataset namespace and the table class name, so
            ' the type states exactly which typed table it describes.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ServiceReportDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Schemas are compared by their written bytes. dsSchema is written once to s1, and
            ' each schema already registered for the same target namespace is written to s2 and
            ' compared against it.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is emptied before each candidate, so a shorter schema never leaves
                        ' bytes from the previous candidate behind.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Lengths are checked first so the byte loop only runs for candidates that
                        ' could be identical. With an s1 of 1200 bytes, a 1180-byte candidate is
                        ' skipped at once.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
        
                            ' The loop stops either at the end of s1 or just after the first
                            ' differing byte. If byte 37 differs, both streams are left past it
                            ' and s1.Position ends short of s1.Length.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
        
        
                            Loop
                            ' Only a full match reaches the end of s1. In that case type is
                            ' returned without adding dsSchema, because xs already holds an
                            ' identical copy.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
        
                    Loop
                Finally
                    ' Runs on every exit, including the early Return inside the loop, so both
                    ' memory streams are closed however the comparison ends.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs has no schema for that namespace or none of them is byte-identical.
            ' The dataset schema is added, and the same type object is returned.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
