' Drives all communication with the controller from one step function: each call to Main_Cycle
' advances WorkNum by one and runs the matching numbered step, and most steps do nothing unless
' their ComCmd request flag is set, so the rest of the program queues work by setting flags and
' later calls carry it out. A failed exchange usually sets WorkNum to 0, so the next call runs
' step 1, which drops the pending configuration, font, calibration-write and remote-control
' requests, reopens the link and queues a font-table read. Works sizes the shared arrays and loads
' defaults, so it must run before the cycle. ReadModConfig, ReadMonitorConfig and WriteConfig move
' the configuration between the controller and two 326-word images: IndataConfig holds the wanted
' values and ModConfig the last values read, and WriteConfig writes only where they differ. The
' string conversions at the end turn the two description texts into words of IndataConfig and back
' through the font table ZK.StrWord.
Imports NorleNix
Module Main_Work
    ''' <summary>
    ''' After step 15 the Case Else sets WorkNum to 1, and the next call runs step 2, so step 1 runs
    ''' only when WorkNum was 0 before the call, which is what most failure paths set. A step jumps
    ''' ahead by assigning WorkNum, and the next call then runs the step after the assigned one:
    ''' assigning 12 makes the next call run 13, the font-table read.
    ''' </summary>
    Sub Main_Cycle()
        '最重要的函数，按一定顺序循环处理各种事件
        Dim SwZKConfig As Boolean = False '是否切换了主、否、从
        Dim Monitor_Add As UInt16 = 249
        Dim Config_Add As UInt16 = 11
        ' The Finally block is empty and there is no Catch, so an exception from any step reaches
        ' the caller with WorkNum already advanced.
        Try
            WorkNum += 1
            ' While a calibration write is pending, every call after step 1 is forced to step 6,
            ' so no other step uses the link until step 6 clears WriteJZData. A call that starts
            ' from 0 still runs step 1, which clears WriteJZData.
            If (ComCmd.WriteJZData > 0 And WorkNum > 1) Then WorkNum = 6 '量具校准读取过程中不许其他操作
            ' The serial settings are compared with the chosen values on every call, so a change
            ' made in the parameter window is copied onto NorleNix.Common.COM at the next call.
            If NorleNix.Common.COM.BaudRate <> _BaudRate Then
                NorleNix.Common.COM.BaudRate = _BaudRate '系统参数窗口
                debugPrint("切换了_BaudRate @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@")
            End If
            If NorleNix.Common.COM.Parity <> _Parity Then
                NorleNix.Common.COM.Parity = _Parity
                debugPrint("切换了_Parity @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@")
            End If
            If NorleNix.Common.COM.StopBits <> _StopBits Then
                NorleNix.Common.COM.StopBits = _StopBits
                debugPrint("切换了_StopBit @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@")
            End If


            Select Case WorkNum
                Case 1
                    ' Step 1 drops these requests and queues a font-table read, so step 2 sends
                    ' the cycle on to step 13 before any monitoring resumes.
                    ComCmd.RConfig = False
                    ComCmd.WConfig = False
                    ComCmd.WriteClearFlash = False
                    ComCmd.WriteChars = False
                    ComCmd.ReadUcode = True
                    ComCmd.WriteJZData = 0
                    ComCmd.RemoteControl = 0
                    ComCmd.RData = 0
                    RaiseEvent Ev_ProgressBarShow(-1)
                    ExitButtonShow(False)
                    ' While Com_Err is set from an earlier OpenCom, WorkNum stays at 0 and every
                    ' call repeats step 1 without calling OpenCom, until something else clears
                    ' Com_Err.
                    If Com_Err = False Then
                        If Not OpenCom() Then
                            WorkNum = 0
                        End If
                    Else
                        WorkNum = 0
                    End If


                Case 2
                    ' A pending address change is written to register &HD49 after the same
                    ' permission and password checks that the write steps use. The value goes to
                    ' device address 0, the Modbus broadcast address, not to ModAddr. WriteModaddr
                    ' is cleared on every outcome, so a failed change is not retried.
                    If WriteModaddr > 0 Then
                        Select Case ReadModuleRCC()
                            ' A communication failure here only drops the address change and
                            ' leaves the step; WorkNum is not reset.
                            Case ReadRCCResult.通讯失败
                                WriteModaddr = 0
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "写配置失败")
                                Exit Sub
                            ' Unlike the failures, a denial does not leave the step, so the status
                            ' poll below still runs in this call.
                            Case ReadRCCResult.遥调不使能, ReadRCCResult.遥调遥控不使能
                                WriteModaddr = 0
                                MsgBox(Info(info_Text.写入失败下位机不允许远程配置), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                            Case Else
                                Select Case ReadModulePassword()
                                    Case ReadPWResult.通讯失败
                                        WriteModaddr = 0
                                        MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                        Exit Sub
                                    Case ReadPWResult.密码错误
                                        WriteModaddr = 0
                                        Common.ProgressBar.Visible = False
                                        MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                        Exit Sub
                                End Select


                                TestConnect = True
                                If Not ReadWriteData(0, MODBUS_CMD._0x06H, &HD49, CUShort(WriteModaddr), 0) Then
                                    ' A failed address write resets the cycle, but the rest of
                                    ' this step still runs in this call.
                                    WorkNum = 0
                                End If
                                WriteModaddr = 0
                                TestConnect = False
                        End Select
                    End If

                    ' While a font-table read is queued, monitoring is skipped and the next call
                    ' runs step 13.
                    If ComCmd.ReadUcode = True Then
                        WorkNum = 12
                    Else
                        ' ReadMod通讯 refreshes the module slice of ModConfig before the status
                        ' poll. Its result is not checked, so a failure there does not reset the
                        ' cycle.
                        If ComCmd.OnCommunicationSet Then
                            ReadMod通讯()
                        End If
                        ' This reads Config_Add = 11 status words from Addr_JianKong. In word 0,
                        ' bit 2 is the common fault and bit 1 the common warning.
                        If Not ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_JianKong, Config_Add, 0) Then
                            ' A failed status read resets the cycle and leaves the fault and
                            ' warning flags as they were.
                            WorkNum = 0
                        Else
                            ' InData holds the reply of the last ReadWriteData, and each read in
                            ' this module copies it out right after the call, before the next
                            ' exchange overwrites it.
                            InData.CopyTo(BitData, 0)
                            If BitState(BitData(0), 2) Then
                                '公共故障报警
                                公共故障报警 = True
                            Else
                                公共故障报警 = False
                            End If
                            If BitState(BitData(0), 1) Then
                                '公共警告报警
                                公共警告报警 = True
                            Else
                                公共警告报警 = False
                            End If

                            If ComCmd.RMonitorConfig Then
                                ' Monitor_Add = 249 registers from Addr_Monitor fill RealTimeData,
                                ' which Works sizes to 249.
                                If Not ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_Monitor, Monitor_Add, 0) Then
                                    WorkNum = 0
                                Else
                                    InData.CopyTo(RealTimeData, 0)
                                    ' The slower three-block ReadMonitorConfig runs once every 30
                                    ' successful monitor reads. The counter is set back to 30
                                    ' after each refresh, so the next 29 reads count it down to 1
                                    ' and the 30th reaches 0 and refreshes again. The refresh's
                                    ' result is ignored.
                                    ReadModdataCount -= 1
                                    If ReadModdataCount <= 0 Then
                                        ReadModdataCount = 30
                                        ReadMonitorConfig(ModConfig)
                                    End If
                                End If
                            End If
                        End If
                    End If


                Case 3
                    If ComCmd.RConfig = False Then
                        Exit Sub
                    Else
                        ' Without the font table the descriptions cannot be decoded, so the read
                        ' is postponed. RConfig stays set, the next call runs step 13, and the
                        ' cycle returns to step 3 in the next round.
                        If ZK.StrWord = "" Then
                            debugPrint("##############################还没读取字库呢,开始读取")
                            ComCmd.ReadUcode = True
                            WorkNum = 12
                        Else
                            ' RConfig is cleared before the read, so a failed read is not retried;
                            ' the failure path resets the cycle instead.
                            ComCmd.RConfig = False
                            If ReadModConfig(IndataConfig) Then
                                IndataConfig.CopyTo(ModConfig, 0)
                                ' Index 228 is the password word. Only IndataConfig gets 1234, so
                                ' ModConfig keeps the value read and the two images differ at that
                                ' index.
                                IndataConfig(228) = 1234
                                '此处做两件事，将下位机读到的参数整理写到config_string里，在整理config_combo内容，存到changjia_string_conf(CLangString)
                                Config_string_Conversion_B()
                                ' When the configured model differs from the connected one and is
                                ' one of the five listed P models, the configured name follows the
                                ' connected model, and the tree view is rebuilt after the form has
                                ' been filled.
                                If (ContrConfigName <> ContrMonitorName) And (ContrConfigName = "HAT600PBI" Or ContrConfigName = "HAT600PI" Or ContrConfigName = "HAT600PB" Or ContrConfigName = "HAT600P" Or ContrConfigName = "HAT600PS") Then
                                    SwZKConfig = True
                                    ContrConfigName = ContrMonitorName
                                End If
                                SetLabelText(LableModeName, ContrConfigName)
                                RaiseEvent Ev_ProgressBarShow(100)
                                ' ReadValueFlag is True only while the handlers of Ev_Set_fr_From
                                ' run.
                                ReadValueFlag = True
                                RaiseEvent Ev_Set_fr_From()
                                ReadValueFlag = False

                                RaiseEvent Ev_ProgressBarShow(-1)
                                If SwZKConfig Then
                                    RaiseEvent Ev_ChangeTreeview()
                                End If
                                RaiseEvent Ev_MsgboxShow(Info(info_Text.读取配置完成))
                            Else
                                ' On a failed read the password word goes back to its default, and
                                ' WorkNum 0 sends the next call to step 1.
                                RestoreInitPassword()
                                WorkNum = 0
                            End If
                        End If
                    End If


                Case 4
                    If ComCmd.WConfig = False Then
                        Exit Sub
                    Else
                        ' Step 4 writes only after the controller reports that remote
                        ' configuration is allowed and the password check passes. Each refusal
                        ' clears WConfig, so the operator must request the write again.
                        Select Case ReadModuleRCC()
                            Case ReadRCCResult.通讯失败
                                ComCmd.WConfig = False
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "写配置失败")
                                Exit Sub
                            Case ReadRCCResult.遥调不使能, ReadRCCResult.遥调遥控不使能
                                ComCmd.WConfig = False
                                Common.ProgressBar.Visible = False
                                MsgBox(Info(info_Text.写入失败下位机不允许远程配置), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                Exit Sub
                        End Select
                        Select Case ReadModulePassword()
                            Case ReadPWResult.通讯失败
                                ComCmd.WConfig = False
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "写配置失败")
                                Exit Sub
                            Case ReadPWResult.密码错误
                                ComCmd.WConfig = False
                                Common.ProgressBar.Visible = False
                                MsgBox(Info(info_Text.密码错误), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                Exit Sub
                        End Select
                        ' WConfig stays set here, so the write resumes in the round after the font
                        ' table has been read.
                        If ZK.StrWord = "" Then
                            debugPrint("##############################还没读取字库呢,开始读取")
                            ComCmd.ReadUcode = True
                            WorkNum = 12
                        Else
                            ' CancelFlag 1 lets WriteConfig run. Code elsewhere that changes it
                            ' stops WriteConfig before its next register.
                            CancelFlag = 1
                            ' Encoding the descriptions may add characters to ZK.StrWord. If it
                            ' does, the controller's font must be updated first: WriteClearFlash
                            ' makes step 10 erase and step 11 write the font in this same round,
                            ' and WConfig stays set. In the next round step 4 finds every
                            ' character already in ZK.StrWord and goes on to write.
                            ZK.WriteNewChinese = False
                            Config_string_Conversion_A()
                            If ZK.WriteNewChinese Then
                                ComCmd.WriteClearFlash = True
                            Else
                                ' ModConfig is re-read from the controller right before writing,
                                ' so WriteConfig compares against current values rather than those
                                ' of the last display read.
                                If Not ReadModConfig(ModConfig, True) Then
                                    WorkNum = 0
                                    RestoreInitPassword()
                                Else
                                    ' Copying words 229 to 232 from the fresh read makes them
                                    ' equal in both images, so WriteConfig never writes these four
                                    ' registers.
                                    IndataConfig(229) = ModConfig(229)
                                    IndataConfig(230) = ModConfig(230)
                                    IndataConfig(231) = ModConfig(231)
                                    IndataConfig(232) = ModConfig(232)

                                    If Not WriteConfig() Then
                                        WorkNum = 0
                                        RestoreInitPassword()
                                    Else
                                        ' The picture is written only after the configuration
                                        ' write succeeds. A picture failure resets the cycle in
                                        ' the same way as a configuration failure.
                                        If ComCmd.WritePicture Then
                                            ComCmd.WritePicture = False
                                            If Not WritePicture() Then
                                                WorkNum = 0 : RestoreInitPassword() : Exit Sub
                                            End If
                                        End If
                                        RaiseEvent Ev_MsgboxShow(Info(info_Text.模块配置写入完成))
                                        ' WConfig is cleared only on success. The failure paths
                                        ' leave it set, but they lead to step 1, which clears it.
                                        ComCmd.WConfig = False
                                    End If
                                End If
                            End If
                        End If
                    End If


                Case 5
                    If ComCmd.ReadJZData = False Then
                        Exit Sub
                    Else
                        ' Reads 42 calibration registers from Addr_CompanyJZ. ReadJZData is not
                        ' cleared here, so the read repeats every round while it is set.
                        If Not ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_CompanyJZ, CompanyJZ.总数, 0) Then
                            ' Step 1 does not clear ReadJZData either, so after a failed read the
                            ' polling resumes once the link is back.
                            WorkNum = 0
                        Else
                            ' Exactly 42 words are copied, which matches the size Works gives
                            ' JZCSData. JZCSFlag then marks that new data has arrived.
                            For i = 0 To 41
                                JZCSData(i) = InData(i)
                            Next
                            JZCSFlag = True
                        End If
                    End If
                Case 6
                    If ComCmd.WriteJZData = 0 Then
                        Exit Sub
                    Else
                        Select Case ReadModuleRCC()
                            Case ReadRCCResult.通讯失败
                                ComCmd.WriteJZData = 0
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "写配置失败")
                                Exit Sub
                            Case ReadRCCResult.遥调不使能, ReadRCCResult.遥调遥控不使能
                                ComCmd.WriteJZData = 0
                                MsgBox(Info(info_Text.写入失败下位机不允许远程配置), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                Exit Sub
                        End Select
                        Select Case ReadModulePassword()
                            Case ReadPWResult.通讯失败
                                ComCmd.WriteJZData = 0
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                Exit Sub
                            Case ReadPWResult.密码错误
                                ComCmd.WriteJZData = 0
                                MsgBox(Info(info_Text.密码错误), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                Exit Sub
                        End Select
                        ' Entries of JZDataBuf equal to 65535 are skipped. Every other entry i
                        ' goes to the start register plus i, where the start is the low 16 bits of
                        ' WriteJZData. For example, with start register S, the entries {7, 65535,
                        ' 9} write 7 to S and 9 to S+2. Any failed write drops the whole request
                        ' and resets the cycle.
                        For i = 0 To UBound(JZDataBuf)
                            If JZDataBuf(i) <> 65535 Then
                                If Not ReadWriteData(ModAddr, MODBUS_CMD._0x06H, (ComCmd.WriteJZData And &HFFFF) + i, JZDataBuf(i), 0) Then
                                    WorkNum = 0 : ComCmd.WriteJZData = 0 : Exit Sub
                                End If
                            End If
                        Next
                        ' Clearing WriteJZData also ends the forcing to step 6 at the top of the
                        ' method.
                        ComCmd.WriteJZData = 0
                    End If
                Case 7
                    If Not ComCmd.ReadEventLog Then
                        Exit Sub
                    Else
                        ' The request is cleared on success and failure alike, so a failed read is
                        ' neither retried nor a reason to reset the cycle.
                        If ReadEventlogF() Then
                            ComCmd.ReadEventLog = False
                            RaiseEvent Ev_ProgressBarShow(-1)
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录成功))
                        Else
                            ComCmd.ReadEventLog = False
                            RaiseEvent Ev_ProgressBarShow(-1)
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录失败))
                        End If
                    End If


                Case 8
                    If Not ComCmd.ClrEventLog Then
                        Exit Sub
                    Else
                        ' Clearing the event log goes through the same permission and password
                        ' checks as the writes, and the request is cleared on every outcome.
                        Select Case ReadModuleRCC()
                            Case ReadRCCResult.通讯失败
                                ComCmd.ClrEventLog = False
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "写配置失败")
                                Exit Sub
                            Case ReadRCCResult.遥调不使能, ReadRCCResult.遥调遥控不使能
                                ComCmd.ClrEventLog = False
                                MsgBox(Info(info_Text.写入失败下位机不允许远程配置), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                Exit Sub
                        End Select
                        Select Case ReadModulePassword()
                            Case ReadPWResult.通讯失败
                                ComCmd.ClrEventLog = False
                                MsgBox(Info(info_Text.清除历史记录失败), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                Exit Sub
                            Case ReadPWResult.密码错误
                                ComCmd.ClrEventLog = False
                                Common.ProgressBar.Visible = False
                                MsgBox(Info(info_Text.密码错误), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                Exit Sub
                        End Select
                        If Not ClearEvent() Then
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.清除历史记录失败))
                        Else
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.清除历史记录成功))
                        End If
                        ComCmd.ClrEventLog = False
                    End If

                Case 9
                    If ComCmd.RemoteControl = 0 Then
                        Exit Sub
                    Else
                        Select Case ReadModuleRCC()
                            ' On a communication failure the request is dropped with only a debug
                            ' line and no message box.
                            Case ReadRCCResult.通讯失败
                                RemoteContorlFlag = 1
                                ComCmd.RemoteControl = 0
                                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "写配置失败")
                                Exit Sub
                            Case ReadRCCResult.遥控不使能, ReadRCCResult.遥调遥控不使能
                                RemoteContorlFlag = 1
                                ComCmd.RemoteControl = 0
                                MsgBox(Info(info_Text.操作失败下位机不允许远程控制), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                        End Select

                        ' A denial above cleared RemoteControl, so nothing is sent. This step
                        ' blocks on 遥控不使能 and 遥调遥控不使能, while the configuration steps
                        ' block on 遥调不使能 and 遥调遥控不使能.
                        If ComCmd.RemoteControl = 0 Then Exit Sub

                        ' RemoteControl is a 1-based command number n. Flag 0 writes coil
                        ' Addr_Fun_05 + n - 1 with 0, the Modbus coil-off value. Flag -1 writes
                        ' holding register n - 1 with RemoteContorlValue. Any other flag writes
                        ' the coil with 65280 (&HFF00, coil on). For n = 3 and flag 0, the coil is
                        ' Addr_Fun_05 + 2.
                        If RemoteContorlFlag = 0 Then
                            If Not ReadWriteData(ModAddr, MODBUS_CMD._0x05H, CUShort(Addr_Fun_05 + ComCmd.RemoteControl - 1), 0, 0) Then
                                WorkNum = 0 : Exit Sub
                            End If
                        ElseIf RemoteContorlFlag = -1 Then
                            If Not ReadWriteData(ModAddr, MODBUS_CMD._0x06H, CUShort(ComCmd.RemoteControl - 1), CUShort(RemoteContorlValue), 0) Then
                                WorkNum = 0 : Exit Sub
                            End If
                        Else
                            If Not ReadWriteData(ModAddr, MODBUS_CMD._0x05H, CUShort(Addr_Fun_05 + ComCmd.RemoteControl - 1), 65280, 0) Then
                                WorkNum = 0 : Exit Sub
                            End If
                        End If

                        ' The flag returns to 1 afterwards, so a later request that does not set
                        ' it again sends the coil-on form.
                        RemoteContorlFlag = 1
                        ComCmd.RemoteControl = 0
                    End If

                Case 10
                    If ComCmd.WriteClearFlash = False Then
                        Exit Sub
                    Else
                        ' Erasing the font flash hands over to step 11 in the same round by
                        ' setting WriteChars.
                        ClrFlashZK()
                        ComCmd.WriteClearFlash = False
                        ComCmd.WriteChars = True
                    End If


                Case 11
                    If ComCmd.WriteChars = False Then
                        Exit Sub
                    Else
                        ' More than 341 characters only draws a warning; WriteFlashZK and
                        ' WriteUcode are still called.
                        If Len(ZK.StrWord) > 341 Then
                            MsgBox(Info(info_Text.字库超限部分字符未写入), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                        End If
                        WriteFlashZK()
                        WriteUcode()
                        ComCmd.WriteChars = False
                        ZK.WriteZiKuFlag = False
                    End If

                Case 12
                    ' Language strings wait while a font erase or write is pending, so they are
                    ' written only after steps 10 and 11 have finished, and WriteLangString stays
                    ' set meanwhile. When another step assigns 12, this step does not run; the
                    ' next call runs 13.
                    If ComCmd.WriteClearFlash Then
                        Exit Sub
                    ElseIf ComCmd.WriteChars Then
                        Exit Sub
                    ElseIf ComCmd.WriteLangString = False Then
                        Exit Sub
                    Else
                        Select Case ReadModuleRCC()
                            Case ReadRCCResult.通讯失败
                                ComCmd.WriteLangString = False
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "写配置失败")
                                SetProgressBarValue(-1)
                                Exit Sub
                            Case ReadRCCResult.遥调不使能, ReadRCCResult.遥调遥控不使能
                                ComCmd.WriteLangString = False
                                MsgBox(Info(info_Text.写入失败下位机不允许远程配置), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                SetProgressBarValue(-1)
                                Exit Sub
                        End Select
                        ' Unlike the other writes, this step checks only the remote-configuration
                        ' permission and not the password.
                        WriteFlashString()
                        ComCmd.WriteLangString = False
                        SetProgressBarValue(-1)
                    End If

                Case 13
                    If ComCmd.ReadUcode = False Then
                        Exit Sub
                    Else
                        ComCmd.ReadUcode = False
                        ' Of the four words read, the first is the fixed entry count and the
                        ' second the total. A first word above 1000 only sets ZK.WStrWordUcodeFlag
                        ' and reads no entries, leaving ZK.StrWord as it was.
                        If Not ReadWriteData(ModAddr, MODBUS_CMD._0x03H, 20000, 4, 0) Then
                            WorkNum = 0
                            Exit Sub
                        Else
                            If InData(0) > 1000 Then
                                ZK.WStrWordUcodeFlag = True
                            Else
                                Dim Uc As String
                                ZK.ZK_Num_FixedHZ = InData(0)
                                ZK.ZK_Num_CountHZ = InData(1)
                                ' The total is raised to at least the fixed count. For example,
                                ' fixed 120 with total 80 reads 120 entries starting at register
                                ' 20004.
                                If ZK.ZK_Num_CountHZ < ZK.ZK_Num_FixedHZ Then ZK.ZK_Num_CountHZ = ZK.ZK_Num_FixedHZ
                                If Not ReadWriteData(ModAddr, MODBUS_CMD._0x03H, 20004, ZK.ZK_Num_CountHZ, 0) Then
                                    WorkNum = 0
                                    Exit Sub
                                Else
                                    ZK.StrWord = ""
                                    ZK.StrWordUcode = ""
                                    ZK.StrDefaultNum = 0

                                    For i = 0 To ZK.ZK_Num_CountHZ - 1
                                        ' Adding 65536 forces a five-digit hex string whose last
                                        ' four digits are the word, zero-padded: &H41 gives
                                        ' &H10041, so Uc is "0041".
                                        Uc = Mid(Hex(InData(i) + 65536), 2, 4)
                                        ZK.StrWordUcode = ZK.StrWordUcode + Uc
                                        ' Every word is kept in StrWordUcode, but a zero word adds
                                        ' no character to StrWord and is not counted in
                                        ' StrDefaultNum.
                                        If ChrW("&h" + Uc) = "" Or ChrW("&h" + Uc) = vbNullChar Then
                                        Else
                                            ZK.StrWord = ZK.StrWord + ChrW("&h" + Uc)
                                            ZK.StrDefaultNum += 1
                                        End If
                                    Next
                                    debugPrint(ZK.StrDefaultNum & " " & ZK.StrWord)
                                    ComCmd.ReadUcode = False

                                End If
                            End If
                        End If
                    End If


                Case 14
                    ' Both requests can be served in one call. A failed Big read exits before the
                    ' Small one, and step 1 does not clear ReadMoreEventLog_Small, so that request
                    ' stays set for a later round.
                    If Not ComCmd.ReadMoreEventLog_Big And Not ComCmd.ReadMoreEventLog_Small Then
                        Exit Sub
                    End If
                    If ComCmd.ReadMoreEventLog_Big Then
                        If ReadMoreEventlog_Big() Then
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录成功))
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录失败))
                            Exit Sub
                        End If
                    End If
                    If ComCmd.ReadMoreEventLog_Small Then
                        ' The word at &H7D8 is refreshed into ModConfig(8) first, and a failure
                        ' there ends the request like a failed log read.
                        If Not ReadWriteData(ModAddr, MODBUS_CMD._0x03H, &H7D8, 1, 0) Then
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录失败))
                            Exit Sub
                        Else
                            ModConfig(8) = InData(0)
                        End If

                        If ReadMoreEventlog_Small(MoreEventRecord_SmallAddr) Then
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录成功))
                            ' ReadMoreOverEvent_Small is raised only after a successful small
                            ' read.
                            RaiseEvent ReadMoreOverEvent_Small()
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录失败))
                        End If
                    Else
                    End If

                Case 15
                    If Not ComCmd.ClrMoreEventLog Then
                        Exit Sub
                    Else
                        Select Case ReadModuleRCC()
                            Case ReadRCCResult.通讯失败
                                ComCmd.ClrMoreEventLog = False
                                MsgBox(Info(info_Text.清除历史记录失败), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "写配置失败")
                                Exit Sub
                            ' A denial clears the request without leaving the step, and the check
                            ' that follows then exits.
                            Case ReadRCCResult.遥调不使能, ReadRCCResult.遥调遥控不使能
                                ComCmd.ClrMoreEventLog = False
                                MsgBox(Info(info_Text.写入失败下位机不允许远程配置), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                        End Select
                        If Not ComCmd.ClrMoreEventLog Then
                            Exit Sub
                        Else
                            Select Case ReadModulePassword()
                                Case ReadPWResult.通讯失败
                                    ComCmd.ClrMoreEventLog = False
                                    MsgBox(Info(info_Text.清除历史记录失败), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                    Exit Sub
                                Case ReadPWResult.密码错误
                                    ComCmd.ClrMoreEventLog = False
                                    Common.ProgressBar.Visible = False
                                    MsgBox(Info(info_Text.密码错误), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Info(info_Text.提示))
                                    Exit Sub
                            End Select

                            If Not ClearMoreEvent() Then
                                RaiseEvent Ev_MsgboxShow(Info(info_Text.清除历史记录失败))
                            Else
                                RaiseEvent Ev_MsgboxShow(Info(info_Text.清除历史记录成功))
                            End If
                            ComCmd.ClrMoreEventLog = False
                        End If
                    End If

                Case Else
                    ' Any WorkNum past 15 wraps to 1, so the next call's increment runs step 2 and
                    ' skips the reset step.
                    WorkNum = 1
            End Select
        Finally
        End Try

    End Sub
    ''' <summary>
    ''' Raised by step 14 after a successful small event-log read.
    ''' </summary>
    Public Event ReadMoreOverEvent_Small()
    Sub Works()
        ' Array bounds are inclusive: both configuration images get 326 words (0 to 325), BitData
        ' gets 12, RealTimeData gets 249 for the monitor read and JZCSData gets 42 for the
        ' calibration copy. Main_Cycle and the read functions copy into these arrays, so Works
        ' must run before them.
        ReDim IndataConfig(325), ModConfig(325), BitData(11), RealTimeData(248), JZCSData(41)
        IndataConfig_Init() '此处的indatconfig表示面板20个自由设置的参数（两个为单位）的默认表示形式
        ' Both images start from the same defaults, so right after start there are no differences
        ' for WriteConfig to write.
        InitConfig.CopyTo(IndataConfig, 0)
        InitConfig.CopyTo(ModConfig, 0)   '共用一套默认数据
        ' A saved baud rate that is not in the BaudRate list falls back to 9600. The fallback is
        ' stored in _BaudRate too, so Main_Cycle's per-call check keeps it.
        If Array.IndexOf(BaudRate, _BaudRate) = -1 Then
            _BaudRate = 9600
            Define.COM.BaudRate = 9600
            debugPrint("####初始化波特率9600")
        Else
            Define.COM.BaudRate = _BaudRate
            debugPrint("####初始化波特率" & _BaudRate)
        End If

        Define.COM.DataBits = 8
        Define.COM.StopBits = 1
    End Sub

    Public Event Ev_MsgboxShow As De_MsgboxShow
    Public Event Ev_ProgressBarShow As De_ProgressBarShow
    ''' <summary>
    ''' Callers pass -1 when an operation ends or fails, and a percentage while it runs.
    ''' </summary>
    Public Sub SetProgressBarValue(ByVal value As Integer)
        RaiseEvent Ev_ProgressBarShow(value)
    End Sub

    ''' <summary>
    ''' Raised by step 3 after a configuration read, while ReadValueFlag is True.
    ''' </summary>
    Public Event Ev_Set_fr_From As De_Set_fr_From
    Public Event Ev_ChangeTreeview As De_ChangeTreeview

    Function ReadMod通讯() As Boolean
        Dim k As UInt16
        ' The 35 registers from Addr_Module land at index PY_Module = 225, the same
        ' slice that ReadModConfig fills.
        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_Module, Config_Module.总数, 0) Then
            InData.CopyTo(ModConfig, PY_Module)
            k = 0
            ' Each register is logged with its address, the value read and its default from
            ' InitConfig.
            For Each ub In InData
                debugPrint((Addr_Module + k).ToString & vbTab & ub.ToString & vbTab & InitConfig(PY_Module + k).ToString)
                k += 1
            Next
        Else
            ExitButtonShow(False) '读取失败显示退出按钮，否则写配置失败不能关闭窗口
            Return False
        End If
    End Function


    ''' <summary>
    ''' Reads nine blocks in a fixed order, each to its PY_ offset in Data1: IndataConfig for
    ''' display, or ModConfig before a write. It stops at the first failed block, so blocks read
    ''' before that failure stay updated in Data1 and the rest keep their old values. The result is
    ''' True only when all nine reads succeed.
    ''' </summary>
    Public Function ReadModConfig(ByRef Data1() As UInt16, Optional ByVal WriteConfigNow As Boolean = False) As Boolean
        Dim ReadFlag As Boolean = False
        Dim k As Integer
        Dim j As UInt16
        'WriteConfigNow---立即写配置前调用，此时不显示退出按钮，防止关闭窗口
        RaiseEvent Ev_ProgressBarShow(5)
        If WriteConfigNow Then ExitButtonShow(True)
        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_ACVolt, Config_ACVolt.总数, 0) Then
            If WriteConfigNow Then
                RaiseEvent Ev_ProgressBarShow(5)
            Else
                RaiseEvent Ev_ProgressBarShow(20)
            End If
            InData.CopyTo(Data1, PY_ACVolt) '数据复制到ModConfig
            k = 0
            For Each j In InData
                debugPrint((Addr_ACVolt + k).ToString & vbTab & j.ToString & vbTab & InitConfig(PY_ACVolt + k).ToString)
                k += 1
            Next
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False) '读取失败显示退出按钮，否则写配置失败不能关闭窗口
            ReadFlag = False
            Exit Function
        End If

        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_ATS, Config_ATS.总数, 0) Then
            If WriteConfigNow Then
                RaiseEvent Ev_ProgressBarShow(10)
            Else
                RaiseEvent Ev_ProgressBarShow(30)
            End If
            InData.CopyTo(Data1, PY_ATS) '数据复制到ModConfig
            k = 0
            For Each j In InData
                debugPrint((Addr_ATS + k).ToString & vbTab & j.ToString & vbTab & InitConfig(PY_ATS + k).ToString)
                k += 1
            Next
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False) '读取失败显示退出按钮，否则写配置失败不能关闭窗口
            ReadFlag = False
            Exit Function
        End If

        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_Gens, Config_Gens.总数, 0) Then
            If WriteConfigNow Then
                RaiseEvent Ev_ProgressBarShow(15)
            Else
                RaiseEvent Ev_ProgressBarShow(50)
            End If
            InData.CopyTo(Data1, PY_Gens) '数据复制到ModConfig
            k = 0
            For Each j In InData
                debugPrint((Addr_Gens + k).ToString & vbTab & j.ToString & vbTab & InitConfig(PY_Gens + k).ToString)
                k += 1
            Next
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False) '读取失败显示退出按钮，否则写配置失败不能关闭窗口
            ReadFlag = False
            Exit Function
        End If

        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_Timer, Config_Timer.总数, 0) Then
            If WriteConfigNow Then
                RaiseEvent Ev_ProgressBarShow(20)
            Else
                RaiseEvent Ev_ProgressBarShow(60)
            End If
            InData.CopyTo(Data1, PY_Timer) '数据复制到ModConfig
            k = 0
            For Each j In InData
                debugPrint((Addr_Timer + k).ToString & vbTab & j.ToString & vbTab & InitConfig(PY_Timer + k).ToString)
                k += 1
            Next
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False) '读取失败显示退出按钮，否则写配置失败不能关闭窗口
            ReadFlag = False
            Exit Function
        End If

        ' The count is held in j first, and the For Each below then reuses j as the loop value.
        j = Config_Load.总数
        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_Load, j, 0) Then
            If WriteConfigNow Then
                RaiseEvent Ev_ProgressBarShow(25)
            Else
                RaiseEvent Ev_ProgressBarShow(70)
            End If
            InData.CopyTo(Data1, PY_Load) '数据复制到ModConfig
            k = 0
            For Each j In InData
                debugPrint((Addr_Load + k).ToString & vbTab & j.ToString & vbTab & InitConfig(PY_Load + k).ToString)
                k += 1
            Next
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False) '读取失败显示退出按钮，否则写配置失败不能关闭窗口
            ReadFlag = False
            Exit Function
        End If

        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_Input, Config_Input.总数, 0) Then
            If WriteConfigNow Then
                RaiseEvent Ev_ProgressBarShow(30)
            Else
                RaiseEvent Ev_ProgressBarShow(90)
            End If
            InData.CopyTo(Data1, PY_Input) '数据复制到ModConfig
            k = 0
            For Each j In InData
                debugPrint((Addr_Input + k).ToString & vbTab & j.ToString & vbTab & InitConfig(PY_Input + k).ToString)
                k += 1
            Next
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False) '读取失败显示退出按钮，否则写配置失败不能关闭窗口
            ReadFlag = False
            Exit Function
        End If

        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_Output, Config_Output.总数, 0) Then

            If WriteConfigNow Then
                RaiseEvent Ev_ProgressBarShow(35)
            Else
                RaiseEvent Ev_ProgressBarShow(95)
            End If
            InData.CopyTo(Data1, PY_Output) '数据复制到ModConfig
            k = 0
            For Each j In InData
                debugPrint((Addr_Output + k).ToString & vbTab & j.ToString & vbTab & InitConfig(PY_Output + k).ToString)
                k += 1
            Next
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False) '读取失败显示退出按钮，否则写配置失败不能关闭窗口
            ReadFlag = False
            Exit Function
        End If
        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_Module, Config_Module.总数, 0) Then
            If WriteConfigNow Then
                RaiseEvent Ev_ProgressBarShow(40)

            Else
                RaiseEvent Ev_ProgressBarShow(98)
            End If
            InData.CopyTo(Data1, PY_Module) '数据复制到ModConfig
            k = 0
            For Each j In InData
                debugPrint((Addr_Module + k).ToString & vbTab & j.ToString & vbTab & InitConfig(PY_Module + k).ToString)
                k += 1
            Next
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False) '读取失败显示退出按钮，否则写配置失败不能关闭窗口
            ReadFlag = False
            Exit Function
        End If
        ' The network block is read last and shows the same progress value as the module block.
        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_Net, Config_Net.总数, 0) Then
            If WriteConfigNow Then
                RaiseEvent Ev_ProgressBarShow(40)
            Else
                RaiseEvent Ev_ProgressBarShow(98)
            End If
            InData.CopyTo(Data1, PY_Net)

            k = 0
            For Each j In InData
                debugPrint((Addr_Net + k).ToString & vbTab & j.ToString & vbTab & InitConfig(PY_Net + k).ToString)
                k += 1
            Next
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False) '读取失败显示退出按钮，否则写配置失败不能关闭窗口
            ReadFlag = False
            Exit Function
        End If
        ReadFlag = True
        Return ReadFlag
    End Function


    ''' <summary>
    ''' Reads only the AC voltage, input and output blocks into their slices of Data1 and stops at
    ''' the first failure. Step 2 calls it once every 30 monitor reads and ignores the result.
    ''' </summary>
    Public Function ReadMonitorConfig(ByRef Data1() As UInt16) As Boolean
        Dim ReadFlag As Boolean = False
        '只读取显示在主菜单的信号

        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_ACVolt, Config_ACVolt.总数, 0) Then
            InData.CopyTo(Data1, PY_ACVolt) '数据复制到ModConfig
        Else
            ReadFlag = False
            Exit Function
        End If
        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_Input, Config_Input.总数, 0) Then
            InData.CopyTo(Data1, PY_Input) '数据复制到ModConfig
        Else
            ReadFlag = False
            Exit Function
        End If
        If ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_Output, Config_Output.总数, 0) Then
            InData.CopyTo(Data1, PY_Output) '数据复制到ModConfig
        Else
            ReadFlag = False
            Exit Function
        End If
        ReadFlag = True
        Return ReadFlag
    End Function

    ''' <summary>
    ''' Writes IndataConfig to the controller one register at a time and shows a retry dialog after
    ''' three failed attempts on one register. It returns False only when Com_Hold is set or the
    ''' operator declines the retry or cancels.
    ''' </summary>
    Function WriteConfig() As Boolean

        Dim add As UInt16
        Dim j As UInt16
        Dim WriteFlag As Boolean = False
        Dim k As UInt16
        ' With Com_Hold set, False is returned before anything is sent or shown.
        If Com_Hold Then Return WriteFlag

1:      For j = 0 To IndataConfig.GetLongLength(0) - 1
            ' Each index maps to a register by the block it falls in. Indexes from PY_ATS up to
            ' PY_Gens - 1 count up from Addr_ATS, so index PY_ATS + 3 is written to Addr_ATS + 3.
            If j < PY_ATS Then
                add = Addr_ACVolt + j
            ElseIf j < PY_Gens Then
                add = Addr_ATS + j - PY_ATS
            ElseIf j < PY_Timer Then
                add = Addr_Gens + j - PY_Gens
            ElseIf j < PY_Load Then
                add = Addr_Timer + j - PY_Timer
            ElseIf j < PY_Input Then
                add = Addr_Load + j - PY_Load
            ElseIf j < PY_Output Then
                add = Addr_Input + j - PY_Input
            ElseIf j < PY_Module Then
                add = Addr_Output + j - PY_Output
            ElseIf j < PY_Net Then
                add = Addr_Module + j - PY_Module
            ElseIf j < PY_Total Then
                add = Addr_Net + j - PY_Net
            End If
            ' &HD4B is the password register. It is written only when IFWriteContrPassword is set;
            ' otherwise the index is skipped together with its progress update.
            If add = &HD4BUS Then
                If IFWriteContrPassword Then
                Else
                    GoTo notWrite
                End If
            End If
            ' k counts the attempts for this register: two failures retry silently, and the third
            ' opens the retry dialog.
            k = 3
            ' A register is written only when the wanted value differs from the last value read
            ' from the controller, and only while CancelFlag is 1. If CancelFlag changes, the
            ' remaining registers are skipped and the function returns False.
            Do While (ModConfig(j) <> IndataConfig(j)) And CancelFlag = 1
                k = k - 1
                If ReadWriteData(ModAddr, MODBUS_CMD._0x06H, add, IndataConfig(j), 0) Then
                    ' When CancelFlag has turned 0 during the write, the progress bar, exit button
                    ' and cancel button are hidden. The loop condition then stops every later
                    ' register from being written.
                    If Not (0 = CancelFlag) Then
                    Else
                        RaiseEvent Ev_ProgressBarShow(-1)
                        ExitButtonShow(False)
                        FrmMain.BtnCancel.Visible = False
                    End If
                    Exit Do
                End If
                If k > 0 Then
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "WriteConfig写数据失败,进行silentRetry。")
                    Continue Do
                End If
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "WriteConfig写数据失败。")
                Frm_Rewrite.TopMost = True
                Frm_Rewrite.ShowDialog()
                ' OK retries the same index: j is lowered by one so that Next brings it back, with
                ' k starting again at 3. At index 0, where the UInt16 j cannot go lower, GoTo 1
                ' restarts the loop instead.
                If Frm_Rewrite.DialogResult = Windows.Forms.DialogResult.OK Then
                    If j > 0 Then
                        j -= 1
                    Else
                        GoTo 1
                    End If
                Else
                    ' Declining the retry stops the write here, and registers already written stay
                    ' written.
                    RaiseEvent Ev_ProgressBarShow(-1)
                    ExitButtonShow(False)
                    WriteFlag = False
                    Exit Function
                End If
                Exit Do
            Loop
            ' Progress goes from 40 at index 0 to 100 at the last index. With 326 words, index 163
            ' shows 40 + 163 × 60 / 325, about 70.
            RaiseEvent Ev_ProgressBarShow(40 + (j * 60 / (IndataConfig.GetLongLength(0) - 1)))
notWrite:
        Next
        RaiseEvent Ev_ProgressBarShow(-1)
        ExitButtonShow(False)
        WriteFlag = (CancelFlag = 1) '12-21 新增，没有这个就是函数返回了一个没有赋值的变量，默认为false了
        Return WriteFlag
    End Function

#Region "通讯口"
    ''' <summary>
    ''' Opens the link the port combo chose: TCP/IP (ip1..ip4, port TCPPort), USB, or else the serial
    ''' port ComPort with _BaudRate, _Parity and _StopBits; the other links are closed. A link that is
    ''' already open as chosen is kept, so calling again costs nothing. A link opened anew asks the
    ''' "read configuration?" question once more (FirstConnect). Sets ComType and Com_Err.
    ''' </summary>
    Function OpenCom() As Boolean
        If TCP_IP Then
            ' Only one link stays open, so the serial port and USB are closed before TCP is used.
            If Define.COM.IsOpen Then Define.COM.Close()
            If USB_HID_600R.IsOpen Then USB_HID_600R.Close()
            If TCPClient Is Nothing OrElse Not TCPClient.Connected Then
                If TCPClient IsNot Nothing Then TCPClient.DisConnect()
                TCPClient = New ModbusTCP(ip1 & "." & ip2 & "." & ip3 & "." & ip4, TCPPort)
                TCPClient.Connect()
                ' Connect only starts the connection; its callback ends AsynConnecting.
                Dim t As DateTime = Now
                ' The wait polls every 10 ms for at most TCPClient.Timeout ms. Connected decides
                ' the result whether or not the wait timed out.
                While TCPClient.AsynConnecting And (Now - t).TotalMilliseconds < TCPClient.Timeout
                    Threading.Thread.Sleep(10)
                End While
                If TCPClient.Connected Then FirstConnect = False
            End If
            Com_Err = Not TCPClient.Connected
            ComType = _ComType.TCP_IP
        ElseIf USB_Com Then
            If Define.COM.IsOpen Then Define.COM.Close()
            If TCPClient IsNot Nothing Then TCPClient.DisConnect() : TCPClient = Nothing
            If Not USB_HID_600R.IsOpen Then
                USB_HID_600R.Open()
                If USB_HID_600R.IsOpen Then FirstConnect = False
            End If
            Com_Err = Not USB_HID_600R.IsOpen
            ComType = _ComType.USB
        Else
            If TCPClient IsNot Nothing Then TCPClient.DisConnect() : TCPClient = Nothing
            If USB_HID_600R.IsOpen Then USB_HID_600R.Close()
            ' An open port is kept only if it is the chosen port. A different port name closes it
            ' so that it is reopened with the current settings.
            If Define.COM.IsOpen And Define.COM.PortName <> ComPort Then Define.COM.Close()
            If Not Define.COM.IsOpen Then
                Try
                    Define.COM.PortName = ComPort
                    Define.COM.BaudRate = _BaudRate
                    Define.COM.Parity = _Parity
                    Define.COM.StopBits = _StopBits
                    Define.COM.DataBits = 8
                    Define.COM.Open()
                    FirstConnect = False
                Catch ex As Exception
                    debugPrint("OpenCom打开串口失败" & ComPort & " " & ex.Message, False)
                End Try
            End If
            Com_Err = Not Define.COM.IsOpen
            ComType = _ComType.COM
        End If
        Return Not Com_Err
    End Function

    ''' <summary>
    ''' Reads the module-info block (Addr_ModuleInfo, 19 registers) into Common.ModuleData and
    ''' sets the connected model and its versions ("V1.6" for 16) and dates.
    ''' </summary>
    Function ReadMoudleInfo() As Boolean
        Dim d() As UShort = NorleNix.Common.ModuleData
        If Not ReadWriteData(ModAddr, MODBUS_CMD._0x03H, Addr_ModuleInfo, ModuleInfo.总数, 0) Then
            ContrMonitorName = ""
            Return False
        End If
        ' Array.Copy takes d.Length words, so the length of ModuleData sets how many reply words
        ' are kept.
        Array.Copy(InData, d, d.Length)
        ContrMonitorName = getContrType(d(ModuleInfo.产品型号))
        ' Integer division and Mod split the number into two parts: 123 gives "V12.3".
        ContrMonitorSofVersion = "V" & d(ModuleInfo.软件版本) \ 10 & "." & d(ModuleInfo.软件版本) Mod 10
        ContrMonitorSofVersionDate = d(ModuleInfo.软件发布年) & "-" & d(ModuleInfo.软件发布月) & "-" & d(ModuleInfo.软件发布日)
        ContrMonitorHardVersion = "V" & d(ModuleInfo.硬件版本) \ 10 & "." & d(ModuleInfo.硬件版本) Mod 10
        ContrMonitorHardVersionDate = d(ModuleInfo.硬件发布年) & "-" & d(ModuleInfo.硬件发布月) & "-" & d(ModuleInfo.硬件发布日)
        Return True
    End Function
#End Region

#Region "P系列配置"
    ''' <summary>
    ''' The password word (index 228, register &amp;HD4B) goes back to its default and is not written.
    ''' </summary>
    Sub RestoreInitPassword()
        IFWriteContrPassword = False
        IndataConfig(228) = InitConfig(228)
    End Sub

    ''' <summary>
    ''' The two descriptions, ten words each at IndataConfig(240) and (250): two bytes per word,
    ''' first byte low; a character of the controller's font table ZK.StrWord is the two bytes
    ''' &amp;HFA00 + its position, a new one is added to ZK.StrWord (ZK.WriteNewChinese).
    ''' </summary>
    Sub Config_string_Conversion_A()
        string_Conversion_A(Config_string.控制器描述1, 240)
        string_Conversion_A(Config_string.控制器描述2, 250)
    End Sub

    ''' <summary>
    ''' Decodes the two descriptions from IndataConfig, so it must follow a read into IndataConfig.
    ''' Without a font table, both come back as "***".
    ''' </summary>
    Sub Config_string_Conversion_B()
        Config_string.控制器描述1 = string_Conversion_B(240)
        Config_string.控制器描述2 = string_Conversion_B(250)
    End Sub

    Sub string_Conversion_A(ByVal inString As String, ByVal N As Integer)
        Dim StrWord As String = ""
        Dim Point As Integer
        For i = 1 To Len(inString)
            Dim c As String = Mid(inString, i, 1)
            ' Characters with a wide code of 250 or more, or with a negative Asc code, go through
            ' the font table. Point is their 1-based position, found without regard to case, and a
            ' missing character is appended to the table.
            If AscW(c) >= 250 Or Asc(c) < 0 Then
                Point = InStr(ZK.StrWord, c, CompareMethod.Text)
                If Point = 0 Then
                    ZK.StrWord = ZK.StrWord & c
                    Point = InStr(ZK.StrWord, c, CompareMethod.Text)
                    ZK.WriteNewChinese = True
                End If
                ' The font code is &HFA00 (64000) plus the 0-based position, as four hex digits:
                ' position 1 gives "FA00" and position 5 gives "FA04".
                StrWord = StrWord & Hex(64000 + Point - 1)
            Else
                ' Other characters take two hex digits of their Asc code; "A" gives "41".
                StrWord = StrWord & Right("0" & Hex(Asc(c)), 2)
            End If
        Next
        ' Spaces ("20") pad the text to 20 bytes. Longer text is not padded, and only its first 20
        ' bytes are stored.
        For i = Len(StrWord) / 2 + 1 To 20
            StrWord = StrWord & "20"
        Next
        For i = 0 To 9
            ' Word i takes bytes 2i and 2i+1, with the first as the low byte. "AB" gives &H42 *
            ' 256 + &H41 = &H4241, and the font code bytes FA 00 give &H00FA.
            IndataConfig(N + i) = Val("&H" & Mid(StrWord, i * 4 + 3, 2)) * 256 + Val("&H" & Mid(StrWord, i * 4 + 1, 2))
        Next
    End Sub

    Function string_Conversion_B(ByVal N As Integer) As String
        Dim buf(20) As Byte
        Dim str As String = ""
        Dim Point As Integer
        ' Without the font table no font code can be resolved, so "***" is returned.
        If ZK.StrWord = "" Then Return "***"
        For i = 0 To 9
            ' Bytes come out low first, the reverse of the packing in string_Conversion_A. buf has
            ' 21 entries, so a code byte at position 19 reads a zero partner from buf(20).
            buf(i * 2) = IndataConfig(N + i) And &HFF
            buf(i * 2 + 1) = IndataConfig(N + i) >> 8
        Next
        Dim k As Integer = 0
        While k < 20
            ' A byte of &HFA or more starts a two-byte font code. The bytes FA 04 give Point = 0 *
            ' 256 + 4 + 1 = 5, the fifth character of ZK.StrWord, and a position past the end of
            ' ZK.StrWord becomes a space.
            If buf(k) >= &HFA Then
                Point = (buf(k) - &HFA) * 256 + buf(k + 1) + 1
                str = str & IIf(Point <= Len(ZK.StrWord), Mid(ZK.StrWord, Point, 1), " ")
                k += 1
            Else
                str = str & Chr(buf(k))
            End If
            k += 1
        End While
        ' Trim removes the padding spaces added during encoding.
        Return Trim(str)
    End Function
#End Region

End Module
