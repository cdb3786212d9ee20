' USB_HID_600R: a STAND-IN for the controller's USB HID device (compiled into NorleNix from stubs/). It carries each
' report, an RTU frame with its CRC, to the device stand-in's RTU port over loopback TCP ("localhost", IPv4) and hands
' back the reply. A USB link names no slave: the report goes on as address 0, which the device answers whatever its
' module address. Port: the stand-in's RTU port, set from the settings file.
Imports System.Net.Sockets

Public Class USB_HID_600R
    Public Shared Port As Integer = 5020
    Private Shared 连接 As TcpClient
    Private Shared ReadOnly 收到 As New List(Of Byte)

    Public Shared ReadOnly Property IsOpen As Boolean
        Get
            Return 连接 IsNot Nothing AndAlso 连接.Connected
        End Get
    End Property

    Public Shared Function Open() As Boolean
        Close()
        Try
            连接 = New TcpClient(AddressFamily.InterNetwork)
            连接.NoDelay = True
            连接.Connect("localhost", Port)
            Return True
        Catch ex As Exception
            Close()
            Return False
        End Try
    End Function

    Public Shared Sub Close()
        If 连接 IsNot Nothing Then 连接.Close()
        连接 = Nothing
        收到.Clear()
    End Sub

    ''' <summary>Sends one report; gives the bytes written, 0 on failure. A reply left from an earlier report is dropped.</summary>
    Public Shared Function WriteReport(ByVal data As Byte()) As Integer
        If Not IsOpen Then Return 0
        Try
            收取()
            收到.Clear()
            Dim f = CType(data.Clone(), Byte())
            f(0) = 0
            Common.CRCL = &HFF : Common.CRCH = &HFF
            For i = 0 To f.Length - 3
                Common.Calc_CRC(f(i))
            Next
            f(f.Length - 2) = Common.CRCL : f(f.Length - 1) = Common.CRCH
            Return 连接.Client.Send(f)
        Catch ex As Exception
            Close()
            Return 0
        End Try
    End Function

    ''' <summary>Does not wait: True once the caller's whole buf.Length has arrived, copied into buf in place.</summary>
    Public Shared Function ReadReport(ByVal buf As Byte()) As Boolean
        If Not IsOpen Then Return False
        Try
            收取()
        Catch ex As Exception
            Close()
            Return False
        End Try
        If 收到.Count < buf.Length Then Return False
        收到.CopyTo(0, buf, 0, buf.Length)
        收到.RemoveRange(0, buf.Length)
        Return True
    End Function

    Private Shared Sub 收取()
        Dim n = 连接.Client.Available
        If n = 0 Then Return
        Dim b(n - 1) As Byte
        n = 连接.Client.Receive(b)
        收到.AddRange(b.Take(n))
    End Sub
End Class
