''' <summary>
''' The notice held in Common.warnFrm while the start-up picture goes to the controller.
''' </summary>
Public Class Frm_DownLoadPic
    Inherits System.Windows.Forms.Form
    Private Label1 As New Label

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(300, 70)
        Label1.SetBounds(16, 24, 270, 24)
        Me.Controls.Add(Label1)
    End Sub

    Private Sub Frm_DownLoadPic_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Select Case Common.Language
            Case Common._Language.简体中文
                Label1.Text = "正在下载开机画面，请勿断电…"
            Case Common._Language.繁体中文
                Label1.Text = "正在下載開機畫面，請勿斷電…"
            Case Else
                Label1.Text = "Downloading the start-up picture, keep the power on..."
        End Select
    End Sub
End Class
