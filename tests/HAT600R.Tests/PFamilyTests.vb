''' <summary>
''' 002 P family: Main_Work's cycle on 003's link layer, driven through FrmMain against the stand-in's P
''' image (HAT600P, V1.2).
''' </summary>
Public Class PFamilyTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs after each test, because xUnit disposes the test class instance it made for that
        ' test.
        Prog.Quiet()
    End Sub

    ''' <summary>Reads (-1) or writes one holding register of the stand-in over Modbus TCP, apart from the program.</summary>
    Private Shared Function Register(dev As DeviceStandIn, addr As Integer, Optional value As Integer = -1) As Integer
        ' Opens its own connection to the device's TCP port, apart from the program's link, so the
        ' test can set or check registers at any time.
        Using c As New Net.Sockets.TcpClient("127.0.0.1", dev.TcpPort)
            ' A value of -1 selects a read (function 3, count 1); any other value is written with
            ' function 6.
            Dim fn As Byte = If(value < 0, 3, 6), v = If(value < 0, 1, value)
            ' Seven header bytes come first, then unit 0, the function, the address, and the value
            ' or count, each high byte first. For example, address 2010 is sent as 7, 218.
            Dim req As Byte() = {0, fn, 0, 0, 0, 6, 0, fn, addr >> 8, addr And 255, v >> 8, v And 255}
            c.GetStream().Write(req, 0, req.Length)
            Dim r(11) As Byte, n = 0
            ' A read reply is 11 bytes and a write reply 12. Read is looped because TCP may
            ' deliver a reply in pieces.
            While n < If(fn = 3, 11, 12)
                n += c.GetStream().Read(r, n, 12 - n)
            End While
            ' A read gives the word in bytes 9 and 10, and a write echoes the value in bytes 10
            ' and 11.
            Return If(fn = 3, r(9) * 256 + r(10), r(10) * 256 + r(11))
        End Using
    End Function

    <Fact>
    Public Sub Status_SetsTheFaultAndWarningFlags()
        Using dev As New DeviceStandIn("P")
            ' Set before the program connects. &H506 is &H504 plus bit 1, so both the fault and
            ' the warning show at the first status read.
            Register(dev, 500, &H506)
            Dim f = Prog.Connect(dev, DialogResult.Cancel)
            ' Pump returns True once the condition holds, here both warning controls being
            ' visible.
            Assert.True(Prog.Pump(Function() Prog.C("Warn1").Visible And Prog.C("Warn2").Visible))
            Assert.True(NorleNix.Common.公共故障报警 And NorleNix.Common.公共警告报警)
            ' Clearing bit 1 hides Warn2, while the fault in bit 2 keeps Warn1 shown.
            Register(dev, 500, &H504)
            Assert.True(Prog.Pump(Function() Not Prog.C("Warn2").Visible))
            Assert.True(Prog.C("Warn1").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ReadThenWrite_FillsIndataConfig_AndSendsTheChangedWords()
        Using dev As New DeviceStandIn("P")
            ' Register 2010 is IndataConfig(10) because the array is indexed by address minus
            ' 2000. So 2011, whose default is 100, is index 11.
            Register(dev, 2010, 4321)
            Dim f = Prog.Connect(dev, DialogResult.Cancel)
            Assert.True(Prog.Pump(Function() Prog.C("ReadToolStripButton").Enabled And NorleNix.Common.ContrMonitorName = "HAT600P"))
            ' Emptied so that the message waited for comes from this read.
            Prog.Boxes.Clear()
            Prog.C("ReadToolStripButton").PerformClick()
            Assert.True(Prog.Pump(Function() Prog.Boxes.Contains("读取配置完成")))
            Assert.Equal("HAT600P", NorleNix.Common.ContrConfigName)
            Assert.Equal(4321, CInt(Prog.D("IndataConfig")(10)))
            Assert.Equal(100, CInt(Prog.D("IndataConfig")(11)))
            Assert.False(NorleNix.Common.ReadValueFlag)                     ' a page's edits are not reloaded at the next dialog

            Prog.D("IndataConfig")(11) = 77
            Prog.Reply = DialogResult.OK
            NorleNix.Common.fr = New Form                                   ' as at the start: the P family opens no page
            Prog.C("WriteToolStripButton").PerformClick()
            Assert.True(Prog.Pump(Function() Prog.Boxes.Contains("模块配置写入完成")))
            ' The changed word at index 11 reaches register 2011, while 2010 keeps its 4321.
            Assert.Equal(77, Register(dev, 2011))
            Assert.False(NorleNix.Common.fr.Visible)                        ' the bare fr is not shown
            Assert.Equal(4321, Register(dev, 2010))
        End Using
    End Sub

    <Fact>
    Public Sub RemoteConfigRefused_NeitherCalibratesNorClearsTheLog()
        Using dev As New DeviceStandIn("P")
            ' 3408 = 2 refuses remote configuration, which is what ReadModuleRCC reports as 遥调不使能
            ' in ModuleTests.
            Register(dev, 3408, 2)
            Dim f = Prog.Connect(dev, DialogResult.Cancel)
            Assert.True(Prog.Pump(Function() NorleNix.Common.ContrMonitorName = "HAT600P"))
            ' A calibration buffer and a nonzero WriteJZData queue a calibration write. The cycle
            ' sets the command back to 0 once it is refused.
            Prog.SetD("JZDataBuf", New UShort() {7, 8})
            NorleNix.Common.ComCmd.WriteJZData = 9000
            Assert.True(Prog.Pump(Function() NorleNix.Common.ComCmd.WriteJZData = 0))
            NorleNix.Common.ComCmd.ClrEventLog = True
            Assert.True(Prog.Pump(Function() Not NorleNix.Common.ComCmd.ClrEventLog))
            ' One refusal message is shown per command: the calibration write and the log clear.
            Assert.Equal(2, Prog.Boxes.FindAll(Function(b) b = "写入失败，下位机不允许远程配置").Count)
            Assert.Equal(0, Register(dev, 0))                               ' nothing written from base 0
            Assert.Equal(3, Register(dev, 10000))                           ' the log is kept
        End Using
    End Sub

    <Fact>
    Public Sub SaveThenOpen_RestoresTheConfiguration()
        Dim f = Prog.Main()
        ' Uses a fixed name in the temp folder, written over on each run.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "prog-test-p.hgm")
        f.NewContr(NorleNix.Common.Enum_ContrName.HAT600PS, "HAT600PS", False)
        Prog.D("IndataConfig")(20) = 1234
        Prog.Desc1 = "描述A"
        Assert.True(f.SaveFile(path))
        ' Switching model resets the data, so the values checked after the open can only come from
        ' the file.
        f.NewContr(NorleNix.Common.Enum_ContrName.HAT600PI, "HAT600PI", False)
        Assert.Equal(0, CInt(Prog.D("IndataConfig")(20)))
        Prog.Desc1 = ""
        Assert.True(f.OpenConfigFile(path))
        Assert.Equal("HAT600PS", NorleNix.Common.ContrConfigName)
        Assert.Equal(1234, CInt(Prog.D("IndataConfig")(20)))
        Assert.Equal("描述A", Prog.Desc1)
        ' The tree is rebuilt for the model read from the file, with 同步 under 开关设置.
        Assert.Equal("同步", Prog.C("TreeView1").Nodes(0).Nodes("开关设置").Nodes(1).Text)
    End Sub

End Class
