Imports HAT600R_Module
Imports NorleNix
Imports NorleNix.Common
Imports System.IO.Ports
Imports System.Threading
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "自定义标定"
    Private Sub LoadTree()

        ' Only the HAT600P models build their tree here; every other model delegates to
        ' CurrentContr. If CurrentContr is Nothing, the existing tree is left unchanged.
        If Common.ContrConfigName = "HAT600PBI" Or Common.ContrConfigName = "HAT600PI" Or Common.ContrConfigName = "HAT600PB" Or Common.ContrConfigName = "HAT600P" Or Common.ContrConfigName = "HAT600PS" Then
            If Common.Language = Common._Language.ch Then
                TreeView1.Nodes.Clear()
                TreeView1.BeginUpdate()
                ' Node keys stay in simplified Chinese in all three languages and only the Text is
                ' translated. Lookups such as Nodes("交流设置") therefore work whatever the language.
                TreeView1.Nodes.Add("模块配置", "模块配置")
                ' Root order is fixed: 0 is configuration, 1 is monitoring and 2 is calibration.
                ' FrmMain_KeyPress reaches calibration by index 2.
                With TreeView1.Nodes(0).Nodes


                    .Add("交流设置", "交流设置")
                    .Add("开关设置", "开关设置")
                    .Add("发电机组设置", "发电机组设置")
                    .Add("定时开停机设置", "定时开停机设置")
                    .Add("负载设置", "负载设置")
                    .Add("输入口", "可编程输入设置")
                    .Add("输出口", "可编程输出设置")
                    .Add("模块设置", "模块设置")
                    ' The network page exists only on HAT600PS and HAT600PBI. In every language
                    ' branch, "同步" exists only on HAT600PS.
                    If Common.ContrConfigName = "HAT600PS" Or Common.ContrConfigName = "HAT600PBI" Then
                        .Add("网络设置", "网络设置")
                    End If
                End With

                With TreeView1.Nodes(0).Nodes("交流设置").Nodes
                    .Add("交流设置选项", "选项")
                    .Add("交流设置延时", "延时")
                    .Add("交流设置电压", "电压")
                    .Add("交流设置频率", "频率")
                End With
                With TreeView1.Nodes(0).Nodes("开关设置").Nodes
                    .Add("开关", "开关")
                    If Common.ContrConfigName = "HAT600PS" Then
                        .Add("同步", "同步")
                    End If
                End With

                With TreeView1.Nodes(0).Nodes("输出口").Nodes
                    .Add("输出口设置", "输出口设置")
                    .Add("自定义组合输出1-2", "自定义组合输出1-2")
                    .Add("自定义组合输出3-4", "自定义组合输出3-4")
                    .Add("自定义组合输出5-6", "自定义组合输出5-6")
                End With


                TreeView1.Nodes.Add("模块监控", "模块监控")
                With TreeView1.Nodes(1).Nodes
                    .Add("实时监控", "实时监控")
                    .Add("电力监控1", "电力监控1")
                    .Add("电力监控2", "电力监控2")
                    .Add("谐波分析", "谐波分析")
                    .Add("历史记录", "历史记录")
                    ' The key "数据分析" differs from the shown text, so code that selects this node
                    ' must use the key.
                    .Add("数据分析", "黑匣子")

                End With
                TreeView1.Nodes.Add("模块校准", "模块校准")
                With TreeView1.Nodes(2).Nodes
                    .Add("日期/时间及累计数据", "日期/时间及累计数据")
                    .Add("通讯设置", "通讯设置")

                End With
                TreeView1.EndUpdate()
            ElseIf Common.Language = Common._Language.zh_tw Then
                TreeView1.Nodes.Clear()
                TreeView1.BeginUpdate()
                TreeView1.Nodes.Add("模块配置", "模塊配置")
                With TreeView1.Nodes(0).Nodes
                    .Add("交流设置", "交流設置")
                    .Add("开关设置", "開關設置")
                    .Add("发电机组设置", "發電機組設置")
                    .Add("定时开停机设置", "定時開停機設置")
                    .Add("负载设置", "負載設置")
                    .Add("输入口", "可程式Aux輸入設定")
                    .Add("输出口", "可程式Aux輸出設定")
                    .Add("模块设置", "模組設定")
                    If Common.ContrConfigName = "HAT600PS" Or Common.ContrConfigName = "HAT600PBI" Then
                        .Add("网络设置", "網絡設置")
                    End If
                End With

                With TreeView1.Nodes(0).Nodes("交流设置").Nodes
                    .Add("交流设置选项", "選項")
                    .Add("交流设置延时", "延時")
                    .Add("交流设置电压", "電壓")
                    .Add("交流设置频率", "頻率")
                End With
                With TreeView1.Nodes(0).Nodes("开关设置").Nodes
                    .Add("开关", "開關")
                    If Common.ContrConfigName = "HAT600PS" Then
                        .Add("同步", "同步")
                    End If
                End With

                With TreeView1.Nodes(0).Nodes("输出口").Nodes
                    .Add("输出口设置", "輸出口設置")
                    .Add("自定义组合输出1-2", "自定義組合輸出1-2")
                    .Add("自定义组合输出3-4", "自定義組合輸出3-4")
                    .Add("自定义组合输出5-6", "自定義組合輸出5-6")
                End With


                TreeView1.Nodes.Add("模块监控", "模塊監控")
                With TreeView1.Nodes(1).Nodes
                    .Add("实时监控", "實時監控")
                    .Add("电力监控1", "電力監控1")
                    .Add("电力监控2", "電力監控2")
                    .Add("谐波分析", "諧波分析")
                    .Add("历史记录", "歷史記錄")
                    .Add("数据分析", "黑匣子")

                End With
                TreeView1.Nodes.Add("模块校准", "模塊校準")
                With TreeView1.Nodes(2).Nodes

                    .Add("日期/时间及累计数据", "日期/時間及累計數據")
                    .Add("通讯设置", "通訊設置")
                End With
                TreeView1.EndUpdate()

            Else
                TreeView1.Nodes.Clear()
                TreeView1.BeginUpdate()
                TreeView1.Nodes.Add("模块配置", "Module")
                With TreeView1.Nodes(0).Nodes
                    .Add("交流设置", "AC Config")
                    .Add("开关设置", "Switch Config")
                    .Add("发电机组设置", "Genset Config")
                    .Add("定时开停机设置", "Scheduler Config")
                    .Add("负载设置", "Load Config")
                    .Add("输入口", "Digital Inputs Config")
                    .Add("输出口", "Relay Outputs Config")
                    .Add("模块设置", "Module  Config")
                    If Common.ContrConfigName = "HAT600PS" Or Common.ContrConfigName = "HAT600PBI" Then
                        .Add("网络设置", "Network Settings")
                    End If
                End With
                With TreeView1.Nodes(0).Nodes("交流设置").Nodes
                    .Add("交流设置选项", "Options")
                    .Add("交流设置延时", "Delay")
                    .Add("交流设置电压", "Voltage")
                    .Add("交流设置频率", "Frequency")
                End With
                With TreeView1.Nodes(0).Nodes("开关设置").Nodes
                    .Add("开关", "Switch")
                    If Common.ContrConfigName = "HAT600PS" Then
                        .Add("同步", "Sync")
                    End If
                End With

                With TreeView1.Nodes(0).Nodes("输出口").Nodes
                    .Add("输出口设置", "Relay Outputs")
                    .Add("自定义组合输出1-2", "Combined Output 1-2")
                    .Add("自定义组合输出3-4", "Combined Output 3-4")
                    .Add("自定义组合输出5-6", "Combined Output 5-6")
                End With


                TreeView1.Nodes.Add("模块监控", "Module Monitoring")
                With TreeView1.Nodes(1).Nodes
                    .Add("实时监控", "Monitoring")
                    .Add("电力监控1", "Electricity Display 1")
                    .Add("电力监控2", "Electricity Display 2")
                    .Add("谐波分析", "Harmonics Analysis")
                    .Add("历史记录", "Historical  Records")
                    .Add("数据分析", "Black Box")

                End With
                TreeView1.Nodes.Add("模块校准", "Module Calibrate")
                With TreeView1.Nodes(2).Nodes
                    .Add("日期/时间及累计数据", "Date/Time and Accumulation")
                    .Add("通讯设置", "Communication")

                End With
                TreeView1.EndUpdate()

            End If
        Else
            If Not CurrentContr Is Nothing Then
                CurrentContr.LoadTree(TreeView1)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Pressing Ctrl+J (char 10) and then Ctrl+Z (char 26) toggles AdjustNode under the calibration
    ''' root. Any other key clears the buffer. A repeated Ctrl+J gives "JJ", which cannot match
    ''' until another key clears it.
    ''' </summary>
    Private Sub FrmMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(&HA) Then
            KeyName = KeyName + "J"

        ElseIf e.KeyChar = Chr(&H1A) Then
            KeyName = KeyName + "Z"
        Else
            KeyName = ""
        End If
        If KeyName = "JZ" Then
            ' AdjustNode must already be assigned, because the Else branch sets its Text.
            If TreeView1.Nodes(2).Nodes.Contains(AdjustNode) Then
                AdjustNode.Remove()
            Else
                If Common.Language = Common._Language.ch Then


                    AdjustNode.Text = "数据校准"
                ElseIf Common.Language = Common._Language.zh_tw Then
                    AdjustNode.Text = "數據校準"
                Else
                    AdjustNode.Text = "Module Adjust"
                End If
                TreeView1.Nodes(2).Nodes.Add(AdjustNode)
                TreeView1.SelectedNode = AdjustNode

            End If

            ' The buffer is cleared after a toggle so the next pair starts fresh.
            KeyName = ""
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Invoke runs the call on the UI thread and blocks the calling thread until it finishes.
    ''' </summary>
    Private Sub _MsgboxShow(ByVal str As String)
        If Me.InvokeRequired Then 'InvokeRequired required compares the thread ID of the
            Me.Invoke(New De_MsgboxShow(AddressOf UI_MsgboxShow), str)
        Else
            UI_MsgboxShow(str)
        End If
    End Sub
    Private Sub _Set_fr_Form()
        If Me.InvokeRequired Then 'InvokeRequired required compares the thread ID of the
            Me.Invoke(New De_Set_fr_From(AddressOf UI_Set_fr_From))
        Else
            UI_Set_fr_From()
        End If
    End Sub
    Private Sub _ProgressBarShow(ByVal value As Integer)
        If Me.InvokeRequired Then 'InvokeRequired required compares the thread ID of the
            Me.Invoke(New De_ProgressBarShow(AddressOf UI_ProgressBarShow), value)
        Else
            UI_ProgressBarShow(value)
        End If
    End Sub

    '如果更改控制器，那么也要更改上遍语言包
    Private Sub 写入语言包ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        fr.Close()
        ' The language-pack writer form is created only for the five HAT600R models.
        If InitValue(0) = "HAT600R" Or InitValue(0) = "HAT600RBI" Or InitValue(0) = "HAT600RB" Or InitValue(0) = "HAT600RI" Or InitValue(0) = "HAT600RS" Then
            fr = New Frm_WriteLanguage600R
        End If
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink

        fr.MdiParent = Me
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.BackColor = Color.White
        fr.Show()
        Label1.Text = fr.Text
    End Sub
    Public Sub _ChangeTreeview()

        ' This wrapper invokes itself, so the Else branch always runs on the UI thread.
        If Me.InvokeRequired Then 'InvokeRequired required compares the thread ID of the
            Me.Invoke(New De_ChangeTreeview(AddressOf _ChangeTreeview))
        Else
            ChangeLanguage()
            TreeView1.SelectedNode = TreeView1.Nodes(0)
        End If
    End Sub


    Private Sub 繁体中文ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 繁体中文ToolStripMenuItem.Click
        Common.Language = Common._Language.zh_tw
        ChangeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)

        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""
    End Sub

    Private Sub FrmMain_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub
    Private Shared tempInterval As Integer
    ''' <summary>
    ''' This is the polling tick. It applies pending link settings, periodically re-reads the device
    ''' model and runs one work cycle for the monitored model.
    ''' </summary>
    Public Sub ComTimer_Handler()
        ' After an error, the tick slows to 50 ms and times = -1 forces a model read on this tick.
        If ComData_Err Or Com_Err Then
            TimerMain.Interval = 50
            times = -1
        Else
            TimerMain.Interval = 1

        End If


        Try
            ' The timer stays off while a cycle runs, so no new tick starts until this one
            ' re-enables it.
            TimerMain.Enabled = False

            If Com_Refresh Then
                Com_Refresh = False
                If False = OpenCom() Then
                End If
            End If
            ' Link settings are applied here, between cycles, not in the combo-box handlers.
            If COM.BaudRate <> _BaudRate Then
                debugPrint("开始切换_BaudRate @@@@@@@@@@@@@@@@ .COM.BaudRate" & COM.BaudRate & "_BaudRate" & _BaudRate, False)
                COM.BaudRate = _BaudRate
            End If
            If COM.Parity <> _Parity Then
                COM.Parity = _Parity
                Common.debugPrint("切换了_Parity @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            End If
            If COM.StopBits <> _StopBits Then
                COM.StopBits = _StopBits
                Common.debugPrint("切换了_StopBits @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            End If
            ' While Com_Err is set, tempInterval is 0 and the model is read on every tick.
            If Com_Err Then
                tempInterval = 0
            End If
            If times <= 0 Then
                times = tempInterval

                debugPrint("主程序读取型号", False)
                If False = ReadMoudleInfo() Then
                    WorkNum = 0
                End If
            End If
            ' The model is read once every tempInterval ticks and on every tick when tempInterval
            ' is 0 or 1. For example, with tempInterval = 3, reads happen on ticks 1, 4 and 7.
            times = IIf(times <= 0, tempInterval, times - 1)

            ' HAT600P models run through Main_Work; all other models run through a controller
            ' instance.
            If ContrMonitorName = "HAT600PBI" Or ContrMonitorName = "HAT600PI" Or ContrMonitorName = "HAT600PB" Or ContrMonitorName = "HAT600P" Or ContrMonitorName = "HAT600PS" Then
                Main_Work.Main_Cycle()

            ElseIf CurrentContr Is Nothing Then
                SetContrClass(CurrentContr)
            Else

                ' When the configured and monitored models differ, a separate monitor instance is
                ' rebuilt on every tick with ifSetContrName = False.
                If ContrConfigName <> ContrMonitorName Then
                    SetContrClass(CurrentMonitorContr, False)
                    CurrentMonitorContr.Main_Cycle()
                Else
                    CurrentContr.Main_Cycle()
                End If
            End If

            TimerMain.Enabled = True
        Catch ex As Exception
            TimerMain.Enabled = True
            debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ComTimer_Handler,异常 重启啦！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！" & ex.ToString, False)

        End Try


    End Sub

    ''' <summary>
    ''' Each model menu item asks for confirmation, then closes the open page and replaces
    ''' CurrentContr with a new instance for that model. It then rebuilds the tree and resets
    ''' ComCmd.ReadUcode and WorkNum. The HAT600RI, RB, R and RS handlers repeat this sequence with
    ''' their own name.
    ''' </summary>
    Private Sub HAT600RBIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel,
           Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then
            打印PToolStripMenuItem.Visible = False
            If fr Is Nothing Then
            Else
                fr.Close()
            End If
            InitValue(0) = "HAT600RBI"
            CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ComCheck()

            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT600RBI"
            ComCmd.ReadUcode = True
            WorkNum = 0
        End If

    End Sub

    Private Sub HAT600RIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel,
          Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then
            打印PToolStripMenuItem.Visible = False

            If fr Is Nothing Then
            Else
                fr.Close()
            End If
            InitValue(0) = "HAT600RI"


            CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ComCheck()

            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT600RI"
            ComCmd.ReadUcode = True
            WorkNum = 0
        End If

    End Sub

    Private Sub HAT600RBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel,
          Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then
            打印PToolStripMenuItem.Visible = False
            If fr Is Nothing Then
            Else
                fr.Close()
            End If

            InitValue(0) = "HAT600RB"

            CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT600RB"
            ComCmd.ReadUcode = True
            WorkNum = 0
        End If


    End Sub

    Private Sub HAT600RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel,
          Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then
            打印PToolStripMenuItem.Visible = False
            If fr Is Nothing Then
            Else
                fr.Close()
            End If

            InitValue(0) = "HAT600R"
            CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ComCheck()

            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT600R"
            ComCmd.ReadUcode = True
            WorkNum = 0
        End If

    End Sub

    Private Sub HAT600RSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel,
          Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then
            打印PToolStripMenuItem.Visible = False
            If fr Is Nothing Then
            Else
                fr.Close()
            End If
            InitValue(0) = "HAT600RS"
            CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT600RS"
            ComCmd.ReadUcode = True
            WorkNum = 0
        End If


    End Sub

    ''' <summary>
    ''' Only the five HAT600R names create an instance. Any other ContrMonitorName leaves contr
    ''' unchanged, possibly Nothing.
    ''' </summary>
    Private Sub SetContrClass(ByRef contr As Common, Optional ByVal ifSetContrName As Boolean = True) '实例化控制器

        Select Case ContrMonitorName
            Case "HAT600RBI"

                contr = New HAT600R_Module.HAT600R(ContrMonitorName, ifSetContrName)   '更改所用控制器
            Case "HAT600RI"
                contr = New HAT600R_Module.HAT600R(ContrMonitorName, ifSetContrName) '更改所用控制器
            Case "HAT600RB"
                contr = New HAT600R_Module.HAT600R(ContrMonitorName, ifSetContrName)
            Case "HAT600R"
                contr = New HAT600R_Module.HAT600R(ContrMonitorName, ifSetContrName)
            Case "HAT600RS"
                contr = New HAT600R_Module.HAT600R(ContrMonitorName, ifSetContrName)
        End Select



    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Val gives 0 for non-numeric text, and SerialPort does not accept a baud rate of 0 when
        ' the next tick applies it.
        _BaudRate = Val(ToolStripComboBox1.Text)
        debugPrint("ToolStripComboBox1.SelectedItem:" & _BaudRate, False)
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The item order must match System.IO.Ports.Parity: None, Odd, Even, Mark, Space (0 to 4).
        _Parity = ToolStripComboBox2.SelectedIndex
        debugPrint("@@@@@@@@@@@@切换Parity为" & _Parity, False)
    End Sub

    Private Sub ToolStripComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The +1 skips StopBits.None, so index 0 maps to One, 1 to Two and 2 to OnePointFive. An
        ' index of -1 gives None, which SerialPort does not accept.
        _StopBits = ToolStripComboBox3.SelectedIndex + 1
        debugPrint("@@@@@@@@@@@@切换StopBits为" & _StopBits, False)
    End Sub

    Private Sub ToolStripLabel1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub IpAddr1_IpAddr_ValueChange(ByVal sender As Object, ByVal e As System.EventArgs)
        ip1 = IpAddr1.Addr1
        ip2 = IpAddr1.Addr2
        ip3 = IpAddr1.Addr3
        ip4 = IpAddr1.Addr4
        ' An open TCP client is dropped and reopened with the new address. With no client yet, the
        ' address is only stored for the next OpenCom.
        If TCP_IP Then
            If Not TCPClient Is Nothing Then
                TCPClient.DisConnect()
                TCPClient = Nothing
                OpenCom()
            End If

        End If

    End Sub

End Class
