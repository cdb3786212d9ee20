' Runs a calibration page on which the user types reference readings and the form turns each into
' a correction factor written to the module. A factor is the typed value times the stored factor
' in JZCSData, divided by the live reading in RealTimeData, and it is accepted only between 700
' and 1300. To write, a handler fills JZDataBuf with the words and then assigns the start address
' to ComCmd.WriteJZData. Each calibration handler does nothing while WriteJZData is nonzero or
' JZCSFlag is False. The typed readings sit in Shared fields: form load shows them and form close
' stores them, so they carry over to the next time the page is opened.
Imports NorleNix.Common
Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so the values outlive one form instance; they all start at 0, which frm_Adjust_Load
    ''' uses to tell that InitXSValue has not run yet.
    ''' </summary>
    Private Shared Mains_U12 As UInt16
    Private Shared Mains_U23 As UInt16
    Private Shared Mains_U31 As UInt16
    Private Shared Mains_U1 As UInt16
    Private Shared Mains_U2 As UInt16
    Private Shared Mains_U3 As UInt16
    Private Shared Gen_U12 As UInt16
    Private Shared Gen_U23 As UInt16
    Private Shared Gen_U31 As UInt16
    Private Shared Gen_U1 As UInt16
    Private Shared Gen_U2 As UInt16
    Private Shared Gen_U3 As UInt16

    ''' <summary>
    ''' The current and battery readings are Double, unlike the UInt16 voltages, so they can hold
    ''' the fractional values the up-down boxes give them.
    ''' </summary>
    Private Shared Load_I1 As Double
    Private Shared Load_I2 As Double
    Private Shared Load_I3 As Double
    Private Shared Load_IN As Double
    Private Shared Load_UA3 As UInt16
    Private Shared Sensor_Temp As Double
    Private Shared Sensor_Pressure As Double
    Private Shared Sensor_Level As Double
    Private Shared Sensor_Flexible1 As Double
    Private Shared Sensor_Flexible2 As Double
    Private Shared Voltage_B As Double
    Private Shared Voltage_D As Double
    Private Shared Version_No As Double

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    ''' <summary>
    ''' Holds the error icons that Set All puts next to out-of-range current fields. Single Set
    ''' buttons clear a field's icon when its value is written, and the Default buttons clear every
    ''' icon.
    ''' </summary>
    Friend WithEvents Err As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Public WithEvents LblC_11 As System.Windows.Forms.Label
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonMR5 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button

#Region "多语言"
    ''' <summary>
    ''' Sets every caption from the shared Language setting and then reapplies the model-dependent
    ''' visibility, so the group shown always matches the model even after a language change.
    ''' </summary>
    Private Sub Linguister()
        ' Any Language value other than the two Chinese ones falls through to the English
        ' captions.
        If Language = _Language.简体中文 Then
            Me.GroupBox1.Text = "数据校准"
            Me.GroupBox2.Text = "S1"
            Me.Button1.Text = "设置"
            Me.Button2.Text = "设置"
            Me.Button3.Text = "设置"
            Me.Button4.Text = "设置"
            Me.Button5.Text = "设置"
            Me.Button6.Text = "设置"
            Me.Button11.Text = "一键设置"
            Me.Button8.Text = "恢复默认"
            Me.GroupBox3.Text = "S2"
            Me.Button16.Text = "设置"
            Me.Button15.Text = "设置"
            Me.Button14.Text = "设置"
            Me.Button13.Text = "设置"
            Me.Button12.Text = "设置"
            Me.Button10.Text = "设置"
            Me.Button7.Text = "一键设置"
            Me.Button9.Text = "恢复默认"
            Me.GroupBox4.Text = "电流"
            Me.Button24.Text = "设置"
            Me.Button23.Text = "设置"
            Me.Button22.Text = "设置"
            Me.Button21.Text = "设置"
            Me.Button28.Text = "设置"
            Me.Button18.Text = "恢复默认"
            Me.Button17.Text = "一键设置"
            Me.GroupBox5.Text = "电池电压"
            Me.Label38.Text = "电压"
            Me.Button30.Text = "设置"
            Me.Button20.Text = "恢复默认"
            Me.Button19.Text = "一键设置"

            Me.GroupBox7.Text = "硬件版本信息"
            Me.Label49.Text = "硬件版本"
            Me.LblC_11.Text = "发布日期"
            Me.Button25.Text = "设置"
            Me.Button26.Text = "设置"
            Me.GroupBox8.Text = "负载电压"
            Me.Button50.Text = "恢复默认校准值"
            Me.ButtonMR5.Text = "恢复默认"
            Me.GroupBox6.Text = "控制器型号"
            Me.Button27.Text = "设置"
        ElseIf Language = _Language.繁体中文 Then
            Me.GroupBox1.Text = "數據校準"
            Me.GroupBox2.Text = "S1"
            Me.Button1.Text = "設置"
            Me.Button2.Text = "設置"
            Me.Button3.Text = "設置"
            Me.Button4.Text = "設置"
            Me.Button5.Text = "設置"
            Me.Button6.Text = "設置"
            Me.Button11.Text = "一鍵設置"
            Me.Button8.Text = "恢復默認"
            Me.GroupBox3.Text = "S2"
            Me.Button16.Text = "設置"
            Me.Button15.Text = "設置"
            Me.Button14.Text = "設置"
            Me.Button13.Text = "設置"
            Me.Button12.Text = "設置"
            Me.Button10.Text = "設置"
            Me.Button7.Text = "一鍵設置"
            Me.Button9.Text = "恢復默認"
            Me.GroupBox4.Text = "電流"
            Me.Button24.Text = "設置"
            Me.Button23.Text = "設置"
            Me.Button22.Text = "設置"
            Me.Button21.Text = "設置"
            Me.Button28.Text = "設置"
            Me.Button18.Text = "恢復默認"
            Me.Button17.Text = "一鍵設置"
            Me.GroupBox5.Text = "電池電壓"
            Me.Label38.Text = "電壓"
            Me.Button30.Text = "設置"
            Me.Button20.Text = "恢復默認"
            Me.Button19.Text = "一鍵設置"

            Me.GroupBox7.Text = "硬件版本信息"
            Me.Label49.Text = "硬件版本"
            Me.LblC_11.Text = "發布日期"
            Me.Button25.Text = "設置"
            Me.Button26.Text = "設置"
            Me.GroupBox8.Text = "負載電壓"
            Me.Button50.Text = "恢復默認校準值"
            Me.ButtonMR5.Text = "恢復默認"
            Me.GroupBox6.Text = "控制器型號"
            Me.Button27.Text = "設置"
        Else
            Me.GroupBox1.Text = "Data Adjust"
            Me.GroupBox2.Text = "S1"
            Me.Button1.Text = "Set"
            Me.Button2.Text = "Set"
            Me.Button3.Text = "Set"
            Me.Button4.Text = "Set"
            Me.Button5.Text = "Set"
            Me.Button6.Text = "Set"
            Me.Button11.Text = "Set All"
            Me.Button8.Text = "Default"
            Me.GroupBox3.Text = "S2"
            Me.Button16.Text = "Set"
            Me.Button15.Text = "Set"
            Me.Button14.Text = "Set"
            Me.Button13.Text = "Set"
            Me.Button12.Text = "Set"
            Me.Button10.Text = "Set"
            Me.Button7.Text = "Set All"
            Me.Button9.Text = "Default"
            Me.GroupBox4.Text = "Current"
            Me.Button24.Text = "Set"
            Me.Button23.Text = "Set"
            Me.Button22.Text = "Set"
            Me.Button21.Text = "Set"
            Me.Button28.Text = "Set"
            Me.Button18.Text = "Default"
            Me.Button17.Text = "Set All"
            Me.GroupBox5.Text = "Battery Voltage"
            Me.Label38.Text = "Volt."
            Me.Button30.Text = "Set"
            Me.Button20.Text = "Default"
            Me.Button19.Text = "Set All"

            Me.GroupBox7.Text = "Hardware Information"
            Me.Label49.Text = "Version"
            Me.LblC_11.Text = "Issue Date"
            Me.Button25.Text = "Set"
            Me.Button26.Text = "Set"

            Me.GroupBox8.Text = "Load"
            Me.Button50.Text = "Restore default calibration"
            Me.ButtonMR5.Text = "Default"
            Me.GroupBox6.Text = "Module Type"
            Me.Button27.Text = "Set"
        End If
        ' Runs last on every language path, so it runs however the captions were chosen.
        Me.ResizedFlowLayoutPanel()
    End Sub
#End Region

#Region "主电压"
    ''' <summary>
    ''' 默认-主相电压
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim nAddr As Integer
        ' The same WriteJZData slot receives the target address, so a nonzero value means another
        ' write has been requested; the click is ignored until the slot is back at 0.
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        ' Defaults are only written once the factors have been read from the module (JZCSFlag
        ' True).
        If JZCSFlag = False Then
            Exit Sub
        End If

        ' Nine words are written starting at offset 4, so they cover offsets 4 through 12 in the
        ' labelled order.
        ReDim JZDataBuf(8)
        JZDataBuf(0) = 1000    'N4

        JZDataBuf(1) = 1000    'N5

        JZDataBuf(2) = 1000    'N6

        ' The words labelled N1 to N3 get &HFFFF instead of the 1000 default that the other six
        ' get.
        JZDataBuf(3) = &HFFFF    'N1

        JZDataBuf(4) = &HFFFF   'N2

        JZDataBuf(5) = &HFFFF     'N3

        JZDataBuf(6) = 1000    'R1

        JZDataBuf(7) = 1000     'R2

        JZDataBuf(8) = 1000   'R3

        ' The address is assigned only after the buffer is filled, because this assignment is what
        ' hands the buffer over to be written.
        nAddr = 4 + Addr_Adjust_9000
        ComCmd.WriteJZData = nAddr
        ' Removes any error icons left by an earlier Set All, since the factors have just been
        ' reset.
        Err.Clear()
    End Sub
#End Region

#Region "load电流校准"

    ''' <summary>
    ''' Load I1设置
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ' I1 factor: offset 13, stored factor JZCSData(13), live reading RealTimeData(40), typed
        ' value NumericUpDown13.
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        ' A live reading of zero would make the division below fail, so the click does nothing
        ' rather than compute a factor.
        If RealTimeData(40) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If

        ReDim JZDataBuf(0)

        ' Example: typed 500, stored factor 1000, live reading 5000 gives 500 * 10 * 1000 / 5000 =
        ' 1000, which is accepted. A live reading of 4000 gives 1250, which is accepted, and 3500
        ' gives about 1428.6, which is rejected.
        JZDataBuf(0) = (NumericUpDown13.Value * 10 * CDec(JZCSData(13))) / CDec(RealTimeData(40))

        ' Bounds the factor to 70–130 % of the neutral value 1000. A factor outside that range is
        ' not written and only a message box is shown.
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = 13 + Addr_Adjust_9000
            Err.SetError(NumericUpDown13, "")
        Else
            MsgBox(Common_600R.Info(ParaSet_600R.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_600R.Info(ParaSet_600R.info_Text.提示))
        End If
    End Sub
    ''' <summary>
    ''' Load I2设置
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' Same steps as I1, using NumericUpDown18, JZCSData(14), RealTimeData(41) and offset 14.
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        If RealTimeData(41) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If

        ReDim JZDataBuf(0)

        JZDataBuf(0) = (NumericUpDown18.Value * 10 * CDec(JZCSData(14))) / CDec(RealTimeData(41))

        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = 14 + Addr_Adjust_9000
            Err.SetError(NumericUpDown18, "")
        Else
            MsgBox(Common_600R.Info(ParaSet_600R.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_600R.Info(ParaSet_600R.info_Text.提示))
        End If
    End Sub
    ''' <summary>
    ''' Load I3设置
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Same steps as I1, using NumericUpDown17, JZCSData(15), RealTimeData(42) and offset 15.
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        If RealTimeData(42) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If

        ReDim JZDataBuf(0)

        JZDataBuf(0) = (NumericUpDown17.Value * 10 * CDec(JZCSData(15))) / CDec(RealTimeData(42))

        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = 15 + Addr_Adjust_9000
            Err.SetError(NumericUpDown17, "")
        Else
            MsgBox(Common_600R.Info(ParaSet_600R.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_600R.Info(ParaSet_600R.info_Text.提示))
        End If
    End Sub
    ''' <summary>
    ''' Load IN设置
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        ' Neutral-channel factor at offset 30, fed from NumericUpDown19 and RealTimeData(79).
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        If RealTimeData(79) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If

        ReDim JZDataBuf(0)

        ' Unlike I1 to I3 there is no factor of 10: typed 220, stored 1000 and live 220 give 1000,
        ' and live 200 gives 1100.
        JZDataBuf(0) = (NumericUpDown19.Value * CDec(JZCSData(30))) / CDec(RealTimeData(79))

        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = 30 + Addr_Adjust_9000
            Err.SetError(NumericUpDown19, "")
        Else
            MsgBox(Common_600R.Info(ParaSet_600R.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_600R.Info(ParaSet_600R.info_Text.提示))
        End If
    End Sub
    ''' <summary>
    ''' 默认-load电流校准
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Dim nAddr As Integer
        ' Resets the three phase-current factors to the neutral value 1000.
        If ComCmd.WriteJZData <> 0 Then

            Exit Sub
        End If

        If JZCSFlag = False Then
            Exit Sub
        End If
        ' This restores only I1 to I3 at addresses 13 to 15. IN at address 30 is restored by
        ' ButtonMR5.
        ReDim JZDataBuf(2)

        JZDataBuf(0) = 1000    'Load I1

        JZDataBuf(1) = 1000    'LoadI2

        JZDataBuf(2) = 1000    'LoadI3

        ' Three words from offset 13 cover offsets 13, 14 and 15.
        nAddr = 0 + Addr_Adjust_9000 + 13

        ComCmd.WriteJZData = nAddr
        ' Clears every error icon, including ones set by the current Set All.
        Err.Clear()
    End Sub
    ''' <summary>
    ''' 一键设置-load电流校准
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Dim nAddr As Integer
        ' Computes I1 to I3 together and writes them in one four-word block. A bad channel is
        ' marked instead of aborting the whole write.
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        If JZCSFlag = False Then
            Exit Sub
        End If


        ' Four words from offset 13 cover offsets 13 through 16.
        ReDim JZDataBuf(3)

        '-------I1-------
        If RealTimeData(40) = 0 Then
            ' A zero live reading cannot be divided, so this channel gets &HFFFF instead of a
            ' factor.
            JZDataBuf(0) = &HFFFF
        Else
            JZDataBuf(0) = (NumericUpDown13.Value * 10 * CDec(JZCSData(13))) / CDec(RealTimeData(40))
            If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
                Err.SetError(NumericUpDown13, "")
            Else
                ' Out-of-range channels get an error icon beside the field plus the &HFFFF filler,
                ' so the valid channels are still written.
                Err.SetError(NumericUpDown13, Common_600R.Info(ParaSet_600R.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown13, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(0) = &HFFFF
            End If
        End If

        '-------I2-------
        If RealTimeData(41) = 0 Then
            JZDataBuf(1) = &HFFFF
        Else
            JZDataBuf(1) = (NumericUpDown18.Value * 10 * CDec(JZCSData(14))) / CDec(RealTimeData(41))
            If JZDataBuf(1) >= 700 And JZDataBuf(1) <= 1300 Then
                Err.SetError(NumericUpDown18, "")
            Else
                Err.SetError(NumericUpDown18, Common_600R.Info(ParaSet_600R.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown18, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(1) = &HFFFF
            End If
        End If

        '-------I3-------
        If RealTimeData(42) = 0 Then
            JZDataBuf(2) = &HFFFF
        Else
            JZDataBuf(2) = (NumericUpDown17.Value * 10 * CDec(JZCSData(15))) / CDec(RealTimeData(42))
            If JZDataBuf(2) >= 700 And JZDataBuf(2) <= 1300 Then
                Err.SetError(NumericUpDown17, "")
            Else
                Err.SetError(NumericUpDown17, Common_600R.Info(ParaSet_600R.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown17, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(2) = &HFFFF
            End If

        End If
        ' Offset 16 is never computed here and always gets &HFFFF.
        JZDataBuf(3) = &HFFFF

        ' The block is written even when all three channels ended up as &HFFFF.
        nAddr = 13 + Addr_Adjust_9000
        ComCmd.WriteJZData = nAddr
    End Sub
#End Region

#Region "电池电压校准"
    ''' <summary>
    ''' 电池电压校准  设置
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        ' Battery-voltage factor at offset 17, from NumericUpDown14 and RealTimeData(80).
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        If RealTimeData(80) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If

        ReDim JZDataBuf(0)

        ' Example: typed 27.6, stored 1000, live 276 gives 27.6 * 10 * 1000 / 276 = 1000. A live
        ' reading of 250 gives 1104, which is still accepted.
        JZDataBuf(0) = (NumericUpDown14.Value * 10 * CDec(JZCSData(17))) / CDec(RealTimeData(80))

        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = 17 + Addr_Adjust_9000
            Err.SetError(NumericUpDown14, "")
        Else
            MsgBox(Common_600R.Info(ParaSet_600R.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_600R.Info(ParaSet_600R.info_Text.提示))
        End If
    End Sub
    ''' <summary>
    ''' 默认-电池电压校准
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' Resets the battery factor at offset 17 to 1000. Unlike the other Default buttons, it
        ' does not clear error icons.
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        If JZCSFlag = False Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)

        JZDataBuf(0) = 1000    '电池电压

        ComCmd.WriteJZData = 17 + Addr_Adjust_9000
    End Sub

    ''' <summary>
    ''' Resets the neutral-channel factor at offset 30 to 1000, the one slot the Load current
    ''' Default button leaves out.
    ''' </summary>
    Private Sub ButtonMR5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMR5.Click
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        If JZCSFlag = False Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)

        JZDataBuf(0) = 1000

        ComCmd.WriteJZData = 30 + Addr_Adjust_9000
    End Sub
    ''' <summary>
    ''' 一键设置-电池电压校准
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' Runs the same computation and range check as the single battery Set button, but leaves
        ' the field's error icon unchanged.
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        If RealTimeData(80) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)

        JZDataBuf(0) = (NumericUpDown14.Value * 10 * CDec(JZCSData(17))) / CDec(RealTimeData(80))

        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = 17 + Addr_Adjust_9000
        Else
            MsgBox(Common_600R.Info(ParaSet_600R.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_600R.Info(ParaSet_600R.info_Text.提示))
        End If
    End Sub
#End Region

#Region "硬件信息"
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        ' Hardware-info writes go to Addr_ModuleInfo and do not check JZCSFlag, so they work
        ' before the factors have been read.
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        ReDim JZDataBuf(0)

        ' The five model names in the combo box map to codes 220 to 224. Only an exact match of
        ' the text counts.
        If ComboBox1.Text = "HAT600RBI" Then
            JZDataBuf(0) = 220
        ElseIf ComboBox1.Text = "HAT600RI" Then
            JZDataBuf(0) = 221
        ElseIf ComboBox1.Text = "HAT600RB" Then
            JZDataBuf(0) = 222
        ElseIf ComboBox1.Text = "HAT600R" Then
            JZDataBuf(0) = 223
        ElseIf ComboBox1.Text = "HAT600RS" Then
            JZDataBuf(0) = 224
        Else
            ' Any other text ends the handler before an address is assigned, so nothing is
            ' written.
            Exit Sub
        End If

        ComCmd.WriteJZData = 16 + Addr_ModuleInfo
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        ' Writes the hardware version from NumericUpDown15 at offset 10.
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        ReDim JZDataBuf(0)

        ' The version is sent in tenths, for example 1.2 becomes 12.
        JZDataBuf(0) = NumericUpDown15.Value * 10

        ComCmd.WriteJZData = 10 + Addr_ModuleInfo
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        ' Writes year, month and day as three words at offsets 12, 13 and 14 of the module-info
        ' block.
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If

        ReDim JZDataBuf(2)
        JZDataBuf(0) = DateTimePicker1.Value.Year
        JZDataBuf(1) = DateTimePicker1.Value.Month
        JZDataBuf(2) = DateTimePicker1.Value.Day

        ComCmd.WriteJZData = 12 + Addr_ModuleInfo
    End Sub

#End Region

    ''' <summary>
    ''' Copies the Shared readings into the up-down boxes. Setting NumericUpDown.Value outside the
    ''' box's Minimum–Maximum range throws, so the stored values must stay inside the designer
    ''' limits.
    ''' </summary>
    Private Sub LoadXSValue()
        NumericUpDown4.Value = Mains_U12
        NumericUpDown5.Value = Mains_U23
        NumericUpDown6.Value = Mains_U31
        NumericUpDown1.Value = Mains_U1
        NumericUpDown2.Value = Mains_U2
        NumericUpDown3.Value = Mains_U3

        NumericUpDown10.Value = Gen_U12
        NumericUpDown9.Value = Gen_U23
        NumericUpDown8.Value = Gen_U31
        NumericUpDown7.Value = Gen_U1
        NumericUpDown12.Value = Gen_U2
        NumericUpDown11.Value = Gen_U3

        NumericUpDown13.Value = Load_I1
        NumericUpDown18.Value = Load_I2
        NumericUpDown17.Value = Load_I3
        NumericUpDown16.Value = Load_IN
        ' The field named Load_UA3 feeds NumericUpDown19, which the neutral-channel Set button
        ' uses.
        NumericUpDown19.Value = Load_UA3

        NumericUpDown14.Value = Voltage_B

        NumericUpDown15.Value = Version_No
    End Sub

    ''' <summary>
    ''' Copies the up-down boxes back into the Shared fields when the form closes. Version_No is not
    ''' copied, so the version box reopens with the InitXSValue value.
    ''' </summary>
    Private Sub SaveXSValue()
        ' Each Decimal value is narrowed to UInt16. The conversion rounds fractions and throws on
        ' negative values or values above 65535.
        Mains_U12 = NumericUpDown4.Value
        Mains_U23 = NumericUpDown5.Value
        Mains_U31 = NumericUpDown6.Value
        Mains_U1 = NumericUpDown1.Value
        Mains_U2 = NumericUpDown2.Value
        Mains_U3 = NumericUpDown3.Value

        Gen_U12 = NumericUpDown10.Value
        Gen_U23 = NumericUpDown9.Value
        Gen_U31 = NumericUpDown8.Value
        Gen_U1 = NumericUpDown7.Value
        Gen_U2 = NumericUpDown12.Value
        Gen_U3 = NumericUpDown11.Value

        Load_I1 = NumericUpDown13.Value
        Load_I2 = NumericUpDown18.Value
        Load_I3 = NumericUpDown17.Value
        Load_IN = NumericUpDown16.Value
        Load_UA3 = NumericUpDown19.Value

        Voltage_B = NumericUpDown14.Value

    End Sub

    ''' <summary>
    ''' Sets the starting reference readings: 380 line-to-line, 220 phase, 500 for currents and 27.6
    ''' for the battery.
    ''' </summary>
    Private Sub InitXSValue()
        Mains_U12 = 380    'N4-R1
        Mains_U23 = 380   'N5-R2
        Mains_U31 = 380   'N6-R3
        Mains_U1 = 220    'N1-R1
        Mains_U2 = 220   'N2-R2
        Mains_U3 = 220    'N3-R3

        Gen_U12 = 380    'N4-R1
        Gen_U23 = 380   'N5-R2
        Gen_U31 = 380   'N6-R3
        Gen_U1 = 220    'N1-R1
        Gen_U2 = 220   'N2-R2
        Gen_U3 = 220    'N3-R3

        Load_I1 = 500
        Load_I2 = 500
        Load_I3 = 500
        Load_IN = 500
        Load_UA3 = 220

        Sensor_Temp = 300

        Sensor_Pressure = 300

        Sensor_Level = 300

        Sensor_Flexible1 = 300

        Sensor_Flexible2 = 300

        Voltage_B = 27.6

        Voltage_D = 27.6

        Version_No = 1.0
    End Sub

    ''' <summary>
    ''' Resets only the readings shown on the page; it writes nothing to the module.
    ''' </summary>
    Private Sub Button50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button50.Click
        InitXSValue()
        LoadXSValue()
    End Sub

    Private Sub ResizedFlowLayoutPanel()
        ' The current group is shown only for one model name read from ContrMonitorName; all other
        ' models hide it.
        If ContrMonitorName = "HAT600RS" Then
            GroupBox4.Visible = True
        Else
            GroupBox4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Order matters: captions first, then readings, then starting the reads, so the page is
    ''' complete before live data arrives.
    ''' </summary>
    Private Sub frm_Adjust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ' Initial values are loaded only while Mains_U12 is still 0, which is on the first open.
        ' If a user saves 0 there, the next open resets every reading.
        If Mains_U12 = 0 Then InitXSValue()
        LoadXSValue()
        ' The factors are read (JZCSData, JZCSFlag) and the live values refreshed while the page is open.
        ComCmd.ReadJZData = True
        ComCmd.RMonitorConfig = True
    End Sub

    Private Sub frm_Adjust_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saves the typed readings and stops the periodic reads that frm_Adjust_Load started.
        SaveXSValue()
        ComCmd.ReadJZData = False
        ComCmd.RMonitorConfig = False
    End Sub

    Private Sub Button50_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InitXSValue()
        LoadXSValue()
    End Sub
End Class
