' Reads and writes the company registration records and their terms and conditions through two
' connections held by connectionclass. sqlcon serves company_master and terms_and_conditions,
' while dupcon serves companymaster and user_menus. Most methods open their connection only when
' it is closed, run one statement, and close it again, but the insert and update methods and
' loadcombodetails leave sqlcon as they found or set it. Rows with status=0 act as the current
' company, and many readers walk every matching row and keep only the last value. The class fields
' qry, i and dr are reused by many methods, so each call overwrites what an earlier call left
' there.
Imports System.Data
Imports System.Data.SqlClient
Public Class companyregisteration

    'declartion
    Dim con As New connectionclass
    ''' <summary>
    ''' Holds the SQL text of whichever method assigned it last, and is read only right after being
    ''' set.
    ''' </summary>
    Dim qry As String
    ''' <summary>
    ''' Shared integer result for the non-query and check methods; checknulldbterms and getcode
    ''' declare a local i that hides this field.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Shared reader used by checknulldbcompany, checknulldbterms and loadcombodetails; the other
    ''' reading methods declare their own local dr instead.
    ''' </summary>
    Dim dr As SqlDataReader
    Public Function loadcombo() As DataTable
        ' Returns the distinct company names from company_master on sqlcon, warning the user when
        ' the first name is NULL; on a NullReferenceException control leaves the Try and the
        ' function returns Nothing.
        Try
            Dim dt As New DataTable
            qry = ("select distinct(company) from company_master")
            Dim da As New SqlDataAdapter(qry, con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            ' An empty result makes Rows(0) throw IndexOutOfRangeException, which is swallowed
            ' here, so an empty table comes back with no message.
            Try
                If dt.Rows(0).Item(0) Is DBNull.Value Then
                    MsgBox("Company not entered", MsgBoxStyle.Information, "No entry")
                End If
            Catch exp As IndexOutOfRangeException

            End Try
            con.sqlcon.Close()
            Return dt
        Catch exp As NullReferenceException

        End Try
    End Function
    ''' <summary>
    ''' Reads the state of each status=0 row of companymaster on dupcon and returns the last one;
    ''' with no rows, state is never assigned and the result is Nothing.
    ''' </summary>
    Public Function fetchcompanystate() As String
        Dim cmd As New SqlCommand("select state from companymaster where status=0", con.dupcon)
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        Dim state As String
        While dr.Read
            ' A NULL state shows the message and exits early, returning Nothing and skipping the
            ' close of dupcon below, so the connection stays open for the next caller.
            If dr(0) Is DBNull.Value Then
                MsgBox("Company GST No is not inserted", MsgBoxStyle.Information, Nothing)
                dr.Close()
                Exit Function
            Else
                state = dr(0)
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return state
    End Function

    ''' <summary>
    ''' Returns 1 when the last row of company_master has a non-NULL first column, otherwise 0; only
    ''' column 0 is tested, whatever the table holds.
    ''' </summary>
    Public Function checknulldbcompany() As Integer
        qry = ("select * from company_master")
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        i = 0
        While dr.Read
            ' Only the last row read decides the result. With no rows, the class field i stays
            ' at 0, as it is reset before reading.
            If dr(0) Is DBNull.Value Then
                i = 0
            Else
                i = 1
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return i

    End Function

    Public Function checknulldbterms() As Integer
        ' This local hides the class field i and starts at 0, so an empty terms_and_conditions
        ' table gives 0, and otherwise the last row's first column decides 0 or 1.
        Dim i As Integer
        qry = ("select * from terms_and_conditions")
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If dr(0) Is DBNull.Value Then
                i = 0
            Else
                i = 1
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return i

    End Function

    ''' <summary>
    ''' Inserts one company_master row from the form values and returns the affected-row count, 1 on
    ''' success; SqlClient binds the parameters by name, so their Add order need not match the
    ''' column list.
    ''' </summary>
    Public Function insertcompanyregisteration(ByVal company As String, ByVal regaddress As String, ByVal regphone As String, ByVal regmobile As String, ByVal regemail As String, ByVal address As String, ByVal phone As String, ByVal mobile As String, ByVal email As String,
                                               ByVal tin As String, ByVal cst As String, ByVal dealershipno As String, ByVal repairno As String, ByVal issuedate As Date, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                                               ByVal wmmlno As String, ByVal icon As String, ByVal IDNO As String, ByVal Package As String) As Integer
        Try
            qry = ("insert into company_master(company,regaddress,regphone,regmobile,regemail,address,phone,mobile,email,tin,cst,dealershipno,repairno,issuedate,t1,t2,t3,t4,t5,wmmlno,companyicon,IDNO,Package)values(@company,@regaddress,@regphone,@regmobile,@regemail,@address,@phone,@mobile,@email,@tin,@cst,@dealershipno,@repairno,@issuedate,@t1,@t2,@t3,@t4,@t5,@wmmlno,@companyicon,@IDNO,@Package)")
            Dim cmd As New SqlCommand(qry, con.sqlcon)
            cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            cmd.Parameters.Add("@address", SqlDbType.VarChar, 1500).Value = address
            cmd.Parameters.Add("@phone", SqlDbType.VarChar, 500).Value = phone
            cmd.Parameters.Add("@mobile", SqlDbType.VarChar, 500).Value = mobile
            cmd.Parameters.Add("@email", SqlDbType.VarChar, 500).Value = email
            cmd.Parameters.Add("@regaddress", SqlDbType.VarChar, 1500).Value = regaddress
            cmd.Parameters.Add("@regphone", SqlDbType.VarChar, 500).Value = regphone
            cmd.Parameters.Add("@regmobile", SqlDbType.VarChar, 500).Value = regmobile
            cmd.Parameters.Add("@regemail", SqlDbType.VarChar, 500).Value = regemail
            cmd.Parameters.Add("@tin", SqlDbType.VarChar, 100).Value = tin
            cmd.Parameters.Add("@cst", SqlDbType.VarChar, 100).Value = cst
            cmd.Parameters.Add("@dealershipno", SqlDbType.VarChar, 100).Value = dealershipno
            cmd.Parameters.Add("@repairno", SqlDbType.VarChar, 100).Value = repairno
            cmd.Parameters.Add("@issuedate", SqlDbType.DateTime, 100).Value = issuedate
            cmd.Parameters.Add("@t1", SqlDbType.VarChar, 1500).Value = t1
            cmd.Parameters.Add("@t2", SqlDbType.VarChar, 1500).Value = t2
            cmd.Parameters.Add("@t3", SqlDbType.VarChar, 1500).Value = t3
            cmd.Parameters.Add("@t4", SqlDbType.VarChar, 1500).Value = t4
            cmd.Parameters.Add("@t5", SqlDbType.VarChar, 1500).Value = t5
            cmd.Parameters.Add("@companyicon", SqlDbType.VarChar, 100).Value = icon
            cmd.Parameters.Add("@wmmlno", SqlDbType.VarChar, 100).Value = wmmlno
            cmd.Parameters.Add("@IDNO", SqlDbType.VarChar, 100).Value = IDNO
            cmd.Parameters.Add("@Package", SqlDbType.VarChar, 100).Value = Package
            ' sqlcon is opened here if needed but not closed afterwards, so a later method that
            ' checks State finds it open and uses it as is.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            i = cmd.ExecuteNonQuery()
            Return i
        Catch ex As SqlException
            ' Any SqlException, not only a duplicate company, shows the server message and then
            ' the "already exists" notice, calls technocompanyregisteration.clear(), and the
            ' function returns 0.
            MsgBox(ex.Message)
            MsgBox("The Company already exists!", MsgBoxStyle.Information, "Company Registration")
            technocompanyregisteration.clear()


        End Try

    End Function

    ''' <summary>
    ''' Same insert as insertcompanyregisteration with a smaller column set: no address, phone,
    ''' mobile, email, wmmlno, companyicon or Package, and IDNO sent with size 500 instead of 100.
    ''' </summary>
    Public Function insertcompanyregisteration1(ByVal company As String, ByVal regaddress As String, ByVal regphone As String, ByVal regmobile As String, ByVal regemail As String, ByVal tin As String, ByVal cst As String, ByVal dealershipno As String,
                                                ByVal repairno As String, ByVal issuedate As Date, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal IDNo As String) As Integer
        Try
            qry = ("insert into company_master(company,regaddress,regphone,regmobile,regemail,tin,cst,dealershipno,repairno,issuedate,t1,t2,t3,t4,t5,IDNO)values(@company,@regaddress,@regphone,@regmobile,@regemail,@tin,@cst,@dealershipno,@repairno,@issuedate,@t1,@t2,@t3,@t4,@t5,@IDNO)")
            Dim cmd As New SqlCommand(qry, con.sqlcon)
            cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            cmd.Parameters.Add("@regaddress", SqlDbType.VarChar, 1500).Value = regaddress
            cmd.Parameters.Add("@regphone", SqlDbType.VarChar, 500).Value = regphone
            cmd.Parameters.Add("@regmobile", SqlDbType.VarChar, 500).Value = regmobile
            cmd.Parameters.Add("@regemail", SqlDbType.VarChar, 500).Value = regemail
            cmd.Parameters.Add("@tin", SqlDbType.VarChar, 100).Value = tin
            cmd.Parameters.Add("@cst", SqlDbType.VarChar, 100).Value = cst
            cmd.Parameters.Add("@dealershipno", SqlDbType.VarChar, 100).Value = dealershipno
            cmd.Parameters.Add("@repairno", SqlDbType.VarChar, 100).Value = repairno
            cmd.Parameters.Add("@issuedate", SqlDbType.DateTime, 100).Value = issuedate
            cmd.Parameters.Add("@t1", SqlDbType.VarChar, 1500).Value = t1
            cmd.Parameters.Add("@t2", SqlDbType.VarChar, 1500).Value = t2
            cmd.Parameters.Add("@t3", SqlDbType.VarChar, 1500).Value = t3
            cmd.Parameters.Add("@t4", SqlDbType.VarChar, 1500).Value = t4
            cmd.Parameters.Add("@t5", SqlDbType.VarChar, 1500).Value = t5
            cmd.Parameters.Add("@IDNO", SqlDbType.VarChar, 500).Value = IDNo

            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            i = cmd.ExecuteNonQuery()
            Return i
        Catch ex As SqlException
            MsgBox(ex.Message)
            MsgBox("The Company already exists!", MsgBoxStyle.Information, "Company Registration")
            technocompanyregisteration.clear()


        End Try
    End Function

    ''' <summary>
    ''' Adds one condition row for compid and returns the row count, leaving sqlcon open after the
    ''' insert.
    ''' </summary>
    Public Function insertterms(ByVal compid As String, ByVal condition As String) As Integer
        qry = ("insert into terms_and_conditions(compid,condition)values(@compid,@condition)")
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@compid", SqlDbType.VarChar, 100).Value = compid
        cmd.Parameters.Add("@condition", SqlDbType.VarChar, 1500).Value = condition
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        Return i

    End Function
    ''' <summary>
    ''' Collects the non-NULL code values of status=0 rows, skipping NULLs; it never opens sqlcon,
    ''' so the connection must already be open when it is called, and the shared reader is closed
    ''' but the connection is not.
    ''' </summary>
    Public Function loadcombodetails() As ArrayList
        Dim list As New ArrayList
        qry = ("select code from company_master where status=0")
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        dr = cmd.ExecuteReader()
        While dr.Read()
            If dr(0) Is DBNull.Value Then
            Else
                list.Add(dr(0))
            End If
        End While
        dr.Close()
        Return list
    End Function
    ''' <summary>
    ''' Computes the next serial number as one more than the largest SLNO among status=0 rows, e.g.
    ''' a maximum of 7 gives 8.
    ''' </summary>
    Public Function getcode() As String
        Dim cmd As New SqlCommand("select max(SLNO) from company_master where status=0", con.sqlcon)
        Dim n As Integer
        Dim i As Object
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteScalar
        ' MAX over no matching rows yields NULL rather than no row, so an empty table starts
        ' numbering at 1.
        If i Is DBNull.Value Then
            n = 1
        Else
            ' i is an Object here, so the addition is late-bound on the returned numeric value
            ' before being stored in the Integer n.
            n = (i + 1)
        End If
        con.sqlcon.Close()
        ' n is converted to a String on return, e.g. 8 becomes "8".
        Return n
    End Function
    ''' <summary>
    ''' Overwrites every status=0 row of company_master with the given values, since the WHERE has
    ''' no key, and returns the number of rows changed; sqlcon is left open.
    ''' </summary>
    Public Function updatecompanyregisteration(ByVal company As String, ByVal regaddress As String, ByVal regphone As String, ByVal regmobile As String, ByVal regemail As String, ByVal address As String, ByVal phone As String, ByVal mobile As String, ByVal email As String,
                                               ByVal tin As String, ByVal cst As String, ByVal dealershipno As String, repairno As String, ByVal issuedate As Date, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal icon As String, ByVal wmmlno As String, ByVal IDNO As String) As Integer
        qry = ("update company_master set company=@company,regaddress=@regaddress,regphone=@regphone,regmobile=@regmobile,regemail=@regemail,address=@address,phone=@phone,mobile=@mobile,email=@email,tin=@tin,cst=@cst " &
               ",dealershipno=@dealershipno,repairno=@repairno,issuedate=@issuedate,t1=@t1,t2=@t2,t3=@t3,t4=@t4,t5=@t5,companyicon=@companyicon,wmmlno=@wmmlno,IDNO=@IDNO where status=0")
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 1500).Value = address
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 500).Value = phone
        cmd.Parameters.Add("@mobile", SqlDbType.VarChar, 500).Value = mobile
        cmd.Parameters.Add("@email", SqlDbType.VarChar, 500).Value = email
        cmd.Parameters.Add("@regaddress", SqlDbType.VarChar, 1500).Value = regaddress
        ' Sizes here differ from the inserts: regphone is capped at 100 and t1 to t5 at 500, so
        ' longer text is cut to that length when sent, e.g. an 800-character t1 is stored as its
        ' first 500 characters.
        cmd.Parameters.Add("@regphone", SqlDbType.VarChar, 100).Value = regphone
        cmd.Parameters.Add("@regmobile", SqlDbType.VarChar, 500).Value = regmobile
        cmd.Parameters.Add("@regemail", SqlDbType.VarChar, 500).Value = regemail
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 100).Value = tin
        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 100).Value = cst
        cmd.Parameters.Add("@dealershipno", SqlDbType.VarChar, 100).Value = dealershipno
        cmd.Parameters.Add("@repairno", SqlDbType.VarChar, 100).Value = repairno
        cmd.Parameters.Add("@issuedate", SqlDbType.DateTime, 100).Value = issuedate
        cmd.Parameters.Add("@t1", SqlDbType.VarChar, 500).Value = t1
        cmd.Parameters.Add("@t2", SqlDbType.VarChar, 500).Value = t2
        cmd.Parameters.Add("@t3", SqlDbType.VarChar, 500).Value = t3
        cmd.Parameters.Add("@t4", SqlDbType.VarChar, 500).Value = t4
        cmd.Parameters.Add("@t5", SqlDbType.VarChar, 500).Value = t5
        cmd.Parameters.Add("@companyicon", SqlDbType.VarChar, 500).Value = icon
        cmd.Parameters.Add("@wmmlno", SqlDbType.VarChar, 500).Value = wmmlno
        cmd.Parameters.Add("@IDNO", SqlDbType.VarChar, 100).Value = IDNO
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        Return i

    End Function

    ''' <summary>
    ''' Returns gst_no, STATE and STATE_CODE for the status=0 rows of companymaster on dupcon, with
    ''' no check for an empty result.
    ''' </summary>
    Public Function fetchcompanydetailsgst() As DataTable
        Dim dt As New DataTable
        qry = ("select gst_no,STATE,STATE_CODE from companymaster where status=0")
        Dim da As New SqlDataAdapter(qry, con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Returns the status=0 company_master row details on sqlcon, warning when the first row's
    ''' company is NULL; an empty result skips the warning through the swallowed
    ''' IndexOutOfRangeException, as in loadcombo.
    ''' </summary>
    Public Function fetchcompanydetails() As DataTable
        Dim dt As New DataTable
        qry = ("select company,regaddress,regphone,regmobile,regemail,address,phone,mobile,email,tin,cst,dealershipno,repairno,issuedate,t1,t2,t3,t4,t5,wmmlno,idno from company_master where status=0")
        Dim da As New SqlDataAdapter(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)

        Try
            If dt.Rows(0).Item(0) Is DBNull.Value Then
                MsgBox("Company address is not entered", MsgBoxStyle.Information, "No entry")
            End If
        Catch exp As IndexOutOfRangeException

        End Try
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Deletes the status=0 conditions of one compid and returns how many rows went, 0 when none
    ''' matched.
    ''' </summary>
    Public Function deleteterms(ByVal compid As String) As Integer
        qry = ("delete from terms_and_conditions where compid=@compid and status=0")
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@compid", SqlDbType.VarChar, 100).Value = compid

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function

    Public Function updateterms(ByVal compid As String, ByVal slno As Integer, ByVal condition As String) As Integer
        ' compid and slno together pick the row. condition is sent with a size of 1500.
        qry = ("update terms_and_conditions set condition=@condition where compid=@compid and slno=@slno")
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@compid", SqlDbType.VarChar, 200).Value = compid
        cmd.Parameters.Add("@condition", SqlDbType.VarChar, 1500).Value = condition
        ' slno is an Integer but is sent as BigInt, which holds any Integer value unchanged.
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 200).Value = slno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Inserts a row that sets only t2; inserttermst3, inserttermst4 and inserttermst5 do the same
    ''' for their own column, each with size 200, and every other column takes its default or NULL.
    ''' </summary>
    Public Function inserttermst2(ByVal t2 As String) As Integer
        qry = "insert into terms_and_conditions(t2)values(@t2)"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@t2", SqlDbType.VarChar, 200).Value = t2

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    Public Function inserttermst3(ByVal t3 As String) As Integer
        qry = "insert into terms_and_conditions(t3)values(@t3)"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@t3", SqlDbType.VarChar, 200).Value = t3
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function

    Public Function inserttermst4(ByVal t4 As String) As Integer
        qry = "insert into terms_and_conditions(t4)values(@t4)"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@t4", SqlDbType.VarChar, 200).Value = t4
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    Public Function inserttermst5(ByVal t5 As String) As Integer
        qry = "insert into terms_and_conditions(t5)values(@t5)"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@t5", SqlDbType.VarChar, 200).Value = t5
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' With no WHERE clause this sets terms on every row of terms_and_conditions, and the returned
    ''' count is the table's row count.
    ''' </summary>
    Public Function modifyterms(ByVal terms As String) As Integer
        qry = ("update terms_and_conditions set terms=@terms")
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@terms", SqlDbType.VarChar, 200).Value = terms
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Returns the slno and condition rows of compid only when the first row's slno is non-NULL;
    ''' any exception, including the IndexOutOfRangeException of an empty result, is swallowed and
    ''' the function returns Nothing.
    ''' </summary>
    Public Function fetchterms(ByVal compid As String) As DataTable
        Try
            Dim dt As New DataTable
            qry = ("select slno,condition from terms_and_conditions where compid=@compid and status=0")
            Dim da As New SqlDataAdapter(qry, con.sqlcon)
            da.SelectCommand.Parameters.Add("@compid", SqlDbType.VarChar, 100).Value = compid
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            ' A NULL first slno falls through to the end of the function, which returns Nothing
            ' and leaves sqlcon open.
            If dt.Rows(0).Item(0) Is DBNull.Value Then

            Else
                con.sqlcon.Close()
                Return dt

            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns the company of the last status=0 row of companymaster on dupcon, or an empty string
    ''' when there is none.
    ''' </summary>
    Public Function fetch_company() As String

        Dim str As String = ""
        Dim cmd As New SqlCommand("select company from companymaster where status=0", con.dupcon)
        Dim dr As SqlDataReader

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            str = dr(0)
        End While
        dr.Close()
        con.dupcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Does the same read as fetch_company inside the caller's transaction; the caller owns con1
    ''' and trans, so they are neither opened nor closed here, and SqlClient requires trans to be
    ''' given when con1 has a pending transaction.
    ''' </summary>
    Public Function fetch_companyTrans(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        Dim str As String = ""
        Dim cmd As New SqlCommand("select company from companymaster where status=0", con1, trans)
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            str = dr(0)
        End While
        dr.Close()
        Return str
    End Function


    ''' <summary>
    ''' Returns the databasename of the last status=0 companymaster row, or an empty string with no
    ''' rows.
    ''' </summary>
    Public Function fetch_dbname() As String
        Dim str As String = ""
        Dim cmd As New SqlCommand("select databasename from companymaster where status=0", con.dupcon)
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        dr = cmd.ExecuteReader
        While dr.Read
            str = dr(0)
        End While
        dr.Close()
        con.dupcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Returns the address of the last status=0 companymaster row, or an empty string with no rows.
    ''' </summary>
    Public Function fetch_address() As String
        Dim address As String = ""
        Dim cmd As New SqlCommand("select address from companymaster where status=0", con.dupcon)
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            address = dr(0)
        End While
        dr.Close()
        con.dupcon.Close()
        Return address
    End Function
    ''' <summary>
    ''' Returns company and address for every companymaster row, with no status filter.
    ''' </summary>
    Public Function fetchcompanymasterdetails() As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select company,address from companymaster ", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Returns the master_form and menu_id pairs of user_menus whose package is 0.
    ''' </summary>
    Public Function SelectMenus() As DataTable
        Dim dt As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim da As New SqlDataAdapter("select master_form,menu_id from user_menus where package=0", con.dupcon)
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Returns "Based On GST" when the current company's gst_status is exactly "YES", and an empty
    ''' string in every other case, including no row, NULL, or a value such as "yes" under binary
    ''' comparison.
    ''' </summary>
    Public Function load_GST_Status() As String
        Dim da As New SqlDataAdapter("select gst_status from Companymaster where company=@company", con.dupcon)
        ' fetch_company runs here, opening and closing dupcon itself, before this method's own
        ' query is filled.
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 450).Value = fetch_company()
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Close()
        End If
        Dim dt As New DataTable
        ' Fill opens dupcon itself when it is closed and closes it afterwards, so the query runs
        ' whatever the state check above did.
        da.Fill(dt)
        Dim str As String = ""
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0).Item(0)) Then
                If dt.Rows(0).Item(0) <> "" Or dt.Rows(0).Item(0) <> Nothing Then
                    If dt.Rows(0).Item(0) = "YES" Then
                        str = "Based On GST"
                    End If
                End If
            End If
        End If
        con.dupcon.Close()
        Return str
    End Function
End Class
