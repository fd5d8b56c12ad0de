Option Strict Off
Option Explicit On

Partial Public Class WeighDataset
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ALL_BILL_MASTER1DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnBill_Sl_No As Global.System.Data.DataColumn
        
        Private columnBill_No As Global.System.Data.DataColumn
        
        Private columnSl_no As Global.System.Data.DataColumn
        
        Private columnCus_name As Global.System.Data.DataColumn
        
        Private columnCus_tin As Global.System.Data.DataColumn
        
        Private columnCus_Cst As Global.System.Data.DataColumn
        
        Private columnBILL_DATE As Global.System.Data.DataColumn
        
        Private columncompany As Global.System.Data.DataColumn
        
        Private columnItem_name As Global.System.Data.DataColumn
        
        Private columnTax As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnUnit_Price As Global.System.Data.DataColumn
        
        Private columnTax_Amt As Global.System.Data.DataColumn
        
        Private columnTotal As Global.System.Data.DataColumn
        
        Private columnSubTotal As Global.System.Data.DataColumn
        
        Private columnVat_AmOUNT As Global.System.Data.DataColumn
        
        Private columnCess_amount As Global.System.Data.DataColumn
        
        Private columnGrant_Total As Global.System.Data.DataColumn
        
        Private columnDiscount As Global.System.Data.DataColumn
        
        Private columnGrantTotal1 As Global.System.Data.DataColumn
        
        Private columndis As Global.System.Data.DataColumn
        
        Private columnTaxable As Global.System.Data.DataColumn
        
        Private columntindetails As Global.System.Data.DataColumn
        
        Private columnnos As Global.System.Data.DataColumn
        
        Private columnrate As Global.System.Data.DataColumn
        
        Private columnTotal1 As Global.System.Data.DataColumn
        
        Private columnstatus As Global.System.Data.DataColumn
        
        Private columncompany1 As Global.System.Data.DataColumn
        
        Private columnphone1 As Global.System.Data.DataColumn
        
        Private columnmobile As Global.System.Data.DataColumn
        
        Private columntin As Global.System.Data.DataColumn
        
        Private columnaddress1 As Global.System.Data.DataColumn
        
        Private columnemail As Global.System.Data.DataColumn
        
        Private columncst As Global.System.Data.DataColumn
        
        Private columnfina_year As Global.System.Data.DataColumn
        
        Private columnaddress As Global.System.Data.DataColumn
        
        Private columnovcode As Global.System.Data.DataColumn
        
        Private columnstampdate As Global.System.Data.DataColumn
        
        Private columnstampsate As Global.System.Data.DataColumn
        
        Private columncapasity As Global.System.Data.DataColumn
        
        Private columnquader As Global.System.Data.DataColumn
        
        Private columnbatchcode As Global.System.Data.DataColumn
        
        Private columnfright As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ALL_BILL_MASTER1"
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
        Public ReadOnly Property Bill_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBill_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Sl_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSl_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cus_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCus_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cus_tinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCus_tin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cus_CstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCus_Cst
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BILL_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBILL_DATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property companyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Item_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItem_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Unit_PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnit_Price
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tax_AmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax_Amt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Vat_AmOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVat_AmOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cess_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCess_amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grant_TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrant_Total
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DiscountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GrantTotal1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrantTotal1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property disColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tindetailsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntindetails
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Total1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property phone1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnphone1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mobileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmobile
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnaddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncst
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fina_yearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfina_year
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property addressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ovcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnovcode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stampdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstampdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stampsateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstampsate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property capasityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncapasity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property quaderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnquader
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property batchcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbatchcode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property frightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfright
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ALL_BILL_MASTER1Row
            Get
                Return CType(Me.Rows(index),ALL_BILL_MASTER1Row)
            End Get
        End Property
        
        Public Event ALL_BILL_MASTER1RowChanging As ALL_BILL_MASTER1RowChangeEventHandler
        
        Public Event ALL_BILL_MASTER1RowChanged As ALL_BILL_MASTER1RowChangeEventHandler
        
        Public Event ALL_BILL_MASTER1RowDeleting As ALL_BILL_MASTER1RowChangeEventHandler
        
        Public Event ALL_BILL_MASTER1RowDeleted As ALL_BILL_MASTER1RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddALL_BILL_MASTER1Row(ByVal row As ALL_BILL_MASTER1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddALL_BILL_MASTER1Row( _
                    ByVal Bill_No As String,  _
                    ByVal Sl_no As Long,  _
                    ByVal Cus_name As String,  _
                    ByVal Cus_tin As String,  _
                    ByVal Cus_Cst As String,  _
                    ByVal BILL_DATE As Date,  _
                    ByVal company As String,  _
                    ByVal Item_name As String,  _
                    ByVal Tax As Double,  _
                    ByVal Qty As Integer,  _
                    ByVal Unit_Price As Decimal,  _
                    ByVal Tax_Amt As Decimal,  _
                    ByVal Total As Decimal,  _
                    ByVal SubTotal As Decimal,  _
                    ByVal Vat_AmOUNT As Decimal,  _
                    ByVal Cess_amount As Decimal,  _
                    ByVal Grant_Total As Decimal,  _
                    ByVal Discount As Decimal,  _
                    ByVal GrantTotal1 As Decimal,  _
                    ByVal dis As Decimal,  _
                    ByVal Taxable As Decimal,  _
                    ByVal tindetails As String,  _
                    ByVal nos As Integer,  _
                    ByVal rate As Decimal,  _
                    ByVal Total1 As Decimal,  _
                    ByVal status As Boolean,  _
                    ByVal company1 As String,  _
                    ByVal phone1 As String,  _
                    ByVal mobile As String,  _
                    ByVal tin As String,  _
                    ByVal address1 As String,  _
                    ByVal email As String,  _
                    ByVal cst As String,  _
                    ByVal fina_year As String,  _
                    ByVal address As String,  _
                    ByVal ovcode As String,  _
                    ByVal stampdate As Date,  _
                    ByVal stampsate As Boolean,  _
                    ByVal capasity As String,  _
                    ByVal quader As String,  _
                    ByVal batchcode As String,  _
                    ByVal fright As Decimal) As ALL_BILL_MASTER1Row
            Dim rowALL_BILL_MASTER1Row As ALL_BILL_MASTER1Row = CType(Me.NewRow,ALL_BILL_MASTER1Row)
            Dim columnValuesArray() As Object = New Object() {Nothing, Bill_No, Sl_no, Cus_name, Cus_tin, Cus_Cst, BILL_DATE, company, Item_name, Tax, Qty, Unit_Price, Tax_Amt, Total, SubTotal, Vat_AmOUNT, Cess_amount, Grant_Total, Discount, GrantTotal1, dis, Taxable, tindetails, nos, rate, Total1, status, company1, phone1, mobile, tin, address1, email, cst, fina_year, address, ovcode, stampdate, stampsate, capasity, quader, batchcode, fright}
            rowALL_BILL_MASTER1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowALL_BILL_MASTER1Row)
            Return rowALL_BILL_MASTER1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ALL_BILL_MASTER1DataTable = CType(MyBase.Clone,ALL_BILL_MASTER1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ALL_BILL_MASTER1DataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnBill_Sl_No = MyBase.Columns("Bill_Sl_No")
            Me.columnBill_No = MyBase.Columns("Bill_No")
            Me.columnSl_no = MyBase.Columns("Sl_no")
            Me.columnCus_name = MyBase.Columns("Cus_name")
            Me.columnCus_tin = MyBase.Columns("Cus_tin")
            Me.columnCus_Cst = MyBase.Columns("Cus_Cst")
            Me.columnBILL_DATE = MyBase.Columns("BILL_DATE")
            Me.columncompany = MyBase.Columns("company")
            Me.columnItem_name = MyBase.Columns("Item_name")
            Me.columnTax = MyBase.Columns("Tax")
            Me.columnQty = MyBase.Columns("Qty")
            Me.columnUnit_Price = MyBase.Columns("Unit_Price")
            Me.columnTax_Amt = MyBase.Columns("Tax_Amt")
            Me.columnTotal = MyBase.Columns("Total")
            Me.columnSubTotal = MyBase.Columns("SubTotal")
            Me.columnVat_AmOUNT = MyBase.Columns("Vat_AmOUNT")
            Me.columnCess_amount = MyBase.Columns("Cess_amount")
            Me.columnGrant_Total = MyBase.Columns("Grant_Total")
            Me.columnDiscount = MyBase.Columns("Discount")
            Me.columnGrantTotal1 = MyBase.Columns("GrantTotal1")
            Me.columndis = MyBase.Columns("dis")
            Me.columnTaxable = MyBase.Columns("Taxable")
            Me.columntindetails = MyBase.Columns("tindetails")
            Me.columnnos = MyBase.Columns("nos")
            Me.columnrate = MyBase.Columns("rate")
            Me.columnTotal1 = MyBase.Columns("Total1")
            Me.columnstatus = MyBase.Columns("status")
            Me.columncompany1 = MyBase.Columns("company1")
            Me.columnphone1 = MyBase.Columns("phone1")
            Me.columnmobile = MyBase.Columns("mobile")
            Me.columntin = MyBase.Columns("tin")
            Me.columnaddress1 = MyBase.Columns("address1")
            Me.columnemail = MyBase.Columns("email")
            Me.columncst = MyBase.Columns("cst")
            Me.columnfina_year = MyBase.Columns("fina_year")
            Me.columnaddress = MyBase.Columns("address")
            Me.columnovcode = MyBase.Columns("ovcode")
            Me.columnstampdate = MyBase.Columns("stampdate")
            Me.columnstampsate = MyBase.Columns("stampsate")
            Me.columncapasity = MyBase.Columns("capasity")
            Me.columnquader = MyBase.Columns("quader")
            Me.columnbatchcode = MyBase.Columns("batchcode")
            Me.columnfright = MyBase.Columns("fright")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBill_Sl_No = New Global.System.Data.DataColumn("Bill_Sl_No", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_Sl_No)
            Me.columnBill_No = New Global.System.Data.DataColumn("Bill_No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_No)
            Me.columnSl_no = New Global.System.Data.DataColumn("Sl_no", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSl_no)
            Me.columnCus_name = New Global.System.Data.DataColumn("Cus_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCus_name)
            Me.columnCus_tin = New Global.System.Data.DataColumn("Cus_tin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCus_tin)
            Me.columnCus_Cst = New Global.System.Data.DataColumn("Cus_Cst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCus_Cst)
            Me.columnBILL_DATE = New Global.System.Data.DataColumn("BILL_DATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBILL_DATE)
            Me.columncompany = New Global.System.Data.DataColumn("company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany)
            Me.columnItem_name = New Global.System.Data.DataColumn("Item_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItem_name)
            Me.columnTax = New Global.System.Data.DataColumn("Tax", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax)
            Me.columnQty = New Global.System.Data.DataColumn("Qty", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnUnit_Price = New Global.System.Data.DataColumn("Unit_Price", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnit_Price)
            Me.columnTax_Amt = New Global.System.Data.DataColumn("Tax_Amt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax_Amt)
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            Me.columnSubTotal = New Global.System.Data.DataColumn("SubTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubTotal)
            Me.columnVat_AmOUNT = New Global.System.Data.DataColumn("Vat_AmOUNT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVat_AmOUNT)
            Me.columnCess_amount = New Global.System.Data.DataColumn("Cess_amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCess_amount)
            Me.columnGrant_Total = New Global.System.Data.DataColumn("Grant_Total", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrant_Total)
            Me.columnDiscount = New Global.System.Data.DataColumn("Discount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscount)
            Me.columnGrantTotal1 = New Global.System.Data.DataColumn("GrantTotal1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrantTotal1)
            Me.columndis = New Global.System.Data.DataColumn("dis", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndis)
            Me.columnTaxable = New Global.System.Data.DataColumn("Taxable", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxable)
            Me.columntindetails = New Global.System.Data.DataColumn("tindetails", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntindetails)
            Me.columnnos = New Global.System.Data.DataColumn("nos", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnos)
            Me.columnrate = New Global.System.Data.DataColumn("rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrate)
            Me.columnTotal1 = New Global.System.Data.DataColumn("Total1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal1)
            Me.columnstatus = New Global.System.Data.DataColumn("status", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstatus)
            Me.columncompany1 = New Global.System.Data.DataColumn("company1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany1)
            Me.columnphone1 = New Global.System.Data.DataColumn("phone1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnphone1)
            Me.columnmobile = New Global.System.Data.DataColumn("mobile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmobile)
            Me.columntin = New Global.System.Data.DataColumn("tin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntin)
            Me.columnaddress1 = New Global.System.Data.DataColumn("address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaddress1)
            Me.columnemail = New Global.System.Data.DataColumn("email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemail)
            Me.columncst = New Global.System.Data.DataColumn("cst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncst)
            Me.columnfina_year = New Global.System.Data.DataColumn("fina_year", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfina_year)
            Me.columnaddress = New Global.System.Data.DataColumn("address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaddress)
            Me.columnovcode = New Global.System.Data.DataColumn("ovcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnovcode)
            Me.columnstampdate = New Global.System.Data.DataColumn("stampdate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstampdate)
            Me.columnstampsate = New Global.System.Data.DataColumn("stampsate", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstampsate)
            Me.columncapasity = New Global.System.Data.DataColumn("capasity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncapasity)
            Me.columnquader = New Global.System.Data.DataColumn("quader", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnquader)
            Me.columnbatchcode = New Global.System.Data.DataColumn("batchcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbatchcode)
            Me.columnfright = New Global.System.Data.DataColumn("fright", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfright)
            Me.columnBill_Sl_No.AutoIncrement = true
            Me.columnBill_Sl_No.AutoIncrementSeed = -1
            Me.columnBill_Sl_No.AutoIncrementStep = -1
            Me.columnBill_Sl_No.AllowDBNull = false
            Me.columnBill_Sl_No.ReadOnly = true
            Me.columnBill_No.MaxLength = 500
            Me.columnCus_name.MaxLength = 900
            Me.columnCus_tin.MaxLength = 100
            Me.columnCus_Cst.MaxLength = 100
            Me.columncompany.MaxLength = 500
            Me.columnItem_name.MaxLength = 300
            Me.columntindetails.MaxLength = 50
            Me.columncompany1.MaxLength = 500
            Me.columnphone1.MaxLength = 500
            Me.columnmobile.MaxLength = 500
            Me.columntin.MaxLength = 500
            Me.columnaddress1.MaxLength = 500
            Me.columnemail.MaxLength = 500
            Me.columncst.MaxLength = 500
            Me.columnfina_year.MaxLength = 500
            Me.columnaddress.MaxLength = 500
            Me.columnovcode.MaxLength = 250
            Me.columncapasity.MaxLength = 250
            Me.columnquader.MaxLength = 50
            Me.columnbatchcode.MaxLength = 750
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewALL_BILL_MASTER1Row() As ALL_BILL_MASTER1Row
            Return CType(Me.NewRow,ALL_BILL_MASTER1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ALL_BILL_MASTER1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ALL_BILL_MASTER1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ALL_BILL_MASTER1RowChangedEvent) Is Nothing) Then
                RaiseEvent ALL_BILL_MASTER1RowChanged(Me, New ALL_BILL_MASTER1RowChangeEvent(CType(e.Row,ALL_BILL_MASTER1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ALL_BILL_MASTER1RowChangingEvent) Is Nothing) Then
                RaiseEvent ALL_BILL_MASTER1RowChanging(Me, New ALL_BILL_MASTER1RowChangeEvent(CType(e.Row,ALL_BILL_MASTER1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ALL_BILL_MASTER1RowDeletedEvent) Is Nothing) Then
                RaiseEvent ALL_BILL_MASTER1RowDeleted(Me, New ALL_BILL_MASTER1RowChangeEvent(CType(e.Row,ALL_BILL_MASTER1Row), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
