' Prepares the device's text resources and writes them to flash over a serial, USB or TCP link:
' menu text, a list of character codes, and 24-byte glyph bitmaps read from a font file in the
' program folder. WriteZiKu and string_Conversion_A turn display strings into hex codes and
' collect characters that need their own glyphs in ZK.StrWord (firmware below 16) or AddFontStr,
' setting ZK.WriteNewChinese. string_Conversion_B undoes that packing from configuration
' registers. WriteFlashZK sends no unlock or erase of its own, so ClrFlashZK, run with the same
' flags, has to come first. Flash steps in the older path go through ReadWriteZiKu, and any failed
' step makes its caller set WorkNum to 0 and stop.
Imports System
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports NorleNix.Common

Public Module Mod_RWWord600R
    ''' <summary>
    ''' Every member except Reserve is Shared, so all methods here read and write one global copy of
    ''' this state.
    ''' </summary>
    Public Structure ZK
        Public Shared MenuString As String
        Public Shared StrWord As String
        Public Shared StrWordUcode As String
        ''' <summary>
        ''' From 256 upward, WriteFlashZK renders only characters 257 to 341 of StrWord and writes
        ''' them to the last glyph page.
        ''' </summary>
        Public Shared StrDefaultNum As UShort

        Public Shared ZK_Num_FixedHZ As Integer
        Public Shared ZK_Num_CountHZ As Integer
        ''' <summary>
        ''' The methods below use these addresses as literals, not through these constants, so a
        ''' change here must be repeated there: 0x8038000 for MenuString, 0x803C000 for the code
        ''' list, 0x803C800 for glyphs and 0x803E800 for the WriteOther page.
        ''' </summary>
        Public Const ChineseUcodeRead_Addr As ULong = &H4E20
        Public Const StringPosition_Addr As ULong = &H8038000
        Public Const ChineseUcodeWrite_Addr As ULong = &H803C000
        Public Const ChinesePoint_Addr As ULong = &H803C800
        Public Const OtherChar_Addr As ULong = &H803E800
        Public Shared WStrWordUcodeFlag As Boolean
        ''' <summary>
        ''' Set by WriteZiKu and string_Conversion_A when they meet a glyph character. ClrFlashZK
        ''' and WriteFlashZK test it before WriteOther, so when both are True only the glyph pages
        ''' are handled.
        ''' </summary>
        Public Shared WriteNewChinese As Boolean
        Public Shared WritingLang As Boolean    '正在写语言 方便不发送串口数据
        Public Shared WritingZK As Boolean   '正在写字库
        Public Shared LanguagePath As String
        Public Shared LanguageNameStr As String
        ''' <summary>
        ''' Stays True from the start of WriteFlashZK to its normal end; an early exit after a
        ''' failed transfer leaves it True.
        ''' </summary>
        Public Shared NowWriteZK As Boolean
        Public Shared WriteZiKuFlag As Boolean = True
        Public Shared WriteOther As Boolean = False
        ''' <summary>
        ''' Shared scratch text. WriteFlashZK fills it with glyph hex, the firmware 16 and later
        ''' path of WriteZiKu appends the new characters themselves, and several methods clear it.
        ''' </summary>
        Public Shared ByteNum As String = ""
        Public Reserve As Integer

    End Structure

    ''' <summary>
    ''' Unlocks the glyph area and erases the pages WriteFlashZK will write. Normally that is all
    ''' four 2 KB pages from 0x803C800. When StrDefaultNum &gt;= 256 it is only the last one, at
    ''' 0x803C800 + 3 × 2048 = 0x803E000. With WriteOther it erases the single page at 0x803E800.
    ''' Any failed step sets WorkNum to 0 and stops.
    ''' </summary>
    Sub ClrFlashZK()
        Dim i As Integer
        If ZK.WriteNewChinese = True Then
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ClrFlashZK解锁", False)     '解锁
            ' With function 9, ReadWriteZiKu puts its last argument into the frame's length field.
            ' The calls here pass 0, 1 and 2 for the steps their comments call unlock, erase and
            ' lock, and only the base address is unlocked before the page erases.
            If Not ReadWriteZiKu(0, 9, &H803C800, 0) Then
                WorkNum = 0 : Exit Sub
            Else
                For i = 0 To 3
                    If ZK.StrDefaultNum >= 256 And i < 3 Then
                    Else
                        '擦除
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ClrFlashZK擦除", False)
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ClrFlashZK擦除" & "&H803C800 + " & i & " 后2k ", False)
                        ' Page addresses step by 2048: i = 1 gives 0x803D000 and i = 2 gives
                        ' 0x803D800.
                        If Not ReadWriteZiKu(0, 9, &H803C800 + 2048 * i, 1) Then
                            WorkNum = 0 : Exit Sub     '擦除汉字所存地址以后的
                        End If
                    End If
                Next i
            End If

        ElseIf ZK.WriteOther = True Then
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ClrFlashZK解锁", False)     '解锁
            If Not ReadWriteZiKu(0, 9, &H803E800, 0) Then
                WorkNum = 0 : Exit Sub
            Else
                '擦除
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ClrFlashZK擦除", False)
                If Not ReadWriteZiKu(0, 9, &H803E800, 1) Then
                    WorkNum = 0 : Exit Sub     '擦除汉字所存地址以后的
                Else
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the glyph bytes for ZK.StrWord to the pages ClrFlashZK erased and then locks those
    ''' pages. With WriteOther set instead, it writes ZK.ByteNum, which must already hold hex text,
    ''' to 0x803E800. A failed transfer sets WorkNum to 0 and returns at once.
    ''' </summary>
    Sub WriteFlashZK()
        Dim i As UShort
        ZK.NowWriteZK = True
        If ZK.WriteNewChinese = True Then
            ZK.ByteNum = ""

            ' At most 341 characters are rendered: 341 × 24 = 8184 bytes, which fits in the 4 ×
            ' 2048 = 8192 bytes of the four pages. Characters past 341 are skipped and raise no
            ' error.
            For i = 1 To Len(ZK.StrWord)
                If i > 341 Then
                Else
                    If ZK.StrDefaultNum >= 256 And i <= 256 Then
                    Else
                        ' GetZiku always returns 48 hex digits, one 24-byte glyph, so ByteNum
                        ' grows by 48 digits per character rendered.
                        ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid(ZK.StrWord, i, 1)))
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff ") & "发现新字 " & Mid(ZK.StrWord, i, 1), False)
                    End If
                End If
            Next i

            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "WriteFlashZK写汉字", False)
            If ZK.StrDefaultNum >= 256 Then
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ClrFlashZK写入起始" & "&H803C800 + 6k ", False)
            Else
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ClrFlashZK写入起始" & "&H803C800 ", False)
            End If
            ' 4080 hex digits are 2040 bytes, 85 glyphs of 24 bytes, which fits one 2048-byte
            ' page. Written to the last page alone, glyphs beyond that are dropped.
            If ZK.StrDefaultNum >= 256 And Len(ZK.ByteNum) > 4080 Then
                ZK.ByteNum = ZK.ByteNum.Substring(0, 4080)
            End If

            ' The byte count is half the hex length. Ten new characters make 480 digits and 240
            ' bytes: one frame over serial, five over USB. The offset 6 × 1024 equals 3 × 2048,
            ' the start of the last page.
            If Not ReadWriteZiKu(0, 10, (IIf(ZK.StrDefaultNum >= 256, &H803C800 + 6 * 1024, &H803C800)), Len(ZK.ByteNum) / 2, ZK.ByteNum) Then
                WorkNum = 0 : Exit Sub
            Else
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "WriteFlashZK写汉字加锁", False)
                ' This loop locks the same pages that the erase loop in ClrFlashZK covered, so the
                ' two loops must keep the same skip rule.
                For i = 0 To 3
                    If ZK.StrDefaultNum >= 256 And i < 3 Then
                    Else
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ClrFlashZK擦除", False)
                        If Not ReadWriteZiKu(0, 9, &H803C800 + 2048 * i, 2) Then
                            WorkNum = 0 : Exit Sub     '加锁
                        End If
                    End If
                Next i


            End If






        ElseIf ZK.WriteOther = True Then
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "WriteFlashZK写字符", False)
            ' ReadWriteZiKu reads this text two hex digits per byte, so ZK.ByteNum has to hold
            ' hex, and its length divided by two is the byte count.
            If Not ReadWriteZiKu(0, 10, &H803E800, Len(ZK.ByteNum) / 2, ZK.ByteNum) Then
                WorkNum = 0 : Exit Sub
            Else
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "WriteFlashZK写字符加锁", False)
                If Not ReadWriteZiKu(0, 9, &H803E800, 2) Then
                    WorkNum = 0 : Exit Sub
                End If
            End If



        End If
        ZK.ByteNum = ""
        ZK.NowWriteZK = False
    End Sub

    ''' <summary>
    ''' Returns one glyph as 48 uppercase hex digits. Two code points have built-in patterns and
    ''' codes below &amp;H3000 give zeros. Other codes are read from hzk12f_600P.dat at 24 bytes per
    ''' code, counted from &amp;H3000. A missing file, an offset past the file's end or any
    ''' exception also yields zeros.
    ''' </summary>
    Function GetZiku(ByVal StrUcode As UShort) As String
        Dim TXT As String
        Dim GetValue() As Byte
        Dim GetValue1() As Byte
        Dim CodeRam As New StringBuilder()
        Dim SegCode_RAM(47), SegCode_Flash(47) As String   '段码
        Dim Buff(23) As Byte
        Dim N As Integer
        Dim Point_AF As UInteger
        Dim j As Byte
        Dim FStrDefaultNum_15_8 As Byte
        Dim FStrDefaultNum_7_0 As Byte
        Try
            If StrUcode = &H2103 Then                       '代表百分号 8451
                Return "020502F804020202040E8000000000000102020202010000"
            ElseIf StrUcode = &H2109 Then                       '代表摄氏度° 8457
                Return "0609090601FF212173070000000000000407040000000000"
            Else
                FStrDefaultNum_15_8 = ((StrUcode And &HFF00&) / 256) And &HFF    '15-8
                FStrDefaultNum_7_0 = StrUcode And &HFF&  '7-0
                If StrUcode < &H3000 Then
                    Return "000000000000000000000000000000000000000000000000"
                End If
                ' Example: code &H4E00 gives (&H4E00 − &H3000) × 24 = 7680 × 24 = 184320, the byte
                ' offset of its glyph in the file.
                Point_AF = (StrUcode - &H3000) * 24

                Dim Path As String = Application.StartupPath() & "\hzk12f_600P.dat"
                Dim TemPath() As Byte
                ' The whole file is read into memory on every call, which means once per character
                ' written. A start offset inside the file but fewer than 24 bytes from its end
                ' makes the copy below throw, and the Catch then returns zeros.
                If System.IO.File.Exists(Path) Then
                    Dim F As New FileStream(Path, FileMode.Open, FileAccess.Read)    '答应导入路径文件 
                    Dim size As Long = F.Length
                    ReDim TemPath(size - 1)
                    F.Read(TemPath, 0, TemPath.Length)    '缓存到数组中
                    F.Close()    '关闭文件
                    If Point_AF >= TemPath.Length Then
                        Return "000000000000000000000000000000000000000000000000"

                    End If
                Else
                    ' The message box appears once for every character requested while the file is
                    ' missing, and writing goes on with blank glyphs.
                    MsgBox(Info(ParaSet_600R.info_Text.缺少字库文件_请与厂家联系))
                    Return "000000000000000000000000000000000000000000000000"
                End If

                ReDim GetValue1(23)
                N = 0
                For N = 0 To 23
                    Buff(N) = TemPath(Point_AF + N)
                    GetValue1(N) = TemPath(Point_AF + N)
                Next

                ' Each byte becomes exactly two digits because single digits get a leading 0.
                For j = 0 To 23
                    If Len(Hex(GetValue1(j))) = 1 Then
                        CodeRam.Append("0" & Hex(GetValue1(j)))
                    ElseIf Len(Hex(GetValue1(j))) = 2 Then
                        CodeRam.Append(Hex(GetValue1(j)))
                    End If
                Next
                Return CodeRam.ToString

            End If
        Catch ex As Exception
            Return "000000000000000000000000000000000000000000000000"
        End Try
    End Function

    ''' <summary>
    ''' Reports the character count, then writes each character's UTF-16 code, two bytes apiece, to
    ''' the page at 0x803C000. It clears WStrWordUcodeFlag and sets ComCmd.ReadUcode only when no
    ''' flash step failed.
    ''' </summary>
    Sub WriteUcode()
        Dim i, C1, C2, C3 As Integer
        Dim Ucode As String
        ' Uses the same 341-character limit as WriteFlashZK, so the code list and the glyphs cover
        ' the same characters.
        If Len(ZK.StrWord) > 341 Then ZK.StrWord = ZK.StrWord.Substring(0, 341)

        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "WriteUcode写入汉字的个数", False)
        ' The count goes to address &H4E21, one above ZK.ChineseUcodeRead_Addr, through
        ' ReadWriteData.
        ReadWriteData(0, 6, &H4E21, Len(ZK.StrWord), 0, -1, 100)   '被查询汉字数置为当前汉字总数
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "WriteUcode写Ucode码", False)

        ZK.StrWordUcode = ""
        Ucode = ""
        '***************************************************for 高位低位互换**************************
        '   具体高位低位互换地位
        For i = 1 To Len(ZK.StrWord)
            ' Each code becomes four hex digits, and then its two bytes swap so the low byte comes
            ' first: U+4E2D gives "4E2D" and then "2D4E".
            Ucode = Right("0000" & Hex(AscW(Mid(ZK.StrWord, i, 1))), 4)
            Ucode = Right(Ucode, 2) & Left(Ucode, 2)
            ZK.StrWordUcode = ZK.StrWordUcode & Ucode
        Next i

        ' An empty StrWord skips every flash step but still reaches the flag updates at the end.
        If Len(ZK.StrWordUcode) > 0 Then
            ' Pages to erase, rounded up. At most 341 × 2 = 682 bytes can arise, which makes C1
            ' equal to 1.
            C1 = ((Len(ZK.StrWordUcode) / 2) \ 2048)    '需要擦除扇区总数
            If Len(ZK.StrWordUcode) / 2 Mod 2048 <> 0 Then C1 = C1 + 1 '不成整数，则查询扇区总数+1
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "WriteUcode解锁", False)
            If Not ReadWriteZiKu(0, 9, &H803C000, 0) Then
                WorkNum = 0 : Exit Sub   '解锁
            Else
                '擦除
                For i = 0 To C1 - 1
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "WriteUcode擦除", False)
                    If Not ReadWriteZiKu(0, 9, &H803C000 + i * 2048, 1) Then
                        WorkNum = 0 : Exit Sub     '擦除汉字所存地址以后的
                    End If
                Next i

                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "WriteUcode写数据", False)
                If Not ReadWriteZiKu(0, 10, &H803C000, Len(ZK.StrWordUcode) / 2, ZK.StrWordUcode) Then
                    '这一步不一定能成功 要么利用保存的起始地址来重新再写 要么FLASH全部写入完再集中烧一遍要写的所有 
                    MsgBox(Info(ParaSet_600R.info_Text.写入数据失败), MsgBoxStyle.OkOnly, Info(ParaSet_600R.info_Text.提示)) : debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff@@@@@@@@@@@@@@@@@@@@@@@@") & "WriteUcode写入数据失败", False) : WorkNum = 0 : Exit Sub
                Else
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "WriteUcode加锁", False)
                    If Not ReadWriteZiKu(0, 9, &H803C000, 2) Then '加锁
                        WorkNum = 0 : Exit Sub
                    End If
                End If
            End If
        End If
        ZK.WStrWordUcodeFlag = False
        ComCmd.ReadUcode = True
    End Sub

    ''' <summary>
    ''' Erases as many 2 KB pages from 0x8038000 as ZK.MenuString needs and writes it there.
    ''' Firmware 16 and later uses ReadWriteZiKuNew and sets progress to 10 and then 50. Older
    ''' firmware uses ReadWriteZiKu and reports completion in a message box.
    ''' </summary>
    Sub WriteFlashString()
        ' Strips the letter V and the dots from the version text, so "V1.6" becomes 16. The same
        ' test in WriteZiKu and both conversion routines makes them all choose the same format.
        Dim ControlSoftVersionNumber = Integer.Parse(ContrMonitorSofVersion.Replace("V", "").Replace(".", ""))
        If ControlSoftVersionNumber >= 16 Then
            Dim j0 As Integer
            Dim j1, j2, j3 As Integer
            ''20210321  用于处理再次使能模块配置字库串口核对失败或其他原因后重新使能 跳转此处之前字库并没有擦除或写入，不再重复操作字库

            j0 = Len(ZK.MenuString) / 2 / 2048  '需要擦除扇区总数
            ' j0 is a Double stored in an Integer, which VB rounds to the nearest whole number.
            ' For an exact multiple, 8192 digits make 4096 bytes, j0 is 2 and pages 0 and 1 are
            ' erased. Otherwise the loop runs up to j0: 5000 digits make 2500 bytes, j0 is 1, and
            ' pages 0 and 1 are erased.
            If Len(ZK.MenuString) / 2 Mod 2048 = 0 Then   '这明明是2048个字符为一个扇区
                If Not ReadWriteZiKuNew(0, 9, &H8038000, 0, "0", False, 0, 100) Then
                    WorkNum = 0 : Exit Sub   '解锁
                Else
                    For j1 = 0 To j0 - 1
                        If Not ReadWriteZiKuNew(0, 9, &H8038000 + j1 * 2048, 1, "0", False, 0, 100) Then
                            WorkNum = 0 : Exit Sub   '擦除
                        End If
                    Next j1
                End If
            Else
                If Not ReadWriteZiKuNew(0, 9, &H8038000, 0, "0", False, 0, 100) Then
                    WorkNum = 0 : Exit Sub   '解锁
                Else
                    For j2 = 0 To j0 - 0
                        If Not ReadWriteZiKuNew(0, 9, &H8038000 + j2 * 2048, 1, "0", False, 0, 100) Then
                            WorkNum = 0 : Exit Sub   '擦除
                        End If
                    Next j2
                End If
            End If
            ProgressBarShow(10)
            ' This branch passes the count of hex digits as the length, while the older branch
            ' below passes half of it.
            If Not ReadWriteZiKuNew(0, 10, &H8038000, Len(ZK.MenuString), ZK.MenuString, False, 0, 100) Then
                MsgBox(Info(ParaSet_600R.info_Text.写入数据失败)) : debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff@@@@@@@@@@@@@@@@@@@@@@@@") & "WriteFlashString写入数据失败", False) : WorkNum = 0 : Exit Sub
            Else
            End If
            ProgressBarShow(50)
        Else
            Dim j0 As Integer
            Dim j1, j2, j3 As Integer
            j0 = Len(ZK.MenuString) / 2 / 2048  '需要擦除扇区总数
            If Len(ZK.MenuString) / 2 Mod 2048 = 0 Then   '这明明是2048个字符为一个扇区
                If Not ReadWriteZiKu(0, 9, &H8038000, 0) Then
                    WorkNum = 0 : Exit Sub   '解锁
                Else
                    For j1 = 0 To j0 - 1
                        If Not ReadWriteZiKu(0, 9, &H8038000 + j1 * 2048, 1) Then
                            WorkNum = 0 : Exit Sub   '擦除
                        End If
                    Next j1
                End If
            Else
                If Not ReadWriteZiKu(0, 9, &H8038000, 0) Then
                    WorkNum = 0 : Exit Sub   '解锁
                Else
                    For j2 = 0 To j0 - 0
                        If Not ReadWriteZiKu(0, 9, &H8038000 + j2 * 2048, 1) Then
                            WorkNum = 0 : Exit Sub   '擦除
                        End If
                    Next j2
                End If
            End If
            ' ReadWriteZiKu cuts the byte count, half the hex length, into 240-byte frames, or
            ' 52-byte frames over USB.
            If Not ReadWriteZiKu(0, 10, &H8038000, Len(ZK.MenuString) / 2, ZK.MenuString) Then
                MsgBox(Info(ParaSet_600R.info_Text.写入数据失败), MsgBoxStyle.OkOnly, Info(ParaSet_600R.info_Text.提示)) : debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff@@@@@@@@@@@@@@@@@@@@@@@@") & "WriteFlashString写入数据失败", False) : WorkNum = 0 : Exit Sub
            Else
                ' On older firmware the progress reset and the clearing of ByteNum happen only
                ' after a successful write.
                SetProgressBarValue(-1)
                MsgBox(Info(ParaSet_600R.info_Text.模块配置写入完成))
                ZK.ByteNum = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Registers any new glyph characters in both descriptions, then packs description 1 into
    ''' BigConfig_3400 entries 15 to 24 and description 2 into entries 25 to 34. On firmware 16 and
    ''' later, string_Conversion_A only looks characters up, so WriteZiKu must run first or those
    ''' characters come out as spaces.
    ''' </summary>
    Sub Config_string_Conversion_A()
        ZK.ByteNum = ""
        WriteZiKu(Config_string.控制器描述1, True)    '按格式转成UCODE
        string_Conversion_A(Config_string.控制器描述1, BigConfig_3400, 15)
        WriteZiKu(Config_string.控制器描述2, True)    '按格式转成UCODE
        string_Conversion_A(Config_string.控制器描述2, BigConfig_3400, 25)
    End Sub

    ''' <summary>
    ''' Turns one display string into a 22-byte hex field appended to ZK.MenuString. With LabelStr
    ''' True it only records new glyph characters. Older firmware keeps glyph characters in
    ''' ZK.StrWord and codes them as &amp;HFA00 plus their index. Firmware 16 and later checks
    ''' CommonStr and then AddFontStr, coding from &amp;HFA00 or &amp;HF000.
    ''' </summary>
    Sub WriteZiKu(ByVal DataGridstr As String, Optional ByVal LabelStr As Boolean = False)
        Dim V As Integer
        Dim ControlSoftVersionNumber = Integer.Parse(ContrMonitorSofVersion.Replace("V", "").Replace(".", ""))
        If ControlSoftVersionNumber < 16 Then
            Dim st_c As String
            Dim Stra_c As Integer
            Dim cha_c As Integer
            Dim Len_c As String
            Dim XH_c As Integer
            Dim i As Integer
            Dim str_Value_CHAR As String
            Dim JS_Loop As Integer
            str_Value_CHAR = ""
            If Len(DataGridstr) > 0 Then
                ' The 22-byte limit is counted in Encoding.Default bytes, not in characters.
                Stra_c = System.Text.Encoding.Default.GetBytes(DataGridstr).Length
                debugPrint("字符长度是" & Stra_c, False)
                ' Keeps the longest prefix of at most 22 bytes, trying prefixes from 11 characters
                ' up. A prefix of exactly 22 bytes is kept; one over 22 loses its last character.
                ' Example: twelve two-byte characters make 24 bytes, so the 11-character prefix of
                ' 22 bytes is kept.
                If Stra_c > 22 Then
                    For i = 11 To 22 Step 1
                        Dim gj As Integer
                        gj = System.Text.Encoding.Default.GetBytes(Left(DataGridstr, i)).Length()
                        If gj = 22 Then
                            DataGridstr = Left(DataGridstr, i)
                            Exit For
                        ElseIf gj > 22 Then
                            DataGridstr = Left(DataGridstr, i - 1)
                            Exit For
                        End If
                    Next
                Else
                    ' Pads to 22 bytes: a 2-byte text gets spaces for i = 2 to 21, twenty in all.
                    If Not LabelStr Then       ' 补空格，用于文本框的自动换行
                        For i = Stra_c To 21
                            DataGridstr = DataGridstr & " "
                        Next i
                    End If
                End If
                For XH_c = 1 To Len(DataGridstr)
                    st_c = Mid(DataGridstr, XH_c, 1)
                    ' A character counts as a glyph character when its code is &HF7 or more and
                    ' its Asc is not 128. Other characters are written as their Asc byte.
                    If Asc(st_c) < 0 Or AscW(st_c) >= 128 Then
                        If Asc(st_c) = 128 Or AscW(st_c) < &HF7 Then '判断是否为中文
                        Else                                        '则为中文
                            ' Each character is stored only once, so its 1-based position in
                            ' StrWord serves as its lasting index.
                            If (InStr(ZK.StrWord, st_c, CompareMethod.Text) = 0) Then
                                ZK.StrWord = ZK.StrWord & st_c
                                ZK.WriteNewChinese = True
                            End If
                        End If
                    End If
                    If Not LabelStr Then
                        If InStr(ZK.StrWord, st_c, CompareMethod.Text) > 0 Then
                            ' Index n is written as Hex(n + 63999): the first character gives FA00
                            ' and the fifth gives FA04, four digits that take two of the 22 bytes.
                            str_Value_CHAR = str_Value_CHAR & Hex(InStr(ZK.StrWord, st_c, CompareMethod.Text) + 64000 - 1)
                        Else
                            str_Value_CHAR = str_Value_CHAR & Right("0" & Hex(Asc(st_c)), 2)
                        End If
                    End If
                Next
            Else
                If Not LabelStr Then       ' 空格
                    For JS_Loop = 1 To 22
                        str_Value_CHAR = str_Value_CHAR & "20"
                    Next
                End If
            End If
            If Not LabelStr Then
                ' Caps the field at 44 hex digits, so each call adds at most 22 bytes to
                ' MenuString.
                If str_Value_CHAR.Length > 20 * 2 + 4 Then
                    str_Value_CHAR = Left(str_Value_CHAR, 20 * 2 + 4)
                End If
                debugPrint(str_Value_CHAR, False)
                ZK.MenuString = ZK.MenuString & str_Value_CHAR
            End If
        Else
            Dim str_Value_CHAR As String
            Dim Stra_c As Integer
            Dim cha_c As String
            Dim Len_c As String
            Dim XH_c As Integer
            Dim XH_c2, XH_c25 As Integer
            Dim i As Integer
            str_Value_CHAR = ""
            Stra_c = 0
            ' Same 22-byte truncation as above, except that the prefix scan starts at 10
            ' characters.
            V = System.Text.Encoding.Default.GetBytes(DataGridstr).Length
            If V > 22 Then
                For i = 10 To 22 Step 1
                    V = System.Text.Encoding.Default.GetBytes(Left(DataGridstr, i)).Length
                    If V = 22 Then
                        DataGridstr = Left(DataGridstr, i)
                        Exit For
                    ElseIf V > 22 Then
                        DataGridstr = Left(DataGridstr, i - 1)
                        Exit For
                    End If
                Next
            Else
                If Not LabelStr Then       ' 补空格，用于文本框的自动换行
                    For i = V To 21
                        DataGridstr = DataGridstr & " "
                    Next i
                End If
            End If
            If Len(DataGridstr) > 0 Then
                XH_c2 = 1
                ' Walks 22 byte slots; once the text runs out, the remaining slots take spaces.
                For XH_c25 = 1 To 22 Step 1
                    If Len(DataGridstr) < XH_c2 Then
                        cha_c = " "
                    Else
                        cha_c = Mid(DataGridstr, XH_c2, 1)
                        XH_c2 = XH_c2 + 1
                    End If
                    ' This path treats codes of &HF0 or more as glyph characters, a lower bound
                    ' than the &HF7 used by older firmware.
                    If Asc(cha_c) < 0 Or AscW(cha_c) >= 128 Then '判断是否为中文
                        If Asc(cha_c) = 128 Or AscW(cha_c) < &HF0 Then
                            Stra_c = Stra_c + 1
                        Else                                        '则为中文
                            ' A glyph character uses two slots, so the loop counter takes an extra
                            ' step. Stra_c counts bytes used, and when only one byte is left
                            ' (Stra_c = 21) the character becomes a space.
                            XH_c25 = XH_c25 + 1
                            If Stra_c = 21 Then
                                cha_c = " "
                                Stra_c = Stra_c + 1
                            Else
                                Stra_c = Stra_c + 2
                                ' A new character is appended to AddFontStr, its code to
                                ' AddFontUcode and the character itself to ZK.ByteNum. A character
                                ' already in either string is not added again.
                                If InStr(CommonStr, cha_c, CompareMethod.Binary) = 0 And InStr(AddFontStr, cha_c, CompareMethod.Binary) = 0 Then
                                    AddFontStr = AddFontStr + cha_c

                                    ' Adding &H10000 forces five hex digits, and Mid from position
                                    ' 2 keeps the last four with zero padding: &H4E2D becomes
                                    ' "14E2D" and then "4E2D".
                                    AddFontUcode = AddFontUcode + Mid(Hex(AscW(cha_c) + &H10000), 2, 4)
                                    ZK.ByteNum = ZK.ByteNum & cha_c
                                End If
                                ZK.WriteNewChinese = True
                            End If
                        End If
                    Else
                        Stra_c = Stra_c + 1
                    End If
                    If Not LabelStr Then
                        ' CommonStr is checked first. Its index n gives Hex(63999 + n), starting
                        ' at FA00, while AddFontStr index n gives Hex(61439 + n), starting at
                        ' F000.
                        If InStr(CommonStr, cha_c, CompareMethod.Binary) > 0 Then                '+64000
                            ZK.MenuString = ZK.MenuString & Hex((InStr(CommonStr, cha_c, CompareMethod.Binary) + 64000 - 1))
                        ElseIf InStr(AddFontStr, cha_c, CompareMethod.Binary) > 0 Then      'AddFontStr 添加的字符，通过解析获取到Asc2，证明target添加字符 +61440
                            ZK.MenuString = ZK.MenuString & Hex((InStr(AddFontStr, cha_c, CompareMethod.Binary) + 61440 - 1))
                        Else
                            ZK.MenuString = ZK.MenuString & Hex(Asc(cha_c))
                        End If
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Packs a description into ten 16-bit registers starting at config.ConfigList(N), with the
    ''' first byte of each pair in the low half. Empty input fills all ten with &amp;H2020.
    ''' </summary>
    Sub string_Conversion_A(ByVal inString As String, ByRef config As BigConfig, ByVal N As UShort) ' As String

        Dim ControlSoftVersionNumber = Integer.Parse(ContrMonitorSofVersion.Replace("V", "").Replace(".", ""))
        If ControlSoftVersionNumber < 16 Then
            Dim StrWord As String
            Dim i As Short
            Dim Point As Integer

            StrWord = ""
            If Len(inString) > 0 Then
                For i = 1 To Len(inString)
                    Dim c As String
                    c = Mid(inString, i, 1)
                    ' A character with code 250 or more, or with a negative Asc, is coded through
                    ' ZK.StrWord. If it is missing, it is appended first and WriteNewChinese is
                    ' set.
                    If AscW(c) >= 250 Or Asc(c) < 0 Then
                        Point = InStr(ZK.StrWord, c, CompareMethod.Text)

                        If Point > 0 Then
                            StrWord = StrWord & Hex((64000 + Point - 1))
                        Else                             '必须要有一个变量取记，区分整数 和字的起始点，否则会出错。
                            ZK.StrWord = ZK.StrWord & c
                            Point = InStr(ZK.StrWord, c, CompareMethod.Text)
                            StrWord = StrWord & Hex((64000 + Point - 1))
                            ZK.WriteNewChinese = True
                        End If
                    Else
                        StrWord = StrWord & Right("0" & Hex(Asc(c)), 2)           '必须用“8”这个转换，否则出错
                    End If
                Next i
                ' Pads with spaces (20) up to 20 bytes. Longer text is not cut here, but the
                ' packing loop reads only its first 40 digits.
                If Len(StrWord) / 2 < 20 Then
                    For i = (Len(StrWord) / 2 + 1) To 20 Step 1
                        StrWord = StrWord + "20"
                    Next i
                End If
                For i = 0 To 9
                    ' Register i gets bytes 2i and 2i+1, with the second byte high: "A" then "B"
                    ' (41 42) give &H4241.
                    config.ConfigList(N + i).IndataValue = Val("&H" + Mid(StrWord, i * 4 + 1 + 2, 2)) * 256 + Val("&H" + Mid(StrWord, i * 4 + 1, 2))
                Next

            Else
                ' 处理第一次配置保存时，0x08083800扇区（包括控制器标识，序列号，版本号等）未擦除，读该扇区的数据可能为0xff
                For i = 0 To 9
                    config.ConfigList(N + i).IndataValue = &H2020
                Next
            End If
        Else
            Dim StrWord As String
            Dim i As Short
            Dim Point As Integer
            StrWord = ""
            If Len(inString) > 0 Then
                Dim ucodeList = New List(Of Byte)
                For i = 1 To Len(inString)
                    Dim c As String
                    c = Mid(inString, i, 1)
                    ' Here the character must already be in CommonStr or AddFontStr; one found in
                    ' neither is stored as two spaces.
                    If AscW(c) >= 250 Or Asc(c) < 0 Then
                        Point = InStr(CommonStr, c, CompareMethod.Binary)
                        If Point > 0 Then
                            ' The code 64000 + Point − 1 goes in high byte first, so the first
                            ' CommonStr character gives FA, 00.
                            StrWord = (64000 + Point - 1)
                            ucodeList.Add(StrWord >> 8)
                            ucodeList.Add(StrWord And 255)
                        Else
                            Point = InStr(AddFontStr, c, CompareMethod.Binary)
                            If Point > 0 Then
                                StrWord = (61440 + Point - 1)
                                ucodeList.Add(StrWord >> 8)
                                ucodeList.Add(StrWord And 255)
                            Else
                                ucodeList.Add(32)
                                ucodeList.Add(32)
                            End If
                        End If
                    Else
                        ucodeList.Add(Asc(c))
                    End If
                Next i
                If ucodeList.Count = 0 Then
                    For i = 0 To (20 / 2) - 1
                        config.ConfigList(N + i).IndataValue = &H2020
                    Next
                Else
                    ' Short lists are padded with spaces to 20 bytes, and bytes beyond the 20th
                    ' are ignored by the loop below.
                    If ucodeList.Count < 20 Then
                        For i = ucodeList.Count To 19
                            ucodeList.Add(32)
                        Next
                    End If
                    For i = 0 To (20 / 2) - 1
                        config.ConfigList(N + i).IndataValue = ucodeList(2 * i) + (ucodeList(2 * i + 1) * 256)
                    Next
                End If
            Else
                ' 处理第一次配置保存时，0x08083800扇区（包括控制器标识，序列号，版本号等）未擦除，读该扇区的数据可能为0xff
                For i = 0 To (20 / 2) - 1
                    config.ConfigList(N + i).IndataValue = &H2020
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the reverse of Config_string_Conversion_A and rebuilds both descriptions from entries
    ''' 15 and 25 of BigConfig_3400.
    ''' </summary>
    Sub Config_string_Conversion_B()
        Config_string.控制器描述1 = string_Conversion_B(BigConfig_3400, 15)
        Config_string.控制器描述2 = string_Conversion_B(BigConfig_3400, 25)
    End Sub

    ''' <summary>
    ''' Decodes ten registers from config.ConfigList(N) into text and trims the spaces around it.
    ''' Older firmware reads IndataValue and resolves indices in ZK.StrWord. Firmware 16 and later
    ''' reads ModValue and resolves them in CommonStr or AddFontStr.
    ''' </summary>
    Function string_Conversion_B(ByRef config As BigConfig, ByVal N As Short) As String
        Dim ControlSoftVersionNumber = Integer.Parse(ContrMonitorSofVersion.Replace("V", "").Replace(".", ""))
        If ControlSoftVersionNumber < 16 Then
            Dim Point As Integer
            Dim buf(19) As Byte
            Dim i As Integer
            Dim str As String

            ' With an empty ZK.StrWord nothing is decoded and "***" is returned.
            If ZK.StrWord = "" Then Return "***"
            For i = 0 To 9
                ' Splits each register low byte first, the inverse of the packing in
                ' string_Conversion_A.
                buf(i * 2) = config.ConfigList(N + i).IndataValue And &HFF
                buf(i * 2 + 1) = config.ConfigList(N + i).IndataValue >> 8
            Next
            str = ""
            For i = 0 To 19
                If buf(i) >= &HFA Then
                    ' A byte of &HFA or more starts a two-byte index. FA 03 gives position 4 in
                    ' ZK.StrWord, and an index past its end shows a space. Advancing i consumes
                    ' the second byte; a lead byte in the last place is dropped.
                    If i = 19 Then Exit For
                    Point = (buf(i) - &HFA) * 256 + buf(i + 1) + 1
                    If Point <= Len(ZK.StrWord) Then
                        str = str & Mid(ZK.StrWord, Point, 1)
                    Else
                        str = str & " "
                    End If
                    i = i + 1
                Else
                    str = str & Chr(buf(i))
                End If
            Next
            Return Trim(str)
        Else
            Dim ZKA As Byte
            Dim aa As UShort, bb As UShort
            Dim b As UShort
            Dim t As UShort
            Dim ForceStringOpt As String
            Dim str As String
            ZKA = 0
            aa = 0
            bb = 0
            t = 0
            str = ""
            For ZKA = 0 To 9
                t = config.ConfigList(N + ZKA).ModValue
                ' Swaps the bytes so the first stored byte is the high byte of aa: ModValue &H4241
                ' gives aa = &H4142, which reads as "A" and then "B".
                aa = (t And &HFF) * 256 + (t >> 8)
                ' bb holds a lead byte of &HF0 or more left in the second half of the previous
                ' register. While it is nonzero, this register's first byte completes that code.
                If bb = 0 Then
                    ' A value of &HF000 or more is one whole code. From &HFA00 it indexes
                    ' CommonStr from zero, below that AddFontStr, so &HFA03 gives the fourth
                    ' character of CommonStr. An index past the end adds two spaces.
                    If aa >= &HF000 Then  ' 第二字 三字节码 中英共存的两字节高字节
                        If aa >= &HFA00 Then
                            t = ((aa >> 8) - &HFA) * 256 + (aa And &HFF)
                            If t >= Len(CommonStr) Then
                                str = str + "  "
                            Else
                                str = str + Mid(CommonStr, t + 1, 1)
                            End If
                        Else
                            t = ((aa >> 8) - &HF0) * 256 + (aa And &HFF)
                            If t >= Len(AddFontStr) Then
                                str = str + "  "
                            Else
                                str = str + Mid(AddFontStr, t + 1, 1)
                            End If
                        End If
                    Else
                        str = str + Chr(aa >> 8)
                        ' A lead byte in the second half is kept in bb instead of being printed.
                        If (aa And &HFF) >= &HF0 Then
                            bb = aa And &HFF
                        Else
                            str = str + Chr(aa And &HFF)
                            bb = 0
                        End If
                    End If
                Else
                    If bb >= &HFA Then  ' 第二字 三字节码 中英共存的两字节高字节
                        ' Joins the saved lead byte with this register's first byte: bytes 41 FA,
                        ' then 03 42 in the next register, give "A", the fourth CommonStr
                        ' character, and then "B".
                        t = (bb - &HFA) * 256 + (aa >> 8)
                        If t >= Len(CommonStr) Then
                            str = str + "  "
                        Else
                            str = str + Mid(CommonStr, t + 1, 1)
                        End If
                    Else
                        t = (bb - &HF0) * 256 + (aa >> 8)
                        If t >= Len(AddFontStr) Then
                            str = str + "  "
                        Else
                            str = str + Mid(AddFontStr, t + 1, 1)
                        End If
                    End If
                    If (aa And &HFF) >= &HF0 Then
                        bb = aa And &HFF
                    Else
                        str = str + Chr(aa And &HFF)
                        bb = 0
                    End If
                End If
            Next ZKA
            ' A lead byte still held in bb after the tenth register is dropped.
            Return Trim(str)
        End If

    End Function

    ''' <summary>
    ''' Sends flash commands and returns True only when every frame passed the checks below.
    ''' Function 9 puts ByteLen into the length field of a 10-byte frame. Function 10 writes ByteLen
    ''' bytes, parsed from the hex text ByteStr, in frames of up to 240 bytes (52 over USB) at
    ''' StartAddr plus a running offset.
    ''' </summary>
    Function ReadWriteZiKu(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As ULong, ByVal ByteLen As Integer, Optional ByVal ByteStr As String = "0") As Boolean
        debugPrint("#######字库操作", False)
        Dim DataBuf() As Byte
        Dim DataLen, SendLen, RecLen, k, MaxLen, Offset As UShort
        Dim Result As Boolean
        Dim RetryNum, ErrNum As Byte
        Dim StartTicks As Long
        Dim TotalLen As Integer
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteZiKu功能码" & FunNum & "起始地址" & vbTab & StartAddr & "长度" & ByteLen & "内容" & ByteStr, False)
        ReDim DataBuf(0)
        DataLen = 0
        ' RetryNum is set once and only counts down, so the whole call gets three attempts in all,
        ' not three per frame.
        RetryNum = 3
        ErrNum = 3
        RecLen = 0
        Offset = 0
        TotalLen = ByteLen
        ' Com_Hold stays True for the whole exchange. Every failure leaves through Exit While or,
        ' raised by the port, through ErrExit, so the tail below always clears it and sets ComData_Err.
        Com_Hold = True
        On Error GoTo ErrExit
        While True
            ' Each frame adds 3 to the progress bar while ComCmd.WriteLangString is set and 5
            ' otherwise, and only while the bar is below 95.
            If ProBarCurrentValue < 95 Then
                If ComCmd.WriteLangString Then
                    WorkMain_600R.SetProgressBarValue(ProBarCurrentValue + 3)
                Else
                    WorkMain_600R.SetProgressBarValue(ProBarCurrentValue + 5)
                End If
            End If
            MaxLen = 240
            If USB_Com Then
                MaxLen = 52
                Addr = 0
                YzCode = 0
            End If
            ' Example: 682 bytes go over serial as 240, 240 and 202 at offsets 0, 240 and 480;
            ' over USB they take 14 frames of up to 52.
            If ByteLen > MaxLen Then
                SendLen = MaxLen
            Else
                SendLen = ByteLen
            End If
            ' Each pass of this Do is one attempt at the current frame. Continue Do retries while
            ' RetryNum stays above 0, and Exit Do moves on to the next frame.
            Do
                Result = False
                If Com_Err Then Exit While
                If Not USB_Com And TCP_IP Then
                    If TCPClient IsNot Nothing Then
                        If Not TCPClient.Connected Then Exit While
                    End If
                End If
                If FunNum = 9 Then
                    ' Layout: address, function, 32-bit flash address high byte first, 16-bit
                    ' length, then the CRC with its low byte first. Calc_CRC builds the CRC from
                    ' CRCH and CRCL, which are seeded with &HFF.
                    ReDim DataBuf(9)
                    DataBuf(0) = Addr
                    DataBuf(1) = FunNum
                    DataBuf(2) = StartAddr >> 24
                    DataBuf(3) = (StartAddr >> 16) And &HFF
                    DataBuf(4) = (StartAddr >> 8) And &HFF
                    DataBuf(5) = StartAddr And &HFF
                    DataBuf(6) = SendLen >> 8
                    DataBuf(7) = SendLen And &HFF
                    CRCH = &HFF
                    CRCL = &HFF
                    For k = 0 To 7
                        Calc_CRC(DataBuf(k))
                    Next
                    DataBuf(8) = CRCL
                    DataBuf(9) = CRCH
                ElseIf FunNum = 10 Then
                    ' Seven header bytes, with the offset added to the address and a one-byte
                    ' length, then SendLen data bytes and the CRC low and high. The one-byte
                    ' length holds because SendLen never exceeds 240.
                    ReDim DataBuf(7 + SendLen + 1)
                    DataBuf(0) = Addr
                    DataBuf(1) = FunNum
                    DataBuf(2) = (StartAddr + Offset) >> 24
                    DataBuf(3) = ((StartAddr + Offset) >> 16) And &HFF
                    DataBuf(4) = ((StartAddr + Offset) >> 8) And &HFF
                    DataBuf(5) = (StartAddr + Offset) And &HFF
                    DataBuf(6) = SendLen
                    For k = 0 To SendLen - 1
                        ' Data byte k comes from the hex digits at 2 × (Offset + k), so ByteStr
                        ' must hold at least 2 × ByteLen digits.
                        DataBuf(7 + k) = CByte("&h" & ByteStr.Substring(2 * k + Offset * 2, 2))
                    Next
                    CRCH = &HFF
                    CRCL = &HFF
                    For k = 0 To 6 + SendLen
                        Calc_CRC(DataBuf(k))
                    Next
                    DataBuf(7 + SendLen) = CRCL
                    DataBuf(8 + SendLen) = CRCH
                End If
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteZiKu" & IIf(USB_Com, "USB", "COM") & "发送数据" & ControlChars.Tab & NorleNix.SharedFun.ByteArray2HexString(DataBuf), False)
                If USB_Com Then
                    If USB_HID_600R.WriteReport(DataBuf) = 0 Then
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteZiKuUSB发送数据失败", False)
                        Exit While
                    End If
                ElseIf Not TCP_IP Then
                    ' Clearing both buffers before sending drops any earlier bytes, so the reply
                    ' read below belongs to this frame.
                    COM.WriteTimeout = 1000
                    COM.ReadTimeout = 2000
                    COM.DiscardOutBuffer()
                    COM.DiscardInBuffer()
                    COM.Write(DataBuf, 0, DataBuf.Length)
                Else
                    If TCPClient IsNot Nothing Then
                        ' Waits 300 ms before each send. For functions other than 10 it then loops
                        ' with DoEvents until TCPClient.ReadSuccess, or until
                        ' Define_600R.Tmr_Rxd_Flag turns True under the 5000 ms timer, which uses
                        ' up one attempt.
                        System.Threading.Thread.Sleep(300)
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteData" & vbTab & "TCP_IP发送数据" & vbTab & "起始地址：" & (StartAddr + Offset) & "功能码：" & FunNum & "数据长度：" & SendLen, False)
                        TCPClient.WriteAsyncData(StartAddr + Offset, SendLen, FunNum, DataBuf)
                        If FunNum <> 10 Then
                            Define_600R.Tmr_Rxd_Flag = False
                            Common_600R.Tmr_Rxd.Interval = 5000
                            Common_600R.Tmr_Rxd.Enabled = True
                            Do While Not Define_600R.Tmr_Rxd_Flag
                                If TCPClient IsNot Nothing Then
                                    If TCPClient.ReadSuccess Then
                                        DataBuf = TCPClient.ReadData
                                        Exit Do
                                    End If
                                End If
                                Application.DoEvents()
                            Loop
                            If Define_600R.Tmr_Rxd_Flag Then
                                RetryNum = RetryNum - 1
                                If RetryNum > 0 Then Continue Do
                                Exit While
                            End If
                        Else
                            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff"), False)
                        End If
                    Else
                        Exit While
                    End If
                    Common_600R.Tmr_Rxd.Enabled = False
                End If
                ' The buffer is resized to the expected reply, 10 bytes for function 9 and 9 for
                ' function 10, which also replaces any data read over TCP above.
                If FunNum = 9 Then
                    ReDim DataBuf(9)
                ElseIf FunNum = 10 Then
                    ReDim DataBuf(8)
                End If
                ' A tick is 100 ns, so 20,000,000 ticks gives a 2-second reply limit over USB and
                ' serial.
                StartTicks = Now.Ticks
                If USB_Com Then
                    Do While True
                        If USB_HID_600R.ReadReport(DataBuf) Then Exit Do
                        If Now.Ticks - StartTicks > 20000000 Then
                            debugPrint("接收超时", False)
                            Exit Do
                        End If
                    Loop
                ElseIf Not TCP_IP Then
                    ' The serial wait ends only when exactly the expected count of bytes is
                    ' waiting; any other count after 2 s uses up one attempt.
                    Do While COM.BytesToRead <> DataBuf.Length
                        If Now.Ticks - StartTicks > 20000000 Then
                            debugPrint("接收超时", False)
                            Exit Do
                        End If
                    Loop
                    If COM.BytesToRead = DataBuf.Length Then
                        COM.Read(DataBuf, 0, DataBuf.Length)
                    Else
                        RetryNum = RetryNum - 1
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "数据失败Com口没有回数据", False)
                        If RetryNum > 0 Then Continue Do
                        Exit While
                    End If
                End If
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteZiKu收到数据" & vbTab & NorleNix.SharedFun.ByteArray2HexString(DataBuf), False)
                ' Write replies and all TCP exchanges are accepted without a check. A function 9
                ' reply over USB or serial must end with two bytes, low first, that match the CRC
                ' of all the bytes before them.
                If FunNum = 10 Or TCP_IP Then
                    Result = True
                Else
                    CRCH = &HFF
                    CRCL = &HFF
                    For k = 0 To DataBuf.Length - 3
                        Calc_CRC(DataBuf(k))
                    Next
                    If DataBuf(DataBuf.Length - 2) = CRCL And DataBuf(DataBuf.Length - 1) = CRCH Then
                        Result = True
                    Else
                        RetryNum = RetryNum - 1
                        If RetryNum > 0 Then Continue Do
                        Exit While
                    End If
                End If
                Exit Do
            Loop
            ' After the last frame the loop ends with Result True; otherwise the offset and the
            ' remaining length advance by one frame.
            If ByteLen <= MaxLen Then Exit While
            Offset = Offset + MaxLen
            ByteLen = ByteLen - MaxLen
        End While
ErrExit:
        If Not Result Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
        Return Result
    End Function

End Module
