''' <summary>
''' 002 FrmMain through its own handlers and timers, against the device stand-in over
''' TCP. All tests share one FrmMain (its Load hooks Main_Work's events once), kept by Prog.
''' </summary>
Public Class ProgramTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit disposes the test class instance after every test, so FrmMain's timers stop and the
    ''' shared state goes back before the next test runs, whichever class that test belongs to.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Prog.Quiet()
    End Sub

    <Fact>
    Public Sub Start_TakesTheSettings()
        ' Main creates and shows FrmMain only on its first call, so StartModel and StartTree hold
        ' what the form showed when it first loaded from the settings file, and clicks in later
        ' tests don't change them.
        Dim f = Prog.Main()
        Assert.Equal("HAT600PB", Prog.StartModel)
        Assert.Equal({"模块配置", "模块监控", "模块校准"}, Prog.StartTree)
        ' Skip(3) drops the first three entries of InitValue, and the remaining four are expected
        ' to equal the 技术员1, 技术员2, 工程师 and Update values Main wrote (11, 22, 33, 0).
        Assert.Equal({"11", "22", "33", "0"}, CType(Prog.D("InitValue"), String()).Skip(3).ToArray())
        Assert.Equal("127.0.0.1", Prog.C("IpAddr1").IpAddress)
        Assert.Equal("5", Prog.C("ModAddrToolStripComboBox").Text)
        Assert.Equal("19200bps", Prog.C("ToolStripComboBox1").Text)
        ' 校验位=2 in the settings is expected as SelectedIndex 2, and 停止位=2 as the shared _StopBits
        ' of 2.
        Assert.Equal(2, Prog.C("ToolStripComboBox2").SelectedIndex)
        Assert.Equal(2, NorleNix.Common._StopBits)
    End Sub

    <Fact>
    Public Sub TcpLink_ShowsTheConnectedModel()
        Using dev As New DeviceStandIn("R")
            Prog.Main()
            Prog.C("HAT600RToolStripMenuItem").PerformClick()                ' the R family's cycle
            Dim f = Prog.Connect(dev, DialogResult.Cancel)
            ' Pump polls for up to 30 seconds and returns False if the two labels never match
            ' together, so the assert fails instead of the test hanging.
            Assert.True(Prog.Pump(Function() Prog.C("ModConnToolStripStatusLabel").Text = "HAT600R" And Prog.C("TXTConnToolStripStatusLabel").Text = "已连接-"))
            Assert.True(Prog.C("ReadToolStripButton").Enabled)
            Assert.Equal("V1.6", NorleNix.Common.ContrMonitorSofVersion)
            dev.Dispose()                                                   ' the device drops the link
            ' Once the device has closed its side, the status text is expected to fall back within
            ' Pump's default 30 seconds.
            Assert.True(Prog.Pump(Function() Prog.C("TXTConnToolStripStatusLabel").Text = "未连接"))
        End Using
    End Sub

    <Fact>
    Public Sub About_ShowsTheConnectedModelAndVersion()
        Using dev As New DeviceStandIn("R")
            Dim f = Prog.Connect(dev, DialogResult.Cancel)
            Assert.True(Prog.Pump(Function() NorleNix.Common.ContrMonitorName = "HAT600R"))
            Prog.C("AboutToolStripMenuItem").PerformClick()
            ' Forms is the non-public static default-instance collection; reading its m_frmAbout
            ' backing field gets the instance the About click made, whereas reading the property
            ' would create a new one if none existed.
            Dim forms = GetType(HAT600R.FrmMain).Assembly.GetType("HAT600R.My.MyProject").GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
            Dim shown = CType(forms.GetType().GetField("m_frmAbout").GetValue(forms), Form).Controls(0).Text   ' the default instance FrmMain showed
            Assert.Contains("连接的控制器: HAT600R  V1.6", shown)
        End Using
    End Sub

    <Fact>
    Public Sub CtrlJThenCtrlZ_ShowsAndHidesTheCalibrationNode()
        Dim f = Prog.Main()
        ' keys sends char 10 then char 26 through FrmMain's protected OnKeyPress, as the keyboard
        ' would; the first call is expected to add the node under the third top node and the
        ' second to remove it.
        Dim keys = Sub()
                       For Each k In {ChrW(10), ChrW(26)}
                           f.GetType().GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyPressEventArgs(k)})
                       Next
                   End Sub
        keys()
        ' The ?. keeps a missing node from throwing, so the assert fails on a Nothing text
        ' instead.
        Assert.Equal("数据校准", Prog.C("TreeView1").Nodes(2).Nodes("数据校准")?.Text)
        keys()
        Assert.Null(Prog.C("TreeView1").Nodes(2).Nodes("数据校准"))
    End Sub

    <Fact>
    Public Sub FirstConnection_ReadsTheConfigurationOfTheConnectedModel()
        Using dev As New DeviceStandIn("R")
            ' OK answers every prompt here, unlike the other TCP tests, so the first connection is
            ' expected to go on and read the configuration; Pump waits up to 60 seconds for that.
            Dim f = Prog.Connect(dev, DialogResult.OK)
            Assert.True(Prog.Pump(Function() Prog.Boxes.Contains("读取配置完成"), 60))
            Assert.Equal("HAT600R", NorleNix.Common.ContrConfigName)
            Assert.Equal("HAT600R", Prog.C("Label2").Text)
        End Using
    End Sub

    <Fact>
    Public Sub NewSaveOpen_RoundTrip()
        Dim f = Prog.Main()
        ' The file name is fixed in the temp folder, so each run overwrites the same file.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "prog-test-rs.hgm")
        Prog.C("HAT600RSToolStripMenuItem").PerformClick()
        Assert.Equal("HAT600RS", Prog.C("Label2").Text)
        Prog.C("ToolStripTextBox4").Text = path
        Prog.C("SaveToolStripButton").PerformClick()
        Assert.Contains("文件保存成功", Prog.Boxes)
        ' Switching to another model first means the checks after OpenConfigFile can only pass if
        ' the file, and not the earlier click, brought HAT600RS back.
        Prog.C("HAT600RBToolStripMenuItem1").PerformClick()
        Assert.Equal("HAT600RB", NorleNix.Common.ContrConfigName)
        Assert.True(f.OpenConfigFile(path))
        Assert.Equal("HAT600RS", NorleNix.Common.ContrConfigName)
        Assert.Equal("HAT600RS", Prog.C("Label2").Text)
        Assert.Equal(path, Prog.C("ToolStripTextBox4").Text)
    End Sub

    <Fact>
    Public Sub Write_RefusedWhileTheModelsDiffer()
        Using dev As New DeviceStandIn("R")
            Dim f = Prog.Connect(dev, DialogResult.Cancel)
            ' This picks a model other than the connected HAT600R, so the configured and connected
            ' names differ when the write is tried.
            Prog.C("HAT600RIToolStripMenuItem").PerformClick()
            Assert.True(Prog.Pump(Function() Prog.C("WriteToolStripButton").Enabled And NorleNix.Common.FirstConnect))
            ' Messages raised while connecting are cleared, so only what the write click raises is
            ' compared.
            Prog.Boxes.Clear()
            Prog.C("WriteToolStripButton").PerformClick()
            Assert.Equal({"请选择正确的控制器型号"}, Prog.Boxes)
            Assert.False(NorleNix.Common.ComCmd.WConfig)
        End Using
    End Sub

    <Fact>
    Public Sub Language_SwitchesMenusCombosAndTree()
        Dim f = Prog.Main()
        Prog.C("HAT600RBIToolStripMenuItem").PerformClick()
        ' Selecting this node opens its page into Common.fr, and the language switch below is then
        ' expected to retitle that page.
        Prog.C("TreeView1").SelectedNode = Prog.C("TreeView1").Nodes.Find("谐波分析", True)(0)
        ' Finally puts the language back to 简体中文 even when an assert fails, because every later
        ' test shares this form.
        Try
            Prog.C("英文EnglishToolStripMenuItem").PerformClick()
            Assert.Equal("&File", Prog.C("FileMenu").Text)
            Assert.Equal("Harmonics Analysis", NorleNix.Common.fr.Text)   ' the open page too
            Assert.Equal("None", Prog.C("ToolStripComboBox2").Items(0))
            ' This opens a page from the menu instead of the tree, to check that a later language
            ' change leaves fr as that page.
            Prog.C("写入语言包ToolStripMenuItem").PerformClick()
            Prog.C("繁体中文ToolStripMenuItem").PerformClick()
            Assert.IsType(Of HAT600R_Module.Frm_WriteLanguage600R)(NorleNix.Common.fr)  ' a page the tree did not open stays
            Assert.Equal("打開配置(&O)", Prog.C("OpenToolStripMenuItem").Text)
            Assert.Equal("無校驗", Prog.C("ToolStripComboBox2").Items(0))
            Prog.C("HAT600RBIToolStripMenuItem1").PerformClick()
            Assert.Equal("模塊配置", Prog.C("TreeView1").Nodes(0).Text)
        Finally
            Prog.C("简体中文CHSToolStripMenuItem").PerformClick()
        End Try
        Assert.Equal("文件(&F)", Prog.C("FileMenu").Text)
    End Sub

    <Fact>
    Public Sub RefreshPorts_ListsThemInComboAndMenu_AndUsbLinks()
        Using dev As New DeviceStandIn("R")
            Dim f = Prog.Connect(dev, DialogResult.Cancel)
            ' The expected order is TCP/IP, USB, then the serial ports the OS reports, in both the
            ' combo and the menu.
            Dim ports = {"TCP/IP", "USB"}.Concat(IO.Ports.SerialPort.GetPortNames()).ToArray()
            Assert.Equal(ports, CType(Prog.C("PortToolStripComboBox"), ToolStripComboBox).Items.Cast(Of String)().ToArray())
            Assert.Equal(ports, CType(Prog.C("PortToolStripMenuItem"), ToolStripMenuItem).DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
            ' The USB class is pointed at the device's RTU port, so clicking menu item 1 (USB)
            ' opens a link to it.
            NorleNix.USB_HID_600R.Port = dev.RtuPort
            Prog.C("PortToolStripMenuItem").DropDownItems(1).PerformClick()
            Assert.True(DirectCast(Prog.C("PortToolStripMenuItem").DropDownItems(1), ToolStripMenuItem).Checked)
            Assert.True(NorleNix.Common.USB_Com And NorleNix.USB_HID_600R.IsOpen And Not NorleNix.Common.Com_Err)
            ' Clearing the name makes the following Pump prove that a fresh read over USB set it
            ' again.
            NorleNix.Common.ContrMonitorName = ""
            Assert.True(Prog.Pump(Function() NorleNix.Common.ContrMonitorName = "HAT600R"))
            ' Index 0 is TCP/IP, and choosing it is expected to close the USB link.
            Prog.C("PortToolStripComboBox").SelectedIndex = 0
            Assert.False(NorleNix.USB_HID_600R.IsOpen)
        End Using
    End Sub

End Class

''' <summary>
''' The one FrmMain of the tests, loaded from a settings file of the tests' own; answers every modal form (message
''' boxes, FrmWarning) with Reply and keeps the message boxes' texts in Boxes.
''' </summary>
Friend Module Prog
    ''' <summary>
    ''' This is the result given to modal forms that have a msgbox_text field; every other modal
    ''' form gets OK.
    ''' </summary>
    Public Reply As DialogResult = DialogResult.OK
    ''' <summary>
    ''' Answer_Tick adds texts in the order it finds the forms, and tests clear the list just before
    ''' the step they check.
    ''' </summary>
    Public ReadOnly Boxes As New List(Of String)
    Public StartModel As String
    Public StartTree As String()
    ''' <summary>
    ''' Main creates the form once and keeps it for the whole run, so FrmMain's Load and its event
    ''' hooks happen only once.
    ''' </summary>
    Private f As HAT600R.FrmMain
    ''' <summary>
    ''' ContrConfigName as it was at the last Quiet, which the next Main restores because other test
    ''' classes change it.
    ''' </summary>
    Private model As String
    ''' <summary>
    ''' This timer polls every 50 ms for modal forms to answer; it runs only between Main and Quiet.
    ''' </summary>
    Private ReadOnly answer As New Timer With {.Interval = 50}

    Function Main() As HAT600R.FrmMain
        If f Is Nothing Then
            ' The settings path must be set before FrmMain is created, so that its Load reads the
            ' file written on the next line.
            Prog.SetD("SettingFile", IO.Path.Combine(IO.Path.GetTempPath(), "prog-test.ini"))
            IO.File.WriteAllLines(Prog.D("SettingFile"), {"模块=HAT600PB", "语言=简体中文", "端口=TCP/IP", "技术员1=11", "技术员2=22", "工程师=33",
                "Update=0", "波特率=19200", "校验位=2", "停止位=2", "IP=127.0.0.1", "模块地址=5", "USB=1"})
            ' The handler is added inside the first-call branch, so repeated Main calls never hook
            ' it twice.
            AddHandler answer.Tick, AddressOf Answer_Tick
            f = New HAT600R.FrmMain
            f.Show()
            ' These are captured right after Show, before any test click can change the label or
            ' the tree.
            StartModel = Prog.C("Label2").Text
            StartTree = CType(C("TreeView1"), TreeView).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
        End If
        ' the link to an earlier test's stand-in goes, as when the IP box changes
        If NorleNix.Common.TCPClient IsNot Nothing Then NorleNix.Common.TCPClient.DisConnect()
        ' Setting the client to Nothing makes the next connection build a fresh client.
        NorleNix.Common.TCPClient = Nothing
        ' The port stays 1 until Connect puts in the device's own port.
        Prog.SetD("TCPPort", 1)
        Reply = DialogResult.OK                 ' an earlier test may have left Cancel
        ' what FrmMain_Load handed to NorleNix.Common, which other tests' code replaces
        NorleNix.Common.COM = D("COM")
        NorleNix.Common.Frm_MDI = f
        NorleNix.Common.ProgressBar = C("ToolStripProgressBar1")
        NorleNix.Common.ButtonCancel = C("BtnCancel")
        NorleNix.Common.LableModeName = C("Label2")
        NorleNix.Common.TopLable = C("Label1")
        NorleNix.Common.Tree = C("TreeView1")
        ' the model FrmMain's CurrentContr was made for (ModuleTests' own controllers set another)
        If model IsNot Nothing Then NorleNix.Common.ContrConfigName = model
        ' ModuleTests' answering timer is stopped, so only one timer closes modal forms; Quiet
        ' starts it again.
        If others IsNot Nothing Then others.Stop()
        answer.Start()
        ' TimerMain and TmrAlarm run only while one of Prog's tests is running.
        Timers(True)
        Return f
    End Function

    ''' <summary>
    ''' After each test FrmMain's timers stop and the shared state its Load set goes back to what other tests' code
    ''' expects; ModuleTests' answering timer holds while Prog answers.
    ''' </summary>
    Sub Quiet()
        Timers(False)
        answer.Stop()
        If others IsNot Nothing Then others.Start()
        NorleNix.Common.Frm_MDI = Nothing       ' closing FrmMain would end the test run
        If NorleNix.Common.TCPClient IsNot Nothing Then NorleNix.Common.TCPClient.DisConnect()
        NorleNix.Common.TCPClient = Nothing
        NorleNix.Common.TCP_IP = False
        ' The name is saved so the next Main can restore it after other classes change it.
        model = NorleNix.Common.ContrConfigName
    End Sub

    ''' <summary>
    ''' The timer is read from ModuleTests' non-public static field 应答; TryCast and ?. give Nothing
    ''' when the field is absent or holds no Timer, and each use checks for Nothing.
    ''' </summary>
    Private ReadOnly others As Timer = TryCast(GetType(ModuleTests).GetField("应答", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)?.GetValue(Nothing), Timer)

    Private Sub Timers(run As Boolean)
        For Each n In {"TimerMain", "TmrAlarm"}
            ' VB exposes WithEvents fields as properties, so the timers are found as non-public
            ' instance properties.
            CType(f.GetType().GetProperty(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Timer).Enabled = run
        Next
    End Sub

    ''' <summary>TCP/IP to the stand-in as a user does it: the port combo's TCP/IP, then 刷新端口.</summary>
    Function Connect(dev As DeviceStandIn, replyToPrompts As DialogResult) As HAT600R.FrmMain
        ' Main runs first so the shared state and timers are reset before the connect steps.
        Main()
        Reply = replyToPrompts
        Boxes.Clear()
        ' The port must be set before the refresh click, so the refresh connects to this device.
        Prog.SetD("TCPPort", dev.TcpPort)
        Prog.C("PortToolStripComboBox").SelectedIndex = 0
        Prog.C("RefreshToolStripButton").PerformClick()
        Return f
    End Function

    ''' <summary>A control or menu/tool/status item of FrmMain, by name (they are Friend).</summary>
    Function C(name As String) As Object
        ' A deep Find reaches controls at any nesting level, but ToolStrip items are not Controls,
        ' so they fall through to the stack search below.
        If f.Controls.Find(name, True).Length > 0 Then Return f.Controls.Find(name, True)(0)
        ' The stack walks every ToolStrip's items and pushes each drop-down's children, so menu
        ' items are found at any depth.
        Dim items As New Stack(Of ToolStripItem)(f.Controls.OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()))
        While items.Count > 0
            Dim i = items.Pop()
            If i.Name = name Then Return i
            If TypeOf i Is ToolStripDropDownItem Then
                For Each d As ToolStripItem In DirectCast(i, ToolStripDropDownItem).DropDownItems
                    items.Push(d)
                Next
            End If
        End While
        ' An unknown name throws, so a misspelt name fails the test at once.
        Throw New ArgumentException(name)
    End Function

    ''' <summary>A field of 002's Define module (Friend).</summary>
    Function D(name As String) As Object
        Return GetType(HAT600R.FrmMain).Assembly.GetType("HAT600R.Define").GetField(name).GetValue(Nothing)
    End Function

    Sub SetD(name As String, value As Object)
        GetType(HAT600R.FrmMain).Assembly.GetType("HAT600R.Define").GetField(name).SetValue(Nothing, value)
    End Sub

    ''' <summary>
    ''' Config_string is a structure, so the setter sets the field on a boxed ValueType and writes
    ''' that box back; setting the field on an unboxed copy would be lost.
    ''' </summary>
    Property Desc1 As String
        Get
            Return D("Config_string").控制器描述1
        End Get
        Set(value As String)
            Dim cs As ValueType = D("Config_string")
            cs.GetType().GetField("控制器描述1").SetValue(cs, value)
            SetD("Config_string", cs)
        End Set
    End Property

    ''' <summary>
    ''' Pump runs the message loop every 2 ms so timers and handlers run on the test thread; cond is
    ''' checked once more after the deadline, so a condition met on the last pass still counts.
    ''' </summary>
    Function Pump(cond As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
        Dim t = Now.AddSeconds(seconds)
        While Not cond() And Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(2)
        End While
        Return cond()
    End Function

    Private Sub Answer_Tick(sender As Object, e As EventArgs)
        ' ToList copies the collection, because setting DialogResult closes a form and changes
        ' OpenForms during the loop.
        For Each m As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If m.Modal Then
                ' Whether a form has a msgbox_text field decides both whether its text is kept and
                ' whether it gets Reply instead of OK.
                Dim t = m.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                If t IsNot Nothing Then Boxes.Add(t.GetValue(m))
                ' Setting DialogResult on a modal form ends its ShowDialog with that result.
                m.DialogResult = If(t Is Nothing, DialogResult.OK, Reply)
            End If
        Next
    End Sub
End Module
