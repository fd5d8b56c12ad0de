Imports System.Data.SqlClient
Partial Public Class companyregistrationmaster
    Inherits System.Windows.Forms.Form

    '''''''''''''''''Table creation''''''''''''''''''
    ' Like the other Create functions these run on con1 inside tabletrans and return what
    ' ExecuteNonQuery returns: -1 for CREATE TABLE, the row count for an insert.

    ''' <summary>
    ''' Print scratch table for spares bills (Spares_Print, PrintPriview).
    ''' </summary>
    Public Function CreateAllbillmaster() As Integer
        ' The command is built on con1 and enlisted in tabletrans, so the new table stays
        ' invisible to other connections until the caller commits, and a rollback removes it along
        ' with everything else. If a table of this name already exists, SQL Server raises an error
        ' and ExecuteNonQuery throws. Nothing here catches it, so the exception reaches the caller
        ' with the transaction still open.
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' Bill_Sl_No is an identity column, so inserts must leave it out, and rows are numbered 1,
        ' 2, 3 in the order they are added. Every other column allows NULL, so an insert can fill
        ' any subset, such as the bill lines without the company header fields.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[All_Bill_Master]([Bill_Sl_No] [bigint] IDENTITY(1,1) NOT NULL,[company1] [varchar](300) NULL,[regaddress] [varchar](300) NULL,[regphone] [varchar](300) NULL,[regmobile] [varchar](300) NULL,[regemail] [varchar](300) NULL,[address1] [varchar](300) NULL,[phone1] [varchar](300) NULL,[mobile1] [varchar](300) NULL,[email] [varchar](300) NULL,[tin] [varchar](300) NULL,[cst] [varchar](300) NULL,[Bill_No] [varchar](100) NULL,[Sl_No] [bigint] NULL,[Cus_name] [varchar](100) NULL,[Cus_Tin] [varchar](100) NULL,[Cus_Cst] [varchar](100) NULL,[Bill_Date] [datetime] NULL,[company] [varchar](100) NULL,[Item_Name] [varchar](100) NULL,[Tax] [float] NULL,[Qty] [int] NULL,[Unit_Price] [money] NULL,[total] [money] NULL,[Vat_Amount] [money] NULL,[Cess_Amount] [money] NULL,[SubTotal] [money] NULL,[Grant_Total] [money] NULL,[Discount] [money] NULL,[taxable] [money] NULL,[tax_amt] [money] NULL,[total1] [money] NULL,[category] [varchar](500) NULL,[subcategory] [varchar](500) NULL,[gst_no] [varchar](100) NULL,[CGSTper] [float] NULL,[CGSTamt] [money] NULL,[SGSTper] [float] NULL,[SGSTamt] [money] NULL,[IGSTper] [float] NULL,[IGSTamt] [money] NULL,[formtype] [varchar](500) NULL,[address] [varchar](300) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Form 8B print scratch table; the same columns as All_Bill_Master.
    ''' </summary>
    Public Function CreateAllbillmaster1() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' Apart from the table name, this column list is word for word the one in
        ' CreateAllbillmaster. A column added to or widened in one needs the same change in the
        ' other for the two tables to stay alike.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[All_Bill_Master1]([Bill_Sl_No] [bigint] IDENTITY(1,1) NOT NULL,[company1] [varchar](300) NULL,[regaddress] [varchar](300) NULL,[regphone] [varchar](300) NULL,[regmobile] [varchar](300) NULL,[regemail] [varchar](300) NULL,[address1] [varchar](300) NULL,[phone1] [varchar](300) NULL,[mobile1] [varchar](300) NULL,[email] [varchar](300) NULL,[tin] [varchar](300) NULL,[cst] [varchar](300) NULL,[Bill_No] [varchar](100) NULL,[Sl_No] [bigint] NULL,[Cus_name] [varchar](100) NULL,[Cus_Tin] [varchar](100) NULL,[Cus_Cst] [varchar](100) NULL,[Bill_Date] [datetime] NULL,[company] [varchar](100) NULL,[Item_Name] [varchar](100) NULL,[Tax] [float] NULL,[Qty] [int] NULL,[Unit_Price] [money] NULL,[total] [money] NULL,[Vat_Amount] [money] NULL,[Cess_Amount] [money] NULL,[SubTotal] [money] NULL,[Grant_Total] [money] NULL,[Discount] [money] NULL,[taxable] [money] NULL,[tax_amt] [money] NULL,[total1] [money] NULL,[category] [varchar](500) NULL,[subcategory] [varchar](500) NULL,[gst_no] [varchar](100) NULL,[CGSTper] [float] NULL,[CGSTamt] [money] NULL,[SGSTper] [float] NULL,[SGSTamt] [money] NULL,[IGSTper] [float] NULL,[IGSTamt] [money] NULL,[formtype] [varchar](500) NULL,[address] [varchar](300) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    Public Function CreateAmcdetails() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' The status flags here are named default constraints, and SQL Server needs constraint
        ' names to be unique within a schema, so when this text is copied for another table each
        ' DF_ name must change too. visitingstatus and status read 0 when an insert leaves them
        ' out, while CheckStatus has no default and stays NULL. NOT FOR REPLICATION only affects
        ' replication agents; ordinary inserts still get slno numbered automatically.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[AMC_DETAILS]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[company] [varchar](500) NULL,[model] [varchar](500) NULL,[meslno] [varchar](500) NULL,[customer] [varchar](500) NULL,[place] [varchar](500) NULL,[phone] [varchar](500) NULL,[address] [varchar](500) NULL,[fromdate] [datetime] NULL,[todate] [datetime] NULL,[amcamount] [money] NULL,[withspare] [varchar](500) NULL,[amcstatus] [varchar](500) NULL,[servicestatus] [varchar](500) NULL,[CustID] [varchar](200) NULL,[amc_no] [varchar](200) NULL,[Total_Amt] [float] NULL,[CheckStatus] [bit] NULL,[Machine_ID] [varchar](200) NULL,[OldNew] [varchar](200) NULL,[visitingstatus] [bit] NULL CONSTRAINT [DF_AMC_DETAILS_visitingstatus]  DEFAULT (0),[status] [bit] NULL CONSTRAINT [DF_AMC_DETAILS_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' vid is one letter followed by a number (AmcVisitingEntry reads SUBSTRING(vid,2,...)).
    ''' </summary>
    Public Function CreateAmcvisitingEntry() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' status defaults to 0 and every other column apart from slno allows NULL, so an insert
        ' can give only the fields it knows. vid is text, so sorting on it compares characters and
        ' not numbers: A10 sorts before A9.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[AmcvisitingEntry]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[vid] [varchar](500) NULL,[custname] [varchar](500) NULL,[machine] [varchar](500) NULL,[model] [varchar](500) NULL,[meslno] [varchar](500) NULL,[visitingdate] [datetime] NULL,[purpose] [varchar](500) NULL,[engineer] [varchar](500) NULL,[status] [bit] NULL CONSTRAINT [DF_AmcvisitingEntry_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    Public Function Createbalancepayment() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' installamt and amt are money, which SQL Server keeps to four decimal places. payday is
        ' text, so any date arithmetic on it needs a conversion first. status reads 0 when an
        ' insert omits it.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[balance_payment]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[invoiceno] [varchar](500) NULL,[name] [varchar](500) NULL,[customer] [varchar](500) NULL,[executive] [varchar](500) NULL,[paymode] [varchar](500) NULL,[payday] [varchar](500) NULL,[installamt] [money] NULL,[pdate] [datetime] NULL,[amt] [money] NULL,[status] [bit] NULL CONSTRAINT [DF_balance_payment_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Print scratch table for balancesearch; regemil is the spelling the insert uses.
    ''' </summary>
    Public Function Createbalance_printing() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' Unlike most tables here, this one has no identity column and no key, so rows carry no
        ' number of their own and identical rows cannot be told apart. regaddress and address
        ' allow 1050 characters, while the phone and mail fields allow 50.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[balance_printing]([name] [varchar](300) NULL,[amt] [money] NULL,[installamt] [money] NULL,[company] [varchar](450) NULL,[regaddress] [varchar](1050) NULL,[regphone] [varchar](50) NULL,[regemil] [varchar](50) NULL,[regmobile] [varchar](50) NULL,[address] [varchar](1050) NULL,[phone] [varchar](50) NULL,[mobile] [varchar](50) NULL,[email] [varchar](150) NULL,[status] [bit] NULL CONSTRAINT [DF_balance_printing_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' The older bank table: BANK_DETAILSNEW's columns plus bank, distributer, cno and invoiceno.
    ''' </summary>
    Public Function Createbankdetails() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' Five bit columns (type, status, chequestatus, cashstate and checkstate) default to 0
        ' when an insert leaves them out, while otherstatus has no default and stays NULL. pid and
        ' sid are bigint, unlike the text id column, so values written there must be whole
        ' numbers.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[bank_details]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[id] [varchar](500) NULL,[pdate] [datetime] NULL,[purpose] [varchar](500) NULL,[amount] [money] NULL,[amounttype] [varchar](500) NULL,[bank] [varchar](500) NULL,[chdate] [datetime] NULL,[distributer] [varchar](500) NULL,[cno] [varchar](500) NULL,[type] [bit] NULL CONSTRAINT [DF_bank_details_type]  DEFAULT (0),[invoiceno] [varchar](500) NULL,[otherstatus] [bit] NULL,[status] [bit] NULL CONSTRAINT [DF_bank_details_status]  DEFAULT (0),[chequestatus] [bit] NULL CONSTRAINT [DF_bank_details_chequestatus]  DEFAULT (0),[Chno] [varchar](500) NULL,[Bankname] [varchar](500) NULL,[cashstate] [bit] NULL CONSTRAINT [DF_bank_details_cashstate]  DEFAULT (0),[checkstate] [bit] NULL CONSTRAINT [DF_bank_details_checkstate]  DEFAULT (0),[branch] [varchar](500) NULL,[accno] [varchar](500) NULL,[pid] [bigint] NULL,[sid] [bigint] NULL,[fina_year] [varchar](500) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Opening cash in hand; the reports take the last non-null amount with status 0.
    ''' </summary>
    Public Function Createcash() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' The table holds only an amount and a flag, with no date or company, so the row order
        ' given by slno is all that separates an older opening figure from a newer one.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[cash]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[amount] [money] NULL,[status] [bit] NULL CONSTRAINT [DF_cash_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Running cash in hand, one row per company.
    ''' </summary>
    Public Function Createcashstatus() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' cashinhand defaults to 0, so a row inserted with only the company name starts with no
        ' cash rather than NULL. Adding to it with cashinhand + x then gives x instead of NULL.
        ' Both bit flags also start at 0.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[cashstatus]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[company] [varchar](500) NULL,[cashinhand] [money] NULL CONSTRAINT [DF_cashstatus_cashinhand]  DEFAULT (0),[cashstatus] [bit] NULL CONSTRAINT [DF_cashstatus_cashstatus]  DEFAULT (0),[status] [bit] NULL CONSTRAINT [DF_cashstatus_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    Public Function Createcashtransactionhistory() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' cashinc and cashexp both default to 0, so an entry that records only an income or only
        ' an expense leaves the other side at 0, and cashinc - cashexp yields a number instead of
        ' NULL. For example, an insert giving cashinc 500 alone stores cashexp 0, and the
        ' difference is 500.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[cashtransactionhistory]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[cashid] [varchar](200) NULL,[cashdate] [datetime] NULL,[cashinc] [money] NULL CONSTRAINT [DF_cashtransactionhistory_cashinc]  DEFAULT (0),[cashexp] [money] NULL CONSTRAINT [DF_cashtransactionhistory_cashexp]  DEFAULT (0),[payid] [varchar](200) NULL,[particular] [varchar](500) NULL,[fina_year] [varchar](500) NULL,[status] [bit] NULL CONSTRAINT [DF_cashtransactionhistory_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Links staff (SERVICE_ENGINEER_DETAILS.empCode) to user names. No form reads it yet.
    ''' </summary>
    Public Function Createstaff_userdetails() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' username has the same 550-character width as USERS.username, so any name USERS accepts
        ' fits here too.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[staff_userdetails]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[empCode] [varchar](500) NULL,[username] [varchar](550) NULL,[status] [bit] NULL CONSTRAINT [DF_staff_userdetails_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' UserID is given explicitly (the administrator is -1), so it is not an identity column.
    ''' clsUserRights reads every right into a Boolean, so the bits default to 0.
    ''' </summary>
    Public Function Create_UserTable() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' UserID has no identity and no key or unique constraint, so each insert must supply the
        ' number, and the table itself does not stop two rows from sharing one. Because it is not
        ' an identity, Insert_User can store -1 directly. The eight right columns are NOT NULL
        ' with a 0 default, so a row inserted with only UserID, username and password has every
        ' right off.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[USERS]([UserID] [int] NOT NULL,[username] [varchar](550) NULL,[password] [varchar](550) NULL,[RIGHT_MST_ADD] [bit] NOT NULL CONSTRAINT [DF_USERS_RIGHT_MST_ADD]  DEFAULT (0),[RIGHT_MST_MOD] [bit] NOT NULL CONSTRAINT [DF_USERS_RIGHT_MST_MOD]  DEFAULT (0),[RIGHT_MST_DEL] [bit] NOT NULL CONSTRAINT [DF_USERS_RIGHT_MST_DEL]  DEFAULT (0),[RIGHT_TRN_ADD] [bit] NOT NULL CONSTRAINT [DF_USERS_RIGHT_TRN_ADD]  DEFAULT (0),[RIGHT_TRN_MOD] [bit] NOT NULL CONSTRAINT [DF_USERS_RIGHT_TRN_MOD]  DEFAULT (0),[RIGHT_TRN_DEL] [bit] NOT NULL CONSTRAINT [DF_USERS_RIGHT_TRN_DEL]  DEFAULT (0),[ADMIN] [bit] NOT NULL CONSTRAINT [DF_USERS_ADMIN]  DEFAULT (0),[View_shortCut] [bit] NOT NULL CONSTRAINT [DF_USERS_View_shortCut]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' One row per menu item of master1 (master_form 1) and master2 (2). A STAMPING package shows
    ''' only rows with package other than 1, so a new row starts at 1 (outside the package) and
    ''' Update_Admin_Menus_By_Package sets 0 for the package's menus.
    ''' </summary>
    Public Function Create_UserMenusTable() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' menu_id numbers rows 1, 2, 3 in insertion order, which is what gives the ids 1 to 10 in
        ' Update_Admin_Menus_By_Package their meaning: on an empty table they are the first ten
        ' menu items InsertMenuItems writes. package is NOT NULL with default 1, and
        ' InsertMenuItems leaves package out, so every row it writes gets 1.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[USER_MENUS]([menu_id] [int] IDENTITY(1,1) NOT NULL,[menu_name] [varchar](250) NULL,[description] [varchar](250) NULL,[master_form] [int] NULL,[package] [int] NOT NULL CONSTRAINT [DF_USER_MENUS_package]  DEFAULT (1)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    Public Function Create_UserRoleTable() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' Each row pairs a user_id with a menu_id and nothing else. There is no key, so the same
        ' pair can be stored twice, and both columns allow NULL. user_id is int like USERS.UserID,
        ' so -1 fits.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[USER_ROLES]([slno] [bigint] IDENTITY(1,1) NOT NULL,[user_id] [int] NULL,[menu_id] [int] NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Spares issued to engineers. The insert leaves used_qty out while readers compute
    ''' trn_qty-used_qty, so it defaults to 0.
    ''' </summary>
    Public Function Create_Eng_Stock() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' trn_qty also defaults to 0, so both quantities are numbers even when an insert gives
        ' neither, and trn_qty - used_qty is 0 for such a row. An issue of 5 with nothing used yet
        ' reads 5 - 0 = 5 remaining.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[Eng_Stock]([id] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[category] [varchar](550) NULL,[subcategory] [varchar](550) NULL,[itemname] [varchar](500) NULL,[batchcode] [varchar](500) NULL,[EngName] [varchar](550) NULL,[trn_qty] [int] NULL CONSTRAINT [DF_Eng_Stock_trn_qty]  DEFAULT (0),[used_qty] [int] NULL CONSTRAINT [DF_Eng_Stock_used_qty]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Transfers to engineers, laid out like STOCKTRANSFERMASTER.
    ''' </summary>
    Public Function CreateStockTransferMaster2Engg() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' typ and status are bit flags defaulting to 0. id is text and separate from the identity,
        ' so the transfer number is kept in id while slno only numbers rows.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[StockTransferMaster2Engg]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[id] [varchar](500) NULL,[purpose] [varchar](500) NULL,[trans_date] [datetime] NULL,[status] [bit] NULL CONSTRAINT [DF_StockTransferMaster2Engg_status]  DEFAULT (0),[fina_year] [varchar](500) NULL,[typ] [bit] NULL CONSTRAINT [DF_StockTransferMaster2Engg_typ]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Transfer lines to engineers, laid out like STOCKTRANSFERDETAILS plus the engineer's name.
    ''' </summary>
    Public Function CreateStockTransferDetails2Engg() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' Used_Qty is the one NOT NULL column besides slno: with its 0 default an insert may omit
        ' it, but may not set it to NULL. qty is float while Used_Qty is int, so a transfer of 2.5
        ' can be stored but usage is counted in whole units.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[StockTransferDetails2Engg]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[id] [varchar](500) NULL,[company] [varchar](500) NULL,[item] [varchar](500) NULL,[bcode] [varchar](500) NULL,[qty] [float] NULL,[rack] [varchar](500) NULL,[status] [bit] NULL CONSTRAINT [DF_StockTransferDetails2Engg_status]  DEFAULT (0),[tdate] [datetime] NULL,[fina_year] [varchar](500) NULL,[Used_Qty] [int] NOT NULL CONSTRAINT [DF_StockTransferDetails2Engg_used_qty]  DEFAULT (0),[Category] [varchar](500) NULL,[SubCategory] [varchar](500) NULL,[EngName] [varchar](550) NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Trading account print scratch table; dramt and cramt are bound both as text and as numbers.
    ''' </summary>
    Public Function CreateTemp_Tbl() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' dramt and cramt are varchar while income, expense, profit, loss, netprofit, netloss and
        ' amt are float. Any sum over dramt or cramt therefore needs a conversion and fails on
        ' text that is not a number. id is an identity, so sorting by it returns rows in insertion
        ' order.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[Temp_Tbl]([id] [int] IDENTITY(1,1) NOT NULL,[debit] [varchar](500) NULL,[drpaymode] [varchar](500) NULL,[drled] [varchar](500) NULL,[dramt] [varchar](500) NULL,[credit] [varchar](500) NULL,[crpaymode] [varchar](500) NULL,[crled] [varchar](500) NULL,[cramt] [varchar](500) NULL,[fromdate] [datetime] NULL,[todate] [datetime] NULL,[income] [float] NULL,[expense] [float] NULL,[profit] [float] NULL,[loss] [float] NULL,[netprofit] [float] NULL,[netloss] [float] NULL,[noofDays] [int] NULL,[category] [varchar](500) NULL,[amt] [float] NULL,[TYP] [int] NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' The machine id counter: one row, read as "M" + (no + 1) and stepped by no=no+1.
    ''' </summary>
    Public Function Create_MachineID() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' The table has one nullable int column and no identity or key; Insert_MachineID seeds its
        ' single row with 0. With no = 0 the next id reads M1, and after no = no + 1 it reads M2.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[MachineID]([no] [int] NULL) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' States with their GST state codes; names are matched in upper case and KERALA is the
    ''' default selection. AddState adds more. Returns the CREATE result.
    ''' </summary>
    Public Function Create_StateMaster() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' Both status and use_status default to 0, and the inserts below name only state and
        ' state_code, so every seeded row starts with both flags at 0.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[StateMaster]([slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,[state] [varchar](200) NULL,[state_code] [varchar](200) NULL,[status] [bit] NULL CONSTRAINT [DF_StateMaster_status]  DEFAULT (0),[use_status] [bit] NULL CONSTRAINT [DF_StateMaster_use_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        ' Names and codes sit flat in one array as name, code, name, code. The loop relies on an
        ' even length: an odd one would make states(k + 1) run past the end and throw
        ' IndexOutOfRangeException. Codes are text, so the leading zero in values like 01 is kept.
        Dim states() As String = {"JAMMU AND KASHMIR", "01", "HIMACHAL PRADESH", "02", "PUNJAB", "03", "CHANDIGARH", "04", "UTTARAKHAND", "05", "HARYANA", "06", "DELHI", "07", "RAJASTHAN", "08", "UTTAR PRADESH", "09", "BIHAR", "10", "SIKKIM", "11", "ARUNACHAL PRADESH", "12", "NAGALAND", "13", "MANIPUR", "14", "MIZORAM", "15", "TRIPURA", "16", "MEGHALAYA", "17", "ASSAM", "18", "WEST BENGAL", "19", "JHARKHAND", "20", "ODISHA", "21", "CHHATTISGARH", "22", "MADHYA PRADESH", "23", "GUJARAT", "24", "DAMAN AND DIU", "25", "DADRA AND NAGAR HAVELI", "26", "MAHARASHTRA", "27", "KARNATAKA", "29", "GOA", "30", "LAKSHADWEEP", "31", "KERALA", "32", "TAMIL NADU", "33", "PUDUCHERRY", "34", "ANDAMAN AND NICOBAR ISLANDS", "35", "TELANGANA", "36", "ANDHRA PRADESH", "37", "LADAKH", "38"}
        ' k visits 0, 2, 4 and so on, landing on a name each time: at k = 0 the pair is JAMMU AND
        ' KASHMIR and 01, at k = 2 HIMACHAL PRADESH and 02.
        For k As Integer = 0 To states.Length - 1 Step 2
            ' A fresh command per pair keeps the two parameters from being added twice to one
            ' collection. Each insert joins tabletrans like the CREATE, so the seed rows are
            ' rolled back together with the table.
            Dim cmd As New SqlCommand("insert into StateMaster(state,state_code) values(@state,@state_code)", con1, tabletrans)
            cmd.Parameters.Add("@state", SqlDbType.VarChar, 200).Value = states(k)
            cmd.Parameters.Add("@state_code", SqlDbType.VarChar, 200).Value = states(k + 1)
            ' If any insert fails, the exception leaves the loop at once, with the earlier rows
            ' still inside the uncommitted transaction.
            cmd.ExecuteNonQuery()
        Next
        Return ival
    End Function

#Region "REPORT TABLES"
    ' Read by gstBilltaxrepo, ProfitAndLossAccount and the company master; they add no step to
    ' the progress bar.

    Public Function Createsalesmaster() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' invoiceNo is text up to 300 characters, and nothing in the table keeps it unique, so two
        ' rows may carry the same invoice number. status reads 0 when omitted.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[salesmaster]([slno] [bigint] IDENTITY(1,1) NOT NULL,[invoiceNo] [varchar](300) NULL,[custname] [varchar](500) NULL,[BillDate] [datetime] NULL,[address] [varchar](500) NULL,[tin] [varchar](500) NULL,[subtotal] [money] NULL,[taxamt] [money] NULL,[discount] [money] NULL,[fright] [money] NULL,[roundoff] [money] NULL,[granttotal] [money] NULL,[CGST] [money] NULL,[SGST] [money] NULL,[cu_state] [varchar](500) NULL,[cu_gst] [varchar](500) NULL,[status] [bit] NULL CONSTRAINT [DF_salesmaster_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    Public Function Createsalesdetails() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' qty is numeric(18, 2), so quantities keep two decimal places and SQL Server rounds
        ' anything finer on conversion: 1.257 becomes 1.26.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[salesdetails]([slno] [bigint] IDENTITY(1,1) NOT NULL,[invoiceNo] [varchar](300) NULL,[company] [varchar](500) NULL,[item] [varchar](500) NULL,[subcategory] [varchar](500) NULL,[bcode] [varchar](300) NULL,[qty] [numeric](18, 2) NULL,[ventor] [varchar](500) NULL,[sop] [datetime] NULL,[taxpercent] [float] NULL,[status] [bit] NULL CONSTRAINT [DF_salesdetails_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    Public Function Createpurchasedetails() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' quantity uses the same numeric(18, 2) as salesdetails.qty, while up is money with four
        ' decimals and tax is float. fina_year is free text, so a filter must match the exact
        ' string stored.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[purchasedetails]([slno] [bigint] IDENTITY(1,1) NOT NULL,[company] [varchar](300) NULL,[item] [varchar](300) NULL,[subcategory] [varchar](500) NULL,[bcode] [varchar](300) NULL,[quantity] [numeric](18, 2) NULL,[up] [money] NULL,[ventor] [varchar](500) NULL,[dop] [datetime] NULL,[tax] [float] NULL,[fina_year] [varchar](500) NULL,[status] [bit] NULL CONSTRAINT [DF_purchasedetails_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    Public Function Createstockreport() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' qty and dupqty share one type, so one can be copied into the other without loss. p_price
        ' and s_price are money and tax is float. ItemCode and batchcode are both text, with no
        ' uniqueness enforced.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[stockreport]([slno] [bigint] IDENTITY(1,1) NOT NULL,[ItemCode] [varchar](500) NULL,[company] [varchar](300) NULL,[category] [varchar](500) NULL,[subcategory] [varchar](500) NULL,[item] [varchar](300) NULL,[rack] [varchar](100) NULL,[qty] [numeric](18, 2) NULL,[dupqty] [numeric](18, 2) NULL,[batchcode] [varchar](300) NULL,[p_price] [money] NULL,[s_price] [money] NULL,[tax] [float] NULL,[ventor] [varchar](500) NULL,[fina_year] [varchar](500) NULL,[status] [bit] NULL CONSTRAINT [DF_stockreport_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    Public Function Createcreditnote_header() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' The totals mirror salesmaster's subtotal, taxamt, discount, fright, roundoff and
        ' granttotal, all money, so the same figures move between the two tables without
        ' conversion.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[creditnote_header]([slno] [bigint] IDENTITY(1,1) NOT NULL,[invoiceno] [varchar](100) NULL,[subtotal] [money] NULL,[taxamt] [money] NULL,[discount] [money] NULL,[fright] [money] NULL,[roundoff] [money] NULL,[granttotal] [money] NULL,[status] [bit] NULL CONSTRAINT [DF_creditnote_header_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    Public Function Createcreditnote_details() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' Only the CGST and SGST amounts are kept per invoice number, with status defaulting to 0.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[creditnote_details]([slno] [bigint] IDENTITY(1,1) NOT NULL,[invoiceNo] [varchar](100) NULL,[CGSTamt] [money] NULL,[SGSTamt] [money] NULL,[status] [bit] NULL CONSTRAINT [DF_creditnote_details_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function

    Public Function Createterms_and_conditions() As Integer
        Dim cmdtable As SqlCommand
        Dim ival As Integer = 0
        ' condition allows 1500 characters, while terms and t2 to t5 allow 200. compid is text, so
        ' it matches company ids only as strings.
        cmdtable = New SqlCommand("CREATE TABLE [dbo].[terms_and_conditions]([slno] [bigint] IDENTITY(1,1) NOT NULL,[compid] [varchar](200) NULL,[condition] [varchar](1500) NULL,[t2] [varchar](200) NULL,[t3] [varchar](200) NULL,[t4] [varchar](200) NULL,[t5] [varchar](200) NULL,[terms] [varchar](200) NULL,[status] [bit] NULL CONSTRAINT [DF_terms_and_conditions_status]  DEFAULT (0)) ON [PRIMARY]", con1, tabletrans)
        ival = cmdtable.ExecuteNonQuery()
        Return ival
    End Function
#End Region

    '''''''''''''''''Seed rows''''''''''''''''''

    ''' <summary>
    ''' The first logins: the administrator, who is also the USERS -1 row, and the set-up
    ''' administrator, the only role that reaches the Settings menu (master.vb).
    ''' </summary>
    Public Function insertLogin() As Integer
        Dim ival As Integer = 0
        ' Triples of user name, password and role, kept flat. The step of 3 below assumes the
        ' length is a multiple of 3; otherwise logins(k + 1) or logins(k + 2) would run past the
        ' end. The first user name is the same one Insert_User stores under UserID -1.
        Dim logins() As String = {"SuperAdmin", "1", "Super Administrator", "setupadmin", "1", "setupadmin"}
        ' k takes 0 and 3: k = 0 picks the first name, password and role, and k = 3 picks the
        ' second.
        For k As Integer = 0 To logins.Length - 1 Step 3
            Dim cmd As New SqlCommand("insert into LOGIN(USERNAME,PASSWORD,role) values(@USERNAME,@PASSWORD,@role)", con1, tabletrans)
            cmd.Parameters.Add("@USERNAME", SqlDbType.VarChar, 50).Value = logins(k)
            cmd.Parameters.Add("@PASSWORD", SqlDbType.VarChar, 50).Value = logins(k + 1)
            cmd.Parameters.Add("@role", SqlDbType.VarChar, 50).Value = logins(k + 2)
            ' Row counts are added, so the result is 2 when both inserts each add a row. A failing
            ' insert throws instead of adding 0.
            ival += cmd.ExecuteNonQuery()
        Next
        Return ival
    End Function

    ''' <summary>
    ''' The single activation row: status 0 is a copy not yet activated (Trial's Purchase Now
    ''' sets 1).
    ''' </summary>
    Public Function insertDemotable() As Integer
        ' status is written as the literal 0 in the SQL and only code is a parameter. The return
        ' is ExecuteNonQuery's count, which is 1 when the row is added.
        Dim cmd As New SqlCommand("insert into demotable(code,status) values(@code,0)", con1, tabletrans)
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = "zenlavio"
        Return cmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' The trial window: the same 100 records and 30 days as the online registration row.
    ''' </summary>
    Public Function insertdemolimit() As Integer
        Dim cmd As New SqlCommand("insert into DEMOLIMIT1([limit],status,startdate,expdate) values(@limit,0,@startdate,@expdate)", con1, tabletrans)
        cmd.Parameters.Add("@limit", SqlDbType.Int).Value = 100
        ' Date.Today has no time part, so startdate is midnight of the registration day and
        ' expdate is midnight 30 days later. Registering on the 1st of a 31-day month gives an
        ' expiry on the 31st.
        cmd.Parameters.Add("@startdate", SqlDbType.DateTime).Value = Date.Today
        cmd.Parameters.Add("@expdate", SqlDbType.DateTime).Value = Date.Today.AddDays(30)
        Return cmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' The administrator -1 with every right and the shortcut panel, as Form1 seeds it.
    ''' </summary>
    Public Function Insert_User() As Integer
        ' The six rights, ADMIN and View_shortCut are written as literal 1s in the SQL rather than
        ' left to their 0 defaults; only the id, name and password are parameters.
        Dim cmd As New SqlCommand("insert into USERS(UserID,username,password,RIGHT_MST_ADD,RIGHT_MST_MOD,RIGHT_MST_DEL,RIGHT_TRN_ADD,RIGHT_TRN_MOD,RIGHT_TRN_DEL,ADMIN,View_shortCut) values(@UserID,@username,@password,1,1,1,1,1,1,1,1)", con1, tabletrans)
        ' -1 is the id Update_Admin_Menus_By_Package targets with WHERE userid=-1, so that update
        ' finds a row only after this insert.
        cmd.Parameters.Add("@UserID", SqlDbType.Int).Value = -1
        cmd.Parameters.Add("@username", SqlDbType.VarChar, 550).Value = "SuperAdmin"
        cmd.Parameters.Add("@password", SqlDbType.VarChar, 550).Value = "1"
        Return cmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' master1's menu items as USER_MENUS rows with master_form 1, as master1.RefreshMenuItems
    ''' writes them. Building master1 reads connectionduplicate.txt; on the first registration
    ''' it does not exist yet, so it is written with this company's string, as SelectCompany will.
    ''' </summary>
    Public Function RefreshMenuItems_Machine() As Integer
        ' VB does not treat the backslash as an escape, so the path holds a doubled separator,
        ' which Windows path handling accepts. The file sits in the application's start-up folder.
        Dim path As String = Application.StartupPath & "\\connectionduplicate.txt"
        ' The file is written only when it is absent, so a file left by an earlier company keeps
        ' its contents and master1 is built from that.
        If Not System.IO.File.Exists(path) Then
            Dim sw As New System.IO.StreamWriter(path)
            ' The text con1str returns becomes the whole file. Close flushes it to disk before
            ' master1 is constructed, and constructing master1 reads this file.
            sw.Write(con1str())
            sw.Close()
        End If
        ' frm is only constructed, never shown, and its MenuStrip is read straight after
        ' construction.
        Dim frm As New master1
        ' Assigning to the function name sets its result, here the number of USER_MENUS rows
        ' written for master1's whole menu tree.
        RefreshMenuItems_Machine = InsertMenuItems(frm.MenuStrip1.Items, 1)
        ' Disposing the unshown form releases its controls once the items are read; the rows
        ' written stay in the transaction.
        frm.Dispose()
    End Function

    ''' <summary>
    ''' master2's menu items with master_form 2.
    ''' </summary>
    Public Function RefreshMenuItems_Spares() As Integer
        Dim frm As New master2
        ' master_form 2 lets these rows be told apart from master1's, even when a menu name
        ' appears in both forms. If RefreshMenuItems_Machine ran first, these rows get menu_id
        ' values after all of master1's.
        RefreshMenuItems_Spares = InsertMenuItems(frm.MenuStrip1.Items, 2)
        frm.Dispose()
    End Function

    ''' <summary>
    ''' Writes one USER_MENUS row per item and then recurses into that item's drop-down, a
    ''' depth-first walk that writes each parent before its children. With a File menu holding New
    ''' and Open, followed by Edit, an empty table gets File = 1, New = 2, Open = 3, Edit = 4. The
    ''' result is the total rows written across all levels; a recursion over an empty collection
    ''' returns 0.
    ''' </summary>
    Private Function InsertMenuItems(ByVal items As ToolStripItemCollection, ByVal masterform As Integer) As Integer
        Dim rows As Integer = 0
        ' The loop variable's type casts each item, so every entry in the collection, at any
        ' depth, must be a ToolStripMenuItem. A separator or text box among them throws
        ' InvalidCastException and stops the walk.
        For Each x As ToolStripMenuItem In items
            Dim cmd As New SqlCommand("insert into user_menus(menu_name,description,master_form) values(@menu_name,@description,@master_form)", con1, tabletrans)
            ' Name is the control name and Text is the caption as shown, so an access-key
            ' ampersand in the caption is stored with it. AddWithValue infers nvarchar from the
            ' strings and int from masterform.
            cmd.Parameters.AddWithValue("@menu_name", x.Name.Trim)
            cmd.Parameters.AddWithValue("@description", x.Text.Trim)
            cmd.Parameters.AddWithValue("@master_form", masterform)
            rows += cmd.ExecuteNonQuery()
            rows += InsertMenuItems(x.DropDownItems, masterform)
        Next
        Return rows
    End Function

    ''' <summary>
    ''' Activation1.Update_Admin_Menus_By_Package on the new database: every menu outside ids 1
    ''' to 10 gets package 0 and user -1 the shortcut view. Returns the USERS count.
    ''' </summary>
    Public Function Update_Admin_Menus_By_Package() As Integer
        ' Every row whose menu_id is not 1 to 10 gets package 0, while ids 1 to 10 keep the
        ' default 1. With 60 menu rows, ids 11 to 60 become 0 and the first ten stay 1. This
        ' update's count is thrown away.
        Dim cmd As New SqlCommand("UPDATE USER_MENUS SET package = 0 WHERE   (menu_id not IN (1,2,3,4,5,6,7,8,9,10 ))", con1, tabletrans)
        Dim cmd1 As New SqlCommand("UPDATE USERs SET view_shortcut=1 WHERE userid=-1", con1, tabletrans)
        cmd.ExecuteNonQuery()
        ' Returns 1 when Insert_User's -1 row is present in the transaction and 0 when it is not,
        ' so this must run after Insert_User to affect USERS.
        Return cmd1.ExecuteNonQuery()
    End Function

    Public Function Insert_MachineID() As Integer
        Dim cmd As New SqlCommand("insert into MachineID(no) values(@no)", con1, tabletrans)
        ' 0 is the starting count: the first id read from this row is M1.
        cmd.Parameters.Add("@no", SqlDbType.Int).Value = 0
        Return cmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' The company row in COMPANYMASTER, and in company_master with the package that gates the
    ''' menus (SelectPackage). Returns the COMPANYMASTER count, which gates the commit.
    ''' </summary>
    Public Function insert() As Integer
        ' The company name is trimmed and upper-cased once, then used both as the company name and
        ' as Databasename: an entry of "  abc traders " is stored as ABC TRADERS in both.
        Dim company As String = txtcompany.Text.Trim.ToUpper
        ' IIf returns Object, which the String assignment converts. Anything other than opt1
        ' checked gives STAMPING, including neither option checked, which is how bntclear leaves
        ' the form.
        Dim package As String = IIf(opt1.Checked = True, "FULL PACK", "STAMPING")
        Dim cmd As New SqlCommand("insert into COMPANYMASTER(Company,Databasename,Address,Phone,Mobile,Email,Tin,Cst,gst_no,state,state_code,PACKAGE,bill_type) values(@Company,@Databasename,@Address,@Phone,@Mobile,@Email,@Tin,@Cst,@gst_no,@state,@state_code,@PACKAGE,@bill_type)", con1, tabletrans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 200).Value = company
        cmd.Parameters.Add("@Databasename", SqlDbType.VarChar, 200).Value = company
        cmd.Parameters.Add("@Address", SqlDbType.VarChar, 550).Value = txtaddress.Text.Trim
        cmd.Parameters.Add("@Phone", SqlDbType.VarChar, 150).Value = txtphone.Text.Trim
        cmd.Parameters.Add("@Mobile", SqlDbType.VarChar, 150).Value = txtmobile.Text.Trim
        cmd.Parameters.Add("@Email", SqlDbType.VarChar, 250).Value = txtemail.Text.Trim
        cmd.Parameters.Add("@Tin", SqlDbType.VarChar, 250).Value = txttin.Text.Trim
        cmd.Parameters.Add("@Cst", SqlDbType.VarChar, 250).Value = txtcst.Text.Trim
        cmd.Parameters.Add("@gst_no", SqlDbType.VarChar, 250).Value = txtGsd_no.Text.Trim
        ' state is upper-cased like the company, matching the upper-case names seeded in
        ' StateMaster; the state code is only trimmed.
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 250).Value = txtState.Text.Trim.ToUpper
        cmd.Parameters.Add("@state_code", SqlDbType.VarChar, 250).Value = txtscode.Text.Trim
        cmd.Parameters.Add("@PACKAGE", SqlDbType.VarChar, 50).Value = package
        ' The sales and service bills read bill_type; Company Settings changes it, like its 'NO' siblings.
        cmd.Parameters.Add("@bill_type", SqlDbType.VarChar, 250).Value = "NO"
        ' Only this count is returned. The company_master insert below runs afterwards and its
        ' count is dropped, though an error there still throws before the return.
        Dim ival As Integer = cmd.ExecuteNonQuery()
        ' company_master gets a subset of the fields, without database name, GST number, state,
        ' state code or bill type. Its widths are all 500, wider than those above, so the same
        ' trimmed text fits both tables.
        Dim cmd1 As New SqlCommand("insert into company_master(company,address,phone,mobile,email,tin,cst,PACKAGE) values(@company,@address,@phone,@mobile,@email,@tin,@cst,@PACKAGE)", con1, tabletrans)
        cmd1.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd1.Parameters.Add("@address", SqlDbType.VarChar, 500).Value = txtaddress.Text.Trim
        cmd1.Parameters.Add("@phone", SqlDbType.VarChar, 500).Value = txtphone.Text.Trim
        cmd1.Parameters.Add("@mobile", SqlDbType.VarChar, 500).Value = txtmobile.Text.Trim
        cmd1.Parameters.Add("@email", SqlDbType.VarChar, 500).Value = txtemail.Text.Trim
        cmd1.Parameters.Add("@tin", SqlDbType.VarChar, 500).Value = txttin.Text.Trim
        cmd1.Parameters.Add("@cst", SqlDbType.VarChar, 500).Value = txtcst.Text.Trim
        cmd1.Parameters.Add("@PACKAGE", SqlDbType.VarChar, 50).Value = package
        cmd1.ExecuteNonQuery()
        Return ival
    End Function

    ''' <summary>
    ''' Distributor types already known to the online registration database.
    ''' </summary>
    Function loadDistributertype() As ArrayList
        ' Reads from cononline, a separate connection that is not part of tabletrans, so this
        ' lookup neither sees nor joins the registration transaction.
        Dim list As New ArrayList
        Try
            ' The connection is opened only when closed and closed again after reading or on
            ' failure, so it is left closed either way.
            If cononline.State = ConnectionState.Closed Then cononline.Open()
            ' DISTINCT removes repeated types and <>'' drops empty ones. Rows where
            ' distributertype is NULL are dropped too, because NULL<>'' is not true in SQL.
            Dim cmd As New SqlCommand("select distinct distributertype from RegTable where distributertype<>''", cononline)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            While dr.Read
                list.Add(dr(0))
            End While
            dr.Close()
            cononline.Close()
        Catch ex As Exception
            cononline.Close()
        End Try
        Return list
    End Function

    '''''''''''''''''Form events''''''''''''''''''

    Private Sub cboDistributer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDistributer.SelectedIndexChanged
        ' The sales executives registered online under the chosen distributor type.
        cboExicutive.Items.Clear()
        ' The list is cleared before the query, so after a failure it holds whatever was read
        ' before the error, or nothing.
        Try
            If cononline.State = ConnectionState.Closed Then cononline.Open()
            Dim cmd As New SqlCommand("select distinct username from RegTable where distributertype=@distributertype and username<>''", cononline)
            ' The selected text is trimmed to match the stored type. Like loadDistributertype, the
            ' query runs on cononline outside tabletrans.
            cmd.Parameters.Add("@distributertype", SqlDbType.VarChar, 250).Value = cboDistributer.Text.Trim
            Dim dr As SqlDataReader = cmd.ExecuteReader
            While dr.Read
                cboExicutive.Items.Add(dr(0))
            End While
            dr.Close()
            cononline.Close()
        Catch ex As Exception
            cononline.Close()
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves four radio buttons. CheckedChanged fires for the button being unchecked
    ''' as well as the one being checked, so the handler can run twice per click. Each run reads
    ''' rbSales.Checked, so the last run leaves focus on the executive box when Sales is chosen and
    ''' on Submit otherwise.
    ''' </summary>
    Private Sub rbOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOther.CheckedChanged, rbSales.CheckedChanged, rdAdvt.CheckedChanged, rbInternet.CheckedChanged
        If rbSales.Checked = True Then
            cboExicutive.Focus()
        Else
            bntsubmit.Focus()
        End If
    End Sub

    Private Sub btnbrows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrows.Click
        ' Cancelling the dialog leaves txtdbpath as it was; either way, focus moves on to opt1.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtdbpath.Text = FolderBrowserDialog1.SelectedPath
        End If
        opt1.Focus()
    End Sub

    ''' <summary>
    ''' After a registration: on to company selection, as selectcom_name's Load does.
    ''' </summary>
    Private Sub btnnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnext.Click
        ' The form is closed first, and then selectcom_name and SelectCompany are shown through
        ' their default instances. SelectCompany becomes an MDI child of selectcom_name and is
        ' placed at its top-left corner.
        Me.Close()
        selectcom_name.Show()
        SelectCompany.MdiParent = selectcom_name
        SelectCompany.Show()
        SelectCompany.Location = New Point(0, 0)
    End Sub

    Private Sub btnModifyDb3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifyDb3.Click
        ' ModifyDatabase3 joins the same MDI parent as this form. If this form has no MdiParent,
        ' the value is Nothing and it opens as an ordinary window.
        ModifyDatabase3.MdiParent = Me.MdiParent
        ModifyDatabase3.Show()
        ModifyDatabase3.Location = New Point(0, 0)
    End Sub

    ''' <summary>
    ''' Clears the company fields and the database path. opt1 and opt2 are both unchecked, so until
    ''' one is chosen, insert would record STAMPING.
    ''' </summary>
    Private Sub bntclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntclear.Click
        txtcompany.Clear()
        txtaddress.Clear()
        txtphone.Clear()
        txtmobile.Clear()
        txtemail.Clear()
        txtcst.Clear()
        txttin.Clear()
        txtGsd_no.Clear()
        txtState.Clear()
        txtscode.Clear()
        txtdbpath.Clear()
        opt1.Checked = False
        opt2.Checked = False
        txtcompany.Focus()
    End Sub

    ' Enter moves on to the next field in the order Submit checks them, Escape back.
    Private Sub txtcompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcompany.KeyDown
        ' txtcompany is the first field, so it handles only Enter and has nothing to go back to on
        ' Escape.
        If e.KeyCode = Keys.Enter Then txtaddress.Focus()
    End Sub
    Private Sub txtaddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtaddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtphone.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtcompany.Focus()
        End If
    End Sub
    Private Sub txtphone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtphone.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtmobile.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtaddress.Focus()
        End If
    End Sub
    Private Sub txtmobile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmobile.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtemail.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtphone.Focus()
        End If
    End Sub
    Private Sub txtemail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtemail.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcst.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtmobile.Focus()
        End If
    End Sub
    Private Sub txtcst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcst.KeyDown
        If e.KeyCode = Keys.Enter Then
            txttin.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtemail.Focus()
        End If
    End Sub
    Private Sub txttin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txttin.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtGsd_no.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtcst.Focus()
        End If
    End Sub
    Private Sub txtGsd_no_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGsd_no.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtState.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txttin.Focus()
        End If
    End Sub
    Private Sub txtState_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtState.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtscode.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtGsd_no.Focus()
        End If
    End Sub
    Private Sub txtscode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtscode.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the last text field moves to the browse button; after a folder is chosen,
            ' btnbrows_Click carries focus on to opt1.
            btnbrows.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtState.Focus()
        End If
    End Sub

End Class
