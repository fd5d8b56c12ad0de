' Reads and writes cash, cheque and bank-balance records in the SQL Server tables bank_details,
' other_expenses, bank_detailsnew, bankcreation, balance and TranscationHistory, always through
' parameterized commands. The methods come in two groups. Methods that take no connection build a
' command on con.sqlcon or con.dupcon, open it when its State is Closed, run one statement and
' then close it. Methods that take con1 and trans enlist in a transaction the caller has already
' begun; none of them commits or rolls back, so the caller owns that work and must keep con1 open.
' Many methods share the fields qry and i, and most queries see only rows with status=0, because
' status=1 marks a soft delete.
Imports System.Data.SqlClient
Public Class bankdetailsclass
    ''' <summary>
    ''' Supplies the two connections used here: sqlcon for most of the bank_details and
    ''' other_expenses methods, and dupcon for the bank list, balance and history lookups. Methods
    ''' that take con1 run their command on con1 instead.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Holds the SQL text of the command being built. Each method assigns it just before creating
    ''' its command, so its value matters only between those two lines and is overwritten by the
    ''' next call.
    ''' </summary>
    Dim qry As String
    ''' <summary>
    ''' A shared slot for row counts and for fetchcode's next number. No method resets it before
    ''' use, so only the value a method has just returned has meaning; some methods declare a local
    ''' i that hides this field.
    ''' </summary>
    Dim i As Integer

    ''' <summary>
    ''' Adds one bank_details row inside the caller's transaction. Unlike insertdetailssales, it
    ''' also stores invoiceno and does not touch the connection state. It returns the number of rows
    ''' affected, and any SQL error propagates so the caller can roll back trans.
    ''' </summary>
    Function insertdetails(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal bank As String, ByVal chdate As Date, ByVal distributer As String, ByVal cno As String, ByVal type As Integer, ByVal invoiceno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "insert into bank_details(id,pdate,purpose,amount,amounttype,bank,chdate,distributer,cno,type,invoiceno)values(@id,@pdate,@purpose,@amount,@amounttype,@bank,@chdate,@distributer,@cno,@type,@invoiceno)"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@pdate", SqlDbType.VarChar, 500).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        ' A money parameter keeps four decimal places, so the Double amount is rounded to that
        ' scale when it is sent.
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 500).Value = distributer
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = cno
        ' A Bit parameter turns an Integer into a boolean, so 0 stores 0 and any other value
        ' stores 1.
        cmd.Parameters.Add("@type", SqlDbType.Bit, 1).Value = type
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        ' The command carries trans because SqlClient refuses to run a command on a connection
        ' with a pending local transaction unless the command is enlisted in it.
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Rewrites date, amount, purpose, cheque number, cheque date and bank for the live rows that
    ''' have the given id. A soft-deleted row is left unchanged and gives 0, and if several live
    ''' rows share the id, all of them are updated and counted.
    ''' </summary>
    Function modifybankdetails(ByVal id As String, ByVal pdate As Date, ByVal amount As Double, ByVal purpose As String, ByVal cno As String, ByVal chdate As Date, ByVal bank As String) As Integer
        qry = "update bank_details  set pdate=@pdate,amount=@amount,purpose=@purpose,cno=@cno,chdate=@chdate,bank=@bank where id=@id and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = cno
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        ' The connection is opened only when it is Closed, so one left open elsewhere is used as
        ' it is. The Close after the command shuts it either way.
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Does the same update as modifybankdetails but leaves purpose as stored. Use it when an edit
    ''' of the amount or the cheque data must keep the existing description.
    ''' </summary>
    Function modifybankdetailswithoutpurpose(ByVal id As String, ByVal pdate As Date, ByVal amount As Double, ByVal cno As String, ByVal chdate As Date, ByVal bank As String) As Integer
        qry = "update bank_details  set pdate=@pdate,amount=@amount,cno=@cno,chdate=@chdate,bank=@bank where id=@id and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = cno
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' A self-contained form of insertdetails: it opens and closes con.sqlcon itself, so it belongs
    ''' to no caller transaction. It has no invoiceno parameter, and that column is left out of the
    ''' insert.
    ''' </summary>
    Function insertdetailssales(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal bank As String, ByVal chdate As Date, ByVal distributer As String, ByVal cno As String, ByVal type As Integer) As Integer
        qry = "insert into bank_details(id,pdate,purpose,amount,amounttype,bank,chdate,distributer,cno,type)values(@id,@pdate,@purpose,@amount,@amounttype,@bank,@chdate,@distributer,@cno,@type)"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@pdate", SqlDbType.VarChar, 500).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 500).Value = distributer
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = cno
        cmd.Parameters.Add("@type", SqlDbType.Bit, 10).Value = type
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    Function insertdetailspurchaseaccounts(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal bank As String, ByVal chdate As Date, ByVal distributer As String, ByVal cno As String) As Integer
        ' The type column is written as the literal 1 in the SQL rather than as a parameter, so
        ' every row this method adds carries type 1.
        qry = "insert into bank_details(id,pdate,purpose,amount,amounttype,bank,chdate,distributer,cno,type)values(@id,@pdate,@purpose,@amount,@amounttype,@bank,@chdate,@distributer,@cno,1)"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@pdate", SqlDbType.VarChar, 500).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 500).Value = distributer
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = cno
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Writes to other_expenses instead of bank_details and sets only id, date, purpose, amount and
    ''' amounttype. It inserts without looking for an existing id; checkinvoicenoexistsother reports
    ''' whether a live row with that id is already there.
    ''' </summary>
    Function insertotherexpenses(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String) As Integer
        qry = "insert into other_expenses(id,pdate,purpose,amount,amounttype)values(@id,@pdate,@purpose,@amount,@amounttype)"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@pdate", SqlDbType.VarChar, 500).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Inserts a bank_details row with no id, bank, cheque or distributer values. Only date,
    ''' purpose, amount and amounttype are given, and the table supplies every other column.
    ''' </summary>
    Function insertdetailsduplicate(ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String) As Integer
        qry = "insert into bank_details(pdate,purpose,amount,amounttype)values(@pdate,@purpose,@amount,@amounttype)"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@pdate", SqlDbType.VarChar, 500).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose

        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function
    Function insertdetails1(ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String) As Integer
        ' Same insert as insertdetailsduplicate except that otherstatus is written as the literal
        ' 1, so rows added here can be told apart from that method's rows by otherstatus.
        qry = "insert into bank_details(pdate,purpose,amount,amounttype,otherstatus)values(@pdate,@purpose,@amount,@amounttype,1)"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@pdate", SqlDbType.VarChar, 500).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose

        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Edits by slno rather than by id, so at most the rows with that serial change. A soft-deleted
    ''' row (status not 0) is untouched and the result is 0. Unlike modifybankdetails, this method
    ''' also rewrites amounttype, which can move a row between the Debit, Credit, Income or Expense
    ''' totals.
    ''' </summary>
    Function modifydetails(ByVal slno As Integer, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String) As Integer
        qry = "update bank_details  set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype where slno=@slno and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i

    End Function
    ''' <summary>
    ''' Changes only pdate and amount of the live other_expenses rows with the given id. Purpose and
    ''' amounttype stay as insertotherexpenses wrote them.
    ''' </summary>
    Function modifyotherexpensesdetails(ByVal id As String, ByVal pdate As Date, ByVal amount As Double) As Integer
        qry = "update other_expenses  set pdate=@pdate,amount=@amount where id=@id and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Returns 1 when at least one live bank_details row has this id, and 0 otherwise. HasRows is
    ''' enough for the answer, so no row is actually read.
    ''' </summary>
    Function checkinvoicenoexists(ByVal id As String) As Integer
        Dim count As Integer = 0
        Dim dr As SqlClient.SqlDataReader
        qry = "select * from bank_details where id=@id and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        If dr.HasRows Then
            count = 1
        Else
            count = 0
        End If
        ' The reader is closed before the connection. Without MARS, an open reader blocks any
        ' other command on the same connection.
        dr.Close()
        con.sqlcon.Close()
        Return count
    End Function
    ''' <summary>
    ''' Performs the same existence test as checkinvoicenoexists, against other_expenses.
    ''' </summary>
    Function checkinvoicenoexistsother(ByVal id As String) As Integer
        Dim count As Integer = 0
        Dim dr As SqlClient.SqlDataReader
        qry = "select * from other_expenses where id=@id and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        If dr.HasRows Then
            count = 1
        Else
            count = 0
        End If
        dr.Close()
        con.sqlcon.Close()
        Return count
    End Function
    ''' <summary>
    ''' Predicts the next slno as MAX(slno)+1, or 1 when the table is empty. Soft-deleted rows count
    ''' toward the maximum because there is no status filter. For example, slnos 1, 2 and 5 give 6.
    ''' </summary>
    Function fetchcode() As Integer
        qry = "select max(slno) from bank_details"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ' MAX over an empty table still returns one row holding NULL, which ExecuteScalar yields
        ' as DBNull.Value rather than Nothing; the test below depends on that.
        Dim obj As Object = cmd.ExecuteScalar
        If obj Is System.DBNull.Value Then
            i = 1
        Else
            ' obj holds the boxed numeric maximum. Late binding adds 1 to it and narrows the sum
            ' into the Integer field i.
            i = obj + 1
        End If
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Returns live rows with a positive amount and chequestatus 1, newest slno first. With no such
    ''' rows, an empty table is returned. A NULL slno in the first row
    ''' makes the function return Nothing.
    ''' </summary>
    Function loaddgv() As DataTable
        Dim dt As New DataTable
        ' amount>0 hides rows with zero or negative amounts. loaddgvbtdate and loaddgvbysearch do
        ' not apply that filter, but all three return the same five columns in the same order.
        qry = "select slno,pdate,purpose,amount,amounttype from bank_details where status=0 and amount>0 and chequestatus=1 order by slno desc"
        Dim da As New SqlClient.SqlDataAdapter(qry, con.sqlcon)
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ' Fill opens a closed connection itself and closes it again, but it leaves an already open
        ' connection open. Because the connection was opened just above, the Else branch has to
        ' close it.
        da.Fill(dt)
        If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is System.DBNull.Value Then
        Else
            con.sqlcon.Close()
            Return dt
        End If
    End Function
    ''' <summary>
    ''' Unlike loaddgv, this query has no amount or chequestatus filter, so zero amounts and every
    ''' cheque status within the date range appear.
    ''' </summary>
    Function loaddgvbtdate(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As New DataTable
        ' BETWEEN includes both ends, so a todate at midnight leaves out later times on that day
        ' when pdate holds a time. An empty result gives an empty table as in loaddgv.
        qry = "select slno,pdate,purpose,amount,amounttype from bank_details where status=0 and (pdate between @fromdate and @todate)order by slno desc"
        Dim da As New SqlClient.SqlDataAdapter(qry, con.sqlcon)
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is System.DBNull.Value Then
        Else
            con.sqlcon.Close()
            Return dt
        End If
    End Function
    ''' <summary>
    ''' Adds a LIKE filter on purpose to the date range. Purpose is passed unchanged, so the caller
    ''' must supply any % or _ wildcards, and a value without them matches only that exact text. For
    ''' example, 'fuel%' matches 'fuel' and 'fuel bill'.
    ''' </summary>
    Function loaddgvbysearch(ByVal purpose As String, ByVal fromdate As Date, ByVal todate As Date) As DataTable
        ' Only IndexOutOfRangeException is caught, and it makes the function return Nothing.
        ' SqlException and every other error propagate to the caller.
        Try
            Dim dt As New DataTable
            qry = "select slno,pdate,purpose,amount,amounttype from bank_details where status=0 and (pdate between @fromdate and @todate) and purpose like @purpose order by slno desc"
            Dim da As New SqlClient.SqlDataAdapter(qry, con.sqlcon)
            da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = todate
            da.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
            If con.sqlcon().State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item(0) Is System.DBNull.Value Then
            Else
                con.sqlcon.Close()
                Return dt
            End If
        Catch ex As IndexOutOfRangeException
        End Try
    End Function
    ''' <summary>
    ''' Builds the suggestion list from every distinct purpose in bank_details. Soft-deleted rows
    ''' are included because there is no status filter, and the list keeps the order in which the
    ''' server returns the values.
    ''' </summary>
    Function autocompletesearch() As AutoCompleteStringCollection
        Dim lst As New AutoCompleteStringCollection
        qry = "select distinct(purpose) from bank_details"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        Dim dr As SqlClient.SqlDataReader
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            lst.Add(dr.Item(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return lst
    End Function

    ''' <summary>
    ''' Performs a soft delete: status becomes 1 and the row stays in the table, so every status=0
    ''' query here stops seeing it. It returns 0 when slno is missing or already deleted, so a
    ''' second call on the same slno reports 0.
    ''' </summary>
    Function deletedetails(ByVal slno As Integer) As Integer
        qry = "update bank_details  set status=1 where slno=@slno and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Sums amount in application code over live rows whose amounttype equals "Debit" under VB
    ''' string comparison. A stored value with trailing spaces does not match. For example, live
    ''' rows Debit 100, Credit 40 and Debit 25 give 125, and no rows give 0.0.
    ''' </summary>
    Function fetchdebitamount() As Double
        Dim re As Double = 0.0
        qry = "select amounttype,amount from bank_details where status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        Dim dr As SqlClient.SqlDataReader
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If dr.Item(0).ToString = "Debit" Then
                ' A money column arrives as a Decimal inside an Object, and += widens it to Double
                ' through late binding.
                re += dr.Item(1)
            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return re
    End Function
    ''' <summary>
    ''' Totals live Expense rows other than slno. Example: Expense rows of 100, 50 (slno 7) and 30,
    ''' called with slno 7, give 130. When no other row exists SUM returns NULL, and the result is
    ''' 0.0.
    ''' </summary>
    Function fetchdebitamountduplicatewithoutslno(ByVal slno As Integer) As Double
        Dim re As Double = 0.0
        ' Unlike fetchdebitamount, the total is computed by SQL, and it selects amounttype
        ' "Expense" rather than "Debit", so the two functions total different rows.
        qry = "select sum(amount) from bank_details  where status=0 and amounttype=@type and slno<>@slno"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Expense"
        cmd.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno

        Dim dr As SqlClient.SqlDataReader
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        ' SUM without GROUP BY always yields exactly one row, so the loop body runs once. The
        ' DBNull test handles the case where no row matched and SUM gave NULL.
        While dr.Read
            If dr.Item(0) IsNot System.DBNull.Value Then
                re = dr.Item(0)
            End If

        End While
        dr.Close()
        con.sqlcon.Close()
        Return re
    End Function
    ''' <summary>
    ''' Totals amount over all live Expense rows in SQL. Any exception becomes 0.0, so a result of
    ''' 0.0 does not distinguish an empty set from a failed read.
    ''' </summary>
    Function fetchdebitamountduplicate() As Double
        Dim re As Double = 0.0
        qry = "select sum(amount) from bank_details  where status=0 and amounttype=@type"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Expense"

        Try
            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader
            While dr.Read
                ' When no Expense row exists, SUM gives DBNull, the conversion to Double throws,
                ' and the Catch sets 0.0.
                re = dr.Item(0)
            End While
            dr.Close()
            con.sqlcon.Close()
        Catch ex As Exception
            re = 0.0
        End Try
        Return re
    End Function
    ''' <summary>
    ''' Mirrors fetchdebitamount for amounttype "Credit". Rows of any other type, including "Income"
    ''' and "Expense", are ignored.
    ''' </summary>
    Function fetchcreditamount() As Double
        Dim re As Double = 0.0
        qry = "select amounttype,amount from bank_details where status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        Dim dr As SqlClient.SqlDataReader
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If dr.Item(0).ToString = "Credit" Then
                re += dr.Item(1)

            End If
        End While
        dr.Close()
        con.sqlcon.Close()
        Return re
    End Function
    ''' <summary>
    ''' Sums the live "Income" rows in SQL, as the counterpart of fetchdebitamountduplicate's
    ''' Expense total, and opens con.sqlcon itself. A failure, or a NULL sum when no Income row
    ''' exists, ends in the Catch with 0.0.
    ''' </summary>
    Function fetchcreditamountduplicate() As Double
        Dim re As Double = 0.0
        qry = "select sum(amount) from bank_details  where status=0 and amounttype=@type"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = "Income"
        Try
            If con.sqlcon().State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader
            While dr.Read
                re = dr.Item(0)
            End While
            dr.Close()
            con.sqlcon.Close()
        Catch ex As Exception
            re = 0.0
        End Try

        Return re
    End Function
    ''' <summary>
    ''' Reads otherstatus of the live other_expenses row with this slno. With several rows the last
    ''' one read wins; with none, re stays 0.
    ''' </summary>
    Function selectidfromoe(ByVal slno As Integer) As Integer
        Try
            qry = "select otherstatus from other_expenses where slno=@slno and status=0"
            Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
            cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
            Dim re As Integer
            Dim dr As SqlClient.SqlDataReader
            If con.sqlcon().State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            dr = cmd.ExecuteReader
            While dr.Read
                ' If otherstatus is NULL, this conversion throws. The empty Catch then falls
                ' through to End Function, which returns 0, the Integer default.
                re = dr.Item(0)
            End While
            dr.Close()
            con.sqlcon.Close()
            Return re
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Lists the distinct live bank names in bankcreation; an empty table means no live bank. It is
    ''' the first step of the bank, branch and account chain.
    ''' </summary>
    Function getbankname1_dupe() As DataTable
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter("select distinct(bname) from bankcreation where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Narrows the list to the places of one bank name. bname must equal the stored name under the
    ''' database's comparison rules.
    ''' </summary>
    Function getbranch_dupe(ByVal bname As String) As DataTable
        Dim da As New SqlClient.SqlDataAdapter("select distinct(place) from bankcreation where bname=@bname and status=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        Dim dt As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Third step of the chain: it returns the distinct account numbers for one bank and place.
    ''' Unlike the methods around it, it runs on con.sqlcon rather than con.dupcon.
    ''' </summary>
    Function getaccno(ByVal bname As String, ByVal place As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter("select distinct(accno) from bankcreation where bname=@bname and place=@place and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Returns camt for the balance rows of one bank, place and account. There is no status filter,
    ''' so soft-deleted balance rows are included. No match gives an empty table rather than a zero
    ''' row.
    ''' </summary>
    Function getbal_dupe(ByVal bname As String, ByVal place As String, ByVal accno As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter("select camt from balance  where bname=@bname and place=@place and accno=@accno  ", con.dupcon)
        da.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        da.SelectCommand.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Function getBankbal_dupe() As DataTable
        Dim dt As New DataTable
        ' SUM without GROUP BY makes the table hold exactly one row and one column, which is
        ' DBNull when no live balance row exists.
        Dim da As New SqlClient.SqlDataAdapter("select sum(camt) from balance  where status=0 ", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Reads bankstate of the live bankcreation rows for this bank, place and account inside trans.
    ''' The loop overwrites count on each row, so only the last row read decides the result, and no
    ''' row leaves it at 0.
    ''' </summary>
    Function checkbankstate(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim count As Integer = 0
        Dim cmd As New SqlClient.SqlCommand("select bankstate from bankcreation where status=0 and bname=@bname and place=@place and accno=@accno", con1, trans)
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bankname
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            If dr.Item(0) = "True" Or dr.Item(0) = 1 Then
                count = 1
            Else
                count = 0
            End If
        End While
        dr.Close()
        Return count
    End Function
    ''' <summary>
    ''' Switches bankstate from 0 to 1 for the matching live account. The bankstate=0 filter makes a
    ''' repeated call change nothing and return 0, so the result tells whether this call made the
    ''' switch. checkbankstate reads the same flag.
    ''' </summary>
    Function changebankstate(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update bankcreation set bankstate=1 where status=0 and bankstate=0 and bname=@bname and place=@place and accno=@accno", con1, trans)
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bankname
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Looks inside trans for a live bank_detailsnew cheque with checkstate=1 and the same bank and
    ''' cheque number under a different id. It returns 1 when the last row read matches chno and
    ''' bank in VB, and 0 otherwise; with no row, count keeps its default 0.
    ''' </summary>
    Function duplication_check_dup_sales(ByVal chno As String, ByVal bank As String, ByVal id As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "select chno,bankname from bank_detailsnew where status=0 and bankname=@bankname and chno=@chno  and checkstate=1 and id<>@id"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        Dim count As Integer
        While dr.Read
            ' A row whose bankname is the text "0" closes the reader and leaves at once. Nothing
            ' was assigned to the function name, so it returns 0 and no later row is examined.
            If dr.Item(1) = "0" Then
                dr.Close()
                Exit Function
            ElseIf chno = dr.Item(0) And bank = dr.Item(1) Then
                count = 1
            Else
                count = 0
            End If
        End While
        dr.Close()
        Return count
    End Function
    ''' <summary>
    ''' Inserts one bank_detailsnew row inside the caller's transaction, setting both pid and sid
    ''' and the financial year in fina_year. type, cashstate and checkstate go through Bit
    ''' parameters, so any non-zero value stores 1.
    ''' </summary>
    Function insertdetailsordinary_dup(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal bank As String, ByVal chdate As Date, ByVal chno As String, ByVal type As Integer, ByVal state As String, ByVal cashstate As Integer, ByVal checkstate As Integer, ByVal branch As String, ByVal accno As String, ByVal checktype As String, ByVal pid As Integer, ByVal fyear As String, ByVal sid As Integer, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "insert into bank_detailsnew(id,pdate,purpose,amount,amounttype,bankname,Chdate,Chno,Type,state,cashstate,checkstate,branch,accno,checktype,pid,fina_year,sid)values(@id,@pdate,@purpose,@amount,@amounttype,@bankname,@Chdate,@Chno,@Type,@state,@cashstate,@checkstate,@branch,@accno,@checktype,@pid,@fina_year,@sid)"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 500).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@amount", SqlDbType.Money).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 500).Value = amounttype
        cmd.Parameters.Add("@Chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@Chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@Type", SqlDbType.Bit, 10).Value = type
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 500).Value = state
        cmd.Parameters.Add("@cashstate", SqlDbType.Bit, 10).Value = cashstate
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 10).Value = checkstate
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@checktype", SqlDbType.VarChar, 500).Value = checktype
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 500).Value = pid
        cmd.Parameters.Add("@sid", SqlDbType.BigInt, 500).Value = sid
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        i = cmd.ExecuteNonQuery()
        Return i

    End Function

    ''' <summary>
    ''' Subtracts camt from the live balance rows for bank, place and account in a single UPDATE.
    ''' The new value is computed on the server from the current stored value, not from a figure the
    ''' caller read earlier. For example, 1000 minus 250 leaves 750, and a result below zero is
    ''' stored as it is. The method returns the number of rows changed, which is 0 if no account
    ''' matched.
    ''' </summary>
    Function redusebankbalance(ByVal bname As String, ByVal place As String, ByVal accno As String, ByVal camt As Double, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update balance set camt=camt-@camt where bname=@bname and place=@place and accno=@accno and status=0", con1, trans)
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@camt", SqlDbType.Money, 500).Value = camt
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Performs the same subtraction keyed on accno alone, so every live balance row with that
    ''' account number drops, whatever its bank or place.
    ''' </summary>
    Function redusebankbalance1(ByVal accno As String, ByVal camt As Double, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update balance set camt=camt-@camt where accno=@accno and status=0", con1, trans)
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@camt", SqlDbType.Money, 500).Value = camt
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Appends one TranscationHistory row inside trans recording the withdrawal, the deposit
    ''' (Invest) and the balance. Balance is stored as passed, not computed here, so the caller
    ''' supplies the figure after the transaction: withdrawing 250 from 1000 means passing 250, 0
    ''' and 750. generate_Trasaction_Id can provide transid.
    ''' </summary>
    Function addTransation(ByVal transid As String, ByVal Bid As String, ByVal Bank As String, ByVal Branch As String, ByVal TransDate As Date, ByVal acNo As String, ByVal WithDrawamt As Double, ByVal PayAmt As Double, ByVal TotBal As Double, ByVal payid As String, ByVal particular As String, ByVal fyear As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim rval As Integer = 0
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO TranscationHistory (transId, Bid, Bank, Branch, transDate, AcNo,  withDraw, Invest, Balance,payid,particular,fina_year)VALUES(@transId, @Bid, @Bank, @Branch, @transDate, @AcNo,  @withDraw, @Invest, @Balance,@payid,@particular,@fina_year)", con1, trans)
        cmd.Parameters.Add("@transId", SqlDbType.VarChar, 50).Value = transid
        cmd.Parameters.Add("@Bid", SqlDbType.VarChar, 50).Value = Bid
        cmd.Parameters.Add("@Bank", SqlDbType.VarChar, 200).Value = Bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 250).Value = Branch
        cmd.Parameters.Add("@transDate", SqlDbType.DateTime, 50).Value = TransDate
        cmd.Parameters.Add("@acNo", SqlDbType.VarChar, 250).Value = acNo
        cmd.Parameters.Add("@payid", SqlDbType.VarChar, 250).Value = payid
        cmd.Parameters.Add("@withdraw", SqlDbType.Money, 250).Value = WithDrawamt
        cmd.Parameters.Add("@Invest", SqlDbType.Money, 250).Value = PayAmt
        cmd.Parameters.Add("@Balance", SqlDbType.Money, 250).Value = TotBal
        cmd.Parameters.Add("@particular", SqlDbType.VarChar, 250).Value = particular
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 250).Value = fyear
        rval = cmd.ExecuteNonQuery
        con.dupcon().Close()
        Return rval
    End Function
    ''' <summary>
    ''' Returns Bid of the live bankcreation row for this bank and place; account number plays no
    ''' part in the lookup. With several rows the last one read wins, and with none the function
    ''' returns Nothing.
    ''' </summary>
    Function getBankId(ByVal bank As String, ByVal branch As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim dr As SqlClient.SqlDataReader
        Dim cmd As New SqlClient.SqlCommand("Select Bid from BankCreation where Bname=@bname and place=@place and status=0", con1, trans)
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 200).Value = bank
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = branch
        dr = cmd.ExecuteReader
        Dim bid As String
        While dr.Read
            bid = dr.Item(0)
        End While
        dr.Close()
        Return bid
    End Function
    ''' <summary>
    ''' Builds the next history id as "Trans" followed by MAX(slno)+1 of TranscationHistory, read
    ''' inside trans. Soft-deleted rows still count toward the maximum. For example, a maximum slno
    ''' of 41 gives "Trans42", and an empty table gives "Trans1".
    ''' </summary>
    Function generate_Trasaction_Id(ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim cmd As New SqlClient.SqlCommand("select max(slno) from TranscationHistory", con1, trans)
        Dim obj As Object = cmd.ExecuteScalar
        Dim val As String


        If obj Is System.DBNull.Value Then
            val = "Trans" & 1
        Else
            Dim s As String = CStr(obj)
            ' The round trip through CDbl and back with CStr prints a whole-number Double without
            ' decimals, so 41 becomes "42" and not "42.0".
            val = "Trans" & CStr(CDbl(s) + 1)
        End If
        Return val.ToString
    End Function
    ''' <summary>
    ''' Runs the same query on con.dupcon as getbal_dupe: camt for one account, with no status
    ''' filter.
    ''' </summary>
    Function getbal(ByVal bname As String, ByVal place As String, ByVal accno As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter("select camt from balance  where bname=@bname and place=@place and accno=@accno  ", con.dupcon)
        da.SelectCommand.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        da.SelectCommand.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Adds camt to every live balance row with this accno on its own connection, outside any
    ''' transaction. For example, 750 plus 250 gives 1000. Compare addbankbalance1, which also
    ''' matches bank and place and runs under trans.
    ''' </summary>
    Function addbankbalance(ByVal accno As String, ByVal camt As Double) As Integer
        Dim cmd As New SqlClient.SqlCommand("update balance set camt=camt+@camt where status=0 and accno=@accno ", con.dupcon)
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno

        cmd.Parameters.Add("@camt", SqlDbType.Money, 500).Value = camt
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' The transactional counterpart of redusebankbalance: adding and then subtracting the same
    ''' camt for the same bank, place and account inside one transaction leaves the balance
    ''' unchanged.
    ''' </summary>
    Function addbankbalance1(ByVal accno As String, ByVal camt As Double, ByVal bank As String, ByVal branch As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update balance set camt=camt+@camt where status=0 and accno=@accno and bname=@bank and place=@branch", con1, trans)
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno

        cmd.Parameters.Add("@camt", SqlDbType.Money, 500).Value = camt
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Soft-deletes every TranscationHistory row for payid. It has no status filter, so the count
    ''' also includes rows that were already at status 1. After this call, gettransid no longer
    ''' finds them.
    ''' </summary>
    Function deletetrans(ByVal payid As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update TranscationHistory set status=1 where payid=@payid", con1, trans)
        cmd.Parameters.Add("@payid", SqlDbType.VarChar, 50).Value = payid
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Returns chequestatus of the live cheque matching bank, branch, account and number, converted
    ''' to String. NULL values are skipped, so the last non-NULL value wins; a match holding only
    ''' NULLs, or no match at all, returns Nothing.
    ''' </summary>
    Function getchequestatus(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim dr As SqlClient.SqlDataReader
        Dim cmd As New SqlClient.SqlCommand("select chequestatus from bank_detailsnew where status=0 and bankname=@bankname and branch=@branch and accno=@accno and chno=@chno", con1, trans)
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        Dim val As String
        dr = cmd.ExecuteReader
        While dr.Read
            If dr.Item(0) Is System.DBNull.Value Then
            Else
                val = dr.Item(0)
            End If

        End While
        dr.Close()
        Return val
    End Function
    ''' <summary>
    ''' Returns "exist" when a live bank_detailsnew row has this id and the given chequestatus, and
    ''' "not exist" otherwise. chstate goes through a Bit parameter, so any non-zero value looks for
    ''' status 1.
    ''' </summary>
    Function duplication_dup_in_bank(ByVal id As String, ByVal chstate As Integer, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim val As String = "not exist"
        Dim cmd As New SqlClient.SqlCommand("Select id from bank_detailsnew where id=@id and chequestatus=@chequestatus and status=0 ", con1, trans)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 200).Value = id
        cmd.Parameters.Add("@chequestatus", SqlDbType.Bit, 200).Value = chstate
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            If id = dr.Item(0) Then
                val = "exist"
            End If
        End While
        dr.Close()
        Return val
    End Function
    ''' <summary>
    ''' Performs the same check without the chequestatus filter. With no row it returns Nothing
    ''' rather than "not exist", so a caller must test for "exist" and not compare against "not
    ''' exist".
    ''' </summary>
    Function duplication_dup_in_bank_status(ByVal id As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim cmd As New SqlClient.SqlCommand("Select id from bank_detailsnew where id=@id  and status=0 ", con1, trans)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 200).Value = id
        Dim val As String
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            If id = dr.Item(0) Then
                val = "exist"
            End If
        End While
        dr.Close()
        Return val
    End Function
    ''' <summary>
    ''' Rewrites the editable fields of the live bank_detailsnew rows with this id inside trans.
    ''' Type, state, checktype, pid, sid, chequestatus and cancelstate are not in the SET list and
    ''' keep their values.
    ''' </summary>
    Function modifybankdetailsusingid_dup(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal chno As String, ByVal bankname As String, ByVal chdate As Date, ByVal checkstate As Integer, ByVal cashstate As Integer, ByVal branch As String, ByVal accno As String, ByVal fyear As String, ByVal pid As Integer, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "update bank_detailsnew set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,Chno=@Chno,Bankname=@Bankname,Chdate=@Chdate,checkstate=@checkstate,cashstate=@cashstate,branch=@branch,accno=@accno,fina_year=@fina_year where id = @id and status=0 "
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 100).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd.Parameters.Add("@Chno", SqlDbType.VarChar, 100).Value = chno
        cmd.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = pid
        cmd.Parameters.Add("@Bankname", SqlDbType.VarChar, 200).Value = bankname
        cmd.Parameters.Add("@Chdate", SqlDbType.DateTime, 200).Value = chdate
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 10).Value = checkstate
        cmd.Parameters.Add("@cashstate", SqlDbType.Bit, 10).Value = cashstate
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 200).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 200).Value = accno
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Cancels an entry by zeroing amount instead of changing status. The row stays live for
    ''' status=0 queries and for the cheque duplicate checks, but it adds nothing to sums of amount.
    ''' </summary>
    Function deletebankdetailsusingid_dup(ByVal id As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "update bank_detailsnew set amount=0 where id = @id and status=0 "
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Reads amount from bank_details, not bank_detailsnew, for a live row with this id and
    ''' chequestatus 1. The last row read wins, and a NULL amount or no row gives 0.0.
    ''' </summary>
    Function fetch_camt_dup(ByVal id As String) As Double
        Dim camt As Double = 0.0
        Dim cmd As New SqlClient.SqlCommand("Select amount from bank_details where id=@id and chequestatus=1 and status=0 ", con.dupcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 300).Value = id
        Dim dr As SqlClient.SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If dr.Item(0) Is System.DBNull.Value Then
                camt = 0.0
            Else
                camt = dr.Item(0)
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return camt
    End Function
    ''' <summary>
    ''' A cheque-number clash test keyed on pid: it looks for a live checkstate=1 row with the same
    ''' bank and number under another pid. It returns "Exist" on a match, "Not Exist" when the last
    ''' row differs under VB comparison, and Nothing when no row matches.
    ''' </summary>
    Function duplication_check_dup(ByVal chno As String, ByVal bank As String, ByVal pid As Integer, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        qry = "select chno,bankname from bank_detailsnew where status=0 and bankname=@bankname and chno=@chno and pid<>@pid and checkstate=1"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 500).Value = pid
        Dim val As String
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            If chno = dr.Item(0) And bank = dr.Item(1) Then
                val = "Exist"
            Else
                val = "Not Exist"
            End If
        End While
        dr.Close()
        Return val
    End Function
    ''' <summary>
    ''' Performs the same clash test keyed on sid. It opens and closes con.dupcon itself instead of
    ''' running under a caller's transaction.
    ''' </summary>
    Function duplication_check_dup_sid(ByVal chno As String, ByVal bank As String, ByVal sid As Integer) As String
        qry = "select chno,bankname from bank_detailsnew where status=0 and bankname=@bankname and chno=@chno and sid<>@sid and checkstate=1"
        Dim cmd As New SqlClient.SqlCommand(qry, con.dupcon)
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@sid", SqlDbType.BigInt, 500).Value = sid
        Dim val As String
        Dim dr As SqlClient.SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If chno = dr.Item(0) And bank = dr.Item(1) Then
                val = "Exist"
            Else
                val = "Not Exist"
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return val
    End Function
    ''' <summary>
    ''' Returns cancelstate of the live cheque with this bank and number, skipping NULL values. No
    ''' match, or only NULLs, returns Nothing. Unlike getchequestatus, it ignores branch and
    ''' account.
    ''' </summary>
    Function getcancelstate(ByVal bankname As String, ByVal chno As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim dr As SqlClient.SqlDataReader
        Dim cmd As New SqlClient.SqlCommand("select cancelstate from bank_detailsnew where status=0 and bankname=@bankname and chno=@chno", con1, trans)
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        Dim val As String
        dr = cmd.ExecuteReader
        While dr.Read
            If dr.Item(0) Is System.DBNull.Value Then

            Else
                val = dr.Item(0)
            End If

        End While
        dr.Close()
        Return val
    End Function
    ''' <summary>
    ''' Sets cancelstate to 0 on the live rows with this id. getcancelstate reads the same column
    ''' back, by bank and cheque number rather than by id.
    ''' </summary>
    Function changecancelstate(ByVal id As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update bank_detailsnew set cancelstate=0 where status=0 and id=@id", con1, trans)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Finds transid of the live history row for payid. With several rows the last one read wins,
    ''' and with none the function returns Nothing.
    ''' </summary>
    Function gettransid(ByVal payid As String) As String
        Dim dr As SqlClient.SqlDataReader
        Dim cmd As New SqlClient.SqlCommand("select transid from TranscationHistory where  status=0 and payid=@payid", con.dupcon)
        cmd.Parameters.Add("@payid", SqlDbType.VarChar, 200).Value = payid
        Dim val As String
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            val = dr.Item(0)
        End While
        dr.Close()
        con.dupcon.Close()
        Return val
    End Function
    ''' <summary>
    ''' Returns "exist" if any live bank_detailsnew row carries this sid, and "Not exist" otherwise.
    ''' The default is assigned up front, so a missing row still gives text rather than Nothing.
    ''' </summary>
    Function check_duplication_sid_bankdetails(ByVal sid As Integer, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim val As String = "Not exist"
        Dim cmd As New SqlClient.SqlCommand("Select sid from bank_detailsnew where sid=@sid and status=0", con1, trans)
        cmd.Parameters.Add("@sid", SqlDbType.BigInt, 200).Value = sid
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            If sid = dr.Item(0) Then
                val = "exist"
            End If
        End While
        dr.Close()
        Return val
    End Function
    ''' <summary>
    ''' Runs the same query as duplication_check_dup_sales but checks for a bankname of "0" after
    ''' the match test. The early exit still returns the function's default 0, whatever count held
    ''' at that moment.
    ''' </summary>
    Function duplication_check_origin11(ByVal chno As String, ByVal bank As String, ByVal id As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "select chno,bankname from bank_detailsnew where status=0 and bankname=@bankname and chno=@chno and id<> @id and checkstate=1 "
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        Dim count As Integer
        While dr.Read
            If chno = dr.Item(0) And bank = dr.Item(1) Then
                count = 1
            Else
                count = 0
            End If
            If dr.Item(1) = "0" Then
                dr.Close()
                Exit Function
            End If
        End While
        dr.Close()
        Return count
    End Function
    ''' <summary>
    ''' Returns "exist" when a live row has this pid. With no row it returns Nothing rather than a
    ''' "not exist" text.
    ''' </summary>
    Function duplication_check_pid(ByVal pid As Integer, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim cmd As New SqlClient.SqlCommand("Select pid from bank_detailsnew where pid=@pid and status=0", con1, trans)
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 200).Value = pid
        Dim dr As SqlClient.SqlDataReader
        Dim val As String
        dr = cmd.ExecuteReader
        While dr.Read
            If pid = dr.Item(0) Then
                val = "exist"
            End If
        End While
        dr.Close()
        Return val

    End Function
    ''' <summary>
    ''' Edits the live row matching both id and pid, so a row with that id under a different pid is
    ''' left alone and the result is 0. Type, state, checktype and sid keep the values they were
    ''' inserted with.
    ''' </summary>
    Function update_bank_details_purchseAccount_pid(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal pid As Integer, ByVal chno As String, ByVal bank As String, ByVal cashstate As Integer, ByVal checkstate As Integer, ByVal chdate As Date, ByVal branch As String, ByVal accno As String, ByVal fyear As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "update bank_detailsnew set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,Chno=@chno,Bankname=@Bankname,cashstate=@cashstate,checkstate=@checkstate,chdate=@chdate ,branch=@branch,accno=@accno,fina_year=@fina_year where id=@id  and pid=@pid and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 300).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 300).Value = amounttype
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 300).Value = chno
        cmd.Parameters.Add("@Bankname", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@cashstate", SqlDbType.Bit, 100).Value = cashstate
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 100).Value = checkstate
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Performs the same update as the pid version, keyed on id and sid instead.
    ''' </summary>
    Function update_bank_details_SalesAccount_sid(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal sid As Integer, ByVal chno As String, ByVal bank As String, ByVal cashstate As Integer, ByVal checkstate As Integer, ByVal chdate As Date, ByVal branch As String, ByVal accno As String, ByVal fyear As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "update bank_detailsnew set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,Chno=@chno,Bankname=@Bankname,cashstate=@cashstate,checkstate=@checkstate,chdate=@chdate ,branch=@branch,accno=@accno,fina_year=@fina_year where id=@id  and sid=@sid and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 300).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 300).Value = amounttype
        cmd.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = sid
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 300).Value = chno
        cmd.Parameters.Add("@Bankname", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@cashstate", SqlDbType.Bit, 100).Value = cashstate
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 100).Value = checkstate
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    Function update_bank_details_orig_sales2(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal pid As Integer, ByVal chno As String, ByVal bank As String, ByVal cashstate As Integer, ByVal checkstate As Integer, ByVal chdate As Date, ByVal branch As String, ByVal accno As String, ByVal fyear As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "update bank_detailsnew set pdate=@pdate,purpose=@purpose,amount=@amount,amounttype=@amounttype,Chno=@chno,Bankname=@Bankname,cashstate=@cashstate,checkstate=@checkstate,chdate=@chdate ,branch=@branch,accno=@accno,fina_year=@fina_year where id=@id  and sid=@sid and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 300).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 100).Value = id
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 300).Value = amounttype
        cmd.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = pid
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 300).Value = chno
        cmd.Parameters.Add("@Bankname", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@cashstate", SqlDbType.Bit, 100).Value = cashstate
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 100).Value = checkstate
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Inserts a bank_detailsnew row with both sid and pid, like insertdetailsordinary_dup, but
    ''' with a different argument order: chno comes before chdate, and sid and pid come before
    ''' branch. Positional calls written for one method therefore misplace values in the other.
    ''' </summary>
    Function insertdetailsoriginal4(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal bank As String, ByVal chno As String, ByVal chdate As Date, ByVal type As Integer, ByVal state As String, ByVal cashstate As Integer, ByVal checkstate As Integer, ByVal sid As Integer, ByVal pid As Integer, ByVal branch As String, ByVal accno As String, ByVal checktype As String, ByVal fyear As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "insert into bank_detailsnew(id,pdate,purpose,amount,amounttype,Bankname,Chno,Chdate,Type,State,cashstate,checkstate,sid,branch,accno,checktype,pid,fina_year)values(@id,@pdate,@purpose,@amount,@amounttype,@Bankname,@Chno,@Chdate,@Type,@State,@cashstate,@checkstate,@sid,@branch,@accno,@checktype,@pid,@fina_year)"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd.Parameters.Add("@Chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@Chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@Bankname", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@Type", SqlDbType.Bit, 500).Value = type
        cmd.Parameters.Add("@State", SqlDbType.VarChar, 500).Value = state
        cmd.Parameters.Add("@cashstate", SqlDbType.Bit, 100).Value = cashstate
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 100).Value = checkstate
        cmd.Parameters.Add("@sid", SqlDbType.BigInt, 100).Value = sid
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@checktype", SqlDbType.VarChar, 500).Value = checktype
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' The purchase-side insert: it sets pid, and sid is not in its column list. In every other
    ''' respect it matches insertdetailsoriginal4.
    ''' </summary>
    Function insertdetailsoriginalPA(ByVal id As String, ByVal pdate As Date, ByVal purpose As String, ByVal amount As Double, ByVal amounttype As String, ByVal bank As String, ByVal chno As String, ByVal chdate As Date, ByVal type As Integer, ByVal state As String, ByVal cashstate As Integer, ByVal checkstate As Integer, ByVal pid As Integer, ByVal branch As String, ByVal accno As String, ByVal checktype As String, ByVal fyear As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "insert into bank_detailsnew(id,pdate,purpose,amount,amounttype,Bankname,Chno,Chdate,Type,State,cashstate,checkstate,pid,branch,accno,checktype,fina_year)values(@id,@pdate,@purpose,@amount,@amounttype,@Bankname,@Chno,@Chdate,@Type,@State,@cashstate,@checkstate,@pid,@branch,@accno,@checktype,@fina_year)"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 100).Value = pdate
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = purpose
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = amount
        cmd.Parameters.Add("@amounttype", SqlDbType.VarChar, 100).Value = amounttype
        cmd.Parameters.Add("@Chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@Chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@Bankname", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@Type", SqlDbType.Bit, 500).Value = type
        cmd.Parameters.Add("@State", SqlDbType.VarChar, 500).Value = state
        cmd.Parameters.Add("@cashstate", SqlDbType.Bit, 100).Value = cashstate
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 100).Value = checkstate
        cmd.Parameters.Add("@pid", SqlDbType.BigInt, 100).Value = pid
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@checktype", SqlDbType.VarChar, 500).Value = checktype
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        i = cmd.ExecuteNonQuery()
        Return i
    End Function

End Class
