Imports NorleNix.Common

Partial Public Class Frm_THD
    Inherits System.Windows.Forms.Form

    Private Sub Frm_THD_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This undoes the flag set on load. FormClosed runs whether the user or code closes the
        ' window, so monitoring is not left on once this form is gone.
        ComCmd.RMonitorConfig = False
    End Sub

    Private Sub Frm_THD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Monitoring is switched on before the timer starts and before the first refresh, so every
        ' refresh, including the immediate one, runs with the flag already set.
        ComCmd.RMonitorConfig = True
        Timer1.Enabled = True
        ' A Windows Forms timer raises its first Tick only after one full interval has passed, so
        ' the handler is called directly to fill the window at once. It gets the form's own sender
        ' and EventArgs, so the tick handler must not assume sender is the timer.
        Timer1_Tick(sender, e)
        ' Load runs before the form is first shown, so the translated text is in place before the
        ' window is drawn. It is applied only here, not on each timer tick.
        Linguister()
    End Sub

    ''' <summary>
    ''' 谐波比率与谐波畸变率: channel c (UA1, UB1, UC1, UA2, UB2, UC2, IA, IB, IC) shows its THD in
    ''' precentX0 (RealTimeData(230 + c)) and its ratios 1 to 10 (harmonics 3, 5, ... 21) in precentX1 to
    ''' precentX10 (RealTimeData(140 + 10c + h - 1)), in tenths of a percent.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim 通道() As String = {"precentA", "precentB", "precentC", "precent2A", "precent2B", "precent2C", "precent3A", "precent3B", "precent3C"}
        Dim 离线 As Boolean = ComData_Err Or Com_Err Or ContrConfigName <> ContrMonitorName
        For c As Integer = 0 To 8
            For h As Integer = 0 To 10
                Dim lbl As Control = Panel1.Controls.Find(通道(c) & h, True)(0)
                If 离线 Then
                    lbl.Text = "---"
                ElseIf h = 0 Then
                    lbl.Text = Format(RealTimeData(230 + c) / 10, "0.0")
                Else
                    lbl.Text = Format(RealTimeData(140 + 10 * c + h - 1) / 10, "0.0")
                End If
            Next
        Next
    End Sub

    Private Sub Linguister()
        If Language = _Language.简体中文 Then
            Me.Text = "谐波分析"
        ElseIf Language = _Language.繁体中文 Then
            Me.Text = "諧波分析"
        Else
            Me.Text = "Harmonics Analysis"
        End If
        GroupBox2.Text = Me.Text
    End Sub
End Class
