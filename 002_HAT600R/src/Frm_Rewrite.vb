''' <summary>
''' Main_Work.WriteConfig asks here after three failed writes of one register: OK writes it again,
''' Cancel stops the write.
''' </summary>
Public Class Frm_Rewrite
    Inherits System.Windows.Forms.Form
    Private Label1 As New Label
    Private Button1 As New Button
    Private Button2 As New Button

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(300, 120)
        Label1.SetBounds(16, 16, 270, 50)
        Button1.SetBounds(50, 80, 90, 26)
        Button2.SetBounds(160, 80, 90, 26)
        ' Both buttons carry a DialogResult, so the dialog closes without click handlers. Enter
        ' means retry and Esc means cancel.
        Button1.DialogResult = DialogResult.OK
        Button2.DialogResult = DialogResult.Cancel
        Me.AcceptButton = Button1
        Me.CancelButton = Button2
        Me.Controls.AddRange(New Control() {Label1, Button1, Button2})
    End Sub

    Private Sub Frm_Rewrite_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = Common.Info(Common.info_Text.提示)
        Label1.Text = Common.Info(Common.info_Text.写入数据失败)
        ' The title and message come from Common.Info. The button captions are chosen here, and
        ' any language other than the two Chinese ones gets English.
        If Common.Language = Common._Language.简体中文 Then
            Button1.Text = "重试"
            Button2.Text = "取消"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Button1.Text = "重試"
            Button2.Text = "取消"
        Else
            Button1.Text = "Retry"
            Button2.Text = "Cancel"
        End If
    End Sub
End Class
