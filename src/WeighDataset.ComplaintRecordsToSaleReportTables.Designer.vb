Option Strict Off
Option Explicit On

Partial Public Class WeighDataset
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class complaint_recordsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnslno As Global.System.Data.DataColumn
        
        Private columncno As Global.System.Data.DataColumn
        
        Private columncdate As Global.System.Data.DataColumn
        
        Private columncompany As Global.System.Data.DataColumn
        
        Private columnmodel As Global.System.Data.DataColumn
        
        Private columnmeslno As Global.System.Data.DataColumn
        
        Private columncustname As Global.System.Data.DataColumn
        
        Private columncustaddress As Global.System.Data.DataColumn
        
        Private columncustplace As Global.System.Data.DataColumn
        
        Private columncustphone As Global.System.Data.DataColumn
        
        Private columncomplaint As Global.System.Data.DataColumn
        
        Private columnassigned As Global.System.Data.DataColumn
        
        Private columnlaststampdate As Global.System.Data.DataColumn
        
        Private columnnextstampdate As Global.System.Data.DataColumn
        
        Private columnquarter As Global.System.Data.DataColumn
        
        Private columnsyear As Global.System.Data.DataColumn
        
        Private columnlmo As Global.System.Data.DataColumn
        
        Private columnlmocircle As Global.System.Data.DataColumn
        
        Private columnpanchayath As Global.System.Data.DataColumn
        
        Private columntype As Global.System.Data.DataColumn
        
        Private columnamcstatus As Global.System.Data.DataColumn
        
        Private columnamctodate As Global.System.Data.DataColumn
        
        Private columnservicestatus As Global.System.Data.DataColumn
        
        Private columnwithspare As Global.System.Data.DataColumn
        
        Private columnstatus As Global.System.Data.DataColumn
        
        Private columnreceiptno As Global.System.Data.DataColumn
        
        Private columnstate As Global.System.Data.DataColumn
        
        Private columncustid As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "complaint_records"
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
        Public ReadOnly Property slnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnslno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncdate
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
        Public ReadOnly Property custplaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncustplace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property custphoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncustphone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property complaintColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomplaint
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property assignedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnassigned
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property laststampdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlaststampdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nextstampdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnextstampdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property quarterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnquarter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lmoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlmo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lmocircleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlmocircle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property panchayathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpanchayath
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property amcstatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnamcstatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property amctodateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnamctodate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property servicestatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnservicestatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property withspareColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwithspare
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property receiptnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreceiptno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property custidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncustid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As complaint_recordsRow
            Get
                Return CType(Me.Rows(index),complaint_recordsRow)
            End Get
        End Property
        
        Public Event complaint_recordsRowChanging As complaint_recordsRowChangeEventHandler
        
        Public Event complaint_recordsRowChanged As complaint_recordsRowChangeEventHandler
        
        Public Event complaint_recordsRowDeleting As complaint_recordsRowChangeEventHandler
        
        Public Event complaint_recordsRowDeleted As complaint_recordsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addcomplaint_recordsRow(ByVal row As complaint_recordsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addcomplaint_recordsRow(ByVal cno As Long, ByVal _cdate As Date, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal custname As String, ByVal custaddress As String, ByVal custplace As String, ByVal custphone As String, ByVal complaint As String, ByVal assigned As Boolean, ByVal laststampdate As Date, ByVal nextstampdate As Date, ByVal quarter As String, ByVal syear As Integer, ByVal lmo As String, ByVal lmocircle As String, ByVal panchayath As String, ByVal type As String, ByVal amcstatus As String, ByVal amctodate As Date, ByVal servicestatus As String, ByVal withspare As String, ByVal status As Boolean, ByVal receiptno As Long, ByVal state As String, ByVal custid As String) As complaint_recordsRow
            Dim rowcomplaint_recordsRow As complaint_recordsRow = CType(Me.NewRow,complaint_recordsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, cno, _cdate, company, model, meslno, custname, custaddress, custplace, custphone, complaint, assigned, laststampdate, nextstampdate, quarter, syear, lmo, lmocircle, panchayath, type, amcstatus, amctodate, servicestatus, withspare, status, receiptno, state, custid}
            rowcomplaint_recordsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowcomplaint_recordsRow)
            Return rowcomplaint_recordsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As complaint_recordsDataTable = CType(MyBase.Clone,complaint_recordsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New complaint_recordsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnslno = MyBase.Columns("slno")
            Me.columncno = MyBase.Columns("cno")
            Me.columncdate = MyBase.Columns("cdate")
            Me.columncompany = MyBase.Columns("company")
            Me.columnmodel = MyBase.Columns("model")
            Me.columnmeslno = MyBase.Columns("meslno")
            Me.columncustname = MyBase.Columns("custname")
            Me.columncustaddress = MyBase.Columns("custaddress")
            Me.columncustplace = MyBase.Columns("custplace")
            Me.columncustphone = MyBase.Columns("custphone")
            Me.columncomplaint = MyBase.Columns("complaint")
            Me.columnassigned = MyBase.Columns("assigned")
            Me.columnlaststampdate = MyBase.Columns("laststampdate")
            Me.columnnextstampdate = MyBase.Columns("nextstampdate")
            Me.columnquarter = MyBase.Columns("quarter")
            Me.columnsyear = MyBase.Columns("syear")
            Me.columnlmo = MyBase.Columns("lmo")
            Me.columnlmocircle = MyBase.Columns("lmocircle")
            Me.columnpanchayath = MyBase.Columns("panchayath")
            Me.columntype = MyBase.Columns("type")
            Me.columnamcstatus = MyBase.Columns("amcstatus")
            Me.columnamctodate = MyBase.Columns("amctodate")
            Me.columnservicestatus = MyBase.Columns("servicestatus")
            Me.columnwithspare = MyBase.Columns("withspare")
            Me.columnstatus = MyBase.Columns("status")
            Me.columnreceiptno = MyBase.Columns("receiptno")
            Me.columnstate = MyBase.Columns("state")
            Me.columncustid = MyBase.Columns("custid")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnslno = New Global.System.Data.DataColumn("slno", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnslno)
            Me.columncno = New Global.System.Data.DataColumn("cno", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncno)
            Me.columncdate = New Global.System.Data.DataColumn("cdate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncdate)
            Me.columncompany = New Global.System.Data.DataColumn("company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany)
            Me.columnmodel = New Global.System.Data.DataColumn("model", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmodel)
            Me.columnmeslno = New Global.System.Data.DataColumn("meslno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmeslno)
            Me.columncustname = New Global.System.Data.DataColumn("custname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustname)
            Me.columncustaddress = New Global.System.Data.DataColumn("custaddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustaddress)
            Me.columncustplace = New Global.System.Data.DataColumn("custplace", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustplace)
            Me.columncustphone = New Global.System.Data.DataColumn("custphone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustphone)
            Me.columncomplaint = New Global.System.Data.DataColumn("complaint", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomplaint)
            Me.columnassigned = New Global.System.Data.DataColumn("assigned", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnassigned)
            Me.columnlaststampdate = New Global.System.Data.DataColumn("laststampdate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlaststampdate)
            Me.columnnextstampdate = New Global.System.Data.DataColumn("nextstampdate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnextstampdate)
            Me.columnquarter = New Global.System.Data.DataColumn("quarter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnquarter)
            Me.columnsyear = New Global.System.Data.DataColumn("syear", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyear)
            Me.columnlmo = New Global.System.Data.DataColumn("lmo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlmo)
            Me.columnlmocircle = New Global.System.Data.DataColumn("lmocircle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlmocircle)
            Me.columnpanchayath = New Global.System.Data.DataColumn("panchayath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpanchayath)
            Me.columntype = New Global.System.Data.DataColumn("type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntype)
            Me.columnamcstatus = New Global.System.Data.DataColumn("amcstatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamcstatus)
            Me.columnamctodate = New Global.System.Data.DataColumn("amctodate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamctodate)
            Me.columnservicestatus = New Global.System.Data.DataColumn("servicestatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnservicestatus)
            Me.columnwithspare = New Global.System.Data.DataColumn("withspare", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwithspare)
            Me.columnstatus = New Global.System.Data.DataColumn("status", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstatus)
            Me.columnreceiptno = New Global.System.Data.DataColumn("receiptno", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreceiptno)
            Me.columnstate = New Global.System.Data.DataColumn("state", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstate)
            Me.columncustid = New Global.System.Data.DataColumn("custid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustid)
            Me.columnslno.AutoIncrement = true
            Me.columnslno.AutoIncrementSeed = -1
            Me.columnslno.AutoIncrementStep = -1
            Me.columnslno.AllowDBNull = false
            Me.columnslno.ReadOnly = true
            Me.columncompany.MaxLength = 500
            Me.columnmodel.MaxLength = 500
            Me.columnmeslno.MaxLength = 200
            Me.columncustname.MaxLength = 400
            Me.columncustaddress.MaxLength = 1000
            Me.columncustplace.MaxLength = 500
            Me.columncustphone.MaxLength = 100
            Me.columncomplaint.MaxLength = 5000
            Me.columnquarter.MaxLength = 500
            Me.columnlmo.MaxLength = 500
            Me.columnlmocircle.MaxLength = 500
            Me.columnpanchayath.MaxLength = 500
            Me.columntype.MaxLength = 500
            Me.columnamcstatus.MaxLength = 500
            Me.columnservicestatus.MaxLength = 500
            Me.columnwithspare.MaxLength = 500
            Me.columnstate.MaxLength = 300
            Me.columncustid.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newcomplaint_recordsRow() As complaint_recordsRow
            Return CType(Me.NewRow,complaint_recordsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New complaint_recordsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(complaint_recordsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent complaint_recordsRowChanged(Me, New complaint_recordsRowChangeEvent(CType(e.Row,complaint_recordsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent complaint_recordsRowChanging(Me, New complaint_recordsRowChangeEvent(CType(e.Row,complaint_recordsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent complaint_recordsRowDeleted(Me, New complaint_recordsRowChangeEvent(CType(e.Row,complaint_recordsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent complaint_recordsRowDeleting(Me, New complaint_recordsRowChangeEvent(CType(e.Row,complaint_recordsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removecomplaint_recordsRow(ByVal row As complaint_recordsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As WeighDataset = New WeighDataset()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "complaint_recordsDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class company_masterDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnslno As Global.System.Data.DataColumn
        
        Private columncode As Global.System.Data.DataColumn
        
        Private columncompany As Global.System.Data.DataColumn
        
        Private columnaddress As Global.System.Data.DataColumn
        
        Private columnregaddress As Global.System.Data.DataColumn
        
        Private columnregphone As Global.System.Data.DataColumn
        
        Private columnphone As Global.System.Data.DataColumn
        
        Private columnregmobile As Global.System.Data.DataColumn
        
        Private columnmobile As Global.System.Data.DataColumn
        
        Private columnregemail As Global.System.Data.DataColumn
        
        Private columnemail As Global.System.Data.DataColumn
        
        Private columntin As Global.System.Data.DataColumn
        
        Private columncst As Global.System.Data.DataColumn
        
        Private columndealershipno As Global.System.Data.DataColumn
        
        Private columnrepairno As Global.System.Data.DataColumn
        
        Private columnissuedate As Global.System.Data.DataColumn
        
        Private columnt1 As Global.System.Data.DataColumn
        
        Private columnt2 As Global.System.Data.DataColumn
        
        Private columnt3 As Global.System.Data.DataColumn
        
        Private columnt4 As Global.System.Data.DataColumn
        
        Private columnt5 As Global.System.Data.DataColumn
        
        Private columnt6 As Global.System.Data.DataColumn
        
        Private columnt7 As Global.System.Data.DataColumn
        
        Private columnstatus As Global.System.Data.DataColumn
        
        Private columnwmmlno As Global.System.Data.DataColumn
        
        Private columncompanyicon As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "company_master"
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
        Public ReadOnly Property slnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnslno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property companyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property addressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property regaddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnregaddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property regphoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnregphone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property phoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnphone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property regmobileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnregmobile
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mobileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmobile
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property regemailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnregemail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncst
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dealershipnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndealershipno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property repairnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrepairno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property issuedateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnissuedate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property wmmlnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwmmlno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property companyiconColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompanyicon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As company_masterRow
            Get
                Return CType(Me.Rows(index),company_masterRow)
            End Get
        End Property
        
        Public Event company_masterRowChanging As company_masterRowChangeEventHandler
        
        Public Event company_masterRowChanged As company_masterRowChangeEventHandler
        
        Public Event company_masterRowDeleting As company_masterRowChangeEventHandler
        
        Public Event company_masterRowDeleted As company_masterRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addcompany_masterRow(ByVal row As company_masterRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addcompany_masterRow(ByVal code As String, ByVal company As String, ByVal address As String, ByVal regaddress As String, ByVal regphone As String, ByVal phone As String, ByVal regmobile As String, ByVal mobile As String, ByVal regemail As String, ByVal email As String, ByVal tin As String, ByVal cst As String, ByVal dealershipno As String, ByVal repairno As String, ByVal issuedate As Date, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal status As Boolean, ByVal wmmlno As String, ByVal companyicon As String) As company_masterRow
            Dim rowcompany_masterRow As company_masterRow = CType(Me.NewRow,company_masterRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, code, company, address, regaddress, regphone, phone, regmobile, mobile, regemail, email, tin, cst, dealershipno, repairno, issuedate, t1, t2, t3, t4, t5, t6, t7, status, wmmlno, companyicon}
            rowcompany_masterRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowcompany_masterRow)
            Return rowcompany_masterRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As company_masterDataTable = CType(MyBase.Clone,company_masterDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New company_masterDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnslno = MyBase.Columns("slno")
            Me.columncode = MyBase.Columns("code")
            Me.columncompany = MyBase.Columns("company")
            Me.columnaddress = MyBase.Columns("address")
            Me.columnregaddress = MyBase.Columns("regaddress")
            Me.columnregphone = MyBase.Columns("regphone")
            Me.columnphone = MyBase.Columns("phone")
            Me.columnregmobile = MyBase.Columns("regmobile")
            Me.columnmobile = MyBase.Columns("mobile")
            Me.columnregemail = MyBase.Columns("regemail")
            Me.columnemail = MyBase.Columns("email")
            Me.columntin = MyBase.Columns("tin")
            Me.columncst = MyBase.Columns("cst")
            Me.columndealershipno = MyBase.Columns("dealershipno")
            Me.columnrepairno = MyBase.Columns("repairno")
            Me.columnissuedate = MyBase.Columns("issuedate")
            Me.columnt1 = MyBase.Columns("t1")
            Me.columnt2 = MyBase.Columns("t2")
            Me.columnt3 = MyBase.Columns("t3")
            Me.columnt4 = MyBase.Columns("t4")
            Me.columnt5 = MyBase.Columns("t5")
            Me.columnt6 = MyBase.Columns("t6")
            Me.columnt7 = MyBase.Columns("t7")
            Me.columnstatus = MyBase.Columns("status")
            Me.columnwmmlno = MyBase.Columns("wmmlno")
            Me.columncompanyicon = MyBase.Columns("companyicon")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnslno = New Global.System.Data.DataColumn("slno", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnslno)
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columncompany = New Global.System.Data.DataColumn("company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany)
            Me.columnaddress = New Global.System.Data.DataColumn("address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaddress)
            Me.columnregaddress = New Global.System.Data.DataColumn("regaddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnregaddress)
            Me.columnregphone = New Global.System.Data.DataColumn("regphone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnregphone)
            Me.columnphone = New Global.System.Data.DataColumn("phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnphone)
            Me.columnregmobile = New Global.System.Data.DataColumn("regmobile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnregmobile)
            Me.columnmobile = New Global.System.Data.DataColumn("mobile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmobile)
            Me.columnregemail = New Global.System.Data.DataColumn("regemail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnregemail)
            Me.columnemail = New Global.System.Data.DataColumn("email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemail)
            Me.columntin = New Global.System.Data.DataColumn("tin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntin)
            Me.columncst = New Global.System.Data.DataColumn("cst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncst)
            Me.columndealershipno = New Global.System.Data.DataColumn("dealershipno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndealershipno)
            Me.columnrepairno = New Global.System.Data.DataColumn("repairno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrepairno)
            Me.columnissuedate = New Global.System.Data.DataColumn("issuedate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnissuedate)
            Me.columnt1 = New Global.System.Data.DataColumn("t1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt1)
            Me.columnt2 = New Global.System.Data.DataColumn("t2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt2)
            Me.columnt3 = New Global.System.Data.DataColumn("t3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt3)
            Me.columnt4 = New Global.System.Data.DataColumn("t4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt4)
            Me.columnt5 = New Global.System.Data.DataColumn("t5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt5)
            Me.columnt6 = New Global.System.Data.DataColumn("t6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt6)
            Me.columnt7 = New Global.System.Data.DataColumn("t7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt7)
            Me.columnstatus = New Global.System.Data.DataColumn("status", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstatus)
            Me.columnwmmlno = New Global.System.Data.DataColumn("wmmlno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwmmlno)
            Me.columncompanyicon = New Global.System.Data.DataColumn("companyicon", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompanyicon)
            Me.columnslno.AutoIncrement = true
            Me.columnslno.AutoIncrementSeed = -1
            Me.columnslno.AutoIncrementStep = -1
            Me.columnslno.AllowDBNull = false
            Me.columnslno.ReadOnly = true
            Me.columncode.MaxLength = 500
            Me.columncompany.MaxLength = 500
            Me.columnaddress.MaxLength = 500
            Me.columnregaddress.MaxLength = 500
            Me.columnregphone.MaxLength = 500
            Me.columnphone.MaxLength = 500
            Me.columnregmobile.MaxLength = 500
            Me.columnmobile.MaxLength = 500
            Me.columnregemail.MaxLength = 500
            Me.columnemail.MaxLength = 500
            Me.columntin.MaxLength = 500
            Me.columncst.MaxLength = 500
            Me.columndealershipno.MaxLength = 500
            Me.columnrepairno.MaxLength = 500
            Me.columnt1.MaxLength = 200
            Me.columnt2.MaxLength = 200
            Me.columnt3.MaxLength = 200
            Me.columnt4.MaxLength = 200
            Me.columnt5.MaxLength = 200
            Me.columnt6.MaxLength = 200
            Me.columnt7.MaxLength = 200
            Me.columnwmmlno.MaxLength = 550
            Me.columncompanyicon.MaxLength = 550
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newcompany_masterRow() As company_masterRow
            Return CType(Me.NewRow,company_masterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New company_masterRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(company_masterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.company_masterRowChangedEvent) Is Nothing) Then
                RaiseEvent company_masterRowChanged(Me, New company_masterRowChangeEvent(CType(e.Row,company_masterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.company_masterRowChangingEvent) Is Nothing) Then
                RaiseEvent company_masterRowChanging(Me, New company_masterRowChangeEvent(CType(e.Row,company_masterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.company_masterRowDeletedEvent) Is Nothing) Then
                RaiseEvent company_masterRowDeleted(Me, New company_masterRowChangeEvent(CType(e.Row,company_masterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.company_masterRowDeletingEvent) Is Nothing) Then
                RaiseEvent company_masterRowDeleting(Me, New company_masterRowChangeEvent(CType(e.Row,company_masterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removecompany_masterRow(ByVal row As company_masterRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As WeighDataset = New WeighDataset()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "company_masterDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SaleReportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columninvoiceno As Global.System.Data.DataColumn
        
        Private columnexecutive As Global.System.Data.DataColumn
        
        Private columncustomer As Global.System.Data.DataColumn
        
        Private columnaddress As Global.System.Data.DataColumn
        
        Private columnmobile As Global.System.Data.DataColumn
        
        Private columnsaledate As Global.System.Data.DataColumn
        
        Private columnMeSlno As Global.System.Data.DataColumn
        
        Private columnModel As Global.System.Data.DataColumn
        
        Private columngranttotal As Global.System.Data.DataColumn
        
        Private columnCompany As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SaleReport"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public Event SaleReportRowChanging As SaleReportRowChangeEventHandler
        
        Public Event SaleReportRowChanged As SaleReportRowChangeEventHandler
        
        Public Event SaleReportRowDeleting As SaleReportRowChangeEventHandler
        
        Public Event SaleReportRowDeleted As SaleReportRowChangeEventHandler
        
    End Class
    
End Class
