' Modbus TCP client for one device at a fixed IP and port. Connect opens the socket in the
' background and reports the result through OnRetrunInfo, as do the failure paths of the read and
' write methods. There are two ways to exchange data. WriteSyncData sends a request and
' ReadSyncData blocks until the reply arrives. WriteAsyncData sends the request and starts a
' receive, and OnReceive later fills ReadData and sets ReadSuccess for the caller to poll. Both
' ways share write_data, the socket and the reply-layout fields, so only one request can be
' outstanding at a time.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class ModbusTCP
    Private tcpAsyCl As Socket 'device as a client
    Private tcpSyncBuffer As Byte()
    Private _connected As Boolean = False
    Private _ip As String
    Private _port As UShort = 502
    Private write_data As Byte()
    Private tcpSyncClBuffer As Byte() = New Byte(256) {}
    ''' <summary>
    ''' These reply-layout defaults are overwritten from the function code of each request.
    ''' ReadByteLen is the full reply length, StartByte is the offset of the data in the reply, and
    ''' DataByteLen is how many data bytes are copied out.
    ''' </summary>
    Private ReadByteLen As UShort = 2, StartByte As UShort = 9, DataByteLen As UShort = 2
    Private RecLen As Integer
    ''' <summary>
    ''' This value is Shared, so setting Timeout on any instance changes it for every instance. It
    ''' is applied to the socket only when Connect runs.
    ''' </summary>
    Private Shared _timeout As UShort = 1000
    ''' <summary>
    ''' These values are passed as the last event argument, so Ok_Connect is 0 and Err_ReadFail is
    ''' 5.
    ''' </summary>
    Public Enum InfoNum
        Ok_Connect
        Err_IP
        Err_ConTimeout
        Err_ConErr
        Err_SendFail
        Err_ReadFail
    End Enum

    Public AsynConnecting As Boolean = False
    Public ReadData As Byte()
    Public ReadSuccess As Boolean = False
    Public RecTimes As Byte = 0
    Public Event OnRetrunInfo As RetrunInfo
    Public Delegate Sub RetrunInfo(ByVal id As UShort, funNum As Byte, ErrorNum As Byte)

    Private Shared connectDone As New System.Threading.ManualResetEvent(False)

    Public ReadOnly Property Connected() As Boolean
        Get
            ' This mirrors the socket's own Connected flag, which reflects the last operation on
            ' it. It is False after DisConnect has cleared the socket.
            If tcpAsyCl IsNot Nothing Then
                Return tcpAsyCl.Connected
            End If

            Return False
        End Get
    End Property

    Public Property Timeout() As UInt16
        Get
            Return _timeout
        End Get
        Set(value As UInt16)
            _timeout = value
        End Set
    End Property

    Public Sub New(ip As String, port As UShort)
        _ip = ip
        _port = port
    End Sub

    ''' <summary>
    ''' This only starts the attempt and returns True once it has started. The outcome is raised
    ''' later through OnRetrunInfo from ConnectCallback. An unparsable IP raises Err_IP at once.
    ''' </summary>
    Public Function Connect() As Boolean
        Try
            Dim ip As System.Net.IPAddress = Nothing

            If Not System.Net.IPAddress.TryParse(_ip, ip) Then
                CallReturnInfo(&HFF, &HFF, InfoNum.Err_IP)
                Return False
            End If

            ' Any earlier socket is closed and replaced, so a second Connect call starts over
            ' rather than reusing the link.
            If tcpAsyCl IsNot Nothing Then tcpAsyCl.Close()
            tcpAsyCl = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            tcpAsyCl.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.SendTimeout, _timeout)
            tcpAsyCl.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReceiveTimeout, _timeout)
            Dim ipep As New IPEndPoint(ip, _port)
            AsynConnecting = True
            tcpAsyCl.BeginConnect(ipep, New AsyncCallback(AddressOf ConnectCallback), tcpAsyCl)
            Return True
        Catch ex As System.Exception
            _connected = False

            Return False
        End Try
    End Function

    Private Sub ConnectCallback(ar As IAsyncResult)
        ' This runs on a thread-pool thread, so handlers of OnRetrunInfo are raised off the
        ' caller's thread.
        AsynConnecting = False
        Dim asyncSocket As Socket = DirectCast(ar.AsyncState, Socket)

        If asyncSocket.Connected Then
            CallReturnInfo(&HFF, &HFF, InfoNum.Ok_Connect)
            asyncSocket.EndConnect(ar)
        Else
            'not connected
            CallReturnInfo(&H1, &HFF, InfoNum.Err_ConErr)
            ' For a failed attempt EndConnect throws the connect error. It is swallowed here
            ' because the failure has already been reported as Err_ConErr.
            Try
                If asyncSocket IsNot Nothing Then
                    asyncSocket.EndConnect(ar)
                End If
            Catch ex As System.Exception

            End Try

        End If

    End Sub

    Protected Overridable Sub CallReturnInfo(id As UShort, funNum As Byte, InfoNum As Byte)
        RaiseEvent OnRetrunInfo(id, funNum, InfoNum)
    End Sub

    ''' <summary>
    ''' Builds the request frame. Bytes 0 to 5 hold the transaction id, a zero protocol id and the
    ''' byte count that follows. With no dataBuf, bytes 6 to 11 hold unit 0, the function, the
    ''' address and the quantity, all big-endian. For example, id 3, start 100 and length 10 give 00
    ''' 03 00 00 00 06 00 03 00 64 00 0A.
    ''' </summary>
    Private Function CreateReadHeader(id As UInt16, startAddress As UInt64, length As UInt16, FunNum As Byte, Optional dataBuf As Byte() = Nothing) As Byte()
        Dim data As Byte()
        If dataBuf IsNot Nothing Then
            ' When dataBuf is given, its bytes from the unit id onward are copied after the header
            ' except its last two. The length byte counts exactly the copied bytes.
            data = New Byte(dataBuf.Length + 3) {}
            data(0) = CByte(id >> 8)
            data(1) = CByte(id And &HFF)
            data(2) = &H0
            data(3) = &H0
            data(4) = &H0
            data(5) = CByte(dataBuf.Length - 2)

            For i As Integer = 0 To dataBuf.Length - 3
                data(6 + i) = dataBuf(i)
            Next
        Else
            data = New Byte(11) {}
            data(0) = CByte(id >> 8)
            data(1) = CByte(id And &HFF)
            data(2) = &H0
            data(3) = &H0
            data(4) = &H0
            data(5) = &H6
            data(6) = &H0
            data(7) = FunNum

            ' startAddress and length must fit in 16 bits, because a larger value makes CByte
            ' overflow and throw.
            data(8) = CByte(startAddress >> 8)
            data(9) = CByte(startAddress And &HFF)

            data(10) = CByte(length >> 8)
            data(11) = CByte(length And &HFF)
        End If

        Return data
    End Function

    Public Function WriteSyncData(startAddress As UInt16, length As UInt16, FunNum As Byte) As Boolean
        If Not (tcpAsyCl Is Nothing) AndAlso (tcpAsyCl.Connected) Then
            ' The function code is also used as the transaction id, and write_data is kept so
            ' ReadSyncData can size the reply.
            write_data = CreateReadHeader(FunNum, startAddress, length, FunNum, Nothing)

            Try
                tcpAsyCl.Send(write_data, write_data.Length, 0)

                Return True
            Catch ex As Exception
                Call CallReturnInfo(FunNum, FunNum, InfoNum.Err_SendFail)
                Return False
            End Try
        Else
            _connected = False
            Call CallReturnInfo(InfoNum.Err_ConTimeout, FunNum, InfoNum.Err_ConErr)
            Return False
        End If
    End Function

    ''' <summary>
    ''' response of write
    ''' </summary>
    ''' <param name="inData"></param>
    ''' <returns></returns>
    Public Function ReadSyncData(ByRef inData As Byte()) As Boolean
        ' write_data comes from the last WriteSyncData, so calling this first throws.
        Select Case write_data(7)
            Case 3
                ' The reply length is derived from the low byte of the requested quantity. For
                ' example, reading 10 registers gives 10*2+9 = 29 bytes, with 20 data bytes
                ' starting at offset 9.
                ReadByteLen = CUShort(write_data(11) * 2 + 9)
                StartByte = 9

                DataByteLen = CUShort(write_data(11) * 2)
            Case 6
                ' For function codes 5 and 6 the device echoes the 12-byte request, so the two
                ' bytes at offset 10 are the written value.
                ReadByteLen = 12
                StartByte = 10
                DataByteLen = 2
            Case 5
                ReadByteLen = 12
                StartByte = 10
                DataByteLen = 2
            Case Else
                ReadByteLen = CUShort(write_data(11) * 2 + 9)
                StartByte = 9

                DataByteLen = CUShort(write_data(11) * 2)
        End Select

        If Not (tcpAsyCl Is Nothing) AndAlso (tcpAsyCl.Connected) Then
            Try
                tcpSyncClBuffer = New Byte(ReadByteLen - 1) {}
                ' The receive timeout is the Timeout value as it was at Connect. A reply may come in
                ' more than one segment, so this receives until the whole length has come.
                Dim n As Integer = 0
                While n < tcpSyncClBuffer.Length
                    Dim r As Integer = tcpAsyCl.Receive(tcpSyncClBuffer, n, tcpSyncClBuffer.Length - n, 0)
                    If r = 0 Then Throw New SocketException(SocketError.ConnectionReset)
                    n += r
                End While
                ' inData is replaced only on success. On failure the caller's array is left
                ' unchanged.
                inData = New Byte(DataByteLen - 1) {}
                Array.Copy(tcpSyncClBuffer, StartByte, inData, 0, inData.Length)

                Return True
            Catch ex As Exception
                Call CallReturnInfo(write_data(7), write_data(7), InfoNum.Err_ReadFail)
                Return False

            End Try
        Else
            _connected = False
            Call CallReturnInfo(&H21, write_data(7), InfoNum.Err_ConErr)
            Return False
        End If
    End Function

    Public Sub WriteAsyncData(startAddress As UInt64, length As UInt16, FunNum As Byte, Optional dataBuf As Byte() = Nothing)
        ' ReadSuccess stays False until OnReceive has a complete reply. If the socket is not
        ' connected, nothing is sent and no event is raised.
        ReadSuccess = False

        If Not (tcpAsyCl Is Nothing) AndAlso (tcpAsyCl.Connected) Then
            write_data = CreateReadHeader(FunNum, startAddress, length, FunNum, dataBuf)

            Try

                ' Bytes still pending from an earlier reply are read and discarded, so they are
                ' not taken as the start of this reply.
                While tcpAsyCl.Available <> 0
                    Dim availableBytes As Integer = tcpAsyCl.Available
                    Dim bytes(availableBytes - 1) As Byte
                    tcpAsyCl.Receive(bytes)
                End While


                tcpAsyCl.BeginSend(write_data, 0, write_data.Length, SocketFlags.None, AddressOf OnSend, tcpAsyCl)
                ' receive
                Select Case write_data(7)
                    Case 3, 4
                        ReadByteLen = CUShort(write_data(11) * 2 + 9)
                        StartByte = 9
                        DataByteLen = CUShort(write_data(11) * 2)     '返回的数据长度

                    Case 5, 6
                        ReadByteLen = 12
                        StartByte = 10
                        DataByteLen = 2
                    Case 9
                        ReadByteLen = 14
                        StartByte = 12
                        DataByteLen = 2
                    ' For function code 10, the reply length is taken from byte 12 of the request
                    ' instead of byte 11.
                    Case 10
                        ReadByteLen = CUShort(write_data(12) * 2 + 11)
                        StartByte = 11
                        DataByteLen = CUShort(write_data(12) * 2)

                    Case Else
                        ReadByteLen = CUShort(write_data(11) * 2 + 9)
                        StartByte = 9
                        DataByteLen = CUShort(write_data(11) * 2)
                End Select


                tcpSyncClBuffer = New Byte(ReadByteLen - 1) {}
                ' This loop clears the buffer, so the header length bytes that OnReceive checks
                ' read as zero until they actually arrive.
                For i As Integer = 0 To ReadByteLen - 1
                    tcpSyncClBuffer(i) = &H0
                Next

                ' RecLen counts the bytes received so far across the chain of OnReceive calls, so
                ' it must start at zero for each request.
                RecTimes = 0
                RecLen = 0
                tcpAsyCl.BeginReceive(tcpSyncClBuffer, 0, tcpSyncClBuffer.Length, SocketFlags.None, AddressOf OnReceive, tcpAsyCl)
            Catch ex As System.Exception
                CallReturnInfo(FunNum, FunNum, InfoNum.Err_SendFail)
                ' If the failure left the socket disconnected, a new background connect is
                ' started. The request itself is not resent.
                If Not tcpAsyCl.Connected Then
                    Me.Connect()
                End If

                '如果出现意外断开，则重新连接
            End Try
        End If
    End Sub

    Private Sub OnSend(result As IAsyncResult)
        Dim n As Integer = 0
        Try
            n = DirectCast(result.AsyncState, Socket).EndSend(result)
        Catch ex As Exception
        End Try
        ' When EndSend throws, n stays 0, so a send exception is reported the same way as a
        ' zero-byte send.
        If n = 0 Then
            CallReturnInfo(&HFF, &HFF, InfoNum.Err_SendFail)
        End If
    End Sub
    Private Sub OnReceive(result As IAsyncResult)
        Dim n As Integer = 0
        Try
            n = DirectCast(result.AsyncState, Socket).EndReceive(result)
        Catch ex As Exception
        End Try
        RecLen += n
        If n = 0 Then
            ' The device closed or reset the link: the socket is closed so Connected turns False and
            ' the next OpenCom links again.
            DirectCast(result.AsyncState, Socket).Close()
            ReadSuccess = False
        ElseIf RecLen < 6 OrElse RecLen < Math.Min(tcpSyncClBuffer.Length, 6 + tcpSyncClBuffer(4) * 256 + tcpSyncClBuffer(5)) Then
            ' The reply (the 6 header bytes and the length they give) came in more than one segment:
            ' the rest is received into the same buffer.
            Try
                DirectCast(result.AsyncState, Socket).BeginReceive(tcpSyncClBuffer, RecLen, tcpSyncClBuffer.Length - RecLen, SocketFlags.None, AddressOf OnReceive, result.AsyncState)
            Catch ex As Exception
                CallReturnInfo(&HFF, &HFF, InfoNum.Err_ReadFail)
            End Try
        ElseIf Not result.IsCompleted Then
            ReadSuccess = False

            CallReturnInfo(&HFF, &HFF, InfoNum.Err_ReadFail)
        Else
            ' ReadData is filled before ReadSuccess is set, so a caller polling ReadSuccess finds
            ' the new data already in place.
            ReadData = New Byte(DataByteLen - 1) {}
            Array.Copy(tcpSyncClBuffer, StartByte, ReadData, 0, ReadData.Length)
            Common.debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff") + "MdbusTCP收到数据" + vbTab & SharedFun.ByteArray2HexString(tcpSyncClBuffer), False)
            ReadSuccess = True
        End If
    End Sub


    Public Sub DisConnect()
        Me.Dispose()
    End Sub

    Protected Sub Dispose()
        If tcpAsyCl IsNot Nothing Then
            ' Shutdown is attempted only on a connected socket, and its errors are ignored so
            ' Close always runs.
            If tcpAsyCl.Connected Then
                Try
                    tcpAsyCl.Shutdown(SocketShutdown.Both)
                Catch ex As Exception
                End Try
            End If

            tcpAsyCl.Close()
            ' Clearing the field makes Connected return False and the read and write methods
            ' report not connected until Connect runs again.
            tcpAsyCl = Nothing
        End If
    End Sub
End Class
