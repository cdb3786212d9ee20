Imports System.IO
Imports System.Reflection
Imports NorleNix
Imports HAT600R_Module

''' <summary>
''' The R-family pages of 003, each opened through HAT600R.TreeViewEvents and driven by its own code, against the
''' device stand-in (image R) through Main_BigCycle, or on set buffers. Helpers: ModuleTests.
''' </summary>
Public Class PagesTests

    ''' <summary>
    ''' Finds a control by name at any depth and casts it to T. A missing name throws at (0).
    ''' </summary>
    Private Shared Function 控件(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function
    Private Shared Sub 计时(f As Form)
        ' Calls the page's private Timer1_Tick at once instead of waiting for the timer. GetMethod
        ' only finds it if it is declared on the page's own type.
        f.GetType().GetMethod("Timer1_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
    End Sub
    Private Shared Function 在线(Optional model As String = "HAT600R") As Common
        ' No device is used; these tests only show buffers set by the test.
        Dim c = ModuleTests.连接(Nothing, model)
        ' ComData_Err is cleared here in addition to the flags 连接 sets.
        Common.ComData_Err = False
        Return c
    End Function
    ' The page named by a node key that the tree may not hold (数据校准 comes with Ctrl+J Ctrl+Z).
    Private Shared Function 打开节点(c As Common, key As String) As Form
        ' The node belongs to no tree and only its Name is set, so the page is chosen by that key
        ' alone.
        c.TreeViewEvents(New TreeViewEventArgs(New TreeNode With {.Name = key}))
        Return Common.fr
    End Function

    <Fact>
    Public Sub FrmWatch600R_ShowsTheLiveValuesAndSendsARemoteControlCoil()
        Using dev As New DeviceStandIn("R")
            Dim c = ModuleTests.连接(dev)
            Common.Frm_MDI.Show()
            Dim f = ModuleTests.打开(c, "实时监控")
            ModuleTests.写寄存器(1088, 4)                                    ' S1 voltage too high, 5 min to go
            ModuleTests.写寄存器(1089, &H8005)
            ' Register 1088 arrives in RealTimeData(88), since the real-time buffer is indexed by
            ' address minus 1000. In the same way, 1080 is RealTimeData(80) in the calibration
            ' test.
            ModuleTests.循环(c, WorkNum_串口开始, Function() Define_600R.RealTimeData(88) = 4)
            计时(f)
            Assert.Equal("S1电压过高    5min ", 控件(Of Label)(f, "lbl_Status_S1").Text)
            Assert.Equal("主用", 控件(Of Label)(f, "Label87").Text)           ' 500 bit 10: S1 main
            Assert.True(控件(Of Button)(f, "BtnA_1").Visible)                ' output 1 is a remote output (3201 = 53)
            ModuleTests.按(f, "ButtonS2")
            ' One cycle sends the command queued by the button and clears RemoteControl. Register
            ' 507 then reads &H24.
            c.Main_Cycle()                                                  ' coil 15002 on: the device closes S2
            Assert.Equal(0, Common.ComCmd.RemoteControl)
            Assert.Equal(&H24, ModuleTests.读寄存器(507))
            Common.Frm_MDI.Close()
            ' Closing the MDI form closes the page, which leaves RMonitorConfig cleared.
            Assert.False(Common.ComCmd.RMonitorConfig)
        End Using
    End Sub

    <Fact>
    Public Sub Frm_Sync_KeepsItsSettingsThroughReadWriteAndSave()
        Using dev As New DeviceStandIn("R")
            Dim c = ModuleTests.连接(dev, "HAT600RS")
            Common.Frm_MDI.Show()
            Dim f = ModuleTests.打开(c, "同步")
            Dim 压差 = 控件(Of UserControl.EditConfig_)(f, "EditConfig_1")    ' 2213 同步电压差
            ModuleTests.写寄存器(2213, 8)
            Common.ComCmd.RConfig = True
            ' 8 is read from 2213 into the page's EditConfig_1.
            ModuleTests.循环(c, WorkNum_读取参数, Function() Not Common.ComCmd.RConfig)
            Assert.Equal(8L, 压差.CValue)
            压差.CValue = 9
            f.Enabled = False : f.Enabled = True                             ' the write's dialog disables the page (Mono)
            Common.ReadValueFlag = False                                     ' written as FrmMain's Write does
            Common.UI_Set_fr_From()
            Common.ComCmd.WConfig = True
            ModuleTests.循环(c, WorkNum_写入设置, Function() Not Common.ComCmd.WConfig)
            ' The edited 9 has reached register 2213.
            Assert.Equal(9, ModuleTests.读寄存器(2213))
            Dim file = Path.GetTempFileName()
            压差.CValue = 11
            ' Saved with 11, changed to 3, then loaded: the value comes back as 11 from the file.
            Assert.True(c.SaveFile(file))
            压差.CValue = 3
            Assert.True(c.LoadFile(file))
            Assert.Equal(11L, 压差.CValue)
            压差.CValue = 4 : f.Enabled = False                              ' Save As's dialog after an open
            ' The value edited after the open is kept when the page is disabled.
            Assert.Equal(4L, 压差.CValue)
            IO.File.Delete(file)
            Common.Frm_MDI.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Frm_Adjust_WritesTheCalibrationFactorOfTheBatteryVoltage()
        Using dev As New DeviceStandIn("R")
            Dim c = ModuleTests.连接(dev)
            Common.Frm_MDI.Show()
            Dim f = 打开节点(c, "数据校准")
            ' Opening the page queues the read of the calibration data.
            Assert.True(Common.ComCmd.ReadJZData)
            ModuleTests.循环(c, WorkNum_读取校准数据, Function() Common.JZCSFlag)
            ModuleTests.循环(c, WorkNum_串口开始, Function() Define_600R.RealTimeData(80) = 276)   ' 27.6 V
            控件(Of NumericUpDown)(f, "NumericUpDown14").Value = 28D
            ModuleTests.按(f, "Button30")
            ModuleTests.循环(c, WorkNum_写入校准数据, Function() Common.ComCmd.WriteJZData = 0)
            ' 280000 / 276 is 1014.49, so the result is 1014 whether the factor is rounded or cut.
            Assert.Equal(1014, ModuleTests.读寄存器(9017))                  ' 28 × 10 × 1000 / 276
            Common.Frm_MDI.Close()
            ' Closing the page withdraws the pending calibration read.
            Assert.False(Common.ComCmd.ReadJZData)
        End Using
    End Sub

    <Fact>
    Public Sub Frm_THD_ShowsRatiosAndDistortionOfEachChannel()
        ' No device is used; the buffers are filled by hand before the page opens.
        Dim c = 在线()
        Common.Frm_MDI.Show()
        Define_600R.RealTimeData(230) = 35                                  ' THD of UA1: 3.5 %
        ' 140 + 70 + 2 gives index 212. Values are tenths of a percent, so 35 shows as 3.5 and 123
        ' as 12.3.
        Define_600R.RealTimeData(140 + 10 * 7 + 2) = 123                    ' IB ratio 3 (7th harmonic): 12.3 %
        ' The page is opened after the buffers are set, so its first fill shows the values without
        ' a tick.
        Dim f = ModuleTests.打开(c, "谐波分析")
        Assert.Equal("3.5", 控件(Of Label)(f, "precentA0").Text)
        Assert.Equal("12.3", 控件(Of Label)(f, "precent3B3").Text)
        Common.Com_Err = True
        计时(f)
        ' With Com_Err set, the tick replaces the value with ---.
        Assert.Equal("---", 控件(Of Label)(f, "precentA0").Text)
        Common.Frm_MDI.Close()
    End Sub

    <Fact>
    Public Sub Frm_Power_600P_2_ShowsSupplyTimesAndEnergy()
        Dim c = 在线()
        Common.Frm_MDI.Show()
        Common.Language = Common._Language.英文
        Dim d = Define_600R.RealTimeData
        ' The low word comes first: 5 + 1 × 65536 = 65541 hours, then 07 minutes and 09 seconds.
        d(117) = 5 : d(118) = 1 : d(119) = 7 : d(120) = 9                   ' S1 total supply 65541:07:09
        ' 12345 tenths show as 1234.5, and the second word is 0.
        d(125) = 12345 : d(126) = 0                                         ' S1 kWh in tenths
        ' 3 + 1 × 65536 = 65539 closings.
        d(135) = 3 : d(136) = 1                                             ' S2 closings
        Dim f = ModuleTests.打开(c, "电力监控2")
        Assert.Equal("65541:07:09", 控件(Of Label)(f, "Label90").Text)
        Assert.Equal("1234.5", 控件(Of Label)(f, "Label94").Text)
        Assert.Equal("65539", 控件(Of Label)(f, "Label110").Text)
        ' The page also sets the English title of the top label.
        Assert.Equal("Electricity Display 2", Common.TopLable.Text)
        Common.Frm_MDI.Close()
    End Sub

    <Fact>
    Public Sub Frm_Data_ShowsTheSamplesAndFrm_ReadLogDrawsTheirCurves()
        ' The module is reached by name, and its methods and fields are used through reflection.
        Dim m = GetType(Frm_Data).Assembly.GetType("HAT600R_Module.Mod_MoreEvent600R")
        Dim small As Array
        Using dev As New DeviceStandIn("R")
            ModuleTests.连接(dev)                                           ' HAT600R: no current columns
            ' 30006 + 15 × 59 = 30891, with fifteen words per sample; sample 60 has index 59.
            ModuleTests.写寄存器(30006 + 15 * 59, 205)                      ' black box 1, sample 60, UA1
            Assert.True(m.GetMethod("ReadMoreEventlog_Big").Invoke(Nothing, Nothing))
            ' The small record is read from 30002 after the list of black boxes has been read.
            Assert.True(m.GetMethod("ReadMoreEventlog_Small").Invoke(Nothing, {30002UI}))
            small = m.GetField("MoreEventRecord_Small").GetValue(Nothing)   ' as Frm_DataAnalysis hands it on
        End Using
        m.GetField("selectID").SetValue(Nothing, 1)
        Common.ComData_Err = False
        Dim f As New Frm_Data With {.Tag = small}
        f.Show()
        Dim g = 控件(Of DataGridView)(f, "DataGridView1")
        ' There is one row per sample, and the written value appears as text in the last one.
        Assert.Equal(60, g.Rows.Count)
        Assert.Equal("205", g.Item(g.Columns("ColumnVA1").Index, 59).Value)
        计时(f)                                                             ' the 500 ms tick keeps the model's columns
        ' HAT600R has no current columns, and the tick keeps ColumnIA hidden.
        Assert.False(g.Columns("ColumnIA").Visible)
        ' Points is private, so it is read through reflection and then passed on the way
        ' Frm_Data's button does.
        Dim pts = CType(GetType(Frm_Data).GetField("Points", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Double(,))
        f.Close()
        Dim log As New Frm_ReadLog With {.Tag = pts}                        ' as Frm_Data's 曲线分析 button hands it on
        log.Show()
        Dim list = 控件(Of CheckedListBox)(log, "CheckedListBox1")
        ' All 13 curves start out checked.
        Assert.Equal(13, list.CheckedItems.Count)
        For i = 1 To 12
            list.SetItemChecked(i, False)                                   ' UA1 only, drawn in gold
        Next
        Dim pic = 控件(Of PictureBox)(log, "PictureBox1")
        ' The picture is drawn into a bitmap, and every second pixel in each direction is sampled.
        ' More than 50 gold pixels means the UA1 curve was drawn.
        Dim bmp As New Bitmap(pic.Width, pic.Height)
        pic.DrawToBitmap(bmp, New Rectangle(0, 0, pic.Width, pic.Height))
        Dim 金 = 0
        For x = 0 To bmp.Width - 1 Step 2
            For y = 0 To bmp.Height - 1 Step 2
                If bmp.GetPixel(x, y).ToArgb() = Color.Gold.ToArgb() Then 金 += 1
            Next
        Next
        Assert.True(金 > 50)
        log.Close()
    End Sub

    <Fact>
    Public Sub Frm_WriteLanguage600R_WritesTheLanguagePackThroughTheCycle()
        Using dev As New DeviceStandIn("R")
            Dim c = ModuleTests.连接(dev)
            Common.ComCmd.ReadUcode = True                                  ' the font of the device first
            ModuleTests.循环(c, WorkNum_串口开始, Function() Not Common.ComCmd.ReadUcode)
            Common.Frm_MDI.Show()
            Dim f As New Frm_WriteLanguage600R With {.MdiParent = Common.Frm_MDI}   ' as FrmMain's 写入语言包
            f.Show()
            Assert.Equal("写入语言包", f.Text)
            控件(Of TextBox)(f, "TextBox2").Lines = {"Menu", "控制自动"}                  ' 自动: two new glyphs
            ' With 3408 = 2 the first write is refused, and the loop waits until the cycle has
            ' ended it.
            ModuleTests.写寄存器(3408, 2)                                    ' refused first: no remote configuration
            ModuleTests.按(f, "Button2")
            ModuleTests.循环(c, WorkNum_写标准文本, Function() Not Common.ComCmd.WriteLangString)
            ModuleTests.写寄存器(3408, 0)
            ModuleTests.按(f, "Button2")
            Dim 文本 = Mod_RWWord600R.ZK.MenuString
            ' 88 characters at two per byte make 44 bytes.
            Assert.Equal(88, 文本.Length)                                    ' two entries of 22 bytes
            Assert.StartsWith("4D656E7520", 文本)
            ModuleTests.循环(c, WorkNum_写标准文本, Function() Not Common.ComCmd.WriteLangString)
            Dim m = GetType(Frm_Data).Assembly.GetType("HAT600R_Module.NewReadWriteFont")
            Assert.Equal(2, m.GetField("AddFontUum").GetValue(Nothing))          ' the new glyphs were written too
            Dim 读回 = CType(m.GetField("readzkList").GetValue(Nothing), List(Of Byte))
            读回.Clear()
            ' Reads the text area back through the font reader, which fills readzkList.
            Assert.True(m.GetMethod("ReadWriteZiKuNew").Invoke(Nothing, {CByte(0), CByte(11), &H8038000UL, CUShort(88), "0", False, CByte(0), CByte(100)}))
            ' Each byte read back becomes two upper-case hex digits, so the text must match
            ' MenuString exactly.
            Assert.Equal(文本, String.Concat(读回.Select(Function(b) b.ToString("X2"))))
            Common.Frm_MDI.Close()
        End Using
    End Sub
End Class
