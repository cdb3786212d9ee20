''' <summary>
''' Register addresses, cycle states and function codes of Main_BigCycle. The addresses are the
''' decimal numbers in their names (002 Enums uses the same registers).
''' </summary>
Public Module Mod_Enum_600R
    Public Const Addr_JianKong As UShort = 500
    Public Const Addr_Monitor As UShort = 1000
    Public Const Addr_Config_2000 As UShort = 2000
    Public Const Addr_Config_2200 As UShort = 2200
    Public Const Addr_Config_2400 As UShort = 2400
    Public Const Addr_Config_2600 As UShort = 2600
    Public Const Addr_Config_2800 As UShort = 2800
    Public Const Addr_Config_3000 As UShort = 3000
    Public Const Addr_Config_3200 As UShort = 3200
    Public Const Addr_Config_3400 As UShort = 3400
    Public Const Addr_Adjust_9000 As UShort = 9000
    Public Const Addr_ModuleInfo As UShort = 9900
    Public Const Addr_Fun_05 As UShort = 15000

    ''' <summary>Register offsets inside block 3400 (002 Config_Module).</summary>
    Public Enum Addr_Config_3400_OF
        ContrPassword = 3
        RemoteControlConfig = 8
    End Enum
    ''' <summary>ConfigList indices of block 3400; entry i is register 3400 + i.</summary>
    Public Enum ConfigStr_3400_OF
        ContrPassword = 3
    End Enum

    ' Main_BigCycle states in the order of its Select; 0 and anything above 15 fall to 准备.
    Public Const WorkNum_准备 As Byte = 1
    Public Const WorkNum_串口开始 As Byte = 2
    Public Const WorkNum_读取参数 As Byte = 3
    Public Const WorkNum_写入设置 As Byte = 4
    Public Const WorkNum_读取校准数据 As Byte = 5
    Public Const WorkNum_写入校准数据 As Byte = 6
    Public Const WorkNum_读取历史记录 As Byte = 7
    Public Const WorkNum_清除历史记录 As Byte = 8
    Public Const WorkNum_远程控制 As Byte = 9
    Public Const WorkNum_写清空Ucode As Byte = 10
    Public Const WorkNum_写汉字 As Byte = 11
    Public Const WorkNum_写标准文本 As Byte = 12
    Public Const WorkNum_读取字库 As Byte = 13
    Public Const WorkNum_读取类MoreEvent As Byte = 14
    Public Const WorkNum_清除类MoreEvent As Byte = 15

    Public Const FunCode_Read As Byte = 3
    Public Const FunCode_ForceCoil As Byte = 5
    Public Const FunCode_Write As Byte = 6
End Module
