Option Explicit On
Imports NorleNix.Common
Imports NorleNix
Imports HAT600R_Module.Parameter
Partial Public Class FrmMain
  Inherits System.Windows.Forms.Form

#Region "窗体加载"
  ''' <summary>
  ''' FrmMain的Load事件
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    SysInit()
    InitValue(0) = ContrConfigName
    ChangeLanguage()
    ' GetDisplayStr is given the stop-bit setting less one but the parity setting as is.
    ToolStripComboBox3.Text = GetDisplayStr(StopBits_C, StopBits_TW, StopBits_E, _StopBits - 1)
    ToolStripComboBox2.Text = GetDisplayStr(Parity_C, Parityl_TW, Parity_E, _Parity)
    ToolStripComboBox1.Text = CStr(_BaudRate) + "bps"
    warnFrm = New Frm_DownLoadPic
    Me.Text = "HAT600R" & " V" & Application.ProductVersion
    Me.IpAddr1.Addr1 = ip1
    Me.IpAddr1.Addr2 = ip2
    Me.IpAddr1.Addr3 = ip3
    Me.IpAddr1.Addr4 = ip4
    Me.ModAddrToolStripComboBox.Text = CStr(ModAddr)
    ComCheck()
    ' These hand the form's controls to the shared NorleNix.Common state. They are assigned before
    ' Works() runs and before any model tree is loaded below.
    NorleNix.Common.COM = Define.COM
    Frm_MDI = Me
    TopLable = Me.Label1
    ProgressBar = Me.ToolStripProgressBar1
    MainMenu = Me.MenuStrip
    MainTool = Me.ToolStrip
    Tree = Me.TreeView1
    ButtonCancel = BtnCancel
    LableModeName = Me.Label2
    NorleNix.Common.inPw = New InPW
    Works()

    ' A short first interval makes the status bar update almost at once after load. Each tick then
    ' sets it to 500.
    TmrAlarm.Interval = 30
    TmrAlarm.Enabled = True

    Label2.Text = ContrConfigName
    AddHandler Ev_ProgressBarShow, AddressOf _ProgressBarShow
    AddHandler Ev_MsgboxShow, AddressOf _MsgboxShow
    AddHandler Ev_Set_fr_From, AddressOf _Set_fr_Form
    AddHandler Ev_ChangeTreeview, AddressOf _ChangeTreeview
    AdjustNode.Name = "数据校准"

    Select Case ContrConfigName
      ' P-family models keep the tree already built and select its second root node, so the tree
      ' must have at least two root nodes. R-family models build a HAT600R controller and load its
      ' tree here.
      Case "HAT600PBI", "HAT600PI", "HAT600PB", "HAT600P", "HAT600PS"

        ChangeLanguage()
        TreeView1.Nodes(1).Expand()
        Me.TreeView1.SelectedNode = TreeView1.Nodes(1)

      Case "HAT600RBI"
        打印PToolStripMenuItem.Visible = False
        fr.Close()
        InitValue(0) = "HAT600RBI"
        CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
        CurrentContr.LoadTree(TreeView1)
        ComCheck()
        ToolStripTextBox4.Visible = False
        ToolStripLabel4.Visible = False
        ToolStripTextBox4.Text = ""
        Label2.Text = "HAT600RBI"


      Case "HAT600RI"
        打印PToolStripMenuItem.Visible = False
        fr.Close()
        InitValue(0) = "HAT600RI"
        CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
        CurrentContr.LoadTree(TreeView1)
        ComCheck()
        ToolStripTextBox4.Visible = False
        ToolStripLabel4.Visible = False
        ToolStripTextBox4.Text = ""
        Label2.Text = "HAT600RI"

      Case "HAT600RB"
        打印PToolStripMenuItem.Visible = False
        fr.Close()
        InitValue(0) = "HAT600RB"
        CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
        CurrentContr.LoadTree(TreeView1)
        ComCheck()
        ToolStripTextBox4.Visible = False
        ToolStripLabel4.Visible = False
        ToolStripTextBox4.Text = ""
        Label2.Text = "HAT600RB"

      Case "HAT600R"
        打印PToolStripMenuItem.Visible = False
        fr.Close()
        InitValue(0) = "HAT600R"
        CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
        CurrentContr.LoadTree(TreeView1)
        ComCheck()
        ToolStripTextBox4.Visible = False
        ToolStripLabel4.Visible = False
        ToolStripTextBox4.Text = ""
        Label2.Text = "HAT600R"

      Case "HAT600RS"
        打印PToolStripMenuItem.Visible = False
        fr.Close()
        InitValue(0) = "HAT600RS"
        CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
        CurrentContr.LoadTree(TreeView1)
        ComCheck()
        ToolStripTextBox4.Visible = False
        ToolStripLabel4.Visible = False
        ToolStripTextBox4.Text = ""
        Label2.Text = "HAT600RS"

      Case Else

    End Select
    ' The link-setting texts are set again after the model branch, which may have rebuilt the
    ' controller and rechecked ports.
    ToolStripComboBox3.Text = GetDisplayStr(StopBits_C, StopBits_TW, StopBits_E, _StopBits - 1)
    ToolStripComboBox2.Text = GetDisplayStr(Parity_C, Parityl_TW, Parity_E, _Parity)
    ToolStripComboBox1.Text = CStr(_BaudRate) + "bps"

    isLoad = True
  End Sub
#End Region
#Region "通讯设置"
  Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
    CurrentContr.TreeViewEvents(e)

  End Sub
  Private Sub ModAddrToolStripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModAddrToolStripComboBox.SelectedIndexChanged
    ModAddr = Val(ModAddrToolStripComboBox.Text)
  End Sub

  Private Sub ModAddrToolStripComboBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModAddrToolStripComboBox.TextChanged
    ' This keeps ModAddr within 1..254, and anything else becomes 1. Val of non-numeric text is 0,
    ' so "abc" gives 1, and so does "300". Rewriting Text raises this handler again, but Str(1)
    ' gives " 1", Val reads it back as 1, and that equals ModAddr, so the second pass stops.
    ModAddr = IIf(Val(ModAddrToolStripComboBox.Text) > 254 Or Val(ModAddrToolStripComboBox.Text) < 1, 1, Val(ModAddrToolStripComboBox.Text))
    If Val(ModAddrToolStripComboBox.Text) <> ModAddr Then
      ModAddrToolStripComboBox.Text = Str(ModAddr)
    End If
  End Sub

  ''' <summary>
  ''' Errors are skipped line by line, so OpenCom still runs if a lookup fails. The combo and the
  ''' Port menu are filled in the same order (TCP/IP, USB, then serial ports), so an index in one
  ''' selects the same entry in the other.
  ''' </summary>
  Public Sub ComCheck()
    On Error Resume Next
    Me.PortToolStripMenuItem.DropDownItems.Clear()
    Dim PortItem As ToolStripMenuItem
    PortToolStripComboBox.Items.Clear()
    PortToolStripComboBox.Items.Add("TCP/IP")
    PortToolStripComboBox.Items.Add("USB")
    PortToolStripComboBox.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames)
    PortToolStripMenuItem.DropDownItems.Add("TCP/IP")
    PortToolStripMenuItem.DropDownItems.Add("USB")
    For i As Byte = 0 To Ports.SerialPort.GetPortNames.GetLength(0) - 1 Step 1
      PortToolStripMenuItem.DropDownItems.Add(Ports.SerialPort.GetPortNames()(i))
    Next
    ' With no saved port, index 0 (TCP/IP) is chosen.
    If ComPort = "" Then
      PortToolStripComboBox.SelectedIndex = 0
      PortItem = PortToolStripMenuItem.DropDownItems(0)
    Else
      ' Setting SelectedItem raises PortToolStripComboBox_SelectedIndexChanged, which updates
      ' ComPort and the transport flags and calls OpenCom.
      PortToolStripComboBox.SelectedItem = ComPort
      ' If the saved port is no longer listed, the selection falls back to index 0, which is
      ' TCP/IP.
      If PortToolStripComboBox.SelectedItem = Nothing Then PortToolStripComboBox.SelectedIndex = 0
      PortItem = PortToolStripMenuItem.DropDownItems(PortToolStripComboBox.SelectedIndex)
    End If
    Dim item As ToolStripMenuItem
    For Each item In PortToolStripMenuItem.DropDownItems
      item.Checked = False
    Next
    PortItem.Checked = True
    OpenCom()
  End Sub
  Private Sub RefreshToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripButton.Click
    Com_Err = False
    ComCheck()
  End Sub
  Private Sub PortToolStripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortToolStripComboBox.SelectedIndexChanged
    Dim PortItem As ToolStripMenuItem
    Dim item As ToolStripMenuItem
    For Each item In PortToolStripMenuItem.DropDownItems
      item.Checked = False
    Next
    ' This relies on the menu and combo having matching item order, as ComCheck builds them.
    PortItem = PortToolStripMenuItem.DropDownItems(PortToolStripComboBox.SelectedIndex)
    PortItem.Checked = True
    ' The selected text decides the transport. "TCP/IP" shows the IP fields, "USB" hides all link
    ' settings, and any other name is a serial port, which shows the address, baud, parity and
    ' stop-bit boxes.
    ComPort = PortToolStripComboBox.Text
    If ComPort = "TCP/IP" Then
      TCP_IP = True
      USB_Com = False
      Me.ToolStripLabel1.Visible = True
      Me.IpAddr1.Visible = True
      Me.ModAddrToolStripLabel.Visible = False
      Me.ModAddrToolStripComboBox.Visible = False
      Me.ToolStripComboBox1.Visible = False
      Me.ToolStripComboBox2.Visible = False
      Me.ToolStripComboBox3.Visible = False
    ElseIf ComPort = "USB" Then
      TCP_IP = False
      USB_Com = True
      Me.ToolStripLabel1.Visible = False
      Me.IpAddr1.Visible = False
      Me.ModAddrToolStripLabel.Visible = False
      Me.ModAddrToolStripComboBox.Visible = False
      Me.ToolStripComboBox1.Visible = False
      Me.ToolStripComboBox2.Visible = False
      Me.ToolStripComboBox3.Visible = False
    Else
      TCP_IP = False
      USB_Com = False
      Me.ToolStripLabel1.Visible = False
      Me.IpAddr1.Visible = False
      Me.ModAddrToolStripLabel.Visible = True
      Me.ModAddrToolStripComboBox.Visible = True
      Me.ToolStripComboBox1.Visible = True
      Me.ToolStripComboBox2.Visible = True
      Me.ToolStripComboBox3.Visible = True
    End If

    debugPrint("切换了通讯方式@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
    OpenCom()
  End Sub

  Private Sub PortToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles PortToolStripMenuItem.DropDownItemClicked
    Dim item As ToolStripMenuItem
    For Each item In PortToolStripMenuItem.DropDownItems
      item.Checked = False
    Next
    DirectCast(e.ClickedItem, ToolStripMenuItem).Checked = True
    ' The menu click is routed through the combo so its SelectedIndexChanged handler does the
    ' switch. Picking the already selected item raises no change.
    PortToolStripComboBox.SelectedItem = e.ClickedItem.Text
  End Sub
#End Region
#Region "Main线程"
  Public Sub TmrMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMain.Tick
    Try
      ' Any exception from ComTimer_Handler is swallowed, so one failed tick does not surface to
      ' the user or stop the timer.
      ComTimer_Handler()
    Catch ex As Exception
    End Try
  End Sub
#End Region
#Region "Work线程"
  ''' <summary>
  ''' The timer stops itself here and restarts only at the end, so a tick that blocks on the MsgBox
  ''' below cannot re-enter while the modal dialog keeps the message loop running. The first tick
  ''' comes 30 ms after load, and every later one comes 500 ms after the previous tick finishes.
  ''' </summary>
  Public Sub TmrWork_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrAlarm.Tick
    TmrAlarm.Stop()
    ' Either error flag counts as disconnected. Read and write are disabled and the alarm labels
    ' are hidden.
    If ComData_Err Or Com_Err Then
      TmrAlarm.Interval = 500
      ModConnToolStripStatusLabel.BackColor = Color.Transparent
      TXTConnToolStripStatusLabel.Text = Info(info_Text.未连接)
      ' Tag holds the blink state (0 or 1), so on each 500 ms tick the status icon switches
      ' between the two images.
      If PicConnToolStripStatusLabel.Tag = 1 Then
        PicConnToolStripStatusLabel.Image = My.Resources.通讯连接
        PicConnToolStripStatusLabel.Tag = 0
      Else
        PicConnToolStripStatusLabel.Image = My.Resources.通讯故障
        PicConnToolStripStatusLabel.Tag = 1
      End If
      ReadToolStripButton.Enabled = False
      ReadToolStripMenuItem.Enabled = False
      WriteToolStripButton.Enabled = False
      WriteToolStripMenuItem.Enabled = False
      Warn1.Visible = False
      Warn2.Visible = False
    Else
      TmrAlarm.Interval = 500
      TXTConnToolStripStatusLabel.Text = Info(info_Text.已连接) & "-"
      ModConnToolStripStatusLabel.Text = ContrMonitorName
      If ContrMonitorName <> ContrConfigName Then
        ' The highlight toggles only on every fifth tick. The counter climbs 0 to 4, then resets
        ' and toggles, so yellow flips about every 2.5 s at 500 ms while the connected model
        ' differs from the configured one.
        If ModNameflash >= 4 Then
          ModNameflash = 0
          If ModConnToolStripStatusLabel.BackColor = Color.Yellow Then
            ModConnToolStripStatusLabel.BackColor = Color.Transparent
          Else
            ModConnToolStripStatusLabel.BackColor = Color.Yellow
          End If
        Else
          ModNameflash += 1
        End If
      Else
        ModConnToolStripStatusLabel.BackColor = Color.Transparent
      End If

      PicConnToolStripStatusLabel.Image = My.Resources.通讯正常
      ReadToolStripButton.Enabled = True
      ReadToolStripMenuItem.Enabled = True
      WriteToolStripButton.Enabled = True
      WriteToolStripMenuItem.Enabled = True
      If 公共故障报警 Then
        Warn1.Text = Info(info_Text.严重故障)
        Warn1.Visible = True
      Else
        Warn1.Visible = False
      End If
      If 公共警告报警 Then
        Warn2.Text = Info(info_Text.一般告警)
        Warn2.Visible = True
      Else
        Warn2.Visible = False
      End If
      ' The read-configuration prompt appears once per connection. FirstConnect is set True
      ' whether the user picks OK or Cancel, so later ticks skip this block.
      If Not FirstConnect Then

        If MsgBox(Info(info_Text.通讯已连接是否读取配置), MsgBoxStyle.Information + MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
          ' The controller is rebuilt only when the device reports a different model. P-family
          ' models go through NewContr, and R-family models build a HAT600R_Module controller and
          ' reload the tree.
          If ContrConfigName <> ContrMonitorName Then
            Select Case ContrMonitorName
              Case "HAT600PBI" : NewContr(NorleNix.Common.Enum_ContrName.HAT600PBI, "HAT600PBI", False)
              Case "HAT600PI" : NewContr(NorleNix.Common.Enum_ContrName.HAT600PI, "HAT600PI", False)
              Case "HAT600PB" : NewContr(NorleNix.Common.Enum_ContrName.HAT600PB, "HAT600PB", False)
              Case "HAT600P" : NewContr(NorleNix.Common.Enum_ContrName.HAT600P, "HAT600P", False)
              Case "HAT600PS" : NewContr(NorleNix.Common.Enum_ContrName.HAT600PS, "HAT600PS", False)
              Case "HAT600RBI"
                打印PToolStripMenuItem.Visible = False
                fr.Close()
                InitValue(0) = "HAT600RBI"
                CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
                CurrentContr.LoadTree(TreeView1)
                ComCheck()
                ToolStripTextBox4.Visible = False
                ToolStripLabel4.Visible = False
                ToolStripTextBox4.Text = ""
                Label2.Text = "HAT600RBI"
              Case "HAT600RI"
                打印PToolStripMenuItem.Visible = False
                fr.Close()
                InitValue(0) = "HAT600RI"
                CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
                CurrentContr.LoadTree(TreeView1)
                ComCheck()
                ToolStripTextBox4.Visible = False
                ToolStripLabel4.Visible = False
                ToolStripTextBox4.Text = ""
                Label2.Text = "HAT600RI"
              Case "HAT600RB"
                打印PToolStripMenuItem.Visible = False
                fr.Close()
                InitValue(0) = "HAT600RB"
                CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
                CurrentContr.LoadTree(TreeView1)
                ComCheck()
                ToolStripTextBox4.Visible = False
                ToolStripLabel4.Visible = False
                ToolStripTextBox4.Text = ""
                Label2.Text = "HAT600RB"
              Case "HAT600R"
                打印PToolStripMenuItem.Visible = False
                fr.Close()
                InitValue(0) = "HAT600R"
                CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
                CurrentContr.LoadTree(TreeView1)
                ComCheck()
                ToolStripTextBox4.Visible = False
                ToolStripLabel4.Visible = False
                ToolStripTextBox4.Text = ""
                Label2.Text = "HAT600R"
              Case "HAT600RS"
                打印PToolStripMenuItem.Visible = False
                fr.Close()
                InitValue(0) = "HAT600RS"
                CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
                CurrentContr.LoadTree(TreeView1)
                ComCheck()
                ToolStripTextBox4.Visible = False
                ToolStripLabel4.Visible = False
                ToolStripTextBox4.Text = ""
                Label2.Text = "HAT600RS"

              Case Else
            End Select
          End If
          ' RConfig and WorkNum are set before _ChangeTreeview so the tree refresh sees the
          ' pending configuration read.
          NorleNix.Common.ComCmd.RConfig = True
          WorkNum = 2
          _ChangeTreeview()
        End If
        ' Whichever branch ran, Label2 ends up showing ContrConfigName.
        Label2.Text = ContrConfigName
        FirstConnect = True
      End If
    End If
    TmrAlarm.Start()
  End Sub
#End Region
End Class
