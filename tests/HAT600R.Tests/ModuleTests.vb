Imports System.IO
Imports NorleNix
Imports HAT600R_Module

''' <summary>
''' 003's link layer, configuration blocks, logs and the HAT600R controller class, against the device stand-in
''' (image R) over the USB stand-in. Message boxes the code shows are closed; InPW is given 密码.
''' </summary>
Public Class ModuleTests
    ''' <summary>
    ''' Text that the answering timer types into every InPW dialog. Because it is shared, it keeps
    ''' the last value any test set, so a test that expects a password prompt sets it first.
    ''' </summary>
    Private Shared 密码 As String = ""

    ' Links the shared state of 004/003 to the stand-in, as FrmMain_Load and OpenCom do, and builds R defaults.
    Friend Shared Function 连接(dev As DeviceStandIn, Optional model As String = "HAT600R") As HAT600R_Module.HAT600R
        ' Each call puts new controls into Common's shared fields, so a test never works on forms
        ' or controls left by an earlier test.
        Common.Frm_MDI = New Form With {.IsMdiContainer = True}
        Common.ProgressBar = New ToolStripProgressBar
        Common.ButtonCancel = New Button
        Common.LableModeName = New Label
        Common.TopLable = New Label
        Common.Tree = New TreeView
        Common.COM = New IO.Ports.SerialPort
        Common.ContrMonitorSofVersion = "V1.6"
        Common.ContrMonitorName = model
        ' With USB_Com set and TCP_IP and Com_Err cleared, the link counts as open over USB. USB
        ' is also the class opened below when a device is given.
        Common.USB_Com = True
        Common.TCP_IP = False
        Common.Com_Err = False
        ' Over this link the address never reaches the device: WriteReport sets the first byte of
        ' every frame to 0 and computes the CRC again.
        Common.ModAddr = 1
        Common.ComCmd = New Common.Cmd
        Common.Language = Common._Language.简体中文
        ' Without a device nothing is opened. This serves tests that only use files or buffers set
        ' by hand.
        If dev IsNot Nothing Then
            ' Port is shared, so it must be set before Open. Open calls Close first, which also
            ' drops any reply bytes left from an earlier test.
            USB_HID_600R.Port = dev.RtuPort
            Assert.True(USB_HID_600R.Open())
        End If
        Return New HAT600R_Module.HAT600R(model, True)
    End Function

    ' Closes message boxes and answers InPW while the code under test waits in a modal loop.
    Private Shared ReadOnly 已关闭 As New List(Of Form)
    ''' <summary>
    ''' The timer is created with the first use of this class, including ModuleTests.连接 called from
    ''' PagesTests, and it is left running. As a Windows Forms timer it ticks only while its thread
    ''' pumps messages, which the modal dialogs of the code under test do.
    ''' </summary>
    Private Shared ReadOnly 应答 As Timer = 新应答()
    Private Shared Function 新应答() As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' The list is copied first because closing a form removes it from
                               ' OpenForms while the loop is still running.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If TypeOf f Is InPW Then
                                       f.Controls.Find("TextBox1", True)(0).Text = 密码
                                       CType(f.Controls.Find("Button2", True)(0), Button).PerformClick()
                                   ElseIf f.Modal AndAlso Not TypeOf f Is InPW Then
                                       已关闭.Add(f)
                                       ' The form goes into 已关闭 before it is closed, so a test can
                                       ' still look at it afterwards, as the black-box test does
                                       ' with the Tag of Frm_Data.
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Uses function 3 with a count of 1 and takes the word from Define_600R.InData(0) after the
    ''' call. A failed exchange fails the test instead of returning a value.
    ''' </summary>
    Friend Shared Function 读寄存器(addr As Integer) As UShort
        Assert.True(ReadWriteData(0, 3, addr, 1))
        Return Define_600R.InData(0)
    End Function
    ''' <summary>
    ''' Function 6 writes v into the single register addr, and a refused or failed write fails the
    ''' test.
    ''' </summary>
    Friend Shared Sub 写寄存器(addr As Integer, v As Integer)
        Assert.True(ReadWriteData(0, 6, addr, v))
    End Sub
    ' Runs Main_Cycle from state 'next' - 1 (as FrmMain sets WorkNum) until done() or 40 calls.
    Friend Shared Sub 循环(c As Common, 状态 As Integer, done As Func(Of Boolean))
        Common.WorkNum = 状态 - 1
        ' At most 40 cycles run, with done checked after each one. The assert after the loop turns
        ' a cycle that never finishes into a failure rather than a hang.
        For i As Integer = 1 To 40
            c.Main_Cycle()
            If done() Then Exit Sub
        Next
        Assert.True(done(), "cycle did not finish")
    End Sub

    <Fact>
    Public Sub SaveFile_ThenLoadFile_RestoresEveryBlock()
        ' Runs without a device, so only SaveFile and LoadFile are exercised, on the HAT600RS
        ' defaults.
        Dim c = 连接(Nothing, "HAT600RS")
        Dim blocks = {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000, BigConfig_3200, BigConfig_3400, BigConfig_3600}
        For Each b In blocks
            For i = 0 To b.Count - 1
                ' Each word gets a value from its block and index, so a word loaded into the wrong
                ' place or block shows up. For example, block 2000 at index 1 gives 14000 + 13 =
                ' 14013. The mask keeps the value within 16 bits.
                b.ConfigList(i).IndataValue = (b.StartAddr * 7 + i * 13) And &HFFFF
            Next
        Next
        ' A comma, a space, an equals sign and non-ASCII text must all come back unchanged.
        Define_600R.Config_string.控制器描述1 = "一号, =A"
        Define_600R.Config_string.控制器描述2 = "Two"
        ' GetTempFileName creates an empty file, and SaveFile writes over it.
        Dim f = Path.GetTempFileName()
        ' An empty path is refused with False before the real save.
        Assert.False(c.SaveFile(""))
        Assert.True(c.SaveFile(f))
        c = New HAT600R_Module.HAT600R("HAT600RS", True)              ' defaults again
        ' With Config_string set to Nothing, the descriptions checked below can only come from the
        ' file.
        Define_600R.Config_string = Nothing
        Assert.True(c.LoadFile(f))
        ' Read again after the new controller, so the check looks at what the fields hold now and
        ' not at the objects filled before saving.
        blocks = {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000, BigConfig_3200, BigConfig_3400, BigConfig_3600}
        For Each b In blocks
            For i = 0 To b.Count - 1
                Assert.Equal((b.StartAddr * 7 + i * 13) And &HFFFF, CInt(b.ConfigList(i).IndataValue))
            Next
        Next
        Assert.Equal("一号, =A", Define_600R.Config_string.控制器描述1)
        Assert.Equal("Two", Define_600R.Config_string.控制器描述2)
        c = New HAT600R_Module.HAT600R("HAT600R", True)               ' another model refuses the file
        Assert.False(c.LoadFile(f))
        File.Delete(f)
    End Sub

    <Fact>
    Public Sub ReadModulePasswordAndRCC_GiveAllowedAndRefused()
        Using dev As New DeviceStandIn("R")
            连接(dev)
            Assert.Equal(ReadPWResult.密码正确, ReadModulePassword())      ' 3403 = 318, the soft password
            Assert.Equal(ReadRCCResult.遥调遥控使能, ReadModuleRCC())        ' 3408 = 0
            写寄存器(3403, 1234)
            写寄存器(3408, 2)
            密码 = "1111"
            ' 3403 now holds 1234, so the answer 1111 typed by the timer is refused, and 1234 is
            ' accepted next.
            Assert.Equal(ReadPWResult.密码错误, ReadModulePassword())
            密码 = "1234"
            Assert.Equal(ReadPWResult.密码正确, ReadModulePassword())
            Assert.Equal(ReadRCCResult.遥调不使能, ReadModuleRCC())
            ' After Close, IsOpen is False and WriteReport returns 0 without sending anything. The
            ' read therefore ends as a communication failure.
            USB_HID_600R.Close()
            Assert.Equal(ReadRCCResult.通讯失败, ReadModuleRCC())
        End Using
    End Sub

    <Fact>
    Public Sub ReadWritePic_FailsWhenALaterPackIsNotSent()
        Using dev As New DeviceStandIn("R")
            连接(dev)
            ' The bar starts hidden so that showing it raises VisibleChanged.
            Common.ProgressBar.Visible = False
            AddHandler Common.ProgressBar.VisibleChanged, Sub() USB_HID_600R.Close()   ' the second pack shows the bar
            ' The 120 characters stand for 60 bytes. Once the first pack is out, the bar appears
            ' and the handler closes the link. The next pack then cannot be written, so the call
            ' returns False.
            Assert.False(ReadWritePic(0, 10, &H803F000, 60, New String("0"c, 120)))      ' 52 + 8 bytes over USB
        End Using
    End Sub

    <Fact>
    Public Sub Main_BigCycle_BelowV16_ReadsTheFontOncePollsAndReadsTheDescription()
        Using dev As New DeviceStandIn("R")
            Dim c = 连接(dev)
            Common.ContrMonitorSofVersion = "V1.5"                         ' its font table is ZK.StrWord
            ' Both font tables are emptied, so the cycle has to read the font from the device.
            ' NewReadWriteFont is reached by name through reflection and its shared field is set
            ' to an empty text.
            Mod_RWWord600R.ZK.StrWord = ""
            GetType(Frm_Data).Assembly.GetType("HAT600R_Module.NewReadWriteFont").GetField("CommonStr").SetValue(Nothing, "")
            ' Cleared so that done only becomes true once the cycle has read register 500 and set
            ' the flag.
            Common.公共故障报警 = False
            写寄存器(500, &H504)                                             ' bit 2: common fault
            Common.WriteModaddr = 1                                         ' the address it has
            循环(c, WorkNum_串口开始, Function() Common.公共故障报警)
            ' After the polling cycle, WriteModaddr is left at 0.
            Assert.Equal(0, Common.WriteModaddr)
            ' Nine registers carry 18 characters and 3424 adds one more, 19 in all, as asserted at
            ' the end.
            For i = 0 To 8
                写寄存器(3415 + i, &H4241 + i * &H202)                       ' "ABCD...R"
            Next
            写寄存器(3424, &HFA53)                                            ' "S", then the lead byte of an index
            Common.ComCmd.RConfig = True
            循环(c, WorkNum_读取参数, Function() Not Common.ComCmd.RConfig)
            Assert.Equal("ABCDEFGHIJKLMNOPQRS", Define_600R.Config_string.控制器描述1)
        End Using
    End Sub

    ''' <summary>
    ''' Loads a full tree, finds the node by key at any depth and raises the tree handler with it.
    ''' The page comes back through Common.fr, and an unknown key throws at (0).
    ''' </summary>
    Friend Shared Function 打开(c As Common, key As String) As Form
        Dim tv As New TreeView
        c.LoadTree(tv)
        c.TreeViewEvents(New TreeViewEventArgs(tv.Nodes.Find(key, True)(0)))
        Return Common.fr
    End Function
    ''' <summary>
    ''' Find with True searches nested controls as well, so the grid is found wherever it sits on
    ''' the page.
    ''' </summary>
    Private Shared Function 表格(f As Form) As DataGridView
        Return CType(f.Controls.Find("DataGridView1", True)(0), DataGridView)
    End Function
    Friend Shared Sub 按(f As Form, name As String)
        CType(f.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub Frm_Event_ReadsAndClearsTheLogThroughTheCycle()
        Using dev As New DeviceStandIn("R")
            Dim c = 连接(dev)
            Common.Frm_MDI.Show()
            Common.Frm_MDI.ClientSize = New Size(982, 726)                 ' FrmMain's page area at the start
            Dim f = 打开(c, "历史记录")
            Assert.IsType(Of Frm_Event)(f)
            ' Lets the page lay out at the new size before the button position is checked.
            Application.DoEvents()
            ' ButtonClear must lie wholly inside the page at the size FrmMain starts with.
            Assert.InRange(f.Controls("ButtonClear").Right, 0, f.ClientSize.Width)
            按(f, "ButtonRead")
            循环(c, WorkNum_读取历史记录, Function() Not Common.ComCmd.ReadEventLog)
            ' Image R holds three log entries, and the first row is checked for its text and its
            ' time.
            Assert.Equal(3, 表格(f).Rows.Count)
            Assert.Equal("S1合闸失败", 表格(f).Rows(0).Cells(2).Value)
            Assert.Equal("2024-03-21 12:05:42", 表格(f).Rows(0).Cells(3).Value)
            按(f, "ButtonClear")
            循环(c, WorkNum_清除历史记录, Function() Not Common.ComCmd.ClrEventLog)
            Assert.Equal(0, 表格(f).Rows.Count)
            ' Register 10000 reads 0 after the clear. PFamilyTests reads 3 there while the log is
            ' kept.
            Assert.Equal(0, 读寄存器(10000))
            ' Closing the MDI form takes the page with it, so the next test starts without it.
            Common.Frm_MDI.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Frm_DataAnalysis_ListsOpensAndClearsTheBlackBoxThroughTheCycle()
        Using dev As New DeviceStandIn("R")
            Dim c = 连接(dev)
            Common.Frm_MDI.Show()
            Dim f = 打开(c, "数据分析")
            Assert.IsType(Of Frm_DataAnalysis)(f)
            按(f, "ButtonRead")
            循环(c, WorkNum_读取类MoreEvent, Function() Not Common.ComCmd.ReadMoreEventLog_Big)
            Assert.Equal(2, 表格(f).Rows.Count)
            Assert.Equal("分闸输出", 表格(f).Rows(0).Cells(1).Value)      ' newest first: the record at 30904
            按(f, "ButtonData")
            循环(c, WorkNum_读取类MoreEvent, Function() Not Common.ComCmd.ReadMoreEventLog_Small)
            Assert.Contains(已关闭, Function(d) TypeOf d Is Frm_Data AndAlso CType(d.Tag, Array).Length = 60)
            按(f, "ButtonClear")
            循环(c, WorkNum_清除类MoreEvent, Function() Not Common.ComCmd.ClrMoreEventLog)
            Assert.Equal(0, 表格(f).Rows.Count)
            ' Register 30000 reads 0 once the black boxes are cleared.
            Assert.Equal(0, 读寄存器(30000))
            Common.Frm_MDI.Close()
        End Using
    End Sub
End Class
