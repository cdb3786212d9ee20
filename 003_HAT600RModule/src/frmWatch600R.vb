' Shows a live monitoring window for the S1 and S2 sources, the generator and the ATS switch, and
' lets the user queue remote commands. Load sets the shared monitoring flags in Common.ComCmd,
' applies captions in the current language and starts Timer1, and FormClosed clears the monitoring
' flag again. On each tick the form does one of two things. If the link reports an error, or
' ContrConfigName differs from ContrMonitorName, it blanks the display and disables the commands.
' Otherwise it repaints LEDs, status lines, the warning and fault lists and the I/O states from
' RealTimeData, RealTimeByteData and the BigConfig lists. Command buttons only write
' RemoteContorlFlag, ComCmd.RemoteControl and WorkNum into shared state, and every text comes from
' three parallel arrays indexed by the UseStr enum and chosen by Common.Language.
Imports System.Data.OleDb
Imports HAT600R_Module.Common_600R
Imports HAT600R_Module.ParaSet_600R
Imports HAT600R_Module.Define_600R
Imports NorleNix

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWatch600R
    Inherits System.Windows.Forms.Form

    '实时显示窗口

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Simplified Chinese texts, read by GetStr with a UseStr value used directly as the index, so
    ''' element n must describe the enum member whose value is n. UseStr_TW and UseStr_E keep the
    ''' same order, so inserting or removing an entry in any one array or in the enum shifts every
    ''' later text. Some slots hold text that differs from their enum name: the slot for 一路电压正常
    ''' holds "S1电压状态". The array text is what appears on screen.
    ''' </summary>
    Dim UseStr_C() As String = {"主用", "备用", "警告报警", "S1电压状态", "S1合闸指示",
        "S2电压状态", "S2合闸指示", "市电", "交流油机", "直流油机",
        "1#油机运行异常", "2#油机运行异常", "开关转换失败", "开关量1严重故障输入", "开关量2严重故障输入",
        "开关量3严重故障输入", "一路电压不平衡", "一路电压异常", "二路电压不平衡", "二路电压异常",
        "油机1故障", "油机2故障", "油机1停机失败", "油机2停机失败", "开关量1告警输入",
        "开关量2告警输入", "开关量3告警输入", "可编程输入口1", "可编程输入口2", "可编程输入口3",
        "可编程输入口4", "可编程输入口5", "可编程输入口6", "可编程输入口7", "可编程输入口8",
        "开关脱扣", "故障报警", "S1负载过流警告", "S2负载过流警告", " 强制分断警告报警",
        "电池欠压警告", "电池过压警告", "同步失败警告", "S1合闸失败", "S1分闸失败",
        "S2合闸失败", "S2分闸失败", "S1负载过流跳闸", "S2负载过流跳闸", "强制分断故障报警",
        "S1发电机组故障", "S2发电机组故障", "开关脱扣报警", "同步失败故障", "S1开关合闸状态",
        "S2开关合闸状态", "可编程输出口1", "可编程输出口2", "可编程输出口3", "可编程输出口4",
        "可编程输出口5", "可编程输出口6", "可编程输出口7", "可编程输出口8", "可编程输出口9",
        "可编程输出口10", "可编程输出口11", "可编程输出口12", "S1合闸控制输出", "S2合闸控制输出",
        "手动", "自动", "S1合闸", "S1分闸", "S1主用",
        "报警复位", "机组开机", "机组待机", "S2合闸", "S2分闸",
        "S2主用", "同侧电源并联警告", "BPS1开关合闸状态", "BPS2开关合闸状态", "旁路S1合闸控制输出",
        "旁路S2合闸控制输出", "分闸", "主旁路开关选择", "母线电压异常警告", "开关输出电压异常警告",
        "两路同时合闸故障", "S1负载端无电故障", "S2负载端无电故障", "开关输出电压异常故障", "自投自复",
        "自投不自复", "互为备用：有效", "互为备用：无效"}
    ''' <summary>
    ''' Traditional Chinese copy in the same index order as UseStr_C, returned by GetStr only when
    ''' Common.Language is 繁体中文.
    ''' </summary>
    Dim UseStr_TW() As String = {"主用", "備用", "警告報警", "S1電壓狀態", "S1合閘指示",
        "S2電壓狀態", "S2合閘指示", "市電", "交流油機", "直流油機",
        "1#油機運行异常", "2#油機運行异常", "開關轉換失敗", "開關量1嚴重故障輸入", "開關量2嚴重故障輸入",
        "開關量3嚴重故障輸入", "一路電壓不平衡", "一路電壓异常", "二路電壓不平衡", "二路電壓异常",
        "油機1故障", "油機2故障", "油機1停機失敗", "油機2停機失敗", "開關量1告警輸入",
        "開關量2告警輸入", "開關量3告警輸入", "可編程輸入口1", "可編程輸入口2", "可編程輸入口3",
        "可編程輸入口4", "可編程輸入口5", "可編程輸入口6", "可編程輸入口7", "可編程輸入口8",
        "開關脫扣", "故障報警", "S1負載過流警告", "S2負載過流警告", "强制分斷警告報警",
        "電池欠壓警告", "電池過壓警告", "同步失敗警告", "S1合閘失敗", "S1分閘失敗",
        "S2合閘失敗", "S2分閘失敗", "S1負載過流跳閘", "S2負載過流跳閘", "强制分斷故障",
        "S1發電機組故障", "S2發電機組故障", "開關脫扣報警", "同步失敗故障", "S1開關合閘狀態",
        "S2開關合閘狀態", "可編程輸出口1", "可編程輸出口2", "可編程輸出口3", "可編程輸出口4",
        "可編程輸出口5", "可編程輸出口6", "可編程輸出口7", "可編程輸出口8", "可編程輸出口9",
        "可編程輸出口10", "可編程輸出口11", "可編程輸出口12", "S1合閘控制輸出", "S2合閘控制輸出",
        "手動", "自動", "S1合閘", "S1分閘", "S1主用",
        "報警複位", "機組開機", "機組待機", "S2合閘", "S2分閘",
        "S2主用", "同側電源並聯警告", "BPS1开关合闸状态", "BPS2开关合闸状态", "旁路S1合闸控制输出",
        "旁路S2合闸控制输出", "分閘", "主旁路開關選擇", "母線電壓異常警告", "開關輸出電壓異常警告",
        "兩路同時合閘故障", "S1負載端無電故障", "S2負載端無電故障", "開關輸出電壓異常故障", "自投自復",
        "自投不自復", "互為備用:有效", "互為備用:無效"}
    ''' <summary>
    ''' English copy in the same index order, returned for every language value other than the two
    ''' Chinese ones, so it is also the fallback for any other setting.
    ''' </summary>
    Dim UseStr_E() As String = {"Master", "Slave", "Warn Alarm", "S1 Voltage Status", "S1 Close Indication",
        "S2 Voltage Status", "S2 Close Indication", "Mains", "AC Gen", "DC Gen",
        "1# Gen Abnormal", "2# Gen Abnormal", "ATS Transfer Fail", "Input 1 Critical Failure", "Input 2 Critical Failure",
        "Input 3 Critical Failure", "1# Voltage Imbalance ", "1# Voltage Abnormal", "2# Voltage Imbalance ", "2# Voltage Abnormal",
        "1# Gen Fault", "2# Gen Fault", "1# Gen Fail to Stop", "2# Gen Fail to Stop", "Input 1 Warning",
        "Input 2 Warning", "Input 3 Warning", "Digital Input 1", "Digital Input 2", "Digital Input 3",
        "Digital Input 4", "Digital Input 5", "Digital Input 6", "Digital Input 7", "Digital Input 8",
        "Trip", "Fault Alarm", "S1 Over Current Alarm", "S2 Over Current Alarm", " Forced Open Alarm",
        "Under Volt Alarm", "Over Volt Alarm", "Sync Fail Warn", "S1 Failed to Closed ", "S1 Failed to Open ",
        "S2 Failed to Closed ", "S2 Failed to Open ", "S1 Over Current Trip", "S2 Over Current Trip", "Forced Open Fault",
        "S1 Genset Fault", "S2 Genset Fault", "Switch Trip Alarm", "Sync Fail Fault", "S1 Close Status",
        "S2 Close Status", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4",
        "Relay Output 5", "Relay Output 6", "Relay Output 7", "Relay Output 8", "Relay Output 9",
        "Relay Output 10", "Relay Output 11", "Relay Output 12", "S1 Close  Control", "S2 Close  Control",
        "Manual", "Auto", "S1 Close", "S1 Open", "S1 Master",
        "Alarm Reset", "Genset Start", "Genset Stop", "S2 Close", "S2 Open",
        "S2 Master", "ParallelPowerSupply", "BPS1 Close Status", "BPS2 Close Status", "S1 Bypass Close  Control",
        "S2 Bypass Close  Control", "Open", "Main/Bypass Switch", "Bus Volt Abnormal", "SW Output Volt Warn",
        "Simult. Dual Close", "S1 Load End Dead", "S2 Load End Dead", "SW Output Volt Fault", "AutoTrans./Res.",
        "AutoTrans/NonRes", "Each Backup:Active", "Each Backup:Inactive"}

    ''' <summary>
    ''' Only builds the designer controls; all monitoring state is set up in frmWatch600R_Load, not
    ''' here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' 定时运行，更新屏幕上显示的内容
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
#If True Then
        ' '以下为动态数据更新程序段，您可以根据实际情况调整响应的状态，警报和模拟量的显示

        If NorleNix.Common.ComData_Err Or NorleNix.Common.Com_Err Or NorleNix.Common.ContrConfigName <> NorleNix.Common.ContrMonitorName Then
            ' Disconnected branch, taken when ComData_Err or Com_Err is set or the configured name
            ' differs from the reported one. Every indicator returns to its off image, the status
            ' and version fields show dashes and all command buttons are disabled. This keeps
            ' readings from an earlier connection off the screen and stops any command from being
            ' queued.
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
            ' Master/Slave and I/O captions are put back to their default wording here, so after a
            ' reconnect the connected branch starts from the same texts.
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
            ' Both loops cast every child of Panel5 and Panel6 to PictureBox. Placing any other
            ' control type in those panels raises InvalidCastException on the next disconnected
            ' tick.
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
            For Each outputPic As PictureBox In Panel6.Controls
                outputPic.Image = My.Resources.Gray_ULight
            Next
            Label75.Text = "---"
            Label66.Text = "---"
            Label59.Text = "---"
            Label58.Text = "---"
            Label54.Text = "---"
            Label21.Text = "---"
            ' Emptying both lists means the first connected tick compares its new alarms against
            ' empty lists and rebuilds them whenever any alarm is active.
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
        Else
            ' Connected branch: the command buttons are re-enabled on every tick, then each
            ' display is refreshed from RealTimeData values and from flag bits of RealTimeByteData
            ' tested with BitState.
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

            ' A RealTimeData(99) of exactly 1 selects the auto-transfer/auto-restore text and
            ' hides Label17. Any other value, including 0, selects non-restore and shows Label17,
            ' whose mutual-backup text reads active only when RealTimeData(97) is exactly 1.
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

            ' BitState is called with bit indices up to 15 on these elements, so each
            ' RealTimeByteData entry is handled as a 16-bit set of flags. Bit 0 of elements 1 and
            ' 2 drives the two source LEDs (c2 image when set, c1 when clear).
            If BitState(RealTimeByteData(1), 0) Then
                PicLed1.Image = My.Resources.c2
            Else
                PicLed1.Image = My.Resources.c1
            End If
            ' Bits 4 and 5 of element 7 choose the closed or open image for PM1 and PM2. The same
            ' two bits are shown again below as the S1/S2 close-status inputs.
            If BitState(RealTimeByteData(7), 4) Then
                PM1.Image = My.Resources.开关_竖上左合
            Else
                PM1.Image = My.Resources.开关_竖上左开
            End If
            If BitState(RealTimeByteData(2), 0) Then
                PicLed2.Image = My.Resources.c2
            Else
                PicLed2.Image = My.Resources.c1
            End If
            If BitState(RealTimeByteData(7), 5) Then
                PM2.Image = My.Resources.开关_竖上右合
            Else
                PM2.Image = My.Resources.开关_竖上右开
            End If

            ' Label87 and Label88 take their Master/Slave text from bits 10 and 11 of element 0
            ' independently. Both can read Master, or both Slave, when the two bits agree.
            Label87.Visible = True
            Label88.Visible = True
            Label89.Visible = True
            Label88.Text = GetStr(UseStr.备用)
            Label87.Text = GetStr(UseStr.主用)
            If BitState(RealTimeByteData(0), 10) Then
                Label87.Text = GetStr(UseStr.主用)
            Else
                Label87.Text = GetStr(UseStr.备用)
            End If
            If BitState(RealTimeByteData(0), 11) Then
                Label88.Text = GetStr(UseStr.主用)
            Else
                Label88.Text = GetStr(UseStr.备用)
            End If
            ' Bit 8 of element 0 lights exactly one of the two lamps: PictureBox61 when the bit is
            ' set, PictureBox57 when it is clear.
            If BitState(RealTimeByteData(0), 8) Then
                PictureBox57.Image = My.Resources.Gray_ULight
                PictureBox61.Image = My.Resources.LED亮
            Else
                PictureBox57.Image = My.Resources.LED亮
                PictureBox61.Image = My.Resources.Gray_ULight
            End If

            ' Each status line pairs a state value (88, 90, 92, 94) with a timer value (89, 91,
            ' 93, 95). A timer value of 0 shows the state text alone. Otherwise bit 15 acts as a
            ' flag: when set, it is stripped with And 32767 and the remainder goes to DisTime with
            ' a second argument of 60; when clear, the whole value goes to DisTime. Example: 32773
            ' has bit 15 set, 32773 And 32767 = 5, so DisTime(5, 60) is appended; a raw 5 would
            ' give DisTime(5).
            If RealTimeData(89) = 0 Then
                lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88))
            Else
                If BitState(RealTimeData(89), 15) Then
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & DisTime(RealTimeData(89) And 32767, 60)
                Else
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & DisTime(RealTimeData(89))
                End If
            End If
            If RealTimeData(91) = 0 Then
                lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90))
            Else
                If BitState(RealTimeData(91), 15) Then
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & DisTime(RealTimeData(91) And 32767, 60)
                Else
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & DisTime(RealTimeData(91))
                End If
            End If
            If RealTimeData(93) = 0 Then
                lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92))
            Else
                If BitState(RealTimeData(93), 15) Then
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & DisTime(RealTimeData(93) And 32767, 60)
                Else
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & DisTime(RealTimeData(93))
                End If
            End If
            ' Same state/timer scheme for the ATS line, except that the time is separated by one
            ' space rather than four.
            If RealTimeData(95) = 0 Then
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94))
            Else
                If BitState(RealTimeData(95), 15) Then
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94)) & " " & DisTime(RealTimeData(95) And 32767, 60)
                Else
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94)) & " " & DisTime(RealTimeData(95))
                End If
            End If

            Panel3.Visible = True
            Panel4.Visible = True

            ' Bits 9 to 14 of element 1 feed the six S1 condition lamps, and the same bits of
            ' element 2 feed the six S2 lamps. The bit order is 9, 10, 13, 14, 11, 12, not
            ' sequential, so for example PictureBox3 follows bit 13 and PictureBox5 follows bit
            ' 11.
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

            ' Warnings come from element 4 bits 0 to 5, 14 and 15. Bits 6 to 8 of the same element
            ' are read below as faults, so both lists use element 4 without sharing any bit.
            Dim alarmList As New List(Of String)
            If BitState(RealTimeByteData(4), 0) Then alarmList.Add(GetStr(UseStr.S1负载过流警告))
            If BitState(RealTimeByteData(4), 1) Then alarmList.Add(GetStr(UseStr.S2负载过流警告))
            If BitState(RealTimeByteData(4), 2) Then alarmList.Add(GetStr(UseStr.强制分断警告报警))
            If BitState(RealTimeByteData(4), 3) Then alarmList.Add(GetStr(UseStr.电池欠压警告))
            If BitState(RealTimeByteData(4), 4) Then alarmList.Add(GetStr(UseStr.电池过压警告))
            If BitState(RealTimeByteData(4), 5) Then alarmList.Add(GetStr(UseStr.同步失败警告))
            If BitState(RealTimeByteData(4), 14) Then alarmList.Add(GetStr(UseStr.母线电压异常警告))
            If BitState(RealTimeByteData(4), 15) Then alarmList.Add(GetStr(UseStr.开关输出电压异常警告))
            ' The ListBox is rebuilt only when the count changes or some current text is missing
            ' from it. An unchanged set leaves the items alone, so the selection and scroll
            ' position survive the tick. Example: shown items {A, B} and new list {B, A} have the
            ' same count and both texts are present, so nothing is rebuilt and the old order
            ' stays.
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
            ' While any warning is present, the header shows the count in brackets and its
            ' BackColor alternates between Yellow and White on each tick. One flash cycle
            ' therefore spans two timer intervals.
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

            ' The same list object is reused for faults, built from element 3 bits 1, 2, 4, 5 and
            ' 8 to 15 plus element 4 bits 6 to 8. Bits 0, 3, 6 and 7 of element 3 add nothing
            ' here.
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
            ' Same change check as the warning list: ListBox2 is rewritten only on a count change
            ' or a missing text.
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
            ' The fault header uses the same count and flash logic as the warnings, alternating
            ' between Red and White instead.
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

            ' Input captions come from the configuration: even positions 0, 2, 4 and 6 of
            ' BigConfig_3000.ConfigList give the function of inputs 1 to 4. Their states are bits
            ' 0 to 3 of element 5, and the S1/S2 close-status inputs reuse element 7 bits 4 and 5.
            LabelIn1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(0).ModValue)
            LabelIn2.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(2).ModValue)
            LabelIn3.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(4).ModValue)
            LabelIn4.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(6).ModValue)
            LabelInS1.Text = GetStr(UseStr.S1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.S2开关合闸状态)
            SetInput(5, 0, PictureBoxIn1)
            SetInput(5, 1, PictureBoxIn2)
            SetInput(5, 2, PictureBoxIn3)
            SetInput(5, 3, PictureBoxIn4)
            SetInput(7, 4, PictureBoxInS1)
            SetInput(7, 5, PictureBoxInS2)

            ' Output captions use odd positions 1 to 11 of BigConfig_3200.ConfigList. Each
            ' SetLedOutPut call below receives that odd entry, then the even entry just before it,
            ' then element 6 with bit 0 to 5 for outputs 1 to 6.
            LabelOut1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(1).ModValue)
            LabelOut2.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(3).ModValue)
            LabelOut3.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(5).ModValue)
            LabelOut4.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(7).ModValue)
            LabelOut5.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(9).ModValue)
            LabelOut6.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(11).ModValue)
            Label68.Text = GetStr(UseStr.S1合闸控制输出)
            Label67.Text = GetStr(UseStr.S2合闸控制输出)
            SetLedOutPut(BigConfig_3200.ConfigList(1).ModValue, BigConfig_3200.ConfigList(0).ModValue, 6, 0, PictureBoxOut1, True)
            SetLedOutPut(BigConfig_3200.ConfigList(3).ModValue, BigConfig_3200.ConfigList(2).ModValue, 6, 1, PictureBoxOut2, True)
            SetLedOutPut(BigConfig_3200.ConfigList(5).ModValue, BigConfig_3200.ConfigList(4).ModValue, 6, 2, PictureBoxOut3, True)
            SetLedOutPut(BigConfig_3200.ConfigList(7).ModValue, BigConfig_3200.ConfigList(6).ModValue, 6, 3, PictureBoxOut4, True)
            SetLedOutPut(BigConfig_3200.ConfigList(9).ModValue, BigConfig_3200.ConfigList(8).ModValue, 6, 4, PictureBoxOut5, True)
            SetLedOutPut(BigConfig_3200.ConfigList(11).ModValue, BigConfig_3200.ConfigList(10).ModValue, 6, 5, PictureBoxOut6, True)
            ' The S1 and S2 close-control lamps follow element 7 bits 0 and 2; bits 4 and 5 of the
            ' same element were used above for close status.
            SetLed(7, 0, PictureBoxOutS1, True)
            SetLed(7, 2, PictureBoxOutS2, True)

            ' Each output's BtnA/BtnB pair is shown only while that output's configured value (the
            ' same odd ConfigList entry as its caption) equals &H35, which is 53. Any other value
            ' hides the pair. This is re-evaluated on every tick, so a configuration change takes
            ' effect without reopening the form.
            RemoteOutput(BigConfig_3200.ConfigList(1).ModValue, BtnA_1, BtnB_1)
            RemoteOutput(BigConfig_3200.ConfigList(3).ModValue, BtnA_2, BtnB_2)
            RemoteOutput(BigConfig_3200.ConfigList(5).ModValue, BtnA_3, BtnB_3)
            RemoteOutput(BigConfig_3200.ConfigList(7).ModValue, BtnA_4, BtnB_4)
            RemoteOutput(BigConfig_3200.ConfigList(9).ModValue, BtnA_5, BtnB_5)
            RemoteOutput(BigConfig_3200.ConfigList(11).ModValue, BtnA_6, BtnB_6)

            ' The version fields are reread from NorleNix.Common on every connected tick, after
            ' Load has already filled them once.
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


    ''' <summary>
    ''' Picks the tooltip by the sender's name. The texts come from the 一路电压正常 and 二路电压正常 slots,
    ''' which hold the S1/S2 voltage-status wording. Any other sender would get an empty tooltip,
    ''' but only these two controls are wired here.
    ''' </summary>
    Private Sub PicLed2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicLed2.MouseEnter, PicLed1.MouseEnter
        Dim str As String = ""
        ' sender is typed Object, so .name is resolved at run time through late binding rather
        ' than checked at compile time.
        Select Case sender.name
            Case PicLed1.Name
                str = GetStr(UseStr.一路电压正常)
            Case PicLed2.Name
                str = GetStr(UseStr.二路电压正常)
        End Select

        ToolTip1.SetToolTip(CType(sender, System.Windows.Forms.Control), str)
    End Sub

    ''' <summary>
    ''' The cast to IWin32Window holds because every Windows Forms Control implements that
    ''' interface; it lets the tooltip be hidden as the pointer leaves either LED.
    ''' </summary>
    Private Sub PicLed_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicLed2.MouseLeave, PicLed1.MouseLeave
        ToolTip1.Hide(CType(sender, System.Windows.Forms.IWin32Window))

    End Sub

    ''' <summary>
    ''' Clears the RMonitorConfig flag that frmWatch600R_Load set, so the shared state no longer
    ''' carries it once this window closes.
    ''' </summary>
    Private Sub frmWatch_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Common.ComCmd.RMonitorConfig = False
    End Sub

    ''' <summary>
    ''' Timer1 is enabled first, but a Windows Forms timer ticks on the UI thread, so no tick runs
    ''' until Load returns and Linguister has set the captions. The shared state is then prepared:
    ''' RMonitorConfig is set to True, OnCommunicationSet to False and times to 0.
    ''' </summary>
    Private Sub frmWatch600R_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        

        Common.ComCmd.RMonitorConfig = True
        Common.ComCmd.OnCommunicationSet = False
        Common.ComCmd.times = 0

        
        Linguister()

        ' Version labels are filled at once so they are not blank before the first tick; the timer
        ' keeps refreshing them while connected.
        Label75.Text = Common.ContrMonitorName
        Label66.Text = Common.ContrMonitorSofVersion
        Label59.Text = Common.ContrMonitorSofVersionDate
        Label58.Text = Common.ContrMonitorHardVersion
        Label54.Text = Common.ContrMonitorHardVersionDate


        ' Moves keyboard focus to CheckBox1 as the form opens; Panel1_MouseEnter does the same
        ' whenever the pointer enters Panel1.
        CheckBox1.Focus()

    End Sub

    ''' <summary>
    ''' Sets the fixed captions once per Load in the current language. Labels that the timer
    ''' rewrites (status lines, input and output names, Master/Slave, alarm headers) only get
    ''' placeholder text here, which the first tick replaces. Any language other than the two
    ''' Chinese values takes the English branch, and Label19 is assigned only in that branch.
    ''' </summary>
    Private Sub Linguister()

        ButtonManual.Text = GetStr(UseStr.手动)
        ButtonAuto.Text = GetStr(UseStr.自动)
        ButtonS1.Text = GetStr(UseStr.S1合闸)
        ButtonOpen.Text = GetStr(UseStr.分闸)
        ButtonS2.Text = GetStr(UseStr.S2合闸)
        ButtonS1Main.Text = GetStr(UseStr.S1主用)
        ButtonReset.Text = GetStr(UseStr.报警复位)
        ' The generator buttons use the enum members 发电机组1开机 and 发电机组1停机, whose array slots hold
        ' the "Genset Start"/"Genset Stop" wording.
        ButtonGenStart.Text = GetStr(UseStr.发电机组1开机)
        ButtonGenStop.Text = GetStr(UseStr.发电机组1停机)
        ButtonS2Main.Text = GetStr(UseStr.S2主用)

        If Common.Language = Common._Language.简体中文 Then
            LabelLoad.Text = "负载"
            Label88.Text = "备用"
            Label87.Text = "主用"
            Label17.Text = "互为备用"
            GroupBox2.Text = "第一路"
            Label1.Text = "电压过高"
            Label2.Text = "电压欠压"
            Label3.Text = "缺相"
            Label4.Text = "逆相序"
            Label5.Text = "过频"
            Label6.Text = "欠频"
            GroupBox1.Text = "第二路"
            Label56.Text = "电压过高"
            Label55.Text = "电压欠压"
            Label16.Text = "缺相"
            Label15.Text = "逆相序"
            Label14.Text = "过频"
            Label13.Text = "欠频"
            GroupBox10.Text = "状态"
            ' Initial status texts are fixed entries (position 2 for S1 and S2, 8 for the
            ' generator) of the ParaSet_600R status arrays for the matching language. They stay
            ' until the first tick overwrites them.
            lbl_Status_S1.Text = ParaSet_600R.Status_S1_C(2)
            lbl_Status_S2.Text = ParaSet_600R.Status_S2_C(2)
            lbl_Status_Gen.Text = ParaSet_600R.Status_Gen_C(8)
            lbl_Status_ATS.Text = "开关状态"
            GroupBox3.Text = "输入口"
            LabelIn1.Text = "可编程输入口1"
            LabelIn2.Text = "可编程输入口2"
            LabelIn3.Text = "可编程输入口3"
            LabelIn4.Text = "可编程输入口4"
            LabelInS1.Text = GetStr(UseStr.S1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.S2开关合闸状态)
            GroupBox7.Text = "输出口"
            LabelOut1.Text = GetStr(UseStr.可编程输出口1)
            LabelOut2.Text = GetStr(UseStr.可编程输出口2)
            LabelOut3.Text = GetStr(UseStr.可编程输出口3)
            LabelOut4.Text = GetStr(UseStr.可编程输出口4)
            LabelOut5.Text = GetStr(UseStr.可编程输出口5)
            LabelOut6.Text = GetStr(UseStr.可编程输出口6)
            Label68.Text = GetStr(UseStr.S1合闸控制输出)
            Label67.Text = GetStr(UseStr.S2合闸控制输出)
            GroupBox4.Text = "控制器时间"
            GroupBox9.Text = "版本信息"
            Label76.Text = "产品型号："
            Label77.Text = "软件版本："
            Label20.Text = "软件发布日期："
            Label53.Text = "硬件版本："
            Label9.Text = "硬件发布日期："
            GroupBox8.Text = "报警"
            Label57.Text = GetStr(UseStr.警告报警)
            Label10.Text = GetStr(UseStr.故障报警)

        ElseIf Common.Language = Common._Language.繁体中文 Then
            LabelLoad.Text = "負載"
            Label88.Text = "備用"
            Label87.Text = "主用"
            Label17.Text = "互為備用"
            GroupBox2.Text = "第一路"
            Label1.Text = "電壓過高"
            Label2.Text = "電壓欠壓"
            Label3.Text = "缺相"
            Label4.Text = "逆相序"
            Label5.Text = "過頻"
            Label6.Text = "欠頻"
            GroupBox1.Text = "第二路"
            Label56.Text = "電壓過高"
            Label55.Text = "電壓欠壓"
            Label16.Text = "缺相"
            Label15.Text = "逆相序"
            Label14.Text = "過頻"
            Label13.Text = "欠頻"
            GroupBox10.Text = "狀態"
            lbl_Status_S1.Text = ParaSet_600R.Status_S1_TW(2)
            lbl_Status_S2.Text = ParaSet_600R.Status_S2_TW(2)
            lbl_Status_Gen.Text = ParaSet_600R.Status_Gen_TW(8)
            lbl_Status_ATS.Text = "開關狀態"
            GroupBox3.Text = "輸入口"
            LabelIn1.Text = "可編程輸入口1"
            LabelIn2.Text = "可編程輸入口2"
            LabelIn3.Text = "可編程輸入口3"
            LabelIn4.Text = "可編程輸入口4"
            LabelInS1.Text = GetStr(UseStr.S1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.S2开关合闸状态)
            GroupBox7.Text = "輸出口"
            LabelOut1.Text = GetStr(UseStr.可编程输出口1)
            LabelOut2.Text = GetStr(UseStr.可编程输出口2)
            LabelOut3.Text = GetStr(UseStr.可编程输出口3)
            LabelOut4.Text = GetStr(UseStr.可编程输出口4)
            LabelOut5.Text = GetStr(UseStr.可编程输出口5)
            LabelOut6.Text = GetStr(UseStr.可编程输出口6)
            Label68.Text = GetStr(UseStr.S1合闸控制输出)
            Label67.Text = GetStr(UseStr.S2合闸控制输出)
            GroupBox4.Text = "控制器時間"
            GroupBox9.Text = "版本信息"
            Label76.Text = "産品型號："
            Label77.Text = "軟件版本："
            Label20.Text = "軟件發布日期："
            Label53.Text = "硬件版本："
            Label9.Text = "硬件發布日期："
            GroupBox8.Text = "報警"
            Label57.Text = GetStr(UseStr.警告报警)
            Label10.Text = GetStr(UseStr.故障报警)

        Else

            ' Label17 is assigned twice in this branch, and the later "Each Backup Active" is the
            ' text that remains.
            Label17.Text = "S1"
            Label19.Text = "S2"
            LabelLoad.Text = "Load"
            Label88.Text = "Slave"
            Label87.Text = "Master"
            Label17.Text = "Each Backup Active"
            GroupBox2.Text = "S1"
            Label1.Text = "Over Volt"
            Label2.Text = "Under Volt"
            Label3.Text = "Loss of Phase"
            Label4.Text = "Phase SeqWrong"
            Label5.Text = "Over Freq"
            Label6.Text = "Under Freq"
            GroupBox1.Text = "S2"
            Label56.Text = "Over Volt"
            Label55.Text = "Under Volt"
            Label16.Text = "Loss of Phase"
            Label15.Text = "Phase SeqWrong"
            Label14.Text = "Over Freq"
            Label13.Text = "Under Freq"
            GroupBox10.Text = "Status"
            lbl_Status_S1.Text = ParaSet_600R.Status_S1_E(2)
            lbl_Status_S2.Text = ParaSet_600R.Status_S2_E(2)
            lbl_Status_Gen.Text = ParaSet_600R.Status_Gen_E(8)
            lbl_Status_ATS.Text = "ATS Status"
            GroupBox3.Text = "Inputs"
            LabelIn1.Text = "Digital Input 1"
            LabelIn2.Text = "Digital Input 2"
            LabelIn3.Text = "Digital Input 3"
            LabelIn4.Text = "Digital Input 4"
            LabelInS1.Text = GetStr(UseStr.S1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.S2开关合闸状态)
            GroupBox7.Text = "Outputs"
            LabelOut1.Text = GetStr(UseStr.可编程输出口1)
            LabelOut2.Text = GetStr(UseStr.可编程输出口2)
            LabelOut3.Text = GetStr(UseStr.可编程输出口3)
            LabelOut4.Text = GetStr(UseStr.可编程输出口4)
            LabelOut5.Text = GetStr(UseStr.可编程输出口5)
            LabelOut6.Text = GetStr(UseStr.可编程输出口6)
            Label68.Text = GetStr(UseStr.S1合闸控制输出)
            Label67.Text = GetStr(UseStr.S2合闸控制输出)
            GroupBox4.Text = "Module Date and Time"
            GroupBox9.Text = "Version Information"
            Label76.Text = "Module Name:"
            Label77.Text = "Software Version:"
            Label20.Text = "Software Issue Date:"
            Label53.Text = "Hardware Version:"
            Label9.Text = "Hardware Issue Date:"
            GroupBox8.Text = "Alarms"
            Label57.Text = GetStr(UseStr.警告报警)
            Label10.Text = GetStr(UseStr.故障报警)

        End If
       
    End Sub

    ''' <summary>
    ''' The enum value is used directly as the array index. Example: UseStr.备用 is 1, giving "备用"
    ''' from UseStr_C(1), "備用" from UseStr_TW(1) or "Slave" from UseStr_E(1).
    ''' </summary>
    Private Function GetStr(ByVal _UseStr As UseStr) As String
        If Common.Language = Common._Language.简体中文 Then
            Return UseStr_C(_UseStr)
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Return UseStr_TW(_UseStr)
        Else
            Return UseStr_E(_UseStr)
        End If
    End Function

    ''' <summary>
    ''' Every command handler writes three shared fields and does nothing else: RemoteContorlFlag (1
    ''' or 0), the command code in ComCmd.RemoteControl, and WorkNum = 8. The form itself sends
    ''' nothing. Each BtnA/BtnB pair shares one code, from &amp;HD (13) for output 1 up to 18 for
    ''' output 6, and the two buttons differ only by flag 1 versus 0.
    ''' </summary>
    Private Sub BtnA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_1.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = &HD
        Common.WorkNum = 8
    End Sub

    Private Sub BtnB_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_1.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = &HD
        Common.WorkNum = 8
    End Sub

    Private Sub BtnA_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_2.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 14
        Common.WorkNum = 8
    End Sub

    Private Sub BtnB_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_2.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 14
        Common.WorkNum = 8
    End Sub

    Private Sub BtnA_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_3.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 15
        Common.WorkNum = 8
    End Sub

    Private Sub BtnB_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_3.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 15
        Common.WorkNum = 8
    End Sub

    Private Sub BtnA_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_4.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 16
        Common.WorkNum = 8
    End Sub

    Private Sub BtnB_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_4.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 16
        Common.WorkNum = 8
    End Sub

    Private Sub BtnA_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_5.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 17
        Common.WorkNum = 8
    End Sub

    Private Sub BtnB_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_5.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 17
        Common.WorkNum = 8
    End Sub

    Private Sub BtnA_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_6.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 18
        Common.WorkNum = 8
    End Sub

    Private Sub BtnB_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_6.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 18
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Manual and Auto share code 5 and are told apart only by the flag: 0 here for Manual, 1 in
    ''' ButtonAuto_Click.
    ''' </summary>
    Private Sub ButtonManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonManual.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 5
        Common.WorkNum = 8
    End Sub

    Private Sub ButtonAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAuto.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 5
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Alarm reset is code 8 with flag 1. Every button below also sends flag 1 and differs only in
    ''' its code.
    ''' </summary>
    Private Sub ButtonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReset.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 8
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Codes 1, 2 and 3 are used for S1 close, open and S2 close respectively.
    ''' </summary>
    Private Sub ButtonS1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonS1.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 1
        Common.WorkNum = 8
    End Sub

    Private Sub ButtonOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 2
        Common.WorkNum = 8
    End Sub

    Private Sub ButtonS2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonS2.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 3
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Codes 6 and 7 select S1 or S2 as the master source.
    ''' </summary>
    Private Sub ButtonS1Main_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonS1Main.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 6
        Common.WorkNum = 8
    End Sub

    Private Sub ButtonS2Main_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonS2Main.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 7
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Codes 9 and 10 are generator start and stop.
    ''' </summary>
    Private Sub ButtonGenStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenStart.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 9
        Common.WorkNum = 8
    End Sub

    Private Sub ButtonGenStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenStop.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 10
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Index receives the configured function value of one output, not a position; only the value
    ''' &amp;H35 makes the pair visible.
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As UShort, ByVal btn1 As Button, ByVal btn2 As Button)
        If Index = &H35 Then
            btn1.Visible = True
            btn2.Visible = True
        Else
            btn1.Visible = False
            btn2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Hovering over Panel1 moves focus back to CheckBox1, the same focus move Load performs.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        CheckBox1.Focus()
    End Sub

    ''' <summary>
    ''' Members take consecutive values from 0 in the order listed, and each value is the index into
    ''' UseStr_C, UseStr_TW and UseStr_E. A member must therefore be added or removed at the same
    ''' position in all three arrays.
    ''' </summary>
    Private Enum UseStr
        主用 = 0
        备用
        警告报警
        一路电压正常
        一路合闸指示
        二路电压正常
        二路合闸指示
        市电
        交流油机
        直流油机
        油机1运行异常
        油机2运行异常
        开关转换失败
        开关量1严重故障输入
        开关量2严重故障输入
        开关量3严重故障输入
        一路电压不平衡
        一路电压异常
        二路电压不平衡
        二路电压异常
        油机1故障
        油机2故障
        油机1停机失败
        油机2停机失败
        开关量1告警输入
        开关量2告警输入
        开关量3告警输入
        可编程输入口1
        可编程输入口2
        可编程输入口3
        可编程输入口4
        可编程输入口5
        可编程输入口6
        可编程输入口7
        可编程输入口8
        开关脱扣
        故障报警
        ''' <summary>
        ''' The members from here through 同步失败警告 supply the warning-list texts selected by element 4
        ''' bits 0 to 5.
        ''' </summary>
        S1负载过流警告
        S2负载过流警告
        强制分断警告报警
        电池欠压警告
        电池过压警告
        同步失败警告
        ''' <summary>
        ''' The members from here through 同步失败故障 supply most of the fault-list texts selected by
        ''' element 3.
        ''' </summary>
        S1合闸失败
        S1分闸失败
        S2合闸失败
        S2分闸失败
        S1负载过流跳闸
        S2负载过流跳闸
        强制分断故障报警
        S1发电机组故障
        S2发电机组故障
        开关脱扣报警
        同步失败故障
        ''' <summary>
        ''' These two members label the S1/S2 close-status inputs that are driven by element 7 bits
        ''' 4 and 5.
        ''' </summary>
        S1开关合闸状态
        S2开关合闸状态
        可编程输出口1
        可编程输出口2
        可编程输出口3
        可编程输出口4
        可编程输出口5
        可编程输出口6
        可编程输出口7
        可编程输出口8
        可编程输出口9
        可编程输出口10
        可编程输出口11
        可编程输出口12
        ''' <summary>
        ''' These two members label the close-control output lamps that are driven by element 7 bits
        ''' 0 and 2.
        ''' </summary>
        S1合闸控制输出
        S2合闸控制输出
        手动
        自动
        S1合闸
        S1分闸
        S1主用
        报警复位
        发电机组1开机
        发电机组1停机
        S2合闸
        S2分闸
        S2主用
        同侧电源并联警告
        旁路S1开关合闸状态
        旁路S2开关合闸状态
        旁路S1合闸控制输出
        旁路S2合闸控制输出
        分闸
        主旁路开关选择
        母线电压异常警告
        开关输出电压异常警告
        两路同时合闸故障
        S1负载端无电故障
        S2负载端无电故障
        开关输出电压异常故障
        自投自复
        自投不自复
        互为备用_有效
        互为备用_无效
    End Enum


End Class
