Partial Public Class WeighDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ALL_BILL_MASTERDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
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
        Public ReadOnly Property Tax_amtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax_amt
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
        Public ReadOnly Property Vat_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVat_Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cess_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCess_Amount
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
        Public ReadOnly Property taxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntaxable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Total1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal1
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
        Public ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mrpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmrp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property phone1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnphone1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemail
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
        Public ReadOnly Property cstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncst
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany1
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
        Public ReadOnly Property stampstatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstampstatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stampdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstampdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property capacityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncapacity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuaderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuader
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ALL_BILL_MASTERRow
            Get
                Return CType(Me.Rows(index),ALL_BILL_MASTERRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddALL_BILL_MASTERRow(ByVal row As ALL_BILL_MASTERRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddALL_BILL_MASTERRow( _
                    ByVal formtype As String,  _
                    ByVal Bill_No As String,  _
                    ByVal Sl_No As Long,  _
                    ByVal Cus_name As String,  _
                    ByVal Cus_Tin As String,  _
                    ByVal Cus_Cst As String,  _
                    ByVal Bill_Date As Date,  _
                    ByVal company As String,  _
                    ByVal Item_Name As String,  _
                    ByVal Tax As Double,  _
                    ByVal Qty As Integer,  _
                    ByVal Unit_Price As Decimal,  _
                    ByVal Tax_amt As Decimal,  _
                    ByVal Total As Decimal,  _
                    ByVal SubTotal As Decimal,  _
                    ByVal Vat_Amount As Decimal,  _
                    ByVal Cess_Amount As Decimal,  _
                    ByVal Grant_Total As Decimal,  _
                    ByVal Discount As Decimal,  _
                    ByVal GrantTotal1 As Decimal,  _
                    ByVal dis As Decimal,  _
                    ByVal taxable As Decimal,  _
                    ByVal Total1 As Decimal,  _
                    ByVal tindetails As String,  _
                    ByVal nos As Integer,  _
                    ByVal rate As Decimal,  _
                    ByVal Address1 As String,  _
                    ByVal mrp As Decimal,  _
                    ByVal Status As Boolean,  _
                    ByVal phone1 As String,  _
                    ByVal email As String,  _
                    ByVal mobile As String,  _
                    ByVal tin As String,  _
                    ByVal cst As String,  _
                    ByVal company1 As String,  _
                    ByVal fina_year As String,  _
                    ByVal address As String,  _
                    ByVal ovcode As String,  _
                    ByVal stampstatus As Boolean,  _
                    ByVal stampdate As Date,  _
                    ByVal capacity As String,  _
                    ByVal Quader As String,  _
                    ByVal batchcode As String,  _
                    ByVal fright As String) As ALL_BILL_MASTERRow
            Dim rowALL_BILL_MASTERRow As ALL_BILL_MASTERRow = CType(Me.NewRow,ALL_BILL_MASTERRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, formtype, Bill_No, Sl_No, Cus_name, Cus_Tin, Cus_Cst, Bill_Date, company, Item_Name, Tax, Qty, Unit_Price, Tax_amt, Total, SubTotal, Vat_Amount, Cess_Amount, Grant_Total, Discount, GrantTotal1, dis, taxable, Total1, tindetails, nos, rate, Address1, mrp, Status, phone1, email, mobile, tin, cst, company1, fina_year, address, ovcode, stampstatus, stampdate, capacity, Quader, batchcode, fright}
            rowALL_BILL_MASTERRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowALL_BILL_MASTERRow)
            Return rowALL_BILL_MASTERRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ALL_BILL_MASTERDataTable = CType(MyBase.Clone,ALL_BILL_MASTERDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ALL_BILL_MASTERDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnBill_Sl_No = MyBase.Columns("Bill_Sl_No")
            Me.columnformtype = MyBase.Columns("formtype")
            Me.columnBill_No = MyBase.Columns("Bill_No")
            Me.columnSl_No = MyBase.Columns("Sl_No")
            Me.columnCus_name = MyBase.Columns("Cus_name")
            Me.columnCus_Tin = MyBase.Columns("Cus_Tin")
            Me.columnCus_Cst = MyBase.Columns("Cus_Cst")
            Me.columnBill_Date = MyBase.Columns("Bill_Date")
            Me.columncompany = MyBase.Columns("company")
            Me.columnItem_Name = MyBase.Columns("Item_Name")
            Me.columnTax = MyBase.Columns("Tax")
            Me.columnQty = MyBase.Columns("Qty")
            Me.columnUnit_Price = MyBase.Columns("Unit_Price")
            Me.columnTax_amt = MyBase.Columns("Tax_amt")
            Me.columnTotal = MyBase.Columns("Total")
            Me.columnSubTotal = MyBase.Columns("SubTotal")
            Me.columnVat_Amount = MyBase.Columns("Vat_Amount")
            Me.columnCess_Amount = MyBase.Columns("Cess_Amount")
            Me.columnGrant_Total = MyBase.Columns("Grant_Total")
            Me.columnDiscount = MyBase.Columns("Discount")
            Me.columnGrantTotal1 = MyBase.Columns("GrantTotal1")
            Me.columndis = MyBase.Columns("dis")
            Me.columntaxable = MyBase.Columns("taxable")
            Me.columnTotal1 = MyBase.Columns("Total1")
            Me.columntindetails = MyBase.Columns("tindetails")
            Me.columnnos = MyBase.Columns("nos")
            Me.columnrate = MyBase.Columns("rate")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnmrp = MyBase.Columns("mrp")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnphone1 = MyBase.Columns("phone1")
            Me.columnemail = MyBase.Columns("email")
            Me.columnmobile = MyBase.Columns("mobile")
            Me.columntin = MyBase.Columns("tin")
            Me.columncst = MyBase.Columns("cst")
            Me.columncompany1 = MyBase.Columns("company1")
            Me.columnfina_year = MyBase.Columns("fina_year")
            Me.columnaddress = MyBase.Columns("address")
            Me.columnovcode = MyBase.Columns("ovcode")
            Me.columnstampstatus = MyBase.Columns("stampstatus")
            Me.columnstampdate = MyBase.Columns("stampdate")
            Me.columncapacity = MyBase.Columns("capacity")
            Me.columnQuader = MyBase.Columns("Quader")
            Me.columnbatchcode = MyBase.Columns("batchcode")
            Me.columnfright = MyBase.Columns("fright")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBill_Sl_No = New Global.System.Data.DataColumn("Bill_Sl_No", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_Sl_No)
            Me.columnformtype = New Global.System.Data.DataColumn("formtype", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnformtype)
            Me.columnBill_No = New Global.System.Data.DataColumn("Bill_No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_No)
            Me.columnSl_No = New Global.System.Data.DataColumn("Sl_No", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSl_No)
            Me.columnCus_name = New Global.System.Data.DataColumn("Cus_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCus_name)
            Me.columnCus_Tin = New Global.System.Data.DataColumn("Cus_Tin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCus_Tin)
            Me.columnCus_Cst = New Global.System.Data.DataColumn("Cus_Cst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCus_Cst)
            Me.columnBill_Date = New Global.System.Data.DataColumn("Bill_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_Date)
            Me.columncompany = New Global.System.Data.DataColumn("company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany)
            Me.columnItem_Name = New Global.System.Data.DataColumn("Item_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItem_Name)
            Me.columnTax = New Global.System.Data.DataColumn("Tax", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax)
            Me.columnQty = New Global.System.Data.DataColumn("Qty", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnUnit_Price = New Global.System.Data.DataColumn("Unit_Price", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnit_Price)
            Me.columnTax_amt = New Global.System.Data.DataColumn("Tax_amt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax_amt)
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            Me.columnSubTotal = New Global.System.Data.DataColumn("SubTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubTotal)
            Me.columnVat_Amount = New Global.System.Data.DataColumn("Vat_Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVat_Amount)
            Me.columnCess_Amount = New Global.System.Data.DataColumn("Cess_Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCess_Amount)
            Me.columnGrant_Total = New Global.System.Data.DataColumn("Grant_Total", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrant_Total)
            Me.columnDiscount = New Global.System.Data.DataColumn("Discount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscount)
            Me.columnGrantTotal1 = New Global.System.Data.DataColumn("GrantTotal1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrantTotal1)
            Me.columndis = New Global.System.Data.DataColumn("dis", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndis)
            Me.columntaxable = New Global.System.Data.DataColumn("taxable", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntaxable)
            Me.columnTotal1 = New Global.System.Data.DataColumn("Total1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal1)
            Me.columntindetails = New Global.System.Data.DataColumn("tindetails", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntindetails)
            Me.columnnos = New Global.System.Data.DataColumn("nos", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnos)
            Me.columnrate = New Global.System.Data.DataColumn("rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrate)
            Me.columnAddress1 = New Global.System.Data.DataColumn("Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)
            Me.columnmrp = New Global.System.Data.DataColumn("mrp", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmrp)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnphone1 = New Global.System.Data.DataColumn("phone1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnphone1)
            Me.columnemail = New Global.System.Data.DataColumn("email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemail)
            Me.columnmobile = New Global.System.Data.DataColumn("mobile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmobile)
            Me.columntin = New Global.System.Data.DataColumn("tin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntin)
            Me.columncst = New Global.System.Data.DataColumn("cst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncst)
            Me.columncompany1 = New Global.System.Data.DataColumn("company1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany1)
            Me.columnfina_year = New Global.System.Data.DataColumn("fina_year", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfina_year)
            Me.columnaddress = New Global.System.Data.DataColumn("address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaddress)
            Me.columnovcode = New Global.System.Data.DataColumn("ovcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnovcode)
            Me.columnstampstatus = New Global.System.Data.DataColumn("stampstatus", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstampstatus)
            Me.columnstampdate = New Global.System.Data.DataColumn("stampdate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstampdate)
            Me.columncapacity = New Global.System.Data.DataColumn("capacity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncapacity)
            Me.columnQuader = New Global.System.Data.DataColumn("Quader", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuader)
            Me.columnbatchcode = New Global.System.Data.DataColumn("batchcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbatchcode)
            Me.columnfright = New Global.System.Data.DataColumn("fright", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfright)
            Me.columnBill_Sl_No.AutoIncrement = true
            Me.columnBill_Sl_No.AutoIncrementSeed = -1
            Me.columnBill_Sl_No.AutoIncrementStep = -1
            Me.columnBill_Sl_No.AllowDBNull = false
            Me.columnBill_Sl_No.ReadOnly = true
            Me.columnformtype.MaxLength = 500
            Me.columnBill_No.MaxLength = 500
            Me.columnCus_name.MaxLength = 500
            Me.columnCus_Tin.MaxLength = 500
            Me.columnCus_Cst.MaxLength = 500
            Me.columncompany.MaxLength = 500
            Me.columnItem_Name.MaxLength = 500
            Me.columntindetails.MaxLength = 500
            Me.columnAddress1.MaxLength = 500
            Me.columnStatus.AllowDBNull = false
            Me.columnphone1.MaxLength = 500
            Me.columnemail.MaxLength = 500
            Me.columnmobile.MaxLength = 500
            Me.columntin.MaxLength = 500
            Me.columncst.MaxLength = 500
            Me.columncompany1.MaxLength = 500
            Me.columnfina_year.MaxLength = 500
            Me.columnaddress.MaxLength = 500
            Me.columnovcode.MaxLength = 250
            Me.columncapacity.MaxLength = 250
            Me.columnQuader.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewALL_BILL_MASTERRow() As ALL_BILL_MASTERRow
            Return CType(Me.NewRow,ALL_BILL_MASTERRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ALL_BILL_MASTERRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ALL_BILL_MASTERRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ALL_BILL_MASTERRowChangedEvent) Is Nothing) Then
                RaiseEvent ALL_BILL_MASTERRowChanged(Me, New ALL_BILL_MASTERRowChangeEvent(CType(e.Row,ALL_BILL_MASTERRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ALL_BILL_MASTERRowChangingEvent) Is Nothing) Then
                RaiseEvent ALL_BILL_MASTERRowChanging(Me, New ALL_BILL_MASTERRowChangeEvent(CType(e.Row,ALL_BILL_MASTERRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ALL_BILL_MASTERRowDeletedEvent) Is Nothing) Then
                RaiseEvent ALL_BILL_MASTERRowDeleted(Me, New ALL_BILL_MASTERRowChangeEvent(CType(e.Row,ALL_BILL_MASTERRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ALL_BILL_MASTERRowDeletingEvent) Is Nothing) Then
                RaiseEvent ALL_BILL_MASTERRowDeleting(Me, New ALL_BILL_MASTERRowChangeEvent(CType(e.Row,ALL_BILL_MASTERRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveALL_BILL_MASTERRow(ByVal row As ALL_BILL_MASTERRow)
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
            attribute2.FixedValue = "ALL_BILL_MASTERDataTable"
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
    
End Class
