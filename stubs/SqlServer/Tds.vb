' Stands in for Microsoft SQL Server's TDS 7.4 wire format (the part System.Data.SqlClient uses):
' type descriptors, value encoding/decoding and the reply token writer.
Imports System.IO
Imports System.Text

''' <summary>A TDS TYPE_INFO: the wire type of a column, parameter or return value.</summary>
Public Class TdsType
    Public Id As Byte
    Public MaxLen As Integer        ' bytes; &HFFFF for (max) types sent as PLP
    Public Precision As Byte
    Public Scale As Byte
    Public OrigId As Byte
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}   ' SQL_Latin1_General_CP1_CI_AS

    Public Const INTN As Byte = &H26, BITN As Byte = &H68, FLTN As Byte = &H6D, MONEYN As Byte = &H6E,
        DATETIMN As Byte = &H6F, DECIMALN As Byte = &H6A, NUMERICN As Byte = &H6C, GUIDTYPE As Byte = &H24,
        DATEN As Byte = &H28, TIMEN As Byte = &H29, DATETIME2N As Byte = &H2A, DATETIMEOFFSETN As Byte = &H2B,
        BIGVARCHAR As Byte = &HA7, BIGCHAR As Byte = &HAF, NVARCHAR As Byte = &HE7, NCHAR As Byte = &HEF,
        BIGVARBINARY As Byte = &HA5, BIGBINARY As Byte = &HAD, TEXTTYPE As Byte = &H23, NTEXT As Byte = &H63,
        IMAGE As Byte = &H22, XMLTYPE As Byte = &HF1

    Public Sub New(id As Byte, Optional maxLen As Integer = 0, Optional precision As Byte = 0, Optional scale As Byte = 0)
        Me.Id = id : Me.MaxLen = maxLen : Me.Precision = precision : Me.Scale = scale
    End Sub

    Public ReadOnly Property IsPlp As Boolean
        Get
            Return MaxLen = &HFFFF AndAlso (Id = NVARCHAR OrElse Id = BIGVARCHAR OrElse Id = BIGVARBINARY) OrElse Id = XMLTYPE
        End Get
    End Property

    Public ReadOnly Property IsString As Boolean
        Get
            Return Id = NVARCHAR OrElse Id = NCHAR OrElse Id = BIGVARCHAR OrElse Id = BIGCHAR OrElse Id = TEXTTYPE OrElse Id = NTEXT OrElse Id = XMLTYPE
        End Get
    End Property

    ''' <summary>The T-SQL name of the type, used for parameter typing in the translator.</summary>
    Public Function SqlName() As String
        Select Case Id
            Case INTN, &H38, &H34, &H30, &H7F
                Return If(MaxLen = 8 OrElse Id = &H7F, "bigint", If(MaxLen = 1, "tinyint", If(MaxLen = 2, "smallint", "int")))
            Case BITN, &H32 : Return "bit"
            Case FLTN, &H3E, &H3B : Return "float"
            Case MONEYN, &H3C, &H7A : Return "money"
            Case DECIMALN, NUMERICN : Return "decimal(" & Precision & "," & Scale & ")"
            ' datetime2 and datetimeoffset are named datetime here, although in SQL Server
            ' datetime has only 1/300-second precision, no offset and a range starting in 1753.
            Case DATETIMN, &H3D, &H3A, DATETIME2N, DATETIMEOFFSETN : Return "datetime"
            Case DATEN : Return "date"
            Case TIMEN : Return "time"
            Case GUIDTYPE : Return "uniqueidentifier"
            Case BIGVARBINARY, BIGBINARY, IMAGE : Return "varbinary"
            Case Else : Return "nvarchar"
        End Select
    End Function

    Public Sub WriteInfo(w As BinaryWriter)
        w.Write(Id)
        Select Case Id
            Case INTN, BITN, FLTN, MONEYN, DATETIMN, GUIDTYPE
                w.Write(CByte(MaxLen))
            Case DECIMALN, NUMERICN
                w.Write(CByte(DecimalLen(Precision))) : w.Write(Precision) : w.Write(Scale)
            Case DATEN
            Case TIMEN, DATETIME2N, DATETIMEOFFSETN
                w.Write(Scale)
            Case NVARCHAR, NCHAR, BIGVARCHAR, BIGCHAR
                w.Write(CUShort(MaxLen)) : w.Write(Collation)
            Case BIGVARBINARY, BIGBINARY
                w.Write(CUShort(MaxLen))
            Case XMLTYPE
                w.Write(CByte(0))
            Case Else
                Throw New NotSupportedException("type " & Id)
        End Select
    End Sub

    Public Shared Function DecimalLen(precision As Integer) As Integer
        Return If(precision <= 9, 5, If(precision <= 19, 9, If(precision <= 28, 13, 17)))
    End Function

    ''' <summary>Writes one value of this type (a ROW column or a RETURNVALUE).</summary>
    Public Sub WriteValue(w As BinaryWriter, v As Object)
        If v Is Nothing OrElse TypeOf v Is DBNull Then WriteNull(w) : Return
        Select Case Id
            Case INTN
                Dim n = Convert.ToInt64(v)
                w.Write(CByte(MaxLen))
                Select Case MaxLen
                    Case 1 : w.Write(CByte(n And &HFF))
                    Case 2 : w.Write(CShort(n))
                    Case 4 : w.Write(CInt(n))
                    Case Else : w.Write(n)
                End Select
            Case BITN
                w.Write(CByte(1)) : w.Write(CByte(If(ToBool(v), 1, 0)))
            Case FLTN
                If MaxLen = 4 Then
                    w.Write(CByte(4)) : w.Write(Convert.ToSingle(v))
                Else
                    w.Write(CByte(8)) : w.Write(Convert.ToDouble(v))
                End If
            Case MONEYN
                Dim m = CLng(Decimal.Round(Convert.ToDecimal(v) * 10000D))
                If MaxLen = 4 Then
                    w.Write(CByte(4)) : w.Write(CInt(m))
                Else
                    w.Write(CByte(8)) : w.Write(CInt(m >> 32)) : w.Write(CUInt(m And &HFFFFFFFFL))
                End If
            Case DECIMALN, NUMERICN
                WriteDecimal(w, Convert.ToDecimal(v))
            Case DATETIMN
                Dim d = ToDate(v)
                Dim days = CInt((d.Date - New Date(1900, 1, 1)).TotalDays)
                Dim ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                ' Times in the last tick of the day are held at 23:59:59.997 here. SQL Server
                ' instead rounds a value such as 23:59:59.999 up to midnight of the next day.
                If ticks >= 25920000 Then ticks = 25919999
                w.Write(CByte(8)) : w.Write(days) : w.Write(CUInt(ticks))
            Case DATEN
                w.Write(CByte(3)) : Write3(w, CInt((ToDate(v).Date - Date.MinValue).TotalDays))
            ' A non-null datetimeoffset value matches no case in this Select and writes no bytes
            ' here. SQL Server sends its time, date and two-byte offset.
            Case TIMEN, DATETIME2N
                Dim d As Date, t As TimeSpan
                If TypeOf v Is TimeSpan Then t = CType(v, TimeSpan) Else d = ToDate(v) : t = d.TimeOfDay
                Dim units = t.Ticks \ CLng(Math.Pow(10, 7 - Scale))
                Dim tl = If(Scale <= 2, 3, If(Scale <= 4, 4, 5))
                w.Write(CByte(tl + If(Id = DATETIME2N, 3, 0)))
                For i = 0 To tl - 1 : w.Write(CByte((units >> (8 * i)) And &HFF)) : Next
                If Id = DATETIME2N Then Write3(w, CInt((d.Date - Date.MinValue).TotalDays))
            Case GUIDTYPE
                Dim g = If(TypeOf v Is Guid, CType(v, Guid), Guid.Parse(v.ToString()))
                w.Write(CByte(16)) : w.Write(g.ToByteArray())
            Case NVARCHAR, NCHAR, BIGVARCHAR, BIGCHAR, XMLTYPE
                Dim s = ToText(v)
                Dim b = If(Id = NVARCHAR OrElse Id = NCHAR OrElse Id = XMLTYPE, Encoding.Unicode.GetBytes(s), Encoding.Latin1.GetBytes(s))
                WriteBytes(w, b)
            Case BIGVARBINARY, BIGBINARY
                ' Values that are not Byte() become their UTF-8 text bytes here. SQL Server
                ' converts a number to binary as its big-endian bytes, e.g. int 1 to 0x00000001.
                Dim b = If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.UTF8.GetBytes(v.ToString()))
                WriteBytes(w, b)
        End Select
    End Sub

    Private Sub WriteBytes(w As BinaryWriter, b As Byte())
        If IsPlp Then
            w.Write(CULng(b.Length))
            If b.Length > 0 Then w.Write(CUInt(b.Length)) : w.Write(b)
            w.Write(CUInt(0))
        Else
            w.Write(CUShort(b.Length)) : w.Write(b)
        End If
    End Sub

    Private Sub WriteNull(w As BinaryWriter)
        Select Case Id
            Case NVARCHAR, NCHAR, BIGVARCHAR, BIGCHAR, BIGVARBINARY, BIGBINARY, XMLTYPE
                If IsPlp Then w.Write(ULong.MaxValue) Else w.Write(UShort.MaxValue)
            Case Else
                w.Write(CByte(0))
        End Select
    End Sub

    Private Sub WriteDecimal(w As BinaryWriter, d As Decimal)
        d = Decimal.Round(d, Math.Min(CInt(Scale), 28), MidpointRounding.AwayFromZero)
        Dim n = System.Numerics.BigInteger.Parse(Math.Abs(d).ToString("F" & Scale, Globalization.CultureInfo.InvariantCulture).Replace(".", ""))
        Dim len = DecimalLen(Precision)
        w.Write(CByte(len)) : w.Write(CByte(If(d < 0, 0, 1)))
        Dim bytes = n.ToByteArray()
        For i = 0 To len - 2 : w.Write(If(i < bytes.Length, bytes(i), CByte(0))) : Next
    End Sub

    Private Shared Sub Write3(w As BinaryWriter, n As Integer)
        w.Write(CByte(n And &HFF)) : w.Write(CByte((n >> 8) And &HFF)) : w.Write(CByte((n >> 16) And &HFF))
    End Sub

    Public Shared Function ToDate(v As Object) As Date
        If TypeOf v Is Date Then
            Dim d = CDate(v)
            ' Dates before 1753 become 1900-01-01 here for every caller, including date and
            ' datetime2. SQL Server accepts those back to year 1, and for datetime it raises an
            ' out-of-range error rather than substituting a value.
            Return If(d.Year < 1753, New Date(1900, 1, 1), d)
        End If
        If TypeOf v Is DateOnly Then Return CType(v, DateOnly).ToDateTime(TimeOnly.MinValue)
        Dim r As Date
        If Date.TryParse(v.ToString(), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, r) Then Return r
        ' Text that does not parse also becomes 1900-01-01 here, where SQL Server raises a
        ' conversion error.
        Return New Date(1900, 1, 1)
    End Function

    Public Shared Function ToBool(v As Object) As Boolean
        If TypeOf v Is Boolean Then Return CBool(v)
        ' Any text other than "1" or "true" gives False here, e.g. "abc". SQL Server fails the
        ' conversion of such text to bit.
        If TypeOf v Is String Then Return v.ToString().Trim() = "1" OrElse v.ToString().Trim().ToLower() = "true"
        If TypeOf v Is Byte() Then Return CType(v, Byte()).Any(Function(x) x <> 0)
        Return Convert.ToDouble(v) <> 0
    End Function

    Public Shared Function ToText(v As Object) As String
        If TypeOf v Is String Then Return CStr(v)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        ' A Date becomes yyyy-MM-dd HH:mm:ss.fff text here. SQL Server's default conversion of
        ' datetime to character data uses the month-name form of style 0.
        If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff")
        If TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(Nothing, Globalization.CultureInfo.InvariantCulture)
        Return v.ToString()
    End Function

    ''' <summary>Reads a TYPE_INFO from an RPC parameter.</summary>
    Public Shared Function ReadInfo(r As BinaryReader) As TdsType
        Dim id = r.ReadByte()
        Dim t As New TdsType(id) With {.OrigId = id}
        Select Case id
            Case &H1F : t.MaxLen = 0
            Case &H30 : t.Id = INTN : t.MaxLen = 1
            Case &H34 : t.Id = INTN : t.MaxLen = 2
            Case &H38 : t.Id = INTN : t.MaxLen = 4
            Case &H7F : t.Id = INTN : t.MaxLen = 8
            Case &H32 : t.Id = BITN : t.MaxLen = 1
            Case &H3B : t.Id = FLTN : t.MaxLen = 4
            Case &H3E : t.Id = FLTN : t.MaxLen = 8
            Case &H3C : t.Id = MONEYN : t.MaxLen = 8
            Case &H7A : t.Id = MONEYN : t.MaxLen = 4
            Case &H3D : t.Id = DATETIMN : t.MaxLen = 8
            Case &H3A : t.Id = DATETIMN : t.MaxLen = 4
            Case INTN, BITN, FLTN, MONEYN, DATETIMN, GUIDTYPE
                t.MaxLen = r.ReadByte()
            Case DECIMALN, NUMERICN
                t.MaxLen = r.ReadByte() : t.Precision = r.ReadByte() : t.Scale = r.ReadByte()
            Case DATEN
            Case TIMEN, DATETIME2N, DATETIMEOFFSETN
                t.Scale = r.ReadByte()
            Case NVARCHAR, NCHAR, BIGVARCHAR, BIGCHAR
                t.MaxLen = r.ReadUInt16() : r.ReadBytes(5)
            Case BIGVARBINARY, BIGBINARY
                t.MaxLen = r.ReadUInt16()
            Case TEXTTYPE, NTEXT
                t.MaxLen = r.ReadInt32() : r.ReadBytes(5)
            Case IMAGE
                t.MaxLen = r.ReadInt32()
            Case XMLTYPE
                If r.ReadByte() <> 0 Then
                    r.ReadBytes(r.ReadByte() * 2) : r.ReadBytes(r.ReadByte() * 2) : r.ReadBytes(r.ReadUInt16() * 2)
                End If
            Case Else
                Throw New NotSupportedException("parameter type 0x" & id.ToString("X2"))
        End Select
        Return t
    End Function

    ''' <summary>Reads a parameter value of the type read by ReadInfo (the original id decides fixed types).</summary>
    Public Function ReadValue(r As BinaryReader) As Object
        Select Case OrigId
            Case &H1F : Return DBNull.Value
            Case &H30 : Return CInt(r.ReadByte())
            Case &H34 : Return CInt(r.ReadInt16())
            Case &H38 : Return r.ReadInt32()
            Case &H7F : Return r.ReadInt64()
            Case &H32 : Return r.ReadByte() <> 0
            Case &H3B : Return CDbl(r.ReadSingle())
            Case &H3E : Return r.ReadDouble()
            Case &H3C : Return ReadMoney(r, 8)
            Case &H7A : Return ReadMoney(r, 4)
            Case &H3D : Return ReadDateTime(r, 8)
            Case &H3A : Return ReadDateTime(r, 4)
        End Select
        Select Case Id
            Case INTN, BITN, FLTN, MONEYN, DATETIMN, GUIDTYPE, DECIMALN, NUMERICN, DATEN, TIMEN, DATETIME2N, DATETIMEOFFSETN
                Dim len = r.ReadByte()
                If len = 0 Then Return DBNull.Value
                Select Case Id
                    Case INTN
                        Select Case len
                            Case 1 : Return CInt(r.ReadByte())
                            Case 2 : Return CInt(r.ReadInt16())
                            Case 4 : Return r.ReadInt32()
                            Case Else : Return r.ReadInt64()
                        End Select
                    Case BITN : Return r.ReadByte() <> 0
                    Case FLTN : Return If(len = 4, CDbl(r.ReadSingle()), r.ReadDouble())
                    Case MONEYN : Return ReadMoney(r, len)
                    Case DATETIMN : Return ReadDateTime(r, len)
                    Case GUIDTYPE : Return New Guid(r.ReadBytes(16))
                    Case DECIMALN, NUMERICN
                        Dim sign = r.ReadByte()
                        Dim mag = r.ReadBytes(len - 1)
                        Dim n As New System.Numerics.BigInteger(mag.Concat({CByte(0)}).ToArray())
                        Dim d = CDec(n) / CDec(Math.Pow(10, Scale))
                        Return If(sign = 0, -d, d)
                    Case DATEN : Return Date.MinValue.AddDays(Read3(r))
                    Case TIMEN, DATETIME2N, DATETIMEOFFSETN
                        Dim tl = If(Scale <= 2, 3, If(Scale <= 4, 4, 5))
                        Dim units As Long = 0
                        For i = 0 To tl - 1 : units = units Or (CLng(r.ReadByte()) << (8 * i)) : Next
                        Dim ts = New TimeSpan(units * CLng(Math.Pow(10, 7 - Scale)))
                        If Id = TIMEN Then Return ts
                        Dim d = Date.MinValue.AddDays(Read3(r)).Add(ts)
                        ' The offset is added and a plain Date is returned, so the offset that SQL
                        ' Server keeps with a datetimeoffset value is lost here.
                        If Id = DATETIMEOFFSETN Then d = d.AddMinutes(r.ReadInt16())
                        Return d
                End Select
            Case NVARCHAR, NCHAR, BIGVARCHAR, BIGCHAR, BIGVARBINARY, BIGBINARY, XMLTYPE
                Dim b As Byte()
                If IsPlp Then
                    b = ReadPlp(r)
                Else
                    Dim len = r.ReadUInt16()
                    If len = &HFFFF Then Return DBNull.Value
                    b = r.ReadBytes(len)
                End If
                If b Is Nothing Then Return DBNull.Value
                Return Decode(b)
            Case TEXTTYPE, NTEXT, IMAGE
                Dim len = r.ReadInt32()
                If len = -1 Then Return DBNull.Value
                Return Decode(r.ReadBytes(len))
        End Select
        Return DBNull.Value
    End Function

    Private Function Decode(b As Byte()) As Object
        Select Case Id
            Case NVARCHAR, NCHAR, NTEXT, XMLTYPE : Return Encoding.Unicode.GetString(b)
            Case BIGVARCHAR, BIGCHAR, TEXTTYPE : Return Encoding.Latin1.GetString(b)
            Case Else : Return b
        End Select
    End Function

    Private Shared Function ReadPlp(r As BinaryReader) As Byte()
        Dim total = r.ReadUInt64()
        If total = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim n = r.ReadUInt32()
            If n = 0 Then Exit Do
            ms.Write(r.ReadBytes(CInt(n)), 0, CInt(n))
        Loop
        Return ms.ToArray()
    End Function

    Private Shared Function ReadMoney(r As BinaryReader, len As Integer) As Decimal
        If len = 4 Then Return r.ReadInt32() / 10000D
        Dim hi = CLng(r.ReadInt32()), lo = CLng(r.ReadUInt32())
        Return ((hi << 32) Or lo) / 10000D
    End Function

    Private Shared Function ReadDateTime(r As BinaryReader, len As Integer) As Date
        If len = 4 Then
            Dim days = r.ReadUInt16(), mins = r.ReadUInt16()
            Return New Date(1900, 1, 1).AddDays(days).AddMinutes(mins)
        End If
        Dim d = r.ReadInt32(), t = r.ReadUInt32()
        Return New Date(1900, 1, 1).AddDays(d).AddMilliseconds(Math.Round(t / 0.3))
    End Function

    Private Shared Function Read3(r As BinaryReader) As Integer
        Return r.ReadByte() Or (CInt(r.ReadByte()) << 8) Or (CInt(r.ReadByte()) << 16)
    End Function
End Class

''' <summary>One result column: name and wire type.</summary>
Public Class TdsColumn
    Public Name As String
    Public Type As TdsType
    Public Sub New(name As String, type As TdsType)
        Me.Name = name : Me.Type = type
    End Sub
End Class

''' <summary>Builds the reply tokens of one request and sends them in packets of the negotiated size.</summary>
Public Class TdsWriter
    Private ReadOnly output As Stream
    Private ReadOnly buf As New MemoryStream()
    Private ReadOnly w As BinaryWriter
    Public PacketSize As Integer = 4096
    ''' <summary>
    ''' Every reply carries session id 51 unless a caller sets another, whereas SQL Server gives
    ''' each connection its own id.
    ''' </summary>
    Public Spid As Integer = 51
    Private pendingDone As Byte() = Nothing   ' the last DONE-type token, held until we know whether more follows
    Public Cancelled As Boolean

    Public Const DONE_MORE As UShort = &H1, DONE_ERROR As UShort = &H2, DONE_INXACT As UShort = &H4, DONE_COUNT As UShort = &H10, DONE_ATTN As UShort = &H20

    Public Sub New(output As Stream)
        Me.output = output
        w = New BinaryWriter(buf, Encoding.Unicode)
    End Sub

    Private Sub FlushPendingDone()
        If pendingDone Is Nothing Then Return
        pendingDone(1) = CByte(pendingDone(1) Or DONE_MORE)
        w.Write(pendingDone)
        pendingDone = Nothing
        SendFullPackets()
    End Sub

    Private Sub BVarChar(s As String)
        s = If(s, "")
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub USVarChar(s As String)
        s = If(s, "")
        w.Write(CUShort(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>Writes a token with a USHORT length prefix built by body.</summary>
    Private Sub LengthToken(token As Byte, body As Action(Of BinaryWriter))
        FlushPendingDone()
        Dim ms As New MemoryStream()
        Dim bw As New BinaryWriter(ms, Encoding.Unicode)
        body(bw)
        w.Write(token) : w.Write(CUShort(ms.Length)) : w.Write(ms.ToArray())
    End Sub

    Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        LengthToken(&HE3, Sub(bw)
                              bw.Write(type)
                              bw.Write(CByte(newValue.Length)) : bw.Write(Encoding.Unicode.GetBytes(newValue))
                              bw.Write(CByte(oldValue.Length)) : bw.Write(Encoding.Unicode.GetBytes(oldValue))
                          End Sub)
    End Sub

    Public Sub EnvChangeBytes(type As Byte, newValue As Byte(), oldValue As Byte())
        LengthToken(&HE3, Sub(bw)
                              bw.Write(type)
                              bw.Write(CByte(newValue.Length)) : bw.Write(newValue)
                              bw.Write(CByte(oldValue.Length)) : bw.Write(oldValue)
                          End Sub)
    End Sub

    ''' <summary>
    ''' The program name and version bytes are the same for every login here, not those of a running
    ''' server.
    ''' </summary>
    Public Sub LoginAck()
        LengthToken(&HAD, Sub(bw)
                              bw.Write(CByte(1)) : bw.Write(New Byte() {&H74, 0, 0, 4})
                              Dim name = "Microsoft SQL Server"
                              bw.Write(CByte(name.Length)) : bw.Write(Encoding.Unicode.GetBytes(name))
                              bw.Write(New Byte() {15, 0, 7, &HD0})
                          End Sub)
    End Sub

    ''' <summary>ERROR (class >= 11) or INFO (class 0..10) token.</summary>
    Public Sub Message(isError As Boolean, number As Integer, cls As Byte, text As String, Optional proc As String = "", Optional line As Integer = 1)
        LengthToken(If(isError, CByte(&HAA), CByte(&HAB)), Sub(bw)
                                                                bw.Write(number) : bw.Write(CByte(1)) : bw.Write(cls)
                                                                Dim t = If(text, "")
                                                                If t.Length > 4000 Then t = t.Substring(0, 4000)
                                                                bw.Write(CUShort(t.Length)) : bw.Write(Encoding.Unicode.GetBytes(t))
                                                                ' Every ERROR and INFO token here carries this fixed
                                                                ' server name, where SQL Server sends its own
                                                                ' instance name.
                                                                Dim srv = "IBIZ"
                                                                bw.Write(CByte(srv.Length)) : bw.Write(Encoding.Unicode.GetBytes(srv))
                                                                Dim p = If(proc, "")
                                                                bw.Write(CByte(p.Length)) : bw.Write(Encoding.Unicode.GetBytes(p))
                                                                bw.Write(line)
                                                            End Sub)
    End Sub

    Public Sub ColMetadata(cols As IList(Of TdsColumn))
        FlushPendingDone()
        w.Write(CByte(&H81)) : w.Write(CUShort(cols.Count))
        For Each c In cols
            w.Write(0UI)
            ' The same flags go out for every column here whether or not it accepts NULL, while
            ' SQL Server sends each column's own.
            w.Write(CUShort(&H9))   ' nullable, updateable unknown
            c.Type.WriteInfo(w)
            BVarChar(c.Name)
        Next
    End Sub

    Public Sub Row(cols As IList(Of TdsColumn), values As Object())
        w.Write(CByte(&HD1))
        For i = 0 To cols.Count - 1
            cols(i).Type.WriteValue(w, values(i))
        Next
        SendFullPackets()
    End Sub

    Public Sub ReturnStatus(value As Integer)
        FlushPendingDone()
        w.Write(CByte(&H79)) : w.Write(value)
    End Sub

    Public Sub ReturnValue(ordinal As Integer, name As String, type As TdsType, value As Object)
        FlushPendingDone()
        w.Write(CByte(&HAC)) : w.Write(CUShort(ordinal))
        BVarChar(name)
        w.Write(CByte(1)) : w.Write(0UI) : w.Write(CUShort(1))
        type.WriteInfo(w)
        type.WriteValue(w, value)
    End Sub

    ''' <summary>DONE (0xFD), DONEPROC (0xFE) or DONEINPROC (0xFF); the MORE bit is added when another token follows.</summary>
    Public Sub Done(token As Byte, status As UShort, curCmd As UShort, count As Long)
        FlushPendingDone()
        Dim ms As New MemoryStream()
        Dim bw As New BinaryWriter(ms)
        bw.Write(token) : bw.Write(status) : bw.Write(curCmd) : bw.Write(count)
        pendingDone = ms.ToArray()
    End Sub

    Public ReadOnly Property HasPendingDone As Boolean
        Get
            Return pendingDone IsNot Nothing
        End Get
    End Property

    ''' <summary>Marks the held DONE as an error DONE.</summary>
    Public Sub MarkError()
        If pendingDone IsNot Nothing Then pendingDone(1) = CByte(pendingDone(1) Or DONE_ERROR)
    End Sub

    ''' <summary>Ends the reply: writes the held DONE (or a plain one) as the last token and sends the rest.</summary>
    Public Sub EndMessage(Optional finalToken As Byte = &HFD, Optional extraStatus As UShort = 0)
        If pendingDone Is Nothing Then
            Done(finalToken, extraStatus, 0, 0)
        Else
            pendingDone(1) = CByte(pendingDone(1) Or extraStatus)
        End If
        w.Write(pendingDone) : pendingDone = Nothing
        SendPackets(True)
    End Sub

    ''' <summary>Discards what has not been sent (after ATTENTION).</summary>
    Public Sub Discard()
        buf.SetLength(0) : pendingDone = Nothing
    End Sub

    Private packetId As Byte = 1

    Private Sub SendFullPackets()
        If buf.Length >= PacketSize * 4 Then SendPackets(False)
    End Sub

    Private Sub SendPackets(final As Boolean)
        Dim data = buf.ToArray()
        Dim chunk = PacketSize - 8
        Dim pos = 0
        Do
            Dim n = Math.Min(chunk, data.Length - pos)
            Dim last = pos + n >= data.Length
            If last AndAlso Not final Then Exit Do
            Dim hdr(7) As Byte
            hdr(0) = 4 : hdr(1) = If(last, CByte(1), CByte(0))
            hdr(2) = CByte((n + 8) >> 8) : hdr(3) = CByte((n + 8) And &HFF)
            hdr(4) = CByte(Spid >> 8) : hdr(5) = CByte(Spid And &HFF)
            hdr(6) = packetId : hdr(7) = 0
            packetId = CByte((packetId + 1) And &HFF)
            output.Write(hdr, 0, 8) : output.Write(data, pos, n)
            pos += n
            If last Then Exit Do
        Loop
        buf.SetLength(0)
        If pos < data.Length Then buf.Write(data, pos, data.Length - pos)
        If final Then output.Flush() : packetId = 1
    End Sub

    ''' <summary>Sends a raw reply message of the given packet type (PRELOGIN).</summary>
    Public Sub SendRaw(payload As Byte())
        buf.SetLength(0) : buf.Write(payload, 0, payload.Length)
        SendPackets(True)
    End Sub
End Class
