''' <summary>
''' Reads and writes the other_expenses table, plus one joined read of dcqueuemaster and dcqueue,
''' through parameterized ADO.NET commands. Some methods open and close the shared connection in cn
''' around each call. The others run on a connection and transaction passed in by the caller, who
''' must open, commit and close them. Reads and updates treat rows with status=0 as live. Rows are
''' found by slno, or in the later methods by a text id, alone or with an oeid built from
''' generate_otherexp_Id. The qry and i fields are scratch storage that each call overwrites.
''' </summary>
Public Class otherexpensesclass
    ''' <summary>
    ''' Every method that manages its own connection goes through this one object, and each checks
    ''' State before calling Open. A connection left open by an earlier call is therefore reused,
    ''' since opening an already open SqlConnection throws InvalidOperationException.
    ''' </summary>
    Dim cn As connectionclass = New connectionclass
    Dim qry As String
    Dim i As Integer
    ''' <summary>
    ''' Inserts a row with only these four columns and leaves every other column to the database. It
    ''' returns the affected-row count from ExecuteNonQuery, which is 1 when the insert succeeds.
    ''' </summary>
    Public Function insertdetails(ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String) As Integer
        qry = ("insert into other_expenses(pdate,purpose,amount,amounttype)values(@pdate,@purpose,@amount,@amounttype)")
        Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        cn.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Works like insertdetails, but also writes the literal otherstatus=1. selectidfromoe reads
    ''' that column back by slno, so it returns 1 for rows saved here.
    ''' </summary>
    Public Function insertdetails1(ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String) As Integer
        qry = ("insert into other_expenses(pdate,purpose,amount,amounttype,otherstatus)values(@pdate,@purpose,@amount,@amounttype,1)")
        Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        cn.sqlcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' The status=0 filter means this returns 0, with nothing changed, when slno does not exist or
    ''' its row is no longer live. When it matches, all four values are replaced.
    ''' </summary>
    Public Function modifydetails(ByVal slno As Integer, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String) As Integer
        qry = ("update other_expenses  set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype where slno=@slno and status=0")
        Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        cn.sqlcon.Close()
        Return i
    End Function

    Public Function fetchcode() As Integer

        ' MAX looks at every row whatever its status, so the next number also counts past rows
        ' that are no longer live.
        qry = ("select max(slno) from other_expenses")
        Dim cmd1 As New SqlClient.SqlCommand(qry, cn.sqlcon)
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim a1 As Object = (cmd1.ExecuteScalar())

        ' MAX over an empty table still returns one row holding NULL, which reaches the code as
        ' DBNull.Value, so numbering starts at 1.
        If a1 Is DBNull.Value Then
            i = 1
        Else
            ' For example, if the highest slno is 41, this returns 42 as the proposed next number.
            i = a1 + 1
        End If
        cn.sqlcon.Close()
        Return i
    End Function
    Public Function loaddgv() As DataTable
        Dim dt As New DataTable
        ' Gives the grid only live rows with a positive amount, newest slno first.
        qry = ("select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and amount >0 order by slno desc")
        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(qry, cn.sqlcon)
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        da.Fill(dt)
        ' An empty result, or a first row with a non-null slno, returns the table. If the first
        ' slno is DBNull, neither branch returns, so the caller gets Nothing.
        If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is DBNull.Value Then
        Else
            cn.sqlcon.Close()
            Return dt
        End If
    End Function
    Public Function loaddgvbtdate(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As New DataTable
        ' BETWEEN includes both ends and compares full date-times. A todate at midnight therefore
        ' leaves out rows later on that same day.
        qry = ("select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and (pdate between @fromdate and @todate) order by slno desc")
        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(qry, cn.sqlcon)
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is DBNull.Value Then
        Else
            cn.sqlcon.Close()
            Return dt
        End If
    End Function
    Public Function loaddgvbysearch(ByVal purpose As String, ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Try
            Dim dt As New DataTable
            ' The purpose is matched with LIKE exactly as given, so the caller must supply any
            ' wildcards, as in "%fuel%". Without them, only the exact text matches.
            qry = "select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and (pdate between @fromdate and @todate) and purpose like @purpose order by slno desc"
            Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(qry, cn.sqlcon)
            da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            da.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
            If cn.sqlcon.State = ConnectionState.Closed Then
                cn.sqlcon.Open()
            End If
            da.Fill(dt)
            ' There is no row-count check here. With no matches, Rows(0) raises
            ' IndexOutOfRangeException, which the Catch absorbs, so the function returns Nothing.
            If dt.Rows(0).Item(0) Is DBNull.Value Then
            Else
                cn.sqlcon.Close()
                Return dt
            End If
        Catch ex As IndexOutOfRangeException

        End Try

    End Function
    Public Function autocompletesearch() As AutoCompleteStringCollection
        Dim str As New AutoCompleteStringCollection()
        ' Lists each distinct purpose from all rows, live or not, so it can serve as a source for
        ' text-box autocomplete.
        qry = ("select distinct(purpose) from other_expenses")
        Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader()
        Do While dr.Read()
            str.Add(dr.Item(0))
        Loop
        dr.Close()
        cn.sqlcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Runs on the caller's connection and transaction, so it neither opens nor closes anything.
    ''' con1 must be open with trans begun on it, and the row persists only if the caller commits.
    ''' </summary>
    Public Function insertotherexpenses(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "INSERT INTO other_expenses(pdate, amount,purpose,amounttype)vALUES(@paydate, @amount,@purpose,@amounttype)"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        i = cmd.ExecuteNonQuery()
        Return i
    End Function

    Public Function fetchamt(ByVal company As String, ByVal model As String, ByVal meslno As String) As Double
        Dim fetchqry As String
        Dim fetchcmd As SqlClient.SqlCommand
        Dim fetchdr As SqlClient.SqlDataReader
        Dim paidamt As Double
        ' Joins master and detail rows by invoiceno and requires both sides to be live. Company,
        ' model and meslno pick the detail line.
        fetchqry = "select m.paidamt from dcqueuemaster m,dcqueue d where m.invoiceno=d.invoiceno and d.company=@company and d.model=@model and d.meslno=@meslno and m.status=0 and d.status=0"
        fetchcmd = New SqlClient.SqlCommand(fetchqry, cn.sqlcon)
        fetchcmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        fetchcmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        fetchcmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        fetchdr = fetchcmd.ExecuteReader
        ' When several rows match, the paidamt read last is returned. With no match, the function
        ' returns the Double default of 0.
        Do While fetchdr.Read
            paidamt = fetchdr.Item(0)
        Loop
        fetchdr.Close()
        cn.sqlcon.Close()
        Return paidamt
    End Function
    
    
    Public Function insertotherexpenseswithid(ByVal id As String, ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String) As Integer
        ' Unlike insertotherexpenses, this also stores the caller's text id and runs on the
        ' class's own connection.
        qry = "INSERT INTO other_expenses(id,pdate, amount,purpose,amounttype)vALUES(@id,@paydate, @amount,@purpose,@amounttype)"
        Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        cn.sqlcon.Close()
        Return i
    End Function
    
    Public Function modifyotherexpenses(ByVal id As String, ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String) As Integer
        ' Changes only pdate and amount, on every live row carrying this id. The return value is
        ' the number of rows changed, which can be more than one.
        qry = "update other_expenses set pdate=@paydate,amount=@amount  where id=@id and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        If cn.sqlcon.State = ConnectionState.Closed Then
            cn.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        cn.sqlcon.Close()
        Return i
    End Function
    Public Function selectidfromoe(ByVal slno As Integer) As Integer
        Dim i1 As Integer
        Dim orderid As Integer

        Try
            ' Returns the otherstatus of the live row with this slno. That is 1 for rows from
            ' insertdetails1.
            qry = "select otherstatus from other_expenses where slno=@slno and status=0"
            Dim cmd As New SqlClient.SqlCommand(qry, cn.sqlcon)
            cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
            If cn.sqlcon.State = ConnectionState.Closed Then
                cn.sqlcon.Open()
            End If
            Dim dr1 As SqlClient.SqlDataReader
            dr1 = cmd.ExecuteReader
            ' With no matching row the loop never runs, so orderid stays 0. Any exception also
            ' falls through the empty Catch with i1 still 0, so 0 means both "not found" and
            ' "failed".
            Do While dr1.Read
                orderid = CInt(dr1.Item(0))
            Loop
            dr1.Close()
            cn.sqlcon.Close()
            i1 = orderid
        Catch ex As Exception

        End Try
        Return i1
    End Function

    '*****************************************************DUPLICATE REPORT******************************************
    Public Function insertotherexpenseswithidduplicate(ByVal id As String, ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal type As String, ByVal pid As Integer, ByVal oeid As String, ByVal fyear As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        ' Inserts a full row that also carries pid, oeid, type and fina_year, inside the caller's
        ' transaction, so it rolls back together with the caller's other steps.
        qry = "INSERT INTO other_expenses(id,pdate, amount,purpose,amounttype,pid,oeid,type,fina_year)vALUES(@id,@paydate, @amount,@purpose,@amounttype,@pid,@oeid,@type,@fina_year)"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd.Parameters.Add("@oeid", SqlDbType.VarChar, 100).Value = oeid
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 300).Value = type
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        i = cmd.ExecuteNonQuery()
        Return i
    End Function

    Public Function deleteotherexpreport(ByVal id As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        ' Physically removes every row with this id, live or not, inside the caller's transaction,
        ' and returns how many rows went.
        Dim cmd As New SqlClient.SqlCommand("delete from other_expenses where id=@id", con1, trans)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        Dim i As Integer = cmd.ExecuteNonQuery
        Return i
    End Function

    Public Function modifyotherexpenseswithidordinary(ByVal id As String, ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal type As String, ByVal oeid As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim qry As String
        ' Matching on both id and oeid, and not on id alone, limits the change to the one live row
        ' of a given id that carries this oeid.
        qry = "update other_expenses set pdate=@pdate,amount=@amount,purpose=@purpose,amounttype=@amounttype where status=0 and id=@id and oeid=@oeid"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = paydate
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 100).Value = type
        cmd.Parameters.Add("@oeid", SqlDbType.VarChar, 100).Value = oeid
        Dim id1 As Integer = cmd.ExecuteNonQuery
        Return id1
    End Function

    ''' <summary>
    ''' The oeid stored with the live other_expenses row of this id; the last row read wins, and
    ''' Nothing is returned when there is none.
    ''' </summary>
    Public Function getoeid(ByVal id As String) As String
        Dim oeid As String
        Dim cmd As New SqlClient.SqlCommand("select oeid from other_expenses where status=0 and id=@id", cn.sqlcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        ' This method never opens the connection, so cn.sqlcon must already be open when it runs.
        ' It closes the connection itself once the reader is done.
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        Do While dr.Read
            oeid = dr(0).ToString
        Loop
        dr.Close()
        cmd.Connection.Close()
        Return oeid
    End Function

    ''' <summary>
    ''' The next slno of the given other_expenses type (max+1, "1" when none), read inside the
    ''' caller's transaction. Callers prefix it with "ca" to make the oeid.
    ''' </summary>
    Public Function generate_otherexp_Id(ByVal type As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        ' slno is one sequence shared by all types, so per-type results skip numbers. For example,
        ' if a type's rows have slno 3 and 9, this returns "10" and not "3".
        Dim cmd As New SqlClient.SqlCommand("select max(slno) from other_expenses where type=@type", con1, trans)
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 300).Value = type
        Dim obj As Object = cmd.ExecuteScalar
        ' MAX over no rows of this type gives DBNull.Value, and the check for Nothing also covers
        ' a missing result, so both start the type at "1".
        If obj Is DBNull.Value Or obj Is Nothing Then
            Return "1"
        End If
        ' CLng converts the value from the bigint column without overflow, so a maximum of 7
        ' yields "8".
        Return (CLng(obj) + 1).ToString
    End Function

End Class
