''' <summary>
''' 公共函数:通讯日志与寄存器有符号转换。
''' </summary>
Public Module SharedFun

    ''' <summary>
    ''' 字节数组转十六进制字符串,如 "01 03 00 00 00 0A C5 CD"。Nothing 或空数组返回 ""。
    ''' </summary>
    Public Function ByteArray2HexString(ByVal data As Byte()) As String
        If data Is Nothing OrElse data.Length = 0 Then Return ""
        Return BitConverter.ToString(data).Replace("-", " ")
    End Function

    ''' <summary>
    ''' 16位寄存器值按补码取有符号数:65535 为 -1。
    ''' </summary>
    Public Function Cint16(ByVal value As UShort) As Short
        If value >= 32768 Then Return CShort(CInt(value) - 65536)
        Return CShort(value)
    End Function

    ''' <summary>
    ''' 两个寄存器拼成的32位值(高位*65536+低位)按补码取有符号数:4294967295 为 -1。
    ''' </summary>
    Public Function Cint32(ByVal value As Double) As Integer
        If value >= 2147483648.0 Then Return CInt(value - 4294967296.0)
        Return CInt(value)
    End Function

End Module
