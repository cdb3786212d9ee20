Imports HAT600R

''' <summary>
''' 002 FrmMain (issue 6): each job through FrmMain's own handlers and timers, against the device stand-in over
''' TCP. All tests share one FrmMain (its Load hooks Main_Work's events once), kept by Prog.
''' </summary>
Public Class ProgramTests

    <Fact>
    Public Sub Start_TakesTheSettings()
        Dim f = Prog.Main()
        Assert.Equal("HAT600PB", Prog.StartModel)
        Assert.Equal({"模块配置", "模块监控", "模块校准"}, Prog.StartTree)
        Assert.Equal({"11", "22", "33", "0"}, Define.InitValue.Skip(3).ToArray())
        Assert.Equal("127.0.0.1", f.IpAddr1.IpAddress)
        Assert.Equal("5", f.ModAddrToolStripComboBox.Text)
        Assert.Equal("19200bps", f.ToolStripComboBox1.Text)
        Assert.Equal(2, f.ToolStripComboBox2.SelectedIndex)
        Assert.Equal(2, NorleNix.Common._StopBits)
    End Sub

    <Fact>
    Public Sub TcpLink_ShowsTheConnectedModel()
        Using dev As New DeviceStandIn("R")
            Dim f = Prog.Connect(dev, DialogResult.Cancel)
            Assert.True(Prog.Pump(Function() f.ModConnToolStripStatusLabel.Text = "HAT600R" And f.TXTConnToolStripStatusLabel.Text = "已连接-"))
            Assert.True(f.ReadToolStripButton.Enabled)
            Assert.Equal("V1.6", NorleNix.Common.ContrMonitorSofVersion)
        End Using
    End Sub

    <Fact>
    Public Sub FirstConnection_ReadsTheConfigurationOfTheConnectedModel()
        Using dev As New DeviceStandIn("R")
            Dim f = Prog.Connect(dev, DialogResult.OK)
            Assert.True(Prog.Pump(Function() Prog.Boxes.Contains("读取配置完成"), 60))
            Assert.Equal("HAT600R", NorleNix.Common.ContrConfigName)
            Assert.Equal("HAT600R", f.Label2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NewSaveOpen_RoundTrip()
        Dim f = Prog.Main()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "prog-test-rs.hgm")
        f.HAT600RSToolStripMenuItem.PerformClick()
        Assert.Equal("HAT600RS", f.Label2.Text)
        f.ToolStripTextBox4.Text = path
        f.SaveToolStripButton.PerformClick()
        Assert.Contains("文件保存成功", Prog.Boxes)
        f.HAT600RBToolStripMenuItem1.PerformClick()
        Assert.Equal("HAT600RB", NorleNix.Common.ContrConfigName)
        Assert.True(f.OpenConfigFile(path))
        Assert.Equal("HAT600RS", NorleNix.Common.ContrConfigName)
        Assert.Equal("HAT600RS", f.Label2.Text)
        Assert.Equal(path, f.ToolStripTextBox4.Text)
    End Sub

    <Fact>
    Public Sub Write_RefusedWhileTheModelsDiffer()
        Using dev As New DeviceStandIn("R")
            Dim f = Prog.Connect(dev, DialogResult.Cancel)
            f.HAT600RIToolStripMenuItem.PerformClick()
            Assert.True(Prog.Pump(Function() f.WriteToolStripButton.Enabled And NorleNix.Common.FirstConnect))
            Prog.Boxes.Clear()
            f.WriteToolStripButton.PerformClick()
            Assert.Equal({"请选择正确的控制器型号"}, Prog.Boxes)
            Assert.False(NorleNix.Common.ComCmd.WConfig)
        End Using
    End Sub

    <Fact>
    Public Sub Language_SwitchesMenusCombosAndTree()
        Dim f = Prog.Main()
        f.HAT600RBIToolStripMenuItem.PerformClick()
        Try
            f.英文EnglishToolStripMenuItem.PerformClick()
            Assert.Equal("&File", f.FileMenu.Text)
            Assert.Equal("None", f.ToolStripComboBox2.Items(0))
            f.繁体中文ToolStripMenuItem.PerformClick()
            Assert.Equal("打開配置(&O)", f.OpenToolStripMenuItem.Text)
            Assert.Equal("無校驗", f.ToolStripComboBox2.Items(0))
            f.HAT600RBIToolStripMenuItem1.PerformClick()
            Assert.Equal("模塊配置", f.TreeView1.Nodes(0).Text)
        Finally
            f.简体中文CHSToolStripMenuItem.PerformClick()
        End Try
        Assert.Equal("文件(&F)", f.FileMenu.Text)
    End Sub

    <Fact>
    Public Sub RefreshPorts_ListsThemInComboAndMenu_AndUsbLinks()
        Using dev As New DeviceStandIn("R")
            Dim f = Prog.Connect(dev, DialogResult.Cancel)
            Dim ports = {"TCP/IP", "USB"}.Concat(IO.Ports.SerialPort.GetPortNames()).ToArray()
            Assert.Equal(ports, f.PortToolStripComboBox.Items.Cast(Of String)().ToArray())
            Assert.Equal(ports, f.PortToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
            NorleNix.USB_HID_600R.Port = dev.RtuPort
            f.PortToolStripMenuItem.DropDownItems(1).PerformClick()
            Assert.True(DirectCast(f.PortToolStripMenuItem.DropDownItems(1), ToolStripMenuItem).Checked)
            Assert.True(NorleNix.Common.USB_Com And NorleNix.USB_HID_600R.IsOpen And Not NorleNix.Common.Com_Err)
            NorleNix.Common.ContrMonitorName = ""
            Assert.True(Prog.Pump(Function() NorleNix.Common.ContrMonitorName = "HAT600R"))
            f.PortToolStripComboBox.SelectedIndex = 0
            Assert.False(NorleNix.USB_HID_600R.IsOpen)
        End Using
    End Sub

End Class

''' <summary>
''' The one FrmMain of the tests, loaded from a settings file of the tests' own; answers every modal form (message
''' boxes, FrmWarning) with Reply and keeps the message boxes' texts in Boxes.
''' </summary>
Friend Module Prog
    Public Reply As DialogResult = DialogResult.OK
    Public ReadOnly Boxes As New List(Of String)
    Public StartModel As String
    Public StartTree As String()
    Private f As FrmMain
    Private ReadOnly answer As New Timer With {.Interval = 50}

    Function Main() As FrmMain
        If f Is Nothing Then
            Define.SettingFile = IO.Path.Combine(IO.Path.GetTempPath(), "prog-test.ini")
            IO.File.WriteAllLines(Define.SettingFile, {"模块=HAT600PB", "语言=简体中文", "端口=TCP/IP", "技术员1=11", "技术员2=22", "工程师=33",
                "Update=0", "波特率=19200", "校验位=2", "停止位=2", "IP=127.0.0.1", "TCP端口=1", "模块地址=5", "USB=1"})
            AddHandler answer.Tick, AddressOf Answer_Tick
            answer.Start()
            f = New FrmMain
            f.Show()
            StartModel = f.Label2.Text
            StartTree = f.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
        End If
        ' the link to an earlier test's stand-in goes, as when the IP box changes
        If NorleNix.Common.TCPClient IsNot Nothing Then NorleNix.Common.TCPClient.DisConnect()
        NorleNix.Common.TCPClient = Nothing
        Define.TCPPort = 1
        Return f
    End Function

    ''' <summary>TCP/IP to the stand-in as a user does it: the port combo's TCP/IP, then 刷新端口.</summary>
    Function Connect(dev As DeviceStandIn, replyToPrompts As DialogResult) As FrmMain
        Main()
        Reply = replyToPrompts
        Boxes.Clear()
        Define.TCPPort = dev.TcpPort
        f.PortToolStripComboBox.SelectedIndex = 0
        f.RefreshToolStripButton.PerformClick()
        Return f
    End Function

    Function Pump(cond As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
        Dim t = Now.AddSeconds(seconds)
        While Not cond() And Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(2)
        End While
        Return cond()
    End Function

    Private Sub Answer_Tick(sender As Object, e As EventArgs)
        For Each m As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If m.Modal Then
                Dim t = m.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                If t IsNot Nothing Then Boxes.Add(t.GetValue(m))
                m.DialogResult = If(t Is Nothing, DialogResult.OK, Reply)
            End If
        Next
    End Sub
End Module
