''' <summary>
''' Defines numeric base values (the Addr_ constants) and enums whose member values give positions
''' within the area each one names: configuration, calibration coefficients, status groups, remote
''' commands, measurements and module information. A member without an initializer takes the
''' previous value plus one. Every explicit initializer here equals the value that counting would
''' already reach, so 保留 members only keep later members in fixed places. Inserting a member ahead
''' of an explicit initializer would give two members the same value, which Visual Basic allows
''' without complaint. Every enum except Fun_05 ends in 总数, whose value equals the count of members
''' before it. The module holds no state and needs no call order.
''' </summary>
Module Enums
    ''' <summary>
    ''' The nine configuration bases from Addr_ACVolt to Addr_Net sit 200 apart, from 2000 to 3600.
    ''' No Config_ enum has a 总数 above 66 (Config_Net), so base plus largest member value stays
    ''' below the next base.
    ''' </summary>
    Public Const Addr_JianKong As UInteger = 500UI
    Public Const Addr_Monitor As UInteger = 1000UI
    Public Const Addr_ACVolt As UInteger = 2000UI
    Public Const Addr_ATS As UInteger = 2200UI
    Public Const Addr_Gens As UInteger = 2400UI
    Public Const Addr_Timer As UInteger = 2600UI
    Public Const Addr_Load As UInteger = 2800UI
    Public Const Addr_Input As UInteger = 3000UI
    Public Const Addr_Output As UInteger = 3200UI
    Public Const Addr_Module As UInteger = 3400UI
    Public Const Addr_Net As UInteger = 3600UI
    Public Const Addr_Fun_05 As UInteger = 15000UI
    Public Const Addr_CompanyJZ As UInteger = 9000UI
    Public Const Addr_ModuleInfo As UInteger = 9900UI

#Region "基础类型"

#Region "变量类"
    ''' <summary>
    ''' Members follow the order of Addr_ACVolt through Addr_Net, so a member with value n pairs
    ''' with base 2000 + 200·n. For example, Config_Load is 4 and Addr_Load is 2800, and Config_Net
    ''' is 8 with 3600.
    ''' </summary>
    Enum BigConfig
        Config_ACVolt
        Config_ATS
        Config_Gens
        Config_Timer
        Config_Load
        Config_Input
        Config_Output
        Config_Module
        Config_Net
        总数
    End Enum
#Region "交流市电1设置"
    ''' <summary>
    ''' From 保留3 = 4 on, names and values drift apart: 额定电压 lands on 12, 保留17 holds 16, 逆相序监测使能 is
    ''' 31 and 总数 is 35. Look members up by value, not by the digits in their names.
    ''' </summary>
    Enum Config_ACVolt
        S1电压正常延时时间
        S1电压异常延时时间
        S2电压正常延时时间
        S2电压异常延时时间
        保留3 = 4
        保留4
        主用设置
        系统类型设置
        一路交流供电模式
        电压互感器使能
        电压互感器初级电压
        电压互感器次级电压
        额定电压
        电压过高使能
        电压过高阈值
        电压过高返回阈值
        保留17 = 16
        电压过低使能
        电压过低阈值
        电压过低返回阈值
        保留21 = 20
        额定频率
        过频使能
        过频阈值
        过频返回阈值
        保留26 = 25
        欠频使能
        欠频阈值
        欠频返回阈值
        保留30 = 29
        保留31
        逆相序监测使能
        负载电压监测
        保留34 = 33
        保留35 = 34
        总数 = 35
    End Enum
#End Region
#Region "开关参数设置"
    ''' <summary>
    ''' The synchronisation settings take 11 to 19 after 互为备用使能 at 10. 保留21 and 保留22 hold 20 and 21,
    ''' so 负载开关转换间隔 = 22 is the next free value, and 总数 comes out at 31.
    ''' </summary>
    Enum Config_ATS
        合分闸时间固定使能
        合闸时间
        分闸时间
        开关转换间隔
        自投自复设置
        再扣合闸延时
        再扣分闸延时
        开关类型设置
        强制分断动作
        合闸持续输出使能
        互为备用使能 = 10
        同步切换使能
        同步电压差使能
        同步电压差
        同步频率差
        同步相位差
        同步失败报警动作
        同步失败后强制转换
        同步失败延时
        同步合分闸检测时间
        保留21
        保留22
        负载开关转换间隔 = 22
        负载开关合闸时间
        开关供电类型
        开关交流供电电压下限
        开关交流供电电压上限
        保留28
        保留29
        保留30
        保留31
        总数
    End Enum

#End Region
#Region "发电机组设置"
    ''' <summary>
    ''' Start-up and cycle settings fill 0 to 5, and 保留6 and 保留7 hold 6 and 7. After the enable at
    ''' 8, battery undervoltage settings take 9 to 12 and overvoltage settings take 13 to 16. 总数 is
    ''' 21.
    ''' </summary>
    Enum Config_Gens
        发电机组开机延时时间
        发电机组停止延时时间
        S1发电S2发电开机方式
        S1循环运行时间
        S2循环运行时间
        发电机组供电延时
        保留6 = 6
        保留7 = 7
        电池电压使能
        电池欠压警告使能
        电池欠压警告
        电池欠压返回
        电池欠压延时
        电池过压警告使能
        电池过压警告
        电池过压返回
        电池过压延时
        保留17
        保留18
        保留19
        保留20
        总数
    End Enum

#End Region
#Region "模块设置"
    ''' <summary>
    ''' Two runs of ten 关于描述 members follow the reserved gap. 关于描述11 to 关于描述110 take 15 to 24, and
    ''' 关于描述21 to 关于描述210 take 25 to 34, giving 总数 35. The '5 comment matches 通信口1波特率's value.
    ''' </summary>
    Enum Config_Module
        模块上电模式
        模块地址
        语言选择
        口令设置
        通信口1设置
        通信口1波特率 '5
        通信口1停止位
        通信口1奇偶校验
        通信功能设置
        液晶背光点亮时间
        保留10 = 10
        保留11
        保留12
        保留13
        保留14
        关于描述11 = 15
        关于描述12
        关于描述13
        关于描述14
        关于描述15
        关于描述16
        关于描述17
        关于描述18
        关于描述19
        关于描述110 = 24
        关于描述21
        关于描述22
        关于描述23
        关于描述24
        关于描述25
        关于描述26
        关于描述27
        关于描述28
        关于描述29
        关于描述210
        总数
    End Enum

#End Region
#Region "可编程输出口设置"
    ''' <summary>
    ''' Outputs 1 to 6 use two members each, valid type first: output n's type is 2(n−1) and its
    ''' setting is 2(n−1)+1, so output 4 is 6 and 7. After reserved 12 to 23, custom group k starts
    ''' at 24 + 6(k−1) with three type/content pairs. Group 3 therefore starts at 36, and 总数 is 60.
    ''' </summary>
    Enum Config_Output
        输出口1有效类型
        输出口1设置
        输出口2有效类型
        输出口2设置
        输出口3有效类型
        输出口3设置
        输出口4有效类型
        输出口4设置
        输出口5有效类型
        输出口5设置
        输出口6有效类型
        输出口6设置
        保留12
        保留13
        保留14
        保留15
        保留16
        保留17
        保留18
        保留19
        保留20
        保留21
        保留22
        保留23
        自定义组合1或输出1有效类型
        自定义组合1或输出1内容
        自定义组合1或输出2有效类型
        自定义组合1或输出2内容
        自定义组合1与输出有效类型
        自定义组合1与输出内容
        自定义组合2或输出1有效类型
        自定义组合2或输出1内容
        自定义组合2或输出2有效类型
        自定义组合2或输出2内容
        自定义组合2与输出有效类型
        自定义组合2与输出内容
        自定义组合3或输出1有效类型
        自定义组合3或输出1内容
        自定义组合3或输出2有效类型
        自定义组合3或输出2内容
        自定义组合3与输出有效类型
        自定义组合3与输出内容
        自定义组合4或输出1有效类型
        自定义组合4或输出1内容
        自定义组合4或输出2有效类型
        自定义组合4或输出2内容
        自定义组合4与输出有效类型
        自定义组合4与输出内容
        自定义组合5或输出1有效类型
        自定义组合5或输出1内容
        自定义组合5或输出2有效类型
        自定义组合5或输出2内容
        自定义组合5与输出有效类型
        自定义组合5与输出内容
        自定义组合6或输出1有效类型
        自定义组合6或输出1内容
        自定义组合6或输出2有效类型
        自定义组合6或输出2内容
        自定义组合6与输出有效类型
        自定义组合6与输出内容
        总数
    End Enum

#End Region
#Region "定时开机参数设置"
    ''' <summary>
    ''' Timed-start settings take 0 to 8, and 保留2 to 保留7 fill 9 to 14. The no-start settings then
    ''' run from 定时不开机月选择 at 15 to 不开机持续时间 at 22, giving 总数 23.
    ''' </summary>
    Enum Config_Timer
        定时开机使能设置
        定时开机帯载设置
        定时开机循环选择
        定时开机每月设置
        定时开机每周设置
        定时开机时间小时
        定时开机时间分钟
        定时开机运行时间
        定时开机月选择
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        定时不开机月选择
        不开机使能设置
        不开机循环选择
        不开机每月设置
        不开机每周设置
        不开机时间小时
        不开机时间分钟
        不开机持续时间
        总数
    End Enum
#End Region
#Region "负载设置"
    ''' <summary>
    ''' Overcurrent settings run 6 to 11 and elevator settings take 12 and 13. After reserved 14 to
    ''' 16, the NEL settings take 17 to 26: trip stages at 18/19 and 20/21, and the return at 22 to
    ''' 24. 总数 is 31.
    ''' </summary>
    Enum Config_Load
        电流监测使能
        电流互感器变比
        S1满载电流
        S2满载电流
        S1最大有功功率
        S2最大有功功率
        过流保护使能
        过载电流
        过流保护动作
        过流延时类型选择
        定时延时设置
        反时限延时设置
        电梯控制使能
        电梯延时
        保留14
        保留15
        保留16
        非重要负载NEL跳闸使能
        NEL过功率跳闸1设置值
        NEL过功率跳闸1延时
        NEL过功率跳闸2设置值
        NEL过功率跳闸2延时
        NEL过功率返回使能
        NEL过功率返回设置值
        NEL过功率返回延时
        非重要负载NEL个数
        市电带载时NEL使能
        保留27
        保留28
        保留29
        保留30
        总数
    End Enum
#End Region
#Region "可编程输入口设置"
    ''' <summary>
    ''' Each input takes its setting first and then its valid type, the reverse of Config_Output's
    ''' order. Input n's setting is 2(n−1) and its type is 2(n−1)+1, so input 3 is 4 and 5.
    ''' </summary>
    Enum Config_Input
        可编程输入口1设置
        输入口1有效类型
        可编程输入口2设置
        输入口2有效类型
        可编程输入口3设置
        输入口3有效类型
        可编程输入口4设置
        输入口4有效类型
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        保留16
        保留17
        保留18
        保留19
        保留20
        保留21
        保留22
        保留23
        总数
    End Enum

#End Region
#Region "网络设置"
    ''' <summary>
    ''' Each part of an address has its own member: IP 2 to 5, MAC 6 to 11, mask 12 to 15, gateway
    ''' 16 to 19 and DNS 20 to 23. 保留24 to 保留65 then pad to 总数 = 66.
    ''' </summary>
    Enum Config_Net
        网络通信使能
        DHCP使能
        IP地址1
        IP地址2
        IP地址3
        IP地址4
        MAC地址1
        MAC地址2
        MAC地址3
        MAC地址4
        MAC地址5
        MAC地址6
        掩码1
        掩码2
        掩码3
        掩码4
        网关1
        网关2
        网关3
        网关4
        DNS1
        DNS2
        DNS3
        DNS4
        保留24
        保留25
        保留26
        保留27
        保留28
        保留29
        保留30
        保留31
        保留32
        保留33
        保留34
        保留35
        保留36
        保留37
        保留38
        保留39
        保留40
        保留41
        保留42
        保留43
        保留44
        保留45
        保留46
        保留47
        保留48
        保留49
        保留50
        保留51
        保留52
        保留53
        保留54
        保留55
        保留56
        保留57
        保留58
        保留59
        保留60
        保留61
        保留62
        保留63
        保留64
        保留65
        总数
    End Enum
#End Region

    ''' <summary>
    ''' 保留1 holds 0, which places line-voltage coefficients at 1 to 6, phase voltages at 7 to 12,
    ''' currents at 13 to 16 and battery at 17. The four power-factor triples start at 18, 21, 24
    ''' and 27, and load voltage is 30. From 保留31 on, names equal values, and 总数 is 42.
    ''' </summary>
    Enum CompanyJZ
        保留1
        UAB1系数
        UBC1系数
        UCA1系数
        UAB2系数
        UBC2系数
        UCA2系数
        UA1系数
        UB1系数
        UC1系数
        UA2系数
        UB2系数
        UC2系数
        IA系数
        IB系数
        IC系数
        IN系数
        电池电压系数
        UA1相功率因数系数3P4L
        UB1相功率因数系数3P4L
        UC1相功率因数系数3P4L
        UA1相功率因数系数3P3L
        UB1相功率因数系数3P3L
        UC1相功率因数系数3P3L
        UA2相功率因数系数3P4L
        UB2相功率因数系数3P4L
        UC2相功率因数系数3P4L
        UA2相功率因数系数3P3L
        UB2相功率因数系数3P3L
        UC2相功率因数系数3P3L
        负载电压系数
        保留31
        保留32
        保留33
        保留34
        保留35
        保留36
        保留37
        保留38
        保留39
        保留40
        保留41
        总数
    End Enum

#End Region

#Region "运行时控制类"
#Region "监控设置"

    ''' <summary>
    ''' As in JianKong1 to JianKong6 and JianKong8 to JianKong10, 总数 is 16. Common alarms take 0 to
    ''' 2, 音响报警 is 6, 自动模式 is 8 and 发电机组开机输出 is 15.
    ''' </summary>
    Enum JianKong0
        公共报警
        公共警告报警
        公共故障报警
        保留1
        保留2
        保留3
        音响报警
        保留4
        自动模式
        保留5
        ''' <summary>
        ''' S1主用 and S2主用 restate 10 and 11, the values reached after 保留5 at 9.
        ''' </summary>
        S1主用 = 10
        S2主用 = 11
        保留6
        保留7
        保留8
        发电机组开机输出
        总数
    End Enum
    ''' <summary>
    ''' JianKong1 and JianKong2 share one layout, so an S1 member and its S2 counterpart have equal
    ''' values. Normal is 0, abnormal 1, transient 2, generator start 7, and the fault kinds run
    ''' from 8 (no voltage) to 14 (reverse sequence).
    ''' </summary>
    Enum JianKong1
        S1电压正常
        S1电压异常
        S1电压瞬时异常
        保留1
        保留2
        保留3
        保留4
        S1发电机组开机输出
        S1电压无
        S1电压过高
        S1电压过低
        S1频率过高
        S1频率过低
        S1缺相
        S1逆相序 = 14
        保留5
        总数 = 16
    End Enum
    ''' <summary>
    ''' Matches JianKong1 member for member; a change to either layout needs the same change here to
    ''' keep S1 and S2 values equal.
    ''' </summary>
    Enum JianKong2
        S2电压正常
        S2电压异常
        S2电压瞬时异常
        保留1
        保留2
        保留3
        保留4
        S2发电机组开机输出
        S2电压无
        S2电压过高
        S2电压过低
        S2频率过高
        S2频率过低
        S2缺相
        S2逆相序 = 14
        保留5
        总数 = 16
    End Enum
    ''' <summary>
    ''' 保留1 sits at 3, so the S2 close/open failures are 4 and 5. 保留5 and 保留6 fill 6 and 7 before
    ''' the overcurrent trips at 8 and 9.
    ''' </summary>
    Enum JianKong3
        开关转换失败
        S1合闸失败
        S1分闸失败
        保留1
        S2合闸失败
        S2分闸失败
        保留5
        保留6
        S1负载过流跳闸 = 8
        S2负载过流跳闸
        强制分断故障报警
        S1发电机组故障
        S2发电机组故障
        开关脱扣报警
        同步失败故障
        两路同时合闸故障
        总数
    End Enum
    ''' <summary>
    ''' Warnings take 0 to 5 and the no-power and switch-output faults take 6 to 8. Slots 9 to 13
    ''' are reserved, and the two voltage warnings sit at 14 and 15.
    ''' </summary>
    Enum JianKong4
        S1负载过流警告
        S2负载过流警告
        强制分断警告
        电池欠压警告
        电池过压警告
        同步失败警告
        S1负载端无电故障
        S2负载端无电故障
        开关输出电压异常故障
        保留9
        保留10
        保留11
        保留12
        保留13
        母线电压异常警告 = 14
        开关输出电压异常警告
        总数
    End Enum
    ''' <summary>
    ''' Twelve input-status members take 0 to 11, and 保留3 to 保留6 fill 12 to 15.
    ''' </summary>
    Enum JianKong5
        可编程输入口1状态
        可编程输入口2状态
        可编程输入口3状态
        可编程输入口4状态
        可编程输入口5状态
        可编程输入口6状态
        可编程输入口7状态
        可编程输入口8状态
        可编程输入口9状态
        可编程输入口10状态
        可编程输入口11状态
        可编程输入口12状态
        保留3
        保留4
        保留5
        保留6
        总数
    End Enum
    ''' <summary>
    ''' Ten output-status members take 0 to 9, and 保留10 to 保留15 equal their values, 10 to 15.
    ''' </summary>
    Enum JianKong6
        可编程输出口1状态
        可编程输出口2状态
        可编程输出口3状态
        可编程输出口4状态
        可编程输出口5状态
        可编程输出口6状态
        可编程输出口7状态
        可编程输出口8状态
        可编程输出口9状态
        可编程输出口10状态
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        总数
    End Enum
    ''' <summary>
    ''' Close/open control outputs take 0 to 3 and switch-closed states take 4 and 5. Manual tests
    ''' are 8 and 9, and the start causes run from 远端开机带载 at 12 to 循环模式开机 at 16.
    ''' </summary>
    Enum JianKong7
        S1合闸控制输出
        S1分闸控制输出
        S2合闸控制输出
        S2分闸控制输出
        S1开关合闸状态
        S2开关合闸状态
        保留1
        保留2
        手动试机S1
        手动试机S2
        保留3
        保留4
        远端开机带载
        远端开机不带载
        市电异常开机
        定时开机
        循环模式开机
        总数
    End Enum
    ''' <summary>
    ''' Start modes take 0 to 2 and 定时不开机 is 4. 同步失败 is 9, 开机禁止 is 10, the close inhibits are 12 and
    ''' 13, and the PF waits are 14 and 15.
    ''' </summary>
    Enum JianKong8
        循环模式开机
        均衡运行模式开机
        主用模式开机
        保留1
        定时不开机
        保留2
        保留3
        保留4
        保留5
        同步失败
        开机禁止
        保留6
        S1合闸禁止
        S2合闸禁止
        等待S1准备合闸PF输入
        等待S2准备合闸PF输入
        总数
    End Enum
    ''' <summary>
    ''' NEL shedding controls take 0 to 2, 电梯控制 is 5, 自投自复 is 11 and 遥控禁止 is 12; the rest are
    ''' reserved.
    ''' </summary>
    Enum JianKong9
        NEL1卸载控制
        NEL2卸载控制
        NEL3卸载控制
        保留1
        保留2
        电梯控制
        保留4
        保留5
        保留6
        保留7
        保留8
        自投自复
        遥控禁止
        保留11
        保留12
        保留13
        总数
    End Enum

    ''' <summary>
    ''' Lists the status groups by name, JianKong0 at 0 through JianKong10 at 10, so each value
    ''' matches the digit in its name and 总数 is 11.
    ''' </summary>
    Enum JianKong
        JianKong0
        JianKong1
        JianKong2
        JianKong3
        JianKong4
        JianKong5
        JianKong6
        JianKong7
        JianKong8
        JianKong9
        JianKong10
        总数
    End Enum

    ''' <summary>
    ''' Every member is reserved, each valued as its name's digits, with 总数 16.
    ''' </summary>
    Enum JianKong10
        保留0
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        总数
    End Enum
#End Region
#Region "遥控命令"
    ''' <summary>
    ''' Values run from 遥控1路合闸 at 0 to 遥控输出口6输出 at 17, with the six output commands at 12 to 17.
    ''' 遥控分闸_同地址0001H is itself 3, while 遥控分闸 holds 1.
    ''' </summary>
    Enum Fun_05
        遥控1路合闸
        遥控分闸
        遥控2路合闸
        遥控分闸_同地址0001H
        自动_手动
        S1主用状态设置
        S2主用状态设置
        报警复位
        遥控发电机组开机
        遥控发电机组停机
        保留10
        保留11
        遥控输出口1输出
        遥控输出口2输出
        遥控输出口3输出
        遥控输出口4输出
        遥控输出口5输出
        遥控输出口6输出
    End Enum
#End Region
#End Region

#Region "监视类"
#Region "监视类变量"
    ''' <summary>
    ''' Values run from 0 to 248 with 总数 249. The trailing '19, '25, '39, '78 and '87 comments each
    ''' equal the value of the member on their line.
    ''' </summary>
    Enum Monitor
#Region "S1市电电压"
        UAB1
        UBC1
        UCA1
        UA1
        UB1
        UC1
        ''' <summary>
        ''' Phase angles take 6 to 8 and 频率1 is 9. 保留10 to 保留19 pad S1 to twenty members, so the S2
        ''' voltages start at 20.
        ''' </summary>
        UA1相位 = 6
        UB1相位
        UC1相位
        频率1 = 9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        保留16
        保留17
        保留18
        保留19 '19
#End Region
#Region "S2市电电压"
        ''' <summary>
        ''' S2 repeats S1 shifted by 20: UA2相位 is 6 + 20 = 26 and 频率2 is 9 + 20 = 29.
        ''' </summary>
        UAB2
        UBC2
        UCA2
        UA2
        UB2
        UC2 '25
        UA2相位 = 26
        UB2相位
        UC2相位
        频率2
        ''' <summary>
        ''' The source differences take 30 to 32, where S1 has reserved slots.
        ''' </summary>
        S1S2电压差
        S1S2频率差
        S1S2相位差
        保留33
        保留34
        保留35
        保留36
        保留37
        保留38
        保留39 '39
#End Region
#Region "负载电流"
        ''' <summary>
        ''' Currents take 40 to 43 and their phases 44 to 47, so each phase sits four above its
        ''' current.
        ''' </summary>
        A相电流
        B相电流
        C相电流
        N线电流
        A相电流相位
        B相电流相位
        C相电流相位
        N线电流相位
#End Region
#Region "有功功率"
        ''' <summary>
        ''' Each power value takes two consecutive members, low before high: A 48/49, B 50/51, C
        ''' 52/53 and total 54/55. Reactive power repeats this from 56, and apparent power from 64.
        ''' </summary>
        A相有功功率低位 = 48
        A相有功功率高位
        B相有功功率低位
        B相有功功率高位
        C相有功功率低位
        C相有功功率高位
        总有功功率低位
        总有功功率高位
#End Region
#Region "无功功率"
        A相无功功率低位 = 56
        A相无功功率高位
        B相无功功率低位
        B相无功功率高位
        C相无功功率低位
        C相无功功率高位
        总无功功率低位
        总无功功率高位
#End Region
#Region "视在功率"
        A相视在功率低位 = 64
        A相视在功率高位
        B相视在功率低位
        B相视在功率高位
        C相视在功率低位
        C相视在功率高位
        总视在功率低位
        总视在功率高位
#End Region
#Region "功率因素"
        ''' <summary>
        ''' Power factors take 72 to 75. After three reserved slots, 负载端电压 and 电池电压 sit at 79 and
        ''' 80.
        ''' </summary>
        A相功率因数 = 72
        B相功率因数
        C相功率因数
        平均功率因数
        保留76
        保留77
        保留78 '78
#End Region
#Region "负载电压与电池电压"
        负载端电压 '[79]系数需要通过校准得到。
        电池电压
#End Region
#Region "发电机组电压与发电机组电压"
        保留22 = 81
        保留23
        同步失败延时
        开关切换预警延时
        保留24
        保留25
        保留26 '87
#End Region
#Region "状态"
        ''' <summary>
        ''' State/delay pairs are S1 88/89, S2 90/91, generator 92/93 and ATS 94/95. 互为备用有效状态 is 97
        ''' and 自投自复设置 is 99, before the clock members from year at 100 to seconds at 106.
        ''' </summary>
        S1电压状态 = 88
        S1电压状态延时
        S2电压状态
        S2电压状态延时
        发电机组状态
        发电机组状态延时
        ATS状态
        ATS状态延时
        保留96
        互为备用有效状态
        保留98
        自投自复设置
#End Region
#Region "时间"
        控制器时间年 = 100
        控制器时间月
        控制器时间日
        控制器时间星期
        控制器时间时
        控制器时间分
        控制器时间秒
        保留107
        保留108
        保留109
        保留110
#End Region
        已连续供电时间小时
        已连续供电时间分钟
        已连续供电时间秒钟
        上次连续供电时间小时
        上次连续供电时间分钟
        上次连续供电时间秒钟
#Region "已累计供电时间与累计合闸次数"
        ''' <summary>
        ''' Continuous-supply times take 111 to 116. S1 accumulated time takes 117 to 120 with hours
        ''' split low/high, and S2 takes 121 to 124.
        ''' </summary>
        S1累计供电时间小时低位
        S1累计供电时间小时高位
        S1累计供电时间分钟
        S1累计供电时间秒钟
        S2累计供电时间小时低位
        S2累计供电时间小时高位
        S2累计供电时间分钟
        S2累计供电时间秒钟
        ''' <summary>
        ''' Energy and close-count totals each take a low/high pair: S1 active 125/126, reactive
        ''' 127/128 and closes 129/130. S2 repeats the same six at 131 to 136.
        ''' </summary>
        S1累计有功功率kwh低位
        S1累计有功功率kwh高位
        S1累计无功功率kVarh低位
        S1累计无功功率kVarh高位
        S1累计合闸次数低位
        S1累计合闸次数高位
        S2累计有功功率kwh低位
        S2累计有功功率kwh高位
        S2累计无功功率kVarh低位
        S2累计无功功率kVarh高位
        S2累计合闸次数低位
        S2累计合闸次数高位
        保留137
        保留138
        保留139
#End Region
#Region "谐波比率与谐波畸变率"
        ''' <summary>
        ''' Nine channels of ten ratios each start at 140. Channel c (0 for UA1 up to 8 for IC) with
        ''' ratio h sits at 140 + 10c + h − 1, so UC2谐波比率3 is 140 + 50 + 2 = 192.
        ''' </summary>
        UA1谐波比率1
        UA1谐波比率2
        UA1谐波比率3
        UA1谐波比率4
        UA1谐波比率5
        UA1谐波比率6
        UA1谐波比率7
        UA1谐波比率8
        UA1谐波比率9
        UA1谐波比率10
        UB1谐波比率1
        UB1谐波比率2
        UB1谐波比率3
        UB1谐波比率4
        UB1谐波比率5
        UB1谐波比率6
        UB1谐波比率7
        UB1谐波比率8
        UB1谐波比率9
        UB1谐波比率10
        UC1谐波比率1
        UC1谐波比率2
        UC1谐波比率3
        UC1谐波比率4
        UC1谐波比率5
        UC1谐波比率6
        UC1谐波比率7
        UC1谐波比率8
        UC1谐波比率9
        UC1谐波比率10
        UA2谐波比率1
        UA2谐波比率2
        UA2谐波比率3
        UA2谐波比率4
        UA2谐波比率5
        UA2谐波比率6
        UA2谐波比率7
        UA2谐波比率8
        UA2谐波比率9
        UA2谐波比率10
        UB2谐波比率1
        UB2谐波比率2
        UB2谐波比率3
        UB2谐波比率4
        UB2谐波比率5
        UB2谐波比率6
        UB2谐波比率7
        UB2谐波比率8
        UB2谐波比率9
        UB2谐波比率10
        UC2谐波比率1
        UC2谐波比率2
        UC2谐波比率3
        UC2谐波比率4
        UC2谐波比率5
        UC2谐波比率6
        UC2谐波比率7
        UC2谐波比率8
        UC2谐波比率9
        UC2谐波比率10
        IA谐波比率1
        IA谐波比率2
        IA谐波比率3
        IA谐波比率4
        IA谐波比率5
        IA谐波比率6
        IA谐波比率7
        IA谐波比率8
        IA谐波比率9
        IA谐波比率10
        IB谐波比率1
        IB谐波比率2
        IB谐波比率3
        IB谐波比率4
        IB谐波比率5
        IB谐波比率6
        IB谐波比率7
        IB谐波比率8
        IB谐波比率9
        IB谐波比率10
        IC谐波比率1
        IC谐波比率2
        IC谐波比率3
        IC谐波比率4
        IC谐波比率5
        IC谐波比率6
        IC谐波比率7
        IC谐波比率8
        IC谐波比率9
        IC谐波比率10
        ''' <summary>
        ''' Distortion values keep the same channel order, from UA1 at 230 to IC at 238.
        ''' </summary>
        UA1谐波畸变率
        UB1谐波畸变率
        UC1谐波畸变率
        UA2谐波畸变率
        UB2谐波畸变率
        UC2谐波畸变率
        IA谐波畸变率
        IB谐波畸变率
        IC谐波畸变率
        保留239
        保留240
        保留241
        保留242
        保留243
        保留244
        保留245
        保留246
        保留247
        保留248
        总数
#End Region
    End Enum

#End Region

#End Region

#Region "未归类类"
    ''' <summary>
    ''' Offsets from Addr_ModuleInfo. The module ID spans 9917 (low) and 9918 (high), and 总数 is 19.
    ''' </summary>
    Enum ModuleInfo
        ''' <summary>
        ''' Version, revision and release year, month and day repeat in groups of five: BootLoader
        ''' takes 0 to 4, software 5 to 9 and hardware 10 to 14. Product name (15) and model (16)
        ''' follow.
        ''' </summary>
        BootLoader版本
        BootLoader修订版本
        BootLoader发布年
        BootLoader发布月
        BootLoader发布日
        软件版本
        软件修订版本
        软件发布年
        软件发布月
        软件发布日
        硬件版本
        硬件修订版本
        硬件发布年
        硬件发布月
        硬件发布日
        产品名称
        产品型号
        模块ID低
        模块ID高
        总数
    End Enum

#End Region

#End Region
End Module
