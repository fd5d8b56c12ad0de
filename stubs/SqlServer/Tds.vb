' A stand-in for SQL Server: TDS 7.4 packets, tokens and data types as the SqlClient of the program reads them.
Imports System.IO
Imports System.Numerics
Imports System.Text

Public Class TdsMessage
    Public Type As Byte
    Public Status As Byte
    Public Data As Byte()
End Class

Public Class TdsIo
    Private ReadOnly s As Stream
    Public PacketSize As Integer = 4096
    Public Sub New(st As Stream)
        s = st
    End Sub

    Private Function ReadExact(buf As Byte(), off As Integer, n As Integer) As Boolean
        While n > 0
            Dim r = s.Read(buf, off, n)
            If r <= 0 Then Return False
            off += r : n -= r
        End While
        Return True
    End Function

    Public Function ReadMessage() As TdsMessage
        Dim ms As New MemoryStream()
        Dim hdr(7) As Byte
        Dim msg As TdsMessage = Nothing
        Do
            If Not ReadExact(hdr, 0, 8) Then Return Nothing
            Dim len = (CInt(hdr(2)) << 8) Or hdr(3)
            If len < 8 Then Return Nothing
            Dim body(len - 9) As Byte
            If len > 8 AndAlso Not ReadExact(body, 0, len - 8) Then Return Nothing
            If msg Is Nothing Then msg = New TdsMessage With {.Type = hdr(0), .Status = hdr(1)}
            ms.Write(body, 0, len - 8)
            If (hdr(1) And 1) <> 0 Then Exit Do
        Loop
        msg.Data = ms.ToArray()
        Return msg
    End Function

    Public Sub Send(type As Byte, payload As Byte())
        Dim max = Math.Max(512, PacketSize) - 8
        Dim off = 0
        Dim id = 1
        Do
            Dim n = Math.Min(max, payload.Length - off)
            Dim last = off + n >= payload.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = type
            pkt(1) = If(last, CByte(1), CByte(0))
            pkt(2) = CByte((n + 8) >> 8) : pkt(3) = CByte((n + 8) And &HFF)
            pkt(4) = 0 : pkt(5) = 51
            pkt(6) = CByte(id And &HFF) : pkt(7) = 0
            Buffer.BlockCopy(payload, off, pkt, 8, n)
            s.Write(pkt, 0, pkt.Length)
            off += n : id += 1
            If last Then Exit Do
        Loop
        s.Flush()
    End Sub
End Class

''' <summary>Reads little-endian values out of a request body.</summary>
Public Class TdsReader
    Public ReadOnly D As Byte()
    Public Pos As Integer
    Public Sub New(data As Byte(), Optional start As Integer = 0)
        D = data : Pos = start
    End Sub
    Public ReadOnly Property Remaining As Integer
        Get
            Return D.Length - Pos
        End Get
    End Property
    Public Function U8() As Integer
        Pos += 1 : Return D(Pos - 1)
    End Function
    Public Function U16() As Integer
        Pos += 2 : Return BitConverter.ToUInt16(D, Pos - 2)
    End Function
    Public Function I32() As Integer
        Pos += 4 : Return BitConverter.ToInt32(D, Pos - 4)
    End Function
    Public Function U32() As UInteger
        Pos += 4 : Return BitConverter.ToUInt32(D, Pos - 4)
    End Function
    Public Function I64() As Long
        Pos += 8 : Return BitConverter.ToInt64(D, Pos - 8)
    End Function
    Public Function Bytes(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Buffer.BlockCopy(D, Pos, b, 0, n)
        Pos += n
        Return b
    End Function
    Public Function Ucs(chars As Integer) As String
        Dim s = Encoding.Unicode.GetString(D, Pos, chars * 2)
        Pos += chars * 2
        Return s
    End Function
    Public Function BVarChar() As String
        Return Ucs(U8())
    End Function
    Public Sub SkipAllHeaders()
        If Remaining >= 4 Then
            Dim total = BitConverter.ToInt32(D, Pos)
            If total >= 4 AndAlso total <= Remaining Then Pos += total
        End If
    End Sub
    Public Function Plp() As Byte()
        Dim total = I64()
        If total = -1 Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(D, Pos, n) : Pos += n
        Loop
        Return ms.ToArray()
    End Function
End Class

''' <summary>Builds a token stream.</summary>
Public Class TokenWriter
    Public ReadOnly Ms As New MemoryStream()
    Private ReadOnly W As BinaryWriter
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub New()
        W = New BinaryWriter(Ms)
    End Sub
    Public Sub B(v As Integer)
        W.Write(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        W.Write(CUShort(v And &HFFFF))
    End Sub
    Public Sub I32(v As Integer)
        W.Write(v)
    End Sub
    Public Sub U32(v As UInteger)
        W.Write(v)
    End Sub
    Public Sub I64(v As Long)
        W.Write(v)
    End Sub
    Public Sub Bytes(b As Byte())
        W.Write(b)
    End Sub
    Public Sub Ucs(s As String)
        W.Write(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub BVarChar(s As String)
        If s.Length > 255 Then s = s.Substring(0, 255)
        B(s.Length) : Ucs(s)
    End Sub
    Public Sub UsVarChar(s As String)
        U16(s.Length) : Ucs(s)
    End Sub
    Public Function ToArray() As Byte()
        W.Flush()
        Return Ms.ToArray()
    End Function
    Public ReadOnly Property Length As Long
        Get
            W.Flush()
            Return Ms.Length
        End Get
    End Property

    Public Sub EnvChange(type As Integer, newV As String, oldV As String)
        B(&HE3) : U16(3 + newV.Length * 2 + oldV.Length * 2) : B(type) : BVarChar(newV) : BVarChar(oldV)
    End Sub
    Public Sub EnvChangeBin(type As Integer, newB As Byte(), oldB As Byte())
        B(&HE3) : U16(3 + newB.Length + oldB.Length) : B(type)
        B(newB.Length) : Bytes(newB) : B(oldB.Length) : Bytes(oldB)
    End Sub
    Public Sub Done(tok As Integer, status As Integer, curCmd As Integer, count As Long)
        B(tok) : U16(status) : U16(curCmd) : I64(count)
    End Sub
    Public Sub Message(isError As Boolean, number As Integer, cls As Integer, msg As String, Optional line As Integer = 1)
        If msg.Length > 4000 Then msg = msg.Substring(0, 4000)
        ' The server name is fixed, the state byte is always 1 and the procedure name is always
        ' empty; SQL Server sends its instance name and each error's own state and procedure.
        Dim server = "SQLEXPRESS"
        B(If(isError, &HAA, &HAB))
        U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + server.Length * 2 + 1 + 4)
        I32(number) : B(1) : B(cls) : UsVarChar(msg) : BVarChar(server) : BVarChar("") : I32(line)
    End Sub
    ''' <summary>
    ''' The TDS version, program name and version bytes are fixed here whatever the client asked
    ''' for; SQL Server answers with its own build and the TDS version it negotiated.
    ''' </summary>
    Public Sub LoginAck()
        Dim prog = "Microsoft SQL Server"
        B(&HAD) : U16(1 + 4 + 1 + prog.Length * 2 + 4)
        B(1) : Bytes({&H74, 0, 0, 4}) : BVarChar(prog) : Bytes({15, 0, 7, &HD0})
    End Sub
    Public Sub ReturnStatus(v As Integer)
        B(&H79) : I32(v)
    End Sub
End Class

Public Enum OutKind
    Bit
    Int1
    Int2
    Int4
    Int8
    Flt4
    Flt8
    Money
    Dec
    DateTime
    NVarChar
    NVarMax
    VarBin
    VarBinMax
    Guid
End Enum

Public Class OutCol
    Public Name As String
    Public Kind As OutKind
    Public Prec As Integer = 38
    Public Scale As Integer
    Public IsIdentity As Boolean
End Class

Public Module TdsTypes
    Private ReadOnly Base1900 As New DateTime(1900, 1, 1)

    Public Sub WriteColMetadata(w As TokenWriter, cols As List(Of OutCol))
        w.B(&H81) : w.U16(cols.Count)
        For Each c In cols
            ' Every column that is not an identity is reported as nullable with user type 0,
            ' whatever the table declares; SQL Server reports each column's own nullability and
            ' flags.
            w.U32(0) : w.U16(If(c.IsIdentity, &H10, &H1 Or &H8))  ' identity, or nullable and updateable
            Select Case c.Kind
                Case OutKind.Bit : w.B(&H68) : w.B(1)
                Case OutKind.Int1 : w.B(&H26) : w.B(1)
                Case OutKind.Int2 : w.B(&H26) : w.B(2)
                Case OutKind.Int4 : w.B(&H26) : w.B(4)
                Case OutKind.Int8 : w.B(&H26) : w.B(8)
                Case OutKind.Flt4 : w.B(&H6D) : w.B(4)
                Case OutKind.Flt8 : w.B(&H6D) : w.B(8)
                Case OutKind.Money : w.B(&H6E) : w.B(8)
                Case OutKind.Dec : w.B(&H6A) : w.B(17) : w.B(c.Prec) : w.B(c.Scale)
                Case OutKind.DateTime : w.B(&H6F) : w.B(8)
                ' NVarChar and VarBin always declare 8000 bytes, and NVarChar always sends this
                ' one fixed collation; SQL Server sends each column's declared length and its own
                ' collation.
                Case OutKind.NVarChar : w.B(&HE7) : w.U16(8000) : w.Bytes(TokenWriter.Collation)
                Case OutKind.NVarMax : w.B(&HE7) : w.U16(&HFFFF) : w.Bytes(TokenWriter.Collation)
                Case OutKind.VarBin : w.B(&HA5) : w.U16(8000)
                Case OutKind.VarBinMax : w.B(&HA5) : w.U16(&HFFFF)
                Case OutKind.Guid : w.B(&H24) : w.B(16)
            End Select
            w.BVarChar(If(c.Name, ""))
        Next
    End Sub

    Public Sub WriteValue(w As TokenWriter, c As OutCol, v As Object)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case c.Kind
            Case OutKind.Bit
                If isNull Then w.B(0) Else w.B(1) : w.B(If(ToBool(v), 1, 0))
            Case OutKind.Int1, OutKind.Int2, OutKind.Int4, OutKind.Int8
                If isNull Then w.B(0) : Return
                Dim l = Convert.ToInt64(v)
                Select Case c.Kind
                    Case OutKind.Int1 : w.B(1) : w.B(CInt(l))
                    Case OutKind.Int2 : w.B(2) : w.U16(CInt(l) And &HFFFF)
                    Case OutKind.Int4 : w.B(4) : w.I32(CInt(l))
                    Case Else : w.B(8) : w.I64(l)
                End Select
            Case OutKind.Flt4
                If isNull Then w.B(0) Else w.B(4) : w.Bytes(BitConverter.GetBytes(CSng(Convert.ToDouble(v))))
            Case OutKind.Flt8
                If isNull Then w.B(0) Else w.B(8) : w.Bytes(BitConverter.GetBytes(Convert.ToDouble(v)))
            Case OutKind.Money
                If isNull Then w.B(0) : Return
                Dim d = Math.Round(Convert.ToDecimal(v), 4, MidpointRounding.AwayFromZero)
                Dim l = CLng(d * 10000D)
                w.B(8) : w.I32(CInt(l >> 32)) : w.U32(CUInt(l And &HFFFFFFFFL))
            Case OutKind.Dec
                If isNull Then w.B(0) : Return
                Dim d = Math.Round(Convert.ToDecimal(v), c.Scale, MidpointRounding.AwayFromZero)
                Dim bi As BigInteger = New BigInteger(Math.Abs(d) * CDec(Math.Pow(10, c.Scale)))
                Dim raw = bi.ToByteArray()
                Dim buf(15) As Byte
                Buffer.BlockCopy(raw, 0, buf, 0, Math.Min(16, raw.Length))
                w.B(17) : w.B(If(d < 0, 0, 1)) : w.Bytes(buf)
            Case OutKind.DateTime
                If isNull Then w.B(0) : Return
                Dim dt As DateTime
                If TypeOf v Is DateTimeOffset Then
                    dt = CType(v, DateTimeOffset).DateTime
                ElseIf TypeOf v Is DateOnly Then
                    dt = CType(v, DateOnly).ToDateTime(TimeOnly.MinValue)
                Else
                    dt = CDate(v)
                End If
                Dim days = CInt(Math.Floor((dt.Date - Base1900).TotalDays))
                Dim ticks = CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3))
                If ticks >= 25920000 Then days += 1 : ticks -= 25920000
                w.B(8) : w.I32(days) : w.U32(CUInt(ticks))
            Case OutKind.NVarChar
                If isNull Then w.U16(&HFFFF) : Return
                Dim b = Encoding.Unicode.GetBytes(ToText(v))
                w.U16(b.Length) : w.Bytes(b)
            Case OutKind.NVarMax
                If isNull Then w.I64(-1) : Return
                WritePlp(w, Encoding.Unicode.GetBytes(ToText(v)))
            Case OutKind.VarBin
                If isNull Then w.U16(&HFFFF) : Return
                Dim b = CType(v, Byte())
                w.U16(b.Length) : w.Bytes(b)
            Case OutKind.VarBinMax
                If isNull Then w.I64(-1) : Return
                WritePlp(w, CType(v, Byte()))
            Case OutKind.Guid
                If isNull Then w.B(0) Else w.B(16) : w.Bytes(CType(v, Guid).ToByteArray())
        End Select
    End Sub

    Private Sub WritePlp(w As TokenWriter, b As Byte())
        w.I64(b.Length)
        If b.Length > 0 Then w.I32(b.Length) : w.Bytes(b)
        w.I32(0)
    End Sub

    Public Function ToBool(v As Object) As Boolean
        If TypeOf v Is Boolean Then Return CBool(v)
        If TypeOf v Is String Then
            Dim s = CStr(v).Trim().ToLowerInvariant()
            Return s = "1" OrElse s = "true" OrElse s = "t" OrElse s = "yes"
        End If
        Return Convert.ToDouble(v) <> 0
    End Function

    Public Function ToText(v As Object) As String
        If TypeOf v Is String Then Return CStr(v)
        If TypeOf v Is Char Then Return CStr(v)
        If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture)
        If TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(Nothing, Globalization.CultureInfo.InvariantCulture)
        Return v.ToString()
    End Function

    ' ---------- RPC parameter values ----------
    Public Function ReadParamValue(r As TdsReader, ByRef tdsType As Byte) As Object
        Dim t = CByte(r.U8())
        tdsType = t
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN BITN FLTN MONEYN DATETIMN GUID
                r.U8()
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Return FixedValue(t, n, r)
            Case &H30 : Return CByte(r.U8())
            Case &H34 : Return CShort(r.U16())
            Case &H38 : Return r.I32()
            Case &H7F : Return r.I64()
            Case &H32 : Return r.U8() <> 0
            Case &H3E : Return BitConverter.ToDouble(r.Bytes(8), 0)
            Case &H3B : Return CDbl(BitConverter.ToSingle(r.Bytes(4), 0))
            Case &H3C : Return FixedValue(&H6E, 8, r)
            Case &H7A : Return FixedValue(&H6E, 4, r)
            Case &H3D : Return FixedValue(&H6F, 8, r)
            Case &H3A : Return FixedValue(&H6F, 4, r)
            Case &H6A, &H6C ' DECIMALN NUMERICN
                r.U8() : r.U8()
                Dim scale = r.U8()
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Dim sign = r.U8()
                Dim mag = r.Bytes(n - 1)
                Dim bytes(mag.Length) As Byte
                Buffer.BlockCopy(mag, 0, bytes, 0, mag.Length)
                Dim bi As New BigInteger(bytes)
                Dim d = CDec(bi) / CDec(Math.Pow(10, scale))
                Return If(sign = 0, -d, d)
            Case &HA7, &HAF, &HE7, &HEF ' varchar char nvarchar nchar
                Dim maxLen = r.U16()
                r.Bytes(5)
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    data = r.Plp()
                Else
                    Dim n = r.U16()
                    If n = &HFFFF Then data = Nothing Else data = r.Bytes(n)
                End If
                If data Is Nothing Then Return DBNull.Value
                If t = &HE7 OrElse t = &HEF Then Return Encoding.Unicode.GetString(data)
                ' Non-Unicode strings are always decoded as Latin-1 here, and the collation bytes
                ' are skipped by Bytes(5); SQL Server uses the code page of the collation that
                ' comes with the value.
                Return Encoding.Latin1.GetString(data)
            Case &HA5, &HAD ' varbinary binary
                Dim maxLen = r.U16()
                If maxLen = &HFFFF Then
                    Dim b = r.Plp()
                    Return If(b Is Nothing, CObj(DBNull.Value), b)
                End If
                Dim n = r.U16()
                If n = &HFFFF Then Return DBNull.Value
                Return r.Bytes(n)
            Case &H23, &H63, &H22 ' text ntext image
                r.I32()
                If t <> &H22 Then r.Bytes(5)
                Dim n = r.I32()
                If n = -1 Then Return DBNull.Value
                Dim b = r.Bytes(n)
                If t = &H63 Then Return Encoding.Unicode.GetString(b)
                If t = &H23 Then Return Encoding.Latin1.GetString(b)
                Return b
            Case &H28 ' DATEN
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Dim b = r.Bytes(3)
                Return New DateTime(1, 1, 1).AddDays(b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16))
            Case &H29, &H2A, &H2B ' TIMEN DATETIME2N DATETIMEOFFSETN
                Dim scale = r.U8()
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Dim tl = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim tb = r.Bytes(tl)
                Dim tv As Long = 0
                For k = tl - 1 To 0 Step -1 : tv = (tv << 8) Or tb(k) : Next
                Dim ticks = tv * CLng(Math.Pow(10, 7 - scale))
                ' A time parameter comes back as TimeSpan text rather than as a time value,
                ' whereas SQL Server keeps its type.
                If t = &H29 Then Return New TimeSpan(ticks).ToString()
                Dim db = r.Bytes(3)
                Dim dt = New DateTime(1, 1, 1).AddDays(db(0) Or (CInt(db(1)) << 8) Or (CInt(db(2)) << 16)).AddTicks(ticks)
                ' The offset is added to the stored UTC time and then dropped, so a plain local
                ' DateTime is returned; SQL Server keeps the datetimeoffset together with its
                ' offset.
                If t = &H2B Then
                    Dim off = CShort(r.U16())
                    Return dt.AddMinutes(off)
                End If
                Return dt
            Case Else
                ' Types without a case here, such as xml or table-valued parameters, are refused,
                ' while SQL Server accepts them.
                Throw New TsqlError(8016, "The stand-in does not support parameter type 0x" & t.ToString("X2") & ".")
        End Select
    End Function

    Private Function FixedValue(t As Byte, n As Integer, r As TdsReader) As Object
        Select Case t
            Case &H26
                Select Case n
                    Case 1 : Return CByte(r.U8())
                    Case 2 : Return BitConverter.ToInt16(r.Bytes(2), 0)
                    Case 4 : Return r.I32()
                    Case Else : Return r.I64()
                End Select
            Case &H68 : Return r.U8() <> 0
            Case &H6D
                If n = 4 Then Return CDbl(BitConverter.ToSingle(r.Bytes(4), 0))
                Return BitConverter.ToDouble(r.Bytes(8), 0)
            Case &H6E
                If n = 4 Then Return CDec(r.I32()) / 10000D
                Dim hi = CLng(r.I32())
                Dim lo = CLng(r.U32())
                Return CDec((hi << 32) Or lo) / 10000D
            Case &H6F
                If n = 4 Then
                    Dim dd = r.U16()
                    Dim mm = r.U16()
                    Return Base1900.AddDays(dd).AddMinutes(mm)
                End If
                Dim days = r.I32()
                Dim ticks = r.U32()
                Return Base1900.AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3))
            Case &H24 : Return New Guid(r.Bytes(16))
        End Select
        r.Bytes(n)
        Return DBNull.Value
    End Function
End Module
