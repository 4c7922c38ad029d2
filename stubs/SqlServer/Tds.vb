' Stand-in for SQL Server, for this program's tests and local runs: TDS packets, the tokens the
' server writes and the parameter values it reads (TDS 7.4, as System.Data.SqlClient speaks it).

Public Enum SqlKind
    Int
    BigInt
    SmallInt
    TinyInt
    Bit
    Float
    Real
    DateTime
    Money
    DecimalNum
    NVarChar
End Enum

' A SQL Server column type as declared: its kind, nvarchar length in characters (-1 = max),
' decimal precision and scale.
Public Class SqlType
    Public Kind As SqlKind
    Public Length As Integer = 4000
    Public Precision As Integer = 18
    Public Scale As Integer = 0

    Public Shared Function Of_(kind As SqlKind, Optional length As Integer = 4000) As SqlType
        Return New SqlType With {.Kind = kind, .Length = length}
    End Function

    ' Reads "nvarchar(50)", "nvarchar(max)", "decimal(18,2)", "float" ...; Nothing when unknown.
    ' defaultLength is the length of a char type written without one.
    Public Shared Function Parse(decl As String, Optional defaultLength As Integer = 1) As SqlType
        If String.IsNullOrWhiteSpace(decl) Then Return Nothing
        Dim m = Regex.Match(decl.Trim().ToLowerInvariant(), "^\[?(\w+)\]?\s*(?:\(\s*(-?\d+|max)\s*(?:,\s*(\d+)\s*)?\))?")
        If Not m.Success Then Return Nothing
        Dim t As New SqlType, a = m.Groups(2).Value
        Select Case m.Groups(1).Value
            Case "int", "integer" : t.Kind = SqlKind.Int
            Case "bigint" : t.Kind = SqlKind.BigInt
            Case "smallint" : t.Kind = SqlKind.SmallInt
            Case "tinyint" : t.Kind = SqlKind.TinyInt
            Case "bit" : t.Kind = SqlKind.Bit
            Case "float" : t.Kind = SqlKind.Float
            Case "real" : t.Kind = SqlKind.Real
            ' Date, datetime2 and smalldatetime all become DateTime here, so such columns go out
            ' as DATETIME with its 1/300-second steps, where SQL Server reports their own types.
            Case "datetime", "smalldatetime", "date", "datetime2" : t.Kind = SqlKind.DateTime
            Case "money", "smallmoney" : t.Kind = SqlKind.Money
            Case "decimal", "numeric"
                t.Kind = SqlKind.DecimalNum
                If a <> "" Then t.Precision = CInt(a)
                If m.Groups(3).Success Then t.Scale = CInt(m.Groups(3).Value)
            ' Varchar and char become NVarChar, and text and ntext become nvarchar(max), so their
            ' values go out as UTF-16; SQL Server keeps varchar and char in the collation's code
            ' page.
            Case "nvarchar", "varchar", "nchar", "char"
                t.Kind = SqlKind.NVarChar
                t.Length = If(a = "", defaultLength, If(a = "max", -1, CInt(a)))
            Case "ntext", "text" : t.Kind = SqlKind.NVarChar : t.Length = -1
            Case Else : Return Nothing
        End Select
        Return t
    End Function

    ' Chinese_PRC_CI_AS
    Private Shared ReadOnly Collation As Byte() = {&H4, &H8, &HD0, 0, 0}

    ' TDS codes of the fixed-length forms that SqlClient expects for NOT NULL columns.
    Private Function FixedCode() As Integer
        Select Case Kind
            Case SqlKind.Int : Return &H38
            Case SqlKind.BigInt : Return &H7F
            Case SqlKind.SmallInt : Return &H34
            Case SqlKind.TinyInt : Return &H30
            Case SqlKind.Bit : Return &H32
            Case SqlKind.Float : Return &H3E
            Case SqlKind.Real : Return &H3B
            Case SqlKind.DateTime : Return &H3D
            Case SqlKind.Money : Return &H3C
            Case Else : Return 0
        End Select
    End Function

    Public Sub WriteTypeInfo(w As TdsWriter, nullable As Boolean)
        If Not nullable AndAlso FixedCode() <> 0 Then w.B(FixedCode()) : Return
        Select Case Kind
            Case SqlKind.Int : w.B(&H26) : w.B(4)
            Case SqlKind.BigInt : w.B(&H26) : w.B(8)
            Case SqlKind.SmallInt : w.B(&H26) : w.B(2)
            Case SqlKind.TinyInt : w.B(&H26) : w.B(1)
            Case SqlKind.Bit : w.B(&H68) : w.B(1)
            Case SqlKind.Float : w.B(&H6D) : w.B(8)
            Case SqlKind.Real : w.B(&H6D) : w.B(4)
            Case SqlKind.DateTime : w.B(&H6F) : w.B(8)
            Case SqlKind.Money : w.B(&H6E) : w.B(8)
            ' The decimal is always declared 17 bytes long, whatever its precision; SQL Server
            ' sizes it by precision as 5, 9, 13 or 17 bytes.
            Case SqlKind.DecimalNum : w.B(&H6A) : w.B(17) : w.B(Precision) : w.B(Scale)
            Case Else
                ' A length above 4000 goes out as max here; SQL Server refuses an nvarchar
                ' declaration longer than 4000.
                w.B(&HE7) : w.U16(If(Length < 0 OrElse Length > 4000, &HFFFF, Length * 2)) : w.Bytes(Collation)
        End Select
    End Sub

    ' Writes one value of this type taken from SQLite (Long, Double, String or Nothing/DBNull);
    ' a fixed-length form has no length byte.
    Public Sub WriteValue(w As TdsWriter, v As Object, nullable As Boolean)
        Dim isMax = Kind = SqlKind.NVarChar AndAlso (Length < 0 OrElse Length > 4000)
        If Not nullable AndAlso FixedCode() <> 0 Then
            Dim m As New TdsWriter
            WriteValue(m, If(v Is Nothing OrElse TypeOf v Is DBNull, 0L, v), True)
            w.Bytes(m.Ms.ToArray().Skip(1).ToArray())
            Return
        End If
        If v Is Nothing OrElse TypeOf v Is DBNull Then
            If isMax Then
                w.I64(-1)
            ElseIf Kind = SqlKind.NVarChar Then
                w.U16(&HFFFF)
            Else
                w.B(0)
            End If
            Return
        End If
        Select Case Kind
            ' A value out of range for the column raises .NET's OverflowException here, not SQL
            ' Server's arithmetic overflow error 8115.
            Case SqlKind.Int : w.B(4) : w.I32(CInt(ToDouble(v)))
            Case SqlKind.BigInt : w.B(8) : w.I64(CLng(ToDouble(v)))
            Case SqlKind.SmallInt : w.B(2) : w.U16(CShort(ToDouble(v)))
            Case SqlKind.TinyInt : w.B(1) : w.B(CByte(ToDouble(v)))
            Case SqlKind.Bit : w.B(1) : w.B(If(ToDouble(v) <> 0, 1, 0))
            Case SqlKind.Float : w.B(8) : w.Bytes(BitConverter.GetBytes(ToDouble(v)))
            Case SqlKind.Real : w.B(4) : w.Bytes(BitConverter.GetBytes(CSng(ToDouble(v))))
            Case SqlKind.DateTime
                Dim d = TSql.AsDate(v)
                If d Is Nothing Then Throw New TdsError(241, "Conversion failed when converting date and/or time from character string.")
                Dim days, ticks As Integer
                DateParts(d.Value, days, ticks)
                w.B(8) : w.I32(days) : w.I32(ticks)
            Case SqlKind.Money
                Dim m = CLng(Math.Round(CDec(ToDouble(v)) * 10000D))
                w.B(8) : w.I32(CInt(m >> 32)) : w.I32(CInt(m And &HFFFFFFFFL))
            Case SqlKind.DecimalNum
                ' The value passes through Double, so digits beyond about 15 significant places
                ' are lost, where SQL Server keeps decimals exact.
                Dim d = Decimal.Round(CDec(ToDouble(v)) * CDec(Math.Pow(10, Scale)), 0)
                Dim bits = Decimal.GetBits(Math.Abs(d))
                w.B(17) : w.B(If(d < 0, 0, 1)) : w.I32(bits(0)) : w.I32(bits(1)) : w.I32(bits(2)) : w.I32(0)
            Case Else
                Dim b = Encoding.Unicode.GetBytes(ToText(v))
                If isMax Then
                    w.I64(b.Length)
                    If b.Length > 0 Then w.I32(b.Length) : w.Bytes(b)
                    w.I32(0)
                Else
                    w.U16(b.Length) : w.Bytes(b)
                End If
        End Select
    End Sub

    Public Shared Function ToDouble(v As Object) As Double
        If TypeOf v Is String Then
            Dim s = CStr(v).Trim()
            ' 'true' and 'false' convert to 1 and 0 for every numeric kind here; SQL Server
            ' converts them only to bit and fails for int, float, decimal and the rest.
            If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1
            If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0
            Dim r As Double
            If Not Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, r) Then
                Throw New TdsError(245, "Conversion failed when converting the nvarchar value '" & s & "' to a number.")
            End If
            Return r
        End If
        Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
    End Function

    Public Shared Function ToText(v As Object) As String
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", CultureInfo.InvariantCulture)
        If TypeOf v Is Byte() Then Return BitConverter.ToString(CType(v, Byte())).Replace("-", "")
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    ' DATETIME keeps days since 1900-01-01 and the time in 1/300 seconds.
    Public Shared ReadOnly BaseDate As New Date(1900, 1, 1)

    Public Shared Sub DateParts(d As Date, ByRef days As Integer, ByRef ticks As Integer)
        days = CInt((d.Date - BaseDate).TotalDays)
        ticks = CInt(Math.Round(d.TimeOfDay.Ticks * 0.00003, MidpointRounding.AwayFromZero))
        If ticks >= 25920000 Then days += 1 : ticks = 0
    End Sub

    Public Shared Function FromParts(days As Integer, ticks As Long) As Date
        Return BaseDate.AddDays(days).AddTicks(CLng(Math.Round(ticks * 100000.0 / 3)))
    End Function
End Class

' An error as SQL Server reports it: number, class and message.
Public Class TdsError
    Inherits Exception
    Public ReadOnly Number As Integer, Severity As Integer

    Public Sub New(number As Integer, message As String, Optional severity As Integer = 16)
        MyBase.New(message)
        Me.Number = number : Me.Severity = severity
    End Sub
End Class

' A result column: its name, type and, for columns of a table, the base table, column and key flag.
Public Class ResultColumn
    Public Name As String
    Public Type As SqlType
    Public Nullable As Boolean = True
    Public Table As String
    Public BaseColumn As String
    Public IsKey As Boolean
End Class

Public Class TdsWriter
    Public ReadOnly Ms As New MemoryStream

    Public Sub B(v As Integer)
        Ms.WriteByte(CByte(v And 255))
    End Sub
    Public Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Public Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub I64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub Bytes(b As Byte())
        Ms.Write(b, 0, b.Length)
    End Sub
    Public Sub BVarChar(s As String)
        B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub UsVarChar(s As String)
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    ' A token whose body is preceded by its USHORT length.
    Public Sub Token(t As Integer, fill As Action(Of TdsWriter))
        Dim body As New TdsWriter
        fill(body)
        B(t) : U16(CInt(body.Ms.Length)) : Bytes(body.Ms.ToArray())
    End Sub

    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        Token(&HE3, Sub(x)
                        x.B(type) : x.BVarChar(newValue) : x.BVarChar(oldValue)
                    End Sub)
    End Sub

    Public Sub EnvChange(type As Integer, newValue As Byte(), oldValue As Byte())
        Token(&HE3, Sub(x)
                        x.B(type) : x.B(newValue.Length) : x.Bytes(newValue) : x.B(oldValue.Length) : x.Bytes(oldValue)
                    End Sub)
    End Sub

    Public Sub LoginAck()
        Token(&HAD, Sub(x)
                        ' Always reports the same TDS and server version, whatever the login asked
                        ' for, where SQL Server answers with its own.
                        x.B(1) : x.Bytes({&H74, 0, 0, 4}) : x.BVarChar("Microsoft SQL Server") : x.Bytes({12, 0, 7, &HD0})
                    End Sub)
    End Sub

    Public Const DoneMore = 1, DoneError = 2, DoneCount = &H10, DoneAttn = &H20

    ' token is DONE (&HFD), DONEPROC (&HFE) or DONEINPROC (&HFF).
    Public Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        B(token) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    Public Sub ErrorToken(number As Integer, severity As Integer, message As String)
        Token(&HAA, Sub(x)
                        x.I32(number) : x.B(1) : x.B(severity) : x.UsVarChar(message)
                        ' The server and procedure names are left empty and the line number is
                        ' fixed at 1; SQL Server sends its own name and the line that failed.
                        x.BVarChar("") : x.BVarChar("") : x.I32(1)
                    End Sub)
    End Sub

    Public Sub ColMetadata(cols As List(Of ResultColumn))
        B(&H81) : U16(cols.Count)
        For Each c In cols
            I32(0)
            U16(If(c.Nullable, 1, 0) Or If(c.Table Is Nothing, 0, 8))
            c.Type.WriteTypeInfo(Me, c.Nullable)
            BVarChar(c.Name)
        Next
    End Sub

    ' TABNAME and COLINFO: what SET NO_BROWSETABLE ON asks for, and SqlCommandBuilder reads.
    Public Sub BrowseInfo(cols As List(Of ResultColumn))
        Dim tables As New List(Of String)
        For Each c In cols
            If c.Table IsNot Nothing AndAlso Not tables.Contains(c.Table) Then tables.Add(c.Table)
        Next
        Token(&HA4, Sub(x)
                        For Each t In tables
                            x.B(1) : x.UsVarChar(t)
                        Next
                    End Sub)
        Token(&HA5, Sub(x)
                        For i = 0 To cols.Count - 1
                            Dim c = cols(i), renamed = c.Table IsNot Nothing AndAlso c.Name <> c.BaseColumn
                            x.B(i + 1) : x.B(tables.IndexOf(c.Table) + 1)
                            x.B(If(c.Table Is Nothing, 4, 0) Or If(c.IsKey, 8, 0) Or If(renamed, &H20, 0))
                            If renamed Then x.BVarChar(c.BaseColumn)
                        Next
                    End Sub)
    End Sub

    Public Sub Row(cols As List(Of ResultColumn), values As Object())
        B(&HD1)
        For i = 0 To cols.Count - 1
            cols(i).Type.WriteValue(Me, values(i), cols(i).Nullable)
        Next
    End Sub

    ' Sends the message in packets of packetSize bytes.
    Public Sub Send(s As Stream, type As Integer, packetSize As Integer)
        Dim data = Ms.ToArray(), pos = 0, id = 1
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos), last = pos + n >= data.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = CByte(type) : pkt(1) = CByte(If(last, 1, 0)) : pkt(2) = CByte((n + 8) >> 8) : pkt(3) = CByte((n + 8) And 255)
            ' The SPID and window bytes stay zero here; SQL Server puts the session's SPID into
            ' every packet header.
            pkt(6) = CByte(id And 255) : id += 1
            Buffer.BlockCopy(data, pos, pkt, 8, n)
            s.Write(pkt, 0, pkt.Length)
            pos += n
            If last Then Exit Do
        Loop
        s.Flush()
    End Sub
End Class

Public Class TdsReader
    Public ReadOnly D As Byte()
    Public Pos As Integer

    Public Sub New(data As Byte(), Optional start As Integer = 0)
        D = data : Pos = start
    End Sub

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Pos >= D.Length
        End Get
    End Property
    Public Function B() As Integer
        Pos += 1 : Return D(Pos - 1)
    End Function
    Public Function U16() As Integer
        Pos += 2 : Return BitConverter.ToUInt16(D, Pos - 2)
    End Function
    Public Function I32() As Integer
        Pos += 4 : Return BitConverter.ToInt32(D, Pos - 4)
    End Function
    Public Function I64() As Long
        Pos += 8 : Return BitConverter.ToInt64(D, Pos - 8)
    End Function
    Public Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Buffer.BlockCopy(D, Pos, r, 0, n) : Pos += n
        Return r
    End Function
    Public Function Chars(n As Integer) As String
        Pos += n * 2 : Return Encoding.Unicode.GetString(D, Pos - n * 2, n * 2)
    End Function

    ' Skips ALL_HEADERS (transaction descriptor ...) at the start of a request.
    Public Sub SkipHeaders()
        If D.Length - Pos >= 4 Then
            Dim total = BitConverter.ToInt32(D, Pos)
            If total >= 4 AndAlso total <= D.Length - Pos Then Pos += total
        End If
    End Sub

    ' Reads TYPE_INFO and the value of an RPC parameter: Nothing for NULL, else Long, Double,
    ' Boolean, Date, Decimal, String or Byte().
    Public Function TypedValue() As Object
        Dim t = B()
        Select Case t
            Case &H1F : Return Nothing
            Case &H30 : Return CLng(B())
            Case &H32 : Return B() <> 0
            Case &H34 : Return CLng(BitConverter.ToInt16(Bytes(2), 0))
            Case &H38 : Return CLng(I32())
            Case &H7F : Return I64()
            Case &H3B : Return CDbl(BitConverter.ToSingle(Bytes(4), 0))
            Case &H3E : Return BitConverter.ToDouble(Bytes(8), 0)
            Case &H3D, &H3A, &H3C, &H7A : Return Fixed(t, If(t = &H3D OrElse t = &H3C, 8, 4))
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                B()
                Dim n = B()
                If n = 0 Then Return Nothing
                Select Case t
                    Case &H26
                        If n = 1 Then Return CLng(B())
                        If n = 2 Then Return CLng(BitConverter.ToInt16(Bytes(2), 0))
                        Return If(n = 4, CLng(I32()), I64())
                    Case &H68 : Return B() <> 0
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(Bytes(4), 0)), BitConverter.ToDouble(Bytes(8), 0))
                    Case &H24 : Return New Guid(Bytes(16)).ToString()
                    Case &H6E : Return Fixed(If(n = 8, &H3C, &H7A), n)
                    Case Else : Return Fixed(If(n = 8, &H3D, &H3A), n)
                End Select
            Case &H6A, &H6C
                B() : B()
                Dim scale = B(), n = B()
                If n = 0 Then Return Nothing
                Dim sign = B(), m(3) As Integer
                For i = 0 To (n - 1) \ 4 - 1
                    m(i) = I32()
                Next
                Return New Decimal(m(0), m(1), m(2), sign = 0, CByte(scale))
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim maxLen = U16()
                If t <> &HA5 AndAlso t <> &HAD Then Pos += 5
                Dim v As Byte()
                If maxLen = &HFFFF Then
                    v = Plp()
                Else
                    Dim n = U16()
                    v = If(n = &HFFFF, Nothing, Bytes(n))
                End If
                Return Decode(t, v)
            Case &H63, &H23, &H22
                I32()
                If t <> &H22 Then Pos += 5
                Dim n = I32()
                Return Decode(t, If(n = -1, Nothing, Bytes(n)))
            ' Types not listed above, such as date, time, datetime2, datetimeoffset, xml and
            ' table-valued parameters, raise error 8016 here, where SQL Server accepts them.
            Case Else
                Throw New TdsError(8016, "The incoming RPC uses parameter type 0x" & t.ToString("X2") & ", which this stand-in does not support.")
        End Select
    End Function

    Private Function Fixed(t As Integer, n As Integer) As Object
        Select Case t
            Case &H3D : Return SqlType.FromParts(I32(), I32())
            Case &H3A : Return SqlType.FromParts(U16(), 0).AddMinutes(U16())
            Case &H3C
                Dim hi = CLng(I32()), lo = CLng(CUInt(I32()))
                Return CDec((hi << 32) Or lo) / 10000D
            Case Else : Return CDec(I32()) / 10000D
        End Select
    End Function

    Private Function Plp() As Byte()
        If I64() = -1 Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(D, Pos, n) : Pos += n
        Loop
        Return ms.ToArray()
    End Function

    Private Shared Function Decode(t As Integer, v As Byte()) As Object
        If v Is Nothing Then Return Nothing
        If t = &HE7 OrElse t = &HEF OrElse t = &H63 Then Return Encoding.Unicode.GetString(v)
        ' Varchar and char values are read as Latin-1 while their collation bytes are skipped; SQL
        ' Server decodes them with the collation's code page.
        If t = &HA7 OrElse t = &HAF OrElse t = &H23 Then Return Encoding.Latin1.GetString(v)
        Return v
    End Function

    ' Reads one whole message (all its packets); Nothing when the client has closed.
    Public Shared Function ReadMessage(s As Stream, ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim ms As New MemoryStream, hdr(7) As Byte, first = True
        Do
            If Not ReadFull(s, hdr) Then Return Nothing
            Dim body((hdr(2) * 256 + hdr(3)) - 9) As Byte
            If Not ReadFull(s, body) Then Return Nothing
            If first Then type = hdr(0) : status = hdr(1) : first = False
            ms.Write(body, 0, body.Length)
            If (hdr(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Shared Function ReadFull(s As Stream, buf As Byte()) As Boolean
        Dim got = 0
        While got < buf.Length
            Dim n = s.Read(buf, got, buf.Length - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function
End Class
