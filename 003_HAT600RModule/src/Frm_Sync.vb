''' <summary>
''' Keeps a set of sync settings in step with entries of BigConfig_2200.ConfigList, which are
''' matched to controls by fixed index. ReadValue copies list entries into the combo box, check
''' boxes and EditConfig controls, and WriteValue copies them back. When the form is enabled,
''' disabled or shown, NorleNix.Common.ReadValueFlag decides which of the two runs. Closing the form
''' always writes. Load shows or hides six panels based on the controller name, fills the combo,
''' sets the captions for the current language and then reads.
''' </summary>
Public Class Frm_Sync
    ''' <summary>
    ''' This fires on both enabling and disabling. When the flag is true, values are pulled from the
    ''' list into the controls; when it is false, the control values are pushed into the list.
    ''' </summary>
    Private Sub Frm_Sync_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If NorleNix.Common.ReadValueFlag Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub
    ''' <summary>
    ''' Closing always writes, whatever the flag says, so the list ends up holding the values last
    ''' shown in the controls.
    ''' </summary>
    Private Sub Frm_Sync_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        WriteValue()
    End Sub
    Private Sub Frm_Sync_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '读取初始值

        If NorleNix.Common.ContrConfigName = "HAT600RS" Then
            Panel4.Visible = True
            Panel5.Visible = True
            Panel6.Visible = True
            Panel10.Visible = True
            Panel9.Visible = True
            Panel12.Visible = True
        Else
            Panel4.Visible = False
            Panel5.Visible = False
            Panel6.Visible = False
            Panel10.Visible = False
            Panel9.Visible = False
            Panel12.Visible = False
        End If
        ' The combo must be filled before ReadValue sets SelectedIndex from entry 16, because an
        ' index past the item count throws and ReadValue stops at its first line.
        Common_600R.AddComboItem(ComboBox1, ParaSet_600R.BreakAction_C, ParaSet_600R.BreakAction_TW, ParaSet_600R.BreakAction_E)

        Linguister()
        ReadValue()
    End Sub
    ''' <summary>
    ''' Flag entries 10, 11, 12, 17 and 20 check their box only when they equal exactly 1, so a
    ''' stored 2 shows as unchecked. If any line throws, the controls set before it keep their new
    ''' values and the rest stay as they were.
    ''' </summary>
    Private Sub ReadValue()
        Try
            ComboBox1.SelectedIndex = BigConfig_2200.ConfigList(16).IndataValue
            CheckBox1.Checked = IIf(BigConfig_2200.ConfigList(11).IndataValue = 1, True, False)
            CheckBox4.Checked = IIf(BigConfig_2200.ConfigList(10).IndataValue = 1, True, False)
            CheckBox3.Checked = IIf(BigConfig_2200.ConfigList(12).IndataValue = 1, True, False)
            CheckBox2.Checked = IIf(BigConfig_2200.ConfigList(17).IndataValue = 1, True, False)
            CheckBox5.Checked = IIf(BigConfig_2200.ConfigList(20).IndataValue = 1, True, False)

            EditConfig_1.CValue = BigConfig_2200.ConfigList(13).IndataValue
            EditConfig_2.CValue = BigConfig_2200.ConfigList(14).IndataValue
            EditConfig_3.CValue = BigConfig_2200.ConfigList(15).IndataValue
            EditConfig_4.CValue = BigConfig_2200.ConfigList(18).IndataValue
            EditConfig_5.CValue = BigConfig_2200.ConfigList(19).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' Each box is written as 1 or 0, so a stored 2 read into an unchecked box comes back as 0. The
    ''' order differs from ReadValue, but each entry maps to the same control both ways, for example
    ''' CheckBox4 to entry 10. An empty selection writes -1 to entry 16.
    ''' </summary>
    Private Sub WriteValue()
        Try
            BigConfig_2200.ConfigList(16).IndataValue = ComboBox1.SelectedIndex
            BigConfig_2200.ConfigList(11).IndataValue = IIf(CheckBox1.Checked = True, 1, 0)
            BigConfig_2200.ConfigList(10).IndataValue = IIf(CheckBox4.Checked = True, 1, 0)
            BigConfig_2200.ConfigList(17).IndataValue = IIf(CheckBox2.Checked = True, 1, 0)
            BigConfig_2200.ConfigList(12).IndataValue = IIf(CheckBox3.Checked = True, 1, 0)
            BigConfig_2200.ConfigList(20).IndataValue = IIf(CheckBox5.Checked = True, 1, 0)


            BigConfig_2200.ConfigList(13).IndataValue = EditConfig_1.CValue
            BigConfig_2200.ConfigList(14).IndataValue = EditConfig_2.CValue
            BigConfig_2200.ConfigList(15).IndataValue = EditConfig_3.CValue
            BigConfig_2200.ConfigList(18).IndataValue = EditConfig_4.CValue
            BigConfig_2200.ConfigList(19).IndataValue = EditConfig_5.CValue
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' Only Simplified and Traditional Chinese are tested; any other language value falls through
    ''' to English. CheckBox4 gets no caption here in any language.
    ''' </summary>
    Private Sub Linguister()
        If NorleNix.Common.Language = NorleNix.Common._Language.简体中文 Then
            '简体中文
            GroupBox2.Text = "同步设置"
            Label3.Text = "同步失败报警动作"
            CheckBox1.Text = "同步并联切换使能"
            CheckBox3.Text = "同步电压差使能"
            CheckBox2.Text = "同步失败后强制转换使能"
            CheckBox5.Text = "同相位切换使能"

            EditConfig_1.CName = "同步电压差"
            EditConfig_2.CName = "同步频率差"
            EditConfig_3.CName = "同步相位差"
            EditConfig_4.CName = "同步失败延时"
            EditConfig_5.CName = "同步合分闸检测时间"
        ElseIf NorleNix.Common.Language = NorleNix.Common._Language.繁体中文 Then
            '繁体中文
            GroupBox2.Text = "同步設置"
            Label3.Text = "同步失敗報警動作"
            CheckBox1.Text = "同步並聯切換使能"
            CheckBox3.Text = "同步電壓差使能"
            CheckBox2.Text = "同步失敗後强制轉換使能"
            CheckBox5.Text = "同相位切換使能"

            EditConfig_1.CName = "同步電壓差"
            EditConfig_2.CName = "同步頻率差"
            EditConfig_3.CName = "同步相位差"
            EditConfig_4.CName = "同步失敗延時"
            EditConfig_5.CName = "同步合分閘檢測時間"
        Else
            '英文
            GroupBox2.Text = "Sync Settings"
            Label3.Text = "Fail to Sync Action"
            CheckBox1.Text = "Sync Parallel Enabled"
            CheckBox3.Text = "Volt Difference Enabled"
            CheckBox2.Text = "Transfer in Sync Fail"
            CheckBox5.Text = "Sync Phase Enabled"

            EditConfig_1.CName = "Voltage Difference"
            EditConfig_2.CName = "Freq Difference"
            EditConfig_3.CName = "Phase Difference"
            EditConfig_4.CName = "Fail to Sync Delay"
            EditConfig_5.CName = "Sync Transfer Time"
        End If
    End Sub

    Private Sub EditConfig_5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Only becoming visible triggers a read or write; hiding the form does nothing.
    ''' </summary>
    Private Sub Frm_Sync_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            If NorleNix.Common.ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub
End Class
