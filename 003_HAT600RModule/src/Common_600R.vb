' Reads and writes controller registers and pushes picture data over a USB HID link, a serial port
' or a TCP client. It also holds the language-selection helpers, duration formatting, LED and
' switch indicators, password prompts and the password and remote-config reads. ReadWriteData and
' ReadWritePic both build CRC-protected frames and retry on timeout or bad checksum. ReadWriteData
' leaves decoded words in the shared InData array. WritePicture chains four ReadWritePic calls
' with 100 ms pauses between them. Com_Hold is set while a transfer runs, ComData_Err records the
' last result, and the Tmr_Rxd/Tmr_Rxd_Flag pair supplies every timeout and pause.
Imports System.Threading
Imports System.Threading.Thread
Imports System.Text
Imports NorleNix
Imports NorleNix.DllExportCore
Imports NorleNix.Plat_PC_HMI
Imports NorleNix.Module1
Imports System.Math
Public Module Common_600R
    ''' <summary>
    ''' ReadModulePassword returns one of these: a failed register read, or whether the password
    ''' matched or was accepted in the dialog.
    ''' </summary>
    Public Enum ReadPWResult
        通讯失败
        密码正确
        密码错误
    End Enum
    ''' <summary>
    ''' ReadModuleRCC maps register values 0, 1 and 2 to the first three members, any other value to
    ''' the fourth, and a failed read to 通讯失败.
    ''' </summary>
    Public Enum ReadRCCResult
        遥调遥控使能
        遥控不使能
        遥调不使能
        遥调遥控不使能
        通讯失败
    End Enum
    ''' <summary>
    ''' Reads or writes controller registers, leaving one UInt16 per register in InData. Function 3
    ''' and 4 reads longer than one pack are split into several requests.
    ''' </summary>
    Function ReadWriteData(Addr As Byte, FunNum As Byte, StartAddr As UInt16, DataLeng As UInt16, Optional ByteNum As UInt16 = 0, Optional BarValueStart As Int32 = -1, Optional BarValueEnd As Integer = 100) As Boolean
        debugPrint("#############880 波特率" & COM.BaudRate, False)


        Dim i0 As Integer

        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteData功能码" & FunNum & "起始地址" & vbTab & StartAddr & "长度" & DataLeng, False)
        ' ReTryNum is set once per call and never reset between packs, so it is a shared budget
        ' for every pack of a multi-pack read. It is 1 when TestConnect is set and 3 otherwise,
        ' and each timeout or checksum failure uses one.
        Dim ReTryNum As Short
        Dim SendData() As Byte
        Dim ReceiveData() As Byte
        Dim i, CnvNum, Num_Of_Bytes As UInt16
        Dim Pack_Counts, i_Pack, Byte_Of_Pack, StartIndex, Max_Byte_Of_Pack As UInt16
        Dim IsJYSucc As Boolean
        Dim DataStartIndex As Byte
        Dim TotalDL As UInt16
        Pack_Counts = 0
        Byte_Of_Pack = 0
        ' DataStartIndex is the offset of the first data byte in the reply: 3 after address,
        ' function and byte count, 4 for the echo replies of functions 5 and 6, and 2 for function
        ' 12.
        DataStartIndex = 3

        ' TotalDL keeps the original length for the progress calculation, because DataLeng shrinks
        ' by one pack after each success.
        TotalDL = DataLeng
        On Error GoTo ErrEnd
        Dim TR As Long
        ' Com_Hold stays True for the whole transfer and is cleared at ErrEnd.
        Com_Hold = True
        If TestConnect = True Then
            ReTryNum = 1
        Else
            ReTryNum = 3
        End If
' Each pass through ZL0 handles one pack; Pack_Counts is that pack's register offset from
' StartAddr.
ZL0:

        ' Over USB a pack holds at most 93 registers, and the address byte is replaced by YzCode.
        ' YzCode counts 1 to 255 and wraps from 255 back to 1.
        If USB_Com = True Then
            Max_Byte_Of_Pack = 93
            If YzCode = 255 Then YzCode = 0
            YzCode += 1
            Addr = YzCode
        Else
            Max_Byte_Of_Pack = 120
        End If
        ' Only reads with function 3 or 4 are split. For example, DataLeng 250 over serial gives
        ' packs of 120, 120 and 10 registers at offsets 0, 120 and 240.
        If DataLeng > Max_Byte_Of_Pack And (FunNum = 3 Or FunNum = 4) Then
            Num_Of_Bytes = Max_Byte_Of_Pack
        Else
            Num_Of_Bytes = DataLeng
        End If
        ' While the event log is read, the bar climbs 7 per pack (7, 14 … 91) and then holds at
        ' 96. i0 starts at 0 on every call.
        If ComCmd.ReadEventLog = True Then
            If i0 < 90 Then
                i0 = i0 + 7
            Else
                i0 = 96
            End If

            SetProgressBarValue(i0)
        Else
            ' Otherwise the pack offset is scaled into BarValueStart..BarValueEnd. With 0..100 and
            ' TotalDL 250, the second pack (Pack_Counts 120) shows 48. The default BarValueStart
            ' of -1 disables this.
            If BarValueStart >= 0 And BarValueEnd <= 100 Then
                i0 = CInt((BarValueEnd - BarValueStart) * Pack_Counts / TotalDL + BarValueStart)
                SetProgressBarValue(i0)
            End If
        End If
' A retry rebuilds and resends the same pack from this label.
ReTry:
        If ReTryNum < 3 Then
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "@@@@@@@@@@@@@@@@@@@@@@@@@@@ReadWriteData的ReTryNum值是" & ReTryNum, False)
        End If
        IsJYSucc = False
        If Com_Err = True Then
            GoTo ErrEnd
        End If
        If USB_Com = False And TCP_IP = True Then
            If TCPClient IsNot Nothing Then
                If TCPClient.Connected = False Then
                    GoTo ErrEnd
                End If
            End If
        End If
        If FunNum = 6 Then ByteNum = 0
        ' A caller-supplied ByteNum is the expected reply length in bytes; when it is 0 it is
        ' derived here. For function 1, 20 coils need 3 data bytes plus 5 overhead bytes, so
        ' ByteNum is 8. For functions 3 and 4, 10 registers give 25 bytes, 20 of them data.
        If ByteNum = 0 Then
            If FunNum = 1 Then
                If Num_Of_Bytes <= 8 Then
                    ByteNum = 6
                Else
                    If Num_Of_Bytes > 8 And Num_Of_Bytes <= 16 Then
                        ByteNum = 7
                    Else
                        ByteNum = Num_Of_Bytes \ 8 + IIf(Num_Of_Bytes Mod 8 <> 0, 1, 0) + 5
                    End If
                End If
                Byte_Of_Pack = ByteNum - 5
                DataStartIndex = 3
            Else
                If FunNum = 3 Or FunNum = 4 Then
                    ByteNum = Num_Of_Bytes * 2 + 5
                    Byte_Of_Pack = ByteNum - 5
                    DataStartIndex = 3
                Else
                    ' Functions 5 and 6 expect an 8-byte echo whose last two data bytes, from
                    ' index 4, are taken as the value.
                    If FunNum = 5 Then
                        ByteNum = 8
                        Byte_Of_Pack = ByteNum - 6
                        DataStartIndex = 4
                    Else
                        If FunNum = 6 Then
                            ByteNum = 8
                            Byte_Of_Pack = ByteNum - 6
                            DataStartIndex = 4
                        End If
                    End If
                End If
            End If
        Else
            ' With an explicit reply length, function 12 has 4 overhead bytes instead of 5.
            If FunNum = 12 Then
                Byte_Of_Pack = ByteNum - 4
                DataStartIndex = 2
            Else
                Byte_Of_Pack = ByteNum - 5
                DataStartIndex = 3
            End If
        End If
        ' The request is 8 bytes: address, function, start address high/low including the pack
        ' offset, count high/low, then CRC low byte before high. For functions 5 and 6 the count
        ' field carries DataLeng as the value to write.
        ReDim SendData(7)
        SendData(0) = Addr
        SendData(1) = FunNum
        SendData(2) = CByte((StartAddr + Pack_Counts) >> 8)
        SendData(3) = CByte((StartAddr + Pack_Counts) And 255)
        SendData(4) = CByte(Num_Of_Bytes >> 8)
        SendData(5) = CByte(Num_Of_Bytes And 255)
        ' The CRC accumulator is seeded with 255/255, fed each byte through Calc_CRC, and read
        ' back from CRCL and CRCH.
        CRCH = 255
        CRCL = 255
        Calc_CRC(SendData(0))
        Calc_CRC(SendData(1))
        Calc_CRC(SendData(2))
        Calc_CRC(SendData(3))
        Calc_CRC(SendData(4))
        Calc_CRC(SendData(5))
        SendData(6) = CRCL
        SendData(7) = CRCH
        If TCP_IP = False Then debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteData" & IIf(USB_Com = True, "USB", "COM") & "发送数据" & vbTab & SharedFun.ByteArray2HexString(SendData), False)
        If USB_Com = True Then
            ' A USB write that returns 0 ends the call at once without using a retry.
            If USB_HID_600R.WriteReport(SendData) = 0 Then
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteDataUSB发送数据失败", False)
                GoTo ErrEnd
            End If
        Else
            If TCP_IP = False Then
                debugPrint("发送波特率" & COM.BaudRate, False)
                COM.WriteTimeout = 1000
                COM.ReadTimeout = 2000
                ' Discarding both buffers keeps stale bytes from an earlier exchange out of the
                ' BytesToRead count checked below.
                COM.DiscardOutBuffer()
                COM.DiscardInBuffer()
                COM.Write(SendData, 0, 8)
            Else
                If TCPClient IsNot Nothing Then
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteData" & vbTab & "TCP_IP发送数据" & vbTab & "起始地址：" & StartAddr + Pack_Counts & "功能码：" & FunNum & "数据长度：" & Num_Of_Bytes, False)
                    ' The TCP client is given the address, count and function rather than the
                    ' frame. The reply is polled through ReadSuccess/ReadData until Tmr_Rxd fires
                    ' after 5 s, with DoEvents keeping the UI responsive meanwhile.
                    TCPClient.WriteAsyncData(StartAddr + Pack_Counts, Num_Of_Bytes, FunNum, Nothing)

                    Tmr_Rxd_Flag = False
                    Tmr_Rxd.Interval = 5000
                    Tmr_Rxd.Enabled = True
                    While Tmr_Rxd_Flag = False
                        If TCPClient IsNot Nothing Then
                            If TCPClient.ReadSuccess = True Then
                                ReceiveData = TCPClient.ReadData
                                Exit While
                            End If
                        End If
                        Application.DoEvents()
                    End While
                    If Tmr_Rxd_Flag = True Then
                        ReTryNum -= 1
                        If ReTryNum > 0 Then GoTo ReTry Else GoTo ErrEnd
                    End If
                Else
                    GoTo ErrEnd
                End If
                Tmr_Rxd.Enabled = False
            End If
        End If

        ' ByteNum is still 0 here only for function codes other than 1, 3, 4, 5 and 6 called
        ' without a reply length; nothing is read and False is returned.
        If ByteNum = 0 Then
            Return (IsJYSucc)
        End If
        ' Serial and USB replies go into a buffer of exactly ByteNum bytes; a TCP reply keeps the
        ' array returned by the client.
        If TCP_IP = False Then ReDim ReceiveData(ByteNum - 1)
        Dim t1 As Date
        t1 = Now
        TR = t1.Ticks
        Tmr_Rxd_Flag = False
        ' Tmr_Rxd is started for 2110 ms, then a fixed 1,100,000-tick (110 ms) wait runs first, so
        ' that delay counts against the same timeout.
        Tmr_Rxd.Interval = 2110
        Tmr_Rxd.Enabled = True
        While t1.Ticks - TR <= 1100000

            t1 = Now
            Application.DoEvents()
        End While
        If USB_Com = True Then
Loop002:
            ' A USB timeout is not reported separately: the loop just stops and the CRC check
            ' below decides the outcome.
            While Tmr_Rxd_Flag = False
                If USB_HID_600R.ReadReport(ReceiveData) = True Then
                    Exit While
                End If
                Application.DoEvents()
            End While
            Tmr_Rxd.Enabled = False
Loop001:

        Else
            If TCP_IP = False Then

                While Tmr_Rxd_Flag = False

                    ' The serial loop waits for exactly ByteNum buffered bytes; fewer, or more,
                    ' when the timer fires counts as a failed attempt.
                    If COM.BytesToRead = ByteNum Then Exit While
                    Application.DoEvents()
                End While
                Tmr_Rxd.Enabled = False
                If COM.BytesToRead = ByteNum Then
                    COM.Read(ReceiveData, 0, ByteNum)
                Else
                    ReTryNum -= 1
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "数据失败Com口没有回数据", False)
                    If ReTryNum > 0 Then GoTo ReTry Else GoTo ErrEnd
                End If
            End If
        End If

        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteData收到数据" & vbTab & SharedFun.ByteArray2HexString(ReceiveData), False)
        If ReTryNum < 3 Then
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteData的ReTryNum值是" & ReTryNum, False)
        End If
        ' Serial and USB replies are CRC-checked; TCP replies are accepted as received.
        If USB_Com = True Or TCP_IP = False Then
            CRCH = 255
            CRCL = 255
            ' The CRC covers every byte except the final two, which must equal CRCL then CRCH.
            For i = 0 To ByteNum - 3
                Calc_CRC(ReceiveData(i))
            Next
            If Byte_Of_Pack > 1 Then
                ' ReDim Preserve sizes InData to end at this pack. The first pack therefore trims
                ' InData to its own length, and later packs append. The second 120-register pack
                ' sets the upper bound to 239.
                ReDim Preserve InData(Byte_Of_Pack / 2 - 1 + Pack_Counts)
                If ReceiveData(ByteNum - 2) = CRCL And ReceiveData(ByteNum - 1) = CRCH Then
                    For i = 0 To Byte_Of_Pack - 1 Step 2
                        ' Each word is assembled big-endian: bytes 12h, 34h become 1234h.
                        InData(i / 2 + Pack_Counts) = ReceiveData(i + DataStartIndex)
                        InData(i / 2 + Pack_Counts) = CUShort(InData(i / 2 + Pack_Counts) << 8) + ReceiveData(i + DataStartIndex + 1)
                    Next
                    IsJYSucc = True
                End If
            Else
                ' A single data byte occurs only for function 1 with at most 8 coils. InData
                ' shrinks to one element holding that byte of coil bits.
                If Byte_Of_Pack = 1 Then
                    ReDim Preserve InData(0)
                    If ReceiveData(ByteNum - 2) = CRCL And ReceiveData(ByteNum - 1) = CRCH Then
                        InData(0) = ReceiveData(DataStartIndex)
                        IsJYSucc = True
                    End If
                End If
            End If
        Else
            ' TCP data starts at index 0 of ReadData because the client has already stripped the
            ' frame.
            If TCP_IP = True Then
                ReDim Preserve InData(Byte_Of_Pack / 2 - 1 + Pack_Counts)
                For i = 0 To Byte_Of_Pack - 1 Step 2
                    InData(i \ 2 + Pack_Counts) = ReceiveData(i)
                    InData(i \ 2 + Pack_Counts) = CUShort(InData(i \ 2 + Pack_Counts) << 8) + ReceiveData(i + 1)
                Next
                IsJYSucc = True
            End If
        End If
        If IsJYSucc = True Then
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "校验成功", False)
        Else
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "校验失败#######################################################################################################################", False)
        End If

        If IsJYSucc = False Then
            ReTryNum -= 1
            If ReTryNum > 0 Then GoTo ReTry Else GoTo ErrEnd
        End If
        ' When registers remain, the offset advances by a full pack and ByteNum is reset so the
        ' next pack's reply length is recomputed.
        If DataLeng > Max_Byte_Of_Pack And FunNum <> 1 And FunNum <> 5 And FunNum <> 6 Then

            Pack_Counts = Pack_Counts + Max_Byte_Of_Pack
            DataLeng = DataLeng - Max_Byte_Of_Pack
            ByteNum = 0
            GoTo ZL0
        End If

ErrEnd:
        ' ComData_Err mirrors the outcome for other code, and Com_Hold is released.
        If IsJYSucc = False Then ComData_Err = True Else ComData_Err = False
        Com_Hold = False
        Return (IsJYSucc)
    End Function
    ''' <summary>
    ''' Only Str_C is bounds-checked: an index past it gives "******". Str_TW and Str_E must be at
    ''' least as long.
    ''' </summary>
    Function GetDisplayStr(Str_C() As String, Str_TW() As String, Str_E() As String, Index As Integer)
        If Index > Str_C.Length - 1 Then Return "******"
        If Language = _Language.简体中文 Then
            Return Str_C(Index)
        Else
            If Language = _Language.繁体中文 Then
                Return Str_TW(Index)
            Else
                Return Str_E(Index)
            End If
        End If
    End Function
    ''' <summary>
    ''' Tmr_Rxd is shared by every wait in this module. Its handler sets Tmr_Rxd_Flag and disables
    ''' the timer, so each enable yields one timeout. Each waiter clears the flag before enabling.
    ''' </summary>
    Public WithEvents Tmr_Rxd As New System.Timers.Timer
    Sub Tmr_Rxd_Tick(sender As System.Object, e As System.EventArgs) Handles Tmr_Rxd.Elapsed
        Tmr_Rxd_Flag = True
        Tmr_Rxd.Enabled = False
    End Sub

    ''' <summary>
    ''' Frames are sent to the picture area: function 9 with a 32-bit address and 16-bit length, or
    ''' function 10 carrying bytes taken from the hex string ByteStr. Packets hold up to 240 bytes
    ''' over serial or TCP and 52 over USB.
    ''' </summary>
    Function ReadWritePic(Addr As Byte, FunNum As Byte, StartAddr As UInt64, ByteLen As Integer, Optional ByteStr As String = "0", Optional BarValueStart As Int32 = -1, Optional BarValueEnd As Integer = 100) As Boolean
        Dim TR As Long
        debugPrint("#######" & "开机界面操作", False)
        Dim TotalDL, ByteLen1 As UInt16
        Dim SendData() As Byte
        Dim i, Num_Of_Bytes As UInt16
        Dim m_i, Pack_Counts, i_Pack, Byte_Of_Pack, StartIndex, Max_Byte_Of_Pack As UInt16
        Dim ReTryNum, PacketTryNum, PacketReTryNum, i0 As Byte
        Dim IsJYSucc As Boolean
        Dim BarValue As Integer
        Dim Temp As Integer
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWritePic功能码" & FunNum & "起始地址" & vbTab & StartAddr & "长度" & ByteLen & "内容" & ByteStr, False)

        ReDim SendData(0)
        Pack_Counts = 0
        ' Like ReadWriteData, the three retries are shared by all packets of the call.
        ReTryNum = 3
        PacketTryNum = 3
        ' ByteLen1 keeps the original length so progress can be computed at 433 as ByteLen
        ' shrinks.
        ByteLen1 = ByteLen
        Pack_Counts = 0
        Max_Byte_Of_Pack = 52
        BarValue = 0
        TotalDL = CUShort(ByteLen)
        Com_Hold = True
        On Error GoTo Err

ZL0:

        If ComCmd.WritePicture = True Then
        End If

        ' The pack size is reset on every pass, so the 52 set before ZL0 matters only through this
        ' USB branch.
        Max_Byte_Of_Pack = 240
        If USB_Com = True Then
            Max_Byte_Of_Pack = 52 '发送数据包的最大字节数
            ' Over USB both the address byte and YzCode are forced to 0.
            Addr = 0
            YzCode = 0
        End If
        If ByteLen > Max_Byte_Of_Pack Then
            Num_Of_Bytes = Max_Byte_Of_Pack
        Else
            Num_Of_Bytes = ByteLen
        End If
        If BarValueStart >= 0 And BarValueEnd <= 100 Then
            BarValue = CInt((BarValueEnd - BarValueStart) * Pack_Counts / TotalDL + BarValueStart)
            SetProgressBarValue(BarValue)
        Else

        End If
ReTry:
        IsJYSucc = False
        ComCmd.WritePicture = False
        If Com_Err = True Then GoTo Err
        If USB_Com = False And TCP_IP = True Then
            If TCPClient IsNot Nothing Then
                If TCPClient.Connected = False Then
                    GoTo Err
                End If
            End If
        End If
        ' The function 9 frame is 10 bytes: address, function, StartAddr as four big-endian bytes,
        ' Num_Of_Bytes as two, then CRC low/high. The pack offset is not added here.
        If FunNum = 9 Then
ZL1:
            ReDim SendData(9)
            SendData(0) = Addr
            SendData(1) = FunNum
            SendData(2) = StartAddr >> 24
            SendData(3) = (StartAddr >> 16) And 255
            SendData(4) = (StartAddr >> 8) And 255
            SendData(5) = StartAddr And 255
            SendData(6) = CByte(Num_Of_Bytes >> 8)
            SendData(7) = CByte(Num_Of_Bytes And 255)
            CRCH = 255
            CRCL = 255
            For i = 0 To 7
                Calc_CRC(SendData(i))
            Next
            SendData(8) = CRCL
            SendData(9) = CRCH
        Else
            If FunNum = 10 Then
ZL_PackData:
                ' The function 10 frame is 7 header bytes (address, function, four address bytes
                ' including the pack offset, one length byte), then the data, then CRC, so it is
                ' Num_Of_Bytes + 9 long; a 52-byte USB pack gives 61 bytes.
                ReDim SendData(7 + Num_Of_Bytes + 1)
                SendData(0) = Addr
                SendData(1) = FunNum
                SendData(2) = (StartAddr + Pack_Counts) >> 24
                SendData(3) = ((StartAddr + Pack_Counts) >> 16) And 255
                SendData(4) = ((StartAddr + Pack_Counts) >> 8) And 255
                SendData(5) = (StartAddr + Pack_Counts) And 255
                SendData(6) = Num_Of_Bytes

                If Num_Of_Bytes = 0 Then
                    SendData(7) = CByte("&h" & ByteStr.Substring(2 * Pack_Counts, 2))
                Else
                    If Num_Of_Bytes >= 1 Then
                        Dim i00 As UInt16
                        ' Data byte i00 comes from two hex characters at 2 * (Pack_Counts + i00)
                        ' in ByteStr. For the second USB pack, the first byte is read from
                        ' characters 104–105.
                        For i00 = 0 To Num_Of_Bytes - 1
                            SendData(7 + i00) = CByte("&h" & ByteStr.Substring(2 * i00 + Pack_Counts * 2, 2))
                        Next
                    End If
                End If
ZL3:
                CRCH = 255
                CRCL = 255

                For i = 0 To 6 + Num_Of_Bytes
                    Calc_CRC(SendData(i))
                Next
                SendData(7 + Num_Of_Bytes) = CRCL
                SendData(8 + Num_Of_Bytes) = CRCH
            End If
        End If
        ' Progress is based on the bytes still to send: ByteLen1 1000 with ByteLen 760 left gives
        ' 24.
        If ByteLen1 <> 0 And ByteLen1 <> ByteLen Then
            BarValue = CInt(100 - (ByteLen * 100) / ByteLen1)
            SetProgressBarValue(BarValue)
            debugPrint("ByteLen数值" & ByteLen, False)
            debugPrint("TotalDL数值" & ByteLen1, False)
        End If
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWritePic发送数据" & vbTab & SharedFun.ByteArray2HexString(SendData), False)
        If USB_Com = True Then
            If USB_HID_600R.WriteReport(SendData) = 0 Then GoTo Err
        Else
            If TCP_IP = False Then
                debugPrint("发送波特率" & COM.BaudRate, False)
                COM.WriteTimeout = 1000
                COM.ReadTimeout = 2000
                COM.DiscardOutBuffer()
                COM.DiscardInBuffer()
                COM.Write(SendData, 0, SendData.Length)
            Else
                If TCPClient IsNot Nothing Then
                    ' Over TCP each send is preceded by a 100 ms pause and the built frame is
                    ' passed to the client. Function 10 sends are not waited on; for other
                    ' functions the reply replaces SendData.
                    Thread.Sleep(100)
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWritePic" & vbTab & "TCP_IP发送数据" & vbTab & "起始地址：" & StartAddr + Pack_Counts & "功能码：" & FunNum & "数据长度：" & Num_Of_Bytes, False)
                    TCPClient.WriteAsyncData(StartAddr + Pack_Counts, Num_Of_Bytes, FunNum, SendData)
                    If FunNum <> 10 Then
                        Tmr_Rxd_Flag = False
                        Tmr_Rxd.Interval = 5000
                        Tmr_Rxd.Enabled = True
                        While Tmr_Rxd_Flag = False
                            If TCPClient IsNot Nothing Then
                                If TCPClient.ReadSuccess = True Then
                                    SendData = TCPClient.ReadData
                                    Exit While
                                End If
                            End If
                            Application.DoEvents()
                        End While
                        If Tmr_Rxd_Flag = True Then
                            ReTryNum -= 1
                            If ReTryNum > 0 Then GoTo ReTry Else GoTo Err
                        End If

                    End If
                Else
                    GoTo Err
                End If
                Tmr_Rxd.Enabled = False
            End If
        End If

        ' For serial and USB the reply buffer is sized before reading: 10 bytes for function 9 and
        ' 9 for function 10. It becomes 11 bytes when the version digits form a number of 16 or
        ' more, so "V1.6" gives 16.
        If TCP_IP = False Then
            If FunNum = 9 Then
                ReDim SendData(9)
            Else
                If FunNum = 10 Then
                    ReDim SendData(8)
                End If
            End If

            ' Integer.Parse throws if the text is not a number once "V" and "." are removed; like a
            ' port error, the exception goes to Err and the call fails.
            Temp = Integer.Parse(ContrMonitorSofVersion.Replace("V", "").Replace(".", ""))
            If Temp >= 16 Then ReDim SendData(10)
        End If
        Dim t1 As Date
        t1 = Now
        TR = t1.Ticks

        ' USB polling gives up after 20,000,000 ticks (2 s). A reply whose bytes 1–6 are all zero
        ' is read once more after 200 ms.
        If USB_Com = True Then
            While 1 = 1
                If USB_HID_600R.ReadReport(SendData) = True Then
                    If SendData(1) = 0 And SendData(2) = 0 And SendData(3) = 0 And _
                        SendData(4) = 0 And SendData(5) = 0 And SendData(6) = 0 Then
                        Thread.Sleep(200)
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWritePic 收到全0数据, 则等待200ms再接收一次", False)
                        USB_HID_600R.ReadReport(SendData)
                    End If
                    Exit While
                End If
                t1 = Now
                If t1.Ticks - TR > 20000000 Then
                    debugPrint("接收超时", False)
                    Exit While
                End If

            End While
        Else
            If TCP_IP = False Then
                ' The serial wait also has a 2 s limit, does not call DoEvents, and needs exactly
                ' SendData.Length bytes.
                While 1 = 1
                    t1 = Now
                    If t1.Ticks - TR > 20000000 Then
                        debugPrint("接收超时", False)
                        Exit While
                    End If
                    If COM.BytesToRead = SendData.Length Then Exit While
                End While
                If COM.BytesToRead = SendData.Length Then
                    COM.Read(SendData, 0, SendData.Length)
                Else
                    ReTryNum -= 1
                    If ReTryNum > 0 Then GoTo ReTry Else GoTo Err
                End If
            End If
        End If

        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWritePic收到数据" & vbTab & SharedFun.ByteArray2HexString(SendData), False)

        ' Function 10 replies and every TCP reply count as success without further checks.
        If FunNum = 10 Or TCP_IP = True Then
            IsJYSucc = True
        Else
            CRCH = 255
            CRCL = 255
            For i = 0 To SendData.Length - 3
                Calc_CRC(SendData(i))
            Next


            Temp = Integer.Parse(ContrMonitorSofVersion.Replace("V", "").Replace(".", ""))
            ' Below version 16 the reply must pass the CRC and a mismatch uses a retry. From 16
            ' on, success needs bytes 6–8 to be 2, 85, 170. A mismatch there uses no retry, and
            ' the call's result is set by the last packet.
            If Temp < 16 Then
                If SendData(SendData.Length - 2) = CRCL And SendData(SendData.Length - 1) = CRCH Then
                    IsJYSucc = True
                Else
                    ReTryNum -= 1
                    If ReTryNum > 0 Then GoTo ReTry Else GoTo Err
                End If
            Else
                If SendData(6) = 2 And SendData(7) = 85 And SendData(8) = 170 Then IsJYSucc = True
            End If
        End If


        ' The last packet leaves through Err with its result; otherwise the offset advances by a
        ' full packet and ZL0 runs again.
        If ByteLen <= Max_Byte_Of_Pack Then GoTo Err
        Pack_Counts = Pack_Counts + Max_Byte_Of_Pack
        ByteLen = ByteLen - Max_Byte_Of_Pack
        GoTo ZL0

Err:
        If IsJYSucc = False Then ComData_Err = True Else ComData_Err = False
        Com_Hold = False
        Return (IsJYSucc)
    End Function
    ''' <summary>
    ''' The localized text is chosen by language, indexed by the enum value.
    ''' </summary>
    Function Info(inftxt As ParaSet_600R.info_Text) As String
        If Language = _Language.简体中文 Then
            Return ParaSet_600R.info_Text_C(inftxt)
        Else
            If Language = _Language.繁体中文 Then
                Return ParaSet_600R.info_Text_TW(inftxt)
            Else
                Return ParaSet_600R.info_Text_E(inftxt)
            End If
        End If
    End Function
    ''' <summary>
    ''' Existing items are cleared first, so the combo holds only the list for the current language.
    ''' </summary>
    Sub AddComboItem(ByRef Combo As ComboBox, Str_C() As String, Str_TW() As String, Str_E() As String)
        Combo.Items.Clear()
        If Language = _Language.简体中文 Then
            Combo.Items.AddRange(Str_C)
        Else
            If Language = _Language.繁体中文 Then
                Combo.Items.AddRange(Str_TW)
            Else
                Combo.Items.AddRange(Str_E)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Formats Sec × multiple as a duration, dropping zero minute or second parts below one day.
    ''' For example 45 gives "45s", 125 gives "2min 5s", 3605 gives "1h 5s" and 90061 gives "1d 1h
    ''' 1min 1s". Fractional seconds stay: Sec 3 with multiple 0.5 gives "1.5s".
    ''' </summary>
    Function DisTime(Sec As UInt32, Optional multiple As Decimal = 1) As String
        Dim Value As Decimal = multiple * Sec
        If Value < 60 Then
            Return Value & "s"
        Else
            If Value < 3600 Then
                If Value Mod 60 = 0 Then
                    Return Int(Value) \ 60 & "min "
                Else
                    Return Int(Value) \ 60 & "min " & Value Mod 60 & "s"
                End If
            Else
                If Value < 86400 Then
                    If Int(Value Mod 3600) \ 60 = 0 Then
                        If Value Mod 3600 Mod 60 = 0 Then
                            Return Int(Value) \ 3600 & "h "
                        Else
                            Return Int(Value) \ 3600 & "h " & Value Mod 3600 Mod 60 & "s"
                        End If
                    Else
                        If Value Mod 3600 Mod 60 = 0 Then
                            Return Int(Value) \ 3600 & "h " & Int(Value Mod 3600) \ 60 & "min "
                        Else
                            Return Int(Value) \ 3600 & "h " & Int(Value Mod 3600) \ 60 & "min " & Value Mod 3600 Mod 60 & "s"
                        End If
                    End If
                Else
                    Return Int(Value) \ 86400 & "d " & Int(Value Mod 86400) \ 3600 & "h " & Int(Value Mod 86400 Mod 3600) \ 60 & "min " & Value Mod 86400 Mod 3600 Mod 60 & "s"
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Remaps a start value when it is selected (0→2, 3→5, 6→4) and maps back when it is not (1 or
    ''' 2→0, 4→6, 5→3). Other values pass through, and the result is returned boxed as Object.
    ''' </summary>
    Function SetStartValue(num As UInt16, selected As Boolean) As Object
        If selected Then
            Select Case num
                Case 0
                    Return 2
                Case 3
                    Return 5
                Case 6
                    Return 4
                Case Else
                    Return num
            End Select
        End If
        Select Case num
            Case 1
                Return 0
            Case 2
                Return 0
            Case 4
                Return 6
            Case 5
                Return 3
            Case Else
                Return num
        End Select
    End Function
    Function WritePicture() As Boolean
        SetProgressBarValue(0)
        Dim Cnt_Row, Cnt_Col As Integer
        Dim Str As String = ""
        ' PicData is flattened row by row into two hex characters per element; Right keeps only
        ' the last two hex digits of each value.
        For Cnt_Row = 0 To PicData.GetLength(0) - 1
            For Cnt_Col = 0 To PicData.GetLength(1) - 1
                Str &= Right("0" & Hex(PicData(Cnt_Row, Cnt_Col)), 2)
            Next
        Next

        ' Four ReadWritePic calls run in a fixed order: function 9 with length 0, function 9 with
        ' length 1, the function 10 data at the same address, then function 9 at a second address
        ' with length 2. Any failure returns False at once and leaves the progress bar as it is.
        If ReadWritePic(ModAddr, &H9, &H803F000, 0, "0", , 100) = False Then
            Return False
        End If

        ' Each 100 ms pause reuses Tmr_Rxd, pumping DoEvents until the elapsed handler sets the
        ' flag.
        Tmr_Rxd_Flag = False
        Tmr_Rxd.Interval = 100
        Tmr_Rxd.Enabled = True
        While Tmr_Rxd_Flag = False
            Application.DoEvents()
        End While
        Tmr_Rxd.Enabled = False
        If ReadWritePic(ModAddr, &H9, &H803F000, 1, "0", , 100) = False Then
            Return False
        End If

        Tmr_Rxd_Flag = False
        Tmr_Rxd.Interval = 100
        Tmr_Rxd.Enabled = True
        While Tmr_Rxd_Flag = False
            Application.DoEvents()
        End While
        Tmr_Rxd.Enabled = False
        If ReadWritePic(ModAddr, &HA, &H803F000, Len(Str) / 2, Str, , 100) = False Then
            Return False
        End If

        Tmr_Rxd_Flag = False
        Tmr_Rxd.Interval = 100
        Tmr_Rxd.Enabled = True
        While Tmr_Rxd_Flag = False
            Application.DoEvents()
        End While
        Tmr_Rxd.Enabled = False
        If ReadWritePic(ModAddr, &H9, &H803F800, 2, , , 100) = False Then
            Return False
        End If

        SetProgressBarValue(-1)
        Return True
    End Function

    ''' <summary>
    ''' The lamp shows bit N1 of RealTimeByteData(N). A set bit shows the lit image and makes it
    ''' visible. A clear bit shows gray when IsShow is set, leaving Visible unchanged, and hides the
    ''' lamp otherwise.
    ''' </summary>
    Sub SetLed(N As UInt16, N1 As UInt16, ByRef Pic As PictureBox, Optional IsShow As Boolean = False)
        If BitState(RealTimeByteData(N), N1) = True Then 'Normal
            Pic.Visible = True
            Pic.Image = My.Resources.LED亮
        Else
            If IsShow = True Then
                Pic.Image = My.Resources.Gray_ULight
            Else
                Pic.Visible = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Bit N1 of RealTimeByteData(N) picks the closed-switch image when set and the open-switch
    ''' image when clear.
    ''' </summary>
    Sub SetInput(N As UInt16, N1 As UInt16, ByRef Pic As PictureBox)
        If BitState(RealTimeByteData(N), N1) = True Then 'Normal
            Pic.Image = My.Resources.开关_合
        Else
            Pic.Image = My.Resources.开关_断
        End If
    End Sub
    ''' <summary>
    ''' Only the low four bits of D pick the bit: Data 4 with D 2 or D 18 both test bit 2 and return
    ''' True.
    ''' </summary>
    Function BitState(Data As UInt16, D As UInt16) As Boolean
        Return IIf(((Data >> ((D Mod 16) And 15)) And 1) = 1, True, False)
    End Function
    Sub SetLedOutPut(OptionValue As UInt16, OutPutType As UInt16, N As UInt16, N1 As UInt16, ByRef Pic As PictureBox, Optional IsShow As Boolean = False)
        ' For output type 1 with option 32, 47 or 48 the bit's sense is inverted, so a clear bit
        ' lights the lamp; all other combinations behave like SetLed.
        If OutPutType = 1 And (OptionValue = 32 Or OptionValue = 47 Or OptionValue = 48) Then
            If BitState(RealTimeByteData(N), N1) = False Then 'Normal
                Pic.Visible = True
                Pic.Image = My.Resources.LED亮
            Else
                If IsShow = True Then
                    Pic.Image = My.Resources.Gray_ULight
                Else
                    Pic.Visible = False
                End If
            End If
        Else
            If BitState(RealTimeByteData(N), N1) = True Then 'Normal
                Pic.Visible = True
                Pic.Image = My.Resources.LED亮
            Else
                If IsShow = True Then
                    Pic.Image = My.Resources.Gray_ULight
                Else
                    Pic.Visible = False
                End If
            End If
        End If

    End Sub

    Sub ShowPassWordInPutAdjust()

        ' The dialog appears only for Operators or Maintainer; other permission levels return
        ' without a prompt.
        If OperatePower = Permission.Operators Or OperatePower = Permission.Maintainer Then
            Common.inPw.TopMost = True
            Common.inPw.ShowDialog(Frm_MDI)
        End If
    End Sub
    Sub ShowPassWordInPutClearHistory()

        ' Here only the Operators level is prompted.
        If OperatePower = Permission.Operators Then
            Common.inPw.TopMost = True
            Common.inPw.ShowDialog(Frm_MDI)
        End If
    End Sub


    Sub ShowPassWordInPutWConfig()
        ' Here the Operators and Engineer levels are prompted.
        If OperatePower = Permission.Operators Or OperatePower = Permission.Engineer Then
            Common.inPw.TopMost = True
            Common.inPw.ShowDialog(Frm_MDI)
        End If
    End Sub

    Sub ChkTxtMaxByte(sender As Object, Optional MaxByte As Integer = 20)
        Dim Lng As Integer
        Dim I, LngFirst As Integer
        ' Text longer than MaxByte bytes in Encoding.Default is cut. Prefix lengths are tried from
        ' MaxByte/2 characters upward; the first prefix of exactly MaxByte bytes is kept,
        ' otherwise the text is cut one character before the first prefix that exceeds it. With
        ' 2-byte characters and MaxByte 20, ten characters remain.
        If System.Text.Encoding.Default.GetBytes(sender.Text).Length > MaxByte Then
            LngFirst = Int(MaxByte / 2)
            For I = LngFirst To MaxByte
                Lng = System.Text.Encoding.Default.GetBytes(Left(sender.Text, I)).Length
                If Lng = MaxByte Then
                    sender.Text = Left(sender.Text, I)
                    Exit For
                ElseIf Lng > MaxByte Then
                    sender.Text = Left(sender.Text, I - 1)
                    Exit For
                End If
            Next
        End If
        ' The caret is moved to the end whether or not the text was cut; sender is late-bound and
        ' must expose Text and SelectionStart.
        sender.SelectionStart = sender.Text.Length
    End Sub

    Function ReadModulePassword() As ReadPWResult
        ' One register is read and stored in ContrPassword. A value equal to SoftPassword passes
        ' without a dialog; otherwise InPW is shown with DevicePassword set, and OK counts as
        ' correct.
        If ReadWriteData(ModAddr, &H3, Addr_Config_3400 + Addr_Config_3400_OF.ContrPassword, 1) = False Then Return ReadPWResult.通讯失败
        ContrPassword = InData(0)
        If ContrPassword <> SoftPassword Then
            InPW.DevicePassword = ContrPassword
            Dim inp As New InPW
            If inp.ShowDialog = Windows.Forms.DialogResult.OK Then
                Return ReadPWResult.密码正确
            Else
                Return ReadPWResult.密码错误
            End If
        End If
        Return ReadPWResult.密码正确
    End Function
    Function ReadModuleRCC() As ReadRCCResult
        ' One register is read and stored in InData(0), then mapped to a ReadRCCResult.
        If ReadWriteData(ModAddr, &H3, Addr_Config_3400 + Addr_Config_3400_OF.RemoteControlConfig, 1) = False Then Return ReadRCCResult.通讯失败
        If InData(0) = 0 Then Return ReadRCCResult.遥调遥控使能
        If InData(0) = 1 Then Return ReadRCCResult.遥控不使能
        If InData(0) = 2 Then Return ReadRCCResult.遥调不使能
        Return ReadRCCResult.遥调遥控不使能
    End Function
    Sub RestoreInitPassword()
        ' Clears IFWriteContrPassword and resets the password entry's IndataValue to its
        ' InitValue.
        IFWriteContrPassword = False
        BigConfig_3400.ConfigList(ConfigStr_3400_OF.ContrPassword).IndataValue = BigConfig_3400.ConfigList(ConfigStr_3400_OF.ContrPassword).InitValue
    End Sub

End Module
