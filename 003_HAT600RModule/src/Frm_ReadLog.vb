''' <summary>
''' 曲线分析: the curves of one black-box record. Frm_Data hands in Points (Double(12, n - 1)) through
''' Tag; row i is the series Display_Item_C(i) and column j the sample j + 1. Each checked series is
''' drawn over the whole height between its own minimum and maximum, as V, A, Hz, kW and PF differ.
''' </summary>
Public Class Frm_ReadLog
    Dim 曲线(,) As Double
    Dim 颜色() As Color = {Color.Gold, Color.Green, Color.Red, Color.Orange, Color.Lime, Color.Magenta, Color.Blue, Color.Cyan, Color.Purple, Color.Brown, Color.Olive, Color.Black, Color.Gray}

    Private Sub Frm_ReadLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        曲线 = Me.Tag
        Linguister()
        For i As Integer = 0 To Display_Item_C.Length - 1
            CheckedListBox1.Items.Add(Display_Item_C(i), True)
        Next
    End Sub

    Private Sub CheckedListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        ' The check state changes after this event, so the curves are redrawn afterwards.
        Me.BeginInvoke(New MethodInvoker(AddressOf PictureBox1.Invalidate))
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim w As Single = PictureBox1.Width - 20, h As Single = PictureBox1.Height - 20
        e.Graphics.DrawRectangle(Pens.Gray, 10, 10, w, h)
        If 曲线 Is Nothing OrElse 曲线.GetLength(1) < 2 Then Exit Sub
        Dim n As Integer = 曲线.GetLength(1)
        Dim 行 As Integer = 0
        For Each i As Integer In CheckedListBox1.CheckedIndices
            Dim 最大 As Double = 曲线(i, 0), 最小 As Double = 曲线(i, 0)
            For j As Integer = 1 To n - 1
                最大 = Math.Max(最大, 曲线(i, j))
                最小 = Math.Min(最小, 曲线(i, j))
            Next
            Dim 范围 As Double = IIf(最大 = 最小, 1, 最大 - 最小)
            Dim pts(n - 1) As PointF
            For j As Integer = 0 To n - 1
                pts(j) = New PointF(10 + w * j / (n - 1), CSng(10 + h - h * (曲线(i, j) - 最小) / 范围 * 0.9 - h * 0.05))
            Next
            Using p As New Pen(颜色(i Mod 颜色.Length), 2), b As New SolidBrush(颜色(i Mod 颜色.Length))
                e.Graphics.DrawLines(p, pts)
                e.Graphics.DrawString(Display_Item_C(i) & ": " & 最小 & " ~ " & 最大, PictureBox1.Font, b, 14, 14 + 14 * 行)
            End Using
            行 += 1
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Linguister()
        If Language = _Language.简体中文 Then
            Me.Text = "曲线分析"
            Button1.Text = "退出"
        ElseIf Language = _Language.繁体中文 Then
            Me.Text = "曲線分析"
            Button1.Text = "退出"
        Else
            Me.Text = "Curve"
            Button1.Text = "Exit"
        End If
    End Sub
End Class
