Imports System.Data.SqlClient

Partial Public Class companyregistrationmaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the company database, records the demo registration online, stores the database
    ''' path, then builds every table and its seed rows on con1. Each step advances the progress bar
    ''' by one, and the work is committed only at the end.
    ''' </summary>
    Sub createdb()
        Dim insertresult As Integer
        Dim i As Integer = 0
        Dim dbname As String

        Dim dbpath As String
        dbpath = txtdbpath.Text + "\"
        dbname = txtcompany.Text
        Dim path As String
        path = dbpath + dbname

        ' The connection string is built now, from the current folder and company text, so con1
        ' keeps the path after txtdbpath is cleared at the end. It is not opened until the
        ' database file exists.
        con1 = New SqlClient.SqlConnection(con1str)

        ' Connects to the local SQLEXPRESS user instance without naming a database, so CREATE
        ' DATABASE runs against the server's default context. con1 is only opened later,
        ' against the new file.
        Dim SLQserver As New SqlConnection("Data Source=.\SQLEXPRESS;Integrated Security=True;Connect Timeout=30;User Instance=True")
        Try

            SLQserver.Open()
            ' The trimmed, upper-cased name is used both as the database name and as the base name
            ' of its files.
            Dim cmpname As String = txtcompany.Text.Trim.ToUpper
            ' Single quotes are doubled because the name is placed inside N'...' literals. Without
            ' this, a name such as O'NEIL would end the literal early.
            Dim cmpliteral As String = cmpname.Replace("'", "''")
            ' The folder is placed inside the same N'...' literals, so its quotes are doubled for
            ' the same reason.
            Dim pathliteral As String = dbpath.Replace("'", "''")
            Dim SSQLCMD As String
            ' The ] in the bracketed database name is doubled, so a name containing ] stays one
            ' identifier. The data and log files go in the chosen folder, named after the company.
            ' For example, folder D:\Data and company "acme" give D:\Data\ACME.mdf and
            ' D:\Data\ACME_log.ldf.
            SSQLCMD = "CREATE DATABASE ['" & cmpname.Replace("]", "]]") & "'] ON  PRIMARY " + _
            "( NAME = N'" & cmpliteral & "', FILENAME = N'" & pathliteral & cmpliteral & ".mdf' , SIZE = 5048KB , MAXSIZE = UNLIMITED, FILEGROWTH = 10% ) LOG ON ( NAME = N'" & cmpliteral & "_log', FILENAME = N'" & pathliteral & cmpliteral & "_log.ldf' , SIZE = 5024KB , MAXSIZE = 2048GB , FILEGROWTH = 10%)"

            Dim Myconente As New SqlCommand(SSQLCMD, SLQserver)
            ' ExecuteNonQuery returns -1 for DDL such as CREATE DATABASE. The check i = -1 below
            ' relies on that to mean "database created".
            i = Myconente.ExecuteNonQuery

            SLQserver.Close()
            SLQserver.Dispose()
        Catch ex As SqlException
            ' Any SqlException from opening the server or creating the database ends the method
            ' here. This happens before the online record, the dbpath row or any table is written.
            ' The company box is cleared so a new name can be typed.
            SLQserver.Dispose()
            If ex.Number = 1801 Then
                MsgBox("Already exist this company !!! Please enter another one", MsgBoxStyle.Information)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End If
            txtcompany.Clear()
            txtcompany.Focus()
            Return
        End Try

        If i = -1 Then
            Try
            ' cononline may already be open from earlier use, so it is opened only when closed.
            If cononline.State = ConnectionState.Closed Then
                cononline.Open()
            End If
            onlinetrans = cononline.BeginTransaction

            Dim Uid As String = gen_Uid()
            ' Registers the company as DEMO with a limit of 100 and an end date 30 days after
            ' today. For example, registering on the 1st of a 31-day month gives an end date of
            ' the 31st.
            Dim j As Integer = onlinedb(gen_Uid, txtcompany.Text.Trim.ToUpper, txtaddress.Text.Trim, txtphone.Text.Trim, txtemail.Text.Trim, "nil", getMacAddress(), "DEMO", 100, Date.Today.AddDays(30), "WEIGHSCALE", cboDistributer.Text.Trim, cboExicutive.Text.Trim, "WEIGHSCALE", Date.Today)
            If j > 0 Then
                MsgBox("Online Registration Completed")
            End If

            ' cn must be closed at this point. Opening an already open SqlConnection throws.
            cn.Open()


            trans = cn.BeginTransaction


            ' Stores the folder as typed, without the trailing backslash, next to the upper-cased
            ' company name, the MAC address and the same Uid used above.
            Dim myCommandb = New SqlClient.SqlCommand("Insert into dbpath(dbpath,company,macid,uid) values(@dbpath,@company,@macid,@uid)", cn, trans)

            myCommandb.Parameters.Add("@dbpath", SqlDbType.VarChar, 1500).Value = txtdbpath.Text
            myCommandb.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = txtcompany.Text.Trim.ToUpper
            myCommandb.Parameters.Add("@macid", SqlDbType.VarChar, 500).Value = getMacAddress()
            myCommandb.Parameters.Add("@uid", SqlDbType.VarChar, 500).Value = Uid
            Dim pathrows As Integer = myCommandb.ExecuteNonQuery


            ' pb is expected to start at 0. Every step increments it once and then checks for its
            ' own step number, so the status text only changes while the count matches. The last
            ' step reaches 93, so pb.Maximum must be at least 93. Increment stops at Maximum,
            ' which would break the equality checks.
            pb.Increment(1)
            If pb.Value = 1 Then
                lblStatus.Text = "Company Created..."

                ' All table creation runs on con1 inside tabletrans. Each Create method must pass
                ' tabletrans to its SqlCommand, because a command on a connection with a pending
                ' local transaction throws if it is not enlisted.
                con1.Open()
                tabletrans = con1.BeginTransaction

                pb.Increment(1)
                ' Each CREATE TABLE step reports success as -1, the DDL return value of
                ' ExecuteNonQuery.
                If CreateTable() = -1 Then
                    If pb.Value = 2 Then lblStatus.Text = "Table companymaster Created..."
                End If


                ' This increment has no step of its own, but it moves the count to 3, so
                ' All_Bill_Master checks for 4. Removing it shifts every later step number.
                pb.Increment(1)


                '''***************   All_Bill_Master *****************

                pb.Increment(1)
                If CreateAllbillmaster() = -1 Then
                    If pb.Value = 4 Then lblStatus.Text = "Table All_Bill_Master Created..."

                End If

                pb.Increment(1)
                If CreateAllbillmaster1() = -1 Then
                    If pb.Value = 5 Then lblStatus.Text = "Table All_Bill_Master1 Created..."

                End If

                pb.Increment(1)
                If CreateAmcdetails() = -1 Then
                    If pb.Value = 6 Then lblStatus.Text = "Table Amcdetails Created..."

                End If

                pb.Increment(1)
                If CreateAmcvisitingEntry() = -1 Then
                    If pb.Value = 7 Then lblStatus.Text = "Table AmcvisitingEntry Created..."

                End If

                pb.Increment(1)
                If Createbalancepayment() = -1 Then
                    If pb.Value = 8 Then lblStatus.Text = "Table balancepayment Created..."

                End If

                pb.Increment(1)
                If Createbalance_printing() = -1 Then
                    If pb.Value = 9 Then lblStatus.Text = "Table balance_printing Created..."

                End If

                pb.Increment(1)
                If Createbankdetails() = -1 Then
                    If pb.Value = 10 Then lblStatus.Text = "Table bankdetails Created..."

                End If


                pb.Increment(1)
                If Createcash() = -1 Then
                    If pb.Value = 11 Then lblStatus.Text = "Table cash Created..."

                End If

                pb.Increment(1)
                If Createcashstatus() = -1 Then
                    If pb.Value = 12 Then lblStatus.Text = "Table cashstatus Created..."

                End If

                pb.Increment(1)
                If Createcashtransactionhistory() = -1 Then
                    If pb.Value = 13 Then lblStatus.Text = "Table cashtransactionhistory Created..."

                End If


                pb.Increment(1)
                If CreateCompany_Master() = -1 Then
                    If pb.Value = 14 Then lblStatus.Text = "Table Company_master Created..."

                End If


                pb.Increment(1)
                If Createcomplaintrecords() = -1 Then
                    If pb.Value = 15 Then lblStatus.Text = "Table complaintrecords Created..."

                End If


                pb.Increment(1)
                If Createcustomerrecords() = -1 Then
                    If pb.Value = 16 Then lblStatus.Text = "Table customerrecords Created..."

                End If

                pb.Increment(1)
                If CreateDcAccounts() = -1 Then
                    If pb.Value = 17 Then lblStatus.Text = "Table DcAccounts Created..."

                End If

                pb.Increment(1)
                If CreateDcqueue() = -1 Then
                    If pb.Value = 18 Then lblStatus.Text = "Table Dcqueue Created..."

                End If

                pb.Increment(1)
                If CreateDcqueueMaster() = -1 Then
                    If pb.Value = 19 Then lblStatus.Text = "Table DcqueueMaster Created..."

                End If

                pb.Increment(1)
                If Createdealerreg_print() = -1 Then
                    If pb.Value = 20 Then lblStatus.Text = "Table dealerreg_print Created..."

                End If

                pb.Increment(1)
                If Createdealerreg_print1() = -1 Then
                    If pb.Value = 21 Then lblStatus.Text = "Table dealerreg_print1 Created..."

                End If

                pb.Increment(1)
                If Createdemotable() = -1 Then
                    If pb.Value = 22 Then lblStatus.Text = "Table demotable Created..."

                End If


                pb.Increment(1)
                If Createform8b_bilmaster() = -1 Then
                    If pb.Value = 23 Then lblStatus.Text = "Table form8b_bilmaster Created..."

                End If

                pb.Increment(1)
                If CreateLmo_details() = -1 Then
                    If pb.Value = 24 Then lblStatus.Text = "Table cash Lmo_details history Created..."

                End If


                pb.Increment(1)
                If Createlogin() = -1 Then
                    If pb.Value = 25 Then lblStatus.Text = "Table login Created..."

                End If

                pb.Increment(1)
                If Createmachinehistory() = -1 Then
                    If pb.Value = 26 Then lblStatus.Text = "Table machinehistory Created..."

                End If


                pb.Increment(1)
                If Createmachine_sale_details() = -1 Then
                    If pb.Value = 27 Then lblStatus.Text = "Table machine_sale_details Created..."

                End If


                pb.Increment(1)
                If Createmachine_sale_master() = -1 Then
                    If pb.Value = 28 Then lblStatus.Text = "Table machine_sale_master Created..."

                End If

                pb.Increment(1)
                If CreatemachineStock() = -1 Then
                    If pb.Value = 29 Then lblStatus.Text = "Table machineStock Created..."

                End If

                pb.Increment(1)
                If CreateMachinedetails() = -1 Then
                    If pb.Value = 30 Then lblStatus.Text = "Table Machinedetails Created..."

                End If


                pb.Increment(1)
                If CreateMachinepurchasedetails() = -1 Then
                    If pb.Value = 31 Then lblStatus.Text = "Table Machinepurchasedetails Created..."

                End If

                pb.Increment(1)
                If Createmachinepurchasemaster() = -1 Then
                    If pb.Value = 32 Then lblStatus.Text = "Table machinepurchasemaster Created..."

                End If

                pb.Increment(1)
                If Createother_expenses() = -1 Then
                    If pb.Value = 33 Then lblStatus.Text = "Table other_expenses Created..."

                End If


                pb.Increment(1)
                If CreatePrintamc() = -1 Then
                    If pb.Value = 34 Then lblStatus.Text = "Table Printamc Created..."

                End If

                pb.Increment(1)
                If Createprintcomplaint() = -1 Then
                    If pb.Value = 35 Then lblStatus.Text = "Table printcomplaint Created..."

                End If


                pb.Increment(1)
                If Createpurchaseaccounts() = -1 Then
                    If pb.Value = 36 Then lblStatus.Text = "Table purchaseaccounts Created..."

                End If


                pb.Increment(1)
                If CreateRepair_Reg_print() = -1 Then
                    If pb.Value = 37 Then lblStatus.Text = "Table Repair_Reg_print Created..."

                End If

                pb.Increment(1)
                If Createrestampingremainder_print() = -1 Then
                    If pb.Value = 38 Then lblStatus.Text = "Table restampingremainder_print Created..."

                End If


                pb.Increment(1)
                If Createsalesaccounts() = -1 Then
                    If pb.Value = 39 Then lblStatus.Text = "Table salesaccounts Created..."

                End If

                pb.Increment(1)
                If CreateSERVICE_DETAILS() = -1 Then
                    If pb.Value = 40 Then lblStatus.Text = "Table SERVICE_DETAILS Created..."

                End If

                pb.Increment(1)
                If CreateSERVICE_ENGINEER_DETAILS() = -1 Then
                    If pb.Value = 41 Then lblStatus.Text = "Table SERVICE_ENGINEER_DETAILS Created..."

                End If


                pb.Increment(1)
                If Createserviceprint() = -1 Then
                    If pb.Value = 42 Then lblStatus.Text = "Table serviceprint Created..."

                End If

                pb.Increment(1)
                If CreateSparespurchasedetails() = -1 Then
                    If pb.Value = 43 Then lblStatus.Text = "Table Sparespurchasedetails Created..."

                End If

                pb.Increment(1)
                If Createspares_purchase_master() = -1 Then
                    If pb.Value = 44 Then lblStatus.Text = "Table spares_purchase_master Created..."

                End If

                pb.Increment(1)
                If Createspares_sales_details() = -1 Then
                    If pb.Value = 45 Then lblStatus.Text = "Table spares_sales_details Created..."

                End If

                pb.Increment(1)
                If Createspares_sales_master() = -1 Then
                    If pb.Value = 46 Then lblStatus.Text = "Table spares_sales_master Created..."

                End If

                pb.Increment(1)
                If CreateSPARES_STOCK() = -1 Then
                    If pb.Value = 47 Then lblStatus.Text = "Table SPARES_STOCK Created..."

                End If

                pb.Increment(1)
                If Createsparesmaster() = -1 Then
                    If pb.Value = 48 Then lblStatus.Text = "Table sparesmaster Created..."

                End If

                pb.Increment(1)
                If Createstamping_details() = -1 Then
                    If pb.Value = 49 Then lblStatus.Text = "Table stamping_details Created..."

                End If

                pb.Increment(1)
                If Createstampingrequest() = -1 Then
                    If pb.Value = 50 Then lblStatus.Text = "Table stampingrequest Created..."

                End If

                pb.Increment(1)
                If CreatestampingRequestBillmaster() = -1 Then
                    If pb.Value = 51 Then lblStatus.Text = "Table stampingRequestBillmaster Created..."

                End If

                pb.Increment(1)
                If CreatestampingrequestMaster() = -1 Then
                    If pb.Value = 52 Then lblStatus.Text = "Table stampingrequestMaster Created..."

                End If

                pb.Increment(1)
                If Createsundrydetails() = -1 Then
                    If pb.Value = 53 Then lblStatus.Text = "Table sundrydetails Created..."

                End If

                pb.Increment(1)
                If CreateActivation() = -1 Then
                    If pb.Value = 54 Then lblStatus.Text = "Table Activation Created..."

                End If


                pb.Increment(1)
                If CreateDemoLimit() = -1 Then
                    If pb.Value = 55 Then lblStatus.Text = "Table DemoLimit Created..."

                End If

                pb.Increment(1)
                If Createbalance() = -1 Then
                    If pb.Value = 56 Then lblStatus.Text = "Table balance Created..."

                End If

                pb.Increment(1)
                If Createbankcreation() = -1 Then
                    If pb.Value = 57 Then lblStatus.Text = "Table bankcreation Created..."

                End If

                pb.Increment(1)
                If CreateTranscationHistory() = -1 Then
                    If pb.Value = 58 Then lblStatus.Text = "Table transaction history Created..."

                End If

                pb.Increment(1)
                Dim ibcnk1 As Integer = Createbankdetailsnew()

                If ibcnk1 > 0 Then
                    If pb.Value = 59 Then lblStatus.Text = "bankdetailsnew created successfully..."
                End If


                pb.Increment(1)
                If Createfinancialyearsettings() = -1 Then
                    If pb.Value = 60 Then lblStatus.Text = "Table financialyearsettings Created..."

                End If

                pb.Increment(1)
                If Createpayment() = -1 Then
                    If pb.Value = 61 Then lblStatus.Text = "Table Payment Created..."

                End If

                pb.Increment(1)
                If Createwithdraw() = -1 Then
                    If pb.Value = 62 Then lblStatus.Text = "Table withdraw Created..."

                End If

                pb.Increment(1)
                If CreateDeposit_bank() = -1 Then
                    If pb.Value = 63 Then lblStatus.Text = "Table deposit bank Created..."

                End If

                pb.Increment(1)
                If CreateStocktransferdetails() = -1 Then
                    If pb.Value = 64 Then lblStatus.Text = "Table Stocktransferdetails Created..."

                End If

                pb.Increment(1)
                If CreateManufacturingproductmaster() = -1 Then
                    If pb.Value = 65 Then lblStatus.Text = "Table Manufacturingproductmaster Created..."

                End If

                pb.Increment(1)
                If CreateRowmaterialDetails() = -1 Then
                    If pb.Value = 66 Then lblStatus.Text = "Table RowmaterialDetails Created..."

                End If


                pb.Increment(1)
                If CreateStockTransferMaster() = -1 Then
                    If pb.Value = 67 Then lblStatus.Text = "Table stocktransfermaster Created..."

                End If

                pb.Increment(1)
                If CreateManufacturingMaster() = -1 Then
                    If pb.Value = 68 Then lblStatus.Text = "Table ManufacturingMaster Created..."

                End If

                pb.Increment(1)
                If CreateManufacturingDetails() = -1 Then
                    If pb.Value = 69 Then lblStatus.Text = "Table Machinedetails Created..."

                End If

                pb.Increment(1)
                If CreateManufactured_Stock() = -1 Then
                    If pb.Value = 70 Then lblStatus.Text = "Table Manufactured_Stock Created..."

                End If

                pb.Increment(1)
                If CreateStocktransfer_Master() = -1 Then
                    If pb.Value = 71 Then lblStatus.Text = "Table Stocktransfer_Master Created..."

                End If

                pb.Increment(1)
                If CreateStocktransfer_Details() = -1 Then
                    If pb.Value = 72 Then lblStatus.Text = "Table Stocktransfer_Details Created..."

                End If

                pb.Increment(1)
                If CreateServicemaster() = -1 Then
                    If pb.Value = 73 Then lblStatus.Text = "Table Servicemaster Created..."

                End If

                pb.Increment(1)
                If CreateServicesparedetails() = -1 Then
                    If pb.Value = 74 Then lblStatus.Text = "Table Servicesparedetails Created..."

                End If

                pb.Increment(1)
                ' Inserts report the number of rows affected, so success here is a positive count
                ' rather than -1.
                Dim i1 As Integer = insertLogin()

                If i1 > 0 Then
                    If pb.Value = 75 Then lblStatus.Text = "Login created successfully..."
                End If


                pb.Increment(1)
                Dim i2 As Integer = insertDemotable()

                If i2 > 0 Then
                    If pb.Value = 76 Then lblStatus.Text = "DemoTable created successfully..."
                End If

                pb.Increment(1)
                Dim i3 As Integer = insertdemolimit()

                If i3 > 0 Then
                    If pb.Value = 77 Then lblStatus.Text = "DemoLimit created successfully..."
                End If


                pb.Increment(1)
                Dim i4 As Integer = Createstaff_userdetails()

                If i4 > 0 Then
                    If pb.Value = 78 Then lblStatus.Text = "Create staff created successfully..."
                End If


                pb.Increment(1)
                Dim ucs1 As Integer = Create_UserTable()

                ' Accepts any nonzero result, so both -1 from DDL and a positive row count count
                ' as success.
                If ucs1 <> 0 Then
                    If pb.Value = 79 Then lblStatus.Text = "Create Users created successfully..."
                End If


                pb.Increment(1)
                Dim ucs2 As Integer = Create_UserMenusTable()

                If ucs2 <> 0 Then
                    If pb.Value = 80 Then lblStatus.Text = "Create User_Menus created successfully..."
                End If

                pb.Increment(1)
                Dim ucs3 As Integer = Create_UserRoleTable()

                If ucs3 <> 0 Then
                    If pb.Value = 81 Then lblStatus.Text = "Create UserRole created successfully..."
                End If

                pb.Increment(1)
                Dim ucs4 As Integer = Create_Eng_Stock()

                If ucs4 <> 0 Then
                    If pb.Value = 82 Then lblStatus.Text = "Create Eng_Stock created successfully..."
                End If

                pb.Increment(1)
                Dim isu As Integer = Insert_User()

                If isu > 0 Then
                    If pb.Value = 83 Then lblStatus.Text = "Insert User successfully..."
                End If

                pb.Increment(1)
                Dim im As Integer = RefreshMenuItems_Machine()

                If im > 0 Then
                    If Val(pb.Value) = 84 Then lblStatus.Text = "Insert Machine Menus successfully..."
                End If

                pb.Increment(1)
                Dim isp As Integer = RefreshMenuItems_Spares()

                If isp > 0 Then
                    If pb.Value = 85 Then lblStatus.Text = "Insert Spare Menus successfully..."
                End If

                pb.Increment(1)
                Dim iupm As Integer = Update_Admin_Menus_By_Package()

                If iupm > 0 Then
                    If pb.Value = 86 Then lblStatus.Text = "Update User Menus successfully..."
                End If


                pb.Increment(1)
                Dim im1 As Integer = CreateStockTransferMaster2Engg()
                If im1 <> 0 Then
                    If pb.Value = 87 Then lblStatus.Text = "Create StockTransferMaster2Engg successfully..."
                End If


                pb.Increment(1)
                Dim im2 As Integer = CreateStockTransferDetails2Engg()
                If im2 <> 0 Then
                    If pb.Value = 88 Then lblStatus.Text = "Create StockTransferDetails2Engg successfully..."
                End If

                pb.Increment(1)
                Dim im3 As Integer = CreateTemp_Tbl()
                If im3 <> 0 Then
                    If pb.Value = 89 Then lblStatus.Text = "Create CreateTemp_Tbl successfully..."
                End If

                pb.Increment(1)
                Dim im4 As Integer = CreatePrintService()
                If im4 <> 0 Then
                    If pb.Value = 90 Then lblStatus.Text = "Create PrintService successfully..."
                End If

                pb.Increment(1)
                Dim im5 As Integer = Create_MachineID()
                If im5 <> 0 Then
                    If pb.Value = 91 Then lblStatus.Text = "Create MachineID successfully..."
                End If

                pb.Increment(1)
                Dim im6 As Integer = Insert_MachineID()
                If im6 > 0 Then
                    If pb.Value = 92 Then lblStatus.Text = "iNSERT MachineID successfully..."
                End If

                If Create_StateMaster() = -1 Then
                    If pb.Value = 92 Then lblStatus.Text = "StateMaster Created successfully"
                End If

                ' Tables that the screens read and no step above creates; they add no progress-bar step.
                Createsalesmaster()
                Createsalesdetails()
                Createpurchasedetails()
                Createstockreport()
                Createcreditnote_header()
                Createcreditnote_details()
                Createterms_and_conditions()

                ' This is the 93rd increment. The commit block below runs only when pb.Value is
                ' exactly 93, so adding or removing any increment above changes whether the data
                ' is committed.
                pb.Increment(1)

                insertresult = insert()
                ' The company row must insert at least one row before anything is committed.
                ' btnnext is enabled only on this path.
                If insertresult > 0 Then
                    If pb.Value = 93 Then
                        lblStatus.Text = "Company Details inserted successfully..."
                        btnnext.Enabled = True
                        ' All three transactions are committed one after another and their
                        ' connections closed. This is the only place in the method where the
                        ' online record, the dbpath row and the tables are committed.
                        onlinetrans.Commit()
                        trans.Commit()
                        tabletrans.Commit()
                        cononline.Close()
                        cn.Close()
                        con1.Close()
                    End If
                End If

            End If

            If insertresult > 0 Then


                ' Assigning cou from pb.Value keeps the loop counter in step with the bar.
                ' Increment stops at Maximum, so the loop ends once cou passes it, leaving the bar
                ' full.
                For cou As Integer = pb.Value To pb.Maximum
                    pb.Increment(1)
                    cou = pb.Value
                Next
            Else
                RollbackAll()
            End If

            ' Clearing the folder box does not affect con1, whose connection string was fixed at
            ' the start.
            txtdbpath.Clear()
            txtdbpath.Clear()
            Catch ex As Exception
                RollbackAll()
                Throw
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Must give the same .mdf path that CREATE DATABASE wrote, or con1 cannot attach the new
    ''' database. For example, folder D:\Data and company ACME give
    ''' AttachDbFilename=D:\Data\ACME.mdf.
    ''' </summary>
    Function con1str() As String
        Dim dbpath As String
        dbpath = txtdbpath.Text + "\"
        con1str = "Data Source=.\SQLEXPRESS;Integrated Security=True;Connect Timeout=30;User Instance=True;AttachDbFilename=" & dbpath & txtcompany.Text.Trim.ToUpper + ".mdf"
    End Function

    ''' <summary>
    ''' Creates COMPANYMASTER in the new database on con1 inside tabletrans and returns -1 on
    ''' success. Errors are not caught here, so they surface in createdb.
    ''' </summary>
    Function CreateTable() As Integer
        CreateTable = 0
        MsgBox(con1.ConnectionString)
        ' Default constraint names are unique per database, so no other table created in this
        ' database may reuse names such as DF_ATTENDENCE_STATUS or DF_COMPANYMASTER_gst_status.
        ' The defaults set form type Form8, Itemwise discounts, Percentage purchase discounts,
        ' Direct printing, Kerala as the native place, invoice numbering starting at 0, and GST
        ' status NO.
        Dim all_CMD As New SqlClient.SqlCommand("CREATE TABLE [dbo].[COMPANYMASTER]([SLNO] [bigint] IDENTITY(1,1) NOT NULL,[Company] [varchar](200) NULL,[Databasename] [varchar](200) NULL,[Address] [varchar](550) NULL,[Phone] [varchar](150) NULL,[Mobile] [varchar](150) NULL,[Email] [varchar](250) NULL,[Tin] [varchar](250) NULL,[Cst] [varchar](250) NULL,[STATUS] [bit] NULL CONSTRAINT [DF_ATTENDENCE_STATUS]  DEFAULT ((0)),[fina_year] [varchar](500) NULL,[formtype] [varchar](500) NULL,[Print_size8] [float] NULL,[topmargin8] [float] NULL,[leftmargin8] [float] NULL,[rightmargin8] [float] NULL,[bottommargin8] [float] NULL,[Print_size8b] [float] NULL,[topmargin8b] [float] NULL,[leftmargin8b] [float] NULL,[rightmargin8b] [float] NULL,[bottommargin8b] [float] NULL,[Print_size8d] [float] NULL,[topmargin8d] [float] NULL,[leftmargin8d] [float] NULL,[rightmargin8d] [float] NULL,[bottommargin8d] [float] NULL,[Print_sizeest] [float] NULL,[topmarginest] [float] NULL,[leftmarginest] [float] NULL,[rightmarginest] [float] NULL,[bottommarginest] [float] NULL,[defaultformtype] [varchar](250) NULL CONSTRAINT [DF_COMPANYMASTER_defaultformtype]  DEFAULT ('Form8'),[distype8] [varchar](250) NULL CONSTRAINT [DF_COMPANYMASTER_distype8]  DEFAULT ('Itemwise'),[distype8b] [varchar](250) NULL CONSTRAINT [DF_COMPANYMASTER_distype8b]  DEFAULT ('Itemwise'),[distype8d] [varchar](250) NULL CONSTRAINT [DF_COMPANYMASTER_distype8d]  DEFAULT ('Itemwise'),[distype8h] [varchar](250) NULL CONSTRAINT [DF_COMPANYMASTER_distype8h]  DEFAULT ('Itemwise'),[distypepurchase] [varchar](250) NULL CONSTRAINT [DF_COMPANYMASTER_distypepurchase]  DEFAULT ('Percentage'),[printingoption] [varchar](250) NULL CONSTRAINT [DF_COMPANYMASTER_printingoption]  DEFAULT ('Direct'),[salesnativeplace] [varchar](250) NULL CONSTRAINT [DF_COMPANYMASTER_salesnativeplace]  DEFAULT ('Kerala'),[Print_sizeH] [float] NULL,[topmarginH] [float] NULL,[leftmarginH] [float] NULL,[rightmarginH] [float] NULL,[bottommarginH] [float] NULL,[setestimate] [varchar](150) NULL CONSTRAINT [DF_COMPANYMASTER_setestimate]  DEFAULT ('NO'),[purchasenativeplace] [varchar](150) NULL CONSTRAINT [DF_COMPANYMASTER_purchasenativeplace]  DEFAULT ('Kerala'),[form8invoicestart] [bigint] NULL CONSTRAINT [DF_COMPANYMASTER_form8invoicestart]  DEFAULT (0),[form8binvoicestart] [bigint] NULL CONSTRAINT [DF_COMPANYMASTER_form8binvoicestart]  DEFAULT (0),[form8dinvoicestart] [bigint] NULL CONSTRAINT [DF_COMPANYMASTER_form8dinvoicestart]  DEFAULT (0),[form8hinvoicestart] [bigint] NULL CONSTRAINT [DF_COMPANYMASTER_form8hinvoicestart]  DEFAULT (0),[print8withspace] [varchar](250) NULL,[print8bwithspace] [varchar](250) NULL,[print8dwithspace] [varchar](250) NULL,[print8hwithspace] [varchar](250) NULL,[auto_cmp_no][Bit] NULL CONSTRAINT [DF_Auto_Cmp_No]  DEFAULT (1),[Print_Without_CmpName][Bit] NULL CONSTRAINT [DF_Print_Without_CmpName]  DEFAULT (0),[Show_Incentive][Bit] NULL CONSTRAINT [DF_Show_Incentive]  DEFAULT (0),[Purch_Without_Slno][Bit] NULL CONSTRAINT [DF_Purch_Without_Slno]  DEFAULT (0),[PrintName] [Varchar](500) DEFAULT (''),[PACKAGE] [varchar](50) null,[Machine_Wise_Service][Bit] NULL CONSTRAINT [DF_CompnayMaster_Machine_Wise_Service]  DEFAULT (0) , [UPdate_model][Bit] NULL CONSTRAINT [DF_CompanyMaster_UPdate_model]  DEFAULT (0),[mf_engineer_wise] [bit] default(0),[gst_no] [varchar](250) NULL,[gst_status] [varchar](250) NULL CONSTRAINT [DF_COMPANYMASTER_gst_status]  DEFAULT ('NO'),[state] [varchar](250) NULL,[state_code] [varchar](250) NULL,[bill_type] [varchar](250) NULL,[slno_based_print] [varchar](250) NULL CONSTRAINT [DF_COMPANYMASTER_slno_based_print]  DEFAULT ('NO'),[onlinecon] [varchar](250) NULL DEFAULT (''),[machine] [int] NULL DEFAULT (0),[spare] [int] NULL DEFAULT (0),[one_inv] [varchar](100) NULL DEFAULT ('NO'),[start_inv] [float] NULL DEFAULT (0),[NEWCONNECTION] [varchar](2200) NULL) ON [PRIMARY]", con1, tabletrans)
        CreateTable = all_CMD.ExecuteNonQuery()
    End Function

    Private Sub RollbackAll()
        If onlinetrans IsNot Nothing AndAlso onlinetrans.Connection IsNot Nothing Then onlinetrans.Rollback()
        If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
        If tabletrans IsNot Nothing AndAlso tabletrans.Connection IsNot Nothing Then tabletrans.Rollback()
        cononline.Close()
        cn.Close()
        con1.Close()
    End Sub

End Class
