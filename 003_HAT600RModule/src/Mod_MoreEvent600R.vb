' Reads a device's stored event log into module-level arrays for display, and clears it.
' ReadMoreEventlog_Big reads a two-word header at MoreEventAddr, holding the record count and the
' next write position. It then reads each fixed-size record's four-word header, builds the event
' name, date and time strings, and reorders the array so the newest record comes first. Each
' record's base address is kept, so ReadMoreEventlog_Small can later fetch that record's 60
' measurement samples. ClearMoreEvent zeroes the two header words, so the next read of the log
' finds no records.
Option Strict Off
Option Explicit On
Imports NorleNix.Common
Imports NorleNix.SharedFun
Module Mod_MoreEvent600R

    ''' <summary>
    ''' Raised from the Finally block of ReadMoreEventlog_Big, so listeners are told on success, on
    ''' an empty log and on failure alike.
    ''' </summary>
    Public Event ReadMoreOverEvent_Big()  '捕获对话框向主窗体传递的事件   
    ''' <summary>
    ''' Raised only after ClearMoreEvent has written both header words.
    ''' </summary>
    Public Event Clear_MoreEvent()

    Public selectID As Integer  '与 FormMoreEvent_Big对应
    Public MoreEventRecord_SmallAddr As UInt32 '与 FormMoreEvent_Small(锁定/释放事件)对应

    '数据偏移地址
    Public Const MoreEventAddr As UInt32 = &H7530

    ''' <summary>
    ''' Filled by ReadMoreEventlog_Big with the newest record first; an empty log leaves a
    ''' zero-length array.
    ''' </summary>
    Public MoreEventRecord_Big() As _MoreEventRecord_Big
    ''' <summary>
    ''' Holds exactly 60 samples after a successful ReadMoreEventlog_Small.
    ''' </summary>
    Public MoreEventRecord_Small() As _MoreEventRecord_Small


    Public Structure _MoreEventRecord_Big
        Dim EventType As String
        Dim EventDate As String
        Dim EventTime As String
        ''' <summary>
        ''' Base address of the record block; ReadMoreEventlog_Small starts reading four words past
        ''' it, skipping the header.
        ''' </summary>
        Dim MoreEvent_SmallAddr As UInt32
    End Structure

    Public Structure _MoreEventRecord_Small
        Dim VA1 As String
        Dim VB1 As String
        Dim VC1 As String
        Dim VA2 As String
        Dim VB2 As String
        Dim VC2 As String
        Dim IA As String
        Dim IB As String
        Dim IC As String
        Dim 频率1 As String
        Dim 频率2 As String
        Dim 功率因数 As String
        Dim 功率 As String
        Dim S1电压情况 As String
        Dim S2电压情况 As String
    End Structure


    ''' <summary>
    ''' Word order of each record's four-word header; 总数 is 4, the number of words read per record.
    ''' </summary>
    Enum enum_MoreEventRecord_Big
        事件
        年月
        日时
        分秒
        总数
    End Enum


    ''' <summary>
    ''' Word offsets within one sample; 总数 is 15, matching ItemSize in ReadMoreEventlog_Small.
    ''' </summary>
    Enum enum_MoreEventRecord_Small

        VA1
        VB1
        VC1
        VA2
        VB2
        VC2


        IA
        IB
        IC

        频率1
        频率2
        功率因数
        功率_低位
        功率_高位
        S1S2电压情况

        总数
    End Enum

    '事件名称
    Public MoreEvent_C() As String = {"S1合闸输出", "S2合闸输出", "分闸输出", " ", " ", " ", " ", " ", " "}
    Public MoreEvent_TW() As String = {"S1投入輸出", "S2投入輸出", "切離輸出", " ", " ", " ", " ", " ", " "}
    Public MoreEvent_E() As String = {"Closing S1", "Closing S2", "Opening", " ", " ", " ", " ", " ", " "}


    '数据显示项
    Public Display_Item_C() As String = {"UA1", "UB1", "UC1", "UA2", "UB2", "UC2", "IA", "IB", "IC", "Fre.1", "Fre.2", "TkW", "PF"}


    Public Function ReadMoreEventlog_Big() As Boolean
        Dim tStr As String
        Dim tAddr As UInt16
        Dim tEvent As Byte
        Dim EndIndex As Short, StartIndex As Short
        Dim ItemCount As Short
        ' 904 words per record: 4 header words plus 60 samples of 15 words.
        Dim ItemSize As Integer = &H388
        Dim i As Short

        Try
            WorkMain_600R.SetProgressBarValue(20)

            '先读总共有多少条记录
            If Not ReadWriteData(ModAddr, 3, MoreEventAddr, 2, 0) Then Return False
            WorkMain_600R.SetProgressBarValue(40)

            ' InData(0) is the number of records and InData(1) is the position the next record
            ' will be written to.
            EndIndex = InData(0)  '总数
            StartIndex = InData(1)
            ' Returning here still runs Finally, so the completion event also fires for an empty
            ' log.
            If EndIndex = 0 Then
                ReDim MoreEventRecord_Big(-1)
                Return True '没有记录
            End If

            ReDim MoreEventRecord_Big(EndIndex - 1)

            For i = 0 To EndIndex - 1
                ' A failed read returns False and leaves the array only partly filled.
                If Not ReadWriteData(ModAddr, 3, MoreEventAddr + 2 + ItemSize * i, 4, 0) Then Return False
                ' Multiplication binds tighter than integer division, so with 4 records the second
                ' pass sets 40 + 100 \ 4 = 65, and the last pass reaches 90.
                WorkMain_600R.SetProgressBarValue(40 + 50 * (i + 1) \ EndIndex)

                tEvent = InData(0)

                ' The header's first word is the event code, looked up in the three name tables.
                MoreEventRecord_Big(i).EventType = CStr(GetDisplayStr(MoreEvent_C, MoreEvent_TW, MoreEvent_E, tEvent))
                ' Each word packs two fields, low byte first: year/month, then day/hour, then
                ' minute/second. Format then Right keeps two digits, and the year gets a 20
                ' prefix.
                MoreEventRecord_Big(i).EventDate = "20" & Right(Format(InData(1) Mod &H100, "00"), 2) & "-" & Right(Format(InData(1) >> 8, "00"), 2) & "-" & Right(Format(InData(2) Mod &H100, "00"), 2)
                ' For InData(2) = &H0E05, the high byte gives hour 14, while its low byte 05 went
                ' to the day above.
                MoreEventRecord_Big(i).EventTime = Format(InData(2) >> 8, "00") & ":" & Format(InData(3) Mod &H100, "00") & ":" & Format(InData(3) >> 8, "00")
                MoreEventRecord_Big(i).MoreEvent_SmallAddr = MoreEventAddr + 2 + ItemSize * i '小窗体的起始地址

            Next i

            WorkMain_600R.SetProgressBarValue(95)
            ' Records are kept in a ring, and each branch below reverses it so the newest record
            ' comes first.
            If EndIndex < 5 Then
                '记录<=4 ，无意义反转，目的是从最新一次的记录开始显示
                Array.Reverse(MoreEventRecord_Big)
            ElseIf StartIndex = 0 Then
                '还没有循环过（新采集器）从最初一次的记录开始显示
                Array.Reverse(MoreEventRecord_Big) '反转顺序，目的是从最后一次的记录开始显示
            Else
                '已循环过，但需要重新组织数组顺序：以下次写入位置为界，两段分别颠倒顺序
                Array.Reverse(MoreEventRecord_Big, 0, StartIndex)
                ' With 6 records and next write position 2, indices 0..5 become 1,0,5,4,3,2: the
                ' newest record, just before the write position, leads, and the oldest, at the
                ' write position, ends the list.
                Array.Reverse(MoreEventRecord_Big, StartIndex, EndIndex - StartIndex)
            End If

            Return True

        Catch ex As Exception
            Return False

        Finally
            RaiseEvent ReadMoreOverEvent_Big()
        End Try

    End Function

    Public Function ReadMoreEventlog_Small(ByVal startAddr As UInt32) As Boolean

        Dim k As Short
        Dim tIndex As Integer
        Dim ItemSize As Integer = 15

        Try
            ' Reads 60 samples of 15 words, 900 in all, starting just after the record's four-word
            ' header.
            If Not ReadWriteData(ModAddr, 3, startAddr + 4S, ItemSize * 60, 0, 0, 90) Then
                Return False
            End If

            ReDim MoreEventRecord_Small(59)
            For k = 0 To 59
                tIndex = k * enum_MoreEventRecord_Small.总数
                ' A raw &HFFFF marks missing data and is shown as 0; IIf evaluates both branches,
                ' so each word is read twice. Voltages are stored without scaling.
                MoreEventRecord_Small(k).VA1 = IIf(InData(tIndex + enum_MoreEventRecord_Small.VA1) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.VA1), 0)
                MoreEventRecord_Small(k).VB1 = IIf(InData(tIndex + enum_MoreEventRecord_Small.VB1) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.VB1), 0)
                MoreEventRecord_Small(k).VC1 = IIf(InData(tIndex + enum_MoreEventRecord_Small.VC1) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.VC1), 0)
                MoreEventRecord_Small(k).VA2 = IIf(InData(tIndex + enum_MoreEventRecord_Small.VA2) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.VA2), 0)
                MoreEventRecord_Small(k).VB2 = IIf(InData(tIndex + enum_MoreEventRecord_Small.VB2) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.VB2), 0)
                MoreEventRecord_Small(k).VC2 = IIf(InData(tIndex + enum_MoreEventRecord_Small.VC2) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.VC2), 0)

                ' Currents are in tenths: raw 123 gives 12.3.
                MoreEventRecord_Small(k).IA = Format(IIf(InData(tIndex + enum_MoreEventRecord_Small.IA) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.IA), 0) / 10, "0.0")
                MoreEventRecord_Small(k).IB = Format(IIf(InData(tIndex + enum_MoreEventRecord_Small.IB) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.IB), 0) / 10, "0.0")
                MoreEventRecord_Small(k).IC = Format(IIf(InData(tIndex + enum_MoreEventRecord_Small.IC) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.IC), 0) / 10, "0.0")

                ' Frequencies are in hundredths: raw 5000 gives 50.00.
                MoreEventRecord_Small(k).频率1 = Format(IIf(InData(tIndex + enum_MoreEventRecord_Small.频率1) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.频率1), 0) / 100, "0.00")
                MoreEventRecord_Small(k).频率2 = Format(IIf(InData(tIndex + enum_MoreEventRecord_Small.频率2) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.频率2), 0) / 100, "0.00")

                MoreEventRecord_Small(k).功率因数 = Format(IIf(InData(tIndex + enum_MoreEventRecord_Small.功率因数) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.功率因数), 0) / 100, "0.00")
                ' Power spans two words: the high word times 65536 plus the low word, then divided
                ' by 10. High 1 and low 5 give 65541 / 10 = 6554.1.
                MoreEventRecord_Small(k).功率 = Format(Cint32(IIf(InData(tIndex + enum_MoreEventRecord_Small.功率_高位) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.功率_高位), 0) * 65536.0R + IIf(InData(tIndex + enum_MoreEventRecord_Small.功率_低位) <> &HFFFF, InData(tIndex + enum_MoreEventRecord_Small.功率_低位), 0)) / 10, "0.0")   '需/10
                ' The status word carries S1 in its low byte and S2 in its high byte, each mapped
                ' through its own text tables; &HFFFF leaves both as 0.
                MoreEventRecord_Small(k).S1电压情况 = IIf(InData(tIndex + enum_MoreEventRecord_Small.S1S2电压情况) <> &HFFFF, GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(tIndex + enum_MoreEventRecord_Small.S1S2电压情况) And &HFF), 0)
                MoreEventRecord_Small(k).S2电压情况 = IIf(InData(tIndex + enum_MoreEventRecord_Small.S1S2电压情况) <> &HFFFF, GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(tIndex + enum_MoreEventRecord_Small.S1S2电压情况) >> 8), 0)

            Next k
            ' Progress reaches 100 only on success, and this method raises no event.
            WorkMain_600R.SetProgressBarValue(100)

            Return True

        Catch ex As Exception
            Return False

        Finally

        End Try

    End Function

    Public Function ClearMoreEvent() As Boolean

        ' Zeroes the record count and the write position that ReadMoreEventlog_Big reads first, so
        ' the next read returns an empty log.
        If Not ReadWriteData(0, 6, MoreEventAddr, 0, 0) Then Return False '控制部分第一个参数
        If Not ReadWriteData(0, 6, MoreEventAddr + 1, 0, 0) Then Return False '控制部分第二个参数
        RaiseEvent Clear_MoreEvent()
        Return True
    End Function

End Module
