' Reads a device's event log over Modbus holding registers and turns it into display strings held
' in module-level arrays. ReadMoreEventlog_Big reads the count and split-point registers at 30000,
' then each event's four-register header, and fills and reorders MoreEventRecord_Big. Each header
' keeps its block address, which a caller passes to ReadMoreEventlog_Small to decode 60 snapshots
' into MoreEventRecord_Small. ClearMoreEvent zeros the count and split point. Each step reads its
' reply from InData, which ReadWriteData fills, and the Boolean results only report success.
Imports NorleNix
Module Mod_MoreEvent

#Region "结构"
    ''' <summary>
    ''' Holds one logged event as display text, plus the register address of its header block.
    ''' </summary>
    Structure _MoreEventRecord_Big
        Dim EventType As String
        Dim EventDate As String
        Dim EventTime As String
        Dim MoreEvent_SmallAddr As UInteger
    End Structure
    ''' <summary>
    ''' These values follow the order of the four header registers, which ReadMoreEventlog_Big reads
    ''' as InData(0) to InData(3).
    ''' </summary>
    Enum enum_MoreEventRecord_Big
        事件 = 0
        年月 = 1
        日时 = 2
        分秒 = 3
        总数 = 4
    End Enum

    ''' <summary>
    ''' Holds one decoded snapshot of 15 registers. Registers 12 and 13 become the single 功率 field,
    ''' and register 14 splits into the two status fields.
    ''' </summary>
    Structure _MoreEventRecord_Small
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
    ''' These values are register offsets within one snapshot, which starts at i * 15 in InData.
    ''' </summary>
    Enum enum_MoreEventRecord_Small
        VA1 = 0
        VB1 = 1
        VC1 = 2
        VA2 = 3
        VB2 = 4
        VC2 = 5
        IA = 6
        IB = 7
        IC = 8
        频率1 = 9
        频率2 = 10
        功率因数 = 11
        功率_低位 = 12
        功率_高位 = 13
        S1S2电压情况 = 14
        总数 = 15
    End Enum
#End Region

#Region "事件"
    Public Event ReadMoreOverEvent_Big()
    Public Event Clear_MoreEvent()
#End Region

#Region "变量"
    Public selectID As Integer
    Public MoreEventRecord_SmallAddr As UInteger
    Public Const MoreEventAddr As UInteger = 30000UI

    Public MoreEventRecord_Big() As _MoreEventRecord_Big

    Public MoreEventRecord_Small() As _MoreEventRecord_Small
#Region "字符串"
    ''' <summary>
    ''' These arrays are indexed by the event-type byte through GetDisplayStr, one array for each
    ''' display language.
    ''' </summary>
    Public MoreEvent_C() As String = {"S1合闸输出", "S2合闸输出", "分闸输出", " ", " ", " ", " ", " ", " "}
    Public MoreEvent_TW() As String = {"S1投入輸出", "S2投入輸出", "切離輸出", " ", " ", " ", " ", " ", " "}
    Public MoreEvent_E() As String = {"Closing S1", "Closing S2", "Opening", " ", " ", " ", " ", " ", " "}

    Public Display_Item_All() As String = {"UA1", "UB1", "UC1", "UA2", "UB2", "UC2", "IA", "IB", "IC", "Fre.1", "Fre.2", "TkW", "PF"}
#End Region
#End Region

    Public Function ReadMoreEventlog_Big() As Boolean
        Dim eventNum, eventPtr, MoreEvent As Short
        Dim EventType As Byte

        ' This is one event block: 4 header registers plus 60 snapshots of 15 registers, 904
        ' registers in all. Event 0 starts at 30002 and event 1 at 30906.
        Dim stride As Integer = 4 + enum_MoreEventRecord_Small.总数 * 60

        Try

            SetProgressBarValue(20)

            If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, MoreEventAddr, 2, 0, -1, 100) = False Then
                Return False
            End If

            SetProgressBarValue(40)

            eventNum = InData(0)
            eventPtr = InData(1)

            ' A zero count leaves an empty array, and the Finally block still raises
            ' ReadMoreOverEvent_Big.
            If eventNum = 0 Then
                ReDim MoreEventRecord_Big(-1)
                Return True
            Else
                ReDim MoreEventRecord_Big(eventNum - 1)
            End If

            For MoreEvent = 0 To eventNum - 1
                If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, 30002 + stride * MoreEvent, 4, 0, -1, 100) = False Then Return False
                SetProgressBarValue(40 + 10 * (MoreEvent + 1))

                EventType = InData(0)
                MoreEventRecord_Big(MoreEvent).EventType = GetDisplayStr(MoreEvent_C, MoreEvent_TW, MoreEvent_E, EventType)
                ' The low byte of InData(1) is the two-digit year and its high byte is the month.
                ' The low byte of InData(2) is the day. Right(..., 2) keeps only the last two
                ' digits.
                MoreEventRecord_Big(MoreEvent).EventDate = "20" & Right(Format(InData(1) Mod 256, "00"), 2) & "-" & Right(Format(InData(1) >> 8, "00"), 2) & "-" & Right(Format(InData(2) Mod 256, "00"), 2)
                ' The high byte of InData(2) is the hour, and InData(3) packs the minute in its
                ' low byte and the second in its high byte. For example, &H1E05 gives 05 minutes
                ' and 30 seconds.
                MoreEventRecord_Big(MoreEvent).EventTime = Format(InData(2) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00")
                ' ReadMoreEventlog_Small adds 4 to this address to skip the header.
                MoreEventRecord_Big(MoreEvent).MoreEvent_SmallAddr = 30002 + stride * MoreEvent
            Next

            SetProgressBarValue(95)

            ' With eventNum = 5 and eventPtr = 2, the order 0,1,2,3,4 becomes 1,0,4,3,2. Each run
            ' is reversed on its own and the two runs are never swapped.
            If eventNum < 5 Then
                Array.Reverse(MoreEventRecord_Big)
            Else
                If eventPtr = 0 Then
                    Array.Reverse(MoreEventRecord_Big)
                Else
                    Array.Reverse(MoreEventRecord_Big, 0, eventPtr)
                    ' If eventPtr is greater than eventNum, the length here is negative, so
                    ' Array.Reverse throws and the function returns False.
                    Array.Reverse(MoreEventRecord_Big, eventPtr, eventNum - eventPtr)
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' This event is raised on every exit, including failure and the empty case, so
            ' listeners must check the arrays themselves.
            RaiseEvent ReadMoreOverEvent_Big()
        End Try
    End Function

    Public Function ReadMoreEventlog_Small(ByVal startAddr As UInteger) As Boolean
        Dim event_Num As Integer
        Dim i As Short
        Dim intStart As Integer

        event_Num = 15

        Try
            ' One read fetches all 900 snapshot registers of the block that starts at startAddr.
            If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, startAddr + 4, event_Num * 60, 0, 0, 90) = False Then
                Return False
            End If

            ReDim MoreEventRecord_Small(60 - 1)

            For i = 0 To 60 - 1
                intStart = i * 15
                ' In every field, a raw value of &HFFFF is shown as 0.
                MoreEventRecord_Small(i).VA1 = CStr(IIf(InData(intStart + enum_MoreEventRecord_Small.VA1) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.VA1), 0))
                MoreEventRecord_Small(i).VB1 = CStr(IIf(InData(intStart + enum_MoreEventRecord_Small.VB1) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.VB1), 0))
                MoreEventRecord_Small(i).VC1 = CStr(IIf(InData(intStart + enum_MoreEventRecord_Small.VC1) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.VC1), 0))
                MoreEventRecord_Small(i).VA2 = CStr(IIf(InData(intStart + enum_MoreEventRecord_Small.VA2) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.VA2), 0))
                MoreEventRecord_Small(i).VB2 = CStr(IIf(InData(intStart + enum_MoreEventRecord_Small.VB2) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.VB2), 0))
                MoreEventRecord_Small(i).VC2 = CStr(IIf(InData(intStart + enum_MoreEventRecord_Small.VC2) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.VC2), 0))
                ' Current is stored in tenths, so a raw value of 123 becomes "12.3".
                MoreEventRecord_Small(i).IA = Format(IIf(InData(intStart + enum_MoreEventRecord_Small.IA) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.IA), 0) / 10, "0.0")
                MoreEventRecord_Small(i).IB = Format(IIf(InData(intStart + enum_MoreEventRecord_Small.IB) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.IB), 0) / 10, "0.0")
                MoreEventRecord_Small(i).IC = Format(IIf(InData(intStart + enum_MoreEventRecord_Small.IC) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.IC), 0) / 10, "0.0")
                ' Frequency and power factor are stored in hundredths, so a raw value of 5000
                ' becomes "50.00".
                MoreEventRecord_Small(i).频率1 = Format(IIf(InData(intStart + enum_MoreEventRecord_Small.频率1) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.频率1), 0) / 100, "0.00")
                MoreEventRecord_Small(i).频率2 = Format(IIf(InData(intStart + enum_MoreEventRecord_Small.频率2) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.频率2), 0) / 100, "0.00")
                MoreEventRecord_Small(i).功率因数 = Format(IIf(InData(intStart + enum_MoreEventRecord_Small.功率因数) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.功率因数), 0) / 100, "0.00")
                ' The high register is scaled by 65536 and added to the low register. The result
                ' goes through Cint32 and is then divided by 10.
                MoreEventRecord_Small(i).功率 = Format(Cint32(IIf(InData(intStart + enum_MoreEventRecord_Small.功率_高位) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.功率_高位), 0) * 65536.0 + _
                                                              IIf(InData(intStart + enum_MoreEventRecord_Small.功率_低位) <> &HFFFF, InData(intStart + enum_MoreEventRecord_Small.功率_低位), 0)) / 10, "0.0")

                ' The low byte of register 14 gives the S1 status and the high byte gives the S2
                ' status. A value of &HFFFF in the whole register gives "0" for both.
                MoreEventRecord_Small(i).S1电压情况 = CStr(IIf(InData(intStart + enum_MoreEventRecord_Small.S1S2电压情况) <> &HFFFF, GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, (InData(intStart + enum_MoreEventRecord_Small.S1S2电压情况) And &HFF)), 0))

                MoreEventRecord_Small(i).S2电压情况 = CStr(IIf(InData(intStart + enum_MoreEventRecord_Small.S1S2电压情况) <> &HFFFF, GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, (InData(intStart + enum_MoreEventRecord_Small.S1S2电压情况) >> 8)), 0))
            Next

            SetProgressBarValue(100)
            Return True

        Catch ex As Exception
            Return False
        Finally
        End Try

    End Function

    Public Function ClearMoreEvent() As Boolean
        ' The two registers at MoreEventAddr (30000) are the count and split point that
        ' ReadMoreEventlog_Big reads. Zeroing both empties the log.
        If ReadWriteData(0, MODBUS_CMD._0x06H, MoreEventAddr, 0, 0, -1, 100) = False Then
            Return False
        End If
        If ReadWriteData(0, MODBUS_CMD._0x06H, MoreEventAddr + 1, 0, 0, -1, 100) = False Then
            Return False
        End If

        ' This event is raised only after both writes succeed.
        RaiseEvent Clear_MoreEvent()
        Return True
    End Function
End Module
