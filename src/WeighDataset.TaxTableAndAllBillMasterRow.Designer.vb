Partial Public Class WeighDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TaxDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event TaxRowDeleting As TaxRowChangeEventHandler
        
        Public Event TaxRowDeleted As TaxRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTaxRow(ByVal row As TaxRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTaxRow( _
                    ByVal PNO As String,  _
                    ByVal _Date As String,  _
                    ByVal TIN As String,  _
                    ByVal Distributor As String,  _
                    ByVal Address As String,  _
                    ByVal Taxable As String,  _
                    ByVal TaxAmt As String,  _
                    ByVal NetAmt As String,  _
                    ByVal Discount As String,  _
                    ByVal Frieght As String,  _
                    ByVal Trn_Type As String,  _
                    ByVal machine As String,  _
                    ByVal qty As String,  _
                    ByVal rate As String) As TaxRow
            Dim rowTaxRow As TaxRow = CType(Me.NewRow,TaxRow)
            Dim columnValuesArray() As Object = New Object() {PNO, _Date, TIN, Distributor, Address, Taxable, TaxAmt, NetAmt, Discount, Frieght, Trn_Type, machine, qty, rate}
            rowTaxRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTaxRow)
            Return rowTaxRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TaxDataTable = CType(MyBase.Clone,TaxDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TaxDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPNO = MyBase.Columns("PNO")
            Me.columnDate = MyBase.Columns("Date")
            Me.columnTIN = MyBase.Columns("TIN")
            Me.columnDistributor = MyBase.Columns("Distributor")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnTaxable = MyBase.Columns("Taxable")
            Me.columnTaxAmt = MyBase.Columns("TaxAmt")
            Me.columnNetAmt = MyBase.Columns("NetAmt")
            Me.columnDiscount = MyBase.Columns("Discount")
            Me.columnFrieght = MyBase.Columns("Frieght")
            Me.columnTrn_Type = MyBase.Columns("Trn_Type")
            Me.columnmachine = MyBase.Columns("machine")
            Me.columnqty = MyBase.Columns("qty")
            Me.columnrate = MyBase.Columns("rate")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPNO = New Global.System.Data.DataColumn("PNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPNO)
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "DateColumn")
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnDate")
            Me.columnDate.ExtendedProperties.Add("Generator_UserColumnName", "Date")
            MyBase.Columns.Add(Me.columnDate)
            Me.columnTIN = New Global.System.Data.DataColumn("TIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIN)
            Me.columnDistributor = New Global.System.Data.DataColumn("Distributor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributor)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnTaxable = New Global.System.Data.DataColumn("Taxable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxable)
            Me.columnTaxAmt = New Global.System.Data.DataColumn("TaxAmt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxAmt)
            Me.columnNetAmt = New Global.System.Data.DataColumn("NetAmt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetAmt)
            Me.columnDiscount = New Global.System.Data.DataColumn("Discount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscount)
            Me.columnFrieght = New Global.System.Data.DataColumn("Frieght", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFrieght)
            Me.columnTrn_Type = New Global.System.Data.DataColumn("Trn_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrn_Type)
            Me.columnmachine = New Global.System.Data.DataColumn("machine", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmachine)
            Me.columnqty = New Global.System.Data.DataColumn("qty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnqty)
            Me.columnrate = New Global.System.Data.DataColumn("rate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrate)
            Me.columnPNO.Caption = "DataColumn1"
            Me.columnDate.Caption = "DataColumn1"
            Me.columnTIN.Caption = "DataColumn1"
            Me.columnDistributor.Caption = "DataColumn1"
            Me.columnAddress.Caption = "DataColumn1"
            Me.columnTaxable.Caption = "DataColumn1"
            Me.columnTaxAmt.Caption = "DataColumn1"
            Me.columnNetAmt.Caption = "DataColumn1"
            Me.columnDiscount.Caption = "DataColumn1"
            Me.columnFrieght.Caption = "DataColumn1"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTaxRow() As TaxRow
            Return CType(Me.NewRow,TaxRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TaxRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TaxRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TaxRowChangedEvent) Is Nothing) Then
                RaiseEvent TaxRowChanged(Me, New TaxRowChangeEvent(CType(e.Row,TaxRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TaxRowChangingEvent) Is Nothing) Then
                RaiseEvent TaxRowChanging(Me, New TaxRowChangeEvent(CType(e.Row,TaxRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TaxRowDeletedEvent) Is Nothing) Then
                RaiseEvent TaxRowDeleted(Me, New TaxRowChangeEvent(CType(e.Row,TaxRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TaxRowDeletingEvent) Is Nothing) Then
                RaiseEvent TaxRowDeleting(Me, New TaxRowChangeEvent(CType(e.Row,TaxRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTaxRow(ByVal row As TaxRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As WeighDataset = New WeighDataset
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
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
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TaxDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ALL_BILL_MASTERRow
        Inherits Global.System.Data.DataRow
        
        Private tableALL_BILL_MASTER As ALL_BILL_MASTERDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableALL_BILL_MASTER = CType(Me.Table,ALL_BILL_MASTERDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bill_Sl_No As Long
            Get
                Return CType(Me(Me.tableALL_BILL_MASTER.Bill_Sl_NoColumn),Long)
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Bill_Sl_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property formtype As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.formtypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'formtype' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.formtypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bill_No As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Bill_NoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bill_No' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Bill_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sl_No As Long
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Sl_NoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sl_No' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Sl_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cus_name As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Cus_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cus_name' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Cus_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cus_Tin As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Cus_TinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cus_Tin' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Cus_TinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cus_Cst As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Cus_CstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cus_Cst' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Cus_CstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bill_Date As Date
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Bill_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bill_Date' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Bill_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.companyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'company' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.companyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Item_Name As String
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Item_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Item_Name' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Item_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax As Double
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.TaxColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.TaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty As Integer
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.QtyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Unit_Price As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Unit_PriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Unit_Price' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Unit_PriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax_amt As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Tax_amtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax_amt' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Tax_amtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.TotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubTotal As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.SubTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubTotal' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.SubTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vat_Amount As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Vat_AmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vat_Amount' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Vat_AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cess_Amount As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Cess_AmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cess_Amount' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Cess_AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grant_Total As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Grant_TotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grant_Total' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Grant_TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Discount As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.DiscountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Discount' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.DiscountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GrantTotal1 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.GrantTotal1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrantTotal1' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.GrantTotal1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dis As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.disColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dis' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.disColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property taxable As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.taxableColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'taxable' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.taxableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total1 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableALL_BILL_MASTER.Total1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total1' in table 'ALL_BILL_MASTER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableALL_BILL_MASTER.Total1Column) = value
            End Set
        End Property
        
    End Class
    
End Class
