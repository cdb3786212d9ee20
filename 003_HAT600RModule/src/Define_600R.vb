''' <summary>
''' Declares shared state used across the program's modules: an input word array and a flag, nine
''' BigConfig holders, several word buffers, curve and event-record types, and two controller
''' description strings. The module has no procedures. Except ContrPassword, which starts at 318,
''' every field keeps its type default until other code assigns it, so the BigConfig fields stay
''' Nothing until Initvalue_600R.SetInitvalue builds them.
''' </summary>
Public Module Define_600R
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until some code allocates it, and indexing it
    ''' before then throws; EventRecord below is declared the same way.
    ''' </summary>
    Public InData() As UShort
    Public Tmr_Rxd_Flag As Boolean

    Public ReadModdataCount As Integer

    Public BigConfig_2000 As BigConfig
    Public BigConfig_2200 As BigConfig
    Public BigConfig_2400 As BigConfig
    Public BigConfig_2600 As BigConfig
    Public BigConfig_2800 As BigConfig
    Public BigConfig_3000 As BigConfig
    Public BigConfig_3200 As BigConfig
    Public BigConfig_3400 As BigConfig
    Public BigConfig_3600 As BigConfig

    ''' <summary>
    ''' Visual Basic bounds are upper indices, so RealTimeByteData holds 11 words and RealTimeData
    ''' holds 249.
    ''' </summary>
    Public RealTimeByteData(10) As UShort
    Public RealTimeData(248) As UShort

    ''' <summary>
    ''' Each of these three arrays holds 42 words, indices 0 to 41.
    ''' </summary>
    Public JZSJData(41) As UShort
    Public JZDataBuf(41) As UShort
    Public JZCSData(41) As UShort

    Public ContrPassword As UShort = 318

    Public Structure Curve
        Public Points() As System.Drawing.Point
    End Structure
    Public DisCurve As Curve
    Public Enum _Curve_Type
        温度 = 0
        油压 = 1
        液位 = 2
    End Enum
    Public Enum _Curve_DefineName
        自定义电阻曲线 = 0
        自定义4_20mA = 1
        自定义0_5V = 2
    End Enum
    Public Structure _CurveDefine
        Public Curve_Type As _Curve_Type
        Public Curve_User As Boolean
        Public Curve_DefineName As _Curve_DefineName
        Public Curve_Index As Byte
        Public Curve_Name As String
        Public Curve_Caption As String
    End Structure
    Public CurveDefine As _CurveDefine
    Public IFWriteContrPassword As Boolean

    Public ModPassword As UShort

    Public Const EventAddr As UInt32 = 10000   '事件记录起始地址 编号10000，采集仪10000
    Public Const EventCount As UShort = 398   '事件记录数量
    Public Structure _EventRecord
        Public EventType As String
        Public EventItem As String
        Public EventDate As String
        Public EventTime As String
        Public 市电UAB As String
        Public 市电UBC As String
        Public 市电UCA As String
        Public 市电频率 As String
        Public 发电UAB As String
        Public 发电UBC As String
        Public 发电UCA As String
        Public 发电频率 As String
        Public A相电流 As String
        Public B相电流 As String
        Public C相电流 As String

        Public 水温温度值 As String
        Public 油压值 As String
        Public 液位值 As String

        Public 转速 As String
        Public 电池电压 As String
        Public 有功功率 As String
        ' The fields of the R-family record that Mod_Event600R.ReadEventlogF decodes.
        Public VA1, VB1, VC1, VA2, VB2, VC2, IA, IB, IC As String
        Public Frequency1, Frequency2, PF, kW, VoltStatus1, VoltStatus2 As String
    End Structure
    Public EventRecord() As _EventRecord

    Public Structure _Config_string
        Public 控制器描述1 As String
        Public 控制器描述2 As String
    End Structure
    Public Config_string As _Config_string
End Module
