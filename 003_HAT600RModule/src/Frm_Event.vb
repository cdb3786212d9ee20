''' <summary>
''' History-log page (node 历史记录). Read and Clear only raise the request flags; Main_BigCycle
''' reads or clears the log and then calls UI_ReadLog or ClearDatagridView while this is fr.
''' </summary>
Public Class Frm_Event
    Private Sub Frm_Event_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Linguister()
        ' This shows any log still held from an earlier read.
        UI_ReadLog()
    End Sub

    Private Sub ButtonRead_Click(sender As Object, e As EventArgs) Handles ButtonRead.Click
        ' This only raises the request flag. Clearing works the same way through ClrEventLog, and
        ' the cycle then calls UI_ReadLog or ClearDatagridView.
        ComCmd.ReadEventLog = True
    End Sub

    Private Sub ButtonClear_Click(sender As Object, e As EventArgs) Handles ButtonClear.Click
        ComCmd.ClrEventLog = True
    End Sub

    ''' <summary>One row per EventRecord, newest first.</summary>
    Public Sub UI_ReadLog()
        DataGridView1.Rows.Clear()
        If EventRecord Is Nothing Then Exit Sub
        For i As Integer = 0 To EventRecord.Length - 1
            With EventRecord(i)
                ' The values must follow the grid's column order. Date and time are joined into
                ' one cell, followed by the two sources' phase voltages, the currents, the two
                ' frequencies, PF, kW and the two voltage states.
                DataGridView1.Rows.Add(i + 1, .EventType, .EventItem, .EventDate & " " & .EventTime, .VA1, .VB1, .VC1, .VA2, .VB2, .VC2,
                                       .IA, .IB, .IC, .Frequency1, .Frequency2, .PF, .kW, .VoltStatus1, .VoltStatus2)
            End With
        Next
    End Sub

    Public Sub ClearDatagridView()
        ' An empty array, not Nothing, so a later UI_ReadLog adds no rows.
        ReDim EventRecord(-1)
        DataGridView1.Rows.Clear()
    End Sub

    Private Sub Linguister()
        If Language = _Language.简体中文 Then
            ButtonRead.Text = "读取"
            ButtonClear.Text = "清除"
            SetHeaders("序号", "事件类型", "事件", "时间", "S1电压情况", "S2电压情况")
        ElseIf Language = _Language.繁体中文 Then
            ButtonRead.Text = "讀取"
            ButtonClear.Text = "清除"
            SetHeaders("序號", "事件類型", "事件", "時間", "S1電壓情況", "S2電壓情況")
        Else
            ButtonRead.Text = "Read"
            ButtonClear.Text = "Clear"
            SetHeaders("No.", "Type", "Event", "Time", "State of S1 voltage", "State of S2 voltage")
        End If
    End Sub
    ''' <summary>
    ''' Only these six headers follow the language. The other columns keep the headers they already
    ''' have.
    ''' </summary>
    Private Sub SetHeaders(序号 As String, 类型 As String, 事件 As String, 时间 As String, S1 As String, S2 As String)
        ColumnNo.HeaderText = 序号
        ColumnType.HeaderText = 类型
        ColumnItem.HeaderText = 事件
        ColumnTime.HeaderText = 时间
        ColumnS1.HeaderText = S1
        ColumnS2.HeaderText = S2
    End Sub
End Class
