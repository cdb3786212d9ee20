''' <summary>
''' 密码输入框:输入的密码与控制器密码 DevicePassword 相同时 DialogResult 为 OK,否则为 Cancel。
''' 调用者在 ShowDialog 之前把读到的控制器密码放入 DevicePassword。
''' </summary>
Public Class InPW
    ''' <summary>
    ''' Shared, so the value placed before ShowDialog serves every instance; Button2_Click compares
    ''' the input against it.
    ''' </summary>
    Public Shared DevicePassword As UShort ''控制器密码

    Private Sub InPW_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Common.inPw 重复使用,每次显示都清空输入框
        If Me.Visible Then
            ' Labels are reset on each showing, so a language change made since the last one
            ' applies.
            Linguister()
            TextBox1.Text = ""
            TextBox1.Focus()
        End If
    End Sub
    'Cancel
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    'OK
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim pw As UShort
        ' Text that is not a whole number from 0 to 65535, such as "abc" or "70000", fails
        ' TryParse and counts as a wrong password; "0123" parses as 123 and matches a password of
        ' 123.
        If UShort.TryParse(TextBox1.Text, pw) AndAlso pw = DevicePassword Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any language other than the two Chinese settings falls to English.
    ''' </summary>
    Public Sub Linguister()
        If Common.Language = Common._Language.简体中文 Then
            Me.Text = "密码"
            Label1.Text = "请输入密码"
            Button2.Text = "确定"
            Button1.Text = "取消"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.Text = "密碼"
            Label1.Text = "請輸入密碼"
            Button2.Text = "確定"
            Button1.Text = "取消"
        Else
            Me.Text = "Password"
            Label1.Text = "Please enter password"
            Button2.Text = "Ok"
            Button1.Text = "Cancel"
        End If
    End Sub
End Class
