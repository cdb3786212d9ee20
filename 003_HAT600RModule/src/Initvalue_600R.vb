''' <summary>
''' SetInitvalue fills nine UInt16 default tables, one per configuration block, and clears the two
''' description strings in Define_600R.Config_string. It then builds the nine BigConfig fields of
''' Define_600R from those tables. Each BigConfig receives its table, a block address, a word count
''' and a name; the first eight addresses come from the Addr_Config_* names, while the last is a
''' literal. Every table is fully written before any constructor is called, so each BigConfig is
''' handed the filled values. The BigConfig_* fields stay Nothing until this method has run, so it
''' must precede any code that reads them.
''' </summary>
Module Initvalue_600R
    ''' <summary>
    ''' Each table is declared by its upper bound, so it holds one more word than the number shown:
    ''' 35, 32, 21, 78, 31, 24, 60, 35 and 66 words. Those lengths match the counts passed to the
    ''' BigConfig constructors at the end of SetInitvalue, so resizing a table means changing its
    ''' count there too. Every index written below must stay within its bound, or the assignment
    ''' throws IndexOutOfRangeException.
    ''' </summary>
    Public InitValue_Config_2000(34) As UInt16
    Public InitValue_Config_2200(31) As UInt16
    Public InitValue_Config_2400(20) As UInt16
    Public InitValue_Config_2600(77) As UInt16
    Public InitValue_Config_2800(30) As UInt16
    Public InitValue_Config_3000(23) As UInt16
    Public InitValue_Config_3200(59) As UInt16
    Public InitValue_Config_3400(34) As UInt16
    Public InitValue_Config_3600(65) As UInt16

    ''' <summary>
    ''' Writes every element of every table by explicit index, so no entry keeps a default zero by
    ''' omission; the zero assignments are part of the defaults. Calling it again rewrites the same
    ''' values and replaces all nine BigConfig references with new objects, while any code still
    ''' holding an earlier BigConfig keeps that old object.
    ''' </summary>
    Public Sub SetInitvalue()
        '定值参数2000
        InitValue_Config_2000(0) = 10
        InitValue_Config_2000(1) = 5
        InitValue_Config_2000(2) = 10
        InitValue_Config_2000(3) = 5
        ' &HFFFF is an Integer literal with value 65535, the largest UInt16, so it stores without
        ' overflow; a constant above 65535 here would not compile. In this table indices 4, 5, 30,
        ' 33 and 34 take it.
        InitValue_Config_2000(4) = &HFFFF
        InitValue_Config_2000(5) = &HFFFF
        InitValue_Config_2000(6) = 0
        InitValue_Config_2000(7) = 0
        InitValue_Config_2000(8) = 0
        InitValue_Config_2000(9) = 0
        InitValue_Config_2000(10) = 100
        InitValue_Config_2000(11) = 100
        InitValue_Config_2000(12) = 220
        InitValue_Config_2000(13) = 1
        InitValue_Config_2000(14) = 120
        InitValue_Config_2000(15) = 115
        InitValue_Config_2000(16) = 0
        InitValue_Config_2000(17) = 1
        InitValue_Config_2000(18) = 80
        InitValue_Config_2000(19) = 85
        InitValue_Config_2000(20) = 0
        InitValue_Config_2000(21) = 500
        InitValue_Config_2000(22) = 1
        InitValue_Config_2000(23) = 110
        InitValue_Config_2000(24) = 104
        InitValue_Config_2000(25) = 0
        InitValue_Config_2000(26) = 1
        InitValue_Config_2000(27) = 90
        InitValue_Config_2000(28) = 96
        InitValue_Config_2000(29) = 0
        InitValue_Config_2000(30) = &HFFFF
        InitValue_Config_2000(31) = 1
        InitValue_Config_2000(32) = 0
        InitValue_Config_2000(33) = &HFFFF
        InitValue_Config_2000(34) = &HFFFF

        ' In the 2200 table index 21 is the sole &HFFFF entry, and the largest ordinary value is
        ' 130 at index 26.
        InitValue_Config_2200(0) = 0
        InitValue_Config_2200(1) = 50
        InitValue_Config_2200(2) = 50
        InitValue_Config_2200(3) = 1
        InitValue_Config_2200(4) = 1
        InitValue_Config_2200(5) = 10
        InitValue_Config_2200(6) = 10
        InitValue_Config_2200(7) = 0
        InitValue_Config_2200(8) = 0
        InitValue_Config_2200(9) = 0
        InitValue_Config_2200(10) = 1
        InitValue_Config_2200(11) = 0
        InitValue_Config_2200(12) = 0
        InitValue_Config_2200(13) = 5
        InitValue_Config_2200(14) = 20
        InitValue_Config_2200(15) = 5
        InitValue_Config_2200(16) = 0
        InitValue_Config_2200(17) = 0
        InitValue_Config_2200(18) = 120
        InitValue_Config_2200(19) = 6
        InitValue_Config_2200(20) = 0
        InitValue_Config_2200(21) = &HFFFF
        InitValue_Config_2200(22) = 1
        InitValue_Config_2200(23) = 50
        InitValue_Config_2200(24) = 1
        InitValue_Config_2200(25) = 70
        InitValue_Config_2200(26) = 130
        InitValue_Config_2200(27) = 0
        InitValue_Config_2200(28) = 0
        InitValue_Config_2200(29) = 0
        InitValue_Config_2200(30) = 0
        InitValue_Config_2200(31) = 0

        ' The 2400 table puts &HFFFF at indices 6, 7 and 17 to 20, and its largest ordinary values
        ' are the two 720 entries at indices 3 and 4.
        InitValue_Config_2400(0) = 1
        InitValue_Config_2400(1) = 5
        InitValue_Config_2400(2) = 0
        InitValue_Config_2400(3) = 720
        InitValue_Config_2400(4) = 720
        InitValue_Config_2400(5) = 120
        InitValue_Config_2400(6) = &HFFFF
        InitValue_Config_2400(7) = &HFFFF
        InitValue_Config_2400(8) = 0
        InitValue_Config_2400(9) = 0
        InitValue_Config_2400(10) = 100
        InitValue_Config_2400(11) = 105
        InitValue_Config_2400(12) = 60
        InitValue_Config_2400(13) = 0
        InitValue_Config_2400(14) = 300
        InitValue_Config_2400(15) = 295
        InitValue_Config_2400(16) = 60
        InitValue_Config_2400(17) = &HFFFF
        InitValue_Config_2400(18) = &HFFFF
        InitValue_Config_2400(19) = &HFFFF
        InitValue_Config_2400(20) = &HFFFF

        ' The 2600 table repeats one nine-word pattern, 0, 0, 0, 1, 1, 0, 0, 30, 4095, at indices
        ' 0 to 8 and in six consecutive groups from 24 to 77 (24–32, 33–41, 42–50, 51–59, 60–68,
        ' 69–77). Indices 9 to 23 break the pattern: 9 to 14 hold &HFFFF, and 15 to 23 hold 4095,
        ' 0, 0, 1, 1, 0, 0, 30, 0. Each group is written line by line, so changing a default in
        ' one group leaves the other groups unchanged.
        InitValue_Config_2600(0) = 0
        InitValue_Config_2600(1) = 0
        InitValue_Config_2600(2) = 0
        InitValue_Config_2600(3) = 1
        InitValue_Config_2600(4) = 1
        InitValue_Config_2600(5) = 0
        InitValue_Config_2600(6) = 0
        InitValue_Config_2600(7) = 30
        InitValue_Config_2600(8) = 4095
        InitValue_Config_2600(9) = &HFFFF
        InitValue_Config_2600(10) = &HFFFF
        InitValue_Config_2600(11) = &HFFFF
        InitValue_Config_2600(12) = &HFFFF
        InitValue_Config_2600(13) = &HFFFF
        InitValue_Config_2600(14) = &HFFFF
        InitValue_Config_2600(15) = 4095
        InitValue_Config_2600(16) = 0
        InitValue_Config_2600(17) = 0
        InitValue_Config_2600(18) = 1
        InitValue_Config_2600(19) = 1
        InitValue_Config_2600(20) = 0
        InitValue_Config_2600(21) = 0
        InitValue_Config_2600(22) = 30
        InitValue_Config_2600(23) = 0
        InitValue_Config_2600(24) = 0
        InitValue_Config_2600(25) = 0
        InitValue_Config_2600(26) = 0
        InitValue_Config_2600(27) = 1
        InitValue_Config_2600(28) = 1
        InitValue_Config_2600(29) = 0
        InitValue_Config_2600(30) = 0
        InitValue_Config_2600(31) = 30
        InitValue_Config_2600(32) = 4095
        InitValue_Config_2600(33) = 0
        InitValue_Config_2600(34) = 0
        InitValue_Config_2600(35) = 0
        InitValue_Config_2600(36) = 1
        InitValue_Config_2600(37) = 1
        InitValue_Config_2600(38) = 0
        InitValue_Config_2600(39) = 0
        InitValue_Config_2600(40) = 30
        InitValue_Config_2600(41) = 4095
        InitValue_Config_2600(42) = 0
        InitValue_Config_2600(43) = 0
        InitValue_Config_2600(44) = 0
        InitValue_Config_2600(45) = 1
        InitValue_Config_2600(46) = 1
        InitValue_Config_2600(47) = 0
        InitValue_Config_2600(48) = 0
        InitValue_Config_2600(49) = 30
        InitValue_Config_2600(50) = 4095
        InitValue_Config_2600(51) = 0
        InitValue_Config_2600(52) = 0
        InitValue_Config_2600(53) = 0
        InitValue_Config_2600(54) = 1
        InitValue_Config_2600(55) = 1
        InitValue_Config_2600(56) = 0
        InitValue_Config_2600(57) = 0
        InitValue_Config_2600(58) = 30
        InitValue_Config_2600(59) = 4095
        InitValue_Config_2600(60) = 0
        InitValue_Config_2600(61) = 0
        InitValue_Config_2600(62) = 0
        InitValue_Config_2600(63) = 1
        InitValue_Config_2600(64) = 1
        InitValue_Config_2600(65) = 0
        InitValue_Config_2600(66) = 0
        InitValue_Config_2600(67) = 30
        InitValue_Config_2600(68) = 4095
        InitValue_Config_2600(69) = 0
        InitValue_Config_2600(70) = 0
        InitValue_Config_2600(71) = 0
        InitValue_Config_2600(72) = 1
        InitValue_Config_2600(73) = 1
        InitValue_Config_2600(74) = 0
        InitValue_Config_2600(75) = 0
        InitValue_Config_2600(76) = 30
        InitValue_Config_2600(77) = 4095

        ' The 2800 table marks indices 14 to 16 and 27 to 30 with &HFFFF, and 500 appears at
        ' indices 1 to 3.
        InitValue_Config_2800(0) = 1
        InitValue_Config_2800(1) = 500
        InitValue_Config_2800(2) = 500
        InitValue_Config_2800(3) = 500
        InitValue_Config_2800(4) = 200
        InitValue_Config_2800(5) = 200
        InitValue_Config_2800(6) = 1
        InitValue_Config_2800(7) = 120
        InitValue_Config_2800(8) = 0
        InitValue_Config_2800(9) = 0
        InitValue_Config_2800(10) = 10
        InitValue_Config_2800(11) = 36
        InitValue_Config_2800(12) = 0
        InitValue_Config_2800(13) = 300
        InitValue_Config_2800(14) = &HFFFF
        InitValue_Config_2800(15) = &HFFFF
        InitValue_Config_2800(16) = &HFFFF
        InitValue_Config_2800(17) = 0
        InitValue_Config_2800(18) = 90
        InitValue_Config_2800(19) = 5
        InitValue_Config_2800(20) = 100
        InitValue_Config_2800(21) = 1
        InitValue_Config_2800(22) = 0
        InitValue_Config_2800(23) = 50
        InitValue_Config_2800(24) = 5
        InitValue_Config_2800(25) = 3
        InitValue_Config_2800(26) = 0
        InitValue_Config_2800(27) = &HFFFF
        InitValue_Config_2800(28) = &HFFFF
        InitValue_Config_2800(29) = &HFFFF
        InitValue_Config_2800(30) = &HFFFF

        ' Among the first twenty words of the 3000 table, only index 0 (value 1) and index 2
        ' (value 8) are nonzero; indices 20 to 23 hold &HFFFF.
        InitValue_Config_3000(0) = 1
        InitValue_Config_3000(1) = 0
        InitValue_Config_3000(2) = 8
        InitValue_Config_3000(3) = 0
        InitValue_Config_3000(4) = 0
        InitValue_Config_3000(5) = 0
        InitValue_Config_3000(6) = 0
        InitValue_Config_3000(7) = 0
        InitValue_Config_3000(8) = 0
        InitValue_Config_3000(9) = 0
        InitValue_Config_3000(10) = 0
        InitValue_Config_3000(11) = 0
        InitValue_Config_3000(12) = 0
        InitValue_Config_3000(13) = 0
        InitValue_Config_3000(14) = 0
        InitValue_Config_3000(15) = 0
        InitValue_Config_3000(16) = 0
        InitValue_Config_3000(17) = 0
        InitValue_Config_3000(18) = 0
        InitValue_Config_3000(19) = 0
        InitValue_Config_3000(20) = &HFFFF
        InitValue_Config_3000(21) = &HFFFF
        InitValue_Config_3000(22) = &HFFFF
        InitValue_Config_3000(23) = &HFFFF

        ' In the 3200 table, every nonzero word before index 28 sits at an odd index (1, 3, 5, 7,
        ' 9, 11, 13, 15, 25, 27), with zero at each even index. Index 28 holds 1, and indices 29
        ' to 59 are all zero.
        InitValue_Config_3200(0) = 0
        InitValue_Config_3200(1) = 49
        InitValue_Config_3200(2) = 0
        InitValue_Config_3200(3) = 52
        InitValue_Config_3200(4) = 0
        InitValue_Config_3200(5) = 35
        InitValue_Config_3200(6) = 0
        InitValue_Config_3200(7) = 37
        InitValue_Config_3200(8) = 0
        InitValue_Config_3200(9) = 1
        InitValue_Config_3200(10) = 0
        InitValue_Config_3200(11) = 32
        InitValue_Config_3200(12) = 0
        InitValue_Config_3200(13) = 1
        InitValue_Config_3200(14) = 0
        InitValue_Config_3200(15) = 11
        InitValue_Config_3200(16) = 0
        InitValue_Config_3200(17) = 0
        InitValue_Config_3200(18) = 0
        InitValue_Config_3200(19) = 0
        InitValue_Config_3200(20) = 0
        InitValue_Config_3200(21) = 0
        InitValue_Config_3200(22) = 0
        InitValue_Config_3200(23) = 0
        InitValue_Config_3200(24) = 0
        InitValue_Config_3200(25) = 23
        InitValue_Config_3200(26) = 0
        InitValue_Config_3200(27) = 25
        InitValue_Config_3200(28) = 1
        InitValue_Config_3200(29) = 0
        InitValue_Config_3200(30) = 0
        InitValue_Config_3200(31) = 0
        InitValue_Config_3200(32) = 0
        InitValue_Config_3200(33) = 0
        InitValue_Config_3200(34) = 0
        InitValue_Config_3200(35) = 0
        InitValue_Config_3200(36) = 0
        InitValue_Config_3200(37) = 0
        InitValue_Config_3200(38) = 0
        InitValue_Config_3200(39) = 0
        InitValue_Config_3200(40) = 0
        InitValue_Config_3200(41) = 0
        InitValue_Config_3200(42) = 0
        InitValue_Config_3200(43) = 0
        InitValue_Config_3200(44) = 0
        InitValue_Config_3200(45) = 0
        InitValue_Config_3200(46) = 0
        InitValue_Config_3200(47) = 0
        InitValue_Config_3200(48) = 0
        InitValue_Config_3200(49) = 0
        InitValue_Config_3200(50) = 0
        InitValue_Config_3200(51) = 0
        InitValue_Config_3200(52) = 0
        InitValue_Config_3200(53) = 0
        InitValue_Config_3200(54) = 0
        InitValue_Config_3200(55) = 0
        InitValue_Config_3200(56) = 0
        InitValue_Config_3200(57) = 0
        InitValue_Config_3200(58) = 0
        InitValue_Config_3200(59) = 0

        ' In the 3400 table, indices 15 to 34 (twenty words) all hold 8224, and indices 4 and 11
        ' to 14 hold &HFFFF.
        InitValue_Config_3400(0) = 0        '布尔量
        InitValue_Config_3400(1) = 1
        InitValue_Config_3400(2) = 0
        InitValue_Config_3400(3) = 1234
        InitValue_Config_3400(4) = &HFFFF
        InitValue_Config_3400(5) = 2
        InitValue_Config_3400(6) = 2
        InitValue_Config_3400(7) = 0
        InitValue_Config_3400(8) = 0
        InitValue_Config_3400(9) = 5
        InitValue_Config_3400(10) = 0
        InitValue_Config_3400(11) = &HFFFF
        InitValue_Config_3400(12) = &HFFFF
        InitValue_Config_3400(13) = &HFFFF
        InitValue_Config_3400(14) = &HFFFF
        InitValue_Config_3400(15) = 8224
        InitValue_Config_3400(16) = 8224
        InitValue_Config_3400(17) = 8224
        InitValue_Config_3400(18) = 8224
        InitValue_Config_3400(19) = 8224
        InitValue_Config_3400(20) = 8224
        InitValue_Config_3400(21) = 8224
        InitValue_Config_3400(22) = 8224
        InitValue_Config_3400(23) = 8224
        InitValue_Config_3400(24) = 8224
        InitValue_Config_3400(25) = 8224
        InitValue_Config_3400(26) = 8224
        InitValue_Config_3400(27) = 8224
        InitValue_Config_3400(28) = 8224
        InitValue_Config_3400(29) = 8224
        InitValue_Config_3400(30) = 8224
        InitValue_Config_3400(31) = 8224
        InitValue_Config_3400(32) = 8224
        InitValue_Config_3400(33) = 8224
        InitValue_Config_3400(34) = 8224

        ' Config_string belongs to Define_600R, not to any BigConfig table. Both description
        ' strings are reset here, between the 3400 and 3600 tables, so a repeated call discards
        ' any text set earlier.
        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""

        ' Every value in the 3600 table is at most &HFF, so each word carries only a low-byte
        ' value; indices 24 to 65 are zero.
        InitValue_Config_3600(0) = 1              '通讯参数
        InitValue_Config_3600(1) = 0
        InitValue_Config_3600(2) = &HC0
        InitValue_Config_3600(3) = &HA8
        InitValue_Config_3600(4) = 0
        InitValue_Config_3600(5) = 100
        InitValue_Config_3600(6) = 0
        InitValue_Config_3600(7) = 8
        InitValue_Config_3600(8) = &HDC
        InitValue_Config_3600(9) = &HD4
        InitValue_Config_3600(10) = &HAA
        InitValue_Config_3600(11) = 2
        InitValue_Config_3600(12) = &HFF
        InitValue_Config_3600(13) = &HFF
        InitValue_Config_3600(14) = &HFF
        InitValue_Config_3600(15) = 0
        InitValue_Config_3600(16) = &HC0
        InitValue_Config_3600(17) = &HA8
        InitValue_Config_3600(18) = 0
        InitValue_Config_3600(19) = 2
        InitValue_Config_3600(20) = &HD3
        InitValue_Config_3600(21) = &H8A
        InitValue_Config_3600(22) = &H18
        InitValue_Config_3600(23) = &H42
        InitValue_Config_3600(24) = 0
        InitValue_Config_3600(25) = 0
        InitValue_Config_3600(26) = 0
        InitValue_Config_3600(27) = 0
        InitValue_Config_3600(28) = 0
        InitValue_Config_3600(29) = 0
        InitValue_Config_3600(30) = 0
        InitValue_Config_3600(31) = 0
        InitValue_Config_3600(32) = 0
        InitValue_Config_3600(33) = 0
        InitValue_Config_3600(34) = 0
        InitValue_Config_3600(35) = 0
        InitValue_Config_3600(36) = 0
        InitValue_Config_3600(37) = 0
        InitValue_Config_3600(38) = 0
        InitValue_Config_3600(39) = 0
        InitValue_Config_3600(40) = 0
        InitValue_Config_3600(41) = 0
        InitValue_Config_3600(42) = 0
        InitValue_Config_3600(43) = 0
        InitValue_Config_3600(44) = 0
        InitValue_Config_3600(45) = 0
        InitValue_Config_3600(46) = 0
        InitValue_Config_3600(47) = 0
        InitValue_Config_3600(48) = 0
        InitValue_Config_3600(49) = 0
        InitValue_Config_3600(50) = 0
        InitValue_Config_3600(51) = 0
        InitValue_Config_3600(52) = 0
        InitValue_Config_3600(53) = 0
        InitValue_Config_3600(54) = 0
        InitValue_Config_3600(55) = 0
        InitValue_Config_3600(56) = 0
        InitValue_Config_3600(57) = 0
        InitValue_Config_3600(58) = 0
        InitValue_Config_3600(59) = 0
        InitValue_Config_3600(60) = 0
        InitValue_Config_3600(61) = 0
        InitValue_Config_3600(62) = 0
        InitValue_Config_3600(63) = 0
        InitValue_Config_3600(64) = 0
        InitValue_Config_3600(65) = 0

        ' Each constructor gets the table, its block address, a word count equal to the table
        ' length (upper bound plus one, for example 34 + 1 = 35 here) and a name formed as
        ' "Config_" plus the block suffix.
        BigConfig_2000 = New BigConfig(InitValue_Config_2000, Addr_Config_2000, 35, "Config_2000")
        BigConfig_2200 = New BigConfig(InitValue_Config_2200, Addr_Config_2200, 32, "Config_2200")
        BigConfig_2400 = New BigConfig(InitValue_Config_2400, Addr_Config_2400, 21, "Config_2400")
        BigConfig_2600 = New BigConfig(InitValue_Config_2600, Addr_Config_2600, 78, "Config_2600")
        BigConfig_2800 = New BigConfig(InitValue_Config_2800, Addr_Config_2800, 31, "Config_2800")
        BigConfig_3000 = New BigConfig(InitValue_Config_3000, Addr_Config_3000, 24, "Config_3000")
        BigConfig_3200 = New BigConfig(InitValue_Config_3200, Addr_Config_3200, 60, "Config_3200")
        BigConfig_3400 = New BigConfig(InitValue_Config_3400, Addr_Config_3400, 35, "Config_3400")
        ' This block uses the literal &HE10 for its address instead of an Addr_Config_* name.
        ' &HE10 is 14 × 256 + 16 = 3600 in decimal, and the word count 66 equals the 3600 table's
        ' upper bound 65 plus one.
        BigConfig_3600 = New BigConfig(InitValue_Config_3600, &HE10, 66, "Config_3600")
    End Sub

End Module
