' Builds an empty SQL Server schema by issuing one fixed CREATE TABLE statement per method, each
' on the class's shared connection con1 inside the transaction tabletrans. Each method builds a
' SqlCommand, runs ExecuteNonQuery and returns its result, so the methods share only that
' connection and transaction. No table declares a foreign key, so the tables can be created in any
' order. con1 must be open and tabletrans begun on it before the first call. The statements do not
' check whether a table already exists, so calling any method twice against the same database
' raises a SqlException.
Imports System.Data.SqlClient
Partial Public Class companyregistrationmaster
    Inherits Form
    ''' <summary>
    ''' Creates company_master. slno is an IDENTITY(1,1) column, so the database numbers rows
    ''' itself: the first insert gets 1 and the next gets 2, whether or not the caller sends slno.
    ''' No key or unique index is declared, so duplicate code values are stored without complaint.
    ''' status defaults to 0, and t1 to t7 allow 1500 characters where the other text columns allow
    ''' 500.
    ''' </summary>
    Public Function CreateCompany_Master() As Integer
        Dim command As SqlCommand
        ' res starts at 0 but ExecuteNonQuery always overwrites it. If that call throws, the
        ' exception leaves the method and nothing is returned.
        Dim res As Integer = 0
        'company master
        command = New SqlCommand("CREATE TABLE [dbo].[company_master]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[code] [varchar](500)  NULL,[company] [varchar](500)  NULL,[address] [varchar](500)  NULL,[regaddress] [varchar](500)  NULL,[regphone] [varchar](500)  NULL,[phone] [varchar](500)  NULL,[regmobile] [varchar](500)  NULL,[mobile] [varchar](500)  NULL,[regemail] [varchar](500)  NULL,[email] [varchar](500)  NULL,[tin] [varchar](500)  NULL,[cst] [varchar](500)  NULL,[dealershipno] [varchar](500)  NULL,[repairno] [varchar](500)  NULL,[issuedate] [datetime] NULL,[t1] [varchar](1500)  NULL,[t2] [varchar](1500)  NULL,[t3] [varchar](1500)  NULL,[t4] [varchar](1500)  NULL,[t5] [varchar](1500)  NULL,[t6] [varchar](1500)  NULL,[t7] [varchar](1500)  NULL,[status] [bit] NULL CONSTRAINT [DF_company_master_status]  DEFAULT (0),[wmmlno] [varchar](550)  NULL,[companyicon] [varchar](550)  NULL,[IDNO] [Varchar](50) NULL,[PACKAGE] [Varchar](50) NULL ) ON [PRIMARY]", con1, tabletrans)
        ' For a DDL statement, ExecuteNonQuery reports -1 rather than a row count, so the returned
        ' number cannot signal success. A failure, such as a table or default-constraint name
        ' already in use, arrives as a SqlException instead.
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates complaint_records. The assigned and status bit columns both default to 0, so a row
    ''' inserted without them reads 0 rather than NULL. complaint accepts up to 5000 characters, and
    ''' syear is the only integer column besides the identity slno.
    ''' </summary>
    Public Function Createcomplaintrecords() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'complaint_records
        command = New SqlCommand("CREATE TABLE [dbo].[complaint_records]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[cno] [varchar](50) NULL,[cdate] [datetime] NULL,[company] [varchar](500)  NULL,[model] [varchar](500)  NULL,[meslno] [varchar](200)  NULL,[custname] [varchar](400)  NULL,[custaddress] [varchar](1000)  NULL,[custplace] [varchar](500)  NULL,[custphone] [varchar](100)  NULL,[complaint] [varchar](5000)  NULL,[assigned] [bit] NULL CONSTRAINT [DF_complaint_records_assigned]  DEFAULT(0),[laststampdate] [datetime] NULL,[nextstampdate] [datetime] NULL,[quarter] [varchar](500)  NULL,[syear] [int] NULL,[lmo] [varchar](500)  NULL,[lmocircle] [varchar](500)  NULL,[panchayath] [varchar](500)  NULL,[type] [varchar](500)  NULL,[amcstatus] [varchar](500)  NULL,[amctodate] [datetime] NULL,[servicestatus] [varchar](500)  NULL,[withspare] [varchar](500)  NULL,[status] [bit] NULL CONSTRAINT [DF_complaint_records_status]  DEFAULT (0),[receiptno] [Varchar](50) NULL,[state] [varchar](300)  NULL,[custid] [varchar](50)  NULL) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates customer_records. It keeps the cid, CustID and Machine_ID identifiers as text, so
    ''' numeric-looking ids are compared as strings by any query on them.
    ''' </summary>
    Public Function Createcustomerrecords() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        ' The transaction argument is required here and in every other method. ADO.NET refuses to
        ' run a command on a connection with a pending local transaction unless the command names
        ' that transaction. status and exelimportstatus default to 0, and each default constraint
        ' carries its own name because these names must be unique across the schema.
        command = New SqlCommand("CREATE TABLE [dbo].[customer_records]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[name] [varchar](500)  NULL,[address] [varchar](500)  NULL,[place] [varchar](500)  NULL,[tin] [varchar](500)  NULL,[cst] [varchar](500)  NULL,[company] [varchar](500)  NULL,[model] [varchar](500)  NULL,[meslno] [varchar](500)  NULL,[status] [bit] NULL CONSTRAINT [DF_customer_records_status]  DEFAULT (0),[cid] [varchar](50)   NULL,[exelimportstatus] [bit] NULL CONSTRAINT [DF_customer_records_exelstatus]  DEFAULT (0),[customertype] [varchar](50)   NULL,[Shipaddress] [varchar](1500)   NULL,[Shphone] [varchar](50) NULL,[shmobile] [varchar](50)   NULL,[shemail] [varchar](150)   NULL,[Billemail] [varchar](150)   NULL,[shplace] [varchar](750)   NULL,[billmobile] [varchar](150)   NULL, [CustID] [varchar](50), [amc_dueDate] [datetime] NULL,[Machine_ID] varchar(50) null,[PHONE] varchar(500) default(''),	[cu_gst] [varchar](50) NULL,	[cu_state] [varchar](50) NULL,	[cu_st_code] [varchar](50) NULL) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates dcaccounts, an eight-column table. amt is a money column, so amounts are kept with
    ''' four fixed decimal places: 10.5 is stored as 10.5000 with no floating-point rounding.
    ''' </summary>
    Public Function CreateDcAccounts() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'dcaccounts
        command = New SqlCommand("CREATE TABLE [dbo].[dcaccounts]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[name] [varchar](500)  NULL,[invoiceno] [varchar](500)  NULL,[amt] [money] NULL,[company] [varchar](500)  NULL,[model] [varchar](500)  NULL,[meslno] [varchar](500)  NULL,[status] [bit] NULL CONSTRAINT [DF_dcaccounts_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates dcqueue. Only Status has a default; dcreturnstatus is a bit with no default, so a
    ''' row that omits it holds NULL rather than 0. Garanty and TaxPer are float, while Price,
    ''' Taxamt and Total are money, so mixing them in arithmetic promotes the result to float.
    ''' </summary>
    Public Function CreateDcqueue() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'dcqueue
        command = New SqlCommand("CREATE TABLE [dbo].[dcqueue]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[Invoiceno] [varchar](500)  NULL,[Company] [varchar](500)  NULL,[Model] [varchar](200)  NULL,[Meslno] [varchar](200)  NULL,[Capacity] [varchar](53)  NULL,[Garanty] [float] NULL,[salesDate] [datetime] NULL,[Price] [money] NULL,[TaxPer] [float] NULL,[Taxamt] [money] NULL,[ItemSlno] [int] NULL,[Total] [money] NULL,[StampedDate] [datetime] NULL,[dcreturndate] [datetime] NULL,[dcreturnstatus] [bit] NULL,[syear] [int] NULL,[type] [varchar](500)  NULL,[certno] [varchar](500)  NULL,[Status] [bit] NULL CONSTRAINT [DF_dcqueue_Status]  DEFAULT (0),[prevlmo] [varchar](500)  NULL,[prevpanchayath] [varchar](500)  NULL,[prevlmocircle] [varchar](500)  NULL,[minvalue] [varchar](500)  NULL,[maxvalue] [varchar](500)  NULL,[sensitivity] [varchar](500)  NULL,[mclass] [varchar](50)  NULL) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates dcqueuemaster. returnstatus, status and checkstate default to 0, and fright defaults
    ''' to 0. Custid and inno are bigint here, so only whole numbers fit, unlike the text ids kept
    ''' in customer_records.
    ''' </summary>
    Public Function CreateDcqueueMaster() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'dcqueuemaster
        command = New SqlCommand("CREATE TABLE [dbo].[dcqueuemaster]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[Invoiceno] [varchar](500)  NULL,[inno] [bigint] NULL,[Custid] [bigint] NULL,[executive] [varchar](500)  NULL,[type] [varchar](500)  NULL,[SalesDate] [datetime] NULL,[Name] [varchar](500)  NULL,[tin] [varchar](500)  NULL,[cst] [varchar](500)  NULL,[panchayath] [varchar](500)  NULL,[lmo] [varchar](500)  NULL,[lmoregion] [varchar](500)  NULL,[Place] [varchar](500)  NULL,[mobile] [varchar](500)  NULL,[Address] [varchar](250)  NULL,[Phone] [varchar](500)  NULL,[SaleType] [varchar](500)  NULL,[Noofitems] [bigint] NULL,[Taxamt] [money] NULL,[Cess] [money] NULL,[Total] [money] NULL,[Discount] [money] NULL,[Grtotal] [money] NULL,[Paidamt] [money] NULL,[Netamt] [money] NULL,[Bal] [money] NULL,[todate] [datetime] NULL,[mode] [varchar](500)  NULL,[bank] [varchar](500)  NULL,[branch] [varchar](500)  NULL,[accno] [varchar](500)  NULL,[cno] [varchar](500)  NULL,[camt] [money] NULL,[chdate] [datetime] NULL,[returnstatus] [bit] NULL CONSTRAINT [DF_dcqueuemaster_returnstatus]  DEFAULT(0),[oldbalance] [money] NULL,[status] [bit] NULL CONSTRAINT [DF_dcqueuemaster_status]  DEFAULT (0),[exchange] [varchar](400)  NULL,[fright] [money] NULL CONSTRAINT [DF_dcqueuemaster_fright]  DEFAULT (0),[checkstate] [bit] NULL CONSTRAINT [DF_dcqueuemaster_checkstate]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates dealerreg_print. There is no IDENTITY column, and slno is a plain nullable bigint
    ''' that callers must fill themselves. No column has a default, so anything omitted is stored as
    ''' NULL.
    ''' </summary>
    Public Function Createdealerreg_print() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'dealerreg_print
        command = New SqlCommand("CREATE TABLE [dbo].[dealerreg_print]([slno] [bigint] NULL,[name] [varchar](1000)  NULL,[measure] [varchar](500)  NULL,[licenceno] [varchar](500)  NULL,[licencedate] [datetime] NULL,[licence_validity] [varchar](500)  NULL,[revokinglicence] [varchar](500)  NULL,[category] [varchar](500)  NULL,[p_month] [varchar](500)  NULL,[unsold_stock] [bigint] NULL,[state_pur] [bigint] NULL,[out_pur] [bigint] NULL,[tot] [bigint] NULL,[no_of_items_state] [bigint] NULL,[dispatch_state] [bigint] NULL,[no_of_items_out] [bigint] NULL,[dispatch_out] [bigint] NULL,[statename] [varchar](500)  NULL,[totalsold] [bigint] NULL,[balance] [bigint] NULL,[remarks] [varchar](1000)  NULL) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates dealerreg_print1 with nearly the same columns as dealerreg_print, but with different
    ''' types. unsold_stock is float, and dispatch_state and dispatch_out are varchar(5500), so free
    ''' text fits there where the other table accepts only whole numbers.
    ''' </summary>
    Public Function Createdealerreg_print1() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'dealerreg_print1
        command = New SqlCommand("CREATE TABLE [dbo].[dealerreg_print1]([slno] [bigint] NULL,[name] [varchar](500)  NULL,[measure] [varchar](500)  NULL,[licenceno] [varchar](500)  NULL,[licencedate] [datetime] NULL,[licence_validity] [varchar](500)  NULL,[revokinglicence] [varchar](500)  NULL,[category] [varchar](500)  NULL,[p_month] [varchar](300)  NULL,[unsold_stock] [float] NULL,[state_pur] [bigint] NULL,[out_pur] [bigint] NULL,[tot] [bigint] NULL,[no_of_items_state] [bigint] NULL,[dispatch_state] [varchar](5500)  NULL,[no_of_items_out] [bigint] NULL,[dispatch_out] [varchar](5500)  NULL,[statename] [varchar](500)  NULL,[totalsold] [bigint] NULL,[balance] [bigint] NULL,[remarks] [varchar](2000)  NULL) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates demotable with just a text code and a status bit that defaults to 0. It has no
    ''' identity or key, so identical rows can repeat.
    ''' </summary>
    Public Function Createdemotable() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'demotable
        command = New SqlCommand("CREATE TABLE [dbo].[demotable]([code] [varchar](500)  NULL,[status] [bit] NULL CONSTRAINT [DF_demotable_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' The table created is named form8bilmaster, not the method's spelling. invoiceno is the only
    ''' NOT NULL column, so every insert must supply it, though nothing makes it unique. The row
    ''' also carries company columns matching company_master (regaddress through t5) alongside the
    ''' customer and tax fields, so one row holds all of that text itself.
    ''' </summary>
    Public Function Createform8b_bilmaster() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'form8bilmaster
        command = New SqlCommand("CREATE TABLE [dbo].[form8bilmaster]([invoiceno] [varchar](50)  NOT NULL,[cusname] [varchar](500)  NULL,[mfl] [varchar](500)  NULL,[cusaddress] [varchar](500)  NULL,[custin] [varchar](500)  NULL,[custcst] [varchar](500)  NULL,[sdate] [datetime] NULL,[slno] [int] NULL,[manufacturer] [varchar](500)  NULL,[model] [varchar](500)  NULL,[meslno] [varchar](500)  NULL,[capacity] [varchar](53)  NULL,[guaranty] [varchar](53)  NULL,[price] [money] NULL,[taxper] [float] NULL,[tax] [money] NULL,[netvalue] [money] NULL,[stampdate] [datetime] NULL,[taxamount] [money] NULL,[cess] [float] NULL,[fright] [float] NULL,[total] [money] NULL,[discount] [money] NULL,[granttotal] [money] NULL,[paidamount] [money] NULL,[netamount] [money] NULL,[balamount] [money] NULL,[nextquarter] [varchar](500)  NULL,[company] [varchar](500)  NULL,[regaddress] [varchar](500)  NULL,[regphone] [varchar](500)  NULL,[regmobile] [varchar](500)  NULL,[regemail] [varchar](500)  NULL,[address] [varchar](500)  NULL,[phone] [varchar](500)  NULL,[mobile] [varchar](500)  NULL,[email] [varchar](500)  NULL,[tin] [varchar](500)  NULL,[cst] [varchar](500)  NULL,[dealershipno] [varchar](500)  NULL,[repairno] [varchar](500)  NULL,[issuedate] [datetime] NULL,[t1] [varchar](1500)  NULL,[t2] [varchar](1500)  NULL,[t3] [varchar](1500)  NULL,[t4] [varchar](1500)  NULL,[t5] [varchar](1500)  NULL,[minvalue] [varchar](500)  NULL,[maxvalue] [varchar](500)  NULL,[sensitivity] [varchar](500)  NULL,[saletype] [varchar](500)  NULL,[Class] [varchar](500)  NULL,[forwarding][float] null,[rounded] [float] null ,[stamping][float] null,[cgstper] [float] null ,[sgstper] [float] null ,[IGSTper] [float] null ,[cgstamt] [money] null ,[sgstamt] [money] null ,[IGSTamt] [money] null ,[cu_gst][varchar](50) null,[com_gst][varchar](50) null,[type] [varchar](50)  NULL ,[STATE] [varchar](300) NULL,[STATE_CODE] [varchar](50) NULL) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates LMO_DETAILS. LmoCode is a separate nullable bigint next to the identity SLNO, so the
    ''' two numbers are independent. defaultlmo and status default to 0, and nothing in the table
    ''' limits how many rows may have defaultlmo set to 1.
    ''' </summary>
    Public Function CreateLmo_details() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'LMO_DETAILS
        command = New SqlCommand("CREATE TABLE [dbo].[LMO_DETAILS]([SLNO] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[LmoCode] [bigint] NULL,[Lmo] [varchar](500)  NULL,[LmoRegion] [varchar](200)  NULL,[LmoAddress] [varchar](1000)  NULL,[panchayath] [varchar](500)  NULL ,[Phone] [varchar](500)  NULL,[defaultlmo] [bit] NULL CONSTRAINT [DF_LMO_DETAILS_defaultlmo]  DEFAULT (0),[status] [bit] NULL CONSTRAINT [DF_LMO_DETAILS_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates LOGIN. USERNAME, PASSWORD and role are each capped at 50 characters, and STATUS
    ''' defaults to 0 when an insert leaves it out.
    ''' </summary>
    Public Function Createlogin() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0

        command = New SqlCommand("CREATE TABLE [dbo].[LOGIN]([SLNO] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[USERNAME] [varchar](50)  NULL,[PASSWORD] [varchar](50)  NULL,[role] [varchar](50)  NULL,[STATUS] [bit] NULL CONSTRAINT [DF_LOGIN_STATUS]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates machine_history. Its status default constraint is named DF_customer_history_status.
    ''' Because constraint names are schema-wide, creating this table fails if another object
    ''' already uses that name. The date columns stampdate, saledate, amcdate, complaintdate and
    ''' servicedate are all nullable, so a row may fill only the ones that apply.
    ''' </summary>
    Public Function Createmachinehistory() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'machine_history
        command = New SqlCommand("CREATE TABLE [dbo].[machine_history]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[company] [varchar](500)  NULL,[mhid] [varchar](500)  NULL,[model] [varchar](500)  NULL,[meslno] [varchar](500)  NULL,[stampdate] [datetime] NULL,[lmo] [varchar](500)  NULL,[lmoregion] [varchar](500)  NULL,[panchayath] [varchar](500)  NULL,[certno] [varchar](500)  NULL,[saledate] [datetime] NULL,[executive] [varchar](500)  NULL,[type] [varchar](500)  NULL,[amcdate] [datetime] NULL,[withspare] [varchar](500)  NULL,[complaintdate] [datetime] NULL,[complaint] [varchar](500)  NULL,[engineer] [varchar](500)  NULL,[servicedate] [datetime] NULL,[servicecharge] [money] NULL,[purpose] [varchar](500)  NULL,[status] [bit] NULL CONSTRAINT [DF_customer_history_status]  DEFAULT (0),[machine_id] [varchar](50) null) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates machine_sale_details. CGSTper, SGSTper, CGSTamt and SGSTamt are NOT NULL with
    ''' default 0: a row inserted with only invoiceno gets CGSTper 0 and SGSTamt 0.0000, while an
    ''' explicit NULL for any of them is rejected. cess, by contrast, stays nullable.
    ''' </summary>
    Public Function Createmachine_sale_details() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'machine_sale_details
        command = New SqlCommand("CREATE TABLE [dbo].[machine_sale_details]([SLNO] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[invoiceno] [varchar](500)  NULL,[ItemSlno] [int] NULL,[Company] [varchar](500)  NULL,[Model] [varchar](200)  NULL,[MeSlno] [varchar](200)  NULL,[Price] [money] NULL,[TaxPer] [float] NULL,[TaxAmt] [money] NULL,[capacity] [varchar](500)  NULL,[garanty] [varchar](500)  NULL,[netvalue] [money] NULL,[warantystatus] [varchar](500)  NULL,[stampeddate] [datetime] NULL,[certno] [varchar](500)  NULL,[status] [bit] NULL CONSTRAINT [DF_SALES_REPORT_status]  DEFAULT (0),[prevpanchayath] [varchar](400)  NULL,[prevlmo] [varchar](400)  NULL,[prevlmocircle] [varchar](400)  NULL,[minvalue] [varchar](500)  NULL,[maxvalue] [varchar](500)  NULL,[minunit] [varchar](500)  NULL,[maxunit] [varchar](500)  NULL,[sensitivity] [varchar](500)  NULL,[s_choice] [varchar](500)  NULL,[state] [varchar](500)  NULL,[saledate] [datetime] NULL,[mclass] [varchar](50)  NULL,[Uid] [varchar](50)   NULL,[macid] [varchar](50)   NULL,[companyname] [varchar](50) NULL,[machine_id] [varchar](50) null,[CGSTper] [float] NOT NULL CONSTRAINT [DF_machine_sale_details_CGSTper] DEFAULT (0),[SGSTper] [float] NOT NULL CONSTRAINT [DF_machine_sale_details_SGSTper] DEFAULT (0),[CGSTamt] [money] NOT NULL CONSTRAINT [DF_machine_sale_details_CGSTamt]  DEFAULT (0),[SGSTamt] [money] NOT NULL CONSTRAINT [DF_machine_sale_details_SGSTamt]  DEFAULT (0),[cess] [money] NULL) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates machine_sale_master, the widest table here. status, CGST and SGST are NOT NULL with
    ''' default 0. NameInPrint, AddressInPrint and Temp_InvoiceNo default to a single space rather
    ''' than NULL. total and cess are float while the other amounts are money. Its checkstate
    ''' default is named DF_PurchaseMaster_checkstate, and that name must stay distinct from every
    ''' other constraint in the database.
    ''' </summary>
    Public Function Createmachine_sale_master() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'machine_sale_master
        command = New SqlCommand("CREATE TABLE [dbo].[machine_sale_master]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[invoiceno] [varchar](500)  NULL,[inno] [bigint] NULL,[type] [varchar](500)  NULL,[executive] [varchar](500)  NULL,[customer] [varchar](500)  NULL,[address] [varchar](500)  NULL,[phone] [varchar](500)  NULL,[mobile] [varchar](500)  NULL,[cst] [varchar](500)  NULL,[tin] [varchar](500)  NULL,[place] [varchar](500)  NULL,[saledate] [datetime] NULL,[saletype] [varchar](500)  NULL,[taxamt] [money] NULL,[cess] [float] NULL,[total] [float] NULL,[discount] [money] NULL,[netamt] [money] NULL,[granttotal] [money] NULL,[paidamt] [money] NULL,[balamt] [money] NULL,[lmo] [varchar](500)  NULL,[lmoregion] [varchar](500)  NULL,[panchayath] [varchar](500)  NULL,[mode] [varchar](500)  NULL,[bank] [varchar](500)  NULL,[branch] [varchar](500)  NULL,[accno] [varchar](500)  NULL,[cno] [varchar](500)  NULL,[camt] [money] NULL,[chdate] [datetime] NULL,[warantystatus] [varchar](500)  NULL,[oldbalance] [money] NULL,[status] [bit] NOT NULL CONSTRAINT [DF_machine_sale_master_status]  DEFAULT (0),[exchange] [varchar](500)  NULL,[paymode] [varchar](500)  NULL,[payday] [varchar](500)  NULL,[installamt] [money] NULL,[s_choice] [varchar](500)  NULL,[fright] [money] NULL CONSTRAINT [DF_machine_sale_master_fright]  DEFAULT (0),[state] [varchar](500)  NULL,[count] [int] NULL,[checkstate] [bit] NULL CONSTRAINT [DF_PurchaseMaster_checkstate]  DEFAULT (0),[Uid] [varchar](50)   NULL,[macid] [varchar](50)   NULL,[companyname] [varchar](500) NULL,[NameInPrint] [Varchar](500) NULL CONSTRAINT [DF_machine_sale_master_NameInPrint]  DEFAULT (' '),[AddressInPrint] [Varchar](500) NULL CONSTRAINT [DF_machine_sale_master_AddressInPrint]  DEFAULT (' ') ,[Temp_InvoiceNo] [Varchar](500) NULL CONSTRAINT [DF_machine_sale_master_Temp_InvoiceNo]  DEFAULT (' '),[CUSTID] [INT] NULL,[forwarding][float] null,[rounded] [float] null ,[stamping][float] null,[CGST] [money] NOT NULL CONSTRAINT [DF_machine_sale_master_CGST]  DEFAULT (0),[SGST] [money] NOT NULL CONSTRAINT [DF_machine_sale_master_SGST]  DEFAULT (0),	[cu_gst] [varchar](50) NULL,	[cu_state] [varchar](50) NULL,	[cu_st_code] [varchar](50) NULL ,[adv_settings] [varchar](500)  NULL,[TCS] [money] NULL,[TDS] [money] NULL) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates machine_stock. model is its only NOT NULL text column, so an insert without a model
    ''' fails. dcstatus, soldstatus, status and ostatus default to 0, and CGST and SGST are NOT NULL
    ''' float columns defaulting to 0.
    ''' </summary>
    Public Function CreatemachineStock() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'machine_stock
        command = New SqlCommand("CREATE TABLE [dbo].[machine_stock]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[code] [varchar](50)  NULL,[company] [varchar](500)  NULL,[model] [varchar](500)  NOT NULL,[meslno] [varchar](500)  NULL,[dcstatus] [bit] NULL CONSTRAINT [DF_machine_stock_dcstatus]  DEFAULT (0),[soldstatus] [bit] NULL CONSTRAINT [DF_machine_stock_soldstatus]  DEFAULT (0),[batchcode] [varchar](550)  NULL,[status] [bit] NULL CONSTRAINT [DF_machine_stock_status]  DEFAULT (0),[pdate] [datetime] NULL,[class] [varchar](50)  NULL,[TAXper] [float] NULL,[p_price] [money] NULL,[s_price] [money] NULL,[tax] [float] NULL,[vendor] [varchar](350)  NULL,[ostatus] [bit] NULL CONSTRAINT [DF_machine_stock_ostatus]  DEFAULT (0),[stocktype] [varchar](50)  NULL,[Uid] [varchar](50)   NULL,[macid] [varchar](50)   NULL,[companyname] [varchar](500) NULL,[machine_id] [varchar](50) null,[RefNo] varchar(50) null,[state] varchar(500) null,[CGST] [float] NOT NULL CONSTRAINT [DF_machine_stock_CGST] DEFAULT (0),[SGST] [float] NOT NULL CONSTRAINT [DF_machine_stock_SGST] DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates MECHINE_DETAILS, spelled as the database will hold it. STATUS, ostatus and pstate
    ''' default to 0. GUARANTY and TAXPer are float, while PPRICE, SPRICE and stampingcharge are
    ''' money.
    ''' </summary>
    Public Function CreateMachinedetails() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'MECHINE_DETAILS
        command = New SqlCommand("CREATE TABLE [dbo].[MECHINE_DETAILS]([SLNO] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[MECODE] [varchar](500)  NULL,[model] [varchar](100)  NULL,[COMPANY] [varchar](400)  NULL,[CAPACITY] [varchar](500)  NULL,[capacitymeasure] [varchar](500)  NULL,[sensitivity] [varchar](500)  NULL,[sensmeasure] [varchar](500)  NULL,[GUARANTY] [float] NULL,[PPRICE] [money] NULL,[SPRICE] [money] NULL,[TAXPer] [float] NULL,[STATUS] [bit] NULL CONSTRAINT [DF_MECHINE_DETAILS_STATUS]  DEFAULT (0),[minvalue] [varchar](500)  NULL,[maxvalue] [varchar](500)  NULL,[minunit] [varchar](500)  NULL,[maxunit] [varchar](500)  NULL,[class] [varchar](50)  NULL,[ostatus] [bit] NULL CONSTRAINT [DF_MECHINE_DETAILS_ostatus]  DEFAULT (0),[pstate] [bit] NULL CONSTRAINT [DF_MECHINE_DETAILS_pstate]  DEFAULT (0),[stampingcharge] [money] NULL,[hsn] [varchar](100)  NULL) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates MECHINE_PURCHASE_DETAILS. PurchaseNo is a NOT NULL bigint with no identity, so the
    ''' caller supplies it; the column shares its name with PURCHASENO in MECHINE_PURCHASE_MASTER,
    ''' but no constraint enforces the link. The six GST columns, including CGSTperp and SGSTperp,
    ''' are NOT NULL and default to 0.
    ''' </summary>
    Public Function CreateMachinepurchasedetails() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'MECHINE_PURCHASE_DETAILS
        command = New SqlCommand("CREATE TABLE [dbo].[MECHINE_PURCHASE_DETAILS]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[PurchaseNo] [bigint] NOT NULL,[PDate] [datetime] NULL,[company] [varchar](500)  NULL,[Meslno] [varchar](200)  NULL,[Model] [varchar](500)  NULL,[taxamt] [money] NULL,[Price] [money] NULL,[status] [bit] NULL CONSTRAINT [DF_MECHINE_PURCHASE_DETAILS_status]  DEFAULT(0),[s_choice] [varchar](500)  NULL,[state] [varchar](500)  NULL,[S_price] [money] NULL,[stax] [float] NULL,[Uid] [varchar](50)   NULL,[macid] [varchar](50)   NULL,[companyname] [varchar](50) NULL,[PURTAX][float] null,[BILLNO] [varchar](500)  NULL,[machine_id] [varchar](50) null,[CGSTper] [float] NOT NULL CONSTRAINT [DF_MECHINE_PURCHASE_DETAILS_CGSTper] DEFAULT (0),[SGSTper] [float] NOT NULL CONSTRAINT [DF_MECHINE_PURCHASE_DETAILS_SGSTper] DEFAULT (0),[CGSTamt] [money] NOT NULL CONSTRAINT [DF_MECHINE_PURCHASE_DETAILS_CGSTamt]  DEFAULT (0),[SGSTamt] [money] NOT NULL CONSTRAINT [DF_MECHINE_PURCHASE_DETAILS_SGSTamt]  DEFAULT (0) ,[CGSTperp] [float] NOT NULL CONSTRAINT [DF_MECHINE_PURCHASE_DETAILS_CGSTperp] DEFAULT (0),[SGSTperp] [float] NOT NULL CONSTRAINT [DF_MECHINE_PURCHASE_DETAILS_SGSTperp] DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        res = command.ExecuteNonQuery()
        Return res
    End Function
    ''' <summary>
    ''' Creates MECHINE_PURCHASE_MASTER. PURCHASENO is NOT NULL and not generated, so each insert
    ''' must provide it. The table has both chadte and chdate datetime columns. fright, STATUS and
    ''' checkstate default to 0, and CGST and SGST are NOT NULL money columns defaulting to 0.
    ''' </summary>
    Public Function Createmachinepurchasemaster() As Integer
        Dim command As SqlCommand
        Dim res As Integer = 0
        'MECHINE_PURCHASE_MASTER
        command = New SqlCommand("CREATE TABLE [dbo].[MECHINE_PURCHASE_MASTER]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[PURCHASENO] [bigint] NOT NULL,[BILLNO] [varchar](500)  NULL,[DISTRIBUTER] [varchar](500)  NULL,[place] [varchar](500)  NULL,[SALESMAN] [varchar](500)  NULL,[ACTUALPRICE] [money] NULL,[tamt] [money] NULL,[nettaxamt] [money] NULL,[gtotal] [money] NULL,[PAIDAMOUNT] [money] NULL,[BALAMOUNT] [money] NULL,[REMARKS] [varchar](1000)  NULL,[discount] [money] NULL,[PDATE] [datetime] NULL,[modeofpayment] [varchar](500)  NULL,[checqueno] [varchar](500)  NULL,[chadte] [datetime] NULL,[camt] [money] NULL,[chdate] [datetime] NULL,[bank] [varchar](500)  NULL,[branch] [varchar](500)  NULL,[accno] [varchar](500)  NULL,[comp] [varchar](500)  NULL,[chequestatus] [bit] NULL,[oldbalance] [money] NULL,[fright] [money] NULL CONSTRAINT [DF_MECHINE_PURCHASE_MASTER_fright]  DEFAULT (0),[s_choice] [varchar](200)  NULL,[state] [varchar](200)  NULL,[count] [int] NULL,[STATUS] [bit] NULL CONSTRAINT [DF_MECHINE_PURCHASE_MASTER_STATUS]  DEFAULT (0),[checkstate] [bit] NULL CONSTRAINT [DF_MECHINE_PURCHASE_MASTER_checkstate]  DEFAULT (0),[Uid] [varchar](50)   NULL,[macid] [varchar](50)   NULL,[companyname] [varchar](50) NULL,[TIN] [varchar](500) NULL,[CGST] [money] NOT NULL CONSTRAINT [DF_MECHINE_PURCHASE_MASTER_CGST]  DEFAULT (0),[SGST] [money] NOT NULL CONSTRAINT [DF_MECHINE_PURCHASE_MASTER_SGST]  DEFAULT (0),	[cu_gst] [varchar](50) NULL,	[cu_state] [varchar](50) NULL,	[cu_st_code] [varchar](50) NULL,	[adv] [varchar](50) NULL) ON [PRIMARY]", con1, tabletrans)
        ' The CREATE runs at once but belongs to tabletrans: until that transaction commits the
        ' table is not durable, and a rollback removes it together with every other table created
        ' through the same transaction.
        res = command.ExecuteNonQuery()
        Return res
    End Function

End Class
