''' <summary>
''' The event log at EventAddr (Define_600R): 10000 = record count, 10001 = split point, then 19
''' registers per record from 10002 (as 002 Mod_Event does for the sibling family). The records go
''' into Define_600R.EventRecord, newest first.
''' </summary>
Public Module Mod_Event600R
    ''' <summary>
    ''' Reads the two header registers, then all records in one request, and decodes each into text.
    ''' If a read fails it returns False and leaves EventRecord as it was; a zero count empties it.
    ''' </summary>
    Public Function ReadEventlogF() As Boolean
        ' Each record is 19 registers (&H13), so record m starts at InData(19 * m).
        Dim recordLen As Integer = &H13
        Dim TemE, m As Integer
        Dim eventAmount, EventStartP As Integer
        ' InData(0) is the record count and InData(1) is the split point used by the final
        ' reordering.
        If ReadWriteData(ModAddr, FunCode_Read, EventAddr, 2, 0, -1, 100) = False Then Return False
        eventAmount = InData(0)
        EventStartP = InData(1)
        If eventAmount = 0 Then
            ReDim EventRecord(-1)
            Return True
        End If
        ' All records come in one read starting just after the header: five records ask for 95
        ' registers.
        If ReadWriteData(ModAddr, FunCode_Read, EventAddr + 2, CUShort(recordLen * eventAmount), 0, -1, 100) = False Then Return False
        ReDim EventRecord(eventAmount - 1)
        m = 0
        ' m counts records while TemE walks the record starts 0, 19, 38 and so on.
        For TemE = 0 To eventAmount * recordLen - 1 Step recordLen
            ' High byte of the first register: event type; low byte: the item within that type.
            EventRecord(m).EventType = GetDisplayStr(Event_Type_C, Event_Type_TW, Event_Type_E, InData(TemE) >> 8)
            ' Only types 0, 1 and 2 have item tables; type 3 gets a type name but no EventItem.
            Select Case (InData(TemE) >> 8)
                Case 0
                    EventRecord(m).EventItem = GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, InData(TemE) And &HFF)
                Case 1
                    EventRecord(m).EventItem = GetDisplayStr(警告_Info_C, 警告_Info_TW, 警告_Info_E, InData(TemE) And &HFF)
                Case 2
                    EventRecord(m).EventItem = GetDisplayStr(故障_Info_C, 故障_Info_TW, 故障_Info_E, InData(TemE) And &HFF)
            End Select
            ' Year/month, day/hour, minute/second, low byte first.
            EventRecord(m).EventDate = "20" & Format(InData(TemE + 1) And &HFF, "00") & "-" & Format(InData(TemE + 1) >> 8, "00") & "-" & Format(InData(TemE + 2) And &HFF, "00")
            ' Hour is the high byte of register TemE+2; minute and second come from register
            ' TemE+3, so &H1E0A gives minute 10 and second 30.
            EventRecord(m).EventTime = Format(InData(TemE + 2) >> 8, "00") & ":" & Format(InData(TemE + 3) And &HFF, "00") & ":" & Format(InData(TemE + 3) >> 8, "00")
            ' The six voltages are shown as raw register values, with no scaling.
            EventRecord(m).VA1 = CStr(InData(TemE + 4))
            EventRecord(m).VB1 = CStr(InData(TemE + 5))
            EventRecord(m).VC1 = CStr(InData(TemE + 6))
            EventRecord(m).VA2 = CStr(InData(TemE + 7))
            EventRecord(m).VB2 = CStr(InData(TemE + 8))
            EventRecord(m).VC2 = CStr(InData(TemE + 9))
            ' Currents are in tenths: 123 shows as 12.3.
            EventRecord(m).IA = Format(InData(TemE + 10) / 10, "0.0")
            EventRecord(m).IB = Format(InData(TemE + 11) / 10, "0.0")
            EventRecord(m).IC = Format(InData(TemE + 12) / 10, "0.0")
            ' Frequencies are in hundredths: 5000 shows as 50.00.
            EventRecord(m).Frequency1 = Format(InData(TemE + 13) / 100, "0.00")
            EventRecord(m).Frequency2 = Format(InData(TemE + 14) / 100, "0.00")
            ' Power factor is signed: 65436 becomes -100 through Cint16 and shows as -1.00.
            EventRecord(m).PF = Format(Cint16(InData(TemE + 15)) / 100, "0.00")
            ' Power spans two registers, with the high word at offset 17: high 65535 and low 65526
            ' give 4294967286, which Cint32 turns into -10, shown as -1.0.
            EventRecord(m).kW = Format(Cint32(InData(TemE + 17) * 65536.0 + InData(TemE + 16)) / 10, "0.0")
            ' The low byte of the last register indexes the S1 voltage state, and the high byte
            ' indexes the S2 state.
            EventRecord(m).VoltStatus1 = GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(TemE + 18) And &HFF)
            EventRecord(m).VoltStatus2 = GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(TemE + 18) >> 8)
            m += 1
        Next
        ' Newest first: below 99 records or with no split point the whole list is reversed, else
        ' the two parts on either side of the split point.
        If eventAmount < 99 Or EventStartP = 0 Then
            ' Reversing the whole list puts the last-stored record first.
            Array.Reverse(EventRecord)
        Else
            ' With 100 records and split point 30, records 0-29 become 29..0 and records 30-99
            ' become 99..30, each part reversed in place.
            Array.Reverse(EventRecord, 0, EventStartP)
            Array.Reverse(EventRecord, EventStartP, eventAmount - EventStartP)
        End If
        Return True
    End Function
    ''' <summary>Zeroes both header registers (slave address 0, function 6).</summary>
    Public Function ClearEvent() As Boolean
        ' Returns False at the first failed write, so if the count write fails the split point is
        ' left as it was.
        If ReadWriteData(0, FunCode_Write, EventAddr, 0, 0, -1, 100) = False Then Return False
        If ReadWriteData(0, FunCode_Write, EventAddr + 1, 0, 0, -1, 100) = False Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Indexed by the high byte of a record's first register.
    ''' </summary>
    Public Event_Type_C() As String = {"动作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_TW() As String = {"動作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_E() As String = {"Action Event", "Warn Event", "Fault Event", "Operation Event"}
    ''' <summary>
    ''' Action items, indexed by the low byte for type 0; entries 16 to 20 are reserved.
    ''' </summary>
    Public 动作_Info_C() As String = {"S1合闸输出", "S2合闸输出", "分闸输出", "S1同步合闸", "S2同步合闸", "NEL1跳闸", "NEL2跳闸", "NEL3跳闸", "发电机组开机", "S1发电机组开机", "S2发电机组开机", "发电机组停机", "S1发电机组停机", "S2发电机组停机", "自动模式", "手动模式", "保留", "保留", "保留", "保留", "保留"}
    Public 动作_Info_TW() As String = {"S1投入輸出", "S2投入輸出", "切離輸出", "S1同步投入", "S2同步投入", "NEL1跳脫", "NEL2跳脫", "NEL3跳脫", "發電機啟動", "S1發電機啟動", "S2發電機啟動", "發電機停機", "S1發電機停機", "S2發電機停機", "自動模式", "手動模式", "保留", "保留", "保留", "保留", "保留"}
    Public 动作_Info_E() As String = {"Closing S1", "Closing S2", "Opening", "Sync Closing S1", "Sync Closing S2", "NEL 1 Trip", "NEL 2 Trip", "NEL 3 Trip", "Genset Start", "S1 Genset Start", "S2 Genset Start", "Genset Stop", "S1 Genset Stop", "S2 Genset Stop", "Auto Mode", "Manual Mode", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved"}
    ''' <summary>
    ''' Warning items for type 1, eight entries.
    ''' </summary>
    Public 警告_Info_C() As String = {"S1负载过流警告", "S2负载过流警告", "强制分断警告报警", "电池欠压警告", "电池过压警告", "同步失败警告", "开关输出电压异常警告", "母线电压异常警告"}
    Public 警告_Info_TW() As String = {"S1負載過電流警告", "S2負載過電流警告", "強制分斷警告報警", "電池低電壓警告", "電池過電壓警告", "同步失敗警告", "開關輸出電壓異常警告", "母線電壓異常警告"}
    Public 警告_Info_E() As String = {"S1 Over Current Warn", "S2 Over Current Warn", "Forced Open Warn", "Battery Under Volt", "Battery Over Volt", "Sync Fail Warn", "SW Output Volt Warn", "Bus Volt Abnormal"}
    Public 故障_Info_C() As String = {"S1合闸失败", "S1分闸失败", "S2合闸失败", "S2分闸失败", "S1负载过流跳闸", "S2负载过流跳闸", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", "开关脱扣报警", "同步失败故障", "两路同时合闸故障", "S1负载端无电故障", "S2负载端无电故障", "开关输出电压异常故障"}
    Public 故障_Info_TW() As String = {"S1投入失敗", "S1切離失敗", "S2投入失敗", "S2切離失敗", "S1負載過電流跳脫", "S2負載過電流跳脫", "強制分斷故障報警", "S1發電機故障", "S2發電機故障", "開關跳脫警報", "同步失敗故障", "兩路同時合閘故障", "S1負載端無電故障", "S2負載端無電故障", "開關輸出電壓異常故障"}
    Public 故障_Info_E() As String = {"S1 Failed to Close ", "S1 Failed to Open ", "S2 Failed to Close ", "S2 Failed to Open ", "S1 Over Current Trip", "S2 Over Current Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "Switch Trip Alarm", "Sync Fail Fault", "Simult. Dual Close", "S1 Load End Dead", "S2 Load End Dead", "SW Output Volt Fault"}
    ''' <summary>
    ''' These share the ParaSet_600R voltage-state arrays, because array assignment copies only the
    ''' reference.
    ''' </summary>
    Public Volt_status1_C() As String = Status_S1_C
    Public Volt_status1_TW() As String = Status_S1_TW
    Public Volt_status1_E() As String = Status_S1_E
    Public Volt_status2_C() As String = Status_S2_C
    Public Volt_status2_TW() As String = Status_S2_TW
    Public Volt_status2_E() As String = Status_S2_E
End Module
