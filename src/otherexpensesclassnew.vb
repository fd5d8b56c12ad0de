Imports System.Data.SqlClient
''' <summary>
''' Data access for other_expenses and the linked SALESACCOUNTS, PURCHASEACCOUNTS and bank_details
''' rows. Most operations come in pairs, one on con.dupcon and one on con.sqlcon. A write to one
''' copy never touches the other, so callers keep the two in step by calling both. Only the dupcon
''' queries read or write fina_year, and no sqlcon query in this class uses it.
''' </summary>
Public Class otherexpensesclassnew
    ''' <summary>
    ''' Holds dupcon and sqlcon, the two connections the methods here work on. Nearly every method
    ''' opens one of them if it is Closed, runs one command and closes it again, so on the normal
    ''' path no connection stays open between calls on this instance. insertotherexpensesduplicate
    ''' ignores this object and runs on a connection its caller passes in.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' A method that builds its SQL into qry overwrites it before creating its command, so the
    ''' field holds only the statement of the latest such call. The SALESACCOUNTS and
    ''' PURCHASEACCOUNTS updates and the duplication checks pass their SQL straight to SqlCommand
    ''' and leave qry unchanged.
    ''' </summary>
    Dim qry As String
    ''' <summary>
    ''' Shared slot for the value a method returns: the row count from ExecuteNonQuery, or the next
    ''' slno from fetchcode and fetchcode_origin. The three SALESACCOUNTS updates and the three
    ''' PURCHASEACCOUNTS updates each declare a local i that hides this field, so they neither read
    ''' nor change it.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Inserts into dupcon with otherstatus fixed at 1, the flag selectidfromoe reads back. Returns
    ''' the number of rows inserted, 1 on success.
    ''' </summary>
    Public Function insertdetails(ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal fyear As String) As Integer
        ' Neither slno nor status is in the column list, so the table supplies both. fetchcode
        ' only predicts the next slno as max plus one and is not consulted here. The listings and
        ' the modify methods all require status=0, so a row from this insert reaches them only
        ' when the status the table gives it is 0.
        qry = "insert into other_expenses(pdate,purpose,amount,amounttype,otherstatus,fina_year)values(@pdate,@purpose,@amount,@amounttype,1,@fina_year)"
        ' The command is tied to dupcon alone. insertdetails1ordinary writes the sqlcon copy of
        ' the same entry in a separate call, so if only one of the two calls succeeds, the entry
        ' exists on one copy only.
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        ' Date goes out as SQL datetime, which holds dates only from the year 1753 onward and
        ' rounds the time to steps of about 3 milliseconds. An unset Date (Date.MinValue, year 1)
        ' is therefore refused as out of range before the insert runs.
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        ' For VarChar the declared size caps the text sent, so a purpose longer than 100
        ' characters is cut to 100 here. The sizes on Money, BigInt, DateTime and Bit parameters
        ' have no effect.
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        ' Double becomes money, which keeps four decimal places, so digits past the fourth are
        ' lost. For example, 12.34567 comes back with only four decimals.
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        ' fina_year is stored exactly as given. loaddgv and the other year-filtered listings test
        ' it with =, so a row written under one spelling of a year is not found by a search that
        ' uses a different spelling of the same year.
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        ' Any state other than Closed leaves the connection as it is and reuses it for this
        ' command.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' ExecuteNonQuery returns the rows affected by the INSERT, which is 1 for the single row
        ' written. A database error reaches the caller as a SqlException rather than as a return
        ' of 0.
        i = cmd1.ExecuteNonQuery
        ' Closing after the command leaves dupcon Closed, which is the state the Open guard at the
        ' start of each method expects when the next call begins.
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Same insert as insertdetails, with wider size limits on the text parameters.
    ''' </summary>
    Public Function insertdetails1(ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal fyear As String) As Integer
        qry = "insert into other_expenses(pdate,purpose,amount,amounttype,otherstatus,fina_year)values(@pdate,@purpose,@amount,@amounttype,1,@fina_year)"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 300).Value = pdate
        ' The wider caps of 300 let longer purpose, amounttype and year text reach the server. The
        ' table's column widths still limit what is stored.
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 300).Value = purpose
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 300).Value = amounttype
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' sqlcon counterpart of insertdetails. It writes no fina_year, so the row carries no year on
    ''' that copy.
    ''' </summary>
    Public Function insertdetails1ordinary(ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String) As Integer
        ' otherstatus is fixed at 1 as in insertdetails. For a pair of twin rows that both still
        ' have status 0, selectidfromoriginal therefore reads from sqlcon the same flag that
        ' selectidfromoe reads from dupcon.
        qry = "insert into other_expenses(pdate,purpose,amount,amounttype,otherstatus)values(@pdate,@purpose,@amount,@amounttype,1)"
        ' Bound to sqlcon. Each copy assigns its own slno, so one entry can have different slno
        ' values on dupcon and sqlcon. modifydetails and modifydetails_in_original may then need
        ' different numbers to reach the same entry.
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.sqlcon)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Matches on the text id column rather than slno, and every status 0 row sharing that id is
    ''' updated. amounttype is left as it was. A result of 0 means no row with this id has status 0.
    ''' </summary>
    Public Function modifyotherexpenseswithid(ByVal id As String, ByVal purpose As String, ByVal pdate As Date, ByVal amount As Double, ByVal fyear As String) As Integer
        ' insertdetails, insertdetails1 and insertdetails1ordinary write no id, so their rows are
        ' changed by slno through modifydetails rather than here. Only the id-taking inserts
        ' create rows this update can find by id.
        qry = "update other_expenses  set pdate=@pdate,purpose=@purpose,amount=@amount,fina_year=@fina_year where id=@id and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        ' fina_year is rewritten on each match. Passing a different year moves the row from one
        ' year's listings into another's, and passing the row's current year keeps it where it is.
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' The count equals the number of status 0 rows sharing this id. It can be above 1 when
        ' several id-taking inserts used the same id.
        i = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' sqlcon counterpart of modifyotherexpenseswithid. fina_year is left untouched.
    ''' </summary>
    Public Function modifyotherexpenseswithidordinary(ByVal id As String, ByVal purpose As String, ByVal pdate As Date, ByVal amount As Double) As Integer
        ' The sqlcon listings have no year filter, so leaving fina_year alone here has no effect
        ' on which sqlcon listings show the row.
        qry = "update other_expenses  set pdate=@pdate,purpose=@purpose,amount=@amount where id=@id and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.sqlcon)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Keyed by slno and limited to status 0 rows. A result of 0 means the row is missing or has a
    ''' non-zero status.
    ''' </summary>
    Public Function modifydetails(ByVal slno As Integer, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal fyear As String) As Integer
        ' Besides the fields modifyotherexpenseswithid sets, this also rewrites amounttype.
        ' Because slno is the key, only rows carrying that slno can change.
        qry = "update other_expenses  set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,fina_year=@fina_year where slno=@slno and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' A return of 0 is not raised as an error. Callers that must know whether the entry was
        ' changed have to test the count themselves.
        i = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' sqlcon counterpart of modifydetails. fina_year is left untouched.
    ''' </summary>
    Public Function modifydetails_in_original(ByVal slno As Integer, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String) As Integer
        ' The WHERE clause is the same as in modifydetails. A row whose status is non-zero on
        ' sqlcon is skipped here even when its dupcon twin is updated, and the two copies then
        ' differ.
        qry = "update other_expenses  set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype where slno=@slno and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.sqlcon)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' The next slno is the highest existing slno plus one, read from dupcon. For example, a
    ''' maximum of 41 gives 42.
    ''' </summary>
    Public Function fetchcode() As Integer
        ' MAX looks at every row whatever its status. A number held by a row with a non-zero
        ' status therefore still counts and is not handed out again.
        qry = "select max(slno) from other_expenses"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' ExecuteScalar returns the first column of the first row. An aggregate with no GROUP BY
        ' always yields exactly one row, so objcode is never Nothing here, only a number or
        ' DBNull.Value.
        Dim objcode As Object = cmd1.ExecuteScalar
        ' MAX over an empty table returns NULL, which arrives as DBNull.Value rather than Nothing,
        ' and numbering then starts at 1.
        If objcode Is DBNull.Value Then
            i = 1
        Else
            ' The scalar comes back as Object, and the + 1 depends on late-bound numeric
            ' conversion of that value.
            i = objcode + 1
        End If
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Same numbering against sqlcon. The two copies are numbered independently, so the results
    ''' differ whenever the tables hold different maximum slno values.
    ''' </summary>
    Public Function fetchcode_origin() As Integer
        ' Like fetchcode, this counts across all years and statuses. Numbering does not restart
        ' when fina_year changes.
        qry = "select max(slno) from other_expenses"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim objcode As Object = cmd1.ExecuteScalar
        If objcode Is DBNull.Value Then
            i = 1
        Else
            ' For example, a maximum of 41 on sqlcon and 39 on dupcon gives 42 here and 40 from
            ' fetchcode.
            i = objcode + 1
        End If
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Lists only status 0 rows with a positive amount for the given year, highest slno first. Zero
    ''' and negative amounts never appear.
    ''' </summary>
    Public Function loaddgv(ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        ' The order of the select list matters because the checks that follow read column 0, which
        ' is slno, by position. Moving another column to the front changes what those checks test.
        qry = "select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and fina_year=@fina_year and amount >0 order by slno desc"
        Dim adp As New SqlDataAdapter(qry, con.dupcon)
        ' The parameter is added to SelectCommand before Fill because the adapter runs that
        ' command as it stands at Fill time.
        adp.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' DataAdapter.Fill opens a closed connection itself and closes it afterwards, but it
        ' leaves an already open connection open. Since the connection is opened just above, Fill
        ' leaves it open, and the Close in the Else branch is what shuts it.
        adp.Fill(dt)
        ' With no matching row, the connection is closed and the empty table is returned. When
        ' the first row's slno is DBNull, the empty branch runs and the function returns
        ' Nothing. Callers therefore see a table or Nothing.
        If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is DBNull.Value Then
        Else
            con.dupcon.Close()
            Return dt
        End If
    End Function
    ''' <summary>
    ''' sqlcon listing with no year filter, so it covers every year held in that copy.
    ''' </summary>
    Public Function loadorginal() As DataTable
        Dim dt As New DataTable
        ' The WHERE clause is loaddgv's without the year test. The status 0 and amount > 0
        ' conditions still apply, so zero and negative entries do not appear here either.
        qry = "select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and amount >0 order by slno desc"
        Dim adp As New SqlDataAdapter(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ' Fill runs against an sqlcon that is already open, so it leaves the connection open for
        ' the Close below.
        adp.Fill(dt)
        If dt.Rows(0).Item(0) Is DBNull.Value Then
        Else
            con.sqlcon.Close()
            Return dt
        End If
    End Function
    ''' <summary>
    ''' BETWEEN includes both ends. A todate at midnight admits only entries stamped exactly at
    ''' midnight on that day. For example, todate 31 Mar 00:00 leaves out an entry dated 31 Mar
    ''' 10:30. Rows must also match type and fina_year exactly.
    ''' </summary>
    Public Function loaddgvbtdate(ByVal fromdate As Date, ByVal todate As Date, ByVal type As String, ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        ' type=@type is an exact match. Of this class's inserts, only
        ' insertotherexpenseswithidduplicate, insertotherexpenseswithidduplicate1 and
        ' insertotherexpensesordinary1, 2 and 3 write type. Rows from the other inserts show here
        ' only if the type the table gives them equals the one passed.
        qry = "select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and (pdate between @fromdate and @todate) and fina_year=@fina_year and type=@type and amount >0 order by slno desc"
        Dim adp As New SqlDataAdapter(qry, con.dupcon)
        ' fromdate keeps its time of day too, with the opposite effect to todate. A fromdate of
        ' 10:00 on the first day leaves out entries stamped earlier that day.
        adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        adp.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 200).Value = type
        adp.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 200).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adp.Fill(dt)
        If dt.Rows(0).Item(0) Is DBNull.Value Then
        Else
            con.dupcon.Close()
            Return dt
        End If
    End Function
    ''' <summary>
    ''' sqlcon date-range listing, with no type or year filter.
    ''' </summary>
    Public Function loaddgvbtdate_orign(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As New DataTable
        ' With no type or year test, every status 0 entry with a positive amount in the range is
        ' returned, whatever its type or year.
        qry = "select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and (pdate between @fromdate and @todate) and amount >0 order by slno desc"
        Dim adp As New SqlDataAdapter(qry, con.sqlcon)
        adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp.Fill(dt)
        If dt.Rows(0).Item(0) Is DBNull.Value Then
        Else
            con.sqlcon.Close()
            Return dt
        End If
    End Function
    ''' <summary>
    ''' Same query, connection and result checks as loaddgvbtdate.
    ''' </summary>
    Public Function loaddgvbtdate_orign_dup(ByVal fromdate As Date, ByVal todate As Date, ByVal type As String, ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        ' The only difference from loaddgvbtdate is the fina_year parameter cap, 300 instead of
        ' 200. It changes the result only for year strings longer than 200 characters.
        qry = "select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and (pdate between @fromdate and @todate) and fina_year=@fina_year and type=@type and amount >0 order by slno desc"
        Dim adp As New SqlDataAdapter(qry, con.dupcon)
        adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        adp.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 200).Value = type
        adp.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adp.Fill(dt)
        If dt.Rows(0).Item(0) Is DBNull.Value Then
        Else
            con.dupcon.Close()
            Return dt
        End If
    End Function
    ''' <summary>
    ''' Searches dupcon for status 0 entries of one year that have a positive amount, a pdate within
    ''' the range and a purpose matching the LIKE pattern, newest slno first. The pattern is used
    ''' exactly as the caller passes it, so any wildcards must be part of purpose. For example,
    ''' "%rent%" finds any purpose containing rent, "rent%" finds only those starting with it, and
    ''' "rent" alone finds only an exact match.
    ''' </summary>
    Public Function loaddgvbysearch(ByVal purpose As String, ByVal fromdate As Date, ByVal todate As Date, ByVal fyear As String) As DataTable
        Try
            Dim dt As New DataTable
            ' A % or _ inside purpose also acts as a wildcard, so a search for "10_off" also
            ' matches "10Xoff". A purpose that is NULL in the table matches no pattern.
            qry = "select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and (pdate between @fromdate and @todate) and fina_year=@fina_year and purpose like @purpose and amount>0 order by slno desc"
            Dim adp As New SqlDataAdapter(qry, con.dupcon)
            adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            ' The pattern is cut to 100 characters before the server sees it, and that includes
            ' any wildcards the caller put at the end.
            adp.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
            adp.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            adp.Fill(dt)
            ' An empty result makes Rows(0) raise IndexOutOfRangeException, which the Catch below
            ' absorbs, so the function returns Nothing. A DBNull slno in the first row also ends
            ' in Nothing, so Nothing does not tell the two cases apart.
            If dt.Rows(0).Item(0) Is DBNull.Value Then
            Else
                con.dupcon.Close()
                Return dt
            End If
        Catch ex As IndexOutOfRangeException
        End Try
    End Function
    ''' <summary>
    ''' Like loaddgvbysearch, but the type must also match exactly.
    ''' </summary>
    Public Function loaddgvbysearch_type(ByVal purpose As String, ByVal fromdate As Date, ByVal todate As Date, ByVal type As String, ByVal fyear As String) As DataTable
        Try
            Dim dt As New DataTable
            ' The added type=@type test means this search finds only rows whose stored type equals
            ' the one passed, which in this class comes from the type-taking inserts.
            qry = "select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and type=@type and (pdate between @fromdate and @todate) and fina_year=@fina_year and purpose like @purpose and amount>0 order by slno desc"
            Dim adp As New SqlDataAdapter(qry, con.dupcon)
            adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 500).Value = fromdate
            adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 500).Value = todate
            ' Patterns of up to 500 characters pass here, compared with 100 in loaddgvbysearch. A
            ' long pattern can therefore match here and fail there after being cut.
            adp.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
            adp.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
            adp.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 200).Value = fyear
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            adp.Fill(dt)
            If dt.Rows(0).Item(0) Is DBNull.Value Then
            Else
                con.dupcon.Close()
                Return dt
            End If
        Catch ex As IndexOutOfRangeException
        End Try
    End Function
    ''' <summary>
    ''' sqlcon search by purpose and date range, without a year filter. Wildcards in purpose again
    ''' come from the caller.
    ''' </summary>
    Public Function loaddgvbysearchordinary(ByVal purpose As String, ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Try
            Dim dt As New DataTable
            ' The pattern rules are the same as in loaddgvbysearch. For example, "%" alone matches
            ' every non-NULL purpose in the date range, across all years.
            qry = "select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and (pdate between @fromdate and @todate) and purpose like @purpose and amount>0 order by slno desc"
            Dim adp As New SqlDataAdapter(qry, con.sqlcon)
            adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            adp.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            adp.Fill(dt)
            If dt.Rows(0).Item(0) Is DBNull.Value Then
            Else
                con.sqlcon.Close()
                Return dt
            End If
        Catch ex As IndexOutOfRangeException
        End Try
    End Function
    ''' <summary>
    ''' Date-range listing for one year on dupcon, with no purpose filter.
    ''' </summary>
    Public Function loaddgvbysearchcurrentrecord(ByVal fromdate As Date, ByVal todate As Date, ByVal fyear As String) As DataTable
        Try
            Dim dt As New DataTable
            ' Returns the same rows as loaddgvbysearch with the pattern "%", except that "%" skips
            ' rows whose purpose is NULL while this query keeps them.
            qry = "select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and fina_year=@fina_year and (pdate between @fromdate and @todate) and amount>0 order by slno desc"
            Dim adp As New SqlDataAdapter(qry, con.dupcon)
            adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            adp.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 300).Value = fyear
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            adp.Fill(dt)
            ' The If has no body, so any non-empty result is returned whole, even when the first
            ' slno is DBNull. An empty result still raises in Rows(0) and ends in the Catch,
            ' giving Nothing.
            If dt.Rows(0).Item(0) Is DBNull.Value Then
            End If
            con.dupcon.Close()
            Return dt
        Catch ex As IndexOutOfRangeException
        End Try
    End Function
    ''' <summary>
    ''' sqlcon date-range listing without a year filter.
    ''' </summary>
    Public Function loaddgvbysearchcurrentrecordordinary(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Try
            Dim dt As New DataTable
            ' This is loaddgvbysearchcurrentrecord without the year test. Unlike that method, a
            ' DBNull slno in the first row makes this one return Nothing.
            qry = "select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and (pdate between @fromdate and @todate) and amount>0 order by slno desc"
            Dim adp As New SqlDataAdapter(qry, con.sqlcon)
            adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            adp.Fill(dt)
            If dt.Rows(0).Item(0) Is DBNull.Value Then
            Else
                con.sqlcon.Close()
                Return dt
            End If
        Catch ex As IndexOutOfRangeException
        End Try
    End Function
    ''' <summary>
    ''' Runs on sqlcon but filters on type, as the dupcon date listings do.
    ''' </summary>
    Public Function loaddgvbysearchcurrentrecordordinary_dup(ByVal fromdate As Date, ByVal todate As Date, ByVal type As String) As DataTable
        Try
            Dim dt As New DataTable
            ' None of this class's sqlcon inserts writes type, so a row appears here only when its
            ' type equals the one passed through some other route, such as a table default.
            qry = "select slno,pdate,purpose,amount,amounttype from other_expenses where status=0 and (pdate between @fromdate and @todate) and type=@type and amount>0 order by slno desc"
            Dim adp As New SqlDataAdapter(qry, con.sqlcon)
            adp.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            adp.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            adp.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 200).Value = type
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            adp.Fill(dt)
            If dt.Rows(0).Item(0) Is DBNull.Value Then
            Else
                con.sqlcon.Close()
                Return dt
            End If
        Catch ex As IndexOutOfRangeException
        End Try
    End Function
    ''' <summary>
    ''' Collects every distinct purpose on dupcon, across all statuses, years and amounts, including
    ''' rows the listings hide.
    ''' </summary>
    Public Function autocompletesearch() As AutoCompleteStringCollection
        Dim str As New AutoCompleteStringCollection
        ' DISTINCT keeps one entry per purpose value. There is no ORDER BY, so the collection
        ' holds the purposes in whatever order the server returns them.
        qry = "select distinct(purpose) from other_expenses"
        Dim cmd As SqlCommand = New SqlCommand(qry, con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        While (dr.Read)
            ' dr.Item(0) is passed as Object and converted to String by Add.
            str.Add(dr.Item(0))
        End While
        ' The reader is closed before the connection. The purposes have already been copied into
        ' str, so the collection stays usable after both are closed.
        dr.Close()
        con.dupcon.Close()
        Return str
    End Function
    Public Function autocompletesearchordinary() As AutoCompleteStringCollection

    End Function
    ''' <summary>
    ''' Returns, as text, the otherstatus of the status 0 row with this slno. With no row the result
    ''' is Nothing, and with several rows the last one read wins. Any exception, including one from
    ''' opening the connection, is swallowed and also yields Nothing, so Nothing covers both absence
    ''' and failure.
    ''' </summary>
    Public Function selectidfromoe(ByVal slno As Integer) As String
        Try
            ' ids starts as Nothing and changes only inside the loop, which is why a slno with no
            ' status 0 row yields Nothing.
            Dim idsstatus As String
            Dim ids As String
            qry = "select otherstatus from other_expenses where slno=@slno and status=0"
            Dim cmd As SqlCommand = New SqlCommand(qry, con.dupcon)
            ' Each copy numbers its rows separately, so the same slno can point to a different
            ' entry on sqlcon, which selectidfromoriginal reads.
            cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            While (dr.Read)
                ' Assigning the value to a String converts it. A NULL otherstatus arrives as
                ' DBNull, whose conversion raises InvalidCastException, and the Catch turns that
                ' into a Nothing result as well.
                ids = dr.Item(0)
            End While
            dr.Close()
            con.dupcon.Close()
            idsstatus = ids
            Return idsstatus
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' sqlcon counterpart of selectidfromoe, with the same Nothing-on-failure and last-row-wins
    ''' behaviour.
    ''' </summary>
    Public Function selectidfromoriginal(ByVal slno As Integer) As String
        Try
            Dim idsstatus As String
            Dim ids As String
            ' Of this class's sqlcon inserts, only insertdetails1ordinary writes otherstatus, as
            ' 1. For other sqlcon rows the value read here comes from the table.
            qry = "select otherstatus from other_expenses where slno=@slno and status=0"
            Dim cmd As SqlCommand = New SqlCommand(qry, con.sqlcon)
            cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            While (dr.Read)
                ids = dr.Item(0)
            End While
            dr.Close()
            con.sqlcon.Close()
            idsstatus = ids
            Return idsstatus
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Unlike insertdetails, this writes neither otherstatus nor fina_year. The year-filtered
    ''' listings only show this row if the fina_year column gets a matching value by some other
    ''' route.
    ''' </summary>
    Public Function insertotherexpenseswithid(ByVal id As String, ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String) As Integer
        ' The column list and the Add calls below are in different orders. SqlClient binds
        ' parameters by name, so only the names have to agree.
        qry = "INSERT INTO other_expenses(id,pdate, amount,purpose,amounttype)vALUES(@id,@paydate, @amount,@purpose,@amounttype)"
        ' Writes to dupcon. insertotherexpenseswithidordinary makes the same row on sqlcon, and
        ' modifyotherexpenseswithid and its ordinary twin later reach both rows through the id.
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' sqlcon counterpart of insertotherexpenseswithid.
    ''' </summary>
    Public Function insertotherexpenseswithidordinary(ByVal id As String, ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String) As Integer
        qry = "INSERT INTO other_expenses(id,pdate, amount,purpose,amounttype)vALUES(@id,@paydate, @amount,@purpose,@amounttype)"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.sqlcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Links the entry to a purchase through pid, and stores type and fina_year so the dupcon
    ''' listings filtered by type and year can find it.
    ''' </summary>
    Public Function insertotherexpenseswithidduplicate(ByVal id As String, ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal type As String, ByVal pid As Integer, ByVal oeid As String, ByVal fyear As String) As Integer
        ' Through pid, duplication_dup_in_otherexp can find this row and
        ' update_other_expenses_purchse can rewrite it, provided its status is 0.
        qry = "INSERT INTO other_expenses(id,pdate, amount,purpose,amounttype,pid,oeid,type,fina_year)vALUES(@id,@paydate, @amount,@purpose,@amounttype,@pid,@oeid,@type,@fina_year)"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@oeid", SqlDbType.VarChar, 100).Value = oeid
        cmd1.Parameters.Add("@type", SqlDbType.VarChar, 300).Value = type
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Takes the same arguments as insertotherexpenseswithidduplicate, but the value passed as pid
    ''' is written to sid. The row is therefore found later by the sid-keyed methods, such as
    ''' duplication_dup_in_otherexp_sales and update_other_expenses, and not by the pid-keyed ones.
    ''' </summary>
    Public Function insertotherexpenseswithidduplicate1(ByVal id As String, ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal type As String, ByVal pid As Integer, ByVal oeid As String, ByVal fyear As String) As Integer
        qry = "INSERT INTO other_expenses(id,pdate, amount,purpose,amounttype,sid,oeid,type,fina_year)vALUES(@id,@paydate, @amount,@purpose,@amounttype,@sid,@oeid,@type,@fina_year)"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        ' @sid takes the pid argument, so callers put the sid value in the argument named pid.
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@oeid", SqlDbType.VarChar, 100).Value = oeid
        cmd1.Parameters.Add("@type", SqlDbType.VarChar, 300).Value = type
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Purchase-linked insert on dupcon without id, type or oeid.
    ''' </summary>
    Public Function insertotherexpenses(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal pid As Integer, ByVal fyear As String) As Integer
        ' No id, type or otherstatus is written. The type-filtered listings and the id-keyed
        ' modify methods match this row only through table defaults, and
        ' update_other_expenses_purchse reaches it by pid.
        qry = "INSERT INTO other_expenses(pdate, amount,purpose,amounttype,pid,fina_year)vALUES(@paydate, @amount,@purpose,@amounttype,@pid,@fina_year)"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' sqlcon insert with no link column, so no pid or sid is set on this row.
    ''' </summary>
    Public Function insertotherexpenses_orginal(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String) As Integer
        ' No pid, sid or fina_year is written. On sqlcon such a row is found through the listings
        ' by date and purpose, or by slno.
        qry = "INSERT INTO other_expenses(pdate, amount,purpose,amounttype)vALUES(@paydate, @amount,@purpose,@amounttype)"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.sqlcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' sqlcon counterpart of insertotherexpenses, without fina_year.
    ''' </summary>
    Public Function insertotherexpensesordinary(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal pid As Integer) As Integer
        ' Because pid is written, update_other_expenses_orig_purchse and
        ' duplication_orign_in_otherexp can find this sqlcon row.
        qry = "INSERT INTO other_expenses(pdate, amount,purpose,amounttype,pid)vALUES(@paydate, @amount,@purpose,@amounttype,@pid)"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.sqlcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Writes pid, id, type, oeid and fina_year together on dupcon.
    ''' </summary>
    Public Function insertotherexpensesordinary1(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal pid As Integer, ByVal id As String, ByVal type As String, ByVal oeid As String, ByVal fyear As String) As Integer
        ' Writes the same columns as insertotherexpenseswithidduplicate, but the arguments come in
        ' another order: pid is fifth and id sixth here, while that method takes id first and pid
        ' seventh. Moving a caller from one to the other means reordering its arguments.
        qry = "INSERT INTO other_expenses(pdate, amount,purpose,amounttype,pid,id,type,oeid,fina_year)vALUES(@paydate, @amount,@purpose,@amounttype,@pid,@id,@type,@oeid,@fina_year)"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 300).Value = purpose
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd1.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        cmd1.Parameters.Add("@oeid", SqlDbType.VarChar, 100).Value = oeid
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Same columns and connection as insertotherexpensesordinary1, with narrower size limits on
    ''' purpose, id and type.
    ''' </summary>
    Public Function insertotherexpensesordinary2(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal pid As Integer, ByVal id As String, ByVal type As String, ByVal oeid As String, ByVal fyear As String) As Integer
        ' purpose, id and type are cut at 100 characters here, against 300, 500 and 500 in
        ' insertotherexpensesordinary1.
        qry = "INSERT INTO other_expenses(pdate, amount,purpose,amounttype,pid,id,type,oeid,fina_year)VALUES(@paydate, @amount,@purpose,@amounttype,@pid,@id,@type,@oeid,@fina_year)"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd1.Parameters.Add("@type", SqlDbType.VarChar, 100).Value = type
        cmd1.Parameters.Add("@oeid", SqlDbType.VarChar, 100).Value = oeid
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' As in insertotherexpenseswithidduplicate1, the pid argument is stored in the sid column.
    ''' </summary>
    Public Function insertotherexpensesordinary3(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal pid As Integer, ByVal id As String, ByVal type As String, ByVal oeid As String, ByVal fyear As String) As Integer
        ' The only column that differs from insertotherexpensesordinary1 is sid, which takes the
        ' place of pid. duplication_dup_in_otherexp_sales and update_other_expenses therefore find
        ' the row.
        qry = "INSERT INTO other_expenses(pdate, amount,purpose,amounttype,sid,id,type,oeid,fina_year)VALUES(@paydate, @amount,@purpose,@amounttype,@sid,@id,@type,@oeid,@fina_year)"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 300).Value = purpose
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 300).Value = amounttype
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd1.Parameters.Add("@type", SqlDbType.VarChar, 300).Value = type
        cmd1.Parameters.Add("@oeid", SqlDbType.VarChar, 300).Value = oeid
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Runs on the caller's connection and transaction and never opens or closes it, so commit,
    ''' rollback and cleanup belong to the caller. Any exception is swallowed and the function then
    ''' returns 0, the same value as an insert that wrote no row. The caller has to treat 0 as
    ''' failure before committing.
    ''' </summary>
    Public Function insertotherexpensesduplicate(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal sid As Integer, ByVal fyear As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Try
            ' The row is linked by sid, the same key update_salesaccount uses on SALESACCOUNTS.
            ' Because fina_year is set, the dupcon year-filtered listings can show it once its
            ' status is 0.
            qry = "INSERT INTO other_expenses(pdate, amount,purpose,amounttype,sid,fina_year)vALUES(@paydate, @amount,@purpose,@amounttype,@sid,@fina_year)"
            ' The transaction is passed to the command because SqlClient refuses to run a command
            ' on a connection with a pending local transaction unless the command is enlisted in
            ' it. Leaving trans out would raise an exception, which the Catch would turn into 0.
            Dim cmd1 As SqlCommand = New SqlCommand(qry, con1, trans)
            cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
            cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
            cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
            cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
            cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = sid
            cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
            ' con1 has to be open already. On a closed connection ExecuteNonQuery raises, and the
            ' result is again 0.
            i = cmd1.ExecuteNonQuery
            Return i
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Any exception, including one from Open, is swallowed, and the function returns 0, the same
    ''' as an insert that wrote no row.
    ''' </summary>
    Public Function insertotherexpensesOrginal(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal sid As Integer) As Integer
        Try
            ' This sqlcon write runs outside any transaction and commits on its own, so a rollback
            ' of the caller's transaction used with insertotherexpensesduplicate does not undo it.
            qry = "INSERT INTO other_expenses(pdate, amount,purpose,amounttype,sid)vALUES(@paydate, @amount,@purpose,@amounttype,@sid)"
            Dim cmd1 As SqlCommand = New SqlCommand(qry, con.sqlcon)
            cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
            cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
            cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
            cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
            cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = sid
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            i = cmd1.ExecuteNonQuery
            con.sqlcon.Close()
            Return i
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Updates only the row matching customer and sid that has status 0 and sstate 1. Paidamt,
    ''' BalAmt and camt are assigned the given values, not added to them, so callers pass the new
    ''' totals.
    ''' </summary>
    Public Function update_salesaccount(ByVal dealer As String, ByVal balamt As Double, ByVal paidamt As Double, ByVal camt As Double, ByVal dop As Date, ByVal sid As Integer, ByVal chno As String, ByVal bank As String, ByVal mode As String, ByVal fyear As String) As Integer
        ' All four conditions must hold. The right sid with a different customer name matches
        ' nothing and returns 0, and no error is raised.
        Dim cmd1 As SqlCommand = New SqlCommand("Update  SALESACCOUNTS set  dop=@dop, Paidamt=@Paidamt,BalAmt=@BalAmt,camt=@camt,Chno=@chno,Bankname=@Bankname,mode=@mode,fina_year=@fina_year where Customer=@Customer and sid=@sid and status=0 and sstate=@sstate", con.dupcon)
        cmd1.Parameters.Add("@Customer", SqlDbType.VarChar, 100).Value = dealer
        cmd1.Parameters.Add("@balamt", SqlDbType.Money, 100).Value = balamt
        cmd1.Parameters.Add("@paidamt", SqlDbType.Money, 100).Value = paidamt
        cmd1.Parameters.Add("@camt", SqlDbType.Money, 100).Value = camt
        cmd1.Parameters.Add("@dop", SqlDbType.DateTime, 100).Value = dop
        cmd1.Parameters.Add("@chno", SqlDbType.VarChar, 100).Value = chno
        cmd1.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bank
        cmd1.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        ' sstate is always 1, so rows whose sstate is not set are never updated here.
        cmd1.Parameters.Add("@sstate", SqlDbType.Bit, 10).Value = 1
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = sid
        ' fina_year is rewritten together with the amounts, so the account row moves to the passed
        ' year within the same update.
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' A count of 2 or more means several rows share this customer, sid, status and sstate, and
        ' all of them received the same amounts.
        Dim i As Integer = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Same as update_salesaccount, and also writes branch, account number and cheque date.
    ''' </summary>
    Public Function update_salesaccount1(ByVal dealer As String, ByVal balamt As Double, ByVal paidamt As Double, ByVal camt As Double, ByVal dop As Date, _
                                              ByVal sid As Integer, ByVal chno As String, ByVal bank As String, ByVal mode As String, ByVal branch As String, ByVal accno As String, ByVal chdate As Date, ByVal fyear As String) As Integer
        Dim cmd1 As SqlCommand = New SqlCommand("Update  SALESACCOUNTS set  dop=@dop, Paidamt=@Paidamt,BalAmt=@BalAmt,camt=@camt,Chno=@chno,Bankname=@Bankname,mode=@mode,branch=@branch,accno=@accno,chdate=@chdate,fina_year=@fina_year where Customer=@Customer and sid=@sid and status=0 and sstate=@sstate", con.dupcon)
        cmd1.Parameters.Add("@Customer", SqlDbType.VarChar, 500).Value = dealer
        cmd1.Parameters.Add("@balamt", SqlDbType.Money, 100).Value = balamt
        cmd1.Parameters.Add("@paidamt", SqlDbType.Money, 100).Value = paidamt
        cmd1.Parameters.Add("@camt", SqlDbType.Money, 100).Value = camt
        cmd1.Parameters.Add("@dop", SqlDbType.DateTime, 100).Value = dop
        cmd1.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd1.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bank
        cmd1.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        cmd1.Parameters.Add("@sstate", SqlDbType.Bit, 10).Value = 1
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = sid
        cmd1.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd1.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        ' chdate is a plain Date, so this method always writes a date into the column and never
        ' NULL. An unset Date.MinValue is refused as outside the datetime range.
        cmd1.Parameters.Add("@chdate", SqlDbType.DateTime, 500).Value = chdate
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim i As Integer = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Keyed by sid, so every status 0 other_expenses row linked to that sale gets the same values,
    ''' not one entry.
    ''' </summary>
    Public Function update_other_expenses(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal sid As Integer, ByVal fyear As String) As Integer
        ' Every status 0 row with this sid gets the same pdate, amount, purpose, amounttype and
        ' year. For example, two rows of 100 and 50 linked to one sid both take the passed amount;
        ' it is not split between them.
        qry = "Update other_expenses set pdate=@paydate, amount=@amount,purpose=@purpose,amounttype=@amounttype,fina_year=@fina_year where   sid=@sid and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 10).Value = sid
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery()
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Needs both id and sid to match a status 0 bank_details row.
    ''' </summary>
    Public Function update_bank_details(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, _
                                            ByVal amount As Double, ByVal amounttype As String, ByVal sid As Integer, ByVal chno As String, ByVal bank As String, ByVal chdate As Date, ByVal fyear As String) As Integer
        ' Both keys must match. An id that belongs to a different sid changes nothing and returns
        ' 0.
        qry = "update bank_details set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,Chno=@chno,Bankname=@Bankname,chdate=@chdate,fina_year=@fina_year where id=@id  and  sid=@sid and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        cmd1.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd1.Parameters.Add("@Bankname", SqlDbType.VarChar, 500).Value = bank
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = sid
        cmd1.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery()
        con.dupcon.Close()
        Return i
    End Function
    Public Function update_bank_details_orig_sales1(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal pid As Integer, ByVal chno As String, ByVal bank As String, ByVal cashstate As Integer, ByVal checkstate As Integer, ByVal chdate As Date, ByVal branch As String, ByVal accno As String, ByVal fyear As String) As Integer
        qry = "update bank_details set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,Chno=@chno,Bankname=@Bankname,cashstate=@cashstate,checkstate=@checkstate,chdate=@chdate ,branch=@branch,accno=@accno,fina_year=@fina_year where id=@id  and sid=@sid and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 300).Value = purpose
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 300).Value = amounttype
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@chno", SqlDbType.VarChar, 300).Value = chno
        cmd1.Parameters.Add("@Bankname", SqlDbType.VarChar, 300).Value = bank
        cmd1.Parameters.Add("@cashstate", SqlDbType.Bit, 100).Value = cashstate
        cmd1.Parameters.Add("@checkstate", SqlDbType.Bit, 100).Value = checkstate
        cmd1.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd1.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd1.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery()
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Unlike update_salesaccount, the WHERE clause has no status filter. Any row with this
    ''' customer, sid and sstate 1 is updated, whatever its status.
    ''' </summary>
    Public Function update_salesaccount_orig(ByVal dealer As String, ByVal balamt As Double, ByVal paidamt As Double, ByVal camt As Double, ByVal dop As Date, _
                                              ByVal sid As Integer, ByVal chno As String, ByVal bank As String, ByVal mode As String) As Integer
        Dim cmd1 As SqlCommand = New SqlCommand("Update  SALESACCOUNTS set  dop=@dop, Paidamt=@Paidamt,BalAmt=@BalAmt,camt=@camt,Chno=@chno,Bankname=@Bankname,mode=@mode where Customer=@Customer and sid=@sid and sstate=@sstate", con.sqlcon)
        cmd1.Parameters.Add("@Customer", SqlDbType.VarChar, 100).Value = dealer
        cmd1.Parameters.Add("@balamt", SqlDbType.Money, 100).Value = balamt
        cmd1.Parameters.Add("@paidamt", SqlDbType.Money, 100).Value = paidamt
        cmd1.Parameters.Add("@camt", SqlDbType.Money, 100).Value = camt
        cmd1.Parameters.Add("@dop", SqlDbType.DateTime, 100).Value = dop
        cmd1.Parameters.Add("@sstate", SqlDbType.Bit, 10).Value = 1
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = sid
        cmd1.Parameters.Add("@chno", SqlDbType.VarChar, 100).Value = chno
        cmd1.Parameters.Add("@Bankname", SqlDbType.VarChar, 100).Value = bank
        cmd1.Parameters.Add("@mode", SqlDbType.VarChar, 100).Value = mode
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim i As Integer = cmd1.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' sqlcon counterpart of update_other_expenses. Every status 0 row with this sid is updated and
    ''' fina_year is untouched.
    ''' </summary>
    Public Function update_other_expenses_orig(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal sid As Integer) As Integer
        qry = "Update other_expenses set pdate=@paydate, amount=@amount,purpose=@purpose,amounttype=@amounttype where  sid=@sid and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.sqlcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 10).Value = sid
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd1.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' sqlcon counterpart of update_bank_details, without fina_year.
    ''' </summary>
    Public Function update_bank_details_orig(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, _
                                          ByVal amount As Double, ByVal amounttype As String, ByVal sid As Integer, ByVal chno As String, ByVal bank As String, ByVal chdate As Date) As Integer
        ' id and sid must both match, as in update_bank_details. cashstate and checkstate are not
        ' written on this path.
        qry = "update bank_details set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,Chno=@chno,Bankname=@Bankname,chdate=@chdate where id=@id  and sid=@sid and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.sqlcon)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = sid
        cmd1.Parameters.Add("@chno", SqlDbType.VarChar, 100).Value = chno
        cmd1.Parameters.Add("@Bankname", SqlDbType.VarChar, 100).Value = bank
        cmd1.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd1.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' PURCHASEACCOUNTS names its columns Dealer and Cno where SALESACCOUNTS uses Customer and
    ''' Chno. Only the status 0 row with pstate 1 for this dealer and pid is updated, and the
    ''' amounts are assigned rather than added.
    ''' </summary>
    Public Function update_purchseaccount(ByVal dealer As String, ByVal balamt As Double, ByVal paidamt As Double, ByVal camt As Double, ByVal dop As Date, _
                                              ByVal pid As Integer, ByVal chno As String, ByVal bank As String, ByVal mode As String, ByVal fyear As String) As Integer
        ' pstate is fixed at 1 in the same way update_salesaccount fixes sstate, so a purchase
        ' account row whose pstate is not 1 is never updated here.
        Dim cmd1 As SqlCommand = New SqlCommand("Update  PURCHASEACCOUNTS set  dop=@dop, Paidamt=@Paidamt,BalAmt=@BalAmt,camt=@camt,Cno=@cno,Bankname=@Bankname,mode=@mode,fina_year=@fina_year where Dealer=@Dealer and pid=@pid and status=0 and pstate=@pstate", con.dupcon)
        cmd1.Parameters.Add("@Dealer", SqlDbType.VarChar, 100).Value = dealer
        cmd1.Parameters.Add("@balamt", SqlDbType.Money, 100).Value = balamt
        cmd1.Parameters.Add("@paidamt", SqlDbType.Money, 100).Value = paidamt
        cmd1.Parameters.Add("@camt", SqlDbType.Money, 100).Value = camt
        cmd1.Parameters.Add("@dop", SqlDbType.DateTime, 100).Value = dop
        cmd1.Parameters.Add("@cno", SqlDbType.VarChar, 100).Value = chno
        cmd1.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bank
        cmd1.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        cmd1.Parameters.Add("@pstate", SqlDbType.Bit, 10).Value = 1
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' As on the sales side, a count above 1 means several status 0 rows share this dealer, pid
        ' and pstate, and all of them were set to the same amounts.
        Dim i As Integer = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Keyed by pid, so every status 0 row linked to that purchase gets the same values.
    ''' </summary>
    Public Function update_other_expenses_purchse(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal pid As Integer, ByVal fyear As String) As Integer
        ' pid is the key. Rows written by insertotherexpenses, insertotherexpenseswithidduplicate
        ' and insertotherexpensesordinary1 and 2 can be reached here, while rows linked only by
        ' sid cannot.
        qry = "Update other_expenses set pdate=@paydate, amount=@amount,purpose=@purpose,amounttype=@amounttype,fina_year=@fina_year where  pid=@pid and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 10).Value = pid
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery()
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Needs both id and pid to match a status 0 row. cashstate and checkstate go into Bit
    ''' parameters, so any non-zero value is stored as 1.
    ''' </summary>
    Public Function update_bank_details_purchse(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, _
                                            ByVal amount As Double, ByVal amounttype As String, ByVal pid As Integer, ByVal chno As String, ByVal bank As String, ByVal cashstate As Integer, ByVal checkstate As Integer, ByVal chdate As Date, ByVal fyear As String) As Integer
        ' On this path bank_details is found by pid, while update_bank_details searches by sid. A
        ' row that has only a sid set cannot be reached here.
        qry = "update bank_details set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,Chno=@chno,Bankname=@Bankname,cashstate=@cashstate,checkstate=@checkstate,chdate=@chdate,fina_year=@fina_year where id=@id  and pid=@pid and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@chno", SqlDbType.VarChar, 100).Value = chno
        cmd1.Parameters.Add("@Bankname", SqlDbType.VarChar, 100).Value = bank
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@cashstate", SqlDbType.Bit, 100).Value = cashstate
        cmd1.Parameters.Add("@checkstate", SqlDbType.Bit, 100).Value = checkstate
        cmd1.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery()
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Unlike update_purchseaccount, the WHERE clause has no status filter, only dealer, pid and
    ''' pstate 1.
    ''' </summary>
    Public Function update_purchseaccount_orig(ByVal dealer As String, ByVal balamt As Double, ByVal paidamt As Double, ByVal camt As Double, ByVal dop As Date, _
                                             ByVal pid As Integer, ByVal chno As String, ByVal bank As String, ByVal mode As String) As Integer
        Dim cmd1 As SqlCommand = New SqlCommand("Update  PURCHASEACCOUNTS set  dop=@dop, Paidamt=@Paidamt,BalAmt=@BalAmt,camt=@camt,Cno=@cno,Bankname=@Bankname,mode=@mode where Dealer=@Dealer and pid=@pid and pstate=@pstate", con.sqlcon)
        cmd1.Parameters.Add("@Dealer", SqlDbType.VarChar, 100).Value = dealer
        cmd1.Parameters.Add("@balamt", SqlDbType.Money, 100).Value = balamt
        cmd1.Parameters.Add("@paidamt", SqlDbType.Money, 100).Value = paidamt
        cmd1.Parameters.Add("@camt", SqlDbType.Money, 100).Value = camt
        cmd1.Parameters.Add("@dop", SqlDbType.DateTime, 100).Value = dop
        cmd1.Parameters.Add("@pstate", SqlDbType.Bit, 10).Value = 1
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@cno", SqlDbType.VarChar, 100).Value = chno
        cmd1.Parameters.Add("@Bankname", SqlDbType.VarChar, 100).Value = bank
        cmd1.Parameters.Add("@mode", SqlDbType.VarChar, 100).Value = mode
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim i As Integer = cmd1.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Runs on dupcon and writes fina_year, branch, account number and cheque date. Unlike
    ''' update_purchseaccount, the WHERE clause has no status filter.
    ''' </summary>
    Public Function update_purchseaccount_orig1(ByVal dealer As String, ByVal balamt As Double, ByVal paidamt As Double, ByVal camt As Double, ByVal dop As Date, _
                                             ByVal pid As Integer, ByVal chno As String, ByVal bank As String, ByVal mode As String, ByVal branch As String, ByVal accno As String, ByVal chdate As Date, ByVal fyear As String) As Integer
        Dim cmd1 As SqlCommand = New SqlCommand("Update  PURCHASEACCOUNTS set  dop=@dop, Paidamt=@Paidamt,BalAmt=@BalAmt,camt=@camt,Cno=@cno,Bankname=@Bankname,mode=@mode,branch=@branch,accno=@accno,chdate=@chdate,fina_year=@fina_year where Dealer=@Dealer and pid=@pid and pstate=@pstate", con.dupcon)
        cmd1.Parameters.Add("@Dealer", SqlDbType.VarChar, 100).Value = dealer
        cmd1.Parameters.Add("@balamt", SqlDbType.Money, 100).Value = balamt
        cmd1.Parameters.Add("@paidamt", SqlDbType.Money, 100).Value = paidamt
        cmd1.Parameters.Add("@camt", SqlDbType.Money, 100).Value = camt
        cmd1.Parameters.Add("@dop", SqlDbType.DateTime, 100).Value = dop
        cmd1.Parameters.Add("@pstate", SqlDbType.Bit, 10).Value = 1
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@cno", SqlDbType.VarChar, 100).Value = chno
        cmd1.Parameters.Add("@Bankname", SqlDbType.VarChar, 100).Value = bank
        cmd1.Parameters.Add("@mode", SqlDbType.VarChar, 100).Value = mode
        cmd1.Parameters.Add("@branch", SqlDbType.VarChar, 100).Value = branch
        cmd1.Parameters.Add("@accno", SqlDbType.VarChar, 100).Value = accno
        cmd1.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' With no status test, this count can include rows whose status is non-zero.
        Dim i As Integer = cmd1.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' sqlcon counterpart of update_other_expenses_purchse. Every status 0 row with this pid is
    ''' updated.
    ''' </summary>
    Public Function update_other_expenses_orig_purchse(ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal pid As Integer) As Integer
        qry = "Update other_expenses set pdate=@paydate, amount=@amount,purpose=@purpose,amounttype=@amounttype where  pid=@pid and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.sqlcon)
        cmd1.Parameters.Add("@paydate", SqlDbType.DateTime, 100).Value = paydate
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 10).Value = pid
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd1.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' sqlcon counterpart of update_bank_details_purchse, without fina_year.
    ''' </summary>
    Public Function update_bank_details_orig_purchse(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, _
                                            ByVal amount As Double, ByVal amounttype As String, ByVal pid As Integer, ByVal chno As String, ByVal bank As String, ByVal cashstate As Integer, ByVal checkstate As Integer, ByVal chdate As Date) As Integer
        qry = "update bank_details set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,Chno=@chno,Bankname=@Bankname,cashstate=@cashstate,checkstate=@checkstate,chdate=@chdate where id=@id  and pid=@pid and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.sqlcon)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@chno", SqlDbType.VarChar, 100).Value = chno
        cmd1.Parameters.Add("@Bankname", SqlDbType.VarChar, 100).Value = bank
        cmd1.Parameters.Add("@cashstate", SqlDbType.Bit, 100).Value = cashstate
        cmd1.Parameters.Add("@checkstate", SqlDbType.Bit, 100).Value = checkstate
        cmd1.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd1.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Runs on dupcon and writes branch, account number and fina_year along with the bank fields.
    ''' </summary>
    Public Function update_bank_details_orig_purchse1(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, _
                                            ByVal amount As Double, ByVal amounttype As String, ByVal pid As Integer, ByVal chno As String, ByVal bank As String, ByVal cashstate As Integer, ByVal checkstate As Integer, ByVal chdate As Date, ByVal branch As String, ByVal accno As String, ByVal fyear As String) As Integer
        ' The WHERE clause is the same as in update_bank_details_purchse, so rows are found by id
        ' and pid. This variant also writes branch and accno, with caps of 300 characters on most
        ' text fields.
        qry = "update bank_details set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,Chno=@chno,Bankname=@Bankname,cashstate=@cashstate,checkstate=@checkstate,chdate=@chdate ,branch=@branch,accno=@accno,fina_year=@fina_year where id=@id  and pid=@pid and status=0"
        Dim cmd1 As SqlCommand = New SqlCommand(qry, con.dupcon)
        cmd1.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd1.Parameters.Add("@purpose", SqlDbType.VarChar, 300).Value = purpose
        cmd1.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd1.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd1.Parameters.Add("@amounttype", SqlDbType.VarChar, 300).Value = amounttype
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd1.Parameters.Add("@chno", SqlDbType.VarChar, 300).Value = chno
        cmd1.Parameters.Add("@Bankname", SqlDbType.VarChar, 300).Value = bank
        cmd1.Parameters.Add("@cashstate", SqlDbType.Bit, 100).Value = cashstate
        cmd1.Parameters.Add("@checkstate", SqlDbType.Bit, 100).Value = checkstate
        cmd1.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd1.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd1.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd1.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        i = cmd1.ExecuteNonQuery()
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Returns "exist" when dupcon's bank_details holds at least one status 0 row for this pid,
    ''' otherwise Nothing. Callers compare against that exact literal.
    ''' </summary>
    Public Function duplication_dup(ByVal pid As Integer) As String
        Dim str As String
        ' Only the presence of a row matters. Selecting pid itself gives the loop a value to test,
        ' and any number of matching rows produces the same "exist".
        Dim cmd1 As SqlCommand = New SqlCommand("Select pid from bank_details where pid=@pid and status=0", con.dupcon)
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 200).Value = pid
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd1.ExecuteReader
        While (dr.Read)
            ' The WHERE clause already limits rows to this pid, so any row read sets the result.
            If pid = dr.Item(0) Then
                str = "exist"
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        ' str is a local String that starts as Nothing and is set only inside the loop. With no
        ' row it is returned as Nothing, not as an empty string.
        Return str
    End Function
    ''' <summary>
    ''' Same check as duplication_dup, run on sqlcon.
    ''' </summary>
    Public Function duplication_orign(ByVal pid As Integer) As String
        Dim str As String
        ' The same query runs on sqlcon. A row can exist on one copy and not the other, so this
        ' check and duplication_dup can give different answers for one pid.
        Dim cmd1 As SqlCommand = New SqlCommand("Select pid from bank_details where pid=@pid and status=0", con.sqlcon)
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 200).Value = pid
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd1.ExecuteReader
        While (dr.Read)
            ' dr.Item(0) is an Object, so the = is late-bound and compares the two numbers by
            ' value. It is true for every row the WHERE clause returns.
            If pid = dr.Item(0) Then
                str = "exist"
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Same query and connection as duplication_dup.
    ''' </summary>
    Public Function duplication_orign1(ByVal pid As Integer) As String
        Dim str As String
        Dim cmd1 As SqlCommand = New SqlCommand("Select pid from bank_details where pid=@pid and status=0", con.dupcon)
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 200).Value = pid
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd1.ExecuteReader
        While (dr.Read)
            If pid = dr.Item(0) Then
                str = "exist"
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Same query and connection as duplication_dup_sales, keyed by sid.
    ''' </summary>
    Public Function duplication_orign2(ByVal sid As Integer) As String
        Dim str As String
        ' This finds the bank_details rows that update_bank_details and
        ' update_bank_details_orig_sales1 can change by sid, although those updates also require
        ' the id to match.
        Dim cmd1 As SqlCommand = New SqlCommand("Select sid from bank_details where sid=@sid and status=0", con.dupcon)
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 200).Value = sid
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd1.ExecuteReader
        While (dr.Read)
            If sid = dr.Item(0) Then
                str = "exist"
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Same query and connection as duplication_dup_in_otherexp_sales.
    ''' </summary>
    Public Function duplication_orign_other(ByVal sid As Integer) As String
        Dim str As String
        ' This finds the rows update_other_expenses changes, since both select status 0
        ' other_expenses rows by sid.
        Dim cmd1 As SqlCommand = New SqlCommand("Select sid from other_expenses where sid=@sid and status=0", con.dupcon)
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 200).Value = sid
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd1.ExecuteReader
        While (dr.Read)
            If sid = dr.Item(0) Then
                str = "exist"
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Returns "exist" when dupcon's other_expenses holds a status 0 row for this pid, otherwise
    ''' Nothing.
    ''' </summary>
    Public Function duplication_dup_in_otherexp(ByVal pid As Integer) As String
        Dim str As String
        ' This finds the same rows update_other_expenses_purchse changes, since both select status
        ' 0 rows by pid.
        Dim cmd1 As SqlCommand = New SqlCommand("Select pid from other_expenses where pid=@pid and status=0", con.dupcon)
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 200).Value = pid
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd1.ExecuteReader
        While (dr.Read)
            If pid = dr.Item(0) Then
                str = "exist"
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Same check as duplication_dup_in_otherexp, run on sqlcon.
    ''' </summary>
    Public Function duplication_orign_in_otherexp(ByVal pid As Integer) As String
        Dim str As String
        ' Among this class's inserts, only insertotherexpensesordinary writes pid on sqlcon.
        Dim cmd1 As SqlCommand = New SqlCommand("Select pid from other_expenses where pid=@pid and status=0", con.sqlcon)
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 200).Value = pid
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd1.ExecuteReader
        While (dr.Read)
            If pid = dr.Item(0) Then
                str = "exist"
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Same query and connection as duplication_dup_in_otherexp.
    ''' </summary>
    Public Function duplication_orign_in_otherexp1(ByVal pid As Integer) As String
        Dim str As String
        Dim cmd1 As SqlCommand = New SqlCommand("Select pid from other_expenses where pid=@pid and status=0", con.dupcon)
        cmd1.Parameters.Add("@pid", SqlDbType.BigInt, 200).Value = pid
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd1.ExecuteReader
        While (dr.Read)
            If pid = dr.Item(0) Then
                str = "exist"
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Returns "exist" when dupcon's bank_details holds a status 0 row for this sid, otherwise
    ''' Nothing.
    ''' </summary>
    Public Function duplication_dup_sales(ByVal sid As Integer) As String
        Dim str As String
        ' The update that edits these bank_details rows, update_bank_details, also needs the id to
        ' match. A sid found here does not by itself mean that update will change a row.
        Dim cmd1 As SqlCommand = New SqlCommand("Select sid from bank_details where sid=@sid and status=0", con.dupcon)
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 200).Value = sid
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd1.ExecuteReader
        While (dr.Read)
            If sid = dr.Item(0) Then
                str = "exist"
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Same check as duplication_dup_sales, run on sqlcon.
    ''' </summary>
    Public Function duplication_orign_sales(ByVal sid As Integer) As String
        Dim str As String
        Dim cmd1 As SqlCommand = New SqlCommand("Select sid from bank_details where sid=@sid and status=0", con.sqlcon)
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 200).Value = sid
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd1.ExecuteReader
        While (dr.Read)
            If sid = dr.Item(0) Then
                str = "exist"
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Returns "exist" when dupcon's other_expenses holds a status 0 row for this sid, otherwise
    ''' Nothing.
    ''' </summary>
    Public Function duplication_dup_in_otherexp_sales(ByVal sid As Integer) As String
        Dim str As String
        ' Among this class's dupcon inserts, insertotherexpenseswithidduplicate1 and
        ' insertotherexpensesordinary3 write sid, so their rows are found here once their status
        ' is 0.
        Dim cmd1 As SqlCommand = New SqlCommand("Select sid from other_expenses where sid=@sid and status=0", con.dupcon)
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 200).Value = sid
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd1.ExecuteReader
        While (dr.Read)
            If sid = dr.Item(0) Then
                str = "exist"
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return str
    End Function
    ''' <summary>
    ''' Same check as duplication_dup_in_otherexp_sales, run on sqlcon.
    ''' </summary>
    Public Function duplication_orign_in_otherexp_sales(ByVal sid As Integer) As String
        Dim str As String
        ' Among this class's inserts, only insertotherexpensesOrginal writes sid on sqlcon.
        Dim cmd1 As SqlCommand = New SqlCommand("Select sid from other_expenses where sid=@sid and status=0", con.sqlcon)
        cmd1.Parameters.Add("@sid", SqlDbType.BigInt, 200).Value = sid
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd1.ExecuteReader
        While (dr.Read)
            If sid = dr.Item(0) Then
                str = "exist"
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return str
    End Function
End Class
