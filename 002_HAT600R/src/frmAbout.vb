''' <summary>
''' Help > About: the program and its version, and the model and versions of the connected
''' controller.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form
    Private Label1 As New Label
    Private Button1 As New Button

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(340, 170)
        Label1.SetBounds(16, 16, 310, 100)
        Button1.SetBounds(130, 128, 80, 26)
        ' Button1 closes the dialog with OK. AcceptButton lets Enter do the same.
        Button1.DialogResult = DialogResult.OK
        Me.AcceptButton = Button1
        Me.Controls.AddRange(New Control() {Label1, Button1})
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The controller text joins the connected controller's name, software version and version
        ' date with two spaces between each.
        Dim contr As String = Common.ContrMonitorName & "  " & Common.ContrMonitorSofVersion & "  " & Common.ContrMonitorSofVersionDate
        If Common.Language = Common._Language.简体中文 Then
            Me.Text = "关于"
            Button1.Text = "确定"
            ' Application.ProductVersion is this program's assembly product version.
            Label1.Text = "HAT600R 配置软件  V" & Application.ProductVersion & vbCrLf & vbCrLf & "连接的控制器: " & contr
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.Text = "關于"
            Button1.Text = "確定"
            Label1.Text = "HAT600R 配置軟件  V" & Application.ProductVersion & vbCrLf & vbCrLf & "連接的控制器: " & contr
        Else
            ' Any language other than the two Chinese ones gets English.
            Me.Text = "About"
            Button1.Text = "OK"
            Label1.Text = "HAT600R configuration software  V" & Application.ProductVersion & vbCrLf & vbCrLf & "Connected controller: " & contr
        End If
    End Sub
End Class
