' Stand-in for Microsoft SQL Server, which can't run here. It speaks just the TDS that Mono's SqlClient
' sends for SSData (TordeVio) and hands the SQL to SQLite (Mono.Data.Sqlite), one file per database.
' This file: TDS packets, reading request payloads, writing reply tokens and column values.

''' <summary>One TDS message (one or more packets up to the one with the end-of-message bit).</summary>
Public Class TdsMessage
    Public Type As Byte
    Public Status As Byte
    Public Data As Byte()
End Class

''' <summary>A column of a result set, as described in COLMETADATA / TABNAME / COLINFO.</summary>
Public Class TdsColumn
    Public Name As String
    ' One of: int, bigint, nvarchar, datetime, float, bit, decimal, money
    Public Kind As String
    Public MaxLen As Integer = 8000       ' nvarchar, in bytes
    Public Precision As Integer = 18      ' decimal
    Public Scale As Integer = 0           ' decimal
    Public Nullable As Boolean = True
    Public BaseTable As String            ' Nothing for an expression
    Public BaseColumn As String
    Public IsKey As Boolean
End Class

Public Module TdsPackets

    ''' <summary>
    ''' Replies are always cut at this size, whatever packet size the client asked for at login,
    ''' while SQL Server answers with the size it grants.
    ''' </summary>
    Public Const PacketSize As Integer = 4096

    Public Function ReadMessage(ByVal s As Stream) As TdsMessage
        Dim msg As New TdsMessage
        Dim body As New MemoryStream
        Dim first As Boolean = True
        Do
            Dim hdr As Byte() = ReadExact(s, 8)
            If hdr Is Nothing Then Return Nothing
            Dim length As Integer = (CInt(hdr(2)) << 8) Or hdr(3)
            Dim part As Byte() = ReadExact(s, length - 8)
            If part Is Nothing Then Return Nothing
            body.Write(part, 0, part.Length)
            If first Then
                msg.Type = hdr(0)
                msg.Status = hdr(1)
                first = False
            End If
            If (hdr(1) And 1) <> 0 Then Exit Do
        Loop
        msg.Data = body.ToArray()
        Return msg
    End Function

    Private Function ReadExact(ByVal s As Stream, ByVal count As Integer) As Byte()
        Dim buf(count - 1) As Byte
        Dim got As Integer = 0
        While got < count
            Dim n As Integer = s.Read(buf, got, count - got)
            If n <= 0 Then Return Nothing
            got += n
        End While
        Return buf
    End Function

    ''' <summary>Sends a reply (packet type 0x04), cut into packets of PacketSize.</summary>
    Public Sub SendMessage(ByVal s As Stream, ByVal payload As Byte(), Optional ByVal type As Byte = 4)
        Dim pos As Integer = 0
        Dim packetId As Integer = 1
        Do
            Dim n As Integer = Math.Min(PacketSize - 8, payload.Length - pos)
            Dim last As Boolean = (pos + n >= payload.Length)
            Dim pkt(n + 7) As Byte
            pkt(0) = type
            pkt(1) = If(last, CByte(1), CByte(0))
            pkt(2) = CByte((n + 8) >> 8)
            pkt(3) = CByte((n + 8) And &HFF)
            ' Every packet carries the same session id, whereas SQL Server puts each connection's
            ' own id here.
            pkt(4) = 0 : pkt(5) = 51          ' spid
            pkt(6) = CByte(packetId And &HFF)
            pkt(7) = 0
            Array.Copy(payload, pos, pkt, 8, n)
            s.Write(pkt, 0, pkt.Length)
            pos += n
            packetId += 1
            If last Then Exit Do
        Loop
        s.Flush()
    End Sub

End Module

''' <summary>Reads little-endian values from a request payload.</summary>
Public Class TdsReader
    Public Data As Byte()
    Public Pos As Integer

    Public Sub New(ByVal data As Byte())
        Me.Data = data
    End Sub

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Pos >= Data.Length
        End Get
    End Property

    Public Function U8() As Integer
        Pos += 1
        Return Data(Pos - 1)
    End Function

    Public Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(Data, Pos - 2)
    End Function

    Public Function I32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(Data, Pos - 4)
    End Function

    Public Function U32() As Long
        Pos += 4
        Return BitConverter.ToUInt32(Data, Pos - 4)
    End Function

    Public Function I64() As Long
        Pos += 8
        Return BitConverter.ToInt64(Data, Pos - 8)
    End Function

    Public Function Bytes(ByVal n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Array.Copy(Data, Pos, b, 0, n)
        Pos += n
        Return b
    End Function

    Public Function Ucs2(ByVal chars As Integer) As String
        Dim s As String = Encoding.Unicode.GetString(Data, Pos, chars * 2)
        Pos += chars * 2
        Return s
    End Function

    Public Function BVarchar() As String
        Return Ucs2(U8())
    End Function

    Public Function UsVarchar() As String
        Return Ucs2(U16())
    End Function

    ''' <summary>Skips ALL_HEADERS (its first 4 bytes are its total length).</summary>
    Public Sub SkipAllHeaders()
        Dim total As Integer = BitConverter.ToInt32(Data, Pos)
        Pos += total
    End Sub

    ''' <summary>Reads one RPC parameter value (TYPE_INFO then value); the name and status are already read.</summary>
    Public Function ParamValue(ByRef sqlType As String) As Object
        Dim t As Integer = U8()
        Select Case t
            Case &H26 ' INTN
                U8()
                Dim n As Integer = U8()
                sqlType = If(n = 8, "bigint", "int")
                Select Case n
                    Case 0 : Return DBNull.Value
                    Case 1 : Return CLng(U8())
                    Case 2 : Return CLng(BitConverter.ToInt16(Bytes(2), 0))
                    Case 4 : Return CLng(I32())
                    Case Else : Return I64()
                End Select
            Case &H68 ' BITN
                U8()
                sqlType = "bit"
                If U8() = 0 Then Return DBNull.Value
                Return CLng(If(U8() <> 0, 1, 0))
            Case &H6D ' FLTN
                U8()
                sqlType = "float"
                Dim n As Integer = U8()
                If n = 0 Then Return DBNull.Value
                If n = 4 Then Return CDbl(BitConverter.ToSingle(Bytes(4), 0))
                Return BitConverter.ToDouble(Bytes(8), 0)
            Case &H6F ' DATETIMN
                U8()
                sqlType = "datetime"
                Dim n As Integer = U8()
                If n = 0 Then Return DBNull.Value
                If n = 4 Then
                    Dim d As Integer = U16()
                    Dim m As Integer = U16()
                    Return New DateTime(1900, 1, 1).AddDays(d).AddMinutes(m)
                End If
                Dim days As Integer = I32()
                Dim ticks As Long = U32()
                Return New DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks * 10.0 / 3.0))
            Case &H6E ' MONEYN
                U8()
                sqlType = "money"
                Dim n As Integer = U8()
                If n = 0 Then Return DBNull.Value
                If n = 4 Then Return CDec(I32()) / 10000D
                Dim hi As Long = I32()
                Dim lo As Long = U32()
                Return CDec((hi << 32) Or lo) / 10000D
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                U8()
                U8()
                Dim scale As Integer = U8()
                sqlType = "decimal"
                Dim n As Integer = U8()
                If n = 0 Then Return DBNull.Value
                Dim sign As Integer = U8()
                Dim mag As Byte() = Bytes(n - 1)
                Dim m(15) As Byte
                Array.Copy(mag, m, Math.Min(16, mag.Length))
                Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), sign = 0, CByte(scale))
            Case &HE7, &HA7, &HEF, &HAF ' NVARCHAR, VARCHAR, NCHAR, CHAR
                Dim unicode As Boolean = (t = &HE7 Or t = &HEF)
                sqlType = If(unicode, "nvarchar", "varchar")
                Dim maxLen As Integer = U16()
                Bytes(5) ' collation
                Dim raw As Byte()
                If maxLen = &HFFFF Then
                    raw = Plp()
                Else
                    Dim n As Integer = U16()
                    If n = &HFFFF Then raw = Nothing Else raw = Bytes(n)
                End If
                If raw Is Nothing Then Return DBNull.Value
                If unicode Then Return Encoding.Unicode.GetString(raw)
                ' Non-Unicode strings are decoded with the platform's default code page, ignoring
                ' the collation bytes skipped above, whereas SQL Server uses the code page of the
                ' parameter's collation.
                Return Encoding.Default.GetString(raw)
            ' Parameter types other than those above, such as binary, uniqueidentifier, date, time
            ' and datetime2, are refused here, although SQL Server accepts them.
            Case Else
                Throw New NotSupportedException("The SQL Server stand-in does not take parameters of TDS type 0x" & t.ToString("X2") & ".")
        End Select
    End Function

    ''' <summary>Reads a partially length-prefixed value (strings over 4000 characters).</summary>
    Private Function Plp() As Byte()
        Dim total As Long = I64()
        If total = -1 Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n As Integer = I32()
            If n = 0 Then Exit Do
            ms.Write(Data, Pos, n)
            Pos += n
        Loop
        Return ms.ToArray()
    End Function
End Class

''' <summary>Builds a reply: tokens and column values, little-endian.</summary>
Public Class TdsWriter
    Private ReadOnly ms As New MemoryStream

    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Function ToArray() As Byte()
        Return ms.ToArray()
    End Function

    Public Sub U8(ByVal v As Integer)
        ms.WriteByte(CByte(v And &HFF))
    End Sub

    Public Sub U16(ByVal v As Integer)
        U8(v) : U8(v >> 8)
    End Sub

    Public Sub I32(ByVal v As Integer)
        Raw(BitConverter.GetBytes(v))
    End Sub

    Public Sub I64(ByVal v As Long)
        Raw(BitConverter.GetBytes(v))
    End Sub

    Public Sub Raw(ByVal b As Byte())
        ms.Write(b, 0, b.Length)
    End Sub

    Public Sub Ucs2(ByVal s As String)
        Raw(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub BVarchar(ByVal s As String)
        U8(s.Length) : Ucs2(s)
    End Sub

    Public Sub UsVarchar(ByVal s As String)
        U16(s.Length) : Ucs2(s)
    End Sub

    ''' <summary>Writes a token whose body is given whole (token byte, u16 length, body).</summary>
    Public Sub Token(ByVal tokenType As Integer, ByVal body As TdsWriter)
        Dim b As Byte() = body.ToArray()
        U8(tokenType) : U16(b.Length) : Raw(b)
    End Sub

    Public Sub Done(ByVal status As Integer, ByVal count As Long, Optional ByVal curCmd As Integer = 0)
        U8(&HFD) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    Public Sub EnvChange(ByVal envType As Integer, ByVal newValue As String, ByVal oldValue As String)
        Dim b As New TdsWriter
        b.U8(envType) : b.BVarchar(newValue) : b.BVarchar(oldValue)
        Token(&HE3, b)
    End Sub

    Public Sub EnvChangeBytes(ByVal envType As Integer, ByVal newValue As Byte(), ByVal oldValue As Byte())
        Dim b As New TdsWriter
        b.U8(envType)
        b.U8(newValue.Length) : b.Raw(newValue)
        b.U8(oldValue.Length) : b.Raw(oldValue)
        Token(&HE3, b)
    End Sub

    Public Sub ErrorToken(ByVal number As Integer, ByVal cls As Integer, ByVal message As String)
        Dim b As New TdsWriter
        b.I32(number) : b.U8(1) : b.U8(cls)
        b.UsVarchar(message)
        ' The server name is always this text and the line number always 1, where SQL Server
        ' reports its instance name and the line of the batch that failed.
        b.BVarchar("SqlServerStandIn")
        b.BVarchar("")
        b.I32(1)
        Token(&HAA, b)
    End Sub

    Public Sub LoginAck()
        Dim b As New TdsWriter
        b.U8(1)
        b.Raw(New Byte() {&H74, &H0, &H0, &H4})
        b.BVarchar("Microsoft SQL Server")
        b.Raw(New Byte() {&HB, &H0, &HB, &HB8})
        Token(&HAD, b)
    End Sub

    Public Sub ColMetadata(ByVal cols As List(Of TdsColumn))
        U8(&H81) : U16(cols.Count)
        For Each c As TdsColumn In cols
            I32(0) ' user type
            Dim flags As Integer = 0
            If c.Nullable Then flags = flags Or &H1
            If c.BaseTable IsNot Nothing Then flags = flags Or &H8
            U16(flags)
            Select Case c.Kind
                Case "int" : U8(&H26) : U8(4)
                Case "bigint" : U8(&H26) : U8(8)
                Case "bit" : U8(&H68) : U8(1)
                Case "float" : U8(&H6D) : U8(8)
                Case "datetime" : U8(&H6F) : U8(8)
                Case "money" : U8(&H6E) : U8(8)
                ' Decimal columns are always declared 17 bytes long, the length SQL Server uses
                ' only for precisions 29 to 38; it sends 5, 9 or 13 for smaller precisions.
                Case "decimal" : U8(&H6A) : U8(17) : U8(c.Precision) : U8(c.Scale)
                ' Every text column, including varchar and char ones, is described as nvarchar
                ' with one fixed collation, where SQL Server reports each column's own type and
                ' collation.
                Case Else : U8(&HE7) : U16(c.MaxLen) : Raw(Collation)
            End Select
            BVarchar(c.Name)
        Next
    End Sub

    ''' <summary>TABNAME and COLINFO, for the key information that SqlCommandBuilder asks for.</summary>
    Public Sub KeyInfo(ByVal cols As List(Of TdsColumn))
        Dim tables As New List(Of String)
        For Each c As TdsColumn In cols
            If c.BaseTable IsNot Nothing AndAlso Not tables.Contains(c.BaseTable) Then tables.Add(c.BaseTable)
        Next
        Dim tn As New TdsWriter
        For Each t As String In tables
            tn.U8(1) : tn.UsVarchar(t)
        Next
        Token(&HA4, tn)
        Dim ci As New TdsWriter
        For i As Integer = 0 To cols.Count - 1
            Dim c As TdsColumn = cols(i)
            ci.U8(i + 1)
            If c.BaseTable Is Nothing Then
                ci.U8(0) : ci.U8(&H4)
            Else
                ci.U8(tables.IndexOf(c.BaseTable) + 1)
                Dim status As Integer = If(c.IsKey, &H8, 0)
                Dim renamed As Boolean = Not String.Equals(c.BaseColumn, c.Name, StringComparison.Ordinal)
                If renamed Then status = status Or &H20
                ci.U8(status)
                If renamed Then ci.BVarchar(c.BaseColumn)
            End If
        Next
        Token(&HA5, ci)
    End Sub

    ''' <summary>One ROW token. Values are already of the column's .NET type or DBNull.</summary>
    Public Sub Row(ByVal cols As List(Of TdsColumn), ByVal values As Object())
        U8(&HD1)
        For i As Integer = 0 To cols.Count - 1
            Value(cols(i), values(i))
        Next
    End Sub

    Private Sub Value(ByVal c As TdsColumn, ByVal v As Object)
        Dim isNull As Boolean = (v Is Nothing OrElse TypeOf v Is DBNull)
        ' Mono's client reads the fixed-size types of a non-nullable column without a length byte.
        Dim lenByte As Boolean = c.Nullable
        Select Case c.Kind
            Case "int"
                If isNull Then U8(0) : Return
                If lenByte Then U8(4)
                I32(CInt(v))
            Case "bigint"
                If isNull Then U8(0) : Return
                If lenByte Then U8(8)
                I64(CLng(v))
            Case "bit"
                If isNull Then U8(0) : Return
                If lenByte Then U8(1)
                U8(If(CBool(v), 1, 0))
            Case "float"
                If isNull Then U8(0) : Return
                If lenByte Then U8(8)
                Raw(BitConverter.GetBytes(CDbl(v)))
            Case "datetime"
                If isNull Then U8(0) : Return
                If lenByte Then U8(8)
                Dim d As DateTime = CDate(v)
                Dim days As Integer = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
                Dim ticks As Long = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                I32(days) : I32(CInt(ticks))
            Case "money"
                If isNull Then U8(0) : Return
                If lenByte Then U8(8)
                Dim m As Long = CLng(Decimal.Round(CDec(v) * 10000D))
                Dim mb As Byte() = BitConverter.GetBytes(m)
                ms.Write(mb, 4, 4) : ms.Write(mb, 0, 4) ' high half first
            Case "decimal"
                If isNull Then U8(0) : Return
                Dim d As Decimal = Decimal.Round(CDec(v), c.Scale)
                For k As Integer = 1 To c.Scale
                    d *= 10D
                Next
                Dim bits As Integer() = Decimal.GetBits(Decimal.Truncate(d))
                U8(17)
                U8(If(d < 0, 0, 1))
                I32(bits(0)) : I32(bits(1)) : I32(bits(2)) : I32(0)
            Case Else
                If isNull Then U16(&HFFFF) : Return
                Dim b As Byte() = Encoding.Unicode.GetBytes(CStr(v))
                U16(b.Length) : Raw(b)
        End Select
    End Sub
End Class
