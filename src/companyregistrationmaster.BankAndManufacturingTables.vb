' Builds the SQL Server schema for a new company database and records the installation in an
' online registration table. Each Create function runs one CREATE TABLE statement on the shared
' connection con1 inside the transaction tabletrans, so rolling back that transaction discards
' every table already made in the run. None of the tables declares a foreign key, so the Create
' functions can run in any order. gen_Uid and onlinedb use a second connection, cononline, under
' onlinetrans: gen_Uid derives the next identifier from RegTable, and onlinedb inserts one
' registration row. The remaining members handle form input: moving focus when Enter is pressed
' and filling the distributor-type combo box.
Imports System.Data.SqlClient
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports DevComponents.DotNetBar.Design
Partial Public Class companyregistrationmaster
    Inherits System.Windows.Forms.Form

    '''''''''''''''''Table creation''''''''''''''''''
    Public Function CreateActivation() As Integer
        ' Creates the Activation table, one set of text flags with a varchar(50) column for each
        ' feature or report. Every column is nullable and defaults to 'No', so a row inserted with
        ' no values has each flag set to 'No'. The table has no key column, so the schema does not
        ' stop several rows from existing.
        Dim cmdtable As SqlCommand
        ' ival starts at 0 but ExecuteNonQuery always overwrites it before it is returned; the
        ' same holds in each Create function in this file.
        Dim ival As Integer = 0
        ' The command is bound to con1 and enlisted in tabletrans. SqlClient requires the
        ' transaction to belong to that connection, and while con1 has a pending transaction any
        ' command on it must carry that transaction or execution throws.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[Activation]([BankCreation] [varchar](50) NULL CONSTRAINT [DF_Activation_BankCreation]  DEFAULT ('No'),[PurchaseAccount] [varchar](50) NULL CONSTRAINT [DF_Activation_PurchaseAccount]  DEFAULT ('No'),[SundryCreditor] [varchar](50) NULL CONSTRAINT [DF_Activation_SundryCreditor]  DEFAULT ('No'),[PurchaseAccountsbyBillNo] [varchar](50) NULL CONSTRAINT [DF_Activation_PurchaseAccountsbyBillNo]  DEFAULT ('No'),[TaxSearch] [varchar](50) NULL CONSTRAINT [DF_Activation_TaxSearch]  DEFAULT ('No'),[sundrydetailstransfer] [varchar](50) NULL CONSTRAINT [DF_Activation_sundrydetailstransfer]  DEFAULT ('No'),[ChequeDetailspuchase] [varchar](50) NULL CONSTRAINT [DF_Activation_ChequeDetailspuchase]  DEFAULT ('No'),[OtherStationStock] [varchar](50) NULL CONSTRAINT [DF_Activation_OtherStationStock]  DEFAULT ('No'),[ItemStockReport] [varchar](50) NULL CONSTRAINT [DF_Activation_ItemStockReport]  DEFAULT ('No'),[SalesAccounts] [varchar](50) NULL CONSTRAINT [DF_Activation_SalesAccounts]  DEFAULT ('No'),[SundryDebtors] [varchar](50) NULL CONSTRAINT [DF_Activation_SundryDebtors]  DEFAULT ('No'),[SalesAccountsByBillno] [varchar](50) NULL CONSTRAINT [DF_Activation_SalesAccountsByBillno]  DEFAULT ('No'),[SearchByQuantity] [varchar](50) NULL CONSTRAINT [DF_Activation_SearchByQuantity]  DEFAULT ('No'),[ChequeDetails] [varchar](50) NULL CONSTRAINT [DF_Activation_ChequeDetails]  DEFAULT ('No'),[OtherStationEntry] [varchar](50) NULL CONSTRAINT [DF_Activation_OtherStationEntry]  DEFAULT ('No'),[SalesTaxSearch] [varchar](50) NULL CONSTRAINT [DF_Activation_SalesTaxSearch]  DEFAULT ('No'),[CashInHandEntry] [varchar](50) NULL CONSTRAINT [DF_Activation_CashInHandEntry]  DEFAULT ('No'),[ReceiptEntry] [varchar](50) NULL CONSTRAINT [DF_Activation_ReceiptEntry]  DEFAULT ('No'),[PaymentEntry] [varchar](50) NULL CONSTRAINT [DF_Activation_PaymentEntry]  DEFAULT ('No'),[DepositForm] [varchar](50) NULL CONSTRAINT [DF_Activation_DepositForm]  DEFAULT ('No'),[ChequeDetailstransaction] [varchar](50) NULL CONSTRAINT [DF_Activation_ChequeDetailstransaction]  DEFAULT ('No'),[BouncedChequeList] [varchar](50) NULL CONSTRAINT [DF_Activation_BouncedChequeList]  DEFAULT ('No'),[PassedChequeList] [varchar](50) NULL CONSTRAINT [DF_Activation_PassedChequeList]  DEFAULT ('No'),[OtherstationReport] [varchar](50) NULL CONSTRAINT [DF_Activation_OtherstationReport]  DEFAULT ('No'),[BankBalanceReport] [varchar](50) NULL CONSTRAINT [DF_Activation_BankBalanceReport]  DEFAULT ('No'),[DepositReport] [varchar](50) NULL CONSTRAINT [DF_Activation_DepositReport]  DEFAULT ('No'),[BankPassedCheque] [varchar](50) NULL CONSTRAINT [DF_Activation_BankPassedCheque]  DEFAULT ('No'),[BankCancelledCheque] [varchar](50) NULL CONSTRAINT [DF_Activation_BankCancelledCheque]  DEFAULT ('No'),[StatusReport] [varchar](50) NULL CONSTRAINT [DF_Activation_StatusReport]  DEFAULT ('No'),[SalesReport] [varchar](50) NULL CONSTRAINT [DF_Activation_SalesReport]  DEFAULT ('No'),[SalesSearchbyFormType] [varchar](50) NULL CONSTRAINT [DF_Activation_SalesSearchbyFormType]  DEFAULT ('No'),[StockTransferReport] [varchar](50) NULL CONSTRAINT [DF_Activation_StockTransferReport]  DEFAULT ('No'),[VendorReport] [varchar](50) NULL CONSTRAINT [DF_Activation_VendorReport]  DEFAULT ('No'),[PaymentReport] [varchar](50) NULL CONSTRAINT [DF_Activation_PaymentReport]  DEFAULT ('No'),[ReceiptEntryReport] [varchar](50) NULL CONSTRAINT [DF_Activation_ReceiptEntryReport]  DEFAULT ('No')) ON [PRIMARY]", con1, tabletrans)
        ' For a DDL statement ExecuteNonQuery returns -1, so a successful call returns -1 rather
        ' than a row count. If the table or any of its named default constraints already exists,
        ' SQL Server raises an error and a SqlException reaches the caller instead of a return
        ' value.
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Creates DEMOLIMIT1 with an integer limit, start and expiry datetimes, and a status bit that
    ''' defaults to 0. As with the other Create functions, it returns -1 on success and throws if
    ''' the table already exists.
    ''' </summary>
    Public Function CreateDemoLimit() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[DEMOLIMIT1]([limit] [int] NULL,[status] [bit] NULL CONSTRAINT [DF_DEMOTABLE1_status]  DEFAULT ((0)),[expdate] [datetime] NULL,[startdate] [datetime] NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' slno is IDENTITY(1,1), so the first inserted row gets 1 and the next gets 2. The status and
    ''' state bits default to 0 when an insert omits them, and fyear and tyear are nullable
    ''' datetimes.
    ''' </summary>
    Public Function Createfinancialyearsettings() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[FINANCIALYEARSETTINGS]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[fyear] [datetime] NULL,[tyear] [datetime] NULL,[status] [bit] NULL CONSTRAINT [DF_FINANCIALYEARSETTINGS_status]  DEFAULT (0),[state] [bit] NULL CONSTRAINT [DF_FINANCIALYEARSETTINGS_state]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Unlike most tables here, slno in BALANCE is not an identity. It is a plain bigint that
    ''' defaults to 0, so callers that omit it store 0 and several rows can share that value.
    ''' paidamt, camt and cashinhand are money columns defaulting to 0, and fina_year holds the year
    ''' tag as text.
    ''' </summary>
    Public Function Createbalance() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[BALANCE]([slno] [bigint] NULL CONSTRAINT [DF_balance_slno]  DEFAULT (0),[bid] [varchar](500) NULL,[pid] [varchar](500) NULL,[bname] [varchar](500) NULL,[accno] [varchar](500) NULL,[place] [varchar](500) NULL,[bankstatus] [varchar](500) NULL,[paidamt] [money] NULL CONSTRAINT [DF_balance_paidamt]  DEFAULT (0),[camt] [money] NULL CONSTRAINT [DF_balance_camt]  DEFAULT (0),[mode] [varchar](500) NULL,[status] [bit] NULL CONSTRAINT [DF_balance_status]  DEFAULT (0),[stationname] [varchar](500) NULL,[bankname] [varchar](500) NULL,[cashinhand] [money] NULL CONSTRAINT [DF_balance_cashinhand]  DEFAULT (0),[acHolder] [varchar](500) NULL,	[fina_year] [varchar](500) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' slno is IDENTITY(1,1) marked NOT FOR REPLICATION, so rows inserted by a replication agent
    ''' keep their supplied values and do not advance the counter. The amounts iamt and amt and the
    ''' bits status and bankstate all default to 0; the descriptive columns are nullable
    ''' varchar(500).
    ''' </summary>
    Public Function Createbankcreation() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[BANKCREATION]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[bid] [varchar](500) NULL,[bname] [varchar](500) NULL,[accno] [varchar](500) NULL,[accdate] [datetime] NULL,[pdate] [datetime] NULL,[iamt] [money] NULL CONSTRAINT [DF_bankcreation_iamt]  DEFAULT (0),[type] [varchar](500) NULL,[status] [bit] NULL CONSTRAINT [DF_bankcreation_status]  DEFAULT (0),[amt] [money] NULL CONSTRAINT [DF_bankcreation_amt]  DEFAULT (0),[place] [varchar](500) NULL,[acHolder] [varchar](500) NULL,[bankstate] [bit] NULL CONSTRAINT [DF_bankcreation_bankstate]  DEFAULT (0),	[fina_year] [varchar](500) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' withdraw, invest and balance are money columns, each defaulting to 0, so a row that sets
    ''' only withdraw = 500 stores invest = 0 and balance = 0. The schema does not compute balance
    ''' from the other two; whatever the inserting code writes is what is kept.
    ''' </summary>
    Public Function CreateTranscationHistory() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[TRANSCATIONHISTORY]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[transid] [varchar](300) NULL,[bid] [varchar](300) NULL,[bank] [varchar](300) NULL,[branch] [varchar](300) NULL,[transdate] [datetime] NULL,[acno] [varchar](300) NULL,[withdraw] [money] NULL CONSTRAINT [DF_TranscationHistory_withdraw]  DEFAULT (0),[invest] [money] NULL CONSTRAINT [DF_TranscationHistory_invest]  DEFAULT (0),[balance] [money] NULL CONSTRAINT [DF_TranscationHistory_balance]  DEFAULT (0),[payid] [varchar](300) NULL,[status] [bit] NULL CONSTRAINT [DF_TranscationHistory_status]  DEFAULT (0),[particular] [varchar](500) NULL,	[fina_year] [varchar](500) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Most bit flags here default to 0, but otherstatus and amount have no default and stay NULL
    ''' when an insert omits them. pid and sid are bigint while id is varchar, so comparisons
    ''' between them need a conversion.
    ''' </summary>
    Public Function Createbankdetailsnew() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[BANK_DETAILSNEW]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[pdate] [datetime] NULL,[id] [varchar](500) NULL,[purpose] [varchar](500) NULL,[amount] [money] NULL,[amounttype] [varchar](50) NULL,[otherstatus] [bit] NULL,[status] [bit] NULL CONSTRAINT [DF_bank_detailsnew_status]  DEFAULT (0),[pstate] [bit] NULL CONSTRAINT [DF_bank_detailsnew_pstate]  DEFAULT (0),[pid] [bigint] NULL,[Chno] [varchar](200) NULL,[Chdate] [datetime] NULL,[Bankname] [varchar](300) NULL,[chequestatus] [bit] NULL CONSTRAINT [DF_bank_detailsnew_chequestatus]  DEFAULT (0),[cashstate] [bit] NULL CONSTRAINT [DF_bank_detailsnew_cashstate]  DEFAULT (0),[Type] [bit] NULL CONSTRAINT [DF_bank_detailsnew_Type]  DEFAULT (0),[state] [varchar](300) NULL,[checkstate] [bit] NULL CONSTRAINT [DF_bank_detailsnew_checkstate]  DEFAULT (0),[sid] [bigint] NULL,[branch] [varchar](500) NULL,[accno] [varchar](500) NULL,[checktype] [varchar](500) NULL,[cancelstate] [bit] NULL CONSTRAINT [DF_bank_detailsnew_cancelstate]  DEFAULT (0),	[fina_year] [varchar](500) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Every bit flag in PAYMENT defaults to 0: checkstate, chequestatus, status, cashstate,
    ''' bankstate and cancelstate. Both paidamt and camt also default to 0, so a payment inserted
    ''' with only its text fields has all flags false and zero amounts.
    ''' </summary>
    Public Function Createpayment() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[PAYMENT]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[id] [varchar](500) NULL,[stationname] [varchar](500) NULL,[incharge] [varchar](500) NULL,[mode] [varchar](500) NULL,[bankname] [varchar](500) NULL,[chno] [varchar](200) NULL,[chdate] [datetime] NULL,[pdate] [datetime] NULL,[paidamt] [money] NULL CONSTRAINT [DF_Payment_paidamt]  DEFAULT (0),[camt] [money] NULL CONSTRAINT [DF_Payment_camt]  DEFAULT (0),[checkstate] [bit] NULL CONSTRAINT [DF_Payment_checkstate]  DEFAULT (0),[chequestatus] [bit] NULL CONSTRAINT [DF_Payment_chequestatus]  DEFAULT (0),[status] [bit] NULL CONSTRAINT [DF_Payment_status]  DEFAULT (0),[cashstate] [bit] NULL CONSTRAINT [DF_Payment_cashstate]  DEFAULT (0),[tobank] [varchar](500) NULL,[accno] [varchar](500) NULL,[place] [varchar](500) NULL,[state] [varchar](500) NULL,[bankstate] [bit] NULL CONSTRAINT [DF_Payment_bankstate]  DEFAULT (0),[cancelstate] [bit] NULL CONSTRAINT [DF_Payment_cancelstate]  DEFAULT (0),	[fina_year] [varchar](500) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' WITHDRAW mirrors PAYMENT's flag layout, with amount and chamt defaulting to 0. Here chno is
    ''' varchar(500), while PAYMENT declares it as varchar(200).
    ''' </summary>
    Public Function Createwithdraw() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[WITHDRAW]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[id] [varchar](500) NULL,[purpose] [varchar](500) NULL,[incharge] [varchar](500) NULL,[bname] [varchar](500) NULL,[accno] [varchar](500) NULL,[checkstate] [bit] NULL CONSTRAINT [DF_withdraw_checkstate]  DEFAULT (0),[chequestatus] [bit] NULL CONSTRAINT [DF_withdraw_chequestatus]  DEFAULT (0),[state] [varchar](500) NULL,[mode] [varchar](500) NULL,[wdate] [datetime] NULL,[chno] [varchar](500) NULL,[chdate] [datetime] NULL,[amount] [money] NULL CONSTRAINT [DF_withdraw_amount]  DEFAULT (0),[status] [bit] NULL CONSTRAINT [DF_withdraw_status]  DEFAULT (0),[chamt] [money] NULL CONSTRAINT [DF_withdraw_chamt]  DEFAULT (0),[place] [varchar](500) NULL,[paymode] [varchar](500) NULL,[bankstate] [bit] NULL CONSTRAINT [DF_withdraw_bankstate]  DEFAULT (0),[cancelstate] [bit] NULL CONSTRAINT [DF_withdraw_cancelstate]  DEFAULT (0),	[fina_year] [varchar](500) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' DEPOSIT_BANK keeps one row per deposit, with amt and status both defaulting to 0 and
    ''' fina_year holding the year tag as text.
    ''' </summary>
    Public Function CreateDeposit_bank() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[DEPOSIT_BANK]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[id] [varchar](500) NULL,[incharge] [varchar](500) NULL,[ddate] [datetime] NULL,[amt] [money] NULL CONSTRAINT [DF_Deposit_Bank_amt]  DEFAULT (0),[bank] [varchar](500) NULL,[branch] [varchar](500) NULL,[accno] [varchar](500) NULL,[status] [bit] NULL CONSTRAINT [DF_Deposit_Bank_status]  DEFAULT (0),	[fina_year] [varchar](500) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' qty is float, but Used_Qty is an int declared NOT NULL with default 0, so an insert must
    ''' either omit Used_Qty or give a non-null whole number. This table and STOCKTRANSFER_DETAILS
    ''' below are distinct tables whose names differ only by the underscore.
    ''' </summary>
    Public Function CreateStocktransferdetails() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[STOCKTRANSFERDETAILS]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[id] [varchar](500) NULL,[company] [varchar](500) NULL,[item] [varchar](500) NULL,[bcode] [varchar](500) NULL,[qty] [float] NULL,[rack] [varchar](500) NULL,[status] [bit] NULL CONSTRAINT [DF_Stocktransferdetails_status]  DEFAULT (0),[tdate] [datetime] NULL,	[fina_year] [varchar](500) NULL,[Used_Qty] [int] not NULL CONSTRAINT [DF_Stocktransferdetails_used_qty]  DEFAULT (0),[Category] [varchar](500) null,[SubCategory] [varchar](500) null  ) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' STOCKTRANSFERMASTER adds a typ bit defaulting to 0 beside the usual status bit and fina_year
    ''' text.
    ''' </summary>
    Public Function CreateStockTransferMaster() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[STOCKTRANSFERMASTER]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[id] [varchar](500) NULL,[purpose] [varchar](500) NULL,[trans_date] [datetime] NULL,[status] [bit] NULL CONSTRAINT [DF_StockTransferMaster_status]  DEFAULT (0),	[fina_year] [varchar](500) NULL,[typ] [bit] NULL CONSTRAINT [DF_StockTransferMaster_Typ]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

#Region "TABLE CRATION for MANUFACTORING"
    ''' <summary>
    ''' From here on, identity columns are declared without NOT FOR REPLICATION, unlike the tables
    ''' above. A DEFAULT of ((0)) behaves the same as (0).
    ''' </summary>
    Public Function CreateManufacturingproductmaster() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[MANUFACTURINGPRODUCTMASTER]([slno] [bigint] IDENTITY(1,1) NOT NULL,[Machinecode] [varchar](50)  NULL,[make] [varchar](550)  NULL,[model] [varchar](550)  NULL,[capacity] [varchar](550)  NULL,[productcode] [varchar](50)  NULL,[status] [bit] NULL CONSTRAINT [DF_MANUFACTURINGPRODUCTMASTER_status]  DEFAULT ((0))) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Each row links a Productcode and Machinecode to one spare item with a float Qty, so a
    ''' product that needs several items is stored as several rows sharing the same codes.
    ''' </summary>
    Public Function CreateRowmaterialDetails() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[ROWMATERIALDETAILS]([slno] [bigint] IDENTITY(1,1) NOT NULL,[Productcode] [varchar](50)  NULL,[Sparesname] [varchar](1050)  NULL,[Itemcode] [varchar](250)  NULL,[Qty] [float] NULL,[Machinecode] [varchar](50)  NULL,[status] [bit] NULL CONSTRAINT [DF_ROWMATERIALDETAILS_status]  DEFAULT ((0)),[CATEGORY] [varchar](500) NULL,[SUBCATEGORY] [varchar](500) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' MANUFACTURINGMASTER stores the header of a manufacturing run: Mid, mdate, the machine and
    ''' product codes, and a float Qty. EngName is varchar(50), much narrower than the other text
    ''' columns.
    ''' </summary>
    Public Function CreateManufacturingMaster() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[MANUFACTURINGMASTER]([Slno] [bigint] IDENTITY(1,1) NOT NULL,[Mid] [varchar](150)  NULL,[mdate] [datetime] NULL,[machinecode] [varchar](250)  NULL,[productcode] [varchar](250)  NULL,[machinename] [varchar](550)  NULL,[model] [varchar](750)  NULL,[Capacity] [varchar](550)  NULL,[Qty] [float] NULL,[status] [bit] NULL CONSTRAINT [DF_MANUFACTURINGMASTER_status]  DEFAULT ((0)),[EngName] [Varchar](50) Null) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' The table is created as MANUFACTURIGDETAILS, and any query must use exactly that spelling.
    ''' Its mid column is varchar(250) while MANUFACTURINGMASTER.Mid is varchar(150). pprice has no
    ''' default and stays NULL unless it is supplied.
    ''' </summary>
    Public Function CreateManufacturingDetails() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[MANUFACTURIGDETAILS]([Slno] [bigint] IDENTITY(1,1) NOT NULL,[itemcode] [varchar](550)  NULL,[itemname] [varchar](550)  NULL,[batchcode] [varchar](550)  NULL,[qty] [float] NULL,[mid] [varchar](250)  NULL,[productcode] [varchar](550)  NULL,[dom] [datetime] NULL,[status] [bit] NULL CONSTRAINT [DF_MANUFACTURIGDETAILS_status]  DEFAULT ((0)),[pprice] [money] NULL,[CATEGORY] [varchar](500) NULL,[SUBCATEGORY] [varchar](500) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' MANUFACTURED_STOCK records quantities by machinecode and batchcode, with only status given a
    ''' default of 0.
    ''' </summary>
    Public Function CreateManufactured_Stock() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[MANUFACTURED_STOCK]([slno] [bigint] IDENTITY(1,1) NOT NULL,[machinecode] [varchar](550)  NULL,[mdate] [datetime] NULL,[machinename] [varchar](550)  NULL,[model] [varchar](550)  NULL,[qty] [float] NULL,[capacity] [varchar](550)  NULL,[batchcode] [varchar](550)  NULL,[status] [bit] NULL CONSTRAINT [DF_MANUFACTURED_STOCK_status]  DEFAULT ((0))) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' STOCKTRANSFER_DETAILS holds per-machine lines with purchase and sale prices as money and
    ''' saletax as float. None of the three has a default, so omitted values are NULL rather than 0.
    ''' </summary>
    Public Function CreateStocktransfer_Details() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[STOCKTRANSFER_DETAILS]([slno] [bigint] IDENTITY(1,1) NOT NULL,[purpose] [varchar](550)NULL,[Name] [varchar](550)NULL,[Transdate] [datetime] NULL,[machinecode] [varchar](150)NULL,[type] [varchar](250)  NULL,[make] [varchar](550)NULL,[model] [varchar](550)NULL,[capacity] [varchar](550)NULL,[meslno] [varchar](550)NULL,[p_price] [money] NULL,[s_price] [money] NULL,[saletax] [float] NULL,[transId] [varchar](250)  NULL,[status] [bit] NULL CONSTRAINT [DF_STOCKTRANSFER_DETAILS_status]  DEFAULT ((0))) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' STOCKTRANSFER_MASTER carries a transId column of the same varchar(250) type as
    ''' STOCKTRANSFER_DETAILS.transId. Its only default is status = 0.
    ''' </summary>
    Public Function CreateStocktransfer_Master() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[STOCKTRANSFER_MASTER]([slno] [bigint] IDENTITY(1,1) NOT NULL,[purpose] [varchar](550)  NULL,[Name] [varchar](550)  NULL,[Transdate] [datetime] NULL,[type] [varchar](250)  NULL,[status] [bit] NULL CONSTRAINT [DF_STOCKTRANSFER_MASTER_status]  DEFAULT ((0)),[transId] [varchar](250)  NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function
#End Region

#Region "TABLE CREATION FOR SERVICE"
    ''' <summary>
    ''' servicecharge, verificationfee, sparecost and totalcost are money columns with no defaults.
    ''' totalcost is stored as supplied and is not derived from the other three by the schema.
    ''' incentive is a float that defaults to 0.
    ''' </summary>
    Public Function CreateServicemaster() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[SERVICEMASTER]([slno] [bigint] IDENTITY(1,1) NOT NULL,[receiptno] [varchar](250)  NULL,[engineer] [varchar](550)  NULL,[customer] [varchar](850)  NULL,[address] [varchar](1050)  NULL,[place] [varchar](550)  NULL,[phone] [varchar](250)  NULL,[complaint] [varchar](1050)  NULL,[servicetype] [varchar](150)  NULL,[sparereplaced] [varchar](150)  NULL,[servicecharge] [money] NULL,[verificationfee] [money] NULL,[sparecost] [money] NULL,[totalcost] [money] NULL,[laststampdate] [datetime] NULL,[stampquarter] [varchar](150)  NULL,[capacity] [varchar](1050)  NULL,[panchayath] [varchar](550)  NULL,[lmo] [varchar](250)  NULL,[lmocircle] [varchar](550)  NULL,[machine] [varchar](550)  NULL,[model] [varchar](550)  NULL,[meslno] [varchar](550)  NULL,[status] [bit] NULL CONSTRAINT [DF_SERVICEMASTER_status]  DEFAULT ((0)),[prevStampnigDetails] [varchar](50)  NULL,[serviceno] [varchar](250)  NULL,[incentive] [float] NULL CONSTRAINT [DF_SERVICEMASTER_incentive]  DEFAULT ((0)),[Machine_Id] varchar(50) null) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' The table is created as SEVICESPARE_DETAILS. Its receiptno has the same varchar(250) type as
    ''' SERVICEMASTER.receiptno, and each row stores its own totalAmt rather than having one
    ''' computed from qty and unitprice.
    ''' </summary>
    Public Function CreateServicesparedetails() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[SEVICESPARE_DETAILS]([slno] [bigint] IDENTITY(1,1) NOT NULL,[itemcode] [varchar](250)  NULL,[spare] [varchar](550)  NULL,[qty] [float] NULL,[unitprice] [money] NULL,[taxamount] [float] NULL,[totalAmt] [money] NULL,[batchcode] [varchar](550)  NULL,[receiptno] [varchar](250)  NULL,[status] [bit] NULL CONSTRAINT [DF_SEVICESPARE_DETAILS_status]  DEFAULT ((0)),[category][varchar](50) null,[subcategory][varchar](50) null) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

#End Region

    ''' <summary>
    ''' Pressing Enter in the database path box moves focus to opt1; every other key is left to the
    ''' text box.
    ''' </summary>
    Private Sub txtdbpath_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtdbpath.KeyDown
        If e.KeyCode = Keys.Enter Then
            opt1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Inserts one RegTable row on cononline under onlinetrans and returns the affected-row count,
    ''' which is 1 when the insert succeeds. A failed insert throws rather than returning 0.
    ''' </summary>
    Public Function onlinedb(ByVal uid As String, ByVal company As String, ByVal addr As String, ByVal phone As String, ByVal email As String, ByVal ip As String, ByVal macid As String, ByVal softwaretype As String, ByVal RecordLimit As Integer, ByVal Stopdate As Date, ByVal software As String, ByVal disttype As String, ByVal username As String, ByVal package As String, ByVal installeddate As Date) As Integer
        Dim cmdonline As SqlCommand
        ' financialyearrequest is written as the literal 0 on every registration, so no parameter
        ' supplies it.
        cmdonline = New SqlCommand("INSERT INTO RegTable(UID,Company,Address,Phone,Email,IP,MacID,SoftType,Software,RecordLimit,StopDate,databasename,distributertype,username,package,installeddate,financialyearrequest) VALUES(@UID,@Company,@Address,@Phone,@Email,@IP,@MacID,@SoftType,@Software,@RecordLimit,@StopDate,@databasename,@distributertype,@username,@package,@installeddate,0)", cononline, onlinetrans)
        cmdonline.Parameters.Add("@UID", SqlDbType.VarChar, 150).Value = uid
        cmdonline.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmdonline.Parameters.Add("@Address", SqlDbType.VarChar, 500).Value = addr
        cmdonline.Parameters.Add("@Phone", SqlDbType.VarChar, 500).Value = phone
        cmdonline.Parameters.Add("@Email", SqlDbType.VarChar, 500).Value = email
        cmdonline.Parameters.Add("@IP", SqlDbType.VarChar, 500).Value = ip
        cmdonline.Parameters.Add("@MacID", SqlDbType.VarChar, 500).Value = macid
        cmdonline.Parameters.Add("@SoftType", SqlDbType.VarChar, 500).Value = softwaretype
        cmdonline.Parameters.Add("@Software", SqlDbType.VarChar, 500).Value = software
        cmdonline.Parameters.Add("@RecordLimit", SqlDbType.Int, 500).Value = RecordLimit
        cmdonline.Parameters.Add("@StopDate", SqlDbType.DateTime, 50).Value = Stopdate
        ' @databasename is filled from the company argument, so the stored database name always
        ' equals the company text.
        cmdonline.Parameters.Add("@databasename", SqlDbType.VarChar, 250).Value = company
        cmdonline.Parameters.Add("@username", SqlDbType.VarChar, 250).Value = username
        cmdonline.Parameters.Add("@distributertype", SqlDbType.VarChar, 250).Value = disttype
        ' @package is taken from the form, not from the package argument: "FULL PACK" when opt1 is
        ' checked, "STAMPING" otherwise.
        cmdonline.Parameters.Add("@package", SqlDbType.VarChar, 250).Value = IIf(opt1.Checked = True, "FULL PACK", "STAMPING")
        cmdonline.Parameters.Add("@installeddate", SqlDbType.VarChar, 250).Value = installeddate
        ' ExecuteNonQuery runs inside onlinetrans, so the row becomes permanent only when that
        ' transaction is committed.
        Dim i As Integer = cmdonline.ExecuteNonQuery
        Return i
    End Function


    ''' <summary>
    ''' Derives the next registration identifier from the highest slno in RegTable. On an empty
    ''' table MAX returns NULL and the result is "UID1"; otherwise it is "UID" followed by that
    ''' maximum plus 1.
    ''' </summary>
    Function gen_Uid() As String
        Dim con As New connectionclass
        Dim cmd As SqlCommand
        ' The command must carry onlinetrans because cononline has that transaction pending;
        ' without it, SqlClient refuses to execute.
        cmd = New SqlCommand("select max(slno) from RegTable", cononline, onlinetrans)
        Dim rs As SqlDataReader
        Dim iid As String = ""
        rs = cmd.ExecuteReader
        ' An aggregate query with no GROUP BY returns exactly one row, so the loop body runs once.
        While rs.Read()
            If rs(0) Is System.DBNull.Value Then
                iid = "UID" & 1
            Else
                ' In Visual Basic, + binds tighter than &, so rs(0) + 1 is computed first: a
                ' maximum of 41 gives 42 and the result is "UID42".
                iid = "UID" & rs(0) + 1
            End If
        End While
        ' The reader is closed before returning because cononline cannot run another command while
        ' a reader is open on it, unless multiple active result sets are enabled.
        rs.Close()
        Return iid
    End Function
    ''' <summary>
    ''' Returns the hardware address of the first network interface the system reports, as a hex
    ''' string without separators. If the system reports no interfaces, indexing element 0 throws an
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Function getMacAddress()
        Dim interfaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        Return interfaces(0).GetPhysicalAddress().ToString()
    End Function

    ''' <summary>
    ''' Refills cboDistributer from loadDistributertype, adding items in the order the list returns
    ''' them.
    ''' </summary>
    Public Sub loadcombodisttype()
        Dim source As New ArrayList
        cboDistributer.Items.Clear()
        source = loadDistributertype()
        cboDistributer.Items.Clear()
        For i = 0 To source.Count - 1
            cboDistributer.Items.Add(source(i))
        Next
        ' With an empty list nothing is selected and SelectedIndex stays -1. Otherwise the first
        ' entry is selected, so code reading the selection sees a value without user input.
        If source.Count <> 0 Then
            cboDistributer.SelectedIndex = 0
        End If
    End Sub

End Class
