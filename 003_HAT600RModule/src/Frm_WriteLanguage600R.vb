''' <summary>
''' 写入语言包: a language pack is a text file with one menu string per line. Each line is encoded by
''' WriteZiKu into ZK.MenuString (22 bytes each); WriteLangString then lets Main_BigCycle's 写标准文本
''' step write it to the controller's flash, after the new glyphs the strings need.
''' </summary>
Public Class Frm_WriteLanguage600R

    Private Sub Frm_WriteLanguage600R_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ' FrmMain maximizes this page and also sets AutoSize; Mono then resizes it without end and the
        ' program hangs. A maximized MDI child keeps the parent's size, as on Windows.
        Me.AutoSize = False
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "*.txt|*.txt|*.*|*.*"
        If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ZK.LanguagePath = dlg.FileName
        ZK.LanguageNameStr = IO.Path.GetFileNameWithoutExtension(dlg.FileName)
        TextBox1.Text = ZK.LanguagePath
        TextBox2.Lines = IO.File.ReadAllLines(dlg.FileName)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ComCmd.WriteLangString Then Exit Sub
        ZK.WriteNewChinese = False
        ZK.MenuString = ""
        For Each 文本 As String In TextBox2.Lines
            WriteZiKu(文本)
        Next
        ' Before version 1.6 the new characters go to flash first (WorkNum_写清空Ucode, 写汉字); from 1.6 on
        ' writeLanguage writes the glyphs collected in AddFontStr after the strings.
        If Integer.Parse(ContrMonitorSofVersion.Replace("V", "").Replace(".", "")) < 16 Then
            ComCmd.WriteClearFlash = ZK.WriteNewChinese
        Else
            NewLangString_WriteZk = Len(AddFontStr) > AddFontUum
        End If
        ComCmd.WriteLangString = True
    End Sub

    Private Sub Linguister()
        If Language = _Language.简体中文 Then
            Me.Text = "写入语言包"
            Button1.Text = "打开"
            Button2.Text = "写入"
        ElseIf Language = _Language.繁体中文 Then
            Me.Text = "寫入語言包"
            Button1.Text = "打開"
            Button2.Text = "寫入"
        Else
            Me.Text = "Language pack"
            Button1.Text = "Open"
            Button2.Text = "Write"
        End If
    End Sub
End Class
