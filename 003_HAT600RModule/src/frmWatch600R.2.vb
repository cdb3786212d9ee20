Imports System.Data.OleDb
Imports NorleNix.Define_3000_Series.SerialControler
Imports NorleNix.Define_3000_Series.SerialControler.ControlerConst
Imports NorleNix.HostInterface
Imports NorleNix.Edit_PCConfig.UserLanguageType
Imports NorleNix.Edit_PCConfig
Imports NorleNix.Define_3000_Series.SerialControler.ControlerSetPoint

Imports HAT600R_Module.Common_600R
Imports HAT600R_Module.ParaSet_600R
Imports HAT600R_Module.Define_600R

Imports NorleNix.Define_3000_Series.SerialControler.ControlerParaConfig
Imports NorleNix.Define_3000_Series.ControlerDefine

Partial Public Class frmWatch600R
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 定时运行，更新屏幕上显示的内容
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
#If True Then
        ' '以下为动态数据更新程序段，您可以根据实际情况调整响应的状态，警报和模拟量的显示

        If NorleNix.Common.ComData_Err Or NorleNix.Common.Com_Err Or NorleNix.Common.ContrConfigName <> NorleNix.Common.ContrMonitorName Then
            ' Link or data errors, or a connected controller whose name differs from the
            ' configured one, reset every control on each tick. No value from the last good read
            ' stays on screen, and every command button is disabled.
            PicLed1.Image = My.Resources.c1
            PicLed2.Image = My.Resources.c1
            PictureBox57.Image = My.Resources.Gray_ULight
            PictureBox61.Image = My.Resources.Gray_ULight
            PM1.Image = My.Resources.开关_竖上左开
            PM2.Image = My.Resources.开关_竖上右开
            Label87.Visible = False
            Label88.Visible = False
            Label89.Visible = False
            Label17.Visible = False
            Label88.Text = GetStr(UseStr.备用)
            Label87.Text = GetStr(UseStr.主用)
            ButtonS1Main.Enabled = False
            ButtonS2Main.Enabled = False
            ButtonManual.Enabled = False
            ButtonAuto.Enabled = False
            ButtonReset.Enabled = False
            ButtonGenStart.Enabled = False
            ButtonGenStop.Enabled = False
            ButtonS1.Enabled = False
            ButtonS2.Enabled = False
            ButtonOpen.Enabled = False
            Panel3.Visible = False
            Panel4.Visible = False
            lbl_Status_S1.Text = "  - - -"
            lbl_Status_S2.Text = "  - - -"
            lbl_Status_Gen.Text = "  - - -"
            lbl_Status_ATS.Text = "  - - -"
            LabelIn1.Text = GetStr(UseStr.可编程输入口1)
            LabelIn2.Text = GetStr(UseStr.可编程输入口2)
            LabelIn3.Text = GetStr(UseStr.可编程输入口3)
            LabelIn4.Text = GetStr(UseStr.可编程输入口4)
            LabelInS1.Text = GetStr(UseStr.S1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.S2开关合闸状态)
            ' Every control in Panel5 must be a PictureBox. The typed loop variable casts each
            ' child, and any other control type would throw here.
            For Each inputPic As PictureBox In Panel5.Controls
                inputPic.Image = My.Resources.开关_断
            Next
            LabelOut1.Text = GetStr(UseStr.可编程输出口1)
            LabelOut2.Text = GetStr(UseStr.可编程输出口2)
            LabelOut3.Text = GetStr(UseStr.可编程输出口3)
            LabelOut4.Text = GetStr(UseStr.可编程输出口4)
            LabelOut5.Text = GetStr(UseStr.可编程输出口5)
            LabelOut6.Text = GetStr(UseStr.可编程输出口6)
            Label68.Text = GetStr(UseStr.S1合闸控制输出)
            Label67.Text = GetStr(UseStr.S2合闸控制输出)
            ' Every control in Panel6 must be a PictureBox, for the same reason as the input
            ' panel.
            For Each outputPic As PictureBox In Panel6.Controls
                outputPic.Image = My.Resources.Gray_ULight
            Next
            Label75.Text = "---"
            Label66.Text = "---"
            Label59.Text = "---"
            Label58.Text = "---"
            Label54.Text = "---"
            Label21.Text = "---"
            ' Both lists are emptied while offline. After reconnection, any active alarm gives a
            ' count mismatch, so the list is rebuilt on the first good tick.
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
        Else
            ' Buttons are re-enabled on every good tick because the offline branch disables them
            ' on every bad one.
            ButtonS1Main.Enabled = True
            ButtonS2Main.Enabled = True
            ButtonManual.Enabled = True
            ButtonAuto.Enabled = True
            ButtonReset.Enabled = True
            ButtonGenStart.Enabled = True
            ButtonGenStop.Enabled = True
            ButtonS1.Enabled = True
            ButtonS2.Enabled = True
            ButtonOpen.Enabled = True

            ' A value of 1 selects auto transfer with auto restore, and the mutual standby line is
            ' hidden. Any other value shows that line, with its state taken from RealTimeData(97).
            If RealTimeData(99) = 1 Then
                Label89.Text = GetStr(UseStr.自投自复)
                Label17.Visible = False
            Else
                Label89.Text = GetStr(UseStr.自投不自复)
                Label17.Visible = True
                If RealTimeData(97) = 1 Then
                    Label17.Text = GetStr(UseStr.互为备用_有效)
                Else
                    Label17.Text = GetStr(UseStr.互为备用_无效)
                End If
            End If

            If NorleNix.SharedFun.BitByteN(RealTimeByteData(1), 0) Then
                PicLed1.Image = My.Resources.c2
            Else
                PicLed1.Image = My.Resources.c1
            End If
            If NorleNix.SharedFun.BitByteN(RealTimeByteData(7), 4) Then
                PM1.Image = My.Resources.开关_竖上左合
            Else
                PM1.Image = My.Resources.开关_竖上左开
            End If
            If NorleNix.SharedFun.BitByteN(RealTimeByteData(2), 0) Then
                PicLed2.Image = My.Resources.c2
            Else
                PicLed2.Image = My.Resources.c1
            End If
            If NorleNix.SharedFun.BitByteN(RealTimeByteData(7), 5) Then
                PM2.Image = My.Resources.开关_竖上右合
            Else
                PM2.Image = My.Resources.开关_竖上右开
            End If

            Label87.Visible = True
            Label88.Visible = True
            Label89.Visible = True
            Label88.Text = GetStr(UseStr.备用)
            Label87.Text = GetStr(UseStr.主用)
            ' Bits 8 to 11 of RealTimeByteData(0) are tested, so each element of that array must
            ' carry at least a 16-bit word, not a single byte.
            If NorleNix.SharedFun.BitByteN(RealTimeByteData(0), 10) Then
                Label87.Text = GetStr(UseStr.主用)
            Else
                Label87.Text = GetStr(UseStr.备用)
            End If
            If NorleNix.SharedFun.BitByteN(RealTimeByteData(0), 11) Then
                Label88.Text = GetStr(UseStr.主用)
            Else
                Label88.Text = GetStr(UseStr.备用)
            End If
            ' Bit 8 lights exactly one of the two indicators. The other always shows the grey
            ' image.
            If NorleNix.SharedFun.BitByteN(RealTimeByteData(0), 8) Then
                PictureBox57.Image = My.Resources.Gray_ULight
                PictureBox61.Image = My.Resources.LED亮
            Else
                PictureBox57.Image = My.Resources.LED亮
                PictureBox61.Image = My.Resources.Gray_ULight
            End If

            ' The timer word encodes its unit in bit 15. Zero means no countdown and only the
            ' status text is shown. With bit 15 set, the low 15 bits are minutes, e.g. 32773 And
            ' 32767 = 5 minutes. With bit 15 clear, the whole value is seconds, e.g. 90 is shown
            ' as 90 seconds.
            If RealTimeData(89) = 0 Then
                lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88))
            Else
                If NorleNix.SharedFun.BitByteN(RealTimeData(89), 15) Then
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & NorleNix.SharedFun.DisplayTime_min(RealTimeData(89) And 32767)
                Else
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & NorleNix.SharedFun.DisplayTime_sec(RealTimeData(89))
                End If
            End If
            If RealTimeData(91) = 0 Then
                lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90))
            Else
                If NorleNix.SharedFun.BitByteN(RealTimeData(91), 15) Then
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & NorleNix.SharedFun.DisplayTime_min(RealTimeData(91) And 32767)
                Else
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & NorleNix.SharedFun.DisplayTime_sec(RealTimeData(91))
                End If
            End If
            If RealTimeData(93) = 0 Then
                lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92))
            Else
                If NorleNix.SharedFun.BitByteN(RealTimeData(93), 15) Then
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & NorleNix.SharedFun.DisplayTime_min(RealTimeData(93) And 32767)
                Else
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & NorleNix.SharedFun.DisplayTime_sec(RealTimeData(93))
                End If
            End If
            ' Same timer encoding as the other status lines, but with a single space before the
            ' time.
            If RealTimeData(95) = 0 Then
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94))
            Else
                If BitState(RealTimeData(95), 15) Then
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94)) & " " & NorleNix.SharedFun.DisplayTime_min(RealTimeData(95) And 32767)
                Else
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94)) & " " & NorleNix.SharedFun.DisplayTime_sec(RealTimeData(95))
                End If
            End If

            Panel3.Visible = True
            Panel4.Visible = True

            ' Picture order does not follow bit order. The third and fourth boxes take bits 13 and
            ' 14, and the fifth and sixth take bits 11 and 12. Words 1 and 2 fill their panels the
            ' same way.
            SetLed(1, 9, PictureBox1, False)
            SetLed(1, 10, PictureBox2, False)
            SetLed(1, 13, PictureBox3, False)
            SetLed(1, 14, PictureBox4, False)
            SetLed(1, 11, PictureBox5, False)
            SetLed(1, 12, PictureBox6, False)
            SetLed(2, 9, PictureBox28, False)
            SetLed(2, 10, PictureBox16, False)
            SetLed(2, 13, PictureBox15, False)
            SetLed(2, 14, PictureBox14, False)
            SetLed(2, 11, PictureBox13, False)
            SetLed(2, 12, PictureBox12, False)

            Dim alarmList As New List(Of String)
            If BitState(RealTimeByteData(4), 0) Then alarmList.Add(GetStr(UseStr.S1负载过流警告))
            If BitState(RealTimeByteData(4), 1) Then alarmList.Add(GetStr(UseStr.S2负载过流警告))
            If BitState(RealTimeByteData(4), 2) Then alarmList.Add(GetStr(UseStr.强制分断警告报警))
            If BitState(RealTimeByteData(4), 3) Then alarmList.Add(GetStr(UseStr.电池欠压警告))
            If BitState(RealTimeByteData(4), 4) Then alarmList.Add(GetStr(UseStr.电池过压警告))
            If BitState(RealTimeByteData(4), 5) Then alarmList.Add(GetStr(UseStr.同步失败警告))
            If BitState(RealTimeByteData(4), 14) Then alarmList.Add(GetStr(UseStr.母线电压异常警告))
            If BitState(RealTimeByteData(4), 15) Then alarmList.Add(GetStr(UseStr.开关输出电压异常警告))
            ' The list is rebuilt only when the warning set changes, so a steady alarm state does
            ' not clear and refill the ListBox on every tick. With equal counts, any missing text
            ' means the set changed. Order is not compared, because both sides are built in the
            ' same fixed bit order.
            If alarmList.Count <> ListBox1.Items.Count Then
                ListBox1.Items.Clear()
                ListBox1.Items.AddRange(alarmList.ToArray())
            Else
                For Each warnText As String In alarmList
                    If Not ListBox1.Items.Contains(warnText) Then
                        ListBox1.Items.Clear()
                        ListBox1.Items.AddRange(alarmList.ToArray())
                        Exit For
                    End If
                Next
            End If
            ' The header toggles between yellow and white on every tick, so it blinks at the timer
            ' interval while any warning is listed.
            If ListBox1.Items.Count > 0 Then
                Label57.Text = GetStr(UseStr.警告报警) & "(" & ListBox1.Items.Count & ")"
                If Label57.BackColor <> Color.Yellow Then
                    Label57.BackColor = Color.Yellow
                Else
                    Label57.BackColor = Color.White
                End If
            Else
                Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            End If

            ' The fault list reuses the warning list after clearing it. Word 4 is split between
            ' the two lists: bits 0 to 5, 14 and 15 are warnings, and bits 6 to 8 are faults.
            alarmList.Clear()
            If BitState(RealTimeByteData(3), 1) Then alarmList.Add(GetStr(UseStr.S1合闸失败))
            If BitState(RealTimeByteData(3), 2) Then alarmList.Add(GetStr(UseStr.S1分闸失败))
            If BitState(RealTimeByteData(3), 4) Then alarmList.Add(GetStr(UseStr.S2合闸失败))
            If BitState(RealTimeByteData(3), 5) Then alarmList.Add(GetStr(UseStr.S2分闸失败))
            If BitState(RealTimeByteData(3), 8) Then alarmList.Add(GetStr(UseStr.S1负载过流跳闸))
            If BitState(RealTimeByteData(3), 9) Then alarmList.Add(GetStr(UseStr.S2负载过流跳闸))
            If BitState(RealTimeByteData(3), 10) Then alarmList.Add(GetStr(UseStr.强制分断故障报警))
            If BitState(RealTimeByteData(3), 11) Then alarmList.Add(GetStr(UseStr.S1发电机组故障))
            If BitState(RealTimeByteData(3), 12) Then alarmList.Add(GetStr(UseStr.S2发电机组故障))
            If BitState(RealTimeByteData(3), 13) Then alarmList.Add(GetStr(UseStr.开关脱扣报警))
            If BitState(RealTimeByteData(3), 14) Then alarmList.Add(GetStr(UseStr.同步失败故障))
            If BitState(RealTimeByteData(3), 15) Then alarmList.Add(GetStr(UseStr.两路同时合闸故障))
            If BitState(RealTimeByteData(4), 6) Then alarmList.Add(GetStr(UseStr.S1负载端无电故障))
            If BitState(RealTimeByteData(4), 7) Then alarmList.Add(GetStr(UseStr.S2负载端无电故障))
            If BitState(RealTimeByteData(4), 8) Then alarmList.Add(GetStr(UseStr.开关输出电压异常故障))
            If alarmList.Count <> ListBox2.Items.Count Then
                ListBox2.Items.Clear()
                ListBox2.Items.AddRange(alarmList.ToArray())
            Else
                For Each faultText As String In alarmList
                    If Not ListBox2.Items.Contains(faultText) Then
                        ListBox2.Items.Clear()
                        ListBox2.Items.AddRange(alarmList.ToArray())
                        Exit For
                    End If
                Next
            End If
            ' Same blink as the warning header, but red and white while any fault is listed.
            If ListBox2.Items.Count > 0 Then
                Label10.Text = GetStr(UseStr.故障报警) & "(" & ListBox2.Items.Count & ")"
                If Label10.BackColor <> Color.Red Then
                    Label10.BackColor = Color.Red
                Else
                    Label10.BackColor = Color.White
                End If
            Else
                Label10.Text = GetStr(UseStr.故障报警) & "(0)"
            End If

            ' The input labels take their functions from the even ConfigList entries 0, 2, 4 and
            ' 6.
            LabelIn1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(0).ModValue)
            LabelIn2.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(2).ModValue)
            LabelIn3.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(4).ModValue)
            LabelIn4.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(6).ModValue)
            LabelInS1.Text = GetStr(UseStr.S1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.S2开关合闸状态)
            ' Programmable inputs 1 to 4 are bits 0 to 3 of word 5. The breaker closed inputs are
            ' bits 4 and 5 of word 7, the same bits that draw the S1 and S2 breaker images above.
            SetInput(5, 0, PictureBoxIn1)
            SetInput(5, 1, PictureBoxIn2)
            SetInput(5, 2, PictureBoxIn3)
            SetInput(5, 3, PictureBoxIn4)
            SetInput(7, 4, PictureBoxInS1)
            SetInput(7, 5, PictureBoxInS2)

            LabelOut1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(1).ModValue)
            LabelOut2.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(3).ModValue)
            LabelOut3.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(5).ModValue)
            LabelOut4.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(7).ModValue)
            LabelOut5.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(9).ModValue)
            LabelOut6.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(11).ModValue)
            Label68.Text = GetStr(UseStr.S1合闸控制输出)
            Label67.Text = GetStr(UseStr.S2合闸控制输出)
            ' Each output uses a pair of ConfigList entries. The odd index gives the function
            ' shown in the label and used by RemoteOutput. The even index before it is passed
            ' together with it to SetLedOutPut. Output states are bits 0 to 5 of word 6.
            SetLedOutPut(BigConfig_3200.ConfigList(1).ModValue, BigConfig_3200.ConfigList(0).ModValue, 6, 0, PictureBoxOut1, True)
            SetLedOutPut(BigConfig_3200.ConfigList(3).ModValue, BigConfig_3200.ConfigList(2).ModValue, 6, 1, PictureBoxOut2, True)
            SetLedOutPut(BigConfig_3200.ConfigList(5).ModValue, BigConfig_3200.ConfigList(4).ModValue, 6, 2, PictureBoxOut3, True)
            SetLedOutPut(BigConfig_3200.ConfigList(7).ModValue, BigConfig_3200.ConfigList(6).ModValue, 6, 3, PictureBoxOut4, True)
            SetLedOutPut(BigConfig_3200.ConfigList(9).ModValue, BigConfig_3200.ConfigList(8).ModValue, 6, 4, PictureBoxOut5, True)
            SetLedOutPut(BigConfig_3200.ConfigList(11).ModValue, BigConfig_3200.ConfigList(10).ModValue, 6, 5, PictureBoxOut6, True)
            ' The S1 and S2 close control outputs are bits 0 and 2 of word 7.
            SetLed(7, 0, PictureBoxOutS1, True)
            SetLed(7, 2, PictureBoxOutS2, True)

            RemoteOutput(BigConfig_3200.ConfigList(1).ModValue, BtnA_1, BtnB_1)
            RemoteOutput(BigConfig_3200.ConfigList(3).ModValue, BtnA_2, BtnB_2)
            RemoteOutput(BigConfig_3200.ConfigList(5).ModValue, BtnA_3, BtnB_3)
            RemoteOutput(BigConfig_3200.ConfigList(7).ModValue, BtnA_4, BtnB_4)
            RemoteOutput(BigConfig_3200.ConfigList(9).ModValue, BtnA_5, BtnB_5)
            RemoteOutput(BigConfig_3200.ConfigList(11).ModValue, BtnA_6, BtnB_6)

            ' Name, versions and dates come from the monitor fields, and are replaced by dashes
            ' while offline.
            Label75.Text = NorleNix.Common.ContrMonitorName
            Label66.Text = NorleNix.Common.ContrMonitorSofVersion
            Label59.Text = NorleNix.Common.ContrMonitorSofVersionDate
            Label58.Text = NorleNix.Common.ContrMonitorHardVersion
            Label54.Text = NorleNix.Common.ContrMonitorHardVersionDate

            '============================================================================================

            '示例：显示当前发电机组的时间和日期
            Label21.Text = "20" & Format(RealTimeData(100), "00") & "-" & Format(RealTimeData(101), "00") & "-" & Format(RealTimeData(102), "00") & "(" & _
                RealTimeData(103) & ") " & Format(RealTimeData(104), "00") & ":" & Format(RealTimeData(105), "00") & ":" & Format(RealTimeData(106), "00")
        End If

#End If

    End Sub

End Class
