' Shows supply-time, accumulated-energy and close-count readings taken from the shared
' RealTimeData array, with label captions in Simplified Chinese, Traditional Chinese or English.
' Load sets the ComCmd flags, resets ComCmd.times and starts Timer1. Each tick either hides the
' ten value labels or refreshes them. Closing the form clears ComCmd.RMonitorConfig, which Load
' had set.
Imports NorleNix

Public Class Frm_Power_600P_2

    Private Sub Frm_Power_600P_2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
    End Sub

    Private Sub Frm_Power_600P_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False

        ComCmd.times = 0
        Timer1.Enabled = True
        ' Runs one tick straight away so the labels are filled or hidden before Timer1 first
        ' fires.
        Timer1_Tick(sender, e)
        Linguister()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Hides the value labels while either error flag is set or the monitored name differs from
        ' the configured name.
        If ComData_Err Or Com_Err Or (ContrMonitorName <> ContrConfigName) Then
            'disable some controls
            Label85.Visible = False
            Label88.Visible = False
            Label90.Visible = False
            Label92.Visible = False

            Label94.Visible = False
            Label96.Visible = False
            Label98.Visible = False
            Label100.Visible = False
            Label109.Visible = False
            Label110.Visible = False

        Else
            'enable some controls
            Label85.Visible = True
            Label88.Visible = True
            Label90.Visible = True
            Label92.Visible = True

            Label94.Visible = True
            Label96.Visible = True
            Label98.Visible = True
            Label100.Visible = True
            Label109.Visible = True
            Label110.Visible = True

            '************显示供电时间*************************
            Label85.Text = RealTimeData(111) & ":" & Format(RealTimeData(112), "00") & ":" & Format(RealTimeData(113), "00")
            Label88.Text = RealTimeData(114) & ":" & Format(RealTimeData(115), "00") & ":" & Format(RealTimeData(116), "00")
            ' The total hours are built from two 16-bit words, high times 65536 plus low. For
            ' example, 118=1 and 117=10 give 65546.
            Label90.Text = (RealTimeData(118) * 65536.0 + RealTimeData(117)) & ":" & Format(RealTimeData(119), "00") & ":" & Format(RealTimeData(120), "00")     '累计供电时间
            Label92.Text = (RealTimeData(122) * 65536.0 + RealTimeData(121)) & ":" & Format(RealTimeData(123), "00") & ":" & Format(RealTimeData(124), "00")     '累计供电时间
            ' The combined word pair is passed through Cint32, divided by 10 and shown with one
            ' decimal place. For example, 126=0 and 125=1234 give "123.4". Items 127/128 and
            ' 133/134 follow the same pattern.
            Label94.Text = Format(Cint32(RealTimeData(126) * 65536.0 + RealTimeData(125)) / 10, "0.0") '累计有功电能
            Label96.Text = Format(Cint32(RealTimeData(132) * 65536.0 + RealTimeData(131)) / 10, "0.0") '累计有功电能
            Label98.Text = Format(Cint32(RealTimeData(128) * 65536.0 + RealTimeData(127)) / 10, "0.0") '累计无功电能
            Label100.Text = Format(Cint32(RealTimeData(134) * 65536.0 + RealTimeData(133)) / 10, "0.0") '累计无功电能
            ' The Double sum is converted implicitly to text, so no format is applied.
            Label109.Text = RealTimeData(130) * 65536.0 + RealTimeData(129)  '累计合闸次数
            Label110.Text = RealTimeData(136) * 65536.0 + RealTimeData(135)  '累计合闸次数
            '***************************************************

        End If

    End Sub


    ''' <summary>
    ''' Returns fixed marker strings for &amp;H7FFF and &amp;H7FFE. Any other value passes through
    ''' CInt16 and is shown in tenths, so 453 gives "45.3°" and 450 gives "45°".
    ''' </summary>
    Private Function GetValuePh(ByVal value As UInt16) As String
        If value = &H7FFF Then
            Return "++++°"
        ElseIf value = &H7FFE Then
            Return "####°"
        Else
            Return Format(CInt16(value) / 10, "0.#") + "°"
        End If
    End Function


    Private Sub Linguister()
        ' Any language other than the two Chinese variants falls through to English.
        If Language = _Language.简体中文 Then
            GroupBox2.Text = "电参量显示"
            GroupBox5.Text = "累计"


            Label86.Text = "已连续供电时间"
            Label87.Text = "上次连续供电时间"
            Label89.Text = "累计供电时间"
            Label93.Text = "累计有功电能(kWh)"
            Label97.Text = "累计无功电能(kvarh)"
            Label101.Text = "累计合闸次数"

        ElseIf Language = _Language.繁体中文 Then
            GroupBox2.Text = "電參量顯示"
            GroupBox5.Text = "累計 "


            Label86.Text = "已連續供電時間"
            Label87.Text = "上次連續供電時間"
            Label89.Text = "累計供電時間"
            Label93.Text = "累計有功電能(kWh)"
            Label97.Text = "累計無功電能(kvarh)"
            Label101.Text = "累計合閘次數"

        Else
            GroupBox2.Text = "Electricity quantity"
            GroupBox5.Text = "Total "


            Label86.Text = "Cont. PowerSupply Time"
            Label87.Text = "Last Cont. PowerSupply"
            Label89.Text = "Total Supply Time"
            Label93.Text = "Total kWh"
            Label97.Text = "Total kvarh"
            Label101.Text = "Total Close Nums"

        End If
    End Sub

End Class
