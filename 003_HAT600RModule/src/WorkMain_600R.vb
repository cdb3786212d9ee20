' Drives a serial polling cycle for a module: each call of Main_BigCycle adds one to the shared
' WorkNum and runs only the state it lands on, so repeated calls walk the states in the order of
' their WorkNum values, and Case Else sends WorkNum back to WorkNum_准备 after the last state. The
' WorkNum_准备 and WorkNum_串口开始 states run on every visit. The other states do work only when their
' ComCmd request flag is set, so UI code asks for an operation by setting a flag and the cycle
' carries it out when it next reaches that state. Most failed transfers set WorkNum to 0, which
' restarts the sequence. ReadModConfig, ReadMonitorConfig and WriteConfig go through the BigConfig
' blocks in a fixed order and stop at the first block that fails. Results come back through shared
' buffers such as InData, message boxes, progress calls and the module's events.
Imports NorleNix.Common
Imports System.IO.Ports
Imports NorleNix.SharedFun
Imports HAT600R_Module.Common_600R
Imports HAT600R_Module.Mod_RWWord600R
Imports HAT600R_Module.Mod_Event600R
Imports HAT600R_Module.Define_600R
Imports HAT600R_Module.Mod_Enum_600R
Imports HAT600R_Module.ParaSet_600R
Imports HAT600R_Module.Mod_Down600R
Imports HAT600R_Module.Mod_Init600R
Imports HAT600R_Module.Form600ROper
Imports HAT600R_Module.Mod_MoreEvent600R
Imports HAT600R_Module.Mod_DlgSearch
Imports NorleNix.My.Resources

Module WorkMain_600R

    ''' <summary>
    ''' Raised only after a successful small event-log read in WorkNum_读取类MoreEvent. By then the
    ''' last record number has been refreshed and the success message shown, so a handler can rely
    ''' on the log data being loaded.
    ''' </summary>
    Public Event ReadMoreOverEvent_Small()
    ''' <summary>
    ''' Period of the monitor refresh counter. With the value 10, ComCmd.times runs 0, 1, ..., 10
    ''' and back to 0, so ReadMonitorConfig runs on one pass in every 11 that reach the full read,
    ''' unless a communication setup is active.
    ''' </summary>
    Public interval As UShort = 10

    ''' <summary>
    ''' One pass of the state machine, which runs at most one state. Exceptions from any state,
    ''' including a version string that Integer.Parse rejects, are caught at the bottom and only
    ''' logged. WorkNum keeps the value it had reached, so the next call moves on from there.
    ''' </summary>
    Public Sub Main_BigCycle()
        Try
            ' The increment comes first, so a state that sets WorkNum to X - 1 and exits makes the
            ' next call run state X. Likewise, WorkNum = 0 means the next call runs the state
            ' numbered 1, or Case Else if no state has that number.
            WorkNum = WorkNum + 1
            ' A pending calibration write overrides the normal order and jumps to its state on
            ' this same call, so it does not wait for the cycle to come round.
            If ComCmd.WriteJZData > 0 Then
                WorkNum = WorkNum_写入校准数据
            End If
            ' Serial settings are compared and applied at the start of every pass, before any
            ' traffic. A change made elsewhere to _BaudRate, _Parity or _StopBits therefore takes
            ' effect on the next transfer.
            If COM.BaudRate <> _BaudRate Then
                COM.BaudRate = _BaudRate
                debugPrint("切换了_BaudRate @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            End If
            If COM.Parity <> _Parity Then
                COM.Parity = _Parity
                debugPrint("切换了_Parity @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            End If
            If COM.StopBits <> _StopBits Then
                COM.StopBits = _StopBits
                debugPrint("切换了_StopBits @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            End If

            Select Case WorkNum
                ' Clears every request flag to idle except ReadUcode, which is set so the font
                ' table is read again in the next round. It also hides the progress bar and the
                ' exit button. Com_Refresh is raised only when no communication error is flagged.
                Case WorkNum_准备   '准备状态
                    ComCmd.RConfig = False
                    ComCmd.WConfig = False
                    ComCmd.WriteClearFlash = False
                    ComCmd.WriteChars = False
                    ComCmd.ReadUcode = True
                    ComCmd.WriteJZData = 0
                    ComCmd.RemoteControl = 0
                    ComCmd.RData = 0
                    ProgressBarShow(-1)
                    ExitButtonShow(False)
                    If Not Com_Err Then
                        Com_Refresh = True
                    End If
                Case WorkNum_串口开始
                    ' A pending address change needs the same handshake and password check as a
                    ' config write, and any refusal or the write itself clears WriteModaddr so the
                    ' request is not repeated.
                    If WriteModaddr > 0 Then
                        Dim kk As Integer
                        kk = ReadModuleRCC()
                        Select Case kk
                            Case ReadRCCResult.通讯失败 '错误的CRC
                                WriteModaddr = 0
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "写配置失败", False)
                                Exit Sub
                            ' ReadRCCResult.遥调遥控不使能 is handled the same as ReadRCCResult.遥调不使能
                            ' here; any other value goes on to the password check.
                            Case ReadRCCResult.遥调遥控不使能, ReadRCCResult.遥调不使能
                                WriteModaddr = 0
                                MsgBox(Info(info_Text.写入失败下位机不允许远程配置), MsgBoxStyle.Information, Info(info_Text.提示))
                                Exit Sub
                        End Select

                        kk = ReadModulePassword()
                        Select Case kk
                            ' A password result of 通讯失败 is handled as a CRC error, and any value
                            ' other than that or ReadPWResult.密码错误 lets the write go ahead.
                            Case ReadPWResult.通讯失败 '错误的CRC
                                WriteModaddr = 0
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                                Exit Sub
                            Case ReadPWResult.密码错误
                                WriteModaddr = 0
                                ProgressBar.Visible = False
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                                Exit Sub
                        End Select

                        TestConnect = True
                        ' The new address is written to the register after Addr_Config_3400, with
                        ' 0 as the first argument instead of ModAddr. TestConnect is set only for
                        ' this one write. A failed write restarts the sequence, but the pending
                        ' address is cleared in either case.
                        If Not ReadWriteData(0, FunCode_Write, Addr_Config_3400 + 1, CUShort(WriteModaddr), 0, -1, 100) Then
                            WorkNum = 0
                        End If
                        WriteModaddr = 0
                        TestConnect = False
                    End If
                    ' Jumps to WorkNum_读取字库 - 1 so the increment on the next call lands on the
                    ' font read, then returns without polling status in this pass. Either table read
                    ' (ZK.StrWord below version 16, CommonStr from 16) ends the diversion.
                    If ComCmd.ReadUcode Or (NewReadWriteFont.CommonStr = "" And ZK.StrWord = "") Then
                        WorkNum = WorkNum_读取字库 - 1
                        ComCmd.ReadUcode = True
                        Exit Sub
                    End If
                    Dim ii As Integer
                    ' The version is reduced to digits before the comparison. For example, "V1.6"
                    ' becomes 16 and takes the newer font path, while "V1.5" becomes 15. Any other
                    ' character left in the string makes Integer.Parse throw.
                    ii = Integer.Parse(ContrMonitorSofVersion.Replace("V", "").Replace(".", ""))
                    ' monitorCheck runs only for the newer font format, and only once its table
                    ' has been read.
                    If ii >= 16 And NewReadWriteFont.CommonStr <> "" Then
                        NewReadWriteFont.ModAddr = NorleNix.Common.ModAddr
                        Call NewReadWriteFont.monitorCheck()
                    End If
                    ' While a communication setup is active, the BigConfig_3400 values are fetched
                    ' on every pass. The return value is not checked here.
                    If ComCmd.OnCommunicationSet Then   '通讯设置
                        ReadMod通讯()
                    End If

                    ' Fetches 11 registers from Addr_JianKong into InData. Their copy in
                    ' RealTimeByteData is what the alarm bits below read.
                    If Not ReadWriteData(ModAddr, FunCode_Read, Addr_JianKong, 11, 0, -1, 100) Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    InData.CopyTo(RealTimeByteData, 0)
                    Dim ubYxNum, ubYxVal As UShort
                    ' Both alarm flags come from the first monitored word: BitState on bit 2
                    ' drives 公共故障报警 and on bit 1 drives 公共警告报警. Each flag is also cleared when its
                    ' bit is off, so they always mirror the latest poll.
                    ubYxVal = RealTimeByteData(0)
                    ubYxNum = 2  '公共故障报警
                    If BitState(ubYxVal, ubYxNum) Then
                        公共故障报警 = True
                    Else
                        公共故障报警 = False
                    End If
                    ubYxVal = RealTimeByteData(0)
                    ubYxNum = 1  '公共警告报警
                    If BitState(ubYxVal, ubYxNum) Then
                        公共警告报警 = True
                    Else
                        公共警告报警 = False
                    End If

                    ' The 249-register monitor block is read on every pass while RMonitorConfig is
                    ' set. ReadMonitorConfig runs only on the passes chosen by ComCmd.times, or on
                    ' every pass while a communication setup is active.
                    If ComCmd.RMonitorConfig Then
                        '读取所有数据
                        If Not ReadWriteData(ModAddr, FunCode_Read, Addr_Monitor, 249, 0, -1, 100) Then
                            WorkNum = 0
                            Exit Sub
                        Else
                            InData.CopyTo(RealTimeData, 0)
                            If ComCmd.OnCommunicationSet Then
                                ReadMonitorConfig()
                            ElseIf ComCmd.times <= 0 Then
                                ReadMonitorConfig()
                            End If
                            ' The counter wraps: when times equals interval it returns to 0,
                            ' otherwise it adds one. With interval 10 the sequence is 0..10, 0, so
                            ' the times <= 0 branch fires once every 11 passes.
                            ComCmd.times = IIf(ComCmd.times = interval, 0, ComCmd.times + 1)
                        End If
                    End If

                Case WorkNum_读取参数  '读取配置  2
                    If Not ComCmd.RConfig Then
                        Exit Sub
                    End If
                    Dim jj As Integer
                    jj = Integer.Parse(ContrMonitorSofVersion.Replace("V", "").Replace(".", ""))
                    ' Below version 16 the loaded table is ZK.StrWord, and from 16 on it is
                    ' NewReadWriteFont.CommonStr. If the table is empty, the read is put off by
                    ' diverting to the font read. RConfig stays set, so the config read runs on a
                    ' later round.
                    If jj < 16 Then
                        If ZK.StrWord = "" Then
                            debugPrint("##############################还没读取字库呢,开始读取", False)
                            ComCmd.ReadUcode = True
                            WorkNum = WorkNum_读取字库 - 1
                            Exit Sub
                        End If
                    Else
                        If NewReadWriteFont.CommonStr = "" Then
                            debugPrint("##############################还没读取字库呢,开始读取", False)
                            ComCmd.ReadUcode = True
                            WorkNum = WorkNum_读取字库 - 1
                            Exit Sub
                        End If
                    End If
                    ' RConfig is cleared before reading, so a failed read is not retried
                    ' automatically.
                    ComCmd.RConfig = False
                    Dim bReadValue As Boolean
                    bReadValue = ReadModConfig()
                    If bReadValue Then
                        Dim bResetConfigLib As Boolean = False
                        ' Config_string_Conversion_B runs before ContrConfigName is compared. A
                        ' name different from ContrMonitorName makes Ev_ChangeTreeview fire, but
                        ' only after the page refresh and the progress bar have finished.
                        Config_string_Conversion_B()
                        If ContrConfigName <> ContrMonitorName Then
                            bResetConfigLib = True
                        End If
                        SetLabelText(LableModeName, ContrConfigName)
                        ProgressBarShow(100)
                        ' The pause keeps the full bar on screen before it is hidden.
                        Threading.Thread.Sleep(450)
                        ReadValueFlag = True
                        FromRefresh()
                        ' Once the page shows what was read, its edits are its own again.
                        ReadValueFlag = False
                        ProgressBarShow(-1)
                        If bResetConfigLib Then
                            RaiseEvent Ev_ChangeTreeview()
                        End If
                        MsgboxShow(Info(info_Text.读取配置完成))
                    Else
                        ' On a failed read, RestoreInitPassword runs and the sequence restarts.
                        RestoreInitPassword()
                        WorkNum = 0
                    End If

                Case WorkNum_写入设置   ' 写入配置 3
                    If Not ComCmd.WConfig Then
                        Exit Sub
                    End If
                    ' Before any data goes out, ReadModuleRCC must report neither a communication
                    ' failure nor a refusal, and ReadModulePassword must report neither a
                    ' communication failure nor a wrong password. Each refusal clears WConfig, so
                    ' the request ends with a message.
                    Dim kk As Integer
                    kk = ReadModuleRCC()
                    Select Case kk
                        Case ReadRCCResult.通讯失败 '错误的CRC
                            ComCmd.WConfig = False
                            MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "写配置失败", False)
                            Exit Sub
                        Case ReadRCCResult.遥调遥控不使能, ReadRCCResult.遥调不使能    '未进入远程设置允许
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            MsgBox(Info(info_Text.写入失败下位机不允许远程配置), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub
                    End Select
                    kk = ReadModulePassword()
                    Select Case kk
                        Case ReadPWResult.通讯失败 '错误的CRC
                            ComCmd.WConfig = False
                            MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "写配置失败", False)
                            Exit Sub
                        Case ReadPWResult.密码错误
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            MsgBox(Info(info_Text.密码错误), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub

                        ' Only this branch goes on to write. The font table for the firmware
                        ' version must be present; otherwise the write is put off to the font read
                        ' with WConfig still set, so it resumes on a later round.
                        Case Else
                            Dim irr As Integer
                            irr = Integer.Parse(ContrMonitorSofVersion.Replace("V", "").Replace(".", ""))
                            If irr < 16 Then
                                If ZK.StrWord = "" Then
                                    debugPrint("##############################还没读取字库呢,开始读取", False)
                                    ComCmd.ReadUcode = True
                                    WorkNum = WorkNum_读取字库 - 1
                                    Exit Sub
                                End If
                            Else
                                If NewReadWriteFont.CommonStr = "" Then
                                    debugPrint("##############################还没读取字库呢,开始读取", False)
                                    ComCmd.ReadUcode = True
                                    WorkNum = WorkNum_读取字库 - 1
                                    Exit Sub
                                End If
                            End If
                            ' WriteNewChinese is cleared first, so the value tested below reflects
                            ' only what Config_string_Conversion_A set on this call.
                            ZK.WriteNewChinese = False
                            Config_string_Conversion_A()
                            If irr < 16 Then
                                ' When WriteNewChinese comes back set below version 16, the write
                                ' is put off. WConfig stays set and WriteClearFlash is raised, so
                                ' the 写清空Ucode and 写汉字 states run, and this write is repeated when
                                ' the cycle returns here.
                                If ZK.WriteNewChinese Then
                                    ComCmd.WriteClearFlash = True
                                    Exit Sub
                                End If
                            Else
                                ' From version 16, when AddFontStr is longer than AddFontUumMax,
                                ' the font store is cleared with ClearZK. The pass then ends with
                                ' WConfig still set, so the config write is tried again on a later
                                ' round. A failed clear abandons the request.
                                If Len(NewReadWriteFont.AddFontStr) > NewReadWriteFont.AddFontUumMax Then
                                    If Not NewReadWriteFont.ClearZK() Then
                                        WorkNum = 0
                                        ComCmd.WConfig = False
                                        Exit Sub
                                    End If
                                    Exit Sub
                                End If
                            End If

                            ' If WriteConfig fails, WConfig is left set, so the write is attempted
                            ' again when the cycle returns here. WritePicture is cleared before
                            ' its attempt, so a failed picture write is not repeated on that
                            ' retry.
                            If Not WriteConfig() Then
                                MsgboxShow(Info(info_Text.写入数据失败))
                                RestoreInitPassword()
                                WorkNum = 0
                            Else
                                If ComCmd.WritePicture Then
                                    ComCmd.WritePicture = False
                                    If Not WritePicture() Then
                                        MsgboxShow(Info(info_Text.写入数据失败))
                                        RestoreInitPassword()
                                        WorkNum = 0
                                        Exit Sub
                                    End If
                                End If
                                If irr >= 16 Then
                                    ' From version 16, the font upload runs when ZK.ByteNum holds
                                    ' data or an earlier upload failed. A failed NewZK_Write sets
                                    ' NewReWriteZK, so the next config write uploads again even
                                    ' when nothing new was added.
                                    If Len(ZK.ByteNum) = 0 And (Not NewReadWriteFont.NewReWriteZK) Then
                                        ProgressBarShow(-1)
                                        ComCmd.WConfig = False
                                        MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(info_Text.提示))
                                        Exit Sub
                                    Else
                                        If NewReadWriteFont.NewZK_Write() Then
                                            ProgressBar.Visible = False
                                            MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(info_Text.提示))
                                        Else
                                            ProgressBar.Visible = False
                                            NewReadWriteFont.NewReWriteZK = True
                                            MsgBox(Info(info_Text.写字库失败), MsgBoxStyle.Information, Info(info_Text.提示))
                                        End If
                                    End If
                                Else
                                    ProgressBarShow(-1)
                                    ComCmd.WConfig = False
                                    MsgboxShow(Info(info_Text.模块配置写入完成))
                                End If
                                ' Clears the request on every remaining path after a successful
                                ' WriteConfig, including a failed font upload, which only shows a
                                ' message.
                                ComCmd.WConfig = False
                            End If
                    End Select

                Case WorkNum_读取校准数据
                    If Not ComCmd.ReadJZData Then
                        Exit Sub
                    End If
                    ' The 42 registers from Addr_Adjust_9000 are copied into JZCSData and JZCSFlag
                    ' is set. ReadJZData is not cleared here, so the read repeats each round while
                    ' the flag stays set.
                    If Not ReadWriteData(ModAddr, FunCode_Read, Addr_Adjust_9000, 42, 0, -1, 100) Then
                        WorkNum = 0
                    Else
                        For i = 0 To 41
                            JZCSData(i) = InData(i)   '存入校准数据
                        Next
                        JZCSFlag = True
                    End If
                Case WorkNum_写入校准数据
                    If ComCmd.WriteJZData = 0 Then
                        Exit Sub
                    End If
                    ' The calibration write uses the same handshake and password checks as a
                    ' config write, and any refusal clears WriteJZData.
                    Dim kk As Integer
                    kk = ReadModuleRCC()
                    Select Case kk
                        Case ReadRCCResult.通讯失败 '错误的CRC
                            ComCmd.WriteJZData = 0
                            MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "写配置失败", False)
                            Exit Sub
                        Case ReadRCCResult.遥调遥控不使能, ReadRCCResult.遥调不使能   '未进入远程设置允许
                            ComCmd.WriteJZData = 0
                            MsgBox(Info(info_Text.写入失败下位机不允许远程配置), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub
                    End Select
                    kk = ReadModulePassword()
                    Select Case kk
                        Case ReadPWResult.通讯失败 '错误的CRC
                            ComCmd.WriteJZData = 0
                            MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub
                        Case ReadPWResult.密码错误
                            ComCmd.WriteJZData = 0
                            MsgBox(Info(info_Text.密码错误), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub
                        Case Else
                            Dim i As Integer
                            ' Each buffer entry goes to its own register: the low 16 bits of
                            ' WriteJZData plus the entry's index. Entries equal to &HFFFF are
                            ' skipped. For example, with base A and buffer {5, &HFFFF, 7},
                            ' registers A and A+2 are written and A+1 is left alone. A failed
                            ' write stops the loop and drops the rest of the request.
                            For i = 0 To UBound(JZDataBuf) Step 1
                                If JZDataBuf(i) = &HFFFF Then

                                Else
                                    If Not ReadWriteData(ModAddr, FunCode_Write, CUShort(ComCmd.WriteJZData And &HFFFF) + i, JZDataBuf(i), 0, -1, 100) Then
                                        WorkNum = 0
                                        ComCmd.WriteJZData = 0
                                        Exit Sub
                                    End If
                                End If
                            Next
                            ComCmd.WriteJZData = 0
                    End Select

                Case WorkNum_读取历史记录   '读取历史记录5
                    If Not ComCmd.ReadEventLog Then
                        Exit Sub
                    End If
                    ' ReadEventLog is cleared whichever way ReadEventlogF goes, so each request
                    ' reads only once. After a success, BigConfig_2000.ConfigList(8) is refreshed
                    ' by a separate one-register read whose failure is ignored. The log view
                    ' updates only when fr holds a Frm_Event.
                    If Not ReadEventlogF() Then
                        ComCmd.ReadEventLog = False
                        ProgressBarShow(-1)
                        MsgboxShow(Info(info_Text.读历史记录失败))
                    Else
                        ComCmd.ReadEventLog = False
                        If ReadWriteData(ModAddr, FunCode_Read, BigConfig_2000.ConfigList(8).Address, 1, 0, -1, 100) Then   '最后一个记录号读取
                            BigConfig_2000.ConfigList(8).ModValue = InData(0)
                        End If
                        ProgressBarShow(-1)
                        MsgboxShow(Info(info_Text.读历史记录成功))
                        If TypeOf fr Is Frm_Event Then
                            Dim _Frm_Event As Frm_Event
                            _Frm_Event = CType(fr, Frm_Event)
                            _Frm_Event.UI_ReadLog()
                        End If
                    End If
                Case WorkNum_清除历史记录 '清除历史记录6
                    If Not ComCmd.ClrEventLog Then
                        Exit Sub
                    End If
                    ' Clearing the event log uses the same handshake and password checks. A
                    ' password communication failure shows the clear-failed text, while a
                    ' handshake failure shows the generic write-failed text.
                    Dim kk As Integer
                    kk = ReadModuleRCC()
                    Select Case kk
                        Case ReadRCCResult.通讯失败 '错误的CRC
                            ComCmd.ClrEventLog = False
                            MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "写配置失败", False)
                            Exit Sub
                        Case ReadRCCResult.遥调遥控不使能, ReadRCCResult.遥调不使能    '未进入远程设置允许
                            ComCmd.ClrEventLog = False
                            MsgBox(Info(info_Text.写入失败下位机不允许远程配置), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub
                    End Select
                    kk = ReadModulePassword()
                    Select Case kk
                        Case ReadPWResult.通讯失败 '错误的CRC
                            ComCmd.ClrEventLog = False
                            MsgBox(Info(info_Text.清除历史记录失败), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub
                        Case ReadPWResult.密码错误
                            ComCmd.ClrEventLog = False
                            ProgressBar.Visible = False
                            MsgBox(Info(info_Text.密码错误), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub
                        Case Else
                            ' ClrEventLog is cleared whether or not ClearEvent succeeds. The grid
                            ' on Frm_Event is emptied only after a success.
                            If Not ClearEvent() Then
                                MsgboxShow(Info(info_Text.清除历史记录失败))
                            Else
                                MsgboxShow(Info(info_Text.清除历史记录成功))
                                If TypeOf fr Is Frm_Event Then
                                    Dim _Frm_Event As Frm_Event
                                    _Frm_Event = CType(fr, Frm_Event)
                                    _Frm_Event.ClearDatagridView()
                                End If
                            End If
                            ComCmd.ClrEventLog = False
                    End Select

                Case WorkNum_远程控制
                    If ComCmd.RemoteControl = 0 Then
                        Exit Sub
                    End If
                    Dim kk As Integer
                    kk = ReadModuleRCC()
                    ' Remote control checks only the handshake and has no password step;
                    ' ReadRCCResult.遥调遥控不使能 and ReadRCCResult.遥控不使能 both count as a refusal, and a
                    ' CRC error is dropped without a message.
                    Select Case kk
                        Case ReadRCCResult.通讯失败 '错误的CRC
                            RemoteContorlFlag = 1 '0是没动作，1是完成，-1是等待执行
                            ComCmd.RemoteControl = 0
                            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "写配置失败", False)
                            Exit Sub
                        Case ReadRCCResult.遥调遥控不使能, ReadRCCResult.遥控不使能
                            RemoteContorlFlag = 1 '0是没动作，1是完成，-1是等待执行
                            ComCmd.RemoteControl = 0
                            MsgBox(Info(info_Text.操作失败下位机不允许远程控制), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub
                        Case Else
                            ' Which write is sent depends on RemoteContorlFlag. At 0, coil
                            ' Addr_Fun_05 + RemoteControl - 1 is forced with &H0, which is off in
                            ' Modbus function 05 terms. At -1, register RemoteControl - 1 receives
                            ' RemoteContorlValue. Any other value forces the coil with &HFF00,
                            ' which is on. For example, RemoteControl = 3 with the flag at 1
                            ' switches coil Addr_Fun_05 + 2 on.
                            If RemoteContorlFlag = 0 Then
                                If Not ReadWriteData(ModAddr, FunCode_ForceCoil, Addr_Fun_05 + ComCmd.RemoteControl - 1, &H0, 0, -1, 100) Then
                                    ' A failed write restarts the sequence but leaves
                                    ' RemoteControl and RemoteContorlFlag as they were, so the
                                    ' command is sent again on a later round.
                                    WorkNum = 0
                                    Exit Sub
                                End If
                            ElseIf RemoteContorlFlag = -1 Then
                                If Not ReadWriteData(ModAddr, FunCode_Write, ComCmd.RemoteControl - 1, CUShort(RemoteContorlValue), 0, -1, 100) Then
                                    WorkNum = 0
                                    Exit Sub
                                End If
                            Else
                                If Not ReadWriteData(ModAddr, FunCode_ForceCoil, Addr_Fun_05 + ComCmd.RemoteControl - 1, &HFF00, 0, -1, 100) Then
                                    WorkNum = 0
                                    Exit Sub
                                End If
                            End If
                            RemoteContorlFlag = 1 '0是没动作，1是完成，-1是等待执行
                            ComCmd.RemoteControl = 0
                    End Select
                Case WorkNum_写清空Ucode
                    If Not ComCmd.WriteClearFlash Then
                        Exit Sub
                    End If
                    ' After the flash font area is cleared, WriteChars is raised so the 写汉字 state
                    ' writes the characters next. Together these two states carry out the deferral
                    ' started in the config write.
                    ClrFlashZK()
                    ComCmd.WriteClearFlash = False
                    ComCmd.WriteChars = True
                Case WorkNum_写汉字
                    If Not ComCmd.WriteChars Then
                        Exit Sub
                    End If
                    ' WriteFlashZK and WriteUcode run without any check of their results, and
                    ' ZK.WriteZiKuFlag is cleared afterwards regardless.
                    WriteFlashZK()
                    WriteUcode()
                    ComCmd.WriteChars = False
                    ZK.WriteZiKuFlag = False
                Case WorkNum_写标准文本
                    ' Language strings wait while a flash clear or a character write is pending,
                    ' so they go out only after the font area has been rewritten.
                    If ComCmd.WriteClearFlash Then
                        Exit Sub
                    End If
                    If ComCmd.WriteChars Then
                        Exit Sub
                    End If
                    If Not ComCmd.WriteLangString Then
                        Exit Sub
                    End If
                    ' Writing language strings checks only the handshake; there is no password
                    ' step.
                    Dim kk As Integer
                    kk = ReadModuleRCC()
                    Select Case kk
                        Case ReadRCCResult.通讯失败 '错误的CRC
                            ComCmd.WriteLangString = False
                            MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "写配置失败", False)
                            SetProgressBarValue(-1)
                            Exit Sub
                        Case ReadRCCResult.遥调遥控不使能, ReadRCCResult.遥调不使能    '未进入远程设置允许
                            ComCmd.WriteLangString = False
                            MsgBox(Info(info_Text.写入失败下位机不允许远程配置), MsgBoxStyle.Information, Info(info_Text.提示))
                            SetProgressBarValue(-1)
                            Exit Sub
                    End Select
                    Dim i As Integer
                    i = Integer.Parse(ContrMonitorSofVersion.Replace("V", "").Replace(".", ""))
                    ' From version 16 the strings are written in two steps, WriteFlashString and
                    ' then NewReadWriteFont.writeLanguage. Both report failure by setting WorkNum
                    ' to 0, which is checked after each step.
                    If i >= 16 Then
                        ProgressBarShow(5)
                        WriteFlashString()
                        If WorkNum = 0 Then
                            ComCmd.WriteLangString = False
                            SetProgressBarValue(-1)
                            MsgBox(Info(info_Text.写字库失败), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub
                        End If

                        NewReadWriteFont.writeLanguage()
                        If WorkNum = 0 Then
                            ComCmd.WriteLangString = False
                            SetProgressBarValue(-1)
                            MsgBox(Info(info_Text.写字库失败), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub
                        End If
                    Else
                        WriteFlashString()
                        SetProgressBarValue(-1)
                    End If
                    ComCmd.WriteLangString = False
                    SetProgressBarValue(-1)
                ' ReadUcode is cleared on entry, so a failed read is not retried unless another
                ' state sets the flag again. The 串口开始 state sets it whenever both tables are
                ' empty.
                Case WorkNum_读取字库
                    If Not ComCmd.ReadUcode Then
                        Exit Sub
                    End If
                    ComCmd.ReadUcode = False
                    Dim jj As Integer
                    jj = Integer.Parse(ContrMonitorSofVersion.Replace("V", "").Replace(".", ""))
                    If jj < 16 Then
                        ' Below version 16, four header registers are read at 20000. InData(0)
                        ' goes to ZK.ZK_Num_FixedHZ and InData(1) to ZK.ZK_Num_CountHZ. A first
                        ' word above 1000 instead sets ZK.WStrWordUcodeFlag and leaves the table
                        ' unread.
                        If Not ReadWriteData(ModAddr, FunCode_Read, 20000, 4, 0, -1, 100) Then
                            WorkNum = 0
                            Exit Sub
                        End If
                        If InData(0) > 1000 Then
                            ZK.WStrWordUcodeFlag = True
                            Exit Sub
                        End If
                        ZK.ZK_Num_FixedHZ = InData(0)
                        ZK.ZK_Num_CountHZ = InData(1)
                        ' The count never falls below the fixed count. For example, a header of
                        ' {30, 20} reads 30 codes starting at 20004.
                        If ZK.ZK_Num_CountHZ < ZK.ZK_Num_FixedHZ Then
                            ZK.ZK_Num_CountHZ = ZK.ZK_Num_FixedHZ
                        End If
                        If Not ReadWriteData(ModAddr, FunCode_Read, 20004, CUShort(ZK.ZK_Num_CountHZ), 0, -1, 100) Then
                            WorkNum = 0
                            Exit Sub
                        End If
                        ZK.StrWord = ""
                        ZK.StrWordUcode = ""
                        ZK.StrDefaultNum = 0
                        Dim strUcode As String
                        ' Each code is padded to four hex digits by adding &H10000 and dropping
                        ' the leading 1, so &H41 gives "10041" and then "0041". Every code goes
                        ' into StrWordUcode, but zero codes are left out of StrWord and
                        ' StrDefaultNum. For example, codes {&H41, 0, &H42} give StrWordUcode
                        ' "004100000042", StrWord "AB" and StrDefaultNum 2.
                        For i = 0 To ZK.ZK_Num_CountHZ - 1
                            strUcode = Mid(Hex(InData(i) + &H10000), 2, 4)
                            ZK.StrWordUcode = ZK.StrWordUcode & strUcode
                            If ChrW(CInt("&h" & strUcode)) = "" Or ChrW(CInt("&h" & strUcode)) = Chr(0) Then

                            Else
                                ZK.StrWord = ZK.StrWord & ChrW(CInt("&h" & strUcode))
                                ZK.StrDefaultNum = ZK.StrDefaultNum + 1
                            End If
                        Next
                    Else
                        ' From version 16, the table is read by NewReadWriteFont.ReadUnicode,
                        ' after the shared ModAddr has been copied in.
                        NewReadWriteFont.ModAddr = NorleNix.Common.ModAddr
                        If Not NewReadWriteFont.ReadUnicode() Then
                            WorkNum = 0
                            Exit Sub
                        End If
                    End If


                    debugPrint(ZK.StrDefaultNum & " " & ZK.StrWord, False)
                    ComCmd.ReadUcode = False
                Case WorkNum_读取类MoreEvent
                    ' The big and small reads can both run in one pass. A failed big read restarts
                    ' the sequence and returns before the small read, which keeps its flag and
                    ' waits for a later round.
                    If (Not ComCmd.ReadMoreEventLog_Big) And (Not ComCmd.ReadMoreEventLog_Small) Then
                        Exit Sub
                    End If
                    If ComCmd.ReadMoreEventLog_Big Then
                        If ReadMoreEventlog_Big() Then
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            ProgressBarShow(-1)
                            MsgboxShow(Info(info_Text.读历史记录成功))
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            MsgboxShow(Info(info_Text.读历史记录失败))
                            Exit Sub
                        End If
                    End If
                    ' The small read starts from MoreEventRecord_SmallAddr. On success,
                    ' BigConfig_2000.ConfigList(8) is refreshed as for the plain log before
                    ' ReadMoreOverEvent_Small is raised. The request flag is cleared on both
                    ' outcomes.
                    If ComCmd.ReadMoreEventLog_Small Then
                        If ReadMoreEventlog_Small(MoreEventRecord_SmallAddr) Then
                            If ReadWriteData(ModAddr, FunCode_Read, BigConfig_2000.ConfigList(8).Address, 1, 0, -1, 100) Then   '最后一个记录号读取
                                BigConfig_2000.ConfigList(8).ModValue = InData(0)
                            End If
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            MsgboxShow(Info(info_Text.读历史记录成功))
                            RaiseEvent ReadMoreOverEvent_Small()
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            MsgboxShow(Info(info_Text.读历史记录失败))
                        End If
                    Else

                    End If
                Case WorkNum_清除类MoreEvent
                    If Not ComCmd.ClrMoreEventLog Then
                        Exit Sub
                    End If
                    ' Uses the same handshake and password checks as the other writes, but a
                    ' failed handshake here shows the clear-failed text rather than the generic
                    ' one.
                    Dim kk As Integer
                    kk = ReadModuleRCC()
                    Select Case kk
                        Case ReadRCCResult.通讯失败 '错误的CRC
                            ComCmd.ClrMoreEventLog = False
                            MsgBox(Info(info_Text.清除历史记录失败), MsgBoxStyle.Information, Info(info_Text.提示))
                            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "写配置失败", False)
                            Exit Sub
                        Case ReadRCCResult.遥调遥控不使能, ReadRCCResult.遥调不使能    '未进入远程设置允许
                            ComCmd.ClrMoreEventLog = False
                            MsgBox(Info(info_Text.写入失败下位机不允许远程配置), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub
                    End Select
                    If ComCmd.ClrMoreEventLog Then
                        kk = ReadModulePassword()
                        Select Case kk
                            Case ReadPWResult.通讯失败 '错误的CRC
                                ComCmd.ClrMoreEventLog = False
                                MsgBox(Info(info_Text.清除历史记录失败), MsgBoxStyle.Information, Info(info_Text.提示))
                                Exit Sub
                            Case ReadPWResult.密码错误
                                ComCmd.ClrMoreEventLog = False
                                ProgressBar.Visible = False
                                MsgBox(Info(info_Text.密码错误), MsgBoxStyle.Information, Info(info_Text.提示))
                                Exit Sub
                            Case Else
                                ' ClrMoreEventLog is cleared whatever ClearMoreEvent returns. The
                                ' Frm_DataAnalysis log view is cleared only on success, and only
                                ' when fr holds that form.
                                If Not ClearMoreEvent() Then
                                    MsgboxShow(Info(info_Text.清除历史记录失败))
                                Else
                                    MsgboxShow(Info(info_Text.清除历史记录成功))
                                    If TypeOf fr Is Frm_DataAnalysis Then
                                        Dim _Frm_DataAnalysis As Frm_DataAnalysis
                                        _Frm_DataAnalysis = CType(fr, Frm_DataAnalysis)
                                        _Frm_DataAnalysis.ClearLog_Handler()
                                    End If

                                End If
                                ComCmd.ClrMoreEventLog = False
                        End Select
                    Else

                    End If


                ' Any WorkNum that matches no state sends the cycle back to WorkNum_准备. The next
                ' call's increment then moves past it, so the 准备 state runs only when WorkNum
                ' reaches it by counting up.
                Case Else
                    WorkNum = WorkNum_准备
            End Select
        Catch ex As Exception
            debugPrint(ex.ToString(), False)
        End Try

    End Sub

    ''' <summary>
    ''' Thin wrapper over ProgressBarShow. The states above pass -1 when an operation ends.
    ''' </summary>
    Sub SetProgressBarValue(value As Int32)
        ProgressBarShow(value)
    End Sub
    Public Event Ev_Set_fr_From As De_Set_fr_From ' 设置窗体变量
    Public Event Ev_ChangeTreeview As De_ChangeTreeview
    '读取通讯信息
    Public Function ReadMod通讯() As Boolean
        If BigConfig_3400.ReadModValue() Then

        Else
            ExitButtonShow(False)
            Return False
        End If

    End Function

    '读取配置信息
    Public Function ReadModConfig(Optional ByVal WriteConfigNow As Boolean = False) As Boolean
        ReadModConfig = False


        ProgressBarShow(5)
        If WriteConfigNow Then
            ExitButtonShow(True)
        End If

        If BigConfig_2000.ReadConfig() Then
            If WriteConfigNow Then
                ProgressBarShow(5)
            Else
                ProgressBarShow(20)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If

        If BigConfig_2200.ReadConfig() Then
            If WriteConfigNow Then
                ProgressBarShow(10)
            Else
                ProgressBarShow(30)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_2400.ReadConfig() Then
            If WriteConfigNow Then
                ProgressBarShow(15)
            Else
                ProgressBarShow(50)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_2600.ReadConfig() Then
            If WriteConfigNow Then
                ProgressBarShow(20)
            Else
                ProgressBarShow(60)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_2800.ReadConfig() Then
            If WriteConfigNow Then
                ProgressBarShow(25)
            Else
                ProgressBarShow(70)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_3000.ReadConfig() Then
            If WriteConfigNow Then
                ProgressBarShow(30)
            Else
                ProgressBarShow(90)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_3200.ReadConfig() Then
            If WriteConfigNow Then
                ProgressBarShow(35)
            Else
                ProgressBarShow(95)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_3400.ReadConfig() Then
            If WriteConfigNow Then
                ProgressBarShow(40)
            Else
                ProgressBarShow(98)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_3600.ReadConfig() Then
            If WriteConfigNow Then
                ProgressBarShow(35)
            Else
                ProgressBarShow(95)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        Return True
    End Function

    '读取监控配置信息
    Public Function ReadMonitorConfig() As Boolean
        If Not BigConfig_2000.ReadModValue() Then
            Return False
        End If
        If Not BigConfig_3000.ReadModValue() Then
            Return False
        End If
        If Not BigConfig_3200.ReadModValue() Then
            Return False
        End If
        If Not BigConfig_3400.ReadModValue() Then
            Return False
        End If
        Return True
    End Function

    '写入配置
    Public Function WriteConfig() As Boolean
        If BigConfig_2000.ReadModValue() Then
            ProgressBarShow(5)
        Else
            Return False
        End If
        If BigConfig_2200.ReadModValue() Then
            ProgressBarShow(10)
        Else
            Return False
        End If
        If BigConfig_2400.ReadModValue() Then
            ProgressBarShow(15)
        Else
            Return False
        End If
        If BigConfig_2600.ReadModValue() Then
            ProgressBarShow(20)
        Else
            Return False
        End If
        If BigConfig_2800.ReadModValue() Then
            ProgressBarShow(25)
        Else
            Return False
        End If
        If BigConfig_3000.ReadModValue() Then
            ProgressBarShow(30)
        Else
            Return False
        End If
        If BigConfig_3200.ReadModValue() Then
            ProgressBarShow(35)
        Else
            Return False
        End If
        If BigConfig_3400.ReadModValue() Then
            ' Unless IFWriteContrPassword is set, item 3 of BigConfig_3400 has its ModValue
            ' replaced by its IndataValue before writing. That item therefore goes out with its
            ' IndataValue rather than the ModValue just taken.
            If IFWriteContrPassword Then

            Else
                BigConfig_3400.ConfigList(3).ModValue = BigConfig_3400.ConfigList(3).IndataValue
            End If
            ProgressBarShow(40)
        Else
            Return False
        End If
        If BigConfig_3600.ReadModValue() Then
            ProgressBarShow(42)
        Else
            Return False
        End If
        ' No block is written unless all nine ReadModValue calls returned True.
        If Not BigConfig_2000.WriteConfig(50, 5) Then
            Return False
        End If
        If Not BigConfig_2200.WriteConfig(55, 5) Then
            Return False
        End If
        If Not BigConfig_2400.WriteConfig(60, 5) Then
            Return False
        End If
        If Not BigConfig_2600.WriteConfig(65, 5) Then
            Return False
        End If
        If Not BigConfig_2800.WriteConfig(70, 5) Then
            Return False
        End If
        If Not BigConfig_3000.WriteConfig(75, 5) Then
            Return False
        End If
        If Not BigConfig_3200.WriteConfig(80, 5) Then
            Return False
        End If
        If Not BigConfig_3400.WriteConfig(85, 5) Then
            Return False
        End If
        If Not BigConfig_3600.WriteConfig(90, 2) Then
            Return False
        End If
        Return True
    End Function

End Module
