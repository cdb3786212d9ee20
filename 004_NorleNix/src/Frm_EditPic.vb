Public Class Frm_EditPic
    Private Enum Direction
        top = 0
        bottom = 1
        left = 2
        right = 3
    End Enum
    Private CellSize As Integer = 8
    Private PointArr(131, 63) As Boolean

    Private CurrIndex As Integer = -1
    Private PicWidthCell As Integer = 132 * CellSize
    Private PicHeightCell As Integer = 64 * CellSize
    Private SBColor As Color
    Private IfDraw As Boolean = False

    Private Sub PictureBox1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Dim XX As Integer = e.X \ CellSize
        Dim YY As Integer = e.Y \ CellSize
        If e.Button = Windows.Forms.MouseButtons.Left Then
            SBColor = Color.Black
            ' One snapshot is taken per stroke, before any cell changes, and only when the pressed
            ' cell would change.
            If PointArr(XX, YY) = False Then
                ' Set to -1 so AddRecord does not stop at its CurrIndex = 0 guard. This also
                ' leaves any stepped-back position, so there is nothing newer to step to.
                CurrIndex = -1
                Call AddRecord()
                Button8.Enabled = True
                Button9.Enabled = False
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            SBColor = PictureBox1.BackColor
            If PointArr(XX, YY) = True Then
                CurrIndex = -1
                Call AddRecord()
                Button8.Enabled = True
                Button9.Enabled = False
            End If
        End If
        IfDraw = True
    End Sub
    Private Sub PictureBox1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        IfDraw = False
    End Sub
    Private Sub PictureBox1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If IfDraw = False Then Return
        Call DrawRec(e.X, e.Y)
    End Sub
    Private Sub PictureBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick
        ' A single click may not raise MouseMove, so the pressed cell is drawn here as well.
        Call DrawRec(e.X, e.Y)
    End Sub
    Private Sub DrawRec(ByVal X As Integer, ByVal y As Integer)
        ' This is checked before dividing because integer division truncates toward zero, so X
        ' from -7 to -1 would otherwise map to column 0. MouseMove keeps reporting positions
        ' outside the box while the button is held.
        If X < 0 Or y < 0 Then Return
        Dim XX As Integer = X \ CellSize
        Dim YY As Integer = y \ CellSize
        If XX > 131 Or YY > 63 Then Return
        Dim graph As Graphics = Graphics.FromImage(BMP)
        Dim SB As New SolidBrush(SBColor)
        ' The +1 offset and the CellSize - 1 size keep the dotted grid line visible. With CellSize
        ' 8, cell (2, 3) fills x 17 to 23 and y 25 to 31.
        graph.FillRectangle(SB, CellSize * XX + 1, CellSize * YY + 1, CellSize - 1, CellSize - 1)
        SB.Dispose()
        graph.Dispose()

        PictureBox1.Image = BMP
        If SBColor = Color.Black Then
            PointArr(XX, YY) = True
        Else
            PointArr(XX, YY) = False
        End If
    End Sub

    Private Sub DrawPic()
        ' The grid is drawn first, and the cell fills cover only the cell interiors, so the lines
        ' remain.
        Call DrawTable()
        Dim graph As Graphics = Graphics.FromImage(BMP)
        For i = 0 To 131
            For j = 0 To 63
                If PointArr(i, j) = True Then
                    SBColor = Color.Black
                Else
                    SBColor = PictureBox1.BackColor
                End If
                Dim SB As New SolidBrush(SBColor)
                graph.FillRectangle(SB, CellSize * i + 1, CellSize * j + 1, CellSize - 1, CellSize - 1)
                SB.Dispose()
            Next
        Next
        graph.Dispose()
        PictureBox1.Image = BMP
    End Sub
    Private Sub DrawTable()
        Dim graph As Graphics = Graphics.FromImage(BMP)
        Dim pin As New Pen(Color.Black)
        pin.DashStyle = Drawing2D.DashStyle.Dot
        For i = CellSize To PicHeightCell Step CellSize
            graph.DrawLine(pin, 1, i, PicWidthCell, i)
        Next
        For i = CellSize To PicWidthCell Step CellSize
            graph.DrawLine(pin, i, 1, i, PicHeightCell)
        Next
        pin.Dispose()
        graph.Dispose()
        PictureBox1.Image = BMP
    End Sub
    Private Sub Frm_EditPic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        If PicDefine.selectPic IsNot Nothing Then
            For i = 0 To PointArr.GetLength(0) - 1
                For j = 0 To PointArr.GetLength(1) - 1
                    ' Only exact black counts as a set cell. selectPic must be at least 132 by 64
                    ' pixels or GetPixel throws.
                    If PicDefine.selectPic.GetPixel(i, j).ToArgb = Color.Black.ToArgb Then
                        PointArr(i, j) = True
                    Else
                        PointArr(i, j) = False
                    End If
                Next
            Next
        Else
            ' ReDim without Preserve resets every cell to False.
            ReDim PointArr(131, 63)
        End If
        ' BMP takes the box size of 1056 by 512 pixels, which is 132 × 8 by 64 × 8.
        BMP = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Call DrawPic()
    End Sub
    'Cancel
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    'OK
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Each cell becomes one pixel, and the caller reads PicDefine.selectPic after DialogResult
        ' OK.
        Dim bt As New Bitmap(PointArr.GetLength(0), PointArr.GetLength(1))
        For i = 0 To PointArr.GetLength(0) - 1
            For j = 0 To PointArr.GetLength(1) - 1
                If PointArr(i, j) Then
                    bt.SetPixel(i, j, Color.Black)
                Else
                    bt.SetPixel(i, j, Color.White)
                End If
            Next
        Next
        PicDefine.selectPic = bt
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    'Move Pictuer
    Private Sub MovePic(ByVal direc As Direction)
        ' The state before the shift is recorded so the shift can be stepped back.
        CurrIndex = -1
        Call AddRecord()
        Button8.Enabled = True
        Button9.Enabled = False
        If direc = Direction.top Then
            For i = 0 To 131
                For j = 1 To 63
                    PointArr(i, j - 1) = PointArr(i, j)
                Next
            Next
            For i = 0 To 131
                PointArr(i, 63) = False
            Next
            Call DrawPic()
        ElseIf direc = Direction.bottom Then
            For i = 0 To 131
                For j = 1 To 63
                    ' Rows are copied from the bottom upward so each row is read before it is
                    ' overwritten. The top row is cleared afterwards.
                    PointArr(131 - i, 63 - j + 1) = PointArr(131 - i, 63 - j)
                Next
            Next
            For i = 0 To 131
                PointArr(i, 0) = False
            Next
            Call DrawPic()
        ElseIf direc = Direction.left Then
            For i = 1 To 131
                For j = 0 To 63
                    PointArr(i - 1, j) = PointArr(i, j)
                Next
            Next
            For i = 0 To 63
                PointArr(131, i) = False
            Next
            Call DrawPic()
        ElseIf direc = Direction.right Then
            For i = 1 To 131
                For j = 0 To 63
                    ' Columns are copied from the right leftward for the same reason, and column 0
                    ' is cleared afterwards.
                    PointArr(131 - i + 1, 63 - j) = PointArr(131 - i, 63 - j)
                Next
            Next
            For i = 0 To 63
                PointArr(0, i) = False
            Next
            Call DrawPic()
        End If
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call MovePic(Direction.top)
    End Sub

    'Copy
    Private Sub CopyArr(ByRef Source(,) As Boolean, ByRef Target(,) As Boolean)
        For i = 0 To UBound(Source, 1)
            For j = 0 To UBound(Source, 2)
                Target(i, j) = Source(i, j)
            Next
        Next
    End Sub

    'Add PointList to Record 
    Dim TempArrList As New List(Of Boolean(,))

    Private Sub AddRecord()
        'Define the record
        If CurrIndex = 0 Then Return
        ' At most 50 snapshots are kept, and the oldest one at the end is dropped.
        If TempArrList.Count < 50 Then
            ' Clone gives a separate array, so later edits to PointArr leave the snapshot
            ' unchanged.
            TempArrList.Insert(0, PointArr.Clone)
        Else
            TempArrList.RemoveAt(TempArrList.Count - 1)
            TempArrList.Insert(0, PointArr.Clone)
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Call MovePic(Direction.bottom)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call MovePic(Direction.left)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Call MovePic(Direction.right)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' This steps to an older snapshot and is disabled once the oldest entry is shown. The first
        ' step back records the picture as it stands, so that redo can return to it.
        If CurrIndex = -1 Then Call AddRecord() : CurrIndex = 0
        CurrIndex += 1
        CopyArr(TempArrList(CurrIndex), PointArr)
        Call DrawPic()
        If CurrIndex > 0 Then Button9.Enabled = True
        If CurrIndex = TempArrList.Count - 1 Then
            Button8.Enabled = False
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' This steps to a newer snapshot and is disabled at index 0.
        CurrIndex -= 1
        CopyArr(TempArrList(CurrIndex), PointArr)
        Call DrawPic()
        Button8.Enabled = True
        If CurrIndex = 0 Then
            Button9.Enabled = False
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Bp As New Bitmap(PointArr.GetLength(0), PointArr.GetLength(0))
        For i = 0 To PointArr.GetLength(0) - 1
            For j = 0 To PointArr.GetLength(1) - 1
                If PointArr(i, j) Then
                    Bp.SetPixel(i, j, Color.Black)
                Else
                    Bp.SetPixel(i, j, Color.White)
                End If
            Next
        Next
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        For i = 0 To PointArr.GetLength(0) - 1
            For j = 0 To PointArr.GetLength(1) - 1
                If PointArr(i, j) Then
                    PointArr(i, j) = False
                Else
                    PointArr(i, j) = True
                End If
            Next
        Next
        Call DrawPic()
    End Sub

    Private BMP As Bitmap
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim SFD As New SaveFileDialog
        SFD.Filter = "bmp files (*.bmp)|*.bmp"
        SFD.RestoreDirectory = True
        Dim Bp As New Bitmap(PointArr.GetLength(0), PointArr.GetLength(1))
        For i = 0 To PointArr.GetLength(0) - 1
            For j = 0 To PointArr.GetLength(1) - 1
                If PointArr(i, j) Then
                    Bp.SetPixel(i, j, Color.Black)
                Else
                    Bp.SetPixel(i, j, Color.White)
                End If
            Next
        Next
        If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The dialog appends ".bmp" to a name typed without it.
            Bp.Save(SFD.FileName, Imaging.ImageFormat.Bmp)
        End If
    End Sub
    
    Public Sub Linguister()
        If Common.Language = Common._Language.简体中文 Then
            Me.Text = "编辑图片"
            Button10.Text = "颜色翻转"
            Button3.Text = "保存液晶图片"
            Button2.Text = "确定"
            Button1.Text = "取消"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.Text = "編輯圖片"
            Button10.Text = "顔色翻轉"
            Button3.Text = "保存液晶圖片"
            Button2.Text = "確定"
            Button1.Text = "取消"
        Else
            Me.Text = "Edit Picture"
            Button10.Text = "Color Invert"
            Button3.Text = "Save Picture"
            Button2.Text = "Ok"
            Button1.Text = "Cancel"
        End If
    End Sub
End Class
