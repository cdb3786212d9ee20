Imports System.Reflection
Imports NorleNix

''' <summary>004_NorleNix: the picture editor and the Modbus TCP link.</summary>
Public Class NorleNixTests

    Private Shared Sub Mouse(ByVal pb As PictureBox, ByVal ev As String, ByVal b As MouseButtons, ByVal x As Integer, ByVal y As Integer)
        ' OnMouseDown, OnMouseClick and OnMouseUp are protected, so they are called through
        ' reflection. Each one raises the PictureBox handlers with one click at (x, y) and no
        ' wheel movement.
        GetType(Control).GetMethod("On" & ev, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pb, New Object() {New MouseEventArgs(b, 1, x, y, 0)})
    End Sub

    Private Shared Sub Click(ByVal f As Form, ByVal name As String)
        CType(f.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub Frm_EditPic_GivesBackThePictureDrawn()
        ' Cleared so that the bitmap read at the end can only be the one the dialog handed back.
        PicDefine.selectPic = Nothing
        Dim f As New Frm_EditPic
        f.Show()
        Dim pb = CType(f.Controls.Find("PictureBox1", True)(0), PictureBox)
        For Each p As Point In {New Point(5, 7), New Point(9, 2)}   ' cells 8 px wide
            ' Cell (5, 7) is hit at pixel (43, 59), 3 px inside its 8 px cell. Down, click and up
            ' come in the order of a real click.
            Mouse(pb, "MouseDown", MouseButtons.Left, p.X * 8 + 3, p.Y * 8 + 3)
            Mouse(pb, "MouseClick", MouseButtons.Left, p.X * 8 + 3, p.Y * 8 + 3)
            Mouse(pb, "MouseUp", MouseButtons.Left, p.X * 8 + 3, p.Y * 8 + 3)
        Next
        Click(f, "Button8")          ' undo both cells, then redo both
        Click(f, "Button8")
        ' After two undos nothing is left to undo, so Button8 is disabled. In the same way, after
        ' two redos Button9 is disabled.
        Assert.False(CType(f.Controls.Find("Button8", True)(0), Button).Enabled)
        Click(f, "Button9")
        Click(f, "Button9")
        Assert.False(CType(f.Controls.Find("Button9", True)(0), Button).Enabled)
        Click(f, "Button2")          ' OK
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Dim bmp As Bitmap = PicDefine.selectPic
        Assert.Equal(New Size(132, 64), bmp.Size)
        ' The result has one pixel per cell, so cell (5, 7) is pixel (5, 7). Its neighbour (6, 7)
        ' was not clicked and stays white.
        Assert.Equal(Color.Black.ToArgb, bmp.GetPixel(5, 7).ToArgb)
        Assert.Equal(Color.Black.ToArgb, bmp.GetPixel(9, 2).ToArgb)
        Assert.Equal(Color.White.ToArgb, bmp.GetPixel(6, 7).ToArgb)
    End Sub

    <Fact>
    Public Sub ModbusTCP_TakesAReplyThatComesInTwoSegments()
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint when the
        ' client is built.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim reply As Byte() = {0, 3, 0, 0, 0, 5, 0, 3, 2, &H12, &H34}
        Dim device = Threading.Tasks.Task.Run(Sub()
                                                  Using s = l.AcceptSocket()
                                                      ' Three requests arrive in turn: the write first,
                                                      ' then the asynchronous read, then the synchronous
                                                      ' read.
                                                      For i = 1 To 3
                                                          ' One Receive is taken per request, into a 64-byte
                                                          ' buffer.
                                                          Dim req(63) As Byte
                                                          s.Receive(req)
                                                          If i = 1 Then                 ' function 10: a short reply, whole
                                                              s.Send(New Byte() {0, 10, 0, 0, 0, 7, 1, 10, 8, 3, &HF0, 0, 4})
                                                              Continue For
                                                          End If
                                                          ' The 11-byte reply goes out as 5 bytes and then,
                                                          ' after 200 ms, the other 6, so the client has to
                                                          ' join two receives.
                                                          s.Send(reply, 5, Net.Sockets.SocketFlags.None)
                                                          Threading.Thread.Sleep(200)
                                                          s.Send(reply, 5, reply.Length - 5, Net.Sockets.SocketFlags.None)
                                                      Next
                                                  End Using
                                              End Sub)
        Dim c As New ModbusTCP("127.0.0.1", CType(l.LocalEndpoint, Net.IPEndPoint).Port)
        Assert.True(c.Connect())
        ' Polls every 10 ms until no connect is pending and the last read succeeded, or until time
        ' runs out. It does not fail by itself; the asserts do.
        Dim wait = Sub(seconds As Double)
                       Dim t = Now.AddSeconds(seconds)
                       While (c.AsynConnecting Or Not c.ReadSuccess) And Now < t
                           Threading.Thread.Sleep(10)
                       End While
                   End Sub
        wait(1)
        c.WriteAsyncData(&H803F000, 4, 10, New Byte() {1, 10, 8, 3, &HF0, 0, 4, 1, 2, 3, 4, 0, 0})
        wait(1)
        ' This read is answered in two parts, and up to 5 s are allowed for the 200 ms gap.
        c.WriteAsyncData(500, 1, 3)
        wait(5)
        ' ReadData holds only the two data bytes at the end of the reply.
        Assert.Equal(New Byte() {&H12, &H34}, c.ReadData)
        Dim d As Byte() = Nothing
        ' The synchronous path is the third request and gets the same split reply.
        Assert.True(c.WriteSyncData(500, 1, 3))
        Assert.True(c.ReadSyncData(d))
        Assert.Equal(New Byte() {&H12, &H34}, d)
        c.DisConnect()
        l.Stop()
    End Sub

End Class
