''' <summary>
''' Builds the factory-default parameter table in Define.InitConfig, with one slot per parameter at
''' indices 0 to 325.
''' </summary>
Module InitConfgValue
    ''' <summary>
    ''' Reallocates the table before filling it. ReDim without Preserve drops the old array, so
    ''' calling this again throws away any edited values and restores every default.
    ''' </summary>
    Public Sub IndataConfig_Init()
        ' Upper bound 325 gives 326 slots, indices 0 to 325. The fill routine writes up to index
        ' 325, so a smaller bound would make it throw IndexOutOfRangeException.
        ReDim Define.InitConfig(325)

        ' The fill runs straight after the reallocation. Each slot it writes ends with its listed
        ' default, and each slot it skips keeps the default value ReDim gives the element type.
        IndataConfig_Init_600()

    End Sub

    ''' <summary>
    ''' Writes each default by fixed index and assumes the table already has at least 326 slots.
    ''' Called on its own after a smaller ReDim, it fails at the first index past the end.
    ''' </summary>
    Public Sub IndataConfig_Init_600()

        '系统参数
        Define.InitConfig(0) = 10 'ACK码轮询等待时间 ACK_Code单位:ms
        ' Every write names its index as a literal, so moving a line does not move its value.
        ' Changing an index number does, and any code that reads this table by position would then
        ' see a different parameter there.
        Define.InitConfig(1) = 5 'COM_CLK COM口时钟 ms   除了选择参数被存在数据表中，其他的参数都只存在预留区域中
        ' With these defaults the upload interval is COM_CLK + TimeDelx1 = 5 + 10 = 15 ms.
        Define.InitConfig(2) = 10  'TimeDelx1 显示数据上传时间(ms)COM_CLK+TimeDelx1=上传时间间隔
        Define.InitConfig(3) = 5   'Display_Num 一帧数据上传周期数
        ' Both ratio defaults are 65535, the largest value that fits in 16 unsigned bits, so every
        ' bit of the word is set. The same all-bits-set word recurs in the contact status blocks
        ' further down.
        Define.InitConfig(4) = 65535 '电流变比  [10000]按照这个值变化
        Define.InitConfig(5) = 65535 '电压变比
        ' Bits 0 to 7 map to switch inputs 1 to 8, so 0 leaves every input at normal logic. For
        ' example, 5 (bits 0 and 2) would invert inputs 1 and 3.
        Define.InitConfig(6) = 0  '开关量输入反逻辑[10005]中的bit0-bit7分别代表开关量1－8
        ' Indices 7 to 9 start at 0, so no flag or code bit is set in the defaults.
        Define.InitConfig(7) = 0  'fPro
        Define.InitConfig(8) = 0
        Define.InitConfig(9) = 0 '#极化标识 码

        '电站参数
        Define.InitConfig(10) = 100
        ' In the station block, 13, 17, 22 and 26 default to 1 and 16, 20 and 25 default to 0.
        ' Each of these closes a run of larger values such as 14 = 120 and 15 = 115.
        Define.InitConfig(11) = 100
        Define.InitConfig(12) = 220
        Define.InitConfig(13) = 1
        Define.InitConfig(14) = 120
        Define.InitConfig(15) = 115
        Define.InitConfig(16) = 0
        Define.InitConfig(17) = 1
        Define.InitConfig(18) = 80
        Define.InitConfig(19) = 85
        Define.InitConfig(20) = 0
        Define.InitConfig(21) = 500
        Define.InitConfig(22) = 1
        Define.InitConfig(23) = 110
        Define.InitConfig(24) = 104
        Define.InitConfig(25) = 0
        Define.InitConfig(26) = 1

        Define.InitConfig(27) = 90  '氧化锌灵敏度上限
        Define.InitConfig(28) = 96  '氧化锌灵敏度下限

        Define.InitConfig(29) = 0 '保护定值


        '定时检查参数 100
        Define.InitConfig(30) = 0
        ' In the timing check block 30 to 47, only 31, 38, 39 and 45 are 1, 36 and 37 are 50, and
        ' 40 and 41 are 10. Every other slot in the block starts at 0.
        Define.InitConfig(31) = 1
        Define.InitConfig(32) = 0
        Define.InitConfig(33) = 0
        Define.InitConfig(34) = 0
        Define.InitConfig(35) = 0
        Define.InitConfig(36) = 50
        Define.InitConfig(37) = 50
        Define.InitConfig(38) = 1
        Define.InitConfig(39) = 1
        Define.InitConfig(40) = 10
        Define.InitConfig(41) = 10
        Define.InitConfig(42) = 0
        Define.InitConfig(43) = 0
        Define.InitConfig(44) = 0
        Define.InitConfig(45) = 1
        Define.InitConfig(46) = 0
        Define.InitConfig(47) = 0


        '远方投入
        Define.InitConfig(48) = 5 '远方投入动作时间
        ' With these defaults the remote trip pulse width is four times its delay: 20 against 5.
        Define.InitConfig(49) = 20  '遥控跳闸脉宽
        Define.InitConfig(50) = 5  '遥控跳闸延时
        Define.InitConfig(51) = 0   '同期合闸有效标识位
        Define.InitConfig(52) = 0


        '电压不平衡告警 1-2
        Define.InitConfig(53) = 120  ' 电压不平衡比例
        Define.InitConfig(54) = 6  ' 比例系数
        ' Slots 55 and 56 close the voltage unbalance block with all bits set, as 72 and 73 do
        ' after the load shedding values.
        Define.InitConfig(55) = 65535
        Define.InitConfig(56) = 65535

        '同期合闸
        Define.InitConfig(57) = 1  '0-不闭锁 1-闭锁
        ' Slots 57 and 59 both default to 1, so by the inline notes closing lock is on and
        ' grid-to-line angle tracking is enabled in the defaults.
        Define.InitConfig(58) = 50  '同期补偿角度
        Define.InitConfig(59) = 1  '0-不投跟踪角度  1- 网-线 跟踪 
        Define.InitConfig(60) = 70
        Define.InitConfig(61) = 130
        Define.InitConfig(62) = 0
        Define.InitConfig(63) = 0
        Define.InitConfig(64) = 0
        Define.InitConfig(65) = 0


        '运行切负荷
        Define.InitConfig(66) = 1
        Define.InitConfig(67) = 5
        Define.InitConfig(68) = 0
        ' Slots 69 and 70 share the default 720, and 71 follows at 120.
        Define.InitConfig(69) = 720
        Define.InitConfig(70) = 720
        Define.InitConfig(71) = 120

        Define.InitConfig(72) = 65535
        Define.InitConfig(73) = 65535

        Define.InitConfig(74) = 0  '310-20
        Define.InitConfig(75) = 0  '310-20



        '#电度计量校准系数
        '有功系数 300 302 00- 电度计量系数

        Define.InitConfig(76) = 100  ''#功率系数  320 322 00 - 电度计量系数
        ' The inline note puts 50 at 0.5 seconds, so one count is 10 ms: 50 × 10 ms = 500 ms.
        Define.InitConfig(77) = 105

        '#电表脉冲参数  
        Define.InitConfig(78) = 60  '#电表脉冲参数  360  00 - 电度计量系数

        '    #频率补偿  
        '考虑到各客户的需求，软件新加入频率补偿功能。该功能是限制调速器频率上升，下降自动增/减有功功率。频率补偿量分别设置了手动和自动。相关的参数，菜单位置在设置参数(2)-定时检查，对应的参数和功能如下:

        '#手动投入频率考量
        '(注:手动投入的标志，在定时检查的第n个字节Bit2Bit8)
        '“频率补偿上限值” 310 A+ 0.05Hz/数
        '“频率补偿下限值” 311 A- 0.05Hz/数
        '“单次频率补偿量” 312 Kn 0.2MW/数 单次调整量
        Define.InitConfig(79) = 0   '310-20
        Define.InitConfig(80) = 300   'A-
        Define.InitConfig(81) = 295   'An
        Define.InitConfig(82) = 60   'A-

        '#----------保护起备接点状态
        Define.InitConfig(83) = 65535
        ' Slots 83 to 86 all begin with every bit set.
        Define.InitConfig(84) = 65535
        Define.InitConfig(85) = 65535
        Define.InitConfig(86) = 65535

        '定时检查中的标志位
        Define.InitConfig(87) = 0
        ' Slots 88 to 94 hold 0, 0, 1, 1, 0, 0, 30, and slots 103 to 109 hold the same sequence.
        ' They are separate slots, so changing a default in one run leaves the other unchanged.
        Define.InitConfig(88) = 0
        Define.InitConfig(89) = 0
        Define.InitConfig(90) = 1
        Define.InitConfig(91) = 1
        Define.InitConfig(92) = 0
        Define.InitConfig(93) = 0

        Define.InitConfig(94) = 30  'FIFO_NUM调试FIFO发送频度
        ' The value 4095 here, as at 102, sets only the low 12 bits.
        Define.InitConfig(95) = 4095

        '元件告警接点状态
        ' The first six alarm status words start with all 16 bits set. The last word is 4095,
        ' which sets only the low 12 bits.
        Define.InitConfig(96) = 65535
        Define.InitConfig(97) = 65535
        Define.InitConfig(98) = 65535
        Define.InitConfig(99) = 65535
        Define.InitConfig(100) = 65535
        Define.InitConfig(101) = 65535
        Define.InitConfig(102) = 4095

        '定时检查中的标志位
        Define.InitConfig(103) = 0
        Define.InitConfig(104) = 0
        Define.InitConfig(105) = 1
        Define.InitConfig(106) = 1
        Define.InitConfig(107) = 0
        Define.InitConfig(108) = 0
        Define.InitConfig(109) = 30

        Define.InitConfig(110) = 1
        Define.InitConfig(111) = 500
        Define.InitConfig(112) = 500
        Define.InitConfig(113) = 500
        Define.InitConfig(114) = 200
        Define.InitConfig(115) = 200

        Define.InitConfig(116) = 1
        Define.InitConfig(117) = 120
        Define.InitConfig(118) = 0
        Define.InitConfig(119) = 0
        Define.InitConfig(120) = 10
        Define.InitConfig(121) = 36
        Define.InitConfig(122) = 0

        '#-----------电站控制退出各开关量状态
        Define.InitConfig(123) = 300
        ' Slot 123 is 300, while 124 to 126 start with all bits set.
        Define.InitConfig(124) = 65535
        Define.InitConfig(125) = 65535
        Define.InitConfig(126) = 65535

        '定时检查中的标志位
        Define.InitConfig(127) = 0
        Define.InitConfig(128) = 90
        Define.InitConfig(129) = 5
        Define.InitConfig(130) = 100
        Define.InitConfig(131) = 1
        Define.InitConfig(132) = 0

        '定时检查中的标志位
        Define.InitConfig(133) = 50  '0.5秒
        Define.InitConfig(134) = 5

        Define.InitConfig(135) = 3
        Define.InitConfig(136) = 0

        ' Slots 137 to 140 are another run of all-bits-set words.
        Define.InitConfig(137) = 65535
        Define.InitConfig(138) = 65535  '崩手动 禁同期
        Define.InitConfig(139) = 65535
        Define.InitConfig(140) = 65535

        Define.InitConfig(141) = 1
        Define.InitConfig(142) = 0  '默认为手动正常 0,1,2

        Define.InitConfig(143) = 8  '#DIR_MIN  8  
        Define.InitConfig(144) = 0 'fast_center

        ' Slots 145 to 160 are all 0, and slots 161 to 164 are all 65535.
        Define.InitConfig(145) = 0
        Define.InitConfig(146) = 0
        Define.InitConfig(147) = 0
        Define.InitConfig(148) = 0
        Define.InitConfig(149) = 0
        Define.InitConfig(150) = 0
        Define.InitConfig(151) = 0
        Define.InitConfig(152) = 0
        Define.InitConfig(153) = 0
        Define.InitConfig(154) = 0
        Define.InitConfig(155) = 0
        Define.InitConfig(156) = 0
        Define.InitConfig(157) = 0
        Define.InitConfig(158) = 0
        Define.InitConfig(159) = 0
        Define.InitConfig(160) = 0
        Define.InitConfig(161) = 65535
        Define.InitConfig(162) = 65535
        Define.InitConfig(163) = 65535
        Define.InitConfig(164) = 65535
        ' From 165 to 180, each odd index holds 0 and the next even index holds the value, for
        ' example 165 = 0 with 166 = 49, then 167 = 0 with 168 = 52. Slots 189 to 192 follow the
        ' same zero-then-value layout, ending with 192 = 25.
        Define.InitConfig(165) = 0
        Define.InitConfig(166) = 49
        Define.InitConfig(167) = 0
        Define.InitConfig(168) = 52
        Define.InitConfig(169) = 0
        Define.InitConfig(170) = 35
        Define.InitConfig(171) = 0
        Define.InitConfig(172) = 37
        Define.InitConfig(173) = 0
        Define.InitConfig(174) = 1
        Define.InitConfig(175) = 0
        Define.InitConfig(176) = 32
        Define.InitConfig(177) = 0
        Define.InitConfig(178) = 1
        Define.InitConfig(179) = 0
        Define.InitConfig(180) = 11
        Define.InitConfig(181) = 0
        Define.InitConfig(182) = 0
        Define.InitConfig(183) = 0
        Define.InitConfig(184) = 0
        Define.InitConfig(185) = 0
        Define.InitConfig(186) = 0
        Define.InitConfig(187) = 0
        Define.InitConfig(188) = 0
        Define.InitConfig(189) = 0
        Define.InitConfig(190) = 23
        Define.InitConfig(191) = 0
        Define.InitConfig(192) = 25
        Define.InitConfig(193) = 1
        Define.InitConfig(194) = 0
        Define.InitConfig(195) = 0
        Define.InitConfig(196) = 0
        Define.InitConfig(197) = 0
        Define.InitConfig(198) = 0
        Define.InitConfig(199) = 0
        Define.InitConfig(200) = 0
        Define.InitConfig(201) = 0
        Define.InitConfig(202) = 0
        Define.InitConfig(203) = 0
        Define.InitConfig(204) = 0
        Define.InitConfig(205) = 0
        Define.InitConfig(206) = 0
        Define.InitConfig(207) = 0
        Define.InitConfig(208) = 0
        Define.InitConfig(209) = 0
        Define.InitConfig(210) = 0
        Define.InitConfig(211) = 0
        Define.InitConfig(212) = 0
        Define.InitConfig(213) = 0
        Define.InitConfig(214) = 0
        Define.InitConfig(215) = 0
        Define.InitConfig(216) = 0
        Define.InitConfig(217) = 0
        Define.InitConfig(218) = 0
        Define.InitConfig(219) = 0
        Define.InitConfig(220) = 0
        Define.InitConfig(221) = 0
        Define.InitConfig(222) = 0
        Define.InitConfig(223) = 0
        Define.InitConfig(224) = 0
        Define.InitConfig(225) = 0
        Define.InitConfig(226) = 1
        Define.InitConfig(227) = 0
        Define.InitConfig(228) = 1234
        Define.InitConfig(229) = 65535
        Define.InitConfig(230) = 2
        Define.InitConfig(231) = 2
        Define.InitConfig(232) = 0
        Define.InitConfig(233) = 0
        Define.InitConfig(234) = 5
        ' The run skips indices 235 to 239. Anything read there is the default value left by
        ' ReDim, not a chosen setting.
        Define.InitConfig(240) = 8224
        ' Slots 240 to 259 all share the value 8224, written once per index, so the run is twenty
        ' words long counting 240 above.
        Define.InitConfig(241) = 8224
        Define.InitConfig(242) = 8224
        Define.InitConfig(243) = 8224
        Define.InitConfig(244) = 8224
        Define.InitConfig(245) = 8224
        Define.InitConfig(246) = 8224
        Define.InitConfig(247) = 8224
        Define.InitConfig(248) = 8224
        Define.InitConfig(249) = 8224
        Define.InitConfig(250) = 8224
        Define.InitConfig(251) = 8224
        Define.InitConfig(252) = 8224
        Define.InitConfig(253) = 8224
        Define.InitConfig(254) = 8224
        Define.InitConfig(255) = 8224
        Define.InitConfig(256) = 8224
        Define.InitConfig(257) = 8224
        Define.InitConfig(258) = 8224
        Define.InitConfig(259) = 8224
        ' Slot 260 is 1. Every default from 261 through 283 lies between 0 and 255, so each fits
        ' in a single byte, unlike the 65535 words elsewhere.
        Define.InitConfig(260) = 1
        Define.InitConfig(261) = 0
        Define.InitConfig(262) = 192
        Define.InitConfig(263) = 168
        Define.InitConfig(264) = 0
        Define.InitConfig(265) = 100
        Define.InitConfig(266) = 0
        Define.InitConfig(267) = 8
        Define.InitConfig(268) = 220
        Define.InitConfig(269) = 1
        Define.InitConfig(270) = 2
        Define.InitConfig(271) = 3
        ' Slots 272 to 274 repeat 255 three times, and 275 is 0.
        Define.InitConfig(272) = 255
        Define.InitConfig(273) = 255
        Define.InitConfig(274) = 255
        Define.InitConfig(275) = 0
        Define.InitConfig(276) = 192
        Define.InitConfig(277) = 168
        Define.InitConfig(278) = 0
        Define.InitConfig(279) = 2
        Define.InitConfig(280) = 211
        Define.InitConfig(281) = 138
        Define.InitConfig(282) = 24
        Define.InitConfig(283) = 66
        ' From 284 to the last index, every slot is written as 0 explicitly. These slots therefore
        ' end at 0 instead of whatever default the element type would give.
        Define.InitConfig(284) = 0
        Define.InitConfig(285) = 0
        Define.InitConfig(286) = 0
        Define.InitConfig(287) = 0
        Define.InitConfig(288) = 0
        Define.InitConfig(289) = 0
        Define.InitConfig(290) = 0
        Define.InitConfig(291) = 0
        Define.InitConfig(292) = 0
        Define.InitConfig(293) = 0
        Define.InitConfig(294) = 0
        Define.InitConfig(295) = 0
        Define.InitConfig(296) = 0
        Define.InitConfig(297) = 0
        Define.InitConfig(298) = 0
        Define.InitConfig(299) = 0
        Define.InitConfig(300) = 0
        Define.InitConfig(301) = 0
        Define.InitConfig(302) = 0
        Define.InitConfig(303) = 0
        Define.InitConfig(304) = 0
        Define.InitConfig(305) = 0
        Define.InitConfig(306) = 0
        Define.InitConfig(307) = 0
        Define.InitConfig(308) = 0
        Define.InitConfig(309) = 0
        Define.InitConfig(310) = 0
        Define.InitConfig(311) = 0
        Define.InitConfig(312) = 0
        Define.InitConfig(313) = 0
        Define.InitConfig(314) = 0
        Define.InitConfig(315) = 0
        Define.InitConfig(316) = 0
        Define.InitConfig(317) = 0
        Define.InitConfig(318) = 0
        Define.InitConfig(319) = 0
        Define.InitConfig(320) = 0
        Define.InitConfig(321) = 0
        Define.InitConfig(322) = 0
        Define.InitConfig(323) = 0
        Define.InitConfig(324) = 0
        ' Index 325 is the upper bound set in IndataConfig_Init. A new parameter past it needs a
        ' larger bound there as well, or this write pattern throws.
        Define.InitConfig(325) = 0

    End Sub

    Public Sub GetPrintName()
    End Sub

End Module
