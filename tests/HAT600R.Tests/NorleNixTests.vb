Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports NorleNix

''' <summary>004_NorleNix: the TCP link and the picture editor.</summary>
Public Class NorleNixTests

    Private Shared Function Wait(ByVal c As ModbusTCP) As Boolean
        Dim t As DateTime = Now
        While Not c.ReadSuccess AndAlso (Now - t).TotalMilliseconds < 2000
            Threading.Thread.Sleep(10)
        End While
        Return c.ReadSuccess
    End Function

    <Fact>
    Public Sub ModbusTCP_FramesARegisterReadAndHandsBackTheReply()
        Dim srv As New TcpListener(IPAddress.Loopback, 0)
        srv.Start()
        Try
            Dim c As New ModbusTCP("127.0.0.1", CUShort(CType(srv.LocalEndpoint, IPEndPoint).Port))
            Assert.True(c.Connect())
            Using s As Socket = srv.AcceptSocket()
                c.WriteAsyncData(9916, 1, 3)
                Dim req(11) As Byte
                Assert.Equal(12, s.Receive(req))
                Assert.Equal(New Byte() {0, 3, 0, 0, 0, 6, 0, 3, &H26, &HBC, 0, 1}, req)
                s.Send(New Byte() {0, 3, 0, 0, 0, 5, 0, 3})   ' the reply in two segments
                Threading.Thread.Sleep(100)
                s.Send(New Byte() {2, 0, 223})
                Assert.True(Wait(c))
                Assert.Equal(New Byte() {0, 223}, c.ReadData)
                s.Shutdown(SocketShutdown.Both)                  ' link dropped: a read fails
                c.WriteAsyncData(9916, 1, 3)
                Assert.False(Wait(c))
            End Using
            c.DisConnect()
        Finally
            srv.Stop()
        End Try
    End Sub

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
        Click(f, "Button8")          ' undo the second cell, redo it: the newest drawing is back
        Click(f, "Button9")
        Click(f, "Button2")          ' OK
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Dim bmp As Bitmap = PicDefine.selectPic
        Assert.Equal(New Size(132, 64), bmp.Size)
        Assert.Equal(Color.Black.ToArgb, bmp.GetPixel(5, 7).ToArgb)
        Assert.Equal(Color.Black.ToArgb, bmp.GetPixel(9, 2).ToArgb)
        Assert.Equal(Color.White.ToArgb, bmp.GetPixel(6, 7).ToArgb)
    End Sub

End Class
