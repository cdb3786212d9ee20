' Keeps a set of user-added characters on the device in step with their glyphs in flash. It reads
' the character count, the capacity and the UTF-16 code units from a register area, rebuilds the
' expected glyph bytes with GetZiku and compares them with glyph data read back from flash. When
' they differ, it erases and rewrites flash and then the code table. ReadUnicode is the read entry
' point: it calls readAddFont and then checkNewFont, which can call NewZK_Write, whose Finally
' block calls ReadUnicode again, so checks and rewrites can nest. All traffic goes through
' ReadWriteData, whose results are taken from InData, and ReadWriteZiKuNew; both share module
' state, so calls must run one at a time.
Option Explicit On
Imports System.Threading
Imports NorleNix.Common

Module NewReadWriteFont

    ''' <summary>
    ''' Length of CommonStr, read from the first word at CommonAddr; when that word is zero,
    ''' CommonNum and CommonStr keep their previous values.
    ''' </summary>
    Public CommonNum As Integer
    ''' <summary>
    ''' AddFontUum is the added-character count from header word 1 at AddFontAddr and AddFontUumMax
    ''' the capacity from word 3; readAddFont rejects a header whose count exceeds the capacity.
    ''' </summary>
    Public AddFontUum, AddFontUumMax As Integer
    Public CommonStr As String, AddFontStr As String
    ''' <summary>
    ''' AddFontUcode holds four upper-case hex digits per added character, e.g. "4E2D", and
    ''' WriteUcode_New sends it as it stands.
    ''' </summary>
    Public CommonUcode As String, AddFontUcode As String
    ''' <summary>
    ''' Hex glyph text for every added character, rebuilt by WriteFlashZK_New; writeFont treats a
    ''' non-empty value as a sign that a glyph write was prepared.
    ''' </summary>
    Public NewByteNum As String = ""
    Public CommonAddr As ULong = 14000
    Public AddFontAddr As ULong = 20000
    Public ModAddr As UInt16 = 0
    ''' <summary>
    ''' NewRestore_ZK and NewRestore_BZZK are requests handled by monitorCheck; NewReWriteZK stays
    ''' True while the flash glyphs do not match the added characters, and beforeWrite refuses while
    ''' it is set.
    ''' </summary>
    Public NewRestore_ZK, NewReWriteZK, NewRestore_BZZK As Boolean
    Public NewLangString_WriteZk As Boolean  '用户自定义
    ''' <summary>
    ''' Flash start of the added glyphs; CheckZK places character n at Chinese_Addr + n * 24.
    ''' </summary>
    Public Chinese_Addr As ULong = &H803C800
    ''' <summary>
    ''' Filled only by function-11 reads in ReadWriteZiKuNew that pass the CRC check, and cleared by
    ''' CheckZK before each comparison.
    ''' </summary>
    Public readzkList As New List(Of Byte) '读字库的时候存储的
    Public bzzkList As New List(Of Byte)
    Public zkFlag As Boolean

    ''' <summary>
    ''' 读取所有字库，包括常用字库和自添加的字库
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadUnicode() As Boolean
        Dim i As Integer
        ' Word 0 at CommonAddr holds the length; the characters follow, one UTF-16 code unit per
        ' word, each turned into a character with ChrW.
        If ReadWriteData(ModAddr, 3, CommonAddr, 1) = False Then Return False
        If InData(0) > 0 Then
            CommonNum = InData(0)   '取出长度
            If ReadWriteData(ModAddr, 3, CommonAddr + 1, CommonNum) = False Then Return False
            CommonStr = ""
            For i = 0 To CommonNum - 1
                CommonStr = CommonStr & ChrW(InData(i))
            Next
        End If
        ' A failed or rejected added-font header stops here, so checkNewFont only sees a header
        ' that passed readAddFont.
        If readAddFont() = False Then Return False
        If checkNewFont() = False Then Return False
        Return True
    End Function


    ''' <summary>
    ''' 读取自加字库
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function readAddFont() As Boolean
        Dim i As Integer
        Dim flag1 As Boolean
        Dim flag2 As Boolean
        Dim str As String
        If ReadWriteData(ModAddr, 3, AddFontAddr, 4) = False Then Return False
        ' Index 1 is the current count and index 3 the capacity; a count above the capacity is
        ' treated as invalid and the cached strings are emptied.
        If InData(1) > InData(3) Then
            AddFontUum = 0
            AddFontStr = ""
            AddFontUcode = ""
            Return False
        End If
        AddFontUum = InData(1)
        AddFontUumMax = InData(3)
        AddFontStr = ""
        AddFontUcode = ""
        If AddFontUum > 0 Then
            If ReadWriteData(ModAddr, 3, AddFontAddr + 4, AddFontUum) = False Then Return False
            For i = 0 To AddFontUum - 1
                ' flag1 records any non-zero unit and flag2 any unit other than &HFFFF; a list
                ' made entirely of one of those two values is rejected below.
                If InData(i) <> 0 Then flag1 = True
                If InData(i) <> 65535 Then flag2 = True
                ' Adding 65536 forces a five-digit hex string whose first digit is dropped, giving
                ' four zero-padded digits: &H41 becomes "10041" and then "0041".
                str = Mid(Hex(InData(i) + 65536), 2, 4)
                AddFontUcode = AddFontUcode & str
                AddFontStr = AddFontStr & ChrW(InData(i))
            Next
            If flag1 = False Or flag2 = False Then
                AddFontUum = 0
                AddFontStr = ""
                AddFontUcode = ""
                Return False
            End If
        End If
        Return True
    End Function


    ''' <summary>
    ''' 检查字库是否需要重写
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function checkNewFont() As Boolean
        Dim intResult, result As Integer
        ' Nothing is checked when no characters have been added.
        If AddFontUum > 0 Then  ' 检测添加的字库需要写字库
            intResult = CheckZK()
            ' CheckZK returns 1 for a match, 0 for a communication failure and 2 for a mismatch;
            ' only the communication failure makes this function return False.
            If intResult = 1 Then

                NewReWriteZK = False
            ElseIf intResult = 0 Then
                Return False
            Else
                ' If the user cancels or the write fails, NewReWriteZK stays True, and beforeWrite
                ' then refuses the write. NewZK_Write rereads and checks the font again, and a
                ' cancel there stands.
                Dim result2 As MsgBoxResult = MsgBox(Info(ParaSet_600R.info_Text.字库不正确是否重写字库), MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
                If result2 = MsgBoxResult.Ok Then
                    ' NewZK_Write ends by calling ReadUnicode, which runs checkNewFont again and
                    ' clears NewReWriteZK on a match, so both conditions must hold for the rewrite
                    ' to count as done.
                    If NewZK_Write() = True And NewReWriteZK = False Then
                        NewReWriteZK = False
                        result = MsgBox(Info(ParaSet_600R.info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
                    Else
                        NewReWriteZK = True
                        result = MsgBox(Info(ParaSet_600R.info_Text.写字库失败), MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
                    End If
                ElseIf result2 = MsgBoxResult.Cancel Then
                    NewReWriteZK = True
                End If


            End If

        End If
        Return True
    End Function

    ''' <summary>
    ''' 检查字库是否异常
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CheckZK() As Integer
        readzkList.Clear()
        bzzkList.Clear()

        Dim strU As String = ""
        Dim i, kk As Integer
        Dim str_Last5 As String
        ' At most the last five added characters are compared; with fewer than five, all of them
        ' are read starting at Chinese_Addr.
        If AddFontUum < 5 Then
            For i = 1 To AddFontUum
                strU = strU & GetZiku(AscW(Mid(AddFontStr, i, 1)))
            Next i
            For i = 1 To Len(strU) / 2
                ' GetZiku yields hex text with two digits per byte, so bzzkList holds the expected
                ' glyph bytes in order.
                bzzkList.Add(CByte("&H" & Mid(strU, (i - 1) * 2 + 1, 2)))
            Next
            ' The length is in hex digits: 24 bytes per character is 48 digits, so 3 characters
            ' request 144 digits, which is 72 bytes.
            If ReadWriteZiKuNew(ModAddr, 11, Chinese_Addr, AddFontUum * 24 * 2) = False Then Return 0

        Else
            str_Last5 = Right(AddFontStr, 5)
            For i = 1 To 5
                strU = strU & GetZiku(AscW(Mid(str_Last5, i, 1)))
            Next i

            For i = 1 To Len(strU) / 2
                bzzkList.Add(CByte("&H" & Mid(strU, (i - 1) * 2 + 1, 2)))
            Next

            ' With 12 added characters, the read starts at Chinese_Addr + 7 * 24 and requests 240
            ' digits, the 120 bytes of characters 8 to 12.
            If ReadWriteZiKuNew(ModAddr, 11, Chinese_Addr + (AddFontUum - 5) * 24, 240) = False Then Return 0
        End If

        ' A short read leaves readzkList smaller than expected and counts as a mismatch, not as a
        ' communication failure.
        If readzkList.Count <> bzzkList.Count Then
            Return 2
        End If
        For kk = 0 To bzzkList.Count - 1
            If bzzkList(kk) <> readzkList(kk) Then
                Return 2
            End If
        Next
        Return 1
    End Function
    ''' <summary>
    ''' 写字库
    ''' 一定要注意，在函数的入口和出口都不要调用SendData2(Dataw...)函数
    ''' 否则会形成调用链表中，不可估量的错误
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function NewZK_Write() As Boolean

        Try
            Dim cc_bool As Boolean = False
            Dim kk As Integer
            ' An empty string returns True at once, but the Finally block still rereads the font.
            If Len(AddFontStr) = 0 Then Return True

            '烧写汉字
            For kk = 0 To 2
                If ClrFlashZK_New() = False Then Continue For
                If WriteFlashZK_New() = False Then Continue For
                cc_bool = True
                Exit For
            Next
            If cc_bool = True Then
                '烧写unicode码
                cc_bool = False
                For kk = 0 To 2
                    If WriteUcode_New() = False Then Continue For
                    cc_bool = True
                    Exit For
                Next
                Return cc_bool
            End If
            Return False
        Catch ex As Exception
            Return False
        Finally
            ' Runs on every exit, including the early return and exceptions, so the cached strings
            ' and NewReWriteZK reflect what the device now holds.
            ReadUnicode()
        End Try


    End Function


    ''' <summary>
    ''' 清除flash中中文区
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ClrFlashZK_New() As Boolean
        ' Function 9 is sent with length 0 at Chinese_Addr, then with length 1 at four addresses
        ' &H800 apart; any failed frame aborts the sequence.
        If ReadWriteZiKuNew(ModAddr, 9, Chinese_Addr, 0) = False Then Return False
        For i As Integer = 0 To 3
            If ReadWriteZiKuNew(ModAddr, 9, Chinese_Addr + &H800 * i, 1) = False Then Return False
        Next
        Return True
    End Function


    Public Function WriteFlashZK_New() As Boolean
        Dim ak As UInt16
        NewByteNum = ""
        For ak = 1 To Len(AddFontStr)
            NewByteNum = NewByteNum & GetZiku(AscW(Mid(AddFontStr, ak, 1)))
        Next

        ' The length passed is the number of hex digits, twice the byte count.
        If ReadWriteZiKuNew(ModAddr, 10, Chinese_Addr, Len(NewByteNum), NewByteNum) = False Then Return False   '写入字库
        If ReadWriteZiKuNew(ModAddr, 9, Chinese_Addr, 2) = False Then Return False   '此命令用于确认校验字库

        Return True
    End Function
    ''' <summary>
    ''' 写unicode码
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function WriteUcode_New() As Boolean
        ' The code table goes first and the count word, read back by readAddFont as index 1, goes
        ' last, so the count changes only after the table was accepted.
        If ReadWriteZiKuNew(ModAddr, 10, AddFontAddr + 8, Len(AddFontUcode), AddFontUcode) = False Then Return False
        If ReadWriteData(ModAddr, 6, AddFontAddr + 1, Len(AddFontStr)) = False Then Return False   '写地址 
        Return True
    End Function


    ''' <summary>
    ''' 监控设置操作
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub monitorCheck()
        ' Each request flag is reset before it is acted on, so a request runs once even if it
        ' fails.
        If NewRestore_ZK = True Then
            NewRestore_ZK = False
            If NewZK_Write() = True Then
                MsgBox(Info(ParaSet_600R.info_Text.恢复成功), MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
            Else
                MsgBox(Info(ParaSet_600R.info_Text.恢复失败), MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
            End If
        End If

        If NewRestore_BZZK = True Then
            NewRestore_BZZK = False
            NewRestore_ZK = False

            ' Setting the count to zero empties the added-font list; a failure here is reported,
            ' but the erase is still attempted, so two messages can appear.
            If ReadWriteData(ModAddr, 6, AddFontAddr + 1, 0) = False Then
                MsgBox(Info(ParaSet_600R.info_Text.恢复失败), MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
            End If


            If ClrFlashZK_New() = True Then
                MsgBox(Info(ParaSet_600R.info_Text.恢复成功), MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
            Else
                MsgBox(Info(ParaSet_600R.info_Text.恢复失败), MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))

            End If

            ReadUnicode()
        End If
    End Sub

    ''' <summary>
    ''' 用户自定义写入之前有几种情况下要先清空。
    ''' </summary>
    ''' <remarks></remarks>
    Public Function beforeWrite()
        ' A mismatch left by checkNewFont blocks any write until the font has been rewritten.
        If NewReWriteZK = True Then
            MsgBox(Info(ParaSet_600R.info_Text.用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替), MsgBoxStyle.Critical)
            Return False
        End If

        ' When there are more characters than the capacity allows, the user is offered a full
        ' clear; this returns False whichever way ClearZK ends, so the write must be started
        ' again.
        If Len(AddFontStr) > AddFontUumMax Then
            If ClearZK() = False Then
                Return False
            Else
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' 清空字库
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ClearZK() As Boolean
        Dim i As Integer
        ' On Cancel nothing is sent, but the font is still reread below.
        Dim result2 As MsgBoxResult = MsgBox(Info(ParaSet_600R.info_Text.字库超限), MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
        If result2 = MsgBoxResult.Ok Then
            ' The count word is cleared before the flash erase, so a failed erase leaves an empty
            ' list with the old glyphs still in flash.
            If ReadWriteData(ModAddr, 6, AddFontAddr + 1, 0) = False Then
                MsgBox(Info(ParaSet_600R.info_Text.清空字库失败), MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
                Return False
            End If
            Dim flag As Boolean = False
            For i = 0 To 2
                If ClrFlashZK_New() = False Then
                    Continue For
                Else
                    flag = True
                    Exit For
                End If
            Next
            If flag = False Then
                MsgBox(Info(ParaSet_600R.info_Text.清空字库失败), MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
            Else
                MsgBox(Info(ParaSet_600R.info_Text.清空字库成功), MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
            End If

        End If
        ' The return value depends only on this reread, not on whether the clear succeeded.
        If ReadUnicode() = False Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    '''写字库函数
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub writeFont()
        Dim result As Integer
        ' NewByteNum is only filled by WriteFlashZK_New, so the write is skipped only when no
        ' glyph write was prepared and no mismatch is pending.
        If Len(NewByteNum) = 0 And NewReWriteZK = False Then
            Return
        Else
            If NewZK_Write() = True Then
            Else
                NewReWriteZK = True
                result = MsgBox(Info(ParaSet_600R.info_Text.写字库失败), MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
            End If
        End If
    End Sub

    ''' <summary>
    ''' 写表头
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub writeLanguage()
        Dim result As Integer
        If NewLangString_WriteZk = True Then
            ' The result of ClearZK is not used here; the write below goes ahead either way.
            If Len(AddFontStr) > AddFontUumMax Then
                If ClearZK() = False Then

                End If
            End If
            ProgressBarShow(80)
            ' On failure, WorkNum is reset to 0 and the completion message is not shown.
            If NewZK_Write() = False Then
                WorkNum = 0
                Return
            End If
        End If
        WorkMain_600R.SetProgressBarValue(-1)
        result = MsgBox(Info(ParaSet_600R.info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(ParaSet_600R.info_Text.提示))
    End Sub

    ''' <summary>
    ''' 字库读写操作（9:擦除/校验，10:写入，11:读取）
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadWriteZiKuNew(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As ULong, ByVal DataLeng As UShort, Optional ByVal ByteNum As String = "0", Optional ByVal ValEnable As Boolean = False, Optional ByVal StartVal As Byte = 0, Optional ByVal StopVal As Byte = 100) As Boolean
        debugPrint("#######字库操作", False)
        Dim valStep As Byte
        Dim sendLen, ii, maxLen As UShort
        Dim valRange As Byte
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteZiKu功能码" & FunNum & "起始地址" & vbTab & StartAddr & "长度" & DataLeng & "内容" & ByteNum, False)
        Dim buf(0) As Byte
        Dim sendCount As UShort = 0
        Dim retry As Byte = 3
        Dim retry2 As Byte = 3
        Dim offset As UShort = 0
        Dim totalLen As UShort = DataLeng
        On Error GoTo ErrExit
        ' Com_Hold stays True for the whole exchange and is reset at ErrExit on every exit path.
        Com_Hold = True
        Do
            If USB_Com = True Then
                ' Over USB, the address byte is replaced by a rolling sequence number from 1 to
                ' 255, and a chunk may carry 104 hex digits instead of the 52 allowed over serial.
                If YzCode = 255 Then
                    YzCode = 0
                End If
                YzCode = YzCode + 1
                Addr = YzCode
                maxLen = 104
            Else
                maxLen = 52
            End If
            ' DataLeng is in hex digits and is split into chunks of at most maxLen; a 240-digit
            ' read over USB goes out as 104, 104 and 32 digits.
            If DataLeng > maxLen Then
                sendLen = maxLen
            Else
                sendLen = DataLeng
            End If
            valStep = 0
            If ValEnable = True Then
                valRange = StopVal - StartVal
                valStep = valRange / (ByteNum.Length / maxLen)
            End If
            Do
                ReadWriteZiKuNew = False
                If Com_Err = True Then GoTo ErrExit
                ' Function 9 frame: address byte, function, 32-bit big-endian start address,
                ' 16-bit length, then the CRC low byte and high byte over the first eight bytes.
                If FunNum = 9 Then
                    ReDim buf(9)
                    buf(0) = Addr
                    buf(1) = FunNum
                    buf(2) = StartAddr >> 24
                    buf(3) = (StartAddr >> 16) And 255
                    buf(4) = (StartAddr >> 8) And 255
                    buf(5) = StartAddr And 255
                    buf(6) = sendLen >> 8
                    buf(7) = sendLen And 255
                    CRCH = 255
                    CRCL = 255
                    For ii = 0 To 7
                        Calc_CRC(buf(ii))
                    Next
                    buf(8) = CRCL
                    buf(9) = CRCH
                ElseIf FunNum = 10 Then
                    ReDim buf(7 + sendLen / 2 + 1)
                    buf(0) = Addr
                    buf(1) = FunNum
                    ' offset counts hex digits, so offset / 2 is the byte offset; the 240-digit
                    ' example addresses StartAddr, StartAddr + 52 and StartAddr + 104.
                    buf(2) = (StartAddr + offset / 2) >> 24
                    buf(3) = ((StartAddr + offset / 2) >> 16) And 255
                    buf(4) = ((StartAddr + offset / 2) >> 8) And 255
                    buf(5) = (StartAddr + offset / 2) And 255
                    ' Byte 6 is this chunk's byte count; the data bytes follow, taken from ByteNum
                    ' starting at digit offset, and then the CRC.
                    buf(6) = sendLen / 2
                    If sendLen = 0 Then
                        buf(7) = CByte("&h" & ByteNum.Substring(2 * offset, 2))
                    ElseIf sendLen / 2 >= 1 Then
                        For ii = 0 To sendLen / 2 - 1
                            buf(7 + ii) = CByte("&h" & ByteNum.Substring(2 * ii + offset, 2))
                        Next
                    End If
                    CRCH = 255
                    CRCL = 255
                    For ii = 0 To 6 + sendLen / 2
                        Calc_CRC(buf(ii))
                    Next
                    buf(7 + sendLen / 2) = CRCL
                    buf(8 + sendLen / 2) = CRCH
                ElseIf FunNum = 11 Then
                    ReDim buf(8)
                    buf(0) = Addr
                    buf(1) = FunNum
                    buf(2) = (StartAddr + offset / 2) >> 24
                    buf(3) = ((StartAddr + offset / 2) >> 16) And 255
                    buf(4) = ((StartAddr + offset / 2) >> 8) And 255
                    buf(5) = (StartAddr + offset / 2) And 255
                    buf(6) = sendLen / 2
                    CRCH = 255
                    CRCL = 255
                    For ii = 0 To 6
                        Calc_CRC(buf(ii))
                    Next
                    buf(7) = CRCL
                    buf(8) = CRCH
                End If
                ' A 50 ms pause comes before every frame, retries included.
                Thread.Sleep(50)
                If USB_Com = True Then
                    If USB_HID_600R.WriteReport(buf) = 0 Then
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteZiKuUSB发送数据失败", False)
                        GoTo ErrExit
                    End If
                Else
                    COM.WriteTimeout = 2000
                    COM.ReadTimeout = 2000
                    COM.DiscardOutBuffer()
                    COM.DiscardInBuffer()
                    COM.Write(buf, 0, buf.Length)
                End If
                debugPrint("Send  : " & Format(Now, "yyyy-MM-dd HH:mm:ss.fff"), False)
                ReDim buf(9)
                ' A read reply echoes the 7-byte header, followed by the data bytes and a two-byte
                ' CRC; replies to the other functions are 11 bytes long.
                If FunNum = 11 Then
                    ReDim buf(7 + sendLen / 2 + 1)
                Else
                    ReDim buf(10)
                End If
                If USB_Com = True Then
                    Tmr_Rxd_Flag = False
                    Tmr_Rxd.Interval = 300
                    Tmr_Rxd.Enabled = True
                    ' Polls until ReadReport succeeds or Tmr_Rxd_Flag is set by the 300 ms timer
                    ' armed above; DoEvents keeps the UI and the timer running.
                    Do While Not Tmr_Rxd_Flag
                        Application.DoEvents()
                        If USB_HID_600R.ReadReport(buf) Then
                            Application.DoEvents()
                            Exit Do
                        End If
                        If Tmr_Rxd_Flag = True Then
                            Application.DoEvents()
                            Exit Do
                        End If
                        Application.DoEvents()
                    Loop
                    Tmr_Rxd.Enabled = False
                Else
                    Tmr_Rxd_Flag = False
                    Tmr_Rxd.Interval = 1000
                    Tmr_Rxd.Enabled = True
                    Do While Not Tmr_Rxd_Flag
                        ' A serial reply is taken only when exactly the expected number of bytes
                        ' is waiting; otherwise buf stays as freshly cleared zeros and fails the
                        ' checks below.
                        If COM.BytesToRead = buf.Length Then Exit Do
                        Application.DoEvents()
                    Loop
                    Tmr_Rxd.Enabled = False
                    If COM.BytesToRead = buf.Length Then
                        COM.Read(buf, 0, buf.Length)
                        COM.DiscardInBuffer()
                    Else
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "数据失败Com口没有回数据", False)
                    End If
                End If
                debugPrint("Resver  : " & Format(Now, "yyyy-MM-dd HH:mm:ss.fff"), False)
                ' The CRC is checked over all but the last two bytes before the data bytes 7
                ' onward are appended to readzkList.
                If FunNum = 11 Then
                    CRCH = 255
                    CRCL = 255
                    For ii = 0 To buf.Length - 3
                        Calc_CRC(buf(ii))
                    Next
                    If buf(buf.Length - 2) = CRCL And buf(buf.Length - 1) = CRCH Then
                        For ii = 7 To buf.Length - 3
                            readzkList.Add(buf(ii))
                        Next
                        Exit Do
                    End If
                ElseIf buf(6) = 2 And buf(7) = 85 And buf(8) = 170 Then
                    Exit Do
                End If
                ' Reads and erases get up to three retries of the same chunk; a bad reply to a
                ' write ends the whole call at once.
                If retry > 0 Then
                    If FunNum = 10 Then GoTo ErrExit
                    retry = retry - 1
                Else
                    GoTo ErrExit
                End If
            Loop
            ReadWriteZiKuNew = True
            If DataLeng > maxLen Then
                offset = offset + maxLen
                DataLeng = DataLeng - maxLen
            Else
                Exit Do
            End If
        Loop
        ReadWriteZiKuNew = True
ErrExit:
        ' ComData_Err mirrors the result; an error raised inside arrives here through On Error
        ' with the result still False.
        If ReadWriteZiKuNew = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
    End Function
End Module
