''' <summary>
''' Confirms a write of the configuration. The start-up picture can go with it: 编辑开机画面
''' opens Frm_EditPic; with the box ticked, OK puts the picture into Common.PicData (8 rows of
''' bytes, bit k = pixel row 8 × row + k) and sets ComCmd.WritePicture.
''' </summary>
Public Class FrmWarning
    Inherits System.Windows.Forms.Form
    Private Label1 As New Label
    Private CheckBox1 As New CheckBox
    ''' <summary>
    ''' Only Button3 and Button1 have click handlers. Button2 closes the dialog through its
    ''' DialogResult.
    ''' </summary>
    Private WithEvents Button3 As New Button
    Private WithEvents Button1 As New Button
    Private Button2 As New Button

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(380, 150)
        Label1.SetBounds(16, 16, 350, 40)
        CheckBox1.SetBounds(16, 66, 200, 24)
        Button3.SetBounds(226, 64, 140, 26)
        Button1.SetBounds(90, 110, 90, 26)
        Button2.SetBounds(200, 110, 90, 26)
        ' Button1 has no DialogResult, so its click handler must pack the picture first and then
        ' close the dialog itself.
        Button2.DialogResult = DialogResult.Cancel
        Me.CancelButton = Button2
        Me.Controls.AddRange(New Control() {Label1, CheckBox1, Button3, Button1, Button2})
    End Sub

    Private Sub FrmWarning_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = Common.Info(Common.info_Text.警告)
        Label1.Text = Common.Info(Common.info_Text.确认将配置写入模块_非专业人员请勿操作)
        If Common.Language = Common._Language.简体中文 Then
            CheckBox1.Text = "同时写入开机画面"
            Button3.Text = "编辑开机画面…"
            Button1.Text = "确定"
            Button2.Text = "取消"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            CheckBox1.Text = "同時寫入開機畫面"
            Button3.Text = "編輯開機畫面…"
            Button1.Text = "確定"
            Button2.Text = "取消"
        Else
            CheckBox1.Text = "Also write the start-up picture"
            Button3.Text = "Edit picture..."
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        ' The box is ticked only when the picture editor returns OK. Cancelling the editor leaves
        ' the box as it was.
        If New Frm_EditPic().ShowDialog(Me) = DialogResult.OK Then CheckBox1.Checked = True
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' WritePicture is True only when the box is ticked and a picture is selected. A ticked box
        ' with no picture gives False.
        Common.ComCmd.WritePicture = CheckBox1.Checked And PicDefine.selectPic IsNot Nothing
        If Common.ComCmd.WritePicture Then
            ' Each byte is column c of the 8-pixel band r. The picture must be at least
            ' GetLength(1) pixels wide and 8 × GetLength(0) pixels high for GetPixel. For example,
            ' black pixels at y 8 and 10 in band 1 set bits 0 and 2, giving 5.
            For r = 0 To Common.PicData.GetLength(0) - 1
                For c = 0 To Common.PicData.GetLength(1) - 1
                    Dim b As Byte = 0
                    For k = 0 To 7
                        ' The ARGB values are compared exactly, so only fully opaque pure black
                        ' sets a bit.
                        If PicDefine.selectPic.GetPixel(c, r * 8 + k).ToArgb = Color.Black.ToArgb Then b = b Or (1 << k)
                    Next
                    Common.PicData(r, c) = b
                Next
            Next
        End If
        ' Setting DialogResult closes the modal dialog with OK. The write flag is already set at
        ' this point.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
