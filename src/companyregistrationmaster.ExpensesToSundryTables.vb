' Creates a SQL Server database schema one table at a time. Each public function builds a fixed
' CREATE TABLE [dbo].[...] statement, runs it through a new SqlCommand bound to the form's con1
' connection and tabletrans transaction, and returns the result of ExecuteNonQuery. The functions
' share no state other than that connection and transaction, so con1 must be open and tabletrans
' must have been started on it before any of them is called. No statement declares a foreign key,
' so the tables can be created in any order. Committing or rolling back tabletrans decides whether
' all the created tables persist together. If a table already exists, its CREATE fails with a
' SqlException, and nothing here catches it.
Partial Public Class companyregistrationmaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates OTHER_EXPENSES. Its rows are numbered 1, 2, 3 and so on through IDENTITY(1,1). When
    ''' an INSERT leaves out status, pstate or selfmodi, those columns get 0. Every other column
    ''' stays NULL unless the INSERT supplies it.
    ''' </summary>
    Public Function Createother_expenses() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' The column lengths are limits the database enforces. For example, a purpose longer than
        ' 500 characters makes the INSERT fail with a truncation error; it is not silently cut
        ' short. The vbTab before fina_year is only whitespace to the SQL parser.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[OTHER_EXPENSES](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[pdate] [datetime] NULL," & _
 "[purpose] [varchar](500) NULL," & _
 "[amount] [money] NULL," & _
 "[id] [varchar](500) NULL," & _
 "[amounttype] [varchar](500) NULL," & _
 "[otherstatus] [bit] NULL," & _
 "[status] [bit] NULL CONSTRAINT [DF_other_expenses_status]  DEFAULT (0)," & _
 "[expense] [varchar](500) NULL," & _
 "[clientid] [varchar](500) NULL," & _
 "[clientname] [varchar](500) NULL," & _
 "[site] [varchar](500) NULL," & _
 "[te] [money] NULL," & _
 "[ta] [money] NULL," & _
 "[ob] [money] NULL," & _
 "[cdstatus] [varchar](150) NULL," & _
 "[pstate] [bit] NULL CONSTRAINT [DF_other_expenses_pstate]  DEFAULT (0)," & _
 "[pid] [bigint] NULL," & _
 "[sid] [bigint] NULL," & _
 "[dealer] [varchar](500) NULL," & _
 "[type] [varchar](500) NULL," & _
 "[oeid] [varchar](500) NULL," & _
 "[selfmodi] [bit] NULL CONSTRAINT [DF_other_expenses_selfmodi]  DEFAULT (0)," & _
 vbTab & "[fina_year] [varchar](500) NULL" & _
 ") ON [PRIMARY]", con1, tabletrans)
        ' For a CREATE TABLE, ExecuteNonQuery returns -1 rather than a row count, so the returned
        ' value cannot tell one outcome from another. A failure shows up as an exception, not as a
        ' zero.
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates printamc. It has no identity column and no key, so identical rows can sit side by
    ''' side and can only be told apart by their contents.
    ''' </summary>
    Public Function CreatePrintamc() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' scharge is money and is stored with four decimal places, so 150.5 is kept as 150.5000.
        ' amcdate holds date and time together, so filtering on a date alone needs a range or a
        ' conversion.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[printamc](" & _
 "[custname] [varchar](300)  NULL," & _
 "[custadr] [varchar](500)  NULL," & _
 "[place] [varchar](500)  NULL," & _
 "[phone] [varchar](100)  NULL," & _
 "[company] [varchar](300)  NULL," & _
 "[companyname] [varchar](300)  NULL," & _
 "[regaddress] [varchar](1300)  NULL," & _
 "[regemail] [varchar](300)  NULL," & _
 "[regmobile] [varchar](300)  NULL," & _
 "[regphone] [varchar](300)  NULL," & _
 "[model] [varchar](200)  NULL," & _
 "[meslno] [varchar](500)  NULL," & _
 "[scharge] [money] NULL," & _
 "[complaint] [varchar](2000)  NULL," & _
 "[amcdate] [datetime] NULL," & _
 "[custtype] [varchar](50)  NULL," & _
 "[slno] [varchar](50)  NULL," & _
 "[custid] [varchar](50)  NULL" & _
 ") ON [PRIMARY]", con1, tabletrans)
        ' This call only works while tabletrans is still active on con1. Once the transaction has
        ' been committed or rolled back, the command throws InvalidOperationException.
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates printservice. Apart from slno and the ismachine flag, every column is varchar,
    ''' including charges, quantities and service dates. Those values are stored as the text given,
    ''' so any SQL sum or date comparison on them needs a CAST.
    ''' </summary>
    Public Function CreatePrintService() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' ismachine is the only NOT NULL column besides slno. An INSERT that leaves it out stores
        ' 0, but an INSERT that passes NULL for it is rejected.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[printservice](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT NULL," & _
 "[receiptno] [varchar](500)   NULL," & _
 "[engineer] [varchar](500)   NULL," & _
 "[customer] [varchar](500)   NULL," & _
 "[address] [varchar](300)   NULL," & _
 "[cDate] [datetime] NULL," & _
 "[place] [varchar](500)   NULL," & _
 "[phone] [varchar](500)   NULL," & _
 "[complaint] [varchar](500)   NULL," & _
 "[servicetype] [varchar](500)   NULL," & _
 "[sparereplaced] [varchar](400)   NULL," & _
 "[servicecharge] [varchar](400)   NULL," & _
 "[verificationfee] [varchar](2000)   NULL," & _
 "[sparecost] [varchar](50)   NULL," & _
 "[machine] [varchar](50)   NULL," & _
 "[model] [varchar](250)   NULL," & _
 "[meslno] [varchar](500)   NULL," & _
 "[incentive] [varchar](50)   NULL," & _
 "[servicedate] [varchar](50)   NULL," & _
 "[category] [varchar](250)   NULL," & _
 "[subcategory] [varchar](250)   NULL," & _
 "[spare] [varchar](250)   NULL," & _
 "[batchcode] [varchar](250)   NULL," & _
"[qty] [varchar](250)   NULL," & _
"[unitprice] [varchar](250)   NULL," & _
"[taxamount] [varchar](250)   NULL," & _
"[totalamt] [varchar](250)   NULL," & _
"[totamt] [varchar](250)   NULL," & _
"[ismachine] [bit] NOT NULL CONSTRAINT [DF_printservice_ismachine]  DEFAULT ((0))" & _
") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates printcomplaint, which has no key, like printamc. sparecost and incentive are float
    ''' with a default of 0, while scharge is money. An expression that mixes them is evaluated as
    ''' float and can show binary rounding, for example 0.1 + 0.2 giving 0.30000000000000004.
    ''' </summary>
    Public Function Createprintcomplaint() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[printcomplaint](" & _
 "[custname] [varchar](300)  NULL," & _
 "[custadr] [varchar](500)  NULL," & _
 "[place] [varchar](500)  NULL," & _
 "[phone] [varchar](100)  NULL," & _
 "[company] [varchar](300)  NULL," & _
 "[model] [varchar](200)  NULL," & _
 "[meslno] [varchar](500)  NULL," & _
 "[scharge] [money] NULL," & _
 "[complaint] [varchar](2000)  NULL," & _
 "[amcdate] [datetime] NULL," & _
 "[sparecost] [float] NULL CONSTRAINT [DF_printcomplaint_sparecost]  DEFAULT (0)," & _
 "[incentive] [float] NULL CONSTRAINT [DF_printcomplaint_incentive]  DEFAULT (0)" & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates purchaseaccounts. camt, paidamt, BalAmt, pid, status, sstatus, checkstate and typ
    ''' all default to 0. A row inserted with only actualamt, say 1000, reads back with paidamt 0
    ''' and BalAmt 0, not NULL. BalAmt is stored as supplied and is not worked out from the other
    ''' amounts.
    ''' </summary>
    Public Function Createpurchaseaccounts() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' The last three columns are appended after Ledger in a separate string piece that begins
        ' with its own comma. When editing the list, keep exactly one comma between column
        ' definitions and none before the closing parenthesis. Default constraint names such as
        ' DF_PURCHASE_ACCOUNT_status are objects of the whole schema, so no other table in dbo may
        ' reuse them.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[purchaseaccounts](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[Purchase_No] [varchar](500)  NULL," & _
 "[invoiceno] [varchar](500)  NULL," & _
 "[Distributer] [varchar](200)  NULL," & _
 "[PayDate] [datetime] NULL," & _
 "[cno] [varchar](500)  NULL," & _
 "[chdate] [datetime] NULL," & _
 "[camt] [money] NULL CONSTRAINT [DF_purchaseaccounts_camt]  DEFAULT (0)," & _
 "[actualamt] [money] NULL," & _
 "[paidamt] [money] NULL CONSTRAINT [DF_purchaseaccounts_paidamt]  DEFAULT (0)," & _
 "[place] [varchar](500)  NULL," & _
 "[BalAmt] [money] NULL CONSTRAINT [DF_purchaseaccounts_BalAmt]  DEFAULT (0)," & _
 "[id] [varchar](100)  NULL," & _
 "[sstatus] [bit] NULL CONSTRAINT [DF_purchaseaccounts_sstatus]  DEFAULT (0)," & _
 "[mode] [varchar](500)  NULL," & _
 "[bank] [varchar](500)  NULL," & _
 "[branch] [varchar](500)  NULL," & _
 "[accno] [varchar](500)  NULL," & _
 "[pid] [bigint] NULL CONSTRAINT [DF_PurchaseAccounts_pid]  DEFAULT (0)," & _
 "[status] [bit] NULL CONSTRAINT [DF_PURCHASE_ACCOUNT_status]  DEFAULT (0)," & _
 "[checkstate] [bit] NULL CONSTRAINT [DF_PURCHASE_ACCOUNT_checkstate]  DEFAULT (0)," & _
 "[typ] [bit] NULL CONSTRAINT [DF_purchaseaccounts_typ]  DEFAULT (0)," & _
 "[paymode] [varchar](500)  NULL," & _
 "[Ledger] [varchar](500)  NULL" & _
 ",[pno] [varchar](500) NULL,[dealer] [varchar](500) NULL,[DOP] [datetime] NULL) ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function

    ''' <summary>
    ''' Creates Repair_Reg_print. slno is a plain nullable bigint, not an identity, so the inserting
    ''' code must supply the number. servicecharge, veri_amt and total each default to 0, and total
    ''' is stored as given rather than calculated from the other two.
    ''' </summary>
    Public Function CreateRepair_Reg_print() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[Repair_Reg_print](" & _
 "[slno] [bigint] NULL," & _
 "[name] [varchar](1000)  NULL," & _
 "[licenceno] [varchar](500)  NULL," & _
 "[date_licence] [datetime] NULL," & _
 "[custname] [varchar](500)  NULL," & _
 "[item] [varchar](600)  NULL," & _
 "[receiptno] [varchar](500)  NULL," & _
 "[servicecharge] [money] NULL CONSTRAINT [DF_Repair_Reg_print_servicecharge]  DEFAULT (0)," & _
 "[veri_amt] [money] NULL CONSTRAINT [DF_Repair_Reg_print_veri_amt]  DEFAULT (0)," & _
 "[total] [money] NULL CONSTRAINT [DF_Repair_Reg_print_total]  DEFAULT (0)," & _
 "[retdate] [datetime] NULL," & _
 "[r_date] [datetime] NULL" & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates restampingremainder_print. Most of its text columns are limited to 50 characters, so
    ''' a longer name, place, address or branch e-mail is rejected on INSERT. Only companyname,
    ''' regaddress, regemail and branchaddress allow more.
    ''' </summary>
    Public Function Createrestampingremainder_print() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[restampingremainder_print](" & _
 "[name] [varchar](50)  NULL," & _
 "[place] [varchar](50)  NULL," & _
 "[address] [varchar](50)  NULL," & _
 "[phone] [varchar](50)  NULL," & _
 "[company] [varchar](50)  NULL," & _
 "[model] [varchar](50)  NULL," & _
 "[lmocircle] [varchar](50)  NULL," & _
 "[meslno] [varchar](50)  NULL," & _
 "[companyname] [varchar](550)  NULL," & _
 "[regaddress] [varchar](1000)  NULL," & _
 "[regphone] [varchar](50)  NULL," & _
 "[regmobile] [varchar](50)  NULL," & _
 "[regemail] [varchar](150)  NULL," & _
 "[branchaddress] [varchar](1050)  NULL," & _
 "[branchphone] [varchar](50)  NULL," & _
 "[branchmobile] [varchar](50)  NULL," & _
 "[branchemail] [varchar](50)  NULL" & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates salesaccounts. Its payment columns mirror purchaseaccounts, but it carries sid and
    ''' CustID where purchaseaccounts carries pid and Purchase_No, and it has no pno, dealer or DOP.
    ''' Here actualamt also defaults to 0, so an omitted amount reads back as 0, not NULL.
    ''' </summary>
    Public Function Createsalesaccounts() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' CustID and Ledger share a string piece with typ. The trailing space before the closing
        ' parenthesis is harmless whitespace.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[salesaccounts](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[invoiceno] [varchar](500)  NULL," & _
 "[Distributer] [varchar](200)  NULL," & _
 "[PayDate] [datetime] NULL," & _
 "[cno] [varchar](500)  NULL," & _
 "[chdate] [datetime] NULL," & _
 "[camt] [money] NULL CONSTRAINT [DF_salesaccounts_camt]  DEFAULT (0)," & _
 "[actualamt] [money] NULL CONSTRAINT [DF_salesaccounts_actualamt]  DEFAULT (0)," & _
 "[paidamt] [money] NULL CONSTRAINT [DF_salesaccounts_paidamt]  DEFAULT (0)," & _
 "[place] [varchar](500)  NULL," & _
 "[BalAmt] [money] NULL CONSTRAINT [DF_salesaccounts_BalAmt]  DEFAULT (0)," & _
 "[id] [varchar](100)  NULL," & _
 "[sstatus] [bit] NULL CONSTRAINT [DF_salesaccounts_sstatus]  DEFAULT (0)," & _
 "[mode] [varchar](500)  NULL," & _
 "[bank] [varchar](500)  NULL," & _
 "[branch] [varchar](500)  NULL," & _
 "[accno] [varchar](500)  NULL," & _
 "[paymode] [varchar](500)  NULL," & _
 "[sid] [bigint] NULL," & _
 "[status] [bit] NULL CONSTRAINT [DF_salesaccounts_status]  DEFAULT (0)," & _
 "[checkstate] [bit] NULL CONSTRAINT [DF_salesaccounts_checkstate]  DEFAULT (0)," & _
 "[typ] [bit] NULL CONSTRAINT [DF_salesaccounts_typ]  DEFAULT (0), [CustID] [Varchar](50) Null,[Ledger] [varchar](500)  NULL " & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function

    ''' <summary>
    ''' Creates SERVICE_DETAILS. completed is char(10) with a default of 'no', so an omitted value
    ''' is stored padded to ten characters. An SQL equality test against 'no' still matches because
    ''' trailing spaces are ignored. The value read into .NET, however, is "no" followed by eight
    ''' spaces and needs Trim before any string comparison.
    ''' </summary>
    Public Function CreateSERVICE_DETAILS() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' assigned has no default, so an INSERT that leaves it out stores NULL rather than 0, and
        ' a filter such as assigned = 0 will not find that row. verificationfee and status, by
        ' contrast, fall back to 0.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[SERVICE_DETAILS](" & _
 "[SLNO] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[ServiceNo] [varchar](50) NULL," & _
 "[cno] [varchar](50) NULL," & _
 "[ServiceDate] [datetime] NULL," & _
 "[servicetype] [varchar](500)  NULL," & _
 "[Engname] [varchar](500)  NULL," & _
 "[ServiceCharge] [money] NULL," & _
 "[SparesReplaced] [varchar](500)  NULL," & _
 "[sparecost] [money] NULL," & _
 "[TotAmt] [money] NULL," & _
 "[assigned] [bit] NULL," & _
 "[completed] [char](10)  NULL CONSTRAINT [DF_SERVICE_DETAILS_completed]DEFAULT('no')," & _
 "[status] [bit] NULL CONSTRAINT [DF_SERVICE_DETAILS_status]  DEFAULT (0)," & _
 "[receiptno] [varchar](50) NULL," & _
 "[verificationfee] [money] NULL CONSTRAINT [DF_SERVICE_DETAILS_verificationfee]  DEFAULT (0)" & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function

    ''' <summary>
    ''' Creates SERVICE_ENGINEER_DETAILS, with SLNO numbered automatically. empCode has no unique
    ''' constraint, so duplicate codes are accepted; keeping them distinct is up to the inserting
    ''' code. status defaults to 0.
    ''' </summary>
    Public Function CreateSERVICE_ENGINEER_DETAILS() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[SERVICE_ENGINEER_DETAILS](" & _
 "[SLNO] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[empCode] [varchar](500)  NULL," & _
 "[dateofjoining] [datetime] NULL," & _
 "[EmpName] [varchar](500)  NULL," & _
 "[Address] [varchar](2000)  NULL," & _
 "[Phone] [varchar](100)  NULL," & _
 "[Mob] [varchar](100)  NULL," & _
 "[designation] [varchar](500)  NULL," & _
 "[status] [bit] NULL CONSTRAINT [DF_SERVICE_ENGINEER_DETAILS_status]  DEFAULT (0)" & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates serviceprint. As in Repair_Reg_print, slno is an ordinary nullable bigint that the
    ''' caller supplies, and the table has no key.
    ''' </summary>
    Public Function Createserviceprint() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' The text limits vary widely: regaddress accepts up to 2000 characters but the phone and
        ' mobile columns accept only 50, so a longer value in any of them makes the INSERT fail.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[serviceprint](" & _
 "[slno] [bigint] NULL," & _
 "[name] [varchar](500)  NULL," & _
 "[address] [varchar](500)  NULL," & _
 "[place] [varchar](500)  NULL," & _
 "[phone] [varchar](300)  NULL," & _
 "[brand] [varchar](500)  NULL," & _
 "[model] [varchar](500)  NULL," & _
 "[meslno] [varchar](500)  NULL," & _
 "[complaint] [varchar](500)  NULL," & _
 "[company] [varchar](400)  NULL," & _
 "[companyname] [varchar](400)  NULL," & _
 "[regaddress] [varchar](2000)  NULL," & _
 "[regphone] [varchar](50)  NULL," & _
 "[regmobile] [varchar](50)  NULL," & _
 "[regemail] [varchar](250)  NULL," & _
 "[branchaddress] [varchar](500)  NULL," & _
 "[branchphone] [varchar](50)  NULL," & _
 "[branchmobile] [varchar](50)  NULL," & _
 "[branchemail] [varchar](250)  NULL" & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates SPARES_PURCHASE_DETAILS. purchaseno is a nullable bigint with no foreign key, so
    ''' nothing in the database ties a detail row to a spares_purchase_master row.
    ''' </summary>
    Public Function CreateSparespurchasedetails() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' The four GST columns are NOT NULL with a default of 0. An INSERT that leaves them out
        ' succeeds with zeros, but one that binds DBNull to them fails. CGSTper and SGSTper hold
        ' float rates, while CGSTamt and SGSTamt hold money amounts that nothing here derives from
        ' the rates. For example, a rate of 9 on 100.00 gives 9.0000 only if the inserting code
        ' computes and stores it.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[SPARES_PURCHASE_DETAILS ](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[purchaseno] [bigint] NULL," & _
 "[itemslno] [int] NULL," & _
 "[itemcode] [varchar](500)  NULL," & _
 "[itemname] [varchar](500)  NULL," & _
 "[quantity] [int] NULL," & _
 "[purchaseprice] [money] NULL," & _
 "[taxamt] [money] NULL," & _
 "[status] [bit] NULL CONSTRAINT [DF_SPARES_PURCHASE_DETAILS _status]  DEFAULT (0)," & _
 "[sprice] [money] NULL," & _
 "[batchcode] [varchar](250)  NULL," & _
 "[stax] [float] NULL," & _
 "[tax] [float] NULL," & _
 "[PDATE] [datetime] NULL," & _
"[CATEGORY] [varchar](500) NULL,[SUBCATEGORY] [varchar](500) NULL,[CGSTper] [float] NOT NULL CONSTRAINT [DF_SPARES_PURCHASE_DETAILS _CGSTper] DEFAULT (0),[SGSTper] [float] NOT NULL CONSTRAINT [DF_SPARES_PURCHASE_DETAILS _SGSTper] DEFAULT (0),[CGSTamt] [money] NOT NULL CONSTRAINT [DF_SPARES_PURCHASE_DETAILS _CGSTamt]  DEFAULT (0),[SGSTamt] [money] NOT NULL CONSTRAINT [DF_SPARES_PURCHASE_DETAILS _SGSTamt]  DEFAULT (0)" & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates spares_purchase_master. PURCHASENO is NOT NULL with no default and no identity, so
    ''' every INSERT must supply it, and nothing enforces its uniqueness. slno is the separate
    ''' column that is numbered automatically.
    ''' </summary>
    Public Function Createspares_purchase_master() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' freight is float, while CGST and SGST are money and default to 0. The cu_ columns and
        ' adv are text limited to 50 characters each. The vbTab pieces are only whitespace to the
        ' SQL parser.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[spares_purchase_master](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[PURCHASENO] [bigint] NOT NULL," & _
 "[BILLNO] [varchar](500)  NULL," & _
 "[DISTRIBUTER] [varchar](500)  NULL," & _
 "[place] [varchar](500)  NULL," & _
 "[SALESMAN] [varchar](500)  NULL," & _
 "[ACTUALPRICE] [money] NULL," & _
 "[tamt] [money] NULL," & _
 "[nettaxamt] [money] NULL," & _
 "[gtotal] [money] NULL," & _
 "[PAIDAMOUNT] [money] NULL," & _
 "[BALAMOUNT] [money] NULL," & _
 "[REMARKS] [varchar](1000)  NULL," & _
 "[discount] [money] NULL," & _
 "[PDATE] [datetime] NULL," & _
 "[modeofpayment] [varchar](500)  NULL," & _
 "[checqueno] [varchar](500)  NULL," & _
 "[camt] [money] NULL," & _
 "[chdate] [datetime] NULL," & _
 "[bank] [varchar](500)  NULL," & _
 "[branch] [varchar](500)  NULL," & _
 "[accno] [varchar](500)  NULL," & _
 "[comp] [varchar](500)  NULL," & _
 "[chequestatus] [bit] NULL CONSTRAINT [DF_spares_purchase_master_chequestatus] DEFAULT(0)," & _
 "[oldbalance] [money] NULL," & _
 "[STATUS] [bit] NULL CONSTRAINT [DF_spares_purchase_master_STATUS]  DEFAULT (0)," & _
 "[checkstate] [bit] NULL CONSTRAINT [DF_spares_purchase_master_checkstate]  DEFAULT (0)," & _
"[TIN] [varchar](500) NULL,[freight] [float] NULL CONSTRAINT [DF_spares_purchase_master_freight]  DEFAULT (0),[CGST] [money] NOT NULL CONSTRAINT [DF_spares_purchase_master_CGST]  DEFAULT (0)," & _
"[SGST] [money] NOT NULL CONSTRAINT [DF_spares_purchase_master_SGST]  DEFAULT (0)," & _
vbTab & "[cu_gst] [varchar](50) NULL," & _
vbTab & "[cu_state] [varchar](50) NULL," & _
vbTab & "[cu_st_code] [varchar](50) NULL," & _
vbTab & "[adv] [varchar](50) NULL" & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function

    ''' <summary>
    ''' Creates spares_sales_details. It mirrors the purchase details table, with SALEDATE instead
    ''' of PDATE and an extra cess column. Sale rows still use the column names purchaseno and
    ''' purchaseprice, so queries must refer to those names.
    ''' </summary>
    Public Function Createspares_sales_details() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' cess is nullable with no default, unlike the GST columns. An expression such as CGSTamt
        ' + SGSTamt + cess yields NULL for any row where cess was never set.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[spares_sales_details ](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[purchaseno] [bigint] NULL," & _
 "[itemslno] [int] NULL," & _
 "[itemcode] [varchar](500)  NULL," & _
 "[itemname] [varchar](500)  NULL," & _
 "[quantity] [int] NULL," & _
 "[purchaseprice] [money] NULL," & _
 "[taxamt] [money] NULL," & _
 "[tax] [float] NULL," & _
 "[status] [bit] NULL CONSTRAINT [DF_spares_sales_details _status]  DEFAULT (0)," & _
 "[sprice] [money] NULL," & _
 "[stax] [float] NULL," & _
 "[batchcode] [varchar](250)  NULL," & _
 "[SALEDATE] [datetime] NULL," & _
"[CATEGORY] [varchar](500) NULL,[SUBCATEGORY] [varchar](500) NULL," & _
"[CGSTper] [float] NOT NULL CONSTRAINT [DF_spares_sales_details _CGSTper] DEFAULT (0),[SGSTper] [float] NOT NULL CONSTRAINT [DF_spares_sales_details _SGSTper] DEFAULT (0),[CGSTamt] [money] NOT NULL CONSTRAINT [DF_spares_sales_details _CGSTamt]  DEFAULT (0),[SGSTamt] [money] NOT NULL CONSTRAINT [DF_spares_sales_details _SGSTamt]  DEFAULT (0)" & _
 ",[cess] [money] NULL) ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function

    ''' <summary>
    ''' Creates spares_sales_master. Compared with the purchase master, it adds type, TCS, TDS and
    ''' cess, widens place to 1500, narrows modeofpayment and checqueno to 50, and has adv_settings
    ''' instead of adv. Here chequestatus has no default, so an omitted value reads NULL rather than
    ''' 0.
    ''' </summary>
    Public Function Createspares_sales_master() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' PURCHASENO is again NOT NULL with no default, so a sale INSERT without it fails even
        ' though slno numbers the row automatically.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[spares_sales_master](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[PURCHASENO] [bigint] NOT NULL," & _
 "[BILLNO] [varchar](500)  NULL," & _
 "[type] [varchar](50)  NULL," & _
 "[DISTRIBUTER] [varchar](500)  NULL," & _
 "[place] [varchar](1500)  NULL," & _
 "[SALESMAN] [varchar](500)  NULL," & _
 "[ACTUALPRICE] [money] NULL," & _
 "[tamt] [money] NULL," & _
 "[nettaxamt] [money] NULL," & _
 "[gtotal] [money] NULL," & _
 "[PAIDAMOUNT] [money] NULL," & _
 "[BALAMOUNT] [money] NULL," & _
 "[REMARKS] [varchar](1000)  NULL," & _
 "[discount] [money] NULL," & _
 "[PDATE] [datetime] NULL," & _
 "[modeofpayment] [varchar](50)  NULL," & _
 "[checqueno] [varchar](50)  NULL," & _
 "[camt] [money] NULL," & _
 "[chdate] [datetime] NULL," & _
 "[bank] [varchar](500)  NULL," & _
 "[branch] [varchar](500)  NULL," & _
 "[accno] [varchar](500)  NULL," & _
 "[comp] [varchar](500)  NULL," & _
 "[chequestatus] [bit] NULL," & _
 "[oldbalance] [money] NULL," & _
 "[STATUS] [bit] NULL CONSTRAINT [DF_spares_sales_master_STATUS]  DEFAULT (0)," & _
 "[checkstate] [bit] NULL CONSTRAINT [DF_spares_sales_master_checkstate]  DEFAULT (0)," & _
 "[TIN] [varchar](500) NULL, [Freight] [FLoat] NULL CONSTRAINT [DF_spares_sales_master_Freight]  DEFAULT (0),[CGST] [money] NOT NULL CONSTRAINT [DF_spares_sales_master_CGST]  DEFAULT (0)," & _
 "[SGST] [money] NOT NULL CONSTRAINT [DF_spares_sales_master_SGST]  DEFAULT (0)," & _
 vbTab & "[cu_gst] [varchar](50) NULL," & _
 vbTab & "[cu_state] [varchar](50) NULL," & _
 vbTab & "[cu_st_code] [varchar](50) NULL," & _
 "[adv_settings] [varchar](500)  NULL," & _
 "[TCS] [money] NULL," & _
 "[TDS] [money] NULL" & _
 ",[cess] [money] NULL) ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function

    ''' <summary>
    ''' Creates SPARES_STOCK. quantity is int, so an update that pushes it beyond 2,147,483,647
    ''' overflows. No CHECK constraint stops it from going negative. Neither itemcode nor batchcode
    ''' is unique, so one item can have several stock rows.
    ''' </summary>
    Public Function CreateSPARES_STOCK() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' Here tax, stax, cgst and sgst are float rates. The details tables store their GST
        ' amounts as money, so results that combine the two tables are computed in float.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[SPARES_STOCK](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[itemname] [varchar](500)  NULL," & _
 "[itemcode] [varchar](500)  NULL," & _
 "[quantity] [int] NULL," & _
 "[code] [varchar](50)  NULL," & _
 "[status] [bit] NULL CONSTRAINT [DF_SPARES_STOCK_status]  DEFAULT (0)," & _
 "[batchcode] [varchar](50)  NULL," & _
 "[pprice] [money] NULL," & _
 "[sprice] [money] NULL," & _
 "[stax] [float] NULL," & _
 "[CATEGORY] [varchar](500) NULL," & _
 "[SUBCATEGORY] [varchar](500) NULL," & _
 "[tax] [float] NULL," & _
 "[cgst] [float] NULL," & _
 "[sgst] [float] NULL," & _
 "[state] [varchar](500) NULL " & _
") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates sparesmaster. Here tax is money, not float as in the stock and details tables, and
    ''' itemcode carries no unique constraint.
    ''' </summary>
    Public Function Createsparesmaster() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' The default constraint is named DF_MASTER_SPARES_PURCHASE_ENTRY_status rather than after
        ' this table. Because constraint names are unique within the schema, no other table can
        ' create a constraint with that name.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[sparesmaster](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[itemcode] [varchar](500)  NULL," & _
 "[itemname] [varchar](500)  NULL," & _
 "[purchaseprice] [money] NULL," & _
 "[salesprice] [money] NULL," & _
 "[tax] [money] NULL," & _
"[CATEGORY] [varchar](500) NULL,[SUBCATEGORY] [varchar](500) NULL," & _
 "[status] [bit] NULL CONSTRAINT [DF_MASTER_SPARES_PURCHASE_ENTRY_status]  DEFAULT (0)," & _
 "[hsn] [varchar](100)  NULL" & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates stamping_details. It has five bit flags, stampstatus, soldstatus, status,
    ''' reqeststatus and removestatus, and each reads 0 when an INSERT leaves it out. StampingCharge
    ''' is varchar text, not a number.
    ''' </summary>
    Public Function Createstamping_details() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' The last two pieces append CUSTID, machine_id and engineer, followed by new_lmo,
        ' new_panchayath and new_lmoregion. Each new_ column has the same 500-character limit as
        ' its counterpart lmo, panchayath or lmoregion.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[stamping_details](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[code] [varchar](50)  NULL," & _
 "[company] [varchar](500)  NULL," & _
 "[model] [varchar](500)  NULL," & _
 "[meslno] [varchar](500)  NULL," & _
 "[CAPACITY] [varchar](500)  NULL," & _
 "[stampdate] [datetime] NULL," & _
 "[panchayath] [varchar](500)  NULL," & _
 "[lmo] [varchar](500)  NULL," & _
 "[lmoregion] [varchar](500)  NULL," & _
 "[certno] [varchar](500)  NULL," & _
 "[todate] [datetime] NULL," & _
 "[stampstatus] [bit] NULL CONSTRAINT [DF_stamping_details_stampstatus]  DEFAULT(0)," & _
 "[soldstatus] [bit] NULL CONSTRAINT [DF_stamping_details_soldstatus]  DEFAULT (0)," & _
 "[name] [varchar](500)  NULL," & _
 "[place] [varchar](500)  NULL," & _
 "[phone] [varchar](500)  NULL," & _
 "[stampquarter] [varchar](50)  NULL," & _
 "[ml] [varchar](50)  NULL," & _
 "[status] [bit] NULL CONSTRAINT [DF_stamping_details_status]  DEFAULT (0)," & _
 "[custtype] [varchar](50)  NULL," & _
 "[StampingCharge] [varchar](150)  NULL," & _
 "[reqeststatus] [bit] NULL CONSTRAINT [DF_stamping_details_reqeststatus]  DEFAULT (0)," & _
"[removestatus] [bit] NULL CONSTRAINT [DF_stamping_details_removestatus]  DEFAULT (0),[CUSTID][VARCHAR](50) NULL ,[machine_id] [varchar](50) null,[engineer] [varchar](100) null" & _
 ",[new_lmo] [varchar](500) NULL,[new_panchayath] [varchar](500) NULL,[new_lmoregion] [varchar](500) NULL) ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates stampingrequest. The identity column slno is declared after status rather than
    ''' first, so it appears in that position in SELECT * results. An INSERT without a column list
    ''' must still leave slno out and give the remaining values in declared order.
    ''' </summary>
    Public Function Createstampingrequest() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' qty is bigint, and fees, collectionamt, conveyance and totalamt are money. totalamt is
        ' stored as supplied, not calculated from fees and conveyance.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[stampingrequest](" & _
 "[companyname] [varchar](1250)  NULL," & _
 "[address] [varchar](1000)  NULL," & _
 "[tin] [varchar](250)  NULL," & _
 "[cst] [varchar](250)  NULL," & _
 "[reqdate] [datetime] NULL," & _
 "[wmmlno] [varchar](250)  NULL," & _
 "[wmdlno] [varchar](250)  NULL," & _
 "[wmrlno] [varchar](250)  NULL," & _
 "[atsite] [varchar](250)  NULL," & _
 "[make] [varchar](500)  NULL," & _
 "[model] [varchar](500)  NULL," & _
 "[meslno] [varchar](250)  NULL," & _
 "[minvalue] [varchar](50)  NULL," & _
 "[maxvalue] [varchar](100)  NULL," & _
 "[sensitivity] [varchar](100)  NULL," & _
 "[class] [varchar](250)  NULL," & _
 "[qty] [bigint] NULL," & _
 "[fees] [money] NULL," & _
 "[collectionamt] [money] NULL," & _
 "[panchayath] [varchar](500)  NULL," & _
 "[lmo] [varchar](250)  NULL," & _
 "[circle] [varchar](250)  NULL," & _
 "[pno] [varchar](150)  NULL," & _
 "[reqid] [varchar](150)  NULL," & _
 "[conveyance] [money] NULL," & _
 "[totalamt] [money] NULL," & _
 "[status] [bit] NULL CONSTRAINT [DF_stampingrequest_status]  DEFAULT (0)," & _
 "[slno] [bigint] IDENTITY(1,1) NOT NULL," & _
 "[stampstatus] [bit] NULL CONSTRAINT [DF_stampingrequest_stampstatus]  DEFAULT (0)," & _
 "[CustID] [varchar](50) NULL CONSTRAINT [DF_stampingrequest_CustID]  DEFAULT (''),[RANGE] [varchar](50) NULL CONSTRAINT [DF_stampingrequest_RANGE]  DEFAULT (''),[machine_id] [varchar](50) null " & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates stampingRequestBillmaster, whose columns largely repeat stampingrequest but with
    ''' different limits. tin shrinks from 250 to 50 characters, while wmmlno, meslno and class grow
    ''' from 250 to 500. Copying a 100-character tin from stampingrequest into this table therefore
    ''' fails.
    ''' </summary>
    Public Function CreatestampingRequestBillmaster() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' slno is a nullable bigint with no identity, so the caller supplies it. photo holds at
        ' most 250 characters of text, not image data.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[stampingRequestBillmaster](" & _
 "[slno] [bigint] NULL," & _
 "[companyname] [varchar](500)  NULL," & _
 "[address] [varchar](1000)  NULL," & _
 "[tin] [varchar](50)  NULL," & _
 "[pno] [varchar](150)  NULL," & _
 "[cst] [varchar](250)  NULL," & _
 "[reqdate] [datetime] NULL," & _
 "[wmmlno] [varchar](500)  NULL," & _
 "[wmdlno] [varchar](500)  NULL," & _
 "[wmrlno] [varchar](500)  NULL," & _
 "[atsite] [varchar](500)  NULL," & _
 "[make] [varchar](500)  NULL," & _
 "[model] [varchar](500)  NULL," & _
 "[meslno] [varchar](500)  NULL," & _
 "[minvalue] [varchar](500)  NULL," & _
 "[maxvalue] [varchar](500)  NULL," & _
 "[sensitivity] [varchar](500)  NULL," & _
 "[class] [varchar](500)  NULL," & _
 "[qty] [bigint] NULL," & _
 "[fees] [money] NULL," & _
 "[panchayath] [varchar](500)  NULL," & _
 "[lmo] [varchar](500)  NULL," & _
 "[circle] [varchar](500)  NULL," & _
 "[phone] [varchar](250)  NULL," & _
 "[email] [varchar](250)  NULL," & _
 "[totalamt] [money] NULL," & _
 "[conveyance] [money] NULL," & _
 "[photo] [varchar](250)  NULL,[IDNO] [varchar](50) null" & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Creates stampingrequestMaster. StampForm is varchar(5) with a default of 'R', and reqid is
    ''' not unique. nooftmachine is stored as text, so counting or summing it in SQL needs a CAST.
    ''' </summary>
    Public Function CreatestampingrequestMaster() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[stampingrequestMaster](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT NULL," & _
 "[reqid] [varchar](150)  NULL," & _
 "[reqdate] [datetime] NULL," & _
 "[panchayath] [varchar](450)  NULL," & _
 "[lmo] [varchar](550)  NULL," & _
 "[circle] [varchar](350)  NULL," & _
 "[nooftmachine] [varchar](150)  NULL," & _
 "[status] [bit] NULL CONSTRAINT [DF_stampingrequestMaster_status]  DEFAULT (0)," & _
 "[conveyance] [money] NULL," & _
 "[totalamt] [money] NULL," & _
 "[totalcollection] [money] NULL," & _
 "[atsite] [varchar](150)  NULL,[StampForm][Varchar](5) NULL CONSTRAINT [DF_stampingrequestMaster_StampForm]  DEFAULT ('R')" & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function

    ''' <summary>
    ''' Creates sundry_details. bal and creditLimit are nullable money columns with no default. For
    ''' a row inserted without them, a test such as bal &gt; creditLimit is unknown, and a WHERE
    ''' clause drops that row.
    ''' </summary>
    Public Function Createsundrydetails() As Integer
        Dim cmd1 As SqlClient.SqlCommand
        Dim i As Integer = 0
        ' id and CUSTID are separate columns with no uniqueness constraint, so the same party can
        ' appear in more than one row. Only status falls back to 0 when omitted.
        cmd1 = New SqlClient.SqlCommand("CREATE TABLE [dbo].[sundry_details](" & _
 "[slno] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
 "[id] [varchar](500)  NULL," & _
 "[name] [varchar](500)  NULL," & _
 "[bal] [money] NULL," & _
 "[type] [varchar](500)  NULL," & _
 "[status] [bit] NULL CONSTRAINT [DF_sundry_details_status]  DEFAULT (0)," & _
 "[creditLimit] [money] NULL,[CUSTID] [Varchar](50) NULL" & _
 ") ON [PRIMARY]", con1, tabletrans)
        i = cmd1.ExecuteNonQuery()
        Return i
    End Function

End Class
