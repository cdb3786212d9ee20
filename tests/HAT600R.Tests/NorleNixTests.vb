Imports System.Reflection
Imports NorleNix

''' <summary>004_NorleNix: the picture editor.</summary>
Public Class NorleNixTests

    Private Shared Sub Mouse(ByVal pb As PictureBox, ByVal ev As String, ByVal b As MouseButtons, ByVal x As Integer, ByVal y As Integer)
        GetType(Control).GetMethod("On" & ev, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pb, New Object() {New MouseEventArgs(b, 1, x, y, 0)})
    End Sub

    Private Shared Sub Click(ByVal f As Form, ByVal name As String)
        CType(f.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub Frm_EditPic_GivesBackThePictureDrawn()
        PicDefine.selectPic = Nothing
        Dim f As New Frm_EditPic
        f.Show()
        Dim pb = CType(f.Controls.Find("PictureBox1", True)(0), PictureBox)
        For Each p As Point In {New Point(5, 7), New Point(9, 2)}   ' cells 8 px wide
            Mouse(pb, "MouseDown", MouseButtons.Left, p.X * 8 + 3, p.Y * 8 + 3)
            Mouse(pb, "MouseClick", MouseButtons.Left, p.X * 8 + 3, p.Y * 8 + 3)
            Mouse(pb, "MouseUp", MouseButtons.Left, p.X * 8 + 3, p.Y * 8 + 3)
        Next
        Click(f, "Button2")          ' OK
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Dim bmp As Bitmap = PicDefine.selectPic
        Assert.Equal(New Size(132, 64), bmp.Size)
        Assert.Equal(Color.Black.ToArgb, bmp.GetPixel(5, 7).ToArgb)
        Assert.Equal(Color.Black.ToArgb, bmp.GetPixel(9, 2).ToArgb)
        Assert.Equal(Color.White.ToArgb, bmp.GetPixel(6, 7).ToArgb)
    End Sub

End Class
