' A user control for editing an IPv4 address in four text boxes, with four octet fields and a
' dotted-string field kept in step with the boxes. Keystrokes in any box pass through KeyPress,
' which allows only digits and Backspace and makes Enter or "." jump right. KeyUp jumps right
' after three digits, and KeyDown makes Backspace or Left at the start jump left. TextChanged then
' clamps the value, stores the octet, rebuilds the dotted string and raises IpAddr_ValueChange.
' The Addr1–Addr4 and IpAddress setters only write the boxes and rely on TextChanged to update the
' fields.
Imports System.Net

Public Class IpAddr
    Private _Addr1 As Long = 192 '属性字段
    Private _Addr2 As Long = 168
    Private _Addr3 As Long = 0
    Private _Addr4 As Long = 1

    Public Property Addr1() As Long
        Get
            Addr1 = _Addr1
        End Get
        Set(ByVal vNewValue As Long)
            ' No range check here: setting 300 writes "300", TextChanged rewrites it to "255", and
            ' that second pass stores 255 back into _Addr1.
            _Addr1 = vNewValue
            txtIp1.Text = _Addr1
        End Set
    End Property

    Public Property Addr2() As Long
        Get
            Addr2 = _Addr2
        End Get
        Set(ByVal vNewValue As Long)
            _Addr2 = vNewValue
            txtIp2.Text = _Addr2
        End Set
    End Property

    Public Property Addr3() As Long
        Get
            Addr3 = _Addr3
        End Get
        Set(ByVal vNewValue As Long)
            _Addr3 = vNewValue
            txtIp3.Text = _Addr3
        End Set
    End Property

    Public Property Addr4() As Long
        Get
            Addr4 = _Addr4
        End Get
        Set(ByVal vNewValue As Long)
            _Addr4 = vNewValue
            txtIp4.Text = _Addr4
        End Set
    End Property

    ''' <summary>
    ''' Holds the dotted form; it stays Nothing until the setter or TextChanged assigns it.
    ''' </summary>
    Private _IpAddress As String
    Public Property IpAddress() As String
        Get
            Return (_IpAddress)
        End Get

        Set(ByVal value As String)
            ' On a parse error or an address that is not IPv4 a message box appears and _IpAddress
            ' keeps its previous value.
            Try
                Dim ipad As System.Net.IPAddress
                ipad = System.Net.IPAddress.Parse(value)
                ' IPAddress.Parse also accepts IPv6, so rejecting non-InterNetwork results
                ' guarantees the four-part split below.
                If ipad.AddressFamily <> System.Net.Sockets.AddressFamily.InterNetwork Then Throw New FormatException(value)
                Dim sp As String() = ipad.ToString.Split(New Char() {"."c})
                txtIp1.Text = sp(0)
                txtIp2.Text = sp(1)
                txtIp3.Text = sp(2)
                txtIp4.Text = sp(3)
                _IpAddress = ipad.ToString
            Catch ex As Exception
                MsgBox("Ip Error")
            End Try
        End Set
    End Property


    ''' <summary>
    ''' Writing the boxes fires TextChanged, which recomputes the fields and raises the change
    ''' event.
    ''' </summary>
    Private Sub IpAddr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '加载属性中的IP地址
        txtIp1.Text = _Addr1
        txtIp2.Text = _Addr2
        txtIp3.Text = _Addr3
        txtIp4.Text = _Addr4
    End Sub

    Private Sub txtIp1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIp1.KeyPress, txtIp2.KeyPress, txtIp3.KeyPress, txtIp4.KeyPress

        '如果用户按下回车键或"."
        If e.KeyChar = ChrW(13) Or e.KeyChar = "." Then
            '取消Windows本应对此按键进行的处理，改为由我们自定义的代码来处理
            e.Handled = True
            ' sender is Object, so .name is resolved late-bound; txtIp4 has no case, so Enter or
            ' "." there is swallowed and focus stays put.
            Select Case sender.name
                Case txtIp1.Name
                    txtIp2.Focus()
                    txtIp2.SelectAll()
                Case txtIp2.Name
                    txtIp3.Focus()
                    txtIp3.SelectAll()
                Case txtIp3.Name
                    txtIp4.Focus()
                    txtIp4.SelectAll()
            End Select


            '判断按键是否为数字
        ElseIf Asc(e.KeyChar) >= Asc("0") AndAlso Asc(e.KeyChar) <= Asc("9") Then
        Else

            '如果按键不是回退键及"."
            If Asc(e.KeyChar) <> 8 AndAlso Asc(e.KeyChar) <> Asc(".") Then
                '取消Windows本应对此按键进行的处理
                e.Handled = True
            End If

        End If


    End Sub

    Private Sub txtIp1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIp1.KeyUp, txtIp2.KeyUp, txtIp3.KeyUp, txtIp4.KeyUp
        ' 96–105 are the numeric keypad digits and 48–57 the top-row digits.
        If (e.KeyValue >= 96 And e.KeyValue <= 105) Or (e.KeyValue >= 48 And e.KeyValue <= 57) Then '如果按键是0～9
            If Len(sender.text) >= 3 And e.KeyValue <> 8 Then
                '如果当前文本已大于或等于3个字符
                Select Case sender.name
                    Case txtIp1.Name
                        txtIp2.Focus()
                        txtIp2.SelectAll()
                    Case txtIp2.Name
                        txtIp3.Focus()
                        txtIp3.SelectAll()
                    Case txtIp3.Name
                        txtIp4.Focus()
                        txtIp4.SelectAll()
                End Select
            End If
        End If

    End Sub

    Private Sub txtIp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIp1.KeyDown, txtIp2.KeyDown, txtIp3.KeyDown, txtIp4.KeyDown
        ' 8 is Backspace and 37 is Left; keypad digits pass this test but the inner test still
        ' needs 8 or 37 to move.
        If (e.KeyValue >= 96 And e.KeyValue <= 105) Or e.KeyValue = 8 Or e.KeyValue = 37 Then
            ' Example: caret at position 0 in txtIp3, Backspace moves focus to txtIp2 with the
            ' caret after its last digit.
            If (Len(sender.text) = 0 Or sender.SelectionStart = 0) And (e.KeyValue = 8 Or e.KeyValue = 37) Then
                Select Case sender.name
                    Case txtIp2.Name
                        txtIp1.Focus()
                        txtIp1.SelectionStart = Len(txtIp1.Text)
                    Case txtIp3.Name
                        txtIp2.Focus()
                        txtIp2.SelectionStart = Len(txtIp2.Text)
                    Case txtIp4.Name
                        txtIp3.Focus()
                        txtIp3.SelectionStart = Len(txtIp3.Text)
                End Select

            End If
        End If
    End Sub

    Private Sub txtIp1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIp1.TextChanged, txtIp2.TextChanged, txtIp3.TextChanged, txtIp4.TextChanged

        '检测数据正确性
        If Val(sender.text) > 255 Then
            ' Val reads the leading digits, so "300" yields 300; this assignment re-enters the
            ' handler once with "255".
            sender.text = "255"
        End If
        Select Case (sender.name)
            Case txtIp1.Name
                _Addr1 = Val(sender.text)
            Case txtIp2.Name
                _Addr2 = Val(sender.text)
            Case txtIp3.Name
                _Addr3 = Val(sender.text)
            Case txtIp4.Name
                _Addr4 = Val(sender.text)
        End Select
        _IpAddress = _Addr1 & "." & _Addr2 & "." & _Addr3 & "." & _Addr4
        ' Raised on every text change, including the writes from the setters and Load and the
        ' intermediate value before clamping.
        OnIpAddr_ValueChange(e)
    End Sub

#Region "事件处理：事件 事件"

    ''' <summary>
    ''' IP地址值发生改变后发生
    ''' </summary>
    Public Event IpAddr_ValueChange As EventHandler
    ''' <summary>
    ''' 激发事件函数，事件处理调用此函数，引发事件执行
    ''' </summary>
    ''' <param name="e">事件参数</param>
    Protected Overridable Sub OnIpAddr_ValueChange(ByRef e As EventArgs)
        RaiseEvent IpAddr_ValueChange(Me, e)
    End Sub

#End Region


End Class
