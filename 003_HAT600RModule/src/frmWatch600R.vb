<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWatch600R
    Inherits System.Windows.Forms.Form

    '实时显示窗口

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Text tables for this window, simplified Chinese. UseStr_C, UseStr_TW and UseStr_E run in
    ''' parallel: each holds 98 entries (indices 0 to 97), and one index names the same item in all
    ''' three. For example, index 0 is 主用 / 主用 / "Master" and index 70 is 手动 / 手動 / "Manual".
    ''' Programmable input n sits at index 26 + n, so inputs 1 to 8 are 27 to 34. Programmable
    ''' output n sits at 55 + n, so outputs 1 to 12 are 56 to 67. Any entry added, removed or moved
    ''' has to change at the same position in all three arrays. Otherwise every later index shows
    ''' the wrong text in at least one language.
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
    ''' Traditional Chinese counterpart of UseStr_C. It must keep the same length and the same
    ''' order, entry for entry.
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
    ''' English counterpart of UseStr_C, with the same length and order. Strings are used exactly as
    ''' written, so a space inside the quotes is part of the text.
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
    ''' InitializeComponent creates, sets up and places every control declared above. Until it
    ''' returns, those fields are Nothing, so any code added to this constructor that touches a
    ''' control must come after the call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
