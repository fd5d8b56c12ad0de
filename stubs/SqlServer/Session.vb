' A stand-in for SQL Server: one TDS client connection (login, SQL batches, RPC sp_executesql,
' transactions, bulk load), running the translated statements on PostgreSQL.
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Npgsql

Public Class Session
    Private ReadOnly Conn As Stream
    Private ReadOnly Sock As Socket
    Private ReadOnly Io As TdsIo
    Private Db As String = "master"
    Private PgDb As String = "tds_master"
    Private LoginDb As String = "master"
    Private LoginPg As String = "tds_master"
    Private TxConn As NpgsqlConnection
    Private Tx As NpgsqlTransaction
    Private TxId As Long
    Private Shared NextTxId As Long = &H10000
    Private Bulk As BulkTarget
    Public Shared LogWriter As TextWriter = Console.Error

    Public Sub New(s As Stream, Optional sk As Socket = Nothing)
        Conn = s : Sock = sk : Io = New TdsIo(s)
    End Sub

    Public Shared Sub Log(msg As String)
        SyncLock LogWriter
            LogWriter.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff") & " " & msg)
            LogWriter.Flush()
        End SyncLock
    End Sub

    ''' <summary>Sessions open now (a server handing over to a newer one waits for them to end).</summary>
    Public Shared Live As Integer

    Public Sub Run()
        Interlocked.Increment(Live)
        Try
            Do
                Dim m = Io.ReadMessage()
                If m Is Nothing Then Exit Do
                If m.Type <> &H12 AndAlso m.Type <> &H10 AndAlso (m.Status And &H18) <> 0 Then ResetSession((m.Status And &H10) <> 0)
                Select Case m.Type
                    Case &H12 : Prelogin()
                    Case &H10 : Login(m.Data)
                    Case &H1 : Batch(m.Data)
                    Case &H3 : Rpc(m.Data)
                    Case &HE : Tm(m.Data)
                    ' An attention is only answered with a DONE that carries the
                    ' attention-acknowledge flag, and nothing is stopped, while SQL Server cancels
                    ' the request that is running.
                    Case &H6
                        Dim tw As New TokenWriter()
                        tw.Done(&HFD, &H20, 0, 0)
                        Io.Send(4, tw.ToArray())
                    Case &H7 : BulkLoad(m.Data)
                    Case Else
                        Dim tw As New TokenWriter()
                        tw.Message(True, 50000, 16, "Unsupported TDS message type " & m.Type)
                        tw.Done(&HFD, 2, 0, 0)
                        Io.Send(4, tw.ToArray())
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Log("session ended: " & ex.ToString())
        Finally
            Interlocked.Decrement(Live)
            DropTx()
            Try
                Conn.Dispose()
                If Sock IsNot Nothing Then Sock.Dispose()
            Catch
            End Try
        End Try
    End Sub

    Private TxTypes As Dictionary(Of String, Dictionary(Of String, String))
    Private TxDdl As Boolean

    ''' <summary>SQL Server type of a column as this session sees it (its open transaction included).</summary>
    Private Function ColTypeOf(tbl As String, col As String) As String
        Dim m As Dictionary(Of String, Dictionary(Of String, String))
        If Tx IsNot Nothing Then
            If TxTypes Is Nothing Then TxTypes = Databases.LoadTypes(TxConn, Tx)
            m = TxTypes
        Else
            m = Databases.TypeMap(PgDb)
        End If
        Dim d As Dictionary(Of String, String) = Nothing
        Dim t As String = Nothing
        If m.TryGetValue(tbl, d) AndAlso d.TryGetValue(col, t) Then Return t
        Return Nothing
    End Function

    Private Sub DropTx()
        TxTypes = Nothing
        If TxDdl Then Databases.ForgetColumnMaps(PgDb)
        TxDdl = False
        Try
            If Tx IsNot Nothing Then Tx.Rollback()
        Catch
        End Try
        Try
            If TxConn IsNot Nothing Then TxConn.Dispose()
        Catch
        End Try
        Tx = Nothing : TxConn = Nothing
    End Sub

    Private PendingEnv As TokenWriter

    Private Sub ResetSession(keepTx As Boolean)
        If Not keepTx Then DropTx()
        Bulk = Nothing
        If Not String.Equals(Db, LoginDb, StringComparison.OrdinalIgnoreCase) Then
            PendingEnv = New TokenWriter()
            PendingEnv.EnvChange(1, LoginDb, Db)
        End If
        Db = LoginDb : PgDb = LoginPg
    End Sub

    Private Function NewWriter() As TokenWriter
        Dim tw As New TokenWriter()
        If PendingEnv IsNot Nothing Then
            tw.Bytes(PendingEnv.ToArray())
            PendingEnv = Nothing
        End If
        Return tw
    End Function

    ' ---------- prelogin and login ----------
    Private Sub Prelogin()
        ' No TLS handshake ever follows and MARS is refused, so a client that insists on
        ' encryption cannot connect, whereas SQL Server can encrypt the session.
        Dim tw As New TokenWriter()
        ' VERSION, ENCRYPTION, INSTOPT, THREADID, MARS, terminator
        Dim dataStart = 5 * 5 + 1
        tw.B(0) : tw.B(0) : tw.B(dataStart) : tw.B(0) : tw.B(6)
        tw.B(1) : tw.B(0) : tw.B(dataStart + 6) : tw.B(0) : tw.B(1)
        tw.B(2) : tw.B(0) : tw.B(dataStart + 7) : tw.B(0) : tw.B(1)
        tw.B(3) : tw.B(0) : tw.B(dataStart + 8) : tw.B(0) : tw.B(0)
        tw.B(4) : tw.B(0) : tw.B(dataStart + 8) : tw.B(0) : tw.B(1)
        tw.B(&HFF)
        tw.Bytes({15, 0, 7, &HD0, 0, 0})
        tw.B(2) ' encryption not supported
        tw.B(0) ' instance ok
        tw.B(0) ' no MARS
        Io.Send(4, tw.ToArray())
    End Sub

    Private Function LoginStr(d As Byte(), at As Integer) As String
        Dim off = BitConverter.ToUInt16(d, at)
        Dim len = BitConverter.ToUInt16(d, at + 2)
        If len = 0 OrElse off + len * 2 > d.Length Then Return ""
        Return Encoding.Unicode.GetString(d, off, len * 2)
    End Function

    Private Sub Login(d As Byte())
        Dim tw As New TokenWriter()
        Dim packetSize = BitConverter.ToInt32(d, 8)
        Dim wantUserInstance = (d(27) And &H4) <> 0
        ' Only the user name is taken from the login, and only for messages; no password or other
        ' authentication is checked, unlike SQL Server, which rejects a wrong login.
        Dim user = LoginStr(d, 40)
        Dim catalog = LoginStr(d, 68)
        Dim attach = LoginStr(d, 82)
        Try
            Dim hit As (String, String)? = Nothing
            If attach <> "" Then
                hit = Databases.LookupFile(attach)
                If Not hit.HasValue AndAlso catalog <> "" Then hit = Databases.Lookup(catalog)
                If Not hit.HasValue Then
                    ' attaching a file this server has not seen: it becomes a new empty database named after the file
                    Dim name = If(catalog <> "", catalog, attach)
                    Databases.CreateDb(name, attach)
                    hit = Databases.Lookup(name)
                End If
            ElseIf catalog <> "" Then
                hit = Databases.Lookup(catalog)
                If Not hit.HasValue AndAlso Databases.AutoCreate Then
                    Databases.CreateDb(catalog, Nothing)
                    hit = Databases.Lookup(catalog)
                End If
                If Not hit.HasValue Then
                    tw.Message(True, 4060, 11, "Cannot open database """ & catalog & """ requested by the login. The login failed.")
                    tw.Message(True, 18456, 14, "Login failed for user '" & user & "'.")
                    tw.Done(&HFD, 2, 0, 0)
                    Io.Send(4, tw.ToArray())
                    Return
                End If
            Else
                hit = Databases.Lookup("master")
            End If
            Db = hit.Value.Item1 : PgDb = hit.Value.Item2
            LoginDb = Db : LoginPg = PgDb
            Databases.EnsureSetup(PgDb)
        Catch ex As Exception
            Log("login failed: " & ex.Message)
            tw.Message(True, 18456, 14, "Login failed: " & ex.Message)
            tw.Done(&HFD, 2, 0, 0)
            Io.Send(4, tw.ToArray())
            Return
        End Try
        If packetSize < 512 OrElse packetSize > 32767 Then packetSize = 8000
        tw.EnvChange(1, Db, "master")
        tw.Message(False, 5701, 0, "Changed database context to '" & Db & "'.")
        tw.EnvChangeBin(7, TokenWriter.Collation, New Byte() {})
        tw.EnvChange(2, "us_english", "")
        tw.EnvChange(4, packetSize.ToString(), "4096")
        If wantUserInstance Then tw.EnvChange(19, UserInstance.PipeName, "")
        tw.LoginAck()
        tw.Done(&HFD, 0, 0, 0)
        Io.Send(4, tw.ToArray())
        Io.PacketSize = packetSize
    End Sub

    ' ---------- requests ----------
    Private Sub Batch(d As Byte())
        Dim r As New TdsReader(d)
        r.SkipAllHeaders()
        Dim text = Encoding.Unicode.GetString(d, r.Pos, r.Remaining)
        Dim tw = NewWriter()
        If Regex.IsMatch(text, "^\s*insert\s+bulk\s", RegexOptions.IgnoreCase) Then
            InsertBulk(text, tw)
        ElseIf text.IndexOf("SET FMTONLY ON", StringComparison.OrdinalIgnoreCase) >= 0 Then
            BulkProbe(text, tw)
        Else
            RunText(text, Nothing, tw, &HFD, True)
        End If
        Io.Send(4, tw.ToArray())
    End Sub

    Private Sub Rpc(d As Byte())
        Dim r As New TdsReader(d)
        r.SkipAllHeaders()
        Dim tw = NewWriter()
        Try
            While r.Remaining > 0
                Dim nameLen = r.U16()
                Dim procName As String
                If nameLen = &HFFFF Then
                    Dim id = r.U16()
                    ' Only sp_executesql is known by id. Other ids, such as those of sp_prepare,
                    ' sp_execute and sp_prepexec, and any named procedure end with error 2812,
                    ' while SQL Server runs them.
                    procName = If(id = 10, "sp_executesql", "proc#" & id)
                Else
                    procName = r.Ucs(nameLen)
                End If
                r.U16() ' option flags
                Dim ps As New List(Of ParamVal)
                While r.Remaining > 0 AndAlso r.D(r.Pos) <> &H80 AndAlso r.D(r.Pos) <> &HFF AndAlso r.D(r.Pos) <> &HFE
                    Dim pn = r.BVarChar()
                    ' The status byte is dropped, so an output parameter never gets a value sent
                    ' back, unlike SQL Server.
                    r.U8() ' status
                    Dim t As Byte
                    Dim v = ReadParamValue(r, t)
                    ps.Add(New ParamVal With {.Name = pn, .Value = v, .TdsType = t})
                End While
                Dim lastRpc = r.Remaining <= 1
                Dim ok = True
                If procName.ToLowerInvariant().EndsWith("sp_executesql") Then
                    If ps.Count = 0 Then Throw New TsqlError(201, "Procedure or function 'sp_executesql' expects parameter '@statement', which was not supplied.")
                    Dim stmt = Convert.ToString(ps(0).Value)
                    Dim dict As New Dictionary(Of String, ParamVal)
                    ' The declaration list in the second parameter is skipped, so each value keeps
                    ' the type it was sent with. SQL Server converts each value to its declared
                    ' type and rejects names that were not declared.
                    For k = 2 To ps.Count - 1
                        Dim key = ps(k).Name.Trim().ToLowerInvariant()
                        If Not key.StartsWith("@") Then key = "@" & key
                        dict(key) = ps(k)
                    Next
                    ok = RunText(stmt, dict, tw, &HFF, False)
                Else
                    tw.Message(True, 2812, 16, "Could not find stored procedure '" & procName & "'.")
                    ok = False
                End If
                tw.ReturnStatus(If(ok, 0, -6))
                tw.Done(&HFE, If(ok, 0, 2) Or If(lastRpc, 0, 1), 0, 0)
                If r.Remaining > 0 Then r.Pos += 1
            End While
        Catch ex As TsqlError
            tw.Message(True, ex.Number, 16, ex.Message)
            tw.Done(&HFE, 2, 0, 0)
        End Try
        Io.Send(4, tw.ToArray())
    End Sub

    Private Sub Tm(d As Byte())
        Dim r As New TdsReader(d)
        r.SkipAllHeaders()
        Dim tw = NewWriter()
        Dim req = r.U16()
        Try
            Select Case req
                Case 5
                    ' The requested isolation level is read and dropped, so the transaction runs
                    ' at the connection's default level, whereas SQL Server switches to the
                    ' requested one.
                    If r.Remaining > 0 Then r.U8()
                    BeginTx(tw)
                Case 7, 8
                    Dim name = If(r.Remaining > 0, r.BVarChar(), "")
                    Dim flags = If(r.Remaining > 0, r.U8(), 0)
                    If req = 8 AndAlso name <> "" AndAlso Tx IsNot Nothing Then
                        Tx.Rollback(name)
                    ElseIf req = 7 Then
                        CommitTx(tw)
                    Else
                        RollbackTx(tw)
                    End If
                    If (flags And 1) <> 0 Then BeginTx(tw)
                Case 9
                    Dim name = If(r.Remaining > 0, r.BVarChar(), "")
                    ' A save point with no open transaction is ignored here; SQL Server refuses it
                    ' with an error.
                    If Tx IsNot Nothing Then Tx.Save(name)
            End Select
            tw.Done(&HFD, 0, 0, 0)
        Catch ex As TsqlError
            tw.Message(True, ex.Number, 16, ex.Message)
            tw.Done(&HFD, 2, 0, 0)
        Catch ex As Exception
            Log("transaction request failed: " & ex.Message)
            tw.Message(True, 3930, 16, ex.Message)
            tw.Done(&HFD, 2, 0, 0)
        End Try
        Io.Send(4, tw.ToArray())
    End Sub

    Private Sub BeginTx(tw As TokenWriter)
        ' A second BEGIN only returns, and one COMMIT then ends everything. SQL Server counts
        ' nested BEGINs in @@TRANCOUNT and commits only when the outermost one is committed.
        If Tx IsNot Nothing Then Return
        TxConn = Databases.Open(PgDb)
        Tx = TxConn.BeginTransaction()
        TxId = Interlocked.Increment(NextTxId)
        tw.EnvChangeBin(8, BitConverter.GetBytes(TxId), New Byte() {})
    End Sub

    Private Sub CommitTx(tw As TokenWriter)
        If Tx Is Nothing Then Throw New TsqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        Try
            Tx.Commit()
        Finally
            Dim id = TxId
            DropTx()
            tw.EnvChangeBin(9, New Byte() {}, BitConverter.GetBytes(id))
        End Try
    End Sub

    Private Sub RollbackTx(tw As TokenWriter)
        If Tx Is Nothing Then Throw New TsqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        Dim id = TxId
        DropTx()
        tw.EnvChangeBin(10, New Byte() {}, BitConverter.GetBytes(id))
    End Sub

    ' ---------- statements ----------
    ''' <summary>Runs every statement of a text; returns False when one failed.</summary>
    Private Function RunText(text As String, params As Dictionary(Of String, ParamVal), tw As TokenWriter, doneTok As Integer, finalDone As Boolean) As Boolean
        Dim stmts As List(Of List(Of Tok))
        Try
            stmts = SplitStatements(Tokenize(text))
        Catch ex As Exception
            tw.Message(True, 102, 15, "Incorrect syntax: " & ex.Message)
            tw.Done(doneTok, 2 Or If(finalDone, 0, 1), 0, 0)
            Return False
        End Try
        If stmts.Count = 0 Then
            tw.Done(doneTok, If(finalDone, 0, 1), 0, 0)
            Return True
        End If
        For i = 0 To stmts.Count - 1
            Dim last = i = stmts.Count - 1
            Dim more = Not (last AndAlso finalDone)
            ' The first failed statement ends the batch, while SQL Server goes on with the next
            ' statement after most errors that end only a statement.
            If Not RunStatement(stmts(i), params, tw, doneTok, more, text) Then
                If Not last Then tw.Done(doneTok, 2 Or If(finalDone, 0, 1), 0, 0)
                Return False
            End If
        Next
        Return True
    End Function

    Private Function RunStatement(toks As List(Of Tok), params As Dictionary(Of String, ParamVal), tw As TokenWriter, doneTok As Integer, more As Boolean, original As String) As Boolean
        Dim moreBit = If(more, 1, 0)
        Dim st As PgStmt = Nothing
        Try
            Dim tr As New Translator(toks, params, Tx IsNot Nothing) With {.CurrentDb = Db, .ColType = AddressOf ColTypeOf}
            st = tr.Translate()
            Select Case st.Kind
                Case StmtKind.Noop
                    tw.Done(doneTok, moreBit, 0, 0)
                Case StmtKind.UseDb
                    If Tx IsNot Nothing Then Throw New TsqlError(226, "USE is not allowed inside a transaction by this stand-in.")
                    Dim hit = Databases.Lookup(st.DbName)
                    If Not hit.HasValue Then Throw New TsqlError(911, "Database '" & st.DbName & "' does not exist. Make sure that the name is entered correctly.")
                    Dim old = Db
                    Db = hit.Value.Item1 : PgDb = hit.Value.Item2
                    Databases.EnsureSetup(PgDb)
                    tw.EnvChange(1, Db, old)
                    tw.Message(False, 5701, 0, "Changed database context to '" & Db & "'.")
                    tw.Done(doneTok, moreBit, 0, 0)
                Case StmtKind.CreateDb
                    Databases.CreateDb(st.DbName, st.FileName)
                    tw.Done(doneTok, moreBit, 0, 0)
                Case StmtKind.DropDb
                    Databases.DropDb(st.DbName)
                    tw.Done(doneTok, moreBit, 0, 0)
                Case StmtKind.BeginTran
                    BeginTx(tw) : tw.Done(doneTok, moreBit, 0, 0)
                Case StmtKind.CommitTran
                    CommitTx(tw) : tw.Done(doneTok, moreBit, 0, 0)
                Case StmtKind.RollbackTran
                    RollbackTx(tw) : tw.Done(doneTok, moreBit, 0, 0)
                Case Else
                    ExecPg(st, tw, doneTok, moreBit)
            End Select
            Return True
        Catch ex As TsqlError
            LogFailure(original, st, ex.Message)
            tw.Message(True, ex.Number, 16, ex.Message)
        Catch ex As PostgresException
            LogFailure(original, st, ex.SqlState & " " & ex.MessageText)
            Dim m = MapPgError(ex)
            tw.Message(True, m.Item1, 16, m.Item2)
        Catch ex As Exception
            LogFailure(original, st, ex.ToString())
            tw.Message(True, 50000, 16, ex.Message)
        End Try
        tw.Done(doneTok, 2 Or moreBit, 0, 0)
        Return False
    End Function

    Private Sub LogFailure(original As String, st As PgStmt, msg As String)
        Log("ERROR " & msg & vbLf & "   T-SQL: " & original.Trim() & If(st IsNot Nothing AndAlso st.Sql IsNot Nothing, vbLf & "   PG:    " & st.Sql, ""))
    End Sub

    Private Shared Function MapPgError(ex As PostgresException) As (Integer, String)
        Dim msg = ex.MessageText
        Dim q = Regex.Match(msg, """([^""]+)""")
        Dim obj = If(q.Success, q.Groups(1).Value, "")
        Select Case ex.SqlState
            Case "42P01" : Return (208, "Invalid object name '" & obj & "'.")
            Case "42703" : Return (207, "Invalid column name '" & obj & "'.")
            Case "42601" : Return (102, "Incorrect syntax: " & msg)
            Case "42P07" : Return (2714, "There is already an object named '" & obj & "' in the database.")
            Case "23505" : Return (2627, "Violation of UNIQUE KEY constraint. Cannot insert duplicate key. " & msg)
            Case "23502" : Return (515, "Cannot insert the value NULL into column '" & obj & "'; column does not allow nulls. INSERT fails.")
            Case "22P02", "22007", "22008" : Return (245, "Conversion failed: " & msg)
            Case "22003" : Return (8115, "Arithmetic overflow error: " & msg)
            Case "22012" : Return (8134, "Divide by zero error encountered.")
            Case "22001" : Return (8152, "String or binary data would be truncated.")
            Case "42883", "42804" : Return (206, "Operand type clash: " & msg)
            Case "42702" : Return (209, "Ambiguous column name '" & obj & "'.")
            Case "42803" : Return (8120, msg)
            Case "23514"
                If If(ex.ConstraintName, "").StartsWith("tsql_len_") Then Return (8152, "String or binary data would be truncated.")
                Return (547, "The statement conflicted with the CHECK constraint """ & ex.ConstraintName & """.")
        End Select
        Return (50000, msg)
    End Function

    Private Sub ExecPg(st As PgStmt, tw As TokenWriter, doneTok As Integer, moreBit As Integer, Optional identCols As HashSet(Of String) = Nothing)
        Dim c = If(TxConn, Databases.Open(PgDb))
        Try
            Dim sql = st.Sql
            If st.InsertColsAt >= 0 AndAlso st.InsertTable <> "" Then sql = AddInsertColumns(c, st)
            Dim meta = MetaSql(st)
            Dim cols As List(Of OutCol) = Nothing
            Dim rows As New List(Of Object())
            Dim affected = -1
            Dim attempt = 0
            Dim caseMap As Dictionary(Of String, String) = Nothing
            If st.Kind = StmtKind.Query Then caseMap = Databases.CaseMapFor(c, PgDb, st.FromTables)
            Do
                attempt += 1
                If Tx IsNot Nothing Then Exec(c, "SAVEPOINT tds_stmt")
                Try
                    cols = Nothing : rows.Clear()
                    Using cmd As New NpgsqlCommand(sql & meta, c, Tx)
                        Using rdr = cmd.ExecuteReader()
                            If rdr.FieldCount > 0 Then
                                cols = Describe(rdr, st, caseMap)
                                If identCols IsNot Nothing Then
                                    For k = 0 To cols.Count - 1
                                        If identCols.Contains(rdr.GetName(k)) Then cols(k).IsIdentity = True
                                    Next
                                End If
                                Dim n = rdr.FieldCount
                                While rdr.Read()
                                    Dim row(n - 1) As Object
                                    For k = 0 To n - 1
                                        row(k) = ReadValue(rdr, k, cols(k))
                                    Next
                                    rows.Add(row)
                                End While
                            End If
                            While rdr.NextResult() : End While
                            affected = rdr.RecordsAffected
                        End Using
                    End Using
                    If Tx IsNot Nothing Then Exec(c, "RELEASE SAVEPOINT tds_stmt")
                    Exit Do
                Catch ex As PostgresException
                    If Tx IsNot Nothing Then
                        Exec(c, "ROLLBACK TO SAVEPOINT tds_stmt")
                        Exec(c, "RELEASE SAVEPOINT tds_stmt")
                    End If
                    Dim fixedSql = If(attempt < 12, FixLiteral(ex, sql, st.Literals), Nothing)
                    If fixedSql Is Nothing Then Throw
                    sql = fixedSql
                End Try
            Loop
            If st.DdlChange OrElse st.Meta.Count > 0 Then
                Databases.ForgetColumnMaps(PgDb)
                TxTypes = Nothing
                If Tx IsNot Nothing Then TxDdl = True
            End If
            If cols IsNot Nothing Then
                FinishKinds(cols, rows)
                WriteColMetadata(tw, cols)
                For Each row In rows
                    tw.B(&HD1)
                    For k = 0 To cols.Count - 1
                        WriteValue(tw, cols(k), row(k))
                    Next
                Next
                tw.Done(doneTok, &H10 Or moreBit, &HC1, rows.Count)
            ElseIf st.Kind = StmtKind.Dml Then
                tw.Done(doneTok, &H10 Or moreBit, st.CurCmd, Math.Max(0, affected))
            Else
                tw.Done(doneTok, moreBit, 0, 0)
            End If
        Finally
            If c IsNot TxConn Then c.Dispose()
        End Try
    End Sub

    Private Shared Sub Exec(c As NpgsqlConnection, sql As String)
        Using cmd As New NpgsqlCommand(sql, c)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function SqlLit(s As String) As String
        If s Is Nothing Then Return "NULL"
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    Private Shared Function IntLit(v As Integer?) As String
        Return If(v.HasValue, v.Value.ToString(CultureInfo.InvariantCulture), "NULL")
    End Function

    Private Function MetaSql(st As PgStmt) As String
        If st.MetaTable Is Nothing OrElse st.Meta.Count = 0 Then Return ""
        Dim sb As New StringBuilder()
        If st.Sql.StartsWith("CREATE TABLE") Then sb.Append(";DELETE FROM tds_columns WHERE tbl=" & SqlLit(st.MetaTable))
        sb.Append(";INSERT INTO tds_tables(tbl,name) VALUES (" & SqlLit(st.MetaTable) & "," & SqlLit(st.MetaTableName) & ") ON CONFLICT (tbl) DO NOTHING")
        For Each m In st.Meta
            sb.Append(";INSERT INTO tds_columns VALUES (" & SqlLit(st.MetaTable) & "," & SqlLit(m.Col) & "," & SqlLit(m.Name) & "," & SqlLit(m.SqlType) & "," &
                      IntLit(m.MaxLen) & "," & IntLit(m.Prec) & "," & IntLit(m.Scale) & "," & If(m.IsIdent, "true", "false") & "," & SqlLit(m.DefText) &
                      ") ON CONFLICT (tbl,col) DO UPDATE SET name=EXCLUDED.name, sqltype=EXCLUDED.sqltype, maxlen=EXCLUDED.maxlen, prec=EXCLUDED.prec, scale=EXCLUDED.scale, isident=EXCLUDED.isident, coldefault=coalesce(EXCLUDED.coldefault, tds_columns.coldefault)")
        Next
        Return sb.ToString()
    End Function

    ''' <summary>INSERT without a column list skips identity columns, as in SQL Server.</summary>
    Private Function AddInsertColumns(c As NpgsqlConnection, st As PgStmt) As String
        Dim cols As New List(Of String)
        Dim hasIdent = False
        Using cmd As New NpgsqlCommand("SELECT a.attname, a.attidentity <> '' FROM pg_attribute a JOIN pg_class t ON t.oid=a.attrelid JOIN pg_namespace n ON n.oid=t.relnamespace " &
                                       "WHERE n.nspname='public' AND t.relname=@t AND a.attnum>0 AND NOT a.attisdropped ORDER BY a.attnum", c, Tx)
            cmd.Parameters.AddWithValue("t", st.InsertTable)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    If r.GetBoolean(1) Then hasIdent = True Else cols.Add(Translator.QuoteName(r.GetString(0)))
                End While
            End Using
        End Using
        If Not hasIdent Then Return st.Sql
        Dim ins = " (" & String.Join(",", cols) & ")"
        For Each l In st.Literals
            If l.Start >= st.InsertColsAt Then l.Start += ins.Length
        Next
        Return st.Sql.Substring(0, st.InsertColsAt) & ins & st.Sql.Substring(st.InsertColsAt)
    End Function

    ''' <summary>T-SQL converts '' to 0 and reads month/day/year text; the literal PostgreSQL refused is rewritten that way for a retry.</summary>
    Private Function FixLiteral(ex As PostgresException, sql As String, lits As List(Of LitSpan)) As String
        If ex.SqlState <> "22P02" AndAlso ex.SqlState <> "22007" AndAlso ex.SqlState <> "22008" Then Return Nothing
        If ex.Position <= 0 Then Return Nothing
        Dim pos = ex.Position - 1
        Dim lit = lits.FirstOrDefault(Function(l) l.Start <= pos AndAlso pos < l.Start + l.Length)
        If lit Is Nothing Then Return Nothing
        Dim tm = Regex.Match(ex.MessageText, "type (\w[\w ]*?):")
        Dim typ = If(tm.Success, tm.Groups(1).Value, If(ex.SqlState = "22P02", "", "timestamp"))
        Dim isDate = typ.Contains("time") OrElse typ.Contains("date") OrElse ex.SqlState <> "22P02"
        Dim v = lit.Value.Trim()
        Dim repl As String = Nothing
        If v = "" OrElse ((v = "-" OrElse v = "+") AndAlso typ.Contains("int")) Then
            repl = If(isDate, "1900-01-01", "0") ' SQL Server reads '' (and '-', '+' as an integer) as 0
        ElseIf isDate Then
            Dim dt As DateTime
            If DateTime.TryParse(v, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, dt) Then repl = dt.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        Else
            Dim dv As Double
            If Double.TryParse(v.Replace(",", ""), NumberStyles.Float, CultureInfo.InvariantCulture, dv) AndAlso (typ.Contains("int")) Then
                repl = Math.Truncate(dv).ToString(CultureInfo.InvariantCulture)
            End If
        End If
        If repl Is Nothing OrElse repl = lit.Value Then Return Nothing
        Dim newText = "'" & repl & "'"
        Dim delta = newText.Length - lit.Length
        Dim result = sql.Substring(0, lit.Start) & newText & sql.Substring(lit.Start + lit.Length)
        For Each l In lits
            If l.Start > lit.Start Then l.Start += delta
        Next
        lit.Length = newText.Length : lit.Value = repl
        Return result
    End Function

    ' ---------- result description ----------
    Private Function Describe(rdr As NpgsqlDataReader, st As PgStmt, caseMap As Dictionary(Of String, String)) As List(Of OutCol)
        Dim n = rdr.FieldCount
        Dim cols As New List(Of OutCol)
        For k = 0 To n - 1
            Dim oc As New OutCol With {.Name = rdr.GetName(k)}
            Dim tn = rdr.GetDataTypeName(k).ToLowerInvariant()
            Dim baseName = tn
            Dim paren = tn.IndexOf("("c)
            If paren >= 0 Then baseName = tn.Substring(0, paren).Trim()
            Select Case True
                Case baseName = "boolean" : oc.Kind = OutKind.Bit
                Case baseName = "smallint" : oc.Kind = OutKind.Int2
                Case baseName = "integer" : oc.Kind = OutKind.Int4
                Case baseName = "bigint" : oc.Kind = OutKind.Int8
                Case baseName = "real" : oc.Kind = OutKind.Flt4
                Case baseName = "double precision" : oc.Kind = OutKind.Flt8
                ' Every decimal column is described with precision 38, and numeric(19,4),
                ' numeric(10,4) or a numeric without precision is described as money; SQL Server
                ' reports each column's declared precision and type.
                Case baseName = "numeric"
                    Dim mm = Regex.Match(tn, "\((\d+),(\d+)\)")
                    If mm.Success AndAlso Not (mm.Groups(2).Value = "4" AndAlso (mm.Groups(1).Value = "19" OrElse mm.Groups(1).Value = "10")) Then
                        oc.Kind = OutKind.Dec
                        oc.Prec = Math.Min(38, Integer.Parse(mm.Groups(1).Value))
                        oc.Scale = Math.Min(oc.Prec, Integer.Parse(mm.Groups(2).Value))
                        oc.Prec = 38
                    Else
                        oc.Kind = OutKind.Money
                    End If
                ' A PostgreSQL date or timestamp result is always sent as datetime, and any
                ' unlisted type such as time is sent as nvarchar. A client therefore never sees
                ' the date, datetime2 or time columns that SQL Server would send.
                Case baseName.StartsWith("timestamp") OrElse baseName = "date" : oc.Kind = OutKind.DateTime
                Case baseName = "bytea" : oc.Kind = OutKind.VarBin
                Case baseName = "uuid" : oc.Kind = OutKind.Guid
                Case Else : oc.Kind = OutKind.NVarChar
            End Select
            cols.Add(oc)
        Next
        ' names as SQL Server gives them
        Dim names = st.Names
        If caseMap Is Nothing Then caseMap = New Dictionary(Of String, String)
        Dim pgNameFor = Function(k As Integer) As String
                            Dim nm = rdr.GetName(k)
                            Dim orig As String = Nothing
                            If caseMap.TryGetValue(nm, orig) Then Return orig
                            If nm = "?column?" OrElse nm = "coalesce" OrElse nm = "count" OrElse nm = "sum" OrElse nm = "tsql_sum" OrElse nm = "max" OrElse nm = "min" Then Return ""
                            Return nm
                        End Function
        If names IsNot Nothing Then
            Dim stars = names.Where(Function(x) x Is Nothing).Count()
            Dim fixedCount = names.Count - stars
            If (stars = 0 AndAlso names.Count = n) OrElse (stars = 1 AndAlso n >= fixedCount) Then
                Dim k = 0
                For Each nm In names
                    If nm Is Nothing Then
                        For z = 1 To n - fixedCount
                            cols(k).Name = pgNameFor(k) : k += 1
                        Next
                    Else
                        cols(k).Name = nm : k += 1
                    End If
                Next
                Return cols
            End If
        End If
        For k = 0 To n - 1
            cols(k).Name = pgNameFor(k)
        Next
        Return cols
    End Function

    Private Shared Function ReadValue(rdr As NpgsqlDataReader, k As Integer, oc As OutCol) As Object
        If rdr.IsDBNull(k) Then Return DBNull.Value
        Try
            Select Case oc.Kind
                Case OutKind.Money, OutKind.Dec
                    Try
                        Return rdr.GetDecimal(k)
                    Catch ex As OverflowException
                        Return CDec(rdr.GetFieldValue(Of Double)(k))
                    Catch ex As InvalidCastException
                        Return CDec(rdr.GetFieldValue(Of Double)(k))
                    End Try
                Case OutKind.DateTime
                    Dim v = rdr.GetValue(k)
                    If TypeOf v Is DateOnly Then Return CType(v, DateOnly).ToDateTime(TimeOnly.MinValue)
                    Return v
                Case OutKind.NVarChar
                    Try
                        Return rdr.GetFieldValue(Of String)(k)
                    Catch ex As InvalidCastException
                        Return ToText(rdr.GetValue(k))
                    End Try
                Case Else
                    Return rdr.GetValue(k)
            End Select
        Catch ex As Exception
            Log("value of column " & rdr.GetName(k) & " (" & rdr.GetDataTypeName(k) & ") not read: " & ex.Message)
            Return DBNull.Value
        End Try
    End Function

    Private Shared Sub FinishKinds(cols As List(Of OutCol), rows As List(Of Object()))
        For k = 0 To cols.Count - 1
            If cols(k).Kind = OutKind.NVarChar OrElse cols(k).Kind = OutKind.VarBin Then
                Dim maxLen = 0
                For Each r In rows
                    Dim v = r(k)
                    If TypeOf v Is String Then maxLen = Math.Max(maxLen, CStr(v).Length * 2)
                    If TypeOf v Is Byte() Then maxLen = Math.Max(maxLen, CType(v, Byte()).Length)
                Next
                If maxLen > 8000 Then cols(k).Kind = If(cols(k).Kind = OutKind.NVarChar, OutKind.NVarMax, OutKind.VarBinMax)
            End If
        Next
    End Sub

    ' ---------- SqlBulkCopy ----------
    Private Class BulkTarget
        Public Table As String
        Public Columns As New List(Of String)
    End Class

    Private Sub BulkProbe(text As String, tw As TokenWriter)
        ' "select @@trancount; SET FMTONLY ON select * from T SET FMTONLY OFF exec ..sp_tablecollations_100 N'T'"
        Dim m = Regex.Match(text, "SET\s+FMTONLY\s+ON\s+select\s+\*\s+from\s+(.+?)\s+SET\s+FMTONLY\s+OFF", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If Not m.Success Then
            RunText(text, Nothing, tw, &HFD, True)
            Return
        End If
        Dim table = m.Groups(1).Value.Trim()
        ' 1: @@trancount
        Dim c1 As New List(Of OutCol) From {New OutCol With {.Name = "", .Kind = OutKind.Int4}}
        WriteColMetadata(tw, c1)
        tw.B(&HD1) : WriteValue(tw, c1(0), If(Tx IsNot Nothing, 1, 0))
        tw.Done(&HFD, &H11, &HC1, 1)
        ' 2: the table's columns, no rows (identity columns flagged, so the client leaves them out)
        Dim ok = True
        Try
            Dim st = New Translator(Tokenize("select * from " & table & " where 1=0"), Nothing, Tx IsNot Nothing).Translate()
            ExecPg(st, tw, &HFD, 1, IdentityColumns(table))
        Catch ex As Exception
            tw.Message(True, 208, 16, ex.Message) : tw.Done(&HFD, 2, 0, 0)
            Return
        End Try
        ' 3: sp_tablecollations_100 (colid, name, tds_collation_100, collation_name)
        Dim names = ColumnNames(table)
        Dim c3 As New List(Of OutCol) From {
            New OutCol With {.Name = "colid", .Kind = OutKind.Int4}, New OutCol With {.Name = "name", .Kind = OutKind.NVarChar},
            New OutCol With {.Name = "tds_collation_100", .Kind = OutKind.VarBin}, New OutCol With {.Name = "collation_name", .Kind = OutKind.NVarChar}}
        WriteColMetadata(tw, c3)
        For i = 0 To names.Count - 1
            tw.B(&HD1)
            WriteValue(tw, c3(0), i + 1) : WriteValue(tw, c3(1), names(i))
            WriteValue(tw, c3(2), TokenWriter.Collation) : WriteValue(tw, c3(3), "SQL_Latin1_General_CP1_CI_AS")
        Next
        ' Every column is reported with the same collation here, non-character ones included,
        ' whereas SQL Server's sp_tablecollations_100 gives each column its own collation and none
        ' for non-character columns.
        tw.Done(&HFF, &H11, &HC1, names.Count)
        tw.ReturnStatus(0)
        tw.Done(&HFE, 0, 0, 0)
    End Sub

    Private Function IdentityColumns(table As String) As HashSet(Of String)
        Dim name = Tokenize(table).Last(Function(t) t.IsName).Text.Trim().ToLowerInvariant()
        Dim r As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Using c = Databases.Open(PgDb)
            Using cmd As New NpgsqlCommand("SELECT a.attname FROM pg_attribute a JOIN pg_class t ON t.oid=a.attrelid JOIN pg_namespace n ON n.oid=t.relnamespace " &
                                           "WHERE n.nspname='public' AND t.relname=@t AND a.attnum>0 AND NOT a.attisdropped AND a.attidentity <> ''", c)
                cmd.Parameters.AddWithValue("t", name)
                Using rd = cmd.ExecuteReader()
                    While rd.Read() : r.Add(rd.GetString(0)) : End While
                End Using
            End Using
        End Using
        Return r
    End Function

    Private Function ColumnNames(table As String) As List(Of String)
        Dim name = Tokenize(table).Last(Function(t) t.IsName).Text
        Dim r As New List(Of String)
        Using c = Databases.Open(PgDb)
            Using cmd As New NpgsqlCommand("SELECT a.attname FROM pg_attribute a JOIN pg_class t ON t.oid=a.attrelid JOIN pg_namespace n ON n.oid=t.relnamespace " &
                                           "WHERE n.nspname='public' AND t.relname=@t AND a.attnum>0 AND NOT a.attisdropped ORDER BY a.attnum", c)
                cmd.Parameters.AddWithValue("t", name.Trim().ToLowerInvariant())
                Using rd = cmd.ExecuteReader()
                    While rd.Read() : r.Add(rd.GetString(0)) : End While
                End Using
            End Using
        End Using
        Return r
    End Function

    Private Sub InsertBulk(text As String, tw As TokenWriter)
        ' insert bulk T ([c1] type, [c2] type ...) [with (...)]
        Dim toks = Tokenize(text)
        Dim i = 2
        Dim tname = ""
        While i < toks.Count AndAlso (toks(i).IsName OrElse toks(i).Kind = TK.Dot)
            If toks(i).IsName Then tname = toks(i).Text
            i += 1
        End While
        Dim bt As New BulkTarget With {.Table = tname}
        If i < toks.Count AndAlso toks(i).Kind = TK.LParen Then
            Dim close = MatchParen(toks, i)
            ' Only the first token of each column entry, its name, is kept. The declared types and
            ' WITH options such as CHECK_CONSTRAINTS, FIRE_TRIGGERS or KEEP_NULLS are ignored,
            ' unlike SQL Server.
            For Each item In SplitTop(toks, i + 1, close)
                bt.Columns.Add(toks(item.Item1).Text)
            Next
        End If
        Bulk = bt
        tw.Done(&HFD, 0, 0, 0)
    End Sub

    Private Sub BulkLoad(d As Byte())
        Dim tw = NewWriter()
        Dim bt = Bulk
        Bulk = Nothing
        Try
            If bt Is Nothing Then Throw New TsqlError(4022, "Bulk load data was expected but not sent.")
            Dim r As New TdsReader(d)
            Dim cols As New List(Of (Byte, Integer, Integer, Integer))
            Dim names As New List(Of String)
            Dim count = 0
            Dim values As New List(Of String)
            Dim c = If(TxConn, Databases.Open(PgDb))
            Try
                While r.Remaining > 0
                    Dim tok = r.U8()
                    If tok = &H81 Then
                        Dim n = r.U16()
                        If n = &HFFFF Then n = 0
                        cols.Clear() : names.Clear()
                        For k = 0 To n - 1
                            r.U32() : r.U16()
                            cols.Add(ReadTypeInfo(r))
                            names.Add(r.BVarChar())
                        Next
                    ElseIf tok = &HD1 Then
                        Dim lits As New List(Of String)
                        For k = 0 To cols.Count - 1
                            lits.Add(ValueLiteral(ReadRowValue(r, cols(k))))
                        Next
                        values.Add("(" & String.Join(",", lits) & ")")
                        count += 1
                    Else
                        Exit While
                    End If
                End While
                If values.Count > 0 Then
                    Dim colList = String.Join(",", (If(bt.Columns.Count = cols.Count, bt.Columns, names)).Select(Function(x) Translator.QuoteName(x)))
                    For st0 = 0 To values.Count - 1 Step 500
                        Dim part = values.Skip(st0).Take(500)
                        Using cmd As New NpgsqlCommand("INSERT INTO " & Translator.QuoteName(bt.Table) & " (" & colList & ") OVERRIDING SYSTEM VALUE VALUES " & String.Join(",", part), c, Tx)
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                End If
            Finally
                If c IsNot TxConn Then c.Dispose()
            End Try
            tw.Done(&HFD, &H10, &HC3, count)
        Catch ex As Exception
            Log("bulk load failed: " & ex.ToString() & " data: " & Convert.ToHexString(d, 0, Math.Min(d.Length, 400)))
            tw.Message(True, If(TypeOf ex Is TsqlError, CType(ex, TsqlError).Number, 4866), 16, ex.Message)
            tw.Done(&HFD, 2, 0, 0)
        End Try
        Io.Send(4, tw.ToArray())
    End Sub

    Private Shared Function ReadTypeInfo(r As TdsReader) As (Byte, Integer, Integer, Integer)
        Dim t = CByte(r.U8())
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 : Return (t, r.U8(), 0, 0)
            Case &H6A, &H6C
                Dim l = r.U8() : Dim p = r.U8() : Dim s = r.U8()
                Return (t, l, p, s)
            Case &HA7, &HAF, &HE7, &HEF
                Dim l = r.U16() : r.Bytes(5) : Return (t, l, 0, 0)
            Case &HA5, &HAD : Return (t, r.U16(), 0, 0)
            Case &H23, &H63, &H22
                Dim l = r.I32()
                If t <> &H22 Then r.Bytes(5)
                Dim parts = r.U8()
                For k = 1 To parts : r.Ucs(r.U16()) : Next
                Return (t, l, 0, 0)
            Case &H28 : Return (t, 3, 0, 0)
            Case &H29, &H2A, &H2B : Return (t, 0, r.U8(), 0)
            Case &H30 : Return (t, 1, 0, 0)
            Case &H34 : Return (t, 2, 0, 0)
            Case &H38, &H3B, &H7A, &H3A : Return (t, 4, 0, 0)
            Case &H7F, &H3E, &H3C, &H3D : Return (t, 8, 0, 0)
            Case &H32 : Return (t, 1, 0, 0)
        End Select
        ' A column type not listed above, such as xml or sql_variant, ends the whole load with
        ' error 4866, while SQL Server bulk-loads those types.
        Throw New TsqlError(4866, "Bulk load column type 0x" & t.ToString("X2") & " is not supported by the stand-in.")
    End Function

    Private Shared Function ReadRowValue(r As TdsReader, ti As (Byte, Integer, Integer, Integer)) As Object
        Dim t = ti.Item1
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24, &H6A, &H6C, &H28, &H29, &H2A, &H2B
                ' rebuild a parameter-shaped buffer: type, [typeinfo], value
                Dim ms As New MemoryStream()
                ms.WriteByte(t)
                Select Case t
                    Case &H6A, &H6C : ms.WriteByte(CByte(ti.Item2)) : ms.WriteByte(CByte(ti.Item3)) : ms.WriteByte(CByte(ti.Item4))
                    Case &H28
                    Case &H29, &H2A, &H2B : ms.WriteByte(CByte(ti.Item3))
                    Case Else : ms.WriteByte(CByte(ti.Item2))
                End Select
                Dim n = r.U8()
                ms.WriteByte(CByte(n))
                ms.Write(r.Bytes(n), 0, n)
                Dim dummy As Byte
                Return ReadParamValue(New TdsReader(ms.ToArray()), dummy)
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                Dim data As Byte()
                If ti.Item2 = &HFFFF Then
                    data = r.Plp()
                Else
                    Dim n = r.U16()
                    data = If(n = &HFFFF, Nothing, r.Bytes(n))
                End If
                If data Is Nothing Then Return DBNull.Value
                If t = &HE7 OrElse t = &HEF Then Return Encoding.Unicode.GetString(data)
                ' Char and varchar bytes are read as Latin-1 whatever collation came with the
                ' column, where SQL Server uses the code page of that collation.
                If t = &HA7 OrElse t = &HAF Then Return Encoding.Latin1.GetString(data)
                Return data
            Case &H23, &H63, &H22
                Dim pl = r.U8()
                If pl = 0 Then Return DBNull.Value
                r.Bytes(pl) : r.Bytes(8)
                Dim n = r.I32()
                Dim b = r.Bytes(n)
                If t = &H63 Then Return Encoding.Unicode.GetString(b)
                If t = &H23 Then Return Encoding.Latin1.GetString(b)
                Return b
            Case Else
                Dim ms As New MemoryStream()
                ms.WriteByte(t)
                ms.Write(r.Bytes(ti.Item2), 0, ti.Item2)
                Dim dummy As Byte
                Return ReadParamValue(New TdsReader(ms.ToArray()), dummy)
        End Select
    End Function

    Private Shared Function ValueLiteral(v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return "NULL"
        If TypeOf v Is Boolean Then Return If(CBool(v), "true", "false")
        ' Date and time values keep only milliseconds, and NUL characters are removed from text
        ' below. SQL Server stores datetime2 to 100 nanoseconds and keeps NUL characters in
        ' strings.
        If TypeOf v Is DateTime Then Return "'" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture) & "'"
        If TypeOf v Is Byte() Then Return "decode('" & Convert.ToHexString(CType(v, Byte())) & "','hex')"
        If TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then
            Return "'" & Convert.ToString(v, CultureInfo.InvariantCulture) & "'"
        End If
        Return "'" & Convert.ToString(v, CultureInfo.InvariantCulture).Replace(ChrW(0), "").Replace("'", "''") & "'"
    End Function
End Class
