' A stand-in for SQL Server: splits the program's T-SQL text into tokens for the translation to PostgreSQL.
Imports System.Text

Public Enum TK
    Ident
    QIdent
    Str
    Num
    Param
    Var
    Op
    LParen
    RParen
    Comma
    Dot
    Semi
End Enum

Public Class Tok
    Public Kind As TK
    Public Text As String
    Public Sub New(k As TK, t As String)
        Kind = k : Text = t
    End Sub
    Public ReadOnly Property Low As String
        Get
            Return Text.ToLowerInvariant()
        End Get
    End Property
    Public Function IsWord(w As String) As Boolean
        Return Kind = TK.Ident AndAlso String.Equals(Text, w, StringComparison.OrdinalIgnoreCase)
    End Function
    Public ReadOnly Property IsName As Boolean
        Get
            Return Kind = TK.Ident OrElse Kind = TK.QIdent
        End Get
    End Property
    Public Overrides Function ToString() As String
        Return Kind.ToString() & ":" & Text
    End Function
End Class

Public Module Lexer
    Private Function IsIdStart(c As Char) As Boolean
        Return Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c
    End Function
    Private Function IsIdPart(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "$"c OrElse c = "@"c
    End Function

    Public Function Tokenize(s As String) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0
        Dim n = s.Length
        While i < n
            Dim c = s(i)
            If Char.IsWhiteSpace(c) OrElse c = ChrW(0) Then
                i += 1 : Continue While
            End If
            If c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                While i < n AndAlso s(i) <> vbLf(0) : i += 1 : End While
                Continue While
            End If
            If c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                Dim e = s.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2)
                Continue While
            End If
            ' A string or bracketed name left open takes the rest of the text without error, where
            ' SQL Server reports an unclosed quotation mark.
            If c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                i += 1
                Dim sb As New StringBuilder()
                While i < n
                    If s(i) = "'"c Then
                        If i + 1 < n AndAlso s(i + 1) = "'"c Then
                            sb.Append("'"c) : i += 2 : Continue While
                        End If
                        i += 1 : Exit While
                    End If
                    sb.Append(s(i)) : i += 1
                End While
                r.Add(New Tok(TK.Str, sb.ToString()))
                Continue While
            End If
            If c = "["c Then
                i += 1
                Dim sb As New StringBuilder()
                While i < n
                    If s(i) = "]"c Then
                        If i + 1 < n AndAlso s(i + 1) = "]"c Then
                            sb.Append("]"c) : i += 2 : Continue While
                        End If
                        i += 1 : Exit While
                    End If
                    sb.Append(s(i)) : i += 1
                End While
                r.Add(New Tok(TK.QIdent, sb.ToString().Trim()))
                Continue While
            End If
            ' Double-quoted text is always a name here; SQL Server reads it as a string when
            ' QUOTED_IDENTIFIER is OFF.
            If c = """"c Then
                i += 1
                Dim sb As New StringBuilder()
                While i < n
                    If s(i) = """"c Then
                        If i + 1 < n AndAlso s(i + 1) = """"c Then
                            sb.Append(""""c) : i += 2 : Continue While
                        End If
                        i += 1 : Exit While
                    End If
                    sb.Append(s(i)) : i += 1
                End While
                r.Add(New Tok(TK.QIdent, sb.ToString().Trim()))
                Continue While
            End If
            If Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                Dim st = i
                If c = "0"c AndAlso i + 1 < n AndAlso (s(i + 1) = "x"c OrElse s(i + 1) = "X"c) Then
                    i += 2
                    While i < n AndAlso Uri.IsHexDigit(s(i)) : i += 1 : End While
                Else
                    While i < n AndAlso (Char.IsDigit(s(i)) OrElse s(i) = "."c) : i += 1 : End While
                    If i < n AndAlso (s(i) = "e"c OrElse s(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(s(i + 1)) OrElse ((s(i + 1) = "+"c OrElse s(i + 1) = "-"c) AndAlso i + 2 < n AndAlso Char.IsDigit(s(i + 2)))) Then
                        i += 2
                        While i < n AndAlso Char.IsDigit(s(i)) : i += 1 : End While
                    End If
                End If
                r.Add(New Tok(TK.Num, s.Substring(st, i - st)))
                Continue While
            End If
            If c = "@"c Then
                Dim st = i
                Dim kind = TK.Param
                i += 1
                If i < n AndAlso s(i) = "@"c Then kind = TK.Var : i += 1
                While i < n AndAlso IsIdPart(s(i)) : i += 1 : End While
                r.Add(New Tok(kind, s.Substring(st, i - st)))
                Continue While
            End If
            If IsIdStart(c) Then
                Dim st = i
                While i < n AndAlso IsIdPart(s(i)) : i += 1 : End While
                r.Add(New Tok(TK.Ident, s.Substring(st, i - st)))
                Continue While
            End If
            Select Case c
                Case "("c : r.Add(New Tok(TK.LParen, "(")) : i += 1
                Case ")"c : r.Add(New Tok(TK.RParen, ")")) : i += 1
                Case ","c : r.Add(New Tok(TK.Comma, ",")) : i += 1
                Case "."c : r.Add(New Tok(TK.Dot, ".")) : i += 1
                Case ";"c : r.Add(New Tok(TK.Semi, ";")) : i += 1
                Case Else
                    Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                    If two = "<>" OrElse two = "!=" OrElse two = "<=" OrElse two = ">=" OrElse two = "!<" OrElse two = "!>" OrElse two = "||" OrElse
                       two = "+=" OrElse two = "-=" OrElse two = "*=" OrElse two = "/=" Then
                        r.Add(New Tok(TK.Op, two)) : i += 2
                    Else
                        r.Add(New Tok(TK.Op, c.ToString())) : i += 1
                    End If
            End Select
        End While
        Return r
    End Function

    ''' <summary>Index of the parenthesis closing the one at index open.</summary>
    Public Function MatchParen(t As List(Of Tok), open As Integer, Optional limit As Integer = -1) As Integer
        If limit < 0 Then limit = t.Count
        Dim d = 0
        For i = open To limit - 1
            If t(i).Kind = TK.LParen Then d += 1
            If t(i).Kind = TK.RParen Then
                d -= 1
                If d = 0 Then Return i
            End If
        Next
        Return limit - 1
    End Function

    ''' <summary>Splits tokens [a,b) at commas of depth 0.</summary>
    Public Function SplitTop(t As List(Of Tok), a As Integer, b As Integer) As List(Of (Integer, Integer))
        Dim r As New List(Of (Integer, Integer))
        Dim d = 0
        Dim st = a
        For i = a To b - 1
            Select Case t(i).Kind
                Case TK.LParen : d += 1
                Case TK.RParen : d -= 1
                Case TK.Comma
                    If d = 0 Then r.Add((st, i)) : st = i + 1
            End Select
        Next
        If b > st OrElse r.Count > 0 Then r.Add((st, b))
        Return r
    End Function

    ''' <summary>Splits a batch into statements at semicolons of depth 0.</summary>
    Public Function SplitStatements(t As List(Of Tok)) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim d = 0
        For Each x In t
            If x.Kind = TK.LParen Then d += 1
            If x.Kind = TK.RParen Then d -= 1
            If x.Kind = TK.Semi AndAlso d <= 0 Then
                If cur.Count > 0 Then r.Add(cur)
                cur = New List(Of Tok)
            Else
                cur.Add(x)
            End If
        Next
        If cur.Count > 0 Then r.Add(cur)
        Return r
    End Function
End Module
