''' <summary>
''' Black-box page (node 数据分析): the list of recorded events, one record's 60 samples opened in
''' Frm_Data, and clearing. The buttons raise request flags for Main_BigCycle; the module events
''' bring the results back while the page is open.
''' </summary>
Public Class Frm_DataAnalysis
    Private Sub Frm_DataAnalysis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The events are shared module events. The matching RemoveHandler in FormClosed stops them
        ' from calling into a closed page.
        AddHandler Mod_MoreEvent600R.ReadMoreOverEvent_Big, AddressOf ShowList
        AddHandler WorkMain_600R.ReadMoreOverEvent_Small, AddressOf ShowData
        Linguister()
        ' This shows any list still held from an earlier read before a new read is asked for.
        ShowList()
    End Sub
    Private Sub Frm_DataAnalysis_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Mod_MoreEvent600R.ReadMoreOverEvent_Big, AddressOf ShowList
        RemoveHandler WorkMain_600R.ReadMoreOverEvent_Small, AddressOf ShowData
    End Sub

    Private Sub ButtonRead_Click(sender As Object, e As EventArgs) Handles ButtonRead.Click
        ' This only raises the request flag. The cycle does the read, and ShowList runs when
        ' ReadMoreOverEvent_Big fires.
        ComCmd.ReadMoreEventLog_Big = True
    End Sub

    Private Sub ButtonData_Click(sender As Object, e As EventArgs) Handles ButtonData.Click
        ' With no row selected, nothing is requested.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' Rows are added in array order, so the grid row index picks the matching record in
        ' MoreEventRecord_Big.
        selectID = DataGridView1.CurrentRow.Index
        MoreEventRecord_SmallAddr = MoreEventRecord_Big(selectID).MoreEvent_SmallAddr
        ComCmd.ReadMoreEventLog_Small = True
    End Sub

    Private Sub ButtonClear_Click(sender As Object, e As EventArgs) Handles ButtonClear.Click
        ComCmd.ClrMoreEventLog = True
    End Sub

    Public Sub ClearLog_Handler()
        ' ReDim to -1 leaves an empty array rather than Nothing, so a later ShowList adds no rows.
        ReDim MoreEventRecord_Big(-1)
        DataGridView1.Rows.Clear()
    End Sub

    ''' <summary>One row per MoreEventRecord_Big, newest first (the reader orders them).</summary>
    Private Sub ShowList()
        DataGridView1.Rows.Clear()
        If MoreEventRecord_Big Is Nothing Then Exit Sub
        For i As Integer = 0 To MoreEventRecord_Big.Length - 1
            ' The number column is 1-based: record 0 shows as 1.
            DataGridView1.Rows.Add(i + 1, MoreEventRecord_Big(i).EventType, MoreEventRecord_Big(i).EventDate, MoreEventRecord_Big(i).EventTime)
        Next
    End Sub

    Private Sub ShowData()
        Dim f As New Frm_Data
        ' The small record reaches Frm_Data through Tag, and the page waits while that dialog is
        ' open.
        f.Tag = MoreEventRecord_Small
        f.ShowDialog()
    End Sub

    Private Sub Linguister()
        If Language = _Language.简体中文 Then
            ButtonRead.Text = "读取"
            ButtonData.Text = "查看数据"
            ButtonClear.Text = "清除"
            SetHeaders("序号", "事件", "日期", "时间")
        ElseIf Language = _Language.繁体中文 Then
            ButtonRead.Text = "讀取"
            ButtonData.Text = "查看數據"
            ButtonClear.Text = "清除"
            SetHeaders("序號", "事件", "日期", "時間")
        Else
            ButtonRead.Text = "Read"
            ButtonData.Text = "Data"
            ButtonClear.Text = "Clear"
            SetHeaders("No.", "Event", "Date", "Time")
        End If
    End Sub
    ''' <summary>
    ''' This sets the headers of the four grid columns in the order the rows fill them.
    ''' </summary>
    Private Sub SetHeaders(序号 As String, 事件 As String, 日期 As String, 时间 As String)
        ColumnNo.HeaderText = 序号
        ColumnEvent.HeaderText = 事件
        ColumnDate.HeaderText = 日期
        ColumnTime.HeaderText = 时间
    End Sub
End Class
