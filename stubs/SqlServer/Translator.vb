' A stand-in for SQL Server: translates the program's T-SQL statements into PostgreSQL statements.
' Identifiers fold to lower case (bracketed ones are quoted in lower case), strings become citext,
' bit becomes boolean (with int<->bool operators installed by Databases.SetupSql), money numeric(19,4).
Imports System.Globalization
Imports System.Text

Public Enum StmtKind
    Query
    Dml
    Ddl
    UseDb
    CreateDb
    DropDb
    Noop
    BeginTran
    CommitTran
    RollbackTran
End Enum

Public Class ColMeta
    Public Col As String
    Public Name As String
    Public SqlType As String
    Public MaxLen As Integer?
    Public Prec As Integer?
    Public Scale As Integer?
    Public IsIdent As Boolean
    Public DefText As String
End Class

Public Class LitSpan
    Public Start As Integer
    Public Length As Integer
    Public Value As String
End Class

Public Class ParamVal
    Public Name As String
    Public Value As Object
    Public TdsType As Byte
End Class

Public Class PgStmt
    Public Kind As StmtKind
    Public Sql As String
    Public CurCmd As Integer
    Public Names As List(Of String)
    Public FromTables As New List(Of String)
    Public DbName As String
    Public FileName As String
    Public MetaTable As String
    Public MetaTableName As String
    Public Meta As New List(Of ColMeta)
    Public Literals As New List(Of LitSpan)
    Public DdlChange As Boolean
    Public InsertTable As String
    Public InsertColsAt As Integer = -1
End Class

Public Class TsqlError
    Inherits Exception
    Public Number As Integer
    Public Sub New(num As Integer, msg As String)
        MyBase.New(msg)
        Number = num
    End Sub
End Class

Public Class Translator
    Private ReadOnly Tokens As List(Of Tok)
    Private ReadOnly Prm As Dictionary(Of String, ParamVal)
    Private ReadOnly InTx As Boolean
    ''' <summary>The session's database (SQL Server name), for db_name().</summary>
    Public CurrentDb As String
    ''' <summary>SQL Server type name (lower case) of a table's column, or Nothing: lets a value written into a
    ''' varchar column take SQL Server's text form.</summary>
    Public ColType As Func(Of String, String, String)
    Private ReadOnly TextTargets As New HashSet(Of Integer)
    Private Shared ReadOnly TextTypes As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname"}
    Private sb As New StringBuilder()
    Private lits As New List(Of LitSpan)
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    ' bare words that PostgreSQL reserves but T-SQL lets the program use as names
    Private Shared ReadOnly PgOnlyReserved As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "limit", "offset", "analyse", "analyze", "array", "asymmetric", "both", "do", "fetch", "lateral", "leading",
        "only", "placing", "returning", "symmetric", "trailing", "variadic", "verbose", "window", "freeze", "ilike",
        "similar", "concurrently", "tablesample", "notnull", "current_catalog", "current_role", "localtime", "localtimestamp"}

    Private Shared ReadOnly NotAlias As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "end", "null", "and", "or", "not", "from", "where", "as", "asc", "desc", "distinct", "all", "then", "else", "when", "case",
        "is", "in", "like", "between", "exists", "on", "join", "inner", "left", "right", "outer", "cross", "full", "union", "select"}

    Public Sub New(toks As List(Of Tok), params As Dictionary(Of String, ParamVal), inTransaction As Boolean)
        Tokens = toks : Prm = params : InTx = inTransaction
    End Sub

    ' ---------- output helpers ----------
    Private Sub W(s As String)
        If s.Length = 0 Then Return
        If sb.Length > 0 Then
            Dim pc = sb(sb.Length - 1)
            Dim fc = s(0)
            If pc <> "("c AndAlso pc <> "."c AndAlso pc <> " "c AndAlso fc <> ")"c AndAlso fc <> ","c AndAlso fc <> "."c AndAlso fc <> " "c Then sb.Append(" "c)
        End If
        sb.Append(s)
    End Sub

    Private Sub WLit(value As String, Optional prefix As String = "")
        W(prefix & "'")
        Dim st = sb.Length - 1
        Dim v = value.Replace(ChrW(0), "")
        sb.Append(v.Replace("'", "''")).Append("'"c)
        lits.Add(New LitSpan With {.Start = st, .Length = sb.Length - st, .Value = v})
    End Sub

    Public Shared Function QuoteName(name As String) As String
        Return """" & name.Trim().ToLowerInvariant().Replace("""", """""") & """"
    End Function

    Private Function At(i As Integer) As Tok
        If i >= 0 AndAlso i < Tokens.Count Then Return Tokens(i)
        Return New Tok(TK.Semi, "")
    End Function

    ' ---------- parameters ----------
    Private Function FindParam(name As String) As ParamVal
        Dim p As ParamVal = Nothing
        If Prm IsNot Nothing AndAlso Prm.TryGetValue(name.ToLowerInvariant(), p) Then Return p
        Throw New TsqlError(137, "Must declare the scalar variable """ & name & """.")
    End Function

    Private Sub EmitParam(i As Integer)
        Dim p = FindParam(Tokens(i).Text)
        Dim v = p.Value
        Dim prevOp = At(i - 1).Kind = TK.Op AndAlso "+-*/%".Contains(At(i - 1).Text)
        Dim nextOp = At(i + 1).Kind = TK.Op AndAlso "+-*/%".Contains(At(i + 1).Text)
        Dim typed = prevOp OrElse nextOp
        If v Is Nothing OrElse TypeOf v Is DBNull Then W("NULL") : Return
        If TextTargets.Contains(i) Then WLit(TextForm(p)) : Return
        Select Case True
            Case TypeOf v Is String : WLit(CStr(v))
            Case TypeOf v Is Boolean : WLit(If(CBool(v), "1", "0"))
            Case TypeOf v Is DateTime
                Dim d = CDate(v)
                Dim txt = d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
                If typed Then WLit(txt, "timestamp ") Else WLit(txt)
            Case TypeOf v Is Byte()
                W("decode('" & Convert.ToHexString(CType(v, Byte())) & "','hex')")
            Case TypeOf v Is Guid : WLit(v.ToString())
            Case TypeOf v Is Decimal, TypeOf v Is Double, TypeOf v Is Single, TypeOf v Is Long, TypeOf v Is Integer, TypeOf v Is Short, TypeOf v Is Byte
                Dim txt As String
                If TypeOf v Is Decimal Then
                    txt = CDec(v).ToString("0.############################", Inv)
                ElseIf TypeOf v Is Double OrElse TypeOf v Is Single Then
                    txt = CDbl(v).ToString("R", Inv)
                Else
                    txt = Convert.ToInt64(v).ToString(Inv)
                End If
                If typed Then
                    W(If(txt.StartsWith("-"), "(" & txt & ")", txt))
                Else
                    WLit(txt)
                End If
            Case Else : WLit(Convert.ToString(v, Inv))
        End Select
    End Sub

    ''' <summary>A parameter's value as SQL Server converts it to varchar (style 0).</summary>
    Public Shared Function TextForm(p As ParamVal) As String
        Dim v = p.Value
        If TypeOf v Is DateTime Then
            Dim d = CDate(v)
            Dim h = d.Hour Mod 12
            If h = 0 Then h = 12
            Return d.ToString("MMM", Inv) & " " & d.Day.ToString(Inv).PadLeft(2) & " " & d.Year.ToString(Inv) & " " &
                   h.ToString(Inv).PadLeft(2) & ":" & d.ToString("mm", Inv) & If(d.Hour < 12, "AM", "PM")
        End If
        If TypeOf v Is Double OrElse TypeOf v Is Single Then Return FloatText(CDbl(v))
        If TypeOf v Is Decimal AndAlso (p.TdsType = &H6E OrElse p.TdsType = &H3C OrElse p.TdsType = &H7A) Then
            Return Math.Round(CDec(v), 2, MidpointRounding.AwayFromZero).ToString("0.00", Inv)
        End If
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        If TypeOf v Is Decimal Then Return CDec(v).ToString(Inv)
        Return Convert.ToString(v, Inv)
    End Function

    ''' <summary>float as SQL Server writes it to varchar: at most 6 significant digits, e+nnn beyond 1e6.</summary>
    Public Shared Function FloatText(x As Double) As String
        If x = 0 OrElse Double.IsNaN(x) OrElse Double.IsInfinity(x) Then Return "0"
        Dim r = Double.Parse(x.ToString("E5", Inv), Inv)
        Dim e = CInt(Math.Floor(Math.Log10(Math.Abs(r))))
        If e < -4 OrElse e >= 6 Then
            Dim s = r.ToString("E5", Inv)
            Dim mant = s.Substring(0, s.IndexOf("E"c))
            If mant.Contains("."c) Then mant = mant.TrimEnd("0"c).TrimEnd("."c)
            Return mant & "e" & s.Substring(s.IndexOf("E"c) + 1)
        End If
        Dim f = r.ToString("F" & Math.Max(0, 5 - e).ToString(Inv), Inv)
        If f.Contains("."c) Then f = f.TrimEnd("0"c).TrimEnd("."c)
        Return f
    End Function

    ''' <summary>Notes a parameter that is the whole value written into a varchar column.</summary>
    Private Sub MarkTextTarget(tbl As String, colTok As Integer, valA As Integer, valB As Integer)
        Dim x = valA, y = valB
        While y - x >= 3 AndAlso Tokens(x).Kind = TK.LParen AndAlso MatchParen(Tokens, x, y) = y - 1
            x += 1 : y -= 1
        End While
        If y - x <> 1 OrElse Tokens(x).Kind <> TK.Param OrElse ColType Is Nothing OrElse Prm Is Nothing OrElse Not Tokens(colTok).IsName Then Return
        Dim p As ParamVal = Nothing
        If Not Prm.TryGetValue(Tokens(x).Low, p) Then Return
        Dim v = p.Value
        If Not (TypeOf v Is DateTime OrElse TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal) Then Return
        Dim ty = ColType(tbl, Tokens(colTok).Text.Trim().ToLowerInvariant())
        If ty IsNot Nothing AndAlso TextTypes.Contains(ty) Then TextTargets.Add(x)
    End Sub

    Private Sub MarkInsertTargets(tbl As String, listAt As Integer)
        If listAt >= Tokens.Count OrElse Tokens(listAt).Kind <> TK.LParen Then Return
        Dim close = MatchParen(Tokens, listAt)
        If Not At(close + 1).IsWord("values") OrElse At(close + 2).Kind <> TK.LParen Then Return
        Dim vclose = MatchParen(Tokens, close + 2)
        Dim cols = SplitTop(Tokens, listAt + 1, close)
        Dim vals = SplitTop(Tokens, close + 3, vclose)
        If cols.Count <> vals.Count Then Return
        For k = 0 To cols.Count - 1
            If cols(k).Item2 > cols(k).Item1 Then MarkTextTarget(tbl, cols(k).Item2 - 1, vals(k).Item1, vals(k).Item2)
        Next
    End Sub

    Private Sub MarkUpdateTargets()
        Dim setAt = -1, d = 0
        For k = 1 To Tokens.Count - 1
            If Tokens(k).Kind = TK.LParen Then d += 1
            If Tokens(k).Kind = TK.RParen Then d -= 1
            If d = 0 AndAlso Tokens(k).IsWord("set") Then setAt = k : Exit For
        Next
        If setAt < 2 OrElse Not Tokens(setAt - 1).IsName Then Return
        Dim tbl = Tokens(setAt - 1).Text.Trim().ToLowerInvariant()
        Dim e = setAt + 1
        d = 0
        While e < Tokens.Count
            If Tokens(e).Kind = TK.LParen Then d += 1
            If Tokens(e).Kind = TK.RParen Then d -= 1
            If d = 0 AndAlso (Tokens(e).IsWord("where") OrElse Tokens(e).IsWord("from") OrElse Tokens(e).IsWord("output")) Then Exit While
            e += 1
        End While
        For Each a In SplitTop(Tokens, setAt + 1, e)
            Dim eq = -1
            For k = a.Item1 To a.Item2 - 1
                If Tokens(k).Kind = TK.Op AndAlso Tokens(k).Text = "=" Then eq = k : Exit For
            Next
            If eq > a.Item1 Then MarkTextTarget(tbl, eq - 1, eq + 1, a.Item2)
        Next
    End Sub

    ' ---------- generic expression/statement emitter ----------
    Private Class Frame
        Public InOrder As Boolean
        Public OrderTokens As Integer
        Public OrderDesc As Boolean
        Public Top As String
        Public ExpectTop As Boolean
    End Class

    Private Sub EndOrderItem(f As Frame)
        If f.OrderTokens > 0 Then W(If(f.OrderDesc, "NULLS LAST", "NULLS FIRST"))
        f.OrderTokens = 0 : f.OrderDesc = False
    End Sub

    Private Sub CloseFrame(f As Frame)
        If f.InOrder Then EndOrderItem(f) : f.InOrder = False
        If f.Top IsNot Nothing Then W("LIMIT " & f.Top)
    End Sub

    Private Shared ReadOnly Specials As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "isnull", "count", "cast", "convert", "datediff", "dateadd", "datepart", "datename", "iif", "try_cast", "try_convert", "db_name"}

    Public Sub EmitRange(a As Integer, b As Integer)
        Dim frames As New Stack(Of Frame)
        frames.Push(New Frame)
        Dim i = a
        While i < b
            Dim t = Tokens(i)
            Dim f = frames.Peek()
            If f.InOrder AndAlso t.Kind <> TK.Comma AndAlso t.Kind <> TK.RParen Then
                If t.IsWord("union") OrElse t.IsWord("for") OrElse t.IsWord("option") Then
                    EndOrderItem(f) : f.InOrder = False
                ElseIf Not (t.IsWord("asc") OrElse t.IsWord("desc")) Then
                    f.OrderTokens += 1
                End If
            End If
            Select Case t.Kind
                Case TK.LParen
                    W("(") : frames.Push(New Frame) : i += 1 : Continue While
                Case TK.RParen
                    CloseFrame(frames.Pop())
                    If frames.Count = 0 Then frames.Push(New Frame)
                    W(")") : i += 1 : Continue While
                Case TK.Comma
                    If f.InOrder Then EndOrderItem(f)
                    W(",") : i += 1 : Continue While
                Case TK.Semi
                    i += 1 : Continue While
                Case TK.Str
                    WLit(t.Text) : i += 1 : Continue While
                Case TK.Param
                    EmitParam(i) : i += 1 : Continue While
                Case TK.Num
                    If t.Text.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then
                        W("decode('" & t.Text.Substring(2) & "','hex')")
                    Else
                        W(t.Text)
                    End If
                    i += 1 : Continue While
                Case TK.Var
                    Select Case t.Low
                        ' @@trancount is only ever 1 or 0 here, never a nesting depth, and
                        ' @@rowcount and @@error are fixed at 0; SQL Server reports the nesting
                        ' level, the rows touched by the last statement and the last error number.
                        Case "@@trancount" : W(If(InTx, "1", "0"))
                        ' lastval() is the session's last value from any sequence, and PostgreSQL
                        ' raises an error if none has been drawn yet; SQL Server's @@identity
                        ' gives the last identity value, or NULL.
                        Case "@@identity" : W("lastval()")
                        Case "@@rowcount" : W("0")
                        Case "@@spid" : W("pg_backend_pid()")
                        Case "@@error" : W("0")
                        Case "@@version" : W("'Microsoft SQL Server stand-in on PostgreSQL'")
                        Case "@@servername" : W("'" & Environment.MachineName.Replace("'", "") & "'")
                        Case Else : W("NULL")
                    End Select
                    i += 1 : Continue While
                Case TK.Op
                    Select Case t.Text
                        Case "!<" : W(">=")
                        Case "!>" : W("<=")
                        Case Else : W(t.Text)
                    End Select
                    i += 1 : Continue While
                Case TK.Dot
                    sb.Append("."c) : i += 1 : Continue While
            End Select
            ' names
            ' database and schema qualifiers: db.dbo.x, db..x, dbo.x
            If t.IsName AndAlso At(i + 1).Kind = TK.Dot Then
                If At(i + 2).Kind = TK.Dot Then i += 3 : Continue While
                If At(i + 2).IsName AndAlso At(i + 2).Low = "dbo" AndAlso At(i + 3).Kind = TK.Dot Then i += 4 : Continue While
                If t.Low = "dbo" Then i += 2 : Continue While
                If t.Low = "information_schema" Then W("tsql_is") : i += 1 : Continue While
            End If
            If t.Kind = TK.QIdent Then
                W(QuoteName(t.Text)) : i += 1 : Continue While
            End If
            Dim low = t.Low
            If f.ExpectTop Then
                If low = "distinct" OrElse low = "all" Then W(t.Text) : i += 1 : Continue While
                f.ExpectTop = False
                If low = "top" Then
                    Dim nt = At(i + 1)
                    If nt.Kind = TK.LParen Then
                        Dim j = MatchParen(Tokens, i + 1, b)
                        f.Top = TopValue(i + 2, j)
                        i = j + 1
                    Else
                        f.Top = TopValue(i + 1, i + 2)
                        i += 2
                    End If
                    ' PERCENT and WITH TIES are skipped, so TOP 10 PERCENT becomes LIMIT 10 and
                    ' tied rows are cut off; SQL Server returns that share of the rows, or also
                    ' the tied ones.
                    If At(i).IsWord("percent") Then i += 1
                    If At(i).IsWord("with") AndAlso At(i + 1).IsWord("ties") Then i += 2
                    Continue While
                End If
            End If
            If low = "select" Then
                W(t.Text) : f.ExpectTop = True : i += 1 : Continue While
            End If
            If low = "order" AndAlso At(i + 1).IsWord("by") Then
                If f.InOrder Then EndOrderItem(f)
                W("ORDER BY") : f.InOrder = True : f.OrderTokens = 0 : f.OrderDesc = False
                i += 2 : Continue While
            End If
            If f.InOrder AndAlso (low = "asc" OrElse low = "desc") Then
                W(t.Text) : f.OrderDesc = (low = "desc") : i += 1 : Continue While
            End If
            If At(i + 1).Kind = TK.LParen AndAlso Specials.Contains(low) Then
                Dim j = MatchParen(Tokens, i + 1, b)
                EmitSpecial(low, i + 2, j)
                i = j + 1 : Continue While
            End If
            If low = "sum" AndAlso At(i + 1).Kind = TK.LParen AndAlso At(i - 1).Kind <> TK.Dot Then
                ' sum keeps the argument's integer type, as in SQL Server (PostgreSQL widens it)
                W("tsql_sum") : i += 1 : Continue While
            End If
            If PgOnlyReserved.Contains(low) AndAlso At(i + 1).Kind <> TK.LParen Then
                W(QuoteName(low)) : i += 1 : Continue While
            End If
            If low = "nolock" OrElse low = "holdlock" Then W(t.Text) : i += 1 : Continue While
            W(t.Text) : i += 1
        End While
        While frames.Count > 0
            CloseFrame(frames.Pop())
        End While
    End Sub

    Private Function TopValue(a As Integer, b As Integer) As String
        If b - a = 1 Then
            If Tokens(a).Kind = TK.Num Then Return Tokens(a).Text
            If Tokens(a).Kind = TK.Param Then
                Dim p = FindParam(Tokens(a).Text)
                Return Convert.ToInt64(p.Value).ToString(Inv)
            End If
        End If
        Dim save = sb
        sb = New StringBuilder()
        EmitRange(a, b)
        Dim r = "(" & sb.ToString() & ")"
        sb = save
        Return r
    End Function

    Private Function TypeText(a As Integer, b As Integer) As (String, List(Of String))
        ' returns (tsql type name lower, args)
        Dim name = If(a < b, Tokens(a).Text.Trim().ToLowerInvariant(), "")
        Dim args As New List(Of String)
        If a + 1 < b AndAlso Tokens(a + 1).Kind = TK.LParen Then
            Dim j = MatchParen(Tokens, a + 1, b)
            For Each r In SplitTop(Tokens, a + 2, j)
                Dim s = ""
                For k = r.Item1 To r.Item2 - 1 : s &= Tokens(k).Text : Next
                args.Add(s.Trim().ToLowerInvariant())
            Next
        End If
        ' two-word types
        If name = "double" Then name = "float"
        If name = "national" OrElse name = "character" Then name = "nvarchar"
        Return (name, args)
    End Function

    Public Shared Function MapType(name As String, args As List(Of String), m As ColMeta) As String
        Dim a0 As Integer? = Nothing, a1 As Integer? = Nothing
        Dim n As Integer
        If args.Count > 0 Then
            If args(0) = "max" Then a0 = -1 Else If Integer.TryParse(args(0), n) Then a0 = n
        End If
        If args.Count > 1 AndAlso Integer.TryParse(args(1), n) Then a1 = n
        If m IsNot Nothing Then m.SqlType = name
        Select Case name
            Case "bigint" : Set3(m, Nothing, 19, 0) : Return "bigint"
            Case "int", "integer" : Set3(m, Nothing, 10, 0) : Return "integer"
            Case "smallint" : Set3(m, Nothing, 5, 0) : Return "smallint"
            ' tinyint becomes smallint, so negative values and values above 255 are stored here,
            ' where SQL Server only accepts 0 to 255.
            Case "tinyint" : Set3(m, Nothing, 3, 0) : Return "smallint"
            Case "bit" : Return "boolean"
            Case "money" : Set3(m, Nothing, 19, 4) : Return "numeric(19,4)"
            Case "smallmoney" : Set3(m, Nothing, 10, 4) : Return "numeric(10,4)"
            Case "float"
                If a0.HasValue AndAlso a0.Value <= 24 Then
                    If m IsNot Nothing Then m.SqlType = "real"
                    Set3(m, Nothing, 24, Nothing) : Return "real"
                End If
                Set3(m, Nothing, 53, Nothing) : Return "double precision"
            Case "real" : Set3(m, Nothing, 24, Nothing) : Return "real"
            Case "decimal", "numeric", "dec"
                If m IsNot Nothing Then m.SqlType = If(name = "dec", "decimal", name)
                Dim p = If(a0, 18), s = If(a1, 0)
                Set3(m, Nothing, p, s)
                Return "numeric(" & p & "," & s & ")"
            ' datetime and smalldatetime both keep milliseconds here; SQL Server rounds datetime
            ' to steps of .000, .003 or .007 seconds and smalldatetime to the minute.
            Case "datetime", "smalldatetime" : Return "timestamp(3)"
            Case "datetime2" : Return "timestamp"
            Case "datetimeoffset" : Return "timestamptz"
            Case "date" : Return "date"
            Case "time" : Return "time"
            Case "varchar", "nvarchar", "sysname", "varchar2"
                ' citext compares trailing spaces, so 'a' and 'a ' differ here, while SQL Server
                ' ignores trailing spaces when comparing strings.
                Set3(m, If(name = "sysname", 128, If(a0, 1)), Nothing, Nothing) : Return "citext"
            Case "text", "ntext", "xml" : Set3(m, Int32.MaxValue, Nothing, Nothing) : Return "citext"
            Case "char", "nchar"
                Set3(m, If(a0, 1), Nothing, Nothing)
                Return "char(" & If(a0, 1) & ")"
            Case "varbinary", "binary", "image", "timestamp", "rowversion"
                Set3(m, If(a0, If(name = "image", Int32.MaxValue, 1)), Nothing, Nothing) : Return "bytea"
            Case "uniqueidentifier" : Return "uuid"
            Case Else
                Return name
        End Select
    End Function

    Private Shared Sub Set3(m As ColMeta, len As Integer?, prec As Integer?, scale As Integer?)
        If m Is Nothing Then Return
        m.MaxLen = len : m.Prec = prec : m.Scale = scale
    End Sub

    Private Sub EmitSpecial(name As String, a As Integer, b As Integer)
        ' tokens [a,b) are the arguments between the parentheses
        Select Case name
            Case "isnull"
                W("coalesce(") : EmitRange(a, b) : W(")")
            Case "db_name"
                ' db_name with an argument always gives NULL here; SQL Server returns the name of
                ' the database with that id.
                If b > a Then W("NULL") Else WLit(If(CurrentDb, "master"))
            Case "count"
                W("(count(") : EmitRange(a, b) : W("))::int")
            Case "iif"
                Dim parts = SplitTop(Tokens, a, b)
                W("(CASE WHEN") : EmitRange(parts(0).Item1, parts(0).Item2) : W("THEN")
                EmitRange(parts(1).Item1, parts(1).Item2) : W("ELSE") : EmitRange(parts(2).Item1, parts(2).Item2) : W("END)")
            Case "cast", "try_cast"
                Dim asAt = -1, d = 0
                For k = a To b - 1
                    If Tokens(k).Kind = TK.LParen Then d += 1
                    If Tokens(k).Kind = TK.RParen Then d -= 1
                    If d = 0 AndAlso Tokens(k).IsWord("as") Then asAt = k
                Next
                If asAt < 0 Then W("CAST(") : EmitRange(a, b) : W(")") : Return
                EmitCast(a, asAt, asAt + 1, b, -1, -1)
            Case "convert", "try_convert"
                Dim parts = SplitTop(Tokens, a, b)
                If parts.Count < 2 Then W("CAST(") : EmitRange(a, b) : W(")") : Return
                If parts.Count >= 3 Then
                    EmitCast(parts(1).Item1, parts(1).Item2, parts(0).Item1, parts(0).Item2, parts(2).Item1, parts(2).Item2)
                Else
                    EmitCast(parts(1).Item1, parts(1).Item2, parts(0).Item1, parts(0).Item2, -1, -1)
                End If
            Case "datediff", "dateadd", "datepart", "datename"
                Dim parts = SplitTop(Tokens, a, b)
                W("tsql_" & name & "(")
                Dim unit = ""
                For k = parts(0).Item1 To parts(0).Item2 - 1 : unit &= Tokens(k).Text : Next
                WLit(unit.ToLowerInvariant())
                For pi = 1 To parts.Count - 1
                    W(",") : EmitRange(parts(pi).Item1, parts(pi).Item2)
                Next
                W(")")
        End Select
    End Sub

    Private Sub EmitCast(ea As Integer, eb As Integer, ta As Integer, tb As Integer, sa As Integer, sb2 As Integer)
        Dim ty = TypeText(ta, tb)
        Dim name = ty.Item1
        Dim pgType = MapType(name, ty.Item2, Nothing)
        Select Case name
            Case "int", "integer", "smallint", "tinyint"
                W("tsql_int(") : EmitRange(ea, eb) : W(")")
            Case "bigint"
                W("tsql_bigint(") : EmitRange(ea, eb) : W(")")
            Case "varchar", "nvarchar", "char", "nchar"
                Dim n As Integer = -1
                If ty.Item2.Count > 0 Then Integer.TryParse(ty.Item2(0), n)
                Dim pre = If(n > 0, "left(", "")
                W(pre & "tsql_str(")
                EmitRange(ea, eb)
                W(",")
                If sa >= 0 Then EmitRange(sa, sb2) Else W("0")
                W(")")
                If n > 0 Then W("," & n & ")")
                sb.Append("::citext")
            Case Else
                W("CAST(") : EmitRange(ea, eb) : W("AS " & pgType & ")")
        End Select
    End Sub

    ' ---------- result column names as SQL Server gives them ----------
    Public Shared Function SelectNames(toks As List(Of Tok)) As List(Of String)
        Dim start = -1
        Dim d = 0, best = Integer.MaxValue
        For i = 0 To toks.Count - 1
            If toks(i).Kind = TK.LParen Then d += 1
            If toks(i).Kind = TK.RParen Then d -= 1
            If toks(i).IsWord("select") AndAlso d < best Then best = d : start = i
            If d = 0 AndAlso start >= 0 Then Exit For
        Next
        If start < 0 Then Return Nothing
        Dim k = start + 1
        If toks.Count > k AndAlso (toks(k).IsWord("distinct") OrElse toks(k).IsWord("all")) Then k += 1
        If toks.Count > k AndAlso toks(k).IsWord("top") Then
            If toks.Count > k + 1 AndAlso toks(k + 1).Kind = TK.LParen Then k = MatchParen(toks, k + 1) + 1 Else k += 2
            If toks.Count > k AndAlso toks(k).IsWord("percent") Then k += 1
        End If
        ' find end of the select list
        Dim e = k
        d = 0
        Dim stops = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"from", "into", "where", "group", "order", "union", "having", "option", "for"}
        While e < toks.Count
            If toks(e).Kind = TK.LParen Then d += 1
            If toks(e).Kind = TK.RParen Then
                If d = 0 Then Exit While
                d -= 1
            End If
            If d = 0 AndAlso toks(e).Kind = TK.Ident AndAlso stops.Contains(toks(e).Text) Then Exit While
            e += 1
        End While
        Dim names As New List(Of String)
        For Each r In SplitTop(toks, k, e)
            names.Add(ItemName(toks, r.Item1, r.Item2))
        Next
        Return names
    End Function

    Private Shared Function ItemName(toks As List(Of Tok), a As Integer, b As Integer) As String
        Dim n = b - a
        If n <= 0 Then Return ""
        Dim last = toks(b - 1)
        If n = 1 AndAlso last.Kind = TK.Op AndAlso last.Text = "*" Then Return Nothing
        If n >= 2 AndAlso last.Kind = TK.Op AndAlso last.Text = "*" AndAlso toks(b - 2).Kind = TK.Dot Then Return Nothing
        If n >= 3 AndAlso toks(a + 1).Kind = TK.Op AndAlso toks(a + 1).Text = "=" AndAlso (toks(a).IsName OrElse toks(a).Kind = TK.Str) Then Return toks(a).Text
        If n >= 2 AndAlso toks(b - 2).IsWord("as") AndAlso (last.IsName OrElse last.Kind = TK.Str) Then Return last.Text
        ' plain column reference a / t.a / (a)
        Dim x = a, y = b
        While y - x >= 3 AndAlso toks(x).Kind = TK.LParen AndAlso MatchParen(toks, x, y) = y - 1
            x += 1 : y -= 1
        End While
        Dim plain = True
        For k = x To y - 1
            Dim want = ((k - x) Mod 2 = 0)
            If want AndAlso Not toks(k).IsName Then plain = False
            If Not want AndAlso toks(k).Kind <> TK.Dot Then plain = False
        Next
        If plain AndAlso (y - x) Mod 2 = 1 Then Return toks(y - 1).Text
        ' alias without AS
        If n >= 2 AndAlso last.IsName AndAlso Not NotAlias.Contains(last.Text) Then
            Dim prev = toks(b - 2)
            If prev.Kind = TK.RParen OrElse prev.Kind = TK.Str OrElse prev.Kind = TK.Num OrElse prev.Kind = TK.Param OrElse
               prev.Kind = TK.QIdent OrElse (prev.Kind = TK.Ident AndAlso Not NotAlias.Contains(prev.Text)) Then
                Return last.Text
            End If
        End If
        Return ""
    End Function

    ' ---------- statements ----------
    Private Function Done(k As StmtKind, Optional cur As Integer = 0) As PgStmt
        Return New PgStmt With {.Kind = k, .Sql = sb.ToString(), .CurCmd = cur, .Literals = lits}
    End Function

    Public Function Translate() As PgStmt
        If Tokens.Count = 0 Then Return Done(StmtKind.Noop)
        Dim f = Tokens(0)
        Dim low = If(f.Kind = TK.Ident, f.Low, "")
        Dim second = If(Tokens.Count > 1, Tokens(1).Low, "")
        If f.Kind = TK.LParen OrElse low = "select" OrElse low = "with" Then
            EmitRange(0, Tokens.Count)
            Dim r = Done(StmtKind.Query, &HC1)
            r.Names = SelectNames(Tokens)
            For k = 0 To Tokens.Count - 2
                If (Tokens(k).IsWord("from") OrElse Tokens(k).IsWord("join") OrElse (Tokens(k).Kind = TK.Comma AndAlso r.FromTables.Count > 0)) AndAlso Tokens(k + 1).IsName Then
                    Dim e = k + 1
                    While e + 2 < Tokens.Count AndAlso Tokens(e + 1).Kind = TK.Dot AndAlso Tokens(e + 2).IsName : e += 2 : End While
                    r.FromTables.Add(Tokens(e).Text.Trim().ToLowerInvariant())
                End If
            Next
            Return r
        End If
        Select Case low
            Case "insert"
                W("INSERT INTO")
                Dim i = 1
                If Tokens.Count > 1 AndAlso Tokens(1).IsWord("into") Then i = 2
                ' table name
                Dim nameEnd = i
                While nameEnd < Tokens.Count AndAlso (Tokens(nameEnd).IsName OrElse Tokens(nameEnd).Kind = TK.Dot) AndAlso
                      Not (Tokens(nameEnd).IsWord("values") OrElse Tokens(nameEnd).IsWord("select") OrElse Tokens(nameEnd).IsWord("default"))
                    nameEnd += 1
                End While
                EmitRange(i, nameEnd)
                Dim tbl = If(nameEnd > i, Tokens(nameEnd - 1).Text.Trim().ToLowerInvariant(), "")
                MarkInsertTargets(tbl, nameEnd)
                Dim r As PgStmt
                If nameEnd < Tokens.Count AndAlso (Tokens(nameEnd).IsWord("values") OrElse Tokens(nameEnd).IsWord("select")) Then
                    Dim at = sb.Length
                    EmitRange(nameEnd, Tokens.Count)
                    r = Done(StmtKind.Dml, &HC3)
                    r.InsertTable = tbl : r.InsertColsAt = at
                Else
                    EmitRange(nameEnd, Tokens.Count)
                    r = Done(StmtKind.Dml, &HC3)
                End If
                Return r
            Case "update"
                MarkUpdateTargets()
                EmitRange(0, Tokens.Count)
                Return Done(StmtKind.Dml, &HC5)
            Case "delete"
                W("DELETE FROM")
                Dim i = If(second = "from", 2, 1)
                EmitRange(i, Tokens.Count)
                Return Done(StmtKind.Dml, &HC4)
            Case "truncate"
                EmitRange(0, Tokens.Count) : W("RESTART IDENTITY")
                Return Done(StmtKind.Ddl)
            Case "create"
                If second = "table" Then Return CreateTable()
                If second = "database" Then Return CreateDatabase()
                If second = "procedure" OrElse second = "proc" OrElse second = "function" OrElse second = "trigger" Then
                    Throw New TsqlError(2812, "CREATE " & second.ToUpperInvariant() & " is not supported by this SQL Server stand-in.")
                End If
                EmitIndexOrView()
                Dim r = Done(StmtKind.Ddl) : r.DdlChange = True : Return r
            Case "alter"
                If second = "table" Then Return AlterTable()
                EmitRange(0, Tokens.Count)
                Return Done(StmtKind.Ddl)
            Case "drop"
                If second = "database" Then
                    Dim r = Done(StmtKind.DropDb)
                    r.DbName = If(Tokens.Count > 2, Tokens(2).Text.Trim(), "")
                    Return r
                End If
                If second = "index" AndAlso Tokens.Count >= 5 AndAlso Tokens(3).Kind = TK.Dot Then
                    W("DROP INDEX") : W(QuoteName(Tokens(4).Text))
                    Return Done(StmtKind.Ddl)
                End If
                EmitRange(0, Tokens.Count)
                Dim r2 = Done(StmtKind.Ddl) : r2.DdlChange = True : Return r2
            Case "use"
                Dim r = Done(StmtKind.UseDb)
                r.DbName = If(Tokens.Count > 1, Tokens(1).Text.Trim(), "")
                Return r
            ' SET options and PRINT do nothing here, so no session option changes and no message
            ' is sent, unlike in SQL Server.
            Case "set", "print"
                Return Done(StmtKind.Noop)
            Case "begin"
                If second = "tran" OrElse second = "transaction" Then Return Done(StmtKind.BeginTran)
            Case "commit"
                Return Done(StmtKind.CommitTran)
            Case "rollback"
                Return Done(StmtKind.RollbackTran)
            ' SAVE TRANSACTION makes no savepoint, and ROLLBACK with a savepoint name above is
            ' read as a full rollback; SQL Server rolls back only to that savepoint.
            Case "save"
                Return Done(StmtKind.Noop)
        End Select
        ' EXEC, DECLARE, IF and WHILE are refused with error 2812 here, though SQL Server runs
        ' them.
        If low = "exec" OrElse low = "execute" OrElse low = "declare" OrElse low = "if" OrElse low = "while" Then
            Throw New TsqlError(2812, "'" & f.Text & "' statements are not supported by this SQL Server stand-in.")
        End If
        EmitRange(0, Tokens.Count)
        Return Done(StmtKind.Ddl)
    End Function

    Private Sub EmitIndexOrView()
        ' CREATE [UNIQUE] [CLUSTERED|NONCLUSTERED] INDEX ... / CREATE VIEW ...
        Dim keep As New List(Of Tok)
        Dim i = 0
        While i < Tokens.Count
            Dim t = Tokens(i)
            If t.IsWord("clustered") OrElse t.IsWord("nonclustered") Then i += 1 : Continue While
            If t.IsWord("with") AndAlso i + 1 < Tokens.Count AndAlso Tokens(i + 1).Kind = TK.LParen AndAlso keep.Exists(Function(x) x.IsWord("index")) Then
                i = MatchParen(Tokens, i + 1) + 1 : Continue While
            End If
            If t.IsWord("on") AndAlso i + 1 < Tokens.Count AndAlso Tokens(i + 1).IsWord("primary") Then i += 2 : Continue While
            keep.Add(t) : i += 1
        End While
        Dim tr As New Translator(keep, Prm, InTx)
        tr.EmitRange(0, keep.Count)
        sb.Append(tr.sb.ToString())
    End Sub

    Private Function TableNameAt(ByRef i As Integer) As String
        ' reads [db].[dbo].[name] forms; returns the last part
        Dim name = ""
        While i < Tokens.Count AndAlso (Tokens(i).IsName OrElse Tokens(i).Kind = TK.Dot)
            If Tokens(i).IsName Then
                If name <> "" AndAlso Tokens(i - 1).Kind <> TK.Dot Then Exit While
                name = Tokens(i).Text.Trim()
            End If
            i += 1
        End While
        Return name
    End Function

    Private Function CreateTable() As PgStmt
        Dim i = 2
        Dim name = TableNameAt(i)
        If name.StartsWith("#") Then Throw New TsqlError(2812, "Temporary tables are not supported by this SQL Server stand-in.")
        W("CREATE TABLE " & QuoteName(name) & " (")
        Dim r As New PgStmt With {.Kind = StmtKind.Ddl, .MetaTable = name.ToLowerInvariant(), .MetaTableName = name, .DdlChange = True}
        If i >= Tokens.Count OrElse Tokens(i).Kind <> TK.LParen Then Throw New TsqlError(102, "Incorrect syntax near '" & name & "'.")
        Dim close = MatchParen(Tokens, i)
        Dim first = True
        For Each item In SplitTop(Tokens, i + 1, close)
            If item.Item2 <= item.Item1 Then Continue For
            If Not first Then W(",")
            first = False
            Dim m = ColumnDef(item.Item1, item.Item2)
            If m IsNot Nothing Then r.Meta.Add(m)
        Next
        W(")")
        r.Sql = sb.ToString() : r.Literals = lits
        Return r
    End Function

    Private Shared ReadOnly TableConstraintWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"constraint", "primary", "unique", "foreign", "check", "index"}

    ''' <summary>Writes one column definition (or table constraint); returns its metadata.</summary>
    Private Function ColumnDef(a As Integer, b As Integer) As ColMeta
        If Tokens(a).Kind = TK.Ident AndAlso TableConstraintWords.Contains(Tokens(a).Text) Then
            Dim keep As New List(Of Tok)
            Dim i = a
            While i < b
                Dim t = Tokens(i)
                If t.IsWord("clustered") OrElse t.IsWord("nonclustered") OrElse t.IsWord("asc") OrElse t.IsWord("desc") Then i += 1 : Continue While
                If t.IsWord("with") AndAlso i + 1 < b AndAlso Tokens(i + 1).Kind = TK.LParen Then i = MatchParen(Tokens, i + 1, b) + 1 : Continue While
                If t.IsWord("on") AndAlso i + 1 < b AndAlso Tokens(i + 1).IsWord("primary") Then i += 2 : Continue While
                keep.Add(t) : i += 1
            End While
            Dim tr As New Translator(keep, Prm, InTx)
            tr.EmitRange(0, keep.Count)
            W(tr.sb.ToString())
            Return Nothing
        End If
        Dim m As New ColMeta With {.Name = Tokens(a).Text.Trim()}
        m.Col = m.Name.ToLowerInvariant()
        W(QuoteName(m.Name))
        Dim k = a + 1
        ' type
        Dim te = k + 1
        If te < b AndAlso Tokens(te).Kind = TK.Ident AndAlso Tokens(k).IsWord("double") AndAlso Tokens(te).IsWord("precision") Then te += 1
        If te < b AndAlso Tokens(te).Kind = TK.LParen Then te = MatchParen(Tokens, te, b) + 1
        Dim ty = TypeText(k, te)
        W(MapType(ty.Item1, ty.Item2, m))
        W(LengthCheck(m))
        k = te
        While k < b
            Dim t = Tokens(k)
            If t.IsWord("identity") Then
                m.IsIdent = True
                Dim seed = "1", inc = "1"
                If k + 1 < b AndAlso Tokens(k + 1).Kind = TK.LParen Then
                    Dim j = MatchParen(Tokens, k + 1, b)
                    Dim parts = SplitTop(Tokens, k + 2, j)
                    If parts.Count >= 1 AndAlso parts(0).Item2 > parts(0).Item1 Then seed = Join(Tokens, parts(0))
                    If parts.Count >= 2 Then inc = Join(Tokens, parts(1))
                    k = j + 1
                Else
                    k += 1
                End If
                ' GENERATED BY DEFAULT takes explicit values in the identity column without any
                ' IDENTITY_INSERT setting, and such a value does not move the sequence on; SQL
                ' Server rejects such inserts unless IDENTITY_INSERT is ON, and it moves the
                ' identity past larger inserted values.
                W("GENERATED BY DEFAULT AS IDENTITY (START WITH " & seed & " INCREMENT BY " & inc & ")")
                Continue While
            End If
            If t.IsWord("not") AndAlso k + 1 < b AndAlso Tokens(k + 1).IsWord("for") Then k += 3 : Continue While
            If t.IsWord("not") AndAlso k + 1 < b AndAlso Tokens(k + 1).IsWord("null") Then W("NOT NULL") : k += 2 : Continue While
            If t.IsWord("null") Then W("NULL") : k += 1 : Continue While
            If t.IsWord("constraint") AndAlso k + 1 < b Then
                W("CONSTRAINT " & QuoteName(Tokens(k + 1).Text)) : k += 2 : Continue While
            End If
            If t.IsWord("default") Then
                Dim ds = k + 1, de As Integer
                If ds < b AndAlso Tokens(ds).Kind = TK.LParen Then
                    de = MatchParen(Tokens, ds, b) + 1
                ElseIf ds + 1 < b AndAlso Tokens(ds + 1).Kind = TK.LParen Then
                    de = MatchParen(Tokens, ds + 1, b) + 1
                Else
                    de = ds + 1
                End If
                W("DEFAULT")
                EmitRange(ds, de)
                m.DefText = DefaultText(ds, de)
                k = de : Continue While
            End If
            If t.IsWord("primary") AndAlso k + 1 < b AndAlso Tokens(k + 1).IsWord("key") Then
                W("PRIMARY KEY") : k += 2
                While k < b AndAlso (Tokens(k).IsWord("clustered") OrElse Tokens(k).IsWord("nonclustered")) : k += 1 : End While
                Continue While
            End If
            ' A column's COLLATE clause is skipped, so every string column keeps citext's
            ' case-insensitive comparison even where SQL Server would use a case-sensitive
            ' collation.
            If t.IsWord("collate") Then k += 2 : Continue While
            If t.IsWord("rowguidcol") OrElse t.IsWord("sparse") OrElse t.IsWord("clustered") OrElse t.IsWord("nonclustered") Then k += 1 : Continue While
            If t.IsWord("on") AndAlso k + 1 < b AndAlso Tokens(k + 1).IsWord("primary") Then k += 2 : Continue While
            EmitRange(k, k + 1) : k += 1
        End While
        Return m
    End Function

    ''' <summary>varchar(n) becomes citext: a CHECK keeps SQL Server's "String or binary data would be truncated".</summary>
    Private Shared Function LengthCheck(m As ColMeta) As String
        If m Is Nothing OrElse Not m.MaxLen.HasValue OrElse m.MaxLen.Value <= 0 OrElse m.MaxLen.Value >= 8000 Then Return ""
        If m.SqlType <> "varchar" AndAlso m.SqlType <> "nvarchar" Then Return ""
        Return "CONSTRAINT " & QuoteName(LenCheckName(m.Col)) & " CHECK (length(" & QuoteName(m.Col) & "::text) <= " & m.MaxLen.Value & ")"
    End Function

    Public Shared Function LenCheckName(col As String) As String
        Dim n = "tsql_len_" & col.Trim().ToLowerInvariant()
        Return If(n.Length > 63, n.Substring(0, 63), n)
    End Function

    Private Shared Function Join(toks As List(Of Tok), r As (Integer, Integer)) As String
        Dim s = ""
        For k = r.Item1 To r.Item2 - 1 : s &= toks(k).Text : Next
        Return s
    End Function

    Private Function DefaultText(a As Integer, b As Integer) As String
        ' SQL Server keeps a default as ((0)), ('text') or (getdate())
        Dim x = a, y = b
        While y - x >= 3 AndAlso Tokens(x).Kind = TK.LParen AndAlso MatchParen(Tokens, x, y) = y - 1
            x += 1 : y -= 1
        End While
        If y - x = 1 AndAlso Tokens(x).Kind = TK.Num Then Return "((" & Tokens(x).Text & "))"
        If y - x = 2 AndAlso Tokens(x).Kind = TK.Op AndAlso Tokens(x).Text = "-" AndAlso Tokens(x + 1).Kind = TK.Num Then Return "((-" & Tokens(x + 1).Text & "))"
        If y - x = 1 AndAlso Tokens(x).Kind = TK.Str Then Return "('" & Tokens(x).Text.Replace("'", "''") & "')"
        Dim s As New StringBuilder("(")
        For k = x To y - 1
            Select Case Tokens(k).Kind
                Case TK.Str : s.Append("'" & Tokens(k).Text.Replace("'", "''") & "'")
                Case TK.QIdent : s.Append("[" & Tokens(k).Text & "]")
                Case TK.Ident : s.Append(Tokens(k).Text.ToLowerInvariant())
                Case Else : s.Append(Tokens(k).Text)
            End Select
        Next
        Return s.Append(")").ToString()
    End Function

    Private Function AlterTable() As PgStmt
        Dim i = 2
        Dim name = TableNameAt(i)
        Dim r As New PgStmt With {.Kind = StmtKind.Ddl, .MetaTable = name.ToLowerInvariant(), .MetaTableName = name, .DdlChange = True}
        W("ALTER TABLE " & QuoteName(name))
        If i >= Tokens.Count Then Throw New TsqlError(102, "Incorrect syntax near '" & name & "'.")
        Dim verb = Tokens(i).Low
        If verb = "add" Then
            i += 1
            Dim first = True
            For Each item In SplitTop(Tokens, i, Tokens.Count)
                If Not first Then W(",")
                first = False
                If Tokens(item.Item1).Kind = TK.Ident AndAlso TableConstraintWords.Contains(Tokens(item.Item1).Text) Then
                    ' ADD CONSTRAINT [x] DEFAULT (v) FOR [col]
                    Dim forAt = -1
                    For k = item.Item1 To item.Item2 - 1
                        If Tokens(k).IsWord("for") Then forAt = k
                    Next
                    Dim defAt = -1
                    For k = item.Item1 To item.Item2 - 1
                        If Tokens(k).IsWord("default") Then defAt = k : Exit For
                    Next
                    If defAt >= 0 AndAlso forAt > defAt Then
                        W("ALTER COLUMN " & QuoteName(Tokens(forAt + 1).Text) & " SET DEFAULT")
                        EmitRange(defAt + 1, forAt)
                    Else
                        W("ADD") : ColumnDef(item.Item1, item.Item2)
                    End If
                Else
                    W("ADD COLUMN")
                    Dim m = ColumnDef(item.Item1, item.Item2)
                    If m IsNot Nothing Then r.Meta.Add(m)
                End If
            Next
        ElseIf verb = "drop" Then
            i += 1
            If i < Tokens.Count AndAlso Tokens(i).IsWord("column") Then
                i += 1
                Dim first = True
                For Each item In SplitTop(Tokens, i, Tokens.Count)
                    If Not first Then W(",")
                    first = False
                    W("DROP COLUMN " & QuoteName(Tokens(item.Item1).Text))
                Next
            Else
                If i < Tokens.Count AndAlso Tokens(i).IsWord("constraint") Then i += 1
                ' With IF EXISTS, dropping a constraint that does not exist succeeds silently
                ' here, where SQL Server raises an error.
                W("DROP CONSTRAINT IF EXISTS " & QuoteName(Tokens(i).Text))
            End If
        ElseIf verb = "alter" Then
            i += 1
            If i < Tokens.Count AndAlso Tokens(i).IsWord("column") Then i += 1
            Dim col = Tokens(i).Text
            Dim m As New ColMeta With {.Name = col.Trim(), .Col = col.Trim().ToLowerInvariant()}
            Dim te = i + 2
            If te < Tokens.Count AndAlso Tokens(te).Kind = TK.LParen Then te = MatchParen(Tokens, te) + 1
            Dim ty = TypeText(i + 1, te)
            Dim pg = MapType(ty.Item1, ty.Item2, m)
            W("DROP CONSTRAINT IF EXISTS " & QuoteName(LenCheckName(col)) & ", ALTER COLUMN " & QuoteName(col) & " TYPE " & pg & " USING " & QuoteName(col) & "::" & pg)
            Dim chk = LengthCheck(m)
            If chk <> "" Then W(", ADD " & chk)
            If te < Tokens.Count AndAlso Tokens(te).IsWord("not") Then
                W(", ALTER COLUMN " & QuoteName(col) & " SET NOT NULL")
            ElseIf te < Tokens.Count AndAlso Tokens(te).IsWord("null") Then
                W(", ALTER COLUMN " & QuoteName(col) & " DROP NOT NULL")
            End If
            r.Meta.Add(m)
        Else
            EmitRange(i, Tokens.Count)
        End If
        r.Sql = sb.ToString() : r.Literals = lits
        Return r
    End Function

    Private Function CreateDatabase() As PgStmt
        Dim r = Done(StmtKind.CreateDb)
        r.DbName = If(Tokens.Count > 2, Tokens(2).Text.Trim(), "")
        For k = 3 To Tokens.Count - 2
            If Tokens(k).IsWord("filename") AndAlso Tokens(k + 1).Kind = TK.Op AndAlso Tokens(k + 1).Text = "=" AndAlso k + 2 < Tokens.Count AndAlso Tokens(k + 2).Kind = TK.Str Then
                r.FileName = Tokens(k + 2).Text
                Exit For
            End If
        Next
        Return r
    End Function
End Class
