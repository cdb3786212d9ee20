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

    Public InData() As UShort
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

End Module
