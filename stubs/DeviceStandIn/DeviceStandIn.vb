' DeviceStandIn: a STAND-IN for the HAT600R controller (the automatic-transfer-switch controller that the program
' configures and monitors over Modbus). It is not the device's firmware and holds none of it: it answers from its own
' memory, loaded from a plain text image file, and computes every reply from the request and that memory.
'
'   mono DeviceStandIn.exe [Modbus TCP port, 502] [RTU port, 5020] [image file, HAT600R.image beside it]
'
' It listens on 127.0.0.1 only. The first port speaks Modbus TCP (MBAP framing as NorleNix.ModbusTCP builds it); the
' second takes Modbus RTU frames (CRC low byte first) over TCP: socat makes it a serial port, and the USB stand-in
' (stubs/USB_HID_600R.vb) carries its reports to it. Each port takes any number of clients, one after another or at once.
' Memory: 65536 holding registers and flash 0x08000000-0x0803FFFF (functions 9/10/11; byte addresses
' below 0x08000000 reach the registers, byte B being half of register 10000 + B \ 2, high byte first).
' Over RTU a request is answered, its slave address echoed, only for address 0 or the module address held at 3401
' (a USB report comes as address 0); Modbus TCP answers every unit id. From version 16 at 9905 ("V1.6") functions
' 9 and 10 get the 11-byte "02 55 AA" reply; below it function 9 is echoed and function 10 gets its 7-byte header back.
' Image lines: "address value [value ...] [*count]": the values fill consecutive registers (decimal or 0x hex),
' "*count" repeats them; "#" starts a comment. Registers not named are 0; flash starts erased (FF).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module DeviceStandIn
    ReadOnly 寄存器(65535) As UShort
    Const FlashBase As Long = &H8000000
    ReadOnly Flash(&H3FFFF) As Byte
    ReadOnly 锁 As New Object

    Sub Main(args As String())
        Dim tcpPort = If(args.Length > 0, Integer.Parse(args(0)), 502)
        Dim rtuPort = If(args.Length > 1, Integer.Parse(args(1)), 5020)
        Dim image = If(args.Length > 2, args(2), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HAT600R.image"))
        For i = 0 To Flash.Length - 1
            Flash(i) = &HFF
        Next
        LoadImage(image)
        Dim tcp As New TcpListener(IPAddress.Loopback, tcpPort)
        Dim rtu As New TcpListener(IPAddress.Loopback, rtuPort)
        tcp.Start()
        rtu.Start()
        StartThread(Sub() Accept(tcp, AddressOf ServeTcp))
        StartThread(Sub() Accept(rtu, AddressOf ServeRtu))
        Console.WriteLine("Device stand-in (model " & 寄存器(9916) & ", version " & 寄存器(9905) & ") on 127.0.0.1: Modbus TCP " & tcpPort & ", RTU " & rtuPort & ", image " & image)
        ' Started by a test fixture, it ends with the process that started it.
        Dim parent = Environment.GetEnvironmentVariable("DEVICE_STANDIN_PARENT")
        Do
            Thread.Sleep(1000)
            If parent <> "" Then
                Try
                    If Process.GetProcessById(CInt(parent)).HasExited Then Exit Do
                Catch
                    Exit Do
                End Try
            End If
        Loop
    End Sub

    Sub LoadImage(file As String)
        For Each line In IO.File.ReadAllLines(file)
            Dim t = line.Split("#"c)(0).Split({" "c, ControlChars.Tab, ","c}, StringSplitOptions.RemoveEmptyEntries)
            If t.Length < 2 Then Continue For
            Dim last = t.Length - 1, times = 1
            If t(last).StartsWith("*") Then
                times = CInt(t(last).Substring(1))
                last -= 1
            End If
            Dim r = Num(t(0))
            For k = 1 To times
                For j = 1 To last
                    寄存器(r And &HFFFF) = CUShort(Num(t(j)) And &HFFFF)
                    r += 1
                Next
            Next
        Next
    End Sub

    Function Num(s As String) As Integer
        If s.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt32(s.Substring(2), 16)
        Return Integer.Parse(s)
    End Function

    Sub StartThread(work As ThreadStart)
        Dim th As New Thread(work)
        th.IsBackground = True
        th.Start()
    End Sub

    Sub Accept(listener As TcpListener, serve As Action(Of Socket))
        Do
            Dim s = listener.AcceptSocket()
            s.NoDelay = True
            StartThread(Sub()
                            Try
                                serve(s)
                            Catch ex As Exception
                            End Try
                            s.Close()
                        End Sub)
        Loop
    End Sub

    ''' <summary>Modbus TCP: 6-byte MBAP header, then unit id and PDU; the reply keeps the transaction id.</summary>
    Sub ServeTcp(s As Socket)
        Do
            Dim head = ReadExact(s, 6)
            If head Is Nothing Then Return
            Dim body = ReadExact(s, head(4) * 256 + head(5))
            If body Is Nothing OrElse body.Length < 2 Then Return
            Dim ans = Answer(body, True)
            Dim reply(5 + ans.Length) As Byte
            reply(0) = head(0)
            reply(1) = head(1)
            reply(4) = CByte(ans.Length >> 8)
            reply(5) = CByte(ans.Length And 255)
            ans.CopyTo(reply, 6)
            s.Send(reply)
        Loop
    End Sub

    Function ReadExact(s As Socket, n As Integer) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim k = s.Receive(b, got, n - got, SocketFlags.None)
            If k = 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    ''' <summary>RTU frames: the length follows from the function code; a bad CRC or a gap inside a frame drops what is buffered.</summary>
    Sub ServeRtu(s As Socket)
        Dim buf As New List(Of Byte), tmp(4095) As Byte
        Do
            If buf.Count > 0 AndAlso Not s.Poll(300000, SelectMode.SelectRead) Then buf.Clear()
            Dim n = s.Receive(tmp)
            If n = 0 Then Return
            buf.AddRange(tmp.Take(n))
            Do While buf.Count >= 2
                Dim len As Integer
                Select Case buf(1)
                    Case 3, 5, 6 : len = 8
                    Case 9 : len = 10
                    Case 11 : len = 9
                    Case 10 : len = If(buf.Count >= 7, 9 + buf(6), 7)
                    Case Else
                        buf.Clear()
                        Exit Do
                End Select
                If buf.Count < len Then Exit Do
                Dim frame = buf.GetRange(0, len).ToArray()
                If Crc(frame, len - 2) <> frame(len - 2) + frame(len - 1) * 256 Then
                    buf.Clear()
                    Exit Do
                End If
                buf.RemoveRange(0, len)
                If frame(0) <> 0 AndAlso frame(0) <> 寄存器(3401) Then Continue Do
                Dim ans = Answer(frame.Take(len - 2).ToArray(), False)
                Dim reply(ans.Length + 1) As Byte
                ans.CopyTo(reply, 0)
                Dim c = Crc(ans, ans.Length)
                reply(ans.Length) = CByte(c And 255)
                reply(ans.Length + 1) = CByte(c >> 8)
                s.Send(reply)
            Loop
        Loop
    End Sub

    ''' <summary>Modbus CRC-16 (seed FFFF, polynomial A001) of the first n bytes.</summary>
    Function Crc(b As Byte(), n As Integer) As Integer
        Dim c = &HFFFF
        For i = 0 To n - 1
            c = c Xor b(i)
            For k = 1 To 8
                If (c And 1) <> 0 Then c = (c >> 1) Xor &HA001 Else c >>= 1
            Next
        Next
        Return c
    End Function

    ''' <summary>
    ''' Takes the slave address and PDU of a request (no CRC, no MBAP header) and gives those of the reply.
    ''' </summary>
    Function Answer(q As Byte(), tcp As Boolean) As Byte()
        Dim a = q(0), fn = q(1)
        Dim r As New List(Of Byte) From {a, fn}
        SyncLock 锁
            Select Case fn
                Case 3
                    Dim start = Word(q, 2), n = Word(q, 4)
                    r.Add(CByte((2 * n) And 255))
                    For i = 0 To n - 1
                        Dim v = 寄存器((start + i) And &HFFFF)
                        r.Add(CByte(v >> 8))
                        r.Add(CByte(v And 255))
                    Next
                Case 5, 6
                    If fn = 5 Then
                        线圈动作(Word(q, 2), Word(q, 4) <> 0)
                    Else
                        寄存器(Word(q, 2)) = CUShort(Word(q, 4))
                    End If
                    Return q.Take(6).ToArray()
                Case 9, 10, 11
                    Dim addr = (CLng(q(2)) << 24) Or (CLng(q(3)) << 16) Or (CLng(q(4)) << 8) Or q(5)
                    If fn = 9 AndAlso Word(q, 6) = 1 AndAlso addr >= FlashBase AndAlso addr - FlashBase < Flash.Length Then
                        Dim page = (addr - FlashBase) And Not 2047L
                        For i = page To page + 2047
                            Flash(i) = &HFF
                        Next
                    End If
                    If fn = 10 Then
                        For i = 0 To q(6) - 1
                            写字节(addr + i, q(7 + i))
                        Next
                    End If
                    If fn = 11 Then
                        r.AddRange(q.Skip(2).Take(5))
                        For i = 0 To q(6) - 1
                            r.Add(读字节(addr + i))
                        Next
                    ElseIf Not tcp AndAlso 寄存器(9905) >= 16 Then
                        r.AddRange(q.Skip(2).Take(4))
                        r.AddRange(New Byte() {2, &H55, &HAA})
                    Else
                        Return q.Take(If(fn = 9, 8, 7)).ToArray()
                    End If
                Case Else
                    Return New Byte() {a, CByte(fn Or &H80), 1}
            End Select
        End SyncLock
        Return r.ToArray()
    End Function

    Function Word(q As Byte(), i As Integer) As Integer
        Return q(i) * 256 + q(i + 1)
    End Function

    Function 读字节(b As Long) As Byte
        If b >= FlashBase AndAlso b - FlashBase < Flash.Length Then Return Flash(b - FlashBase)
        If b < FlashBase AndAlso 10000 + b \ 2 <= 65535 Then
            Dim v = 寄存器(10000 + b \ 2)
            Return CByte(If(b Mod 2 = 0, v >> 8, v And 255))
        End If
        Return &HFF
    End Function

    Sub 写字节(b As Long, v As Byte)
        If b >= FlashBase AndAlso b - FlashBase < Flash.Length Then
            Flash(b - FlashBase) = v
        ElseIf b < FlashBase AndAlso 10000 + b \ 2 <= 65535 Then
            Dim r = CInt(10000 + b \ 2)
            寄存器(r) = CUShort(If(b Mod 2 = 0, (寄存器(r) And &HFF) Or (CInt(v) << 8), (寄存器(r) And &HFF00) Or v))
        End If
    End Sub

    ''' <summary>Remote-control coils (15000 + code - 1) move the status bits the watch page shows.</summary>
    Sub 线圈动作(c As Integer, 开 As Boolean)
        Select Case c
            Case 15000 : If 开 Then 置位(507, &H11, &H24) ' S1 close: close output and breaker S1
            Case 15001 : If 开 Then 置位(507, 0, &H35) ' open both
            Case 15002 : If 开 Then 置位(507, &H24, &H11) ' S2 close
            Case 15004 : 置位(500, If(开, &H100, 0), If(开, 0, &H100)) ' auto / manual
            Case 15005 : If 开 Then 置位(500, &H400, &H800) ' S1 main
            Case 15006 : If 开 Then 置位(500, &H800, &H400) ' S2 main
            Case 15007 ' alarm reset
                If 开 Then
                    寄存器(503) = 0
                    寄存器(504) = 0
                    置位(500, 0, 7)
                End If
            Case 15008 : If 开 Then 置位(500, &H8000, 0) ' generator start
            Case 15009 : If 开 Then 置位(500, 0, &H8000) ' generator stop
            Case 15012 To 15017 ' programmable outputs 1..6
                Dim bit = 1 << (c - 15012)
                置位(506, If(开, bit, 0), If(开, 0, bit))
        End Select
    End Sub

    Sub 置位(r As Integer, setBits As Integer, clearBits As Integer)
        寄存器(r) = CUShort((寄存器(r) And Not clearBits) Or setBits)
    End Sub
End Module
