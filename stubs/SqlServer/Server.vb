' Stands in for Microsoft SQL Server's network side: listens on 127.0.0.1:1433, takes TDS 7.4 packets from
' System.Data.SqlClient (PRELOGIN, LOGIN7, SQLBatch, RPC, transaction manager, ATTENTION) and hands the
' requests to a Session that runs them on MariaDB.
Imports System.Collections.Concurrent
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class TdsServer
    Public Shared Sub Listen(port As Integer)
        ' Binds only the loopback address, so no other machine can connect, unlike SQL Server,
        ' which can accept connections on any configured interface.
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Log.Write("listening on 127.0.0.1:" & port)
        Dim spid = 51
        Do
            Dim client = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim conn As New TdsConnection(client, Interlocked.Increment(spid))
            Dim t As New Thread(AddressOf conn.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub
End Class

Public Class TdsConnection
    Private ReadOnly client As TcpClient
    Private ReadOnly spid As Integer
    Private stream As NetworkStream
    Private writer As TdsWriter
    Private session As Session
    Private ReadOnly queue As New BlockingCollection(Of Msg)

    Private Class Msg
        Public Type As Byte
        Public Status As Byte
        Public Data As Byte()
    End Class

    Public Sub New(client As TcpClient, spid As Integer)
        Me.client = client : Me.spid = spid
    End Sub

    Public Sub Run()
        stream = client.GetStream()
        writer = New TdsWriter(stream) With {.Spid = spid}
        Dim worker As New Thread(AddressOf Work) With {.IsBackground = True}
        worker.Start()
        Try
            Do
                Dim m = ReadMessage()
                If m Is Nothing Then Exit Do
                If m.Type = 6 AndAlso session IsNot Nothing Then session.Cancel()
                queue.Add(m)
            Loop
        Catch ex As Exception
        End Try
        queue.CompleteAdding()
        worker.Join()
        If session IsNot Nothing Then session.Close()
        client.Close()
    End Sub

    Private Function ReadMessage() As Msg
        Dim ms As New MemoryStream()
        Dim hdr(7) As Byte
        Dim m As Msg = Nothing
        Do
            If Not ReadExact(hdr, 8) Then Return Nothing
            Dim len = (CInt(hdr(2)) << 8) Or hdr(3)
            Dim body(len - 9) As Byte
            If len > 8 AndAlso Not ReadExact(body, len - 8) Then Return Nothing
            If m Is Nothing Then m = New Msg With {.Type = hdr(0), .Status = hdr(1)}
            ms.Write(body, 0, len - 8)
            If (hdr(1) And 1) <> 0 Then Exit Do
        Loop
        m.Data = ms.ToArray()
        Return m
    End Function

    Private Function ReadExact(buf As Byte(), n As Integer) As Boolean
        Dim got = 0
        While got < n
            Dim r = stream.Read(buf, got, n - got)
            If r <= 0 Then Return False
            got += r
        End While
        Return True
    End Function

    Private Sub Work()
        For Each m In queue.GetConsumingEnumerable()
            Try
                Select Case m.Type
                    Case &H12 : PreLogin()
                    Case &H10 : Login(m.Data)
                    Case 6
                        writer.Discard()
                        writer.Done(&HFD, TdsWriter.DONE_ATTN, 0, 0)
                        writer.EndMessage()
                        session.CancelDone()
                    Case 1, 3, &HE
                        If session.CancelPending Then Continue For   ' the attention that follows answers it
                        If (m.Status And 8) <> 0 Then session.Reset()
                        Dim r As New BinaryReader(New MemoryStream(m.Data), Encoding.Unicode)
                        Dim headers = r.ReadInt32()
                        r.BaseStream.Position = headers
                        session.Writer = writer
                        Select Case m.Type
                            Case 1 : session.Batch(Encoding.Unicode.GetString(m.Data, headers, m.Data.Length - headers))
                            Case 3 : Rpc(r)
                            Case &HE : Tm(r)
                        End Select
                        writer.EndMessage()
                    Case Else
                        Log.Write("unknown packet type " & m.Type)
                End Select
            Catch ex As Exception
                Log.Write("connection " & spid & ": " & ex.ToString())
                Try
                    writer.Discard()
                    writer.Message(True, 50000, 16, "Stand-in failure: " & ex.Message)
                    writer.Done(&HFD, TdsWriter.DONE_ERROR, 0, 0)
                    writer.EndMessage()
                Catch
                    client.Close()
                End Try
            End Try
        Next
    End Sub

    Private Sub PreLogin()
        ' VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID (empty), MARS (off), terminator.
        Dim p As New MemoryStream()
        Dim opts = {(0, 6), (1, 1), (2, 1), (3, 0), (4, 1)}
        Dim off = opts.Length * 5 + 1
        For Each o In opts
            p.WriteByte(CByte(o.Item1)) : p.WriteByte(CByte(off >> 8)) : p.WriteByte(CByte(off And &HFF))
            p.WriteByte(0) : p.WriteByte(CByte(o.Item2))
            off += o.Item2
        Next
        p.WriteByte(&HFF)
        p.Write({15, 0, 7, &HD0, 0, 0}, 0, 6)
        p.WriteByte(2) : p.WriteByte(0) : p.WriteByte(0)
        writer.SendRaw(p.ToArray())
    End Sub

    Private Shared Function LoginString(d As Byte(), at As Integer) As String
        Dim off = BitConverter.ToUInt16(d, at), len = BitConverter.ToUInt16(d, at + 2)
        Return Encoding.Unicode.GetString(d, off, len * 2)
    End Function

    Private Sub Login(d As Byte())
        Dim packetSize = BitConverter.ToInt32(d, 8)
        ' The LOGIN7 password is never read and the user name is only logged, so every login
        ' succeeds unless the database cannot be opened, unlike SQL Server, which checks the
        ' credentials.
        Dim user = LoginString(d, 40)
        Dim app = LoginString(d, 48)
        Dim db = LoginString(d, 68)
        If db = "" Then db = "master"
        Log.Write("login spid " & spid & " user " & user & " db " & db & " app " & app)
        Try
            session = New Session(db)
        Catch ex As Exception
            writer.Message(True, 4060, 11, "Cannot open database """ & db & """ requested by the login. The login failed.", "", 1)
            writer.Message(True, 18456, 14, "Login failed for user '" & user & "'.", "", 1)
            writer.Done(&HFD, TdsWriter.DONE_ERROR, 0, 0)
            writer.EndMessage()
            Log.Write("login failed: " & ex.Message)
            Return
        End Try
        session.Spid = spid
        writer.EnvChange(1, session.Db, "master")
        writer.Message(False, 5701, 0, "Changed database context to '" & session.Db & "'.")
        writer.EnvChangeBytes(7, TdsType.Collation, {})
        writer.EnvChange(2, "us_english", "")
        writer.LoginAck()
        If packetSize >= 512 AndAlso packetSize <= 32767 Then
            writer.EnvChange(4, packetSize.ToString(), "4096")
        Else
            packetSize = 4096
        End If
        writer.Done(&HFD, 0, 0, 0)
        writer.EndMessage()
        writer.PacketSize = packetSize
    End Sub

    Private Shared Function BVarChar(r As BinaryReader) As String
        Dim n = r.ReadByte()
        Return Encoding.Unicode.GetString(r.ReadBytes(n * 2))
    End Function

    Private Sub Rpc(r As BinaryReader)
        Do While r.BaseStream.Position < r.BaseStream.Length
            Dim nameLen = r.ReadUInt16()
            Dim name As String, procId = 0
            If nameLen = &HFFFF Then
                procId = r.ReadUInt16() : name = ""
            Else
                name = Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2))
            End If
            r.ReadUInt16()   ' option flags
            Dim ps As New List(Of RpcParam)
            Do While r.BaseStream.Position < r.BaseStream.Length
                Dim b = r.ReadByte()
                If b = &H80 OrElse b = &HFF OrElse b = &HFE Then Exit Do
                r.BaseStream.Position -= 1
                Dim p As New RpcParam With {.Name = BVarChar(r)}
                p.IsOutput = (r.ReadByte() And 1) <> 0
                p.Type = TdsType.ReadInfo(r)
                p.Value = p.Type.ReadValue(r)
                p.Ordinal = ps.Count
                ps.Add(p)
            Loop
            session.Rpc(name, procId, ps)
        Loop
    End Sub

    Private Sub Tm(r As BinaryReader)
        Dim type = r.ReadUInt16()
        Dim name = ""
        Select Case type
            Case 5
                ' The isolation-level byte of the begin request is read and dropped, so the
                ' transaction runs at the connection's current level, unlike SQL Server, which
                ' applies the requested level.
                r.ReadByte()
                If r.BaseStream.Position < r.BaseStream.Length Then name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte()))
                session.BeginTran(name)
            Case 7, 8
                If r.BaseStream.Position < r.BaseStream.Length Then name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte()))
                If type = 7 Then session.CommitTran() Else session.RollbackTran(name)
            Case 9
                name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte()))
                session.SaveTran(name)
            Case Else
                ' Any other transaction-manager request, such as the distributed-transaction ones,
                ' gets only a DONE token and is not carried out, unlike SQL Server.
                writer.Done(&HFD, 0, 0, 0)
        End Select
    End Sub
End Class

''' <summary>One RPC parameter as it came over the wire.</summary>
Public Class RpcParam
    Public Name As String
    Public IsOutput As Boolean
    Public Type As TdsType
    Public Value As Object
    Public Ordinal As Integer
End Class
