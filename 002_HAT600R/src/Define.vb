Imports System.IO.Ports
Imports NorleNix
Imports System.Resources

Module Define

    Public IFWriteContrPassword As Boolean
    Public ContrPassword As UShort
    Public InitStr() As String = {"模块", "语言", "端口", "技术员1", "技术员2", "工程师", "Update"}
    ''' <summary>
    ''' The bound of 6 gives seven slots, one for each InitStr key, matched by index.
    ''' </summary>
    Public InitValue(6) As String

    Public WithEvents CurrentContr As Common
    Public WithEvents CurrentMonitorContr As New Common
    Public RunTimeH As UShort
    Public RunTimeM As UShort
    Public ComTimerLastTime As DateTime
    Public ReadModdataCount As Integer
    Public InitConfig As UShort()
    Public IndataConfig As UShort()
    Public ModConfig As UShort()
    ''' <summary>
    ''' Indices 0 to 249, so 250 readings.
    ''' </summary>
    Public RealTimeData(249) As UShort
    Public BitData(10) As UShort
    Public GetName As String()

    Public COM As New SerialPort

    Public CancelFlag As Byte = 1
    Public JZCSData() As UShort
    Public JZSJData() As UShort
    Public JZDataBuf() As UShort
    Public ModuleData(18) As UShort
#Region "配置地址"

    Public Const PY_ACVolt As Integer = 0
    Public Const PY_ATS As Integer = PY_ACVolt + 35
    Public Const PY_Gens As Integer = PY_ATS + 31
    Public Const PY_Timer As Integer = PY_Gens + 21
    Public Const PY_Load As Integer = PY_Timer + 23
    Public Const PY_Input As Integer = PY_Load + 31
    Public Const PY_Output As Integer = PY_Input + 24
    Public Const PY_Module As Integer = PY_Output + 60
    Public Const PY_Net As Integer = PY_Module + 35
    ''' <summary>
    ''' Each offset is the previous offset plus the length of the block before it. Resizing one
    ''' block moves every later block. Here Net starts at 260 and the total comes to 326.
    ''' </summary>
    Public Const PY_Total As Integer = PY_Net + 66

#End Region
    Public Config_string As _Config_string

    Structure _Config_string
        Public 控制器描述1 As String
        Public 控制器描述2 As String
    End Structure

#Region "通讯选项"
    ''' <summary>
    ''' Stop-bit texts by index _StopBits - 1 (One, Two, OnePointFive); parity texts by index
    ''' _Parity (None, Odd, Even, Mark, Space); baud texts "rate" &amp; "bps", the same rates as BaudRate.
    ''' </summary>
    Public StopBits_C() As String = {"1位停止位", "2位停止位", "1.5位停止位"}
    Public StopBits_TW() As String = {"1位停止位", "2位停止位", "1.5位停止位"}
    Public StopBits_E() As String = {"1 Stop Bit", "2 Stop Bits", "1.5 Stop Bits"}
    Public Parity_C() As String = {"无校验", "奇校验", "偶校验", "标记校验", "空格校验"}
    Public Parityl_TW() As String = {"無校驗", "奇校驗", "偶校驗", "標記校驗", "空格校驗"}
    Public Parity_E() As String = {"None", "Odd", "Even", "Mark", "Space"}
    Public Bit_C() As String = {"1200bps", "2400bps", "4800bps", "9600bps", "19200bps", "38400bps", "57600bps", "115200bps"}
    Public BaudRate() As Integer = {1200, 2400, 4800, 9600, 19200, 38400, 57600, 115200}
    ''' <summary>
    ''' True: a write is confirmed in FrmWarning, which also offers the start-up picture; False: a
    ''' plain message box.
    ''' </summary>
    Public writePicFunc As Boolean = True
#End Region

#Region "系统设置"
    ''' <summary>
    ''' The settings file that ships beside the program: one "key=value" per line. The keys are
    ''' InitStr (into InitValue by index) and 波特率, 校验位, 停止位, IP, 模块地址, USB.
    ''' </summary>
    Public SettingFile As String = IO.Path.Combine(Application.StartupPath, "HAT600R.ini")
    ''' <summary>The Modbus TCP port OpenCom connects to (tests point it at their stand-in).</summary>
    Public TCPPort As Integer = 502

    Sub SysInit()
        Dim k As Integer
        If Not IO.File.Exists(SettingFile) Then Exit Sub
        For Each line As String In IO.File.ReadAllLines(SettingFile)
            k = line.IndexOf("=")
            If k < 1 Then Continue For
            Dim key As String = line.Substring(0, k).Trim
            Dim v As String = line.Substring(k + 1).Trim
            Dim i As Integer = Array.IndexOf(InitStr, key)
            If i >= 0 Then InitValue(i) = v
            Select Case key
                Case "模块" : Common.ContrConfigName = v
                Case "语言" : If [Enum].IsDefined(GetType(Common._Language), v) Then Common.Language = [Enum].Parse(GetType(Common._Language), v)
                Case "端口" : Common.ComPort = v
                Case "波特率" : Common._BaudRate = Val(v)
                Case "校验位" : Common._Parity = Val(v)
                Case "停止位" : Common._StopBits = Val(v)
                Case "模块地址" : Common.ModAddr = Val(v)
                Case "USB" : USB_HID_600R.Port = Val(v)
                Case "IP"
                    Dim ip() As String = v.Split(".")
                    If ip.Length = 4 Then
                        Common.ip1 = Val(ip(0)) : Common.ip2 = Val(ip(1)) : Common.ip3 = Val(ip(2)) : Common.ip4 = Val(ip(3))
                    End If
            End Select
        Next
    End Sub
#End Region

End Module
