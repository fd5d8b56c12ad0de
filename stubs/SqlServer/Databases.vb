' A stand-in for SQL Server: keeps the SQL Server databases as PostgreSQL databases (registry in tds_master)
' and installs in each the T-SQL compatibility functions, operators and INFORMATION_SCHEMA views.
Imports System.Collections.Concurrent
Imports System.Text
Imports Npgsql

Public Module Databases
    Public BaseConn As String = "Host=127.0.0.1;Port=5433;Username=postgres"
    Public AutoCreate As Boolean = False
    Private ReadOnly SetupDone As New ConcurrentDictionary(Of String, Boolean)
    Private ReadOnly Lock As New Object()
    Private ReadOnly Dropped As New HashSet(Of String)
    Public ReadOnly CaseMaps As New ConcurrentDictionary(Of String, Dictionary(Of String, String))
    Private ReadOnly TableMaps As New ConcurrentDictionary(Of String, Dictionary(Of String, Dictionary(Of String, String)))

    Private ReadOnly TypeMaps As New ConcurrentDictionary(Of String, Dictionary(Of String, Dictionary(Of String, String)))

    ''' <summary>Drops the cached column maps of a database (names, names by table, types), so they are read again.</summary>
    Public Sub ForgetColumnMaps(pgdb As String)
        Dim a As Dictionary(Of String, String) = Nothing
        Dim b As Dictionary(Of String, Dictionary(Of String, String)) = Nothing
        CaseMaps.TryRemove(pgdb, a)
        TableMaps.TryRemove(pgdb, b)
        TypeMaps.TryRemove(pgdb, b)
    End Sub

    ''' <summary>table -> column -> SQL Server type name, read on the given connection.</summary>
    Public Function LoadTypes(c As NpgsqlConnection, Optional tx As NpgsqlTransaction = Nothing) As Dictionary(Of String, Dictionary(Of String, String))
        Dim tm As New Dictionary(Of String, Dictionary(Of String, String))
        Using cmd As New NpgsqlCommand("SELECT tbl, col, coalesce(sqltype, '') FROM tds_columns", c, tx)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim d As Dictionary(Of String, String) = Nothing
                    If Not tm.TryGetValue(r.GetString(0), d) Then d = New Dictionary(Of String, String) : tm(r.GetString(0)) = d
                    d(r.GetString(1)) = r.GetString(2)
                End While
            End Using
        End Using
        Return tm
    End Function

    ''' <summary>The committed column types of a database (cached until the next DDL).</summary>
    Public Function TypeMap(pgdb As String) As Dictionary(Of String, Dictionary(Of String, String))
        Dim tm As Dictionary(Of String, Dictionary(Of String, String)) = Nothing
        If TypeMaps.TryGetValue(pgdb, tm) Then Return tm
        Using c = Open(pgdb)
            tm = LoadTypes(c)
        End Using
        TypeMaps(pgdb) = tm
        Return tm
    End Function

    ' Column-name map for a query: columns of its tables first, then of any table.
    Public Function CaseMapFor(c As NpgsqlConnection, pgdb As String, tables As List(Of String)) As Dictionary(Of String, String)
        Dim all = CaseMap(c, pgdb)
        If tables Is Nothing OrElse tables.Count = 0 Then Return all
        Dim tm As Dictionary(Of String, Dictionary(Of String, String)) = Nothing
        If Not TableMaps.TryGetValue(pgdb, tm) Then
            tm = New Dictionary(Of String, Dictionary(Of String, String))
            Using cmd As New NpgsqlCommand("SELECT tbl, col, name FROM tds_columns", c)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        Dim d As Dictionary(Of String, String) = Nothing
                        If Not tm.TryGetValue(r.GetString(0), d) Then d = New Dictionary(Of String, String) : tm(r.GetString(0)) = d
                        d(r.GetString(1)) = r.GetString(2)
                    End While
                End Using
            End Using
            TableMaps(pgdb) = tm
        End If
        Dim m As New Dictionary(Of String, String)
        For Each t In tables
            Dim d As Dictionary(Of String, String) = Nothing
            If tm.TryGetValue(t, d) Then
                For Each kv In d
                    If Not m.ContainsKey(kv.Key) Then m(kv.Key) = kv.Value
                Next
            End If
        Next
        For Each kv In all
            If Not m.ContainsKey(kv.Key) Then m(kv.Key) = kv.Value
        Next
        Return m
    End Function

    Public Function ConnString(pgdb As String) As String
        Return BaseConn & ";Database=" & pgdb & ";Maximum Pool Size=40;Connection Idle Lifetime=20;Timeout=20;Command Timeout=0;No Reset On Close=true;Search Path=public,pg_catalog"
    End Function

    Public Function Open(pgdb As String) As NpgsqlConnection
        EnsureSetup(pgdb)
        Dim c As New NpgsqlConnection(ConnString(pgdb))
        c.Open()
        Return c
    End Function

    Private Function OpenRaw(pgdb As String, Optional pooled As Boolean = True) As NpgsqlConnection
        Dim cs = ConnString(pgdb)
        If Not pooled Then cs &= ";Pooling=false"
        Dim c As New NpgsqlConnection(cs)
        c.Open()
        Return c
    End Function

    Private Sub Exec(c As NpgsqlConnection, sql As String)
        Using cmd As New NpgsqlCommand(sql, c)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Init()
        Using c = OpenRaw("postgres", False)
            Using cmd As New NpgsqlCommand("SELECT 1 FROM pg_database WHERE datname='tds_master'", c)
                If cmd.ExecuteScalar() Is Nothing Then Exec(c, "CREATE DATABASE tds_master TEMPLATE template0")
            End Using
        End Using
        Using c = OpenRaw("tds_master", False)
            Exec(c, "CREATE TABLE IF NOT EXISTS tds_dbs(name text NOT NULL, pgname text NOT NULL UNIQUE, filename text);" &
                    "CREATE UNIQUE INDEX IF NOT EXISTS tds_dbs_name ON tds_dbs (lower(name));" &
                    "INSERT INTO tds_dbs(name, pgname) SELECT 'master','tds_master' WHERE NOT EXISTS (SELECT 1 FROM tds_dbs WHERE lower(name)='master')")
        End Using
        EnsureSetup("tds_master")
    End Sub

    Public Sub EnsureSetup(pgdb As String)
        If SetupDone.ContainsKey(pgdb) Then Return
        SyncLock Lock
            If SetupDone.ContainsKey(pgdb) Then Return
            Using c = OpenRaw(pgdb, False)
                Exec(c, SetupSql)
            End Using
            SetupDone(pgdb) = True
        End SyncLock
    End Sub

    Public Function NormFile(f As String) As String
        If String.IsNullOrWhiteSpace(f) Then Return ""
        Dim s = f.Trim().Replace("/"c, "\"c).ToLowerInvariant()
        While s.Contains("\\") : s = s.Replace("\\", "\") : End While
        Return s
    End Function

    Private Function BaseName(f As String) As String
        Dim s = NormFile(f)
        Return s.Substring(s.LastIndexOf("\"c) + 1)
    End Function

    ''' <summary>(name, pgname) of a database by its SQL Server name, or Nothing.</summary>
    Public Function Lookup(name As String) As (String, String)?
        Using c = OpenRaw("tds_master")
            Using cmd As New NpgsqlCommand("SELECT name, pgname FROM tds_dbs WHERE lower(btrim(name, ''''))=lower(btrim(@n, '''')) ORDER BY (lower(name)=lower(@n)) DESC LIMIT 1", c)
                cmd.Parameters.AddWithValue("n", name.Trim())
                Using r = cmd.ExecuteReader()
                    If r.Read() Then Return (r.GetString(0), r.GetString(1))
                End Using
            End Using
        End Using
        Return Nothing
    End Function

    Public Function LookupFile(file As String) As (String, String)?
        Dim nf = NormFile(file)
        Dim bn = BaseName(file)
        Dim hits As New List(Of (String, String, String))
        Using c = OpenRaw("tds_master")
            Using cmd As New NpgsqlCommand("SELECT name, pgname, filename FROM tds_dbs WHERE filename IS NOT NULL", c)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        hits.Add((r.GetString(0), r.GetString(1), r.GetString(2)))
                    End While
                End Using
            End Using
        End Using
        For Each h In hits
            If NormFile(h.Item3) = nf Then Return (h.Item1, h.Item2)
        Next
        Dim same = hits.Where(Function(h) BaseName(h.Item3) = bn).ToList()
        If same.Count = 1 Then Return (same(0).Item1, same(0).Item2)
        Return Nothing
    End Function

    Public Function CreateDb(name As String, file As String) As String
        SyncLock Lock
            If Lookup(name).HasValue Then
                Throw New TsqlError(1801, "Database '" & name & "' already exists. Choose a different database name.")
            End If
            ' Error 5170 comes only when the path matches the file of a database already
            ' registered here, and no file is made or looked for on disk; SQL Server refuses when
            ' the file already exists on disk.
            If Not String.IsNullOrEmpty(file) AndAlso LookupFile(file).HasValue AndAlso NormFile(file) <> "" Then
                Dim hit = LookupFile(file).Value
                If NormFile(file) = NormFile(FileOf(hit.Item2)) Then
                    Throw New TsqlError(5170, "Cannot create file '" & file & "' because it already exists. Change the file path or the file name, and retry the operation.")
                End If
            End If
            Dim sb As New StringBuilder("db_")
            For Each ch In name.ToLowerInvariant()
                If (ch >= "a"c AndAlso ch <= "z"c) OrElse (ch >= "0"c AndAlso ch <= "9"c) Then sb.Append(ch) Else sb.Append("_"c)
            Next
            Dim basePg = sb.ToString()
            If basePg.Length > 40 Then basePg = basePg.Substring(0, 40)
            Dim pg = basePg
            Using c = OpenRaw("postgres", False)
                Dim n = 1
                Do
                    Using cmd As New NpgsqlCommand("SELECT 1 FROM pg_database WHERE datname=@d", c)
                        cmd.Parameters.AddWithValue("d", pg)
                        If cmd.ExecuteScalar() Is Nothing AndAlso Not Dropped.Contains(pg) Then Exit Do
                    End Using
                    n += 1 : pg = basePg & "_" & n
                Loop
                Exec(c, "CREATE DATABASE """ & pg & """ TEMPLATE template0")
            End Using
            Using c = OpenRaw("tds_master")
                Using cmd As New NpgsqlCommand("INSERT INTO tds_dbs(name, pgname, filename) VALUES (@n, @p, @f)", c)
                    cmd.Parameters.AddWithValue("n", name)
                    cmd.Parameters.AddWithValue("p", pg)
                    cmd.Parameters.AddWithValue("f", If(String.IsNullOrEmpty(file), CObj(DBNull.Value), file))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            EnsureSetup(pg)
            Return pg
        End SyncLock
    End Function

    Private Function FileOf(pg As String) As String
        Using c = OpenRaw("tds_master")
            Using cmd As New NpgsqlCommand("SELECT filename FROM tds_dbs WHERE pgname=@p", c)
                cmd.Parameters.AddWithValue("p", pg)
                Dim o = cmd.ExecuteScalar()
                Return If(o Is Nothing OrElse TypeOf o Is DBNull, "", CStr(o))
            End Using
        End Using
    End Function

    Public Sub DropDb(name As String)
        SyncLock Lock
            Dim hit = Lookup(name)
            ' Asking to drop master gives error 3701 here, whereas SQL Server refuses to drop a
            ' system database with error 3708.
            If Not hit.HasValue OrElse hit.Value.Item2 = "tds_master" Then
                Throw New TsqlError(3701, "Cannot drop the database '" & name & "', because it does not exist or you do not have permission.")
            End If
            Dim pg = hit.Value.Item2
            NpgsqlConnection.ClearPool(New NpgsqlConnection(ConnString(pg)))
            Using c = OpenRaw("postgres", False)
                Exec(c, "DROP DATABASE IF EXISTS """ & pg & """ WITH (FORCE)")
            End Using
            Using c = OpenRaw("tds_master")
                Using cmd As New NpgsqlCommand("DELETE FROM tds_dbs WHERE pgname=@p", c)
                    cmd.Parameters.AddWithValue("p", pg)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Dim dummy As Boolean
            SetupDone.TryRemove(pg, dummy)
            ForgetColumnMaps(pg)
            Dropped.Add(pg) ' Npgsql keeps the type numbers it read per database name: a new database takes a new name
        End SyncLock
    End Sub

    ''' <summary>lower-case column name -> name as written in CREATE TABLE, for one database.</summary>
    Public Function CaseMap(c As NpgsqlConnection, pgdb As String) As Dictionary(Of String, String)
        Dim m As Dictionary(Of String, String) = Nothing
        If CaseMaps.TryGetValue(pgdb, m) Then Return m
        m = New Dictionary(Of String, String)
        Using cmd As New NpgsqlCommand("SELECT col, name FROM tds_columns ORDER BY tbl, col", c)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    If Not m.ContainsKey(r.GetString(0)) Then m(r.GetString(0)) = r.GetString(1)
                End While
            End Using
        End Using
        CaseMaps(pgdb) = m
        Return m
    End Function

    ''' <summary>
    ''' These functions differ from SQL Server in several ways. tsql_numdiv rounds every decimal
    ''' quotient to 4 places, where SQL Server takes the scale from the operands (1.0/3.0 gives
    ''' 0.333333 there). A blank string added to a numeric counts as 0, where SQL Server fails to
    ''' convert it to decimal. isnumeric accepts only plain signed decimals, so '1e5' gives 0,
    ''' though ISNUMERIC gives 1. datepart week is the ISO week, where SQL Server counts from
    ''' January 1. The columns view gives a precision radix of 2 for non-numeric columns, where SQL
    ''' Server gives NULL.
    ''' </summary>
    Public Const SetupSql As String = "
CREATE EXTENSION IF NOT EXISTS citext;
UPDATE pg_cast SET castcontext='a' WHERE castsource='integer'::regtype AND casttarget='boolean'::regtype AND castcontext<>'a';
CREATE TABLE IF NOT EXISTS public.tds_columns(tbl text NOT NULL, col text NOT NULL, name text NOT NULL, sqltype text, maxlen int, prec int, scale int, isident boolean, coldefault text, PRIMARY KEY(tbl, col));
CREATE TABLE IF NOT EXISTS public.tds_tables(tbl text PRIMARY KEY, name text NOT NULL);
CREATE OR REPLACE FUNCTION tsql_beqi(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT $1 = ($2 <> 0)$$;
CREATE OR REPLACE FUNCTION tsql_bnei(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT $1 <> ($2 <> 0)$$;
CREATE OR REPLACE FUNCTION tsql_ieqb(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT ($1 <> 0) = $2$$;
CREATE OR REPLACE FUNCTION tsql_ineb(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT ($1 <> 0) <> $2$$;
CREATE OR REPLACE FUNCTION tsql_beqn(boolean, numeric) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT $1 = ($2 <> 0)$$;
CREATE OR REPLACE FUNCTION tsql_bnen(boolean, numeric) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT $1 <> ($2 <> 0)$$;
CREATE OR REPLACE FUNCTION tsql_cat(text, text) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT $1 || $2$$;
CREATE OR REPLACE FUNCTION tsql_cicat(citext, citext) RETURNS citext LANGUAGE sql IMMUTABLE AS $$SELECT ($1::text || $2::text)::citext$$;
CREATE OR REPLACE FUNCTION tsql_tsadd(timestamp, numeric) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$SELECT $1 + $2 * interval '1 day'$$;
CREATE OR REPLACE FUNCTION tsql_tssub(timestamp, numeric) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$SELECT $1 - $2 * interval '1 day'$$;
CREATE OR REPLACE FUNCTION tsql_numdiv(numeric, numeric) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$SELECT round($1 OPERATOR(pg_catalog./) $2, 4)$$;
CREATE OR REPLACE FUNCTION tsql_bpeq(character, character) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT lower($1::text) = lower($2::text)$$;
CREATE OR REPLACE FUNCTION tsql_bpne(character, character) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT lower($1::text) <> lower($2::text)$$;
CREATE OR REPLACE FUNCTION tsql_bplt(character, character) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT lower($1::text) < lower($2::text)$$;
CREATE OR REPLACE FUNCTION tsql_bple(character, character) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT lower($1::text) <= lower($2::text)$$;
CREATE OR REPLACE FUNCTION tsql_bpgt(character, character) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT lower($1::text) > lower($2::text)$$;
CREATE OR REPLACE FUNCTION tsql_bpge(character, character) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT lower($1::text) >= lower($2::text)$$;
CREATE OR REPLACE FUNCTION tsql_bplike(character, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT $1::text ILIKE $2$$;
CREATE OR REPLACE FUNCTION tsql_bpnlike(character, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$SELECT $1::text NOT ILIKE $2$$;
CREATE OR REPLACE FUNCTION tsql_num(text) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN btrim($1) = '' THEN 0 ELSE btrim($1)::numeric END$$;
CREATE OR REPLACE FUNCTION tsql_sadd8(citext, bigint) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$SELECT (CASE WHEN btrim($1::text) = '' THEN 0 ELSE btrim($1::text)::bigint END) + $2$$;
CREATE OR REPLACE FUNCTION tsql_add8s(bigint, citext) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$SELECT $1 + (CASE WHEN btrim($2::text) = '' THEN 0 ELSE btrim($2::text)::bigint END)$$;
CREATE OR REPLACE FUNCTION tsql_sadd4(citext, integer) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT (CASE WHEN btrim($1::text) = '' THEN 0 ELSE btrim($1::text)::integer END) + $2$$;
CREATE OR REPLACE FUNCTION tsql_add4s(integer, citext) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT $1 + (CASE WHEN btrim($2::text) = '' THEN 0 ELSE btrim($2::text)::integer END)$$;
CREATE OR REPLACE FUNCTION tsql_saddn(citext, numeric) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$SELECT tsql_num($1::text) + $2$$;
CREATE OR REPLACE FUNCTION tsql_addns(numeric, citext) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$SELECT $1 + tsql_num($2::text)$$;
CREATE OR REPLACE FUNCTION tsql_saddf(citext, double precision) RETURNS double precision LANGUAGE sql IMMUTABLE AS $$SELECT tsql_num($1::text)::double precision + $2$$;
CREATE OR REPLACE FUNCTION tsql_addfs(double precision, citext) RETURNS double precision LANGUAGE sql IMMUTABLE AS $$SELECT $1 + tsql_num($2::text)::double precision$$;
CREATE OR REPLACE FUNCTION tsql_sum_i2(integer, smallint) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN $2 IS NULL THEN $1 ELSE coalesce($1, 0) + $2 END$$;
CREATE OR REPLACE AGGREGATE tsql_sum(bigint) (SFUNC = int8pl, STYPE = bigint);
CREATE OR REPLACE AGGREGATE tsql_sum(integer) (SFUNC = int4pl, STYPE = integer);
CREATE OR REPLACE AGGREGATE tsql_sum(smallint) (SFUNC = tsql_sum_i2, STYPE = integer);
CREATE OR REPLACE AGGREGATE tsql_sum(numeric) (SFUNC = numeric_add, STYPE = numeric);
CREATE OR REPLACE AGGREGATE tsql_sum(double precision) (SFUNC = float8pl, STYPE = double precision);
DO $do$
DECLARE ops text[][] := ARRAY[
  ['=','boolean','integer','tsql_beqi'], ['<>','boolean','integer','tsql_bnei'],
  ['=','integer','boolean','tsql_ieqb'], ['<>','integer','boolean','tsql_ineb'],
  ['=','boolean','numeric','tsql_beqn'], ['<>','boolean','numeric','tsql_bnen'],
  ['+','text','text','tsql_cat'], ['+','citext','citext','tsql_cicat'],
  ['+','timestamp without time zone','numeric','tsql_tsadd'], ['-','timestamp without time zone','numeric','tsql_tssub'],
  ['/','numeric','numeric','tsql_numdiv'],
  ['=','character','character','tsql_bpeq'], ['<>','character','character','tsql_bpne'],
  ['<','character','character','tsql_bplt'], ['<=','character','character','tsql_bple'],
  ['>','character','character','tsql_bpgt'], ['>=','character','character','tsql_bpge'],
  ['~~','character','text','tsql_bplike'], ['!~~','character','text','tsql_bpnlike'],
  ['+','citext','bigint','tsql_sadd8'], ['+','bigint','citext','tsql_add8s'],
  ['+','citext','integer','tsql_sadd4'], ['+','integer','citext','tsql_add4s'],
  ['+','citext','numeric','tsql_saddn'], ['+','numeric','citext','tsql_addns'],
  ['+','citext','double precision','tsql_saddf'], ['+','double precision','citext','tsql_addfs']];
  o text[];
BEGIN
  FOREACH o SLICE 1 IN ARRAY ops LOOP
    IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname=o[1] AND oprleft=o[2]::regtype AND oprright=o[3]::regtype AND oprnamespace='public'::regnamespace) THEN
      EXECUTE format('CREATE OPERATOR %s (LEFTARG = %s, RIGHTARG = %s, FUNCTION = %s)', o[1], o[2], o[3], o[4]);
    END IF;
  END LOOP;
END
$do$;
CREATE OR REPLACE FUNCTION len(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT length(rtrim($1))$$;
CREATE OR REPLACE FUNCTION getdate() RETURNS timestamp LANGUAGE sql VOLATILE AS $$SELECT localtimestamp(3)$$;
CREATE OR REPLACE FUNCTION year(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT extract(year FROM $1)::int$$;
CREATE OR REPLACE FUNCTION month(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT extract(month FROM $1)::int$$;
CREATE OR REPLACE FUNCTION day(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT extract(day FROM $1)::int$$;
CREATE OR REPLACE FUNCTION charindex(text, text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT position(lower($1) IN lower($2))$$;
CREATE OR REPLACE FUNCTION space(integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT repeat(' ', $1)$$;
CREATE OR REPLACE FUNCTION replicate(text, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT repeat($1, $2)$$;
CREATE OR REPLACE FUNCTION round(double precision, integer) RETURNS double precision LANGUAGE sql IMMUTABLE AS $$SELECT round($1::numeric, $2)::double precision$$;
CREATE OR REPLACE FUNCTION isnumeric(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN $1 ~ '^\s*[-+]?([0-9]+\.?[0-9]*|\.[0-9]+)\s*$' THEN 1 ELSE 0 END$$;
CREATE OR REPLACE FUNCTION tsql_int(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN btrim($1) = '' THEN 0 ELSE btrim($1)::integer END$$;
CREATE OR REPLACE FUNCTION tsql_int(numeric) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT trunc($1)::integer$$;
CREATE OR REPLACE FUNCTION tsql_int(double precision) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT trunc($1)::integer$$;
CREATE OR REPLACE FUNCTION tsql_int(bigint) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT $1::integer$$;
CREATE OR REPLACE FUNCTION tsql_int(integer) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT $1$$;
CREATE OR REPLACE FUNCTION tsql_int(boolean) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN $1 THEN 1 ELSE 0 END$$;
CREATE OR REPLACE FUNCTION tsql_bigint(text) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN btrim($1) = '' THEN 0 ELSE btrim($1)::bigint END$$;
CREATE OR REPLACE FUNCTION tsql_bigint(numeric) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$SELECT trunc($1)::bigint$$;
CREATE OR REPLACE FUNCTION tsql_bigint(double precision) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$SELECT trunc($1)::bigint$$;
CREATE OR REPLACE FUNCTION tsql_bigint(bigint) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$SELECT $1$$;
CREATE OR REPLACE FUNCTION tsql_bigint(integer) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$SELECT $1::bigint$$;
CREATE OR REPLACE FUNCTION tsql_bigint(boolean) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN $1 THEN 1 ELSE 0 END::bigint$$;
CREATE OR REPLACE FUNCTION tsql_str(timestamp, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT CASE $2
  WHEN 101 THEN to_char($1,'MM/DD/YYYY') WHEN 1 THEN to_char($1,'MM/DD/YY')
  WHEN 103 THEN to_char($1,'DD/MM/YYYY') WHEN 3 THEN to_char($1,'DD/MM/YY')
  WHEN 104 THEN to_char($1,'DD.MM.YYYY') WHEN 105 THEN to_char($1,'DD-MM-YYYY') WHEN 106 THEN to_char($1,'DD Mon YYYY')
  WHEN 107 THEN to_char($1,'Mon DD, YYYY') WHEN 108 THEN to_char($1,'HH24:MI:SS') WHEN 110 THEN to_char($1,'MM-DD-YYYY')
  WHEN 111 THEN to_char($1,'YYYY/MM/DD') WHEN 112 THEN to_char($1,'YYYYMMDD')
  WHEN 113 THEN to_char($1,'DD Mon YYYY HH24:MI:SS:MS') WHEN 13 THEN to_char($1,'DD Mon YYYY HH24:MI:SS:MS')
  WHEN 120 THEN to_char($1,'YYYY-MM-DD HH24:MI:SS') WHEN 20 THEN to_char($1,'YYYY-MM-DD HH24:MI:SS')
  WHEN 121 THEN to_char($1,'YYYY-MM-DD HH24:MI:SS.MS') WHEN 23 THEN to_char($1,'YYYY-MM-DD')
  WHEN 126 THEN to_char($1,'YYYY-MM-DD""T""HH24:MI:SS.MS')
  ELSE to_char($1,'Mon ') || lpad(to_char($1,'FMDD'),2) || to_char($1,' YYYY ') || lpad(to_char($1,'FMHH12:MI'),5) || to_char($1,'AM') END$$;
CREATE OR REPLACE FUNCTION tsql_str(date, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT tsql_str($1::timestamp, $2)$$;
CREATE OR REPLACE FUNCTION tsql_str(text, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT $1$$;
CREATE OR REPLACE FUNCTION tsql_str(numeric, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT $1::text$$;
CREATE OR REPLACE FUNCTION tsql_str(double precision, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT $1::text$$;
CREATE OR REPLACE FUNCTION tsql_str(bigint, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT $1::text$$;
CREATE OR REPLACE FUNCTION tsql_str(integer, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT $1::text$$;
CREATE OR REPLACE FUNCTION tsql_str(boolean, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN $1 THEN '1' ELSE '0' END$$;
CREATE OR REPLACE FUNCTION tsql_datediff(text, timestamp, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT (CASE
  WHEN $1 IN ('year','yy','yyyy') THEN extract(year FROM $3) - extract(year FROM $2)
  WHEN $1 IN ('quarter','qq','q') THEN (extract(year FROM $3) - extract(year FROM $2)) * 4 + extract(quarter FROM $3) - extract(quarter FROM $2)
  WHEN $1 IN ('month','mm','m') THEN (extract(year FROM $3) - extract(year FROM $2)) * 12 + extract(month FROM $3) - extract(month FROM $2)
  WHEN $1 IN ('week','wk','ww') THEN floor((($3::date - extract(dow FROM $3)::int) - ($2::date - extract(dow FROM $2)::int)) / 7)
  WHEN $1 IN ('hour','hh') THEN floor(extract(epoch FROM date_trunc('hour',$3) - date_trunc('hour',$2)) / 3600)
  WHEN $1 IN ('minute','mi','n') THEN floor(extract(epoch FROM date_trunc('minute',$3) - date_trunc('minute',$2)) / 60)
  WHEN $1 IN ('second','ss','s') THEN floor(extract(epoch FROM date_trunc('second',$3) - date_trunc('second',$2)))
  ELSE $3::date - $2::date END)::integer$$;
CREATE OR REPLACE FUNCTION tsql_dateadd(text, numeric, timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$SELECT CASE
  WHEN $1 IN ('year','yy','yyyy') THEN $3 + make_interval(years => trunc($2)::int)
  WHEN $1 IN ('quarter','qq','q') THEN $3 + make_interval(months => 3 * trunc($2)::int)
  WHEN $1 IN ('month','mm','m') THEN $3 + make_interval(months => trunc($2)::int)
  WHEN $1 IN ('week','wk','ww') THEN $3 + make_interval(weeks => trunc($2)::int)
  WHEN $1 IN ('hour','hh') THEN $3 + trunc($2) * interval '1 hour'
  WHEN $1 IN ('minute','mi','n') THEN $3 + trunc($2) * interval '1 minute'
  WHEN $1 IN ('second','ss','s') THEN $3 + trunc($2) * interval '1 second'
  ELSE $3 + trunc($2) * interval '1 day' END$$;
CREATE OR REPLACE FUNCTION tsql_datepart(text, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT (CASE
  WHEN $1 IN ('year','yy','yyyy') THEN extract(year FROM $2) WHEN $1 IN ('quarter','qq','q') THEN extract(quarter FROM $2)
  WHEN $1 IN ('month','mm','m') THEN extract(month FROM $2) WHEN $1 IN ('dayofyear','dy','y') THEN extract(doy FROM $2)
  WHEN $1 IN ('weekday','dw') THEN extract(dow FROM $2) + 1 WHEN $1 IN ('week','wk','ww') THEN extract(week FROM $2)
  WHEN $1 IN ('hour','hh') THEN extract(hour FROM $2) WHEN $1 IN ('minute','mi','n') THEN extract(minute FROM $2)
  WHEN $1 IN ('second','ss','s') THEN floor(extract(second FROM $2)) ELSE extract(day FROM $2) END)::integer$$;
CREATE OR REPLACE FUNCTION tsql_datename(text, timestamp) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT CASE
  WHEN $1 IN ('month','mm','m') THEN to_char($2,'FMMonth') WHEN $1 IN ('weekday','dw') THEN to_char($2,'FMDay')
  ELSE tsql_datepart($1, $2)::text END$$;
CREATE OR REPLACE FUNCTION object_id(text) RETURNS integer LANGUAGE sql STABLE AS $$SELECT (SELECT c.oid::int FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace
  WHERE n.nspname = 'public' AND c.relname = lower(btrim(regexp_replace($1, '^(\[?dbo\]?\.)|[\[\]]', '', 'gi'))))$$;
CREATE OR REPLACE FUNCTION columnproperty(integer, text, text) RETURNS integer LANGUAGE sql STABLE AS $$SELECT (SELECT CASE lower($3)
  WHEN 'isidentity' THEN CASE WHEN a.attidentity <> '' THEN 1 ELSE 0 END
  WHEN 'allowsnull' THEN CASE WHEN a.attnotnull THEN 0 ELSE 1 END
  ELSE NULL END FROM pg_attribute a WHERE a.attrelid = $1::oid AND a.attname = lower($2) AND NOT a.attisdropped)$$;
CREATE SCHEMA IF NOT EXISTS tsql_is;
CREATE OR REPLACE VIEW tsql_is.tables AS
  SELECT current_database()::citext AS table_catalog, 'dbo'::citext AS table_schema, coalesce(t.name, c.relname)::citext AS table_name,
         (CASE c.relkind WHEN 'v' THEN 'VIEW' ELSE 'BASE TABLE' END)::citext AS table_type
  FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace LEFT JOIN public.tds_tables t ON t.tbl = c.relname
  WHERE n.nspname = 'public' AND c.relkind IN ('r','v','p') AND c.relname NOT IN ('tds_columns','tds_tables');
CREATE OR REPLACE VIEW tsql_is.columns AS
  SELECT current_database()::citext AS table_catalog, 'dbo'::citext AS table_schema, coalesce(t.name, c.relname)::citext AS table_name,
         coalesce(m.name, a.attname)::citext AS column_name,
         (row_number() OVER (PARTITION BY c.oid ORDER BY a.attnum))::int AS ordinal_position,
         coalesce(m.coldefault, pg_get_expr(d.adbin, d.adrelid))::citext AS column_default,
         (CASE WHEN a.attnotnull THEN 'NO' ELSE 'YES' END)::citext AS is_nullable,
         coalesce(m.sqltype, CASE format_type(a.atttypid, a.atttypmod) WHEN 'boolean' THEN 'bit' WHEN 'citext' THEN 'varchar'
              WHEN 'numeric(19,4)' THEN 'money' WHEN 'double precision' THEN 'float' WHEN 'timestamp(3) without time zone' THEN 'datetime'
              WHEN 'integer' THEN 'int' WHEN 'bytea' THEN 'varbinary' ELSE split_part(format_type(a.atttypid, a.atttypmod), '(', 1) END)::citext AS data_type,
         (CASE WHEN m.maxlen = 2147483647 AND m.sqltype IN ('varchar','nvarchar','varbinary') THEN -1 ELSE m.maxlen END) AS character_maximum_length,
         (CASE WHEN m.maxlen IS NULL THEN NULL WHEN m.maxlen = 2147483647 AND m.sqltype IN ('varchar','nvarchar','varbinary') THEN -1
               WHEN m.sqltype IN ('nvarchar','nchar','ntext') THEN m.maxlen * 2 ELSE m.maxlen END) AS character_octet_length,
         m.prec::smallint AS numeric_precision, (CASE WHEN m.prec IS NOT NULL AND m.sqltype NOT IN ('float','real') THEN 10 ELSE 2 END)::smallint AS numeric_precision_radix,
         m.scale AS numeric_scale,
         (CASE WHEN m.sqltype IN ('datetime','smalldatetime') THEN 3 WHEN m.sqltype = 'datetime2' THEN 7 WHEN m.sqltype = 'date' THEN 0 END)::smallint AS datetime_precision
  FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid JOIN pg_namespace n ON n.oid = c.relnamespace
  LEFT JOIN public.tds_tables t ON t.tbl = c.relname
  LEFT JOIN public.tds_columns m ON m.tbl = c.relname AND m.col = a.attname
  LEFT JOIN pg_attrdef d ON d.adrelid = a.attrelid AND d.adnum = a.attnum
  WHERE a.attnum > 0 AND NOT a.attisdropped AND n.nspname = 'public' AND c.relkind IN ('r','v','p') AND c.relname NOT IN ('tds_columns','tds_tables');
"
End Module
