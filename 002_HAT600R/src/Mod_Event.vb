''' <summary>
''' Reads an event log from a device with Modbus function 03 and turns each fixed-size block of
''' registers into a record of display strings; it also clears the log. ReadEventlogF reads a
''' two-register header at EventAddr holding the event count and a split point. It then reads count
''' × 19 registers starting two above the header and decodes each 19-register block into
''' EventRecord. It reorders the records and raises ReadOverEvent. ClearEvent writes zero to both
''' header registers and raises Clear_Event. The string arrays at the end are lookup tables in three
''' language variants, passed to GetDisplayStr with a code taken from a register byte.
''' </summary>
Module Mod_Event
    ''' <summary>
    ''' Address of the header register pair; record data begins at EventAddr + 2.
    ''' </summary>
    Public Const EventAddr As UInt32 = 10000
    ''' <summary>
    ''' Reallocated by ReadEventlogF once the header has been read; holds one default element when
    ''' the device reports no events.
    ''' </summary>
    Public EventRecord() As _EventRecord
    ''' <summary>
    ''' Register offsets within one 19-register record, matching the literal offsets ReadEventlogF
    ''' reads; offset 18 packs both voltage status codes.
    ''' </summary>
    Public Enum Event_Index
        事件 = 0
        年月 = 1
        日时 = 2
        分秒 = 3
        VA1 = 4
        VB1 = 5
        VC1 = 6
        VA2 = 7
        VB2 = 8
        VC2 = 9
        IA = 10
        IB = 11
        IC = 12
        频率1 = 13
        频率2 = 14
        功率因数 = 15
        功率低位 = 16
        功率高位 = 17
        S1S2电压情况 = 18
    End Enum
    ''' <summary>
    ''' One decoded event, with every field already formatted as text for display.
    ''' </summary>
    Public Structure _EventRecord
        Public EventType As String
        Public EventItem As String
        Public EventTime As String
        Public VA1 As String
        Public VB1 As String
        Public VC1 As String
        Public VA2 As String
        Public VB2 As String
        Public VC2 As String
        Public IA As String
        Public IB As String
        Public IC As String
        Public Frequency1 As String
        Public Frequency2 As String
        Public PF As String
        Public kW As String
        Public VoltStatus1 As String
        Public VoltStatus2 As String
        Public VA3 As String
        Public VB3 As String
        Public VC3 As String
        Public Frequency3 As String
        Public VoltStatus3 As String

    End Structure
    ''' <summary>
    ''' Raised only after all records have been decoded and reordered.
    ''' </summary>
    Public Event ReadOverEvent()
    Public Event Clear_Event()
    Public Function ReadEventlogF() As Boolean
        ' &H13 is 19 registers per record, one for each Event_Index entry.
        Dim recordLen As Int16 = &H13
        Dim TemE As Int16
        Dim EventStartP As Int16
        Dim eventAmount As Int16
        Dim m As Int16

        ' Reads two registers into InData: word 0 is the event count, word 1 is the split point
        ' used by the reordering below.
        If ReadWriteData(NorleNix.Common.ModAddr, MODBUS_CMD._0x03H, CInt(EventAddr), 2, 0, -1, 100) = False Then Return False
        eventAmount = InData(0)
        EventStartP = InData(1)
        ' With no events, the array still gets one empty element, so callers can index element 0.
        If eventAmount = 0 Then
            ReDim EventRecord(0)
            Return True
        End If
        ReDim EventRecord(eventAmount - 1)
        ' Reads every record in one request, for example 190 registers for 10 events. On failure,
        ' EventRecord is already resized but stays undecoded.
        If ReadWriteData(NorleNix.Common.ModAddr, MODBUS_CMD._0x03H, CInt(EventAddr) + 2, CUShort(recordLen * eventAmount), 0, 10, 90) = False Then Return False
        m = 0
        ' TemE steps by 19, so it points at the first register of record m; for example, m = 2
        ' starts at InData(38).
        For TemE = 0 To CInt(eventAmount * recordLen) - 1 Step recordLen
            ' The high byte of the first register is the event type code, and the low byte indexes
            ' the matching item table.
            EventRecord(m).EventType = GetDisplayStr(Event_Type_C, Event_Type_TW, Event_Type_E, InData(TemE) >> 8)
            ' Type 3 has no item table here, so EventItem stays unset for it.
            Select Case (InData(TemE) >> 8)
                Case 0
                    EventRecord(m).EventItem = GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, InData(TemE) And &HFF)
                Case 1
                    EventRecord(m).EventItem = GetDisplayStr(警告_Info_C, 警告_Info_TW, 警告_Info_E, InData(TemE) And &HFF)
                Case 2
                    EventRecord(m).EventItem = GetDisplayStr(故障_Info_C, 故障_Info_TW, 故障_Info_E, InData(TemE) And &HFF)
            End Select
            ' Registers 1–3 each hold two time fields, low byte first. Each byte is printed as two
            ' decimal digits, and Right keeps only the last two digits when a byte exceeds 99.
            EventRecord(m).EventTime = "20" & Right(Format(InData(TemE + 1) And &HFF, "00"), 2) & "-" & Right(Format(InData(TemE + 1) >> 8, "00"), 2) & "-" & Right(Format(InData(TemE + 2) And &HFF, "00"), 2) & " " & Right(Format(InData(TemE + 2) >> 8, "00"), 2) & ":" & Right(Format(InData(TemE + 3) And &HFF, "00"), 2) & ":" & Right(Format(InData(TemE + 3) >> 8, "00"), 2)
            ' Voltages are shown unscaled.
            EventRecord(m).VA1 = CStr(InData(TemE + 4))
            EventRecord(m).VB1 = CStr(InData(TemE + 5))
            EventRecord(m).VC1 = CStr(InData(TemE + 6))
            EventRecord(m).VA2 = CStr(InData(TemE + 7))
            EventRecord(m).VB2 = CStr(InData(TemE + 8))
            EventRecord(m).VC2 = CStr(InData(TemE + 9))
            ' Currents are in tenths, so a register value of 123 shows as "12.3".
            EventRecord(m).IA = Format(InData(TemE + 10) / 10, "0.0")
            EventRecord(m).IB = Format(InData(TemE + 11) / 10, "0.0")
            EventRecord(m).IC = Format(InData(TemE + 12) / 10, "0.0")
            ' Frequencies are in hundredths, so 5000 shows as "50.00".
            EventRecord(m).Frequency1 = Format(InData(TemE + 13) / 100, "0.00")
            EventRecord(m).Frequency2 = Format(InData(TemE + 14) / 100, "0.00")
            ' Power factor passes through Cint16 and is divided by 100; for example, 95 shows as
            ' "0.95".
            EventRecord(m).PF = Format(Cint16(InData(TemE + 15)) / 100, "0.00")
            ' Power spans two registers with the high word at offset 17; for example, high 1 and
            ' low 10 give 65546, shown as "6554.6".
            EventRecord(m).kW = Format(Cint32(InData(TemE + 17) * 65536.0 + InData(TemE + 16)) / 10, "0.0")
            ' The low byte of register 18 is the S1 status code and the high byte is the S2 status
            ' code.
            EventRecord(m).VoltStatus1 = GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(TemE + 18) And &HFF)
            EventRecord(m).VoltStatus2 = GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(TemE + 18) >> 8)
            m += 1
        Next
        ' With fewer than 99 records, or a zero split point, the whole list is reversed. Otherwise
        ' the two segments on either side of EventStartP are each reversed in place. For example,
        ' with 99 records and EventStartP 30, indices 0–29 and 30–98 are reversed separately.
        If eventAmount < 99 Then
            Array.Reverse(EventRecord)
        ElseIf EventStartP = 0 Then
            Array.Reverse(EventRecord)
        Else
            Array.Reverse(EventRecord, 0, EventStartP)
            Array.Reverse(EventRecord, EventStartP, eventAmount - EventStartP)
        End If
        RaiseEvent ReadOverEvent()
        Return True
    End Function
    Public Function ClearEvent() As Boolean
        ' Zeroes the count register, passing 0 where the read passes ModAddr.
        If ReadWriteData(0, MODBUS_CMD._0x06H, CInt(EventAddr), 0, 0, -1, 100) = False Then
            Return False
        End If
        ' Zeroes the split-point register; if this write fails, the count has already been zeroed.
        If ReadWriteData(0, MODBUS_CMD._0x06H, CInt(EventAddr) + 1, 0, 0, -1, 100) = False Then
            Return False
        End If
        ' Raised only after both writes succeed.
        RaiseEvent Clear_Event()
        Return True
    End Function
    ''' <summary>
    ''' Indexed by the high byte of a record's first register; index 3 has no item table in the
    ''' decoder.
    ''' </summary>
    Public Event_Type_C() As String = {"动作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_TW() As String = {"動作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_E() As String = {"Action Event", "Warn Event", "Fault Event", "Operation Event"}

    ''' <summary>
    ''' Indexed by the low byte when the event type is 0.
    ''' </summary>
    Public 动作_Info_C() As String = {"S1合闸输出", "S2合闸输出", "分闸输出", "S1同步合闸", "S2同步合闸", "NEL1跳闸", "NEL2跳闸", "NEL3跳闸", "发电机组开机", "S1发电机组开机", "S2发电机组开机", "发电机组停机", "S1发电机组停机", "S2发电机组停机", "自动模式", "手动模式", "保留", "保留", "保留", "保留", "保留"}
    Public 动作_Info_TW() As String = {"S1投入輸出", "S2投入輸出", "切離輸出", "S1同步投入", "S2同步投入", "NEL1跳脫", "NEL2跳脫", "NEL3跳脫", "發電機啟動", "S1發電機啟動", "S2發電機啟動", "發電機停機", "S1發電機停機", "S2發電機停機", "自動模式", "手動模式", "保留", "保留", "保留", "保留", "保留"}
    Public 动作_Info_E() As String = {"Closing S1", "Closing S2", "Opening", "Sync Closing S1", "Sync Closing S2", "NEL 1 Trip", "NEL 2 Trip", "NEL 3 Trip", "Genset Start", "S1 Genset Start", "S2 Genset Start", "Genset Stop", "S1 Genset Stop", "S2 Genset Stop", "Auto Mode", "Manual Mode", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved"}


    ''' <summary>
    ''' Indexed by the low byte when the event type is 1.
    ''' </summary>
    Public 警告_Info_C() As String = {"S1负载过流警告", "S2负载过流警告", "强制分断警告报警", "电池欠压警告", "电池过压警告", "同步失败警告", "开关输出电压异常警告", "母线电压异常警告"}
    Public 警告_Info_TW() As String = {"S1負載過電流警告", "S2負載過電流警告", "強制分斷警告報警", "電池低電壓警告", "電池過電壓警告", "同步失敗警告", "開關輸出電壓異常警告", "母線電壓異常警告"}
    Public 警告_Info_E() As String = {"S1 Over Current Warn", "S2 Over Current Warn", "Forced Open Warn", "Battery Under Volt", "Battery Over Volt", "Sync Fail Warn", "SW Output Volt Warn", "Bus Volt Abnormal"}

    ''' <summary>
    ''' Indexed by the low byte when the event type is 2.
    ''' </summary>
    Public 故障_Info_C() As String = {"S1合闸失败", "S1分闸失败", "S2合闸失败", "S2分闸失败", "S1负载过流跳闸", "S2负载过流跳闸", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", "开关脱扣报警", "同步失败故障", "两路同时合闸故障", "S1负载端无电故障", "S2负载端无电故障", "开关输出电压异常故障"}
    Public 故障_Info_TW() As String = {"S1投入失敗", "S1切離失敗", "S2投入失敗", "S2切離失敗", "S1負載過電流跳脫", "S2負載過電流跳脫", "強制分斷故障報警", "S1發電機故障", "S2發電機故障", "開關跳脫警報", "同步失敗故障", "兩路同時合閘故障", "S1負載端無電故障", "S2負載端無電故障", "開關輸出電壓異常故障"}
    Public 故障_Info_E() As String = {"S1 Failed to Close ", "S1 Failed to Open ", "S2 Failed to Close ", "S2 Failed to Open ", "S1 Over Current Trip", "S2 Over Current Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "Switch Trip Alarm", "Sync Fail Fault", "Simult. Dual Close", "S1 Load End Dead", "S2 Load End Dead", "SW Output Volt Fault"}

    ''' <summary>
    ''' Indexed by the low byte of register 18.
    ''' </summary>
    Public Volt_status1_C() As String = {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", "S1电压过低", "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序"}
    Public Volt_status1_TW() As String = {"S1正常鑒別", "S1异常鑒別", "S1電壓正常", "S1電壓無", "S1電壓過高", "S1電壓過低", "S1頻率過高", "S1頻率過低", "S1缺相", "S1逆相序"}
    Public Volt_status1_E() As String = {"S1 Normal Delay", "S1 Abnormal Delay", "S1 Normal", "S1 Inactive", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq ", "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Seq Wrong"}

    ''' <summary>
    ''' Indexed by the high byte of register 18.
    ''' </summary>
    Public Volt_status2_C() As String = {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", "S2电压过低", "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序"}
    Public Volt_status2_TW() As String = {"S2正常鑒別", "S2异常鑒別", "S2電壓正常", "S2電壓無", "S2電壓過高", "S2電壓過低", "S2頻率過高", "S2頻率過低", "S2缺相", "S2逆相序"}
    Public Volt_status2_E() As String = {"S2 Normal Delay", "S2 Abnormal Delay", "S2 Normal", "S2 Inactive", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq ", "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Seq Wrong"}

End Module
