' Main window of a configuration and monitoring tool for two controller families, whose model
' names end in P… and R…, reached over TCP/IP, USB or a serial port. FrmMain_Load hands the form's
' controls to shared state and picks the object that takes tree selections and runs the cycle: a
' plain Common for P models, a HAT600R for R models. TimerMain drives ComTimer_Handler, which
' applies changed serial settings, reads the module's model on a countdown and runs one cycle step
' for the right model. TmrAlarm mirrors the link state in the status bar and, on first connect,
' offers to switch to the connected model and read it. Read, write and file actions switch the
' model where needed and set shared request flags (ComCmd, WorkNum) rather than talking to the
' module directly.
Option Explicit On
Imports System.IO.IsolatedStorage
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO.Ports
Imports System.Threading
Imports Microsoft.Win32
Imports System.IO
Imports NorleNix.Common
Imports NorleNix
Imports HAT600R_Module

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    '---------------------------windows窗体该代码不能改变--------------------------
    Public Sub New()
        InitializeComponent()
    End Sub

    '窗体重载dispose方法，清除组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the component container
        ' throws.
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private components As System.ComponentModel.IContainer
    Public WithEvents ToolTip As System.Windows.Forms.ToolTip
    Public WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Private WithEvents TmrAlarm As System.Windows.Forms.Timer
    Private WithEvents TimerMain As System.Windows.Forms.Timer
    Friend WithEvents ModConnToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TXTConnToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents IpAddr1 As UserControl.IpAddr
    Friend WithEvents 写入语言包ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RBIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RBIToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RIToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RBToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RSToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox3 As System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' Characters collected by FrmMain_KeyPress: "J" for each &amp;HA, "Z" for each &amp;H1A, reset
    ''' to empty by any other character; the exact string "JZ" toggles the calibration node.
    ''' </summary>
    Private KeyName As String
    ''' <summary>
    ''' One node object kept for the life of the form, so FrmMain_KeyPress can add it under the
    ''' third root and later remove that very instance; its Name is set once in FrmMain_Load and its
    ''' Text each time it is added.
    ''' </summary>
    Private AdjustNode As TreeNode = New TreeNode
    ''' <summary>
    ''' False until the end of FrmMain_Load; IpAddr1_IpAddr_ValueChange ignores changes while it is
    ''' False, so filling the address fields from stored values doesn't trigger a reconnect.
    ''' </summary>
    Private isLoad As Boolean = False
    ''' <summary>
    ''' Shared countdown of main-timer ticks until ComTimer_Handler next reads the module model; a
    ''' value at or below zero triggers a read, and a link error sets it to -1 so the very next tick
    ''' reads.
    ''' </summary>
    Private Shared times As Integer
    ''' <summary>
    ''' Ticks since the model label last changed colour while the connected model differs from the
    ''' configured one; TmrAlarm_Tick flips the colour once it has reached 4.
    ''' </summary>
    Private ModNameflash As UInt16 = 0


#Region "窗体加载"
  ''' <summary>
  ''' FrmMain的Load事件
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    SysInit()
    ' InitValue(0) is what the Save, Save As and language-pack handlers branch on; it starts as
    ' the configured model and is replaced whenever the model is switched.
    InitValue(0) = ContrConfigName
    ' ChangeLanguage fills the serial combo boxes and builds the tree; CurrentContr may still be
    ' Nothing here, which LoadTree checks for before asking it for an R tree.
    ChangeLanguage()
    ' The stop-bits list is zero-based while _StopBits starts at 1, hence the -1: a stored 1 shows
    ' the first item, 2 the second. ToolStripComboBox3_SelectedIndexChanged maps back with +1.
    ToolStripComboBox3.Text = GetDisplayStr(StopBits_C, StopBits_TW, StopBits_E, _StopBits - 1)
    ToolStripComboBox2.Text = GetDisplayStr(Parity_C, Parityl_TW, Parity_E, _Parity)
    ' Shown as the number followed by "bps"; ToolStripComboBox1_SelectedIndexChanged reads it back
    ' with Val, which stops at the first non-digit.
    ToolStripComboBox1.Text = CStr(_BaudRate) + "bps"
    warnFrm = New Frm_DownLoadPic
    Me.Text = "HAT600R" & " V" & Application.ProductVersion
    ' isLoad is still False, so these four assignments are not taken as a user change and do not
    ' reconnect.
    Me.IpAddr1.Addr1 = ip1
    Me.IpAddr1.Addr2 = ip2
    Me.IpAddr1.Addr3 = ip3
    Me.IpAddr1.Addr4 = ip4
    Me.ModAddrToolStripComboBox.Text = CStr(ModAddr)
    ' Rebuilds the port lists, selects the saved port and opens the link before the shared
    ' controls are handed over below.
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

    ' The first alarm tick comes after 30 ms so the status bar is filled almost at once;
    ' TmrAlarm_Tick then sets 500 ms on every tick.
    TmrAlarm.Interval = 30
    TmrAlarm.Enabled = True

    Label2.Text = ContrConfigName
    ' Each of these handlers checks InvokeRequired and runs its UI work on the form's thread, so
    ' the events can be raised from any thread.
    AddHandler Ev_ProgressBarShow, AddressOf _ProgressBarShow
    AddHandler Ev_MsgboxShow, AddressOf _MsgboxShow
    AddHandler Ev_Set_fr_From, AddressOf _Set_fr_Form
    AddHandler Ev_ChangeTreeview, AddressOf _ChangeTreeview
    ' The Name is the node's key; its visible Text is chosen per language when FrmMain_KeyPress
    ' adds it.
    AdjustNode.Name = "数据校准"

    ' Chooses the object that takes tree selections and runs the cycle for the configured model. P
    ' models use a plain Common; R models get a HAT600R built with the model name. An unlisted
    ' name leaves CurrentContr as it was.
    Select Case ContrConfigName
      Case "HAT600PBI", "HAT600PI", "HAT600PB", "HAT600P", "HAT600PS"
        CurrentContr = New Common
        ' ChangeLanguage runs again now that CurrentContr exists, building the P tree with its
        ' three roots; root 1 is monitoring, which is expanded and selected so the window opens on
        ' live data.
        ChangeLanguage()
        TreeView1.Nodes(1).Expand()
        Me.TreeView1.SelectedNode = TreeView1.Nodes(1)

      Case "HAT600RBI"
        打印PToolStripMenuItem.Visible = False
        ' Each R branch closes fr, records the model in InitValue(0), builds the HAT600R and its
        ' tree, re-runs ComCheck and hides the config-file path, as no file is loaded. The five
        ' branches differ only in the model string.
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
    ' Sets the three serial fields once more from the stored values after whichever branch ran, so
    ' they match _StopBits, _Parity and _BaudRate.
    ToolStripComboBox3.Text = GetDisplayStr(StopBits_C, StopBits_TW, StopBits_E, _StopBits - 1)
    ToolStripComboBox2.Text = GetDisplayStr(Parity_C, Parityl_TW, Parity_E, _Parity)
    ToolStripComboBox1.Text = CStr(_BaudRate) + "bps"

    ' From here on, edits to the IP address fields are applied to the link.
    isLoad = True
  End Sub
#End Region
#Region "通讯设置"
  Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
    ' Every selection, including those made in code by setting SelectedNode, is passed to
    ' CurrentContr, which decides what to show; CurrentContr has to exist by the time any node is
    ' selected.
    CurrentContr.TreeViewEvents(e)

  End Sub
  Private Sub ModAddrToolStripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModAddrToolStripComboBox.SelectedIndexChanged
    ' Takes the number without a range check; the TextChanged handler, which also fires, clamps
    ' it.
    ModAddr = Val(ModAddrToolStripComboBox.Text)
  End Sub

  Private Sub ModAddrToolStripComboBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModAddrToolStripComboBox.TextChanged
    ' Keeps ModAddr within 1..254; anything outside, including empty text (Val gives 0), becomes
    ' 1. Example: typing 300 sets ModAddr to 1 and rewrites the box to " 1" (Str puts a space
    ' before positive numbers); Val(" 1") is 1, so the rewrite's own TextChanged leaves the text
    ' alone and the handler does not loop.
    ModAddr = IIf(Val(ModAddrToolStripComboBox.Text) > 254 Or Val(ModAddrToolStripComboBox.Text) < 1, 1, Val(ModAddrToolStripComboBox.Text))
    If Val(ModAddrToolStripComboBox.Text) <> ModAddr Then
      ModAddrToolStripComboBox.Text = Str(ModAddr)
    End If
  End Sub

  ''' <summary>
  ''' Rebuilds the port list in the combo box and in the port menu in the same order (TCP/IP at 0,
  ''' USB at 1, then each serial port name), so an index in one names the same entry in the other.
  ''' On Error Resume Next passes over any failing step. Ends by opening the link.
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
    ' With no saved port, TCP/IP at index 0 is chosen; a saved port that is no longer listed, such
    ' as an unplugged COM5, also falls back to index 0.
    If ComPort = "" Then
      ' Setting the selection raises PortToolStripComboBox_SelectedIndexChanged, which sets
      ' ComPort, the transport flags and the toolbar fields and calls OpenCom itself before the
      ' OpenCom at the end of this method.
      PortToolStripComboBox.SelectedIndex = 0
      PortItem = PortToolStripMenuItem.DropDownItems(0)
    Else
      PortToolStripComboBox.SelectedItem = ComPort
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
    ' Com_Err is cleared before the port list is rebuilt, so TmrAlarm_Tick and ComTimer_Handler no
    ' longer take their error branches on Com_Err alone.
    Com_Err = False
    ComCheck()
  End Sub
  Private Sub PortToolStripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortToolStripComboBox.SelectedIndexChanged
    Dim PortItem As ToolStripMenuItem
    Dim item As ToolStripMenuItem
    For Each item In PortToolStripMenuItem.DropDownItems
      item.Checked = False
    Next
    ' The menu entry at the combo box's index is checked; ComCheck built both lists in the same
    ' order.
    PortItem = PortToolStripMenuItem.DropDownItems(PortToolStripComboBox.SelectedIndex)
    PortItem.Checked = True
    ComPort = PortToolStripComboBox.Text
    ' TCP/IP shows the IP address box and hides the serial fields; USB hides both; any other entry
    ' is a serial port name and shows module address, baud rate, parity and stop bits.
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
    ' Reopens the link once ComPort and the TCP_IP and USB_Com flags hold the new choice.
    OpenCom()
  End Sub

  Private Sub PortToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles PortToolStripMenuItem.DropDownItemClicked
    Dim item As ToolStripMenuItem
    For Each item In PortToolStripMenuItem.DropDownItems
      item.Checked = False
    Next
    DirectCast(e.ClickedItem, ToolStripMenuItem).Checked = True
    ' Selecting the same text in the combo box raises its SelectedIndexChanged, which does the
    ' actual switch, so a menu click and a combo selection end in the same handler.
    PortToolStripComboBox.SelectedItem = e.ClickedItem.Text
  End Sub
#End Region
#Region "Main线程"
  Public Sub TmrMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMain.Tick
    Try
      ' Any exception escaping ComTimer_Handler is dropped; the handler also catches its own and
      ' turns TimerMain back on.
      ComTimer_Handler()
    Catch ex As Exception
    End Try
  End Sub
#End Region
#Region "Work线程"
  Public Sub TmrAlarm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrAlarm.Tick
    ' The timer is stopped for the whole tick and started again at the end because the
    ' first-connect MsgBox blocks inside this handler; without the stop, ticks arriving during
    ' that dialog could ask the question again.
    TmrAlarm.Stop()
    ' Either error flag gives the disconnected view: read and write disabled, both alarm labels
    ' hidden and the link icon blinking.
    If ComData_Err Or Com_Err Then
      TmrAlarm.Interval = 500
      ModConnToolStripStatusLabel.BackColor = Color.Transparent
      TXTConnToolStripStatusLabel.Text = Info(info_Text.未连接)
      ' Tag alternates between 0 and 1 so the icon swaps image every 500 ms tick. Tag starts
      ' empty, which does not equal 1, so the first error tick shows the fault image.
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
      ' When the module reports another model than the configured one, the model label blinks
      ' yellow: ModNameflash counts 1 to 4 and on the fifth tick resets and flips the colour, so
      ' each phase lasts 5 x 500 ms = 2.5 s.
      If ContrMonitorName <> ContrConfigName Then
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
      ' The two shared alarm flags drive the two warning labels, and only while the link is up.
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
      ' FirstConnect is set after the question whatever the answer, so later ticks skip it while
      ' the flag stays set.
      If Not FirstConnect Then

        If MsgBox(Info(info_Text.通讯已连接是否读取配置), MsgBoxStyle.Information + MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
          ' On OK with a differing connected model, the configuration is switched to that model
          ' first (P models through NewContr, R models as in FrmMain_Load), so the read requested
          ' below fills a configuration of the right model.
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
          ' The read is only requested here, through RConfig and WorkNum 2; _ChangeTreeview then
          ' rebuilds the tree and selects its first root.
          NorleNix.Common.ComCmd.RConfig = True
          WorkNum = 2
          _ChangeTreeview()
        End If
        ' Set from ContrConfigName after any switch, replacing the text an R branch put there.
        Label2.Text = ContrConfigName
        FirstConnect = True
      End If
    End If
    TmrAlarm.Start()
  End Sub
#End Region

#Region "按钮事件"
    Private Sub ReadToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReadToolStripButton.Click
        ' When the connected model differs, the configuration is first switched to it; a connected
        ' model not listed ends the handler with no read requested. After a switch the tree is
        ' rebuilt and ReadUcode is requested besides the configuration read.
        If common.ContrConfigName <> common.ContrMonitorName Then
            Select Case common.ContrMonitorName
                Case "HAT600PBI"
                    NewContr(Enum_ContrName.HAT600PBI, "HAT600PBI", False)
                Case "HAT600PB"
                    NewContr(Enum_ContrName.HAT600PB, "HAT600PB", False)
                Case "HAT600PI"
                    NewContr(Enum_ContrName.HAT600PI, "HAT600PI", False)
                Case "HAT600P"
                    NewContr(Enum_ContrName.HAT600P, "HAT600P", False)
                Case "HAT600PS"
                    NewContr(Enum_ContrName.HAT600PS, "HAT600PS", False)

                Case "HAT600RBI"
                    '修改使其关闭程序时关闭弹出窗口#28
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
                Case "HAT600RB"
                    '修改使其关闭程序时关闭弹出窗口#28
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
                Case "HAT600RI"
                    '修改使其关闭程序时关闭弹出窗口#28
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
                Case "HAT600R"
                    '修改使其关闭程序时关闭弹出窗口#28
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
                    '修改使其关闭程序时关闭弹出窗口#28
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
                    Exit Sub
            End Select

            _ChangeTreeview()

            ComCmd.ReadUcode = True
        End If
        ' These steps run with or without a switch: the file path is hidden, RConfig is raised,
        ' WorkNum becomes 2, and the label ends up showing ContrConfigName even where an R branch
        ' had just set it.
        ToolStripTextBox4.Visible = False
        ToolStripLabel4.Visible = False
        ToolStripTextBox4.Text = ""
        ComCmd.RConfig = True
        Label2.Text = ContrConfigName
        If (WorkNum <> 2) Then
            WorkNum = 2
        End If
    End Sub

    Private Sub ReadToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReadToolStripMenuItem.Click
        ' The menu entry only raises RConfig; unlike the toolbar button it neither switches model
        ' nor changes WorkNum.
        ComCmd.RConfig = True
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancel.Click
        CancelFlag = 0
    End Sub

    Private Sub WriteToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WriteToolStripMenuItem.Click, WriteToolStripButton.Click
        ' Writing is refused while the connected model differs from the configured one, so a
        ' configuration built for one model is not sent to another.
        If ContrConfigName <> ContrMonitorName Then
            MsgBox(Info(Info_Text.请选择正确的控制器型号), MsgBoxStyle.Information, Info(Info_Text.提示))
            Exit Sub
        End If

        ' With writePicFunc set, the FrmWarning dialog takes the place of the plain confirmation;
        ' either way an OK clears ReadValueFlag, calls UI_Set_fr_From, raises WConfig and sets
        ' WorkNum to 3.
        If writePicFunc Then
            Dim f As Form = New FrmWarning
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ReadValueFlag = False
                UI_Set_fr_From()
                ComCmd.WConfig = True
                If WorkNum <> 3 Then WorkNum = 3
            End If
        Else
            If MsgBox(Info(Info_Text.确认将配置写入模块_非专业人员请勿操作), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(Info_Text.警告)) = MsgBoxResult.Ok Then
                ReadValueFlag = False
                UI_Set_fr_From()
                ComCmd.WConfig = True
                If WorkNum <> 3 Then WorkNum = 3
            End If
        End If
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click
        Dim b As Boolean = False
        ' P models are saved by this form's SaveFile, R models by the controller's. An empty path
        ' makes the P SaveFile return False, and any failed save falls through to Save As, so
        ' saving without a file asks for one.
        Select Case InitValue(0)
            Case "HAT600PBI", "HAT600PI", "HAT600PB", "HAT600P", "HAT600PS"
                If (SaveFile(ToolStripTextBox4.Text)) Then
                    MsgBox(Info(Info_Text.文件保存成功), MsgBoxStyle.Information, Info(Info_Text.保存))
                    b = True
                End If
            Case Else
                If (CurrentContr.SaveFile(ToolStripTextBox4.Text)) Then
                    MsgBox(Info(Info_Text.文件保存成功), MsgBoxStyle.Exclamation, Info(Info_Text.保存))
                    b = True
                End If
        End Select


        If b Then
        Else
            SaveAsToolStripMenuItem_Click(sender, e)
        End If

    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim path As String
        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.FileName = ""
        '不支持CAN协议文件的使用，仅使用TCP/IP协议文件 #30
        saveFileDialog1.Filter = "Config Files (*.hgm)|*.hgm"
        Try
            ' The chosen path is shown before the save and cleared and hidden again when the save
            ' returns False or throws, so a failed Save As leaves no path shown.
            If saveFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                path = saveFileDialog1.FileName
                ToolStripTextBox4.Text = path
                ToolStripLabel4.Visible = True
                ToolStripTextBox4.Visible = True
                Select Case InitValue(0)
                    Case "HAT600PBI", "HAT600PI", "HAT600PB", "HAT600P", "HAT600PS"
                        If (SaveFile(ToolStripTextBox4.Text)) Then
                            MsgBox(Info(Info_Text.文件保存成功), MsgBoxStyle.Information, Info(Info_Text.保存))
                        Else
                            ToolStripTextBox4.Text = ""
                            ToolStripLabel4.Visible = False
                            ToolStripTextBox4.Visible = False
                            MsgBox(Info(Info_Text.文件保存失败), MsgBoxStyle.Exclamation, Info(Info_Text.警告))
                        End If
                    Case Else
                        If (CurrentContr.SaveFile(ToolStripTextBox4.Text)) Then
                            MsgBox(Info(Info_Text.文件保存成功), MsgBoxStyle.Exclamation, Info(Info_Text.保存))
                        Else
                            ToolStripTextBox4.Text = ""
                            ToolStripLabel4.Visible = False
                            ToolStripTextBox4.Visible = False
                            MsgBox(Info(Info_Text.文件保存失败), MsgBoxStyle.Exclamation, Info(Info_Text.警告))
                        End If
                End Select

            End If
        Catch
            ToolStripTextBox4.Text = ""
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Visible = False
        End Try


    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripMenuItem.Click
        SaveToolStripButton_Click(sender, e)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.ShowDialog()

    End Sub

    Private Sub IndexToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IndexToolStripMenuItem.Click
        Dim helpUrl As String = ""

        ' The Chinese help file beside the program is opened whatever language is selected.
        helpUrl = System.Windows.Forms.Application.StartupPath & "\Help_CN.chm"
        Help.ShowHelp(Me, helpUrl)

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 打印PToolStripMenuItem.Click
        PrintConfig.Print()

    End Sub

    Private Sub 英文EnglishToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 英文EnglishToolStripMenuItem.Click
        Language = _Language.英文
        ' ChangeLanguage rebuilds the tree, so selecting root 0 of the new tree gives CurrentContr
        ' a fresh AfterSelect and a page is shown in the new language.
        ChangeLanguage()
        '同时更新2个标记量，不然会中英数据不一致时，会更新到另一个语言的参数界面上
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""

    End Sub

    Private Sub 简体中文CHSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 简体中文CHSToolStripMenuItem.Click
        Language = _Language.简体中文
        ChangeLanguage()
        '同时更新2个标记量，不然会中英数据不一致时，会更新到另一个语言的参数界面上
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""

    End Sub

#End Region

#Region "多语言设置"
    ''' <summary>
    ''' Applies the current language to the serial combo boxes, menus, toolbar and status bar, then
    ''' rebuilds the tree through LoadTree. Any language other than simplified or traditional
    ''' Chinese gets the English texts; baud rates use the same list in every language.
    ''' </summary>
    Public Sub ChangeLanguage()
        If Language = _Language.简体中文 Then
            ' Each list is refilled in the new language, then its text is set from the stored
            ' index, so the shown choice survives the swap.
            ToolStripComboBox3.Items.Clear()
            ToolStripComboBox3.Items.AddRange(StopBits_C)
            ToolStripComboBox3.Text = GetDisplayStr(StopBits_C, StopBits_TW, StopBits_E, _StopBits - 1)

            ToolStripComboBox2.Items.Clear()
            ToolStripComboBox2.Items.AddRange(Parity_C)
            ToolStripComboBox2.Text = GetDisplayStr(Parity_C, Parityl_TW, Parity_E, _Parity)

            ToolStripComboBox1.Items.Clear()
            ToolStripComboBox1.Items.AddRange(Bit_C)
            ToolStripComboBox1.Text = _BaudRate & "bps"

            '8个menu
            FileMenu.Text = "文件(&F)"
            NewToolStripMenuItem.Text = "新建配置(&N)"
            OpenToolStripMenuItem.Text = "打开配置(&O)"
            SaveToolStripMenuItem.Text = "保存配置(&S)"
            SaveAsToolStripMenuItem.Text = "配置另存为(&A)"
            打印PToolStripMenuItem.Text = "打印配置(&P)"
            ExitToolStripMenuItem.Text = "退出(&X)"
            ConnectMenu.Text = "连接(&E)"
            PortToolStripMenuItem.Text = "端口(&U)"
            ReadToolStripMenuItem.Text = "读取配置(&R)"
            WriteToolStripMenuItem.Text = "写入配置(&W)"
            写入语言包ToolStripMenuItem.Text = "写入语言包"
            HelpMenu.Text = "帮助(&H)"
            IndexToolStripMenuItem.Text = "目录"
            AboutToolStripMenuItem.Text = "关于(&A) ..."

            'ToolStripButton
            Me.NewToolStripButton.ToolTipText = "新建配置"
            Me.OpenToolStripButton.ToolTipText = "打开配置"
            Me.SaveToolStripButton.ToolTipText = "保存配置"
            Me.ReadToolStripButton.ToolTipText = "读取配置"
            Me.WriteToolStripButton.ToolTipText = "写入配置"

            '刷新端口-#21
            Me.RefreshToolStripButton.Text = "刷新端口 "
            Me.RefreshToolStripButton.ToolTipText = "刷新端口"
            Me.ModAddrToolStripLabel.Text = "模块地址:"
            Me.PortToolStripLabel.Text = "端口:"
            Me.ToolStripLabel4.Text = "配置文件"
            Me.StateToolStripStatusLabel.Text = "通讯状态"
            Me.BtnCancel.Text = "取消"

        ElseIf Language = _Language.繁体中文 Then
            ToolStripComboBox3.Items.Clear()
            ToolStripComboBox3.Items.AddRange(StopBits_TW)
            ToolStripComboBox3.Text = GetDisplayStr(StopBits_C, StopBits_TW, StopBits_E, _StopBits - 1)

            ToolStripComboBox2.Items.Clear()
            ToolStripComboBox2.Items.AddRange(Parityl_TW)
            ToolStripComboBox2.Text = GetDisplayStr(Parity_C, Parityl_TW, Parity_E, _Parity)

            ToolStripComboBox1.Items.Clear()
            ToolStripComboBox1.Items.AddRange(Bit_C)
            ToolStripComboBox1.Text = _BaudRate & "bps"

            '8个menu
            FileMenu.Text = "文件(&F)"
            NewToolStripMenuItem.Text = "新建配置(&N)"
            OpenToolStripMenuItem.Text = "打開配置(&O)"
            SaveToolStripMenuItem.Text = "保存配置(&S)"
            SaveAsToolStripMenuItem.Text = "配置另存爲(&A)"
            打印PToolStripMenuItem.Text = "打印配置(&P)"
            ExitToolStripMenuItem.Text = "退出(&X)"
            ConnectMenu.Text = "連接(&E)"
            PortToolStripMenuItem.Text = "端口(&U)"
            ReadToolStripMenuItem.Text = "讀取配置(&R)"
            WriteToolStripMenuItem.Text = "寫入配置(&W)"
            写入语言包ToolStripMenuItem.Text = "寫入語言包"
            HelpMenu.Text = "幫助(&H)"
            IndexToolStripMenuItem.Text = "目錄"
            AboutToolStripMenuItem.Text = "關于(&A) ..."

            'ToolStripButton
            Me.NewToolStripButton.ToolTipText = "新建配置"
            Me.OpenToolStripButton.ToolTipText = "打開配置"
            Me.SaveToolStripButton.ToolTipText = "保存配置"
            Me.ReadToolStripButton.ToolTipText = "讀取配置"
            Me.WriteToolStripButton.ToolTipText = "寫入配置"

            '刷新端口-#21
            Me.RefreshToolStripButton.Text = "刷新端口 "
            Me.RefreshToolStripButton.ToolTipText = "刷新端口"
            Me.ModAddrToolStripLabel.Text = "模塊地址:"
            Me.PortToolStripLabel.Text = "端口:"
            Me.ToolStripLabel4.Text = "配置文件"
            Me.StateToolStripStatusLabel.Text = "通訊狀態"
            Me.BtnCancel.Text = "取消"
        Else
            ToolStripComboBox3.Items.Clear()
            ToolStripComboBox3.Items.AddRange(StopBits_E)
            ToolStripComboBox3.Text = GetDisplayStr(StopBits_C, StopBits_TW, StopBits_E, _StopBits - 1)

            ToolStripComboBox2.Items.Clear()
            ToolStripComboBox2.Items.AddRange(Parity_E)
            ToolStripComboBox2.Text = GetDisplayStr(Parity_C, Parityl_TW, Parity_E, _Parity)

            ToolStripComboBox1.Items.Clear()
            ToolStripComboBox1.Items.AddRange(Bit_C)
            ToolStripComboBox1.Text = _BaudRate & "bps"

            FileMenu.Text = "&File"
            NewToolStripMenuItem.Text = "&New"
            OpenToolStripMenuItem.Text = "&Open"
            SaveToolStripMenuItem.Text = "&Save"
            SaveAsToolStripMenuItem.Text = "Save As(&A)"
            打印PToolStripMenuItem.Text = "&Print"
            ExitToolStripMenuItem.Text = "&Exit"
            ConnectMenu.Text = "&Connection"
            PortToolStripMenuItem.Text = "&COM"
            ReadToolStripMenuItem.Text = "&Read Config"

            WriteToolStripMenuItem.Text = "&Write Config"
            写入语言包ToolStripMenuItem.Text = "Language pack"
            HelpMenu.Text = "&Help"
            IndexToolStripMenuItem.Text = "&Content"
            AboutToolStripMenuItem.Text = "&About ..."

            Me.NewToolStripButton.ToolTipText = "New"
            Me.OpenToolStripButton.ToolTipText = "Open"
            Me.SaveToolStripButton.ToolTipText = "Save"
            Me.ReadToolStripButton.ToolTipText = "Read Config"
            Me.WriteToolStripButton.ToolTipText = "Write Config"

            Me.RefreshToolStripButton.Text = "Refurbish"
            Me.RefreshToolStripButton.ToolTipText = "Refurbish COM"
            Me.ModAddrToolStripLabel.Text = "Module Addr:"
            Me.PortToolStripLabel.Text = "COM:"
            Me.ToolStripLabel4.Text = "Config File:"
            Me.StateToolStripStatusLabel.Text = "COM State "
            Me.BtnCancel.Text = "Cancel"

        End If

        LoadTree()
    End Sub
#End Region


#Region "自定义标定"
    ''' <summary>
    ''' P models get a tree built here; R models get theirs from CurrentContr, and none is built
    ''' while it is Nothing. The node keys are the same simplified Chinese strings in every language
    ''' and only the Text changes, so lookups such as Nodes("交流设置") work whatever the language.
    ''' </summary>
    Private Sub LoadTree()

        If Common.ContrConfigName = "HAT600PBI" Or Common.ContrConfigName = "HAT600PI" Or Common.ContrConfigName = "HAT600PB" Or Common.ContrConfigName = "HAT600P" Or Common.ContrConfigName = "HAT600PS" Then
            If Common.Language = Common._Language.简体中文 Then
                TreeView1.Nodes.Clear()
                TreeView1.BeginUpdate()
                ' Root order is fixed: 0 configuration, 1 monitoring, 2 calibration; FrmMain_Load
                ' expands root 1 and FrmMain_KeyPress adds the adjust node under root 2.
                TreeView1.Nodes.Add("模块配置", "模块配置")
                With TreeView1.Nodes(0).Nodes


                    .Add("交流设置", "交流设置")
                    .Add("开关设置", "开关设置")
                    .Add("发电机组设置", "发电机组设置")
                    .Add("定时开停机设置", "定时开停机设置")
                    .Add("负载设置", "负载设置")
                    .Add("输入口", "可编程输入设置")
                    .Add("输出口", "可编程输出设置")
                    .Add("模块设置", "模块设置")
                    ' The network page is added only for PS and PBI models; the sync page under
                    ' the switch settings only for PS.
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
                    .Add("数据分析", "黑匣子")

                End With
                TreeView1.Nodes.Add("模块校准", "模块校准")
                With TreeView1.Nodes(2).Nodes
                    .Add("日期/时间及累计数据", "日期/时间及累计数据")
                    .Add("通讯设置", "通讯设置")

                End With
                TreeView1.EndUpdate()
            ElseIf Common.Language = Common._Language.繁体中文 Then
                ' Same keys and layout as the simplified Chinese tree, with traditional Chinese
                ' texts.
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
                ' Same keys and layout again, with English texts.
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
    Private Sub FrmMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Toggles the hidden calibration node: &HA followed directly by &H1A adds AdjustNode under
        ' the calibration root and selects it; the same pair again removes it. Example: &HA, &H1A
        ' gives "JZ" and toggles; &HA, &HA, &H1A gives "JJZ", which does not, and KeyName then
        ' grows until some other character clears it.
        If e.KeyChar = Chr(&HA) Then
            KeyName = KeyName + "J"

        ElseIf e.KeyChar = Chr(&H1A) Then
            KeyName = KeyName + "Z"
        Else
            KeyName = ""
        End If
        If KeyName = "JZ" Then
            ' Contains compares by reference, which works because AdjustNode is the same object on
            ' every toggle.
            If TreeView1.Nodes(2).Nodes.Contains(AdjustNode) Then
                AdjustNode.Remove()
            Else
                If Common.Language = Common._Language.简体中文 Then


                    AdjustNode.Text = "数据校准"
                ElseIf Common.Language = Common._Language.繁体中文 Then
                    AdjustNode.Text = "數據校準"
                Else
                    AdjustNode.Text = "Module Adjust"
                End If
                TreeView1.Nodes(2).Nodes.Add(AdjustNode)
                TreeView1.SelectedNode = AdjustNode

            End If

            ' Cleared after a toggle so the next pair starts from an empty string.
            KeyName = ""
        End If
    End Sub
#End Region
    Private Sub _MsgboxShow(ByVal str As String)
        If Me.InvokeRequired Then 'InvokeRequired required compares the thread ID of the
            ' Invoke is synchronous: the calling thread waits until UI_MsgboxShow has run on the
            ' form's thread.
            Me.Invoke(New De_MsgboxShow(AddressOf UI_MsgboxShow), str)
        Else
            UI_MsgboxShow(str)
        End If
    End Sub
    Private Sub _Set_fr_Form()
        If Me.InvokeRequired Then 'InvokeRequired required compares the thread ID of the
            ' Marshals UI_Set_fr_From onto the form's thread and waits for it, as the message box
            ' handler does.
            Me.Invoke(New De_Set_fr_From(AddressOf UI_Set_fr_From))
        Else
            UI_Set_fr_From()
        End If
    End Sub
    Private Sub _ProgressBarShow(ByVal value As Integer)
        If Me.InvokeRequired Then 'InvokeRequired required compares the thread ID of the
            ' Progress values reach the progress bar through the form's thread; the caller waits
            ' for each update.
            Me.Invoke(New De_ProgressBarShow(AddressOf UI_ProgressBarShow), value)
        Else
            UI_ProgressBarShow(value)
        End If
    End Sub

    '如果更改控制器，那么也要更改上遍语言包
    Private Sub 写入语言包ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 写入语言包ToolStripMenuItem.Click
        ' For R models a new Frm_WriteLanguage600R replaces fr and is shown maximized as an MDI
        ' child with no control box; its title goes to the top label.
        fr.Close()
        If InitValue(0) = "HAT600R" Or InitValue(0) = "HAT600RBI" Or InitValue(0) = "HAT600RB" Or InitValue(0) = "HAT600RI" Or InitValue(0) = "HAT600RS" Then
            fr = New Frm_WriteLanguage600R
        End If
        ' Other models have no writer: the page closed above is not shown again.
        If fr.IsDisposed Then Exit Sub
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

        ' Calls itself through Invoke when reached from another thread, then rebuilds the tree in
        ' the current language and selects root 0, which hands a fresh selection to CurrentContr.
        If Me.InvokeRequired Then 'InvokeRequired required compares the thread ID of the
            Me.Invoke(New De_ChangeTreeview(AddressOf _ChangeTreeview))
        Else
            ChangeLanguage()
            TreeView1.SelectedNode = TreeView1.Nodes(0)
        End If
    End Sub


    Private Sub 繁体中文ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 繁体中文ToolStripMenuItem.Click
        ' Same steps as the English and simplified Chinese entries: rebuild in the new language,
        ' reselect root 0, empty both controller descriptions.
        Common.Language = Common._Language.繁体中文
        ChangeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)

        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""
    End Sub

    Private Sub FrmMain_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub
    ''' <summary>
    ''' Ticks to wait between model reads in ComTimer_Handler; it is set to 0 on a link error, which
    ''' makes the model be read on every tick.
    ''' </summary>
    Private Shared tempInterval As Integer
    ''' <summary>
    ''' One main-timer tick: applies changed serial settings to COM, reads the module model on a
    ''' countdown, then runs one cycle step for the right model. TimerMain is off while this runs
    ''' and is turned on again both at the end and in the catch, so a failure does not stop the
    ''' timer.
    ''' </summary>
    Public Sub ComTimer_Handler()
        If ComData_Err Or Com_Err Then
            ' After an error, ticks slow to 50 ms and times is set to -1 so this very tick reads
            ' the model; with a healthy link the interval is 1 ms, so the next tick follows as
            ' soon as the message queue allows.
            TimerMain.Interval = 50
            times = -1
        Else
            TimerMain.Interval = 1

        End If


        Try
            ' Disabled so no further Tick can run this handler again while it is still working,
            ' for example inside a loop that pumps messages.
            TimerMain.Enabled = False

            ' A pending Com_Refresh reopens the link once and is cleared; the result of OpenCom is
            ' not acted on here.
            If Com_Refresh Then
                Com_Refresh = False
                If False = OpenCom() Then
                End If
            End If
            ' Toolbar changes to baud rate, parity and stop bits take effect here on the next
            ' tick, by comparing the port's values with the stored ones; only changed values are
            ' written.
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
            If Com_Err Then
                tempInterval = 0
            End If
            ' Countdown: with tempInterval 0 the model is read on every tick. With a positive N,
            ' say 3: a read sets times to 3 and the line after the read lowers it to 2; the next
            ' two ticks lower it to 1 and 0, and the fourth tick reads again, so one read every 3
            ' ticks. A failed read sets WorkNum to 0.
            If times <= 0 Then
                times = tempInterval

                debugPrint("主程序读取型号", False)
                If False = ReadMoudleInfo() Then
                    WorkNum = 0
                End If
            End If
            times = IIf(times <= 0, tempInterval, times - 1)

            ' A connected P model runs the shared Main_Work cycle; otherwise the R controller
            ' objects run theirs.
            If ContrMonitorName = "HAT600PBI" Or ContrMonitorName = "HAT600PI" Or ContrMonitorName = "HAT600PB" Or ContrMonitorName = "HAT600P" Or ContrMonitorName = "HAT600PS" Then
                Main_Work.Main_Cycle()

            ElseIf CurrentContr Is Nothing Then
                ' With no controller yet, one is built for the connected R model; for any other
                ' connected model CurrentContr stays Nothing and this branch is taken again next
                ' tick.
                SetContrClass(CurrentContr)
            Else

                If ContrConfigName <> ContrMonitorName Then
                    ' While the connected and configured models differ, a separate controller for
                    ' the connected model runs the cycle, built with ifSetContrName False and
                    ' rebuilt on each such tick; CurrentContr, holding the configured model, is
                    ' left alone.
                    SetContrClass(CurrentMonitorContr, False)
                    CurrentMonitorContr.Main_Cycle()
                Else
                    CurrentContr.Main_Cycle()
                End If
            End If

            TimerMain.Enabled = True
        Catch ex As Exception
            TimerMain.Enabled = True
            debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff") & "ComTimer_Handler,异常 重启啦！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！" & ex.ToString, False)

        End Try


    End Sub

    ''' <summary>
    ''' Two menu items share this handler. After confirmation an R configuration is started fresh:
    ''' fr is closed if present, a new HAT600R replaces CurrentContr and builds the tree, ComCheck
    ''' reopens the link, the file path is hidden, ReadUcode is requested and WorkNum reset to 0.
    ''' The four handlers below do the same for their models.
    ''' </summary>
    Private Sub HAT600RBIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HAT600RBIToolStripMenuItem.Click, HAT600RBIToolStripMenuItem1.Click
        If MsgBox(Info(Common.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel,
           Info(Common.info_Text.警告)) = MsgBoxResult.Ok Then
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

    Private Sub HAT600RIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HAT600RIToolStripMenuItem.Click, HAT600RIToolStripMenuItem1.Click
        If MsgBox(Info(Common.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel,
          Info(Common.info_Text.警告)) = MsgBoxResult.Ok Then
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

    Private Sub HAT600RBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HAT600RBToolStripMenuItem.Click, HAT600RBToolStripMenuItem1.Click
        If MsgBox(Info(Common.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel,
          Info(Common.info_Text.警告)) = MsgBoxResult.Ok Then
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

    Private Sub HAT600RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HAT600RToolStripMenuItem.Click, HAT600RToolStripMenuItem1.Click
        If MsgBox(Info(Common.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel,
          Info(Common.info_Text.警告)) = MsgBoxResult.Ok Then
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

    Private Sub HAT600RSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HAT600RSToolStripMenuItem.Click, HAT600RSToolStripMenuItem1.Click
        If MsgBox(Info(Common.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel,
          Info(Common.info_Text.警告)) = MsgBoxResult.Ok Then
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
    ''' Assigns through ByRef, so the caller's own field (CurrentContr or CurrentMonitorContr) is
    ''' replaced. Only the five R model names build a HAT600R; for any other connected model the
    ''' reference is left as it was.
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

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Val stops at the first non-digit, so "9600bps" gives 9600; ComTimer_Handler writes it to
        ' the port on its next tick.
        _BaudRate = Val(ToolStripComboBox1.Text)
        debugPrint("ToolStripComboBox1.SelectedItem:" & _BaudRate, False)
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        ' The list index is stored as the parity value itself; ChangeLanguage and FrmMain_Load
        ' show it again by that same index.
        _Parity = ToolStripComboBox2.SelectedIndex
        debugPrint("@@@@@@@@@@@@切换Parity为" & _Parity, False)
    End Sub

    Private Sub ToolStripComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox3.SelectedIndexChanged
        ' Index 0 is stored as 1 and index 1 as 2, the reverse of the -1 used when the text is
        ' shown.
        _StopBits = ToolStripComboBox3.SelectedIndex + 1
        debugPrint("@@@@@@@@@@@@切换StopBits为" & _StopBits, False)
    End Sub

    Private Sub ToolStripLabel1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub IpAddr1_IpAddr_ValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles IpAddr1.IpAddr_ValueChange
        ' Until FrmMain_Load has set all four fields from the settings, a change is not taken.
        If Not isLoad Then Exit Sub
        ' All four parts are copied on any change. Over TCP/IP an existing client is disconnected,
        ' dropped and the link reopened with the new address; with no client, nothing is reopened
        ' here.
        ip1 = IpAddr1.Addr1
        ip2 = IpAddr1.Addr2
        ip3 = IpAddr1.Addr3
        ip4 = IpAddr1.Addr4
        If TCP_IP Then
            If Not TCPClient Is Nothing Then
                TCPClient.DisConnect()
                TCPClient = Nothing
                OpenCom()
            End If

        End If

    End Sub

#Region "P系列"
    ''' <summary>
    ''' Switches the configured model to one of the P family, as the R branches do for theirs. The
    ''' P family has no controller class: a plain Common takes the tree's events, Main_Work does the
    ''' link and FrmMain the file.
    ''' </summary>
    Public Sub NewContr(ByVal kind As Enum_ContrName, ByVal name As String, ByVal flag As Boolean)
        打印PToolStripMenuItem.Visible = True
        ' ContrConfigName is set before Works and LoadTree because LoadTree decides on that name
        ' whether to build the P tree itself or ask CurrentContr. The print entry is shown here,
        ' while the R branches hide it.
        fr.Close()
        InitValue(0) = name
        ContrConfigName = name
        CurrentContr = New Common
        Works()
        LoadTree()
        ComCheck()
        ToolStripTextBox4.Visible = False
        ToolStripLabel4.Visible = False
        ToolStripTextBox4.Text = ""
        Label2.Text = name
    End Sub

    ''' <summary>
    ''' Writes the P configuration to a *.hgm file in the R family's form (HAT600R.WriteHgm),
    ''' "IndataConfig=" the words separated by commas, and the two descriptions.
    ''' </summary>
    Public Function SaveFile(ByVal FileName As String) As Boolean
        If FileName = "" Then Return False
        Try
            ' Three lines go to WriteHgm: the configuration words joined by commas and the two
            ' descriptions. Any exception while writing gives False, which the Save handlers turn
            ' into Save As or a failure message.
            HAT600R_Module.HAT600R.WriteHgm(FileName, {"IndataConfig=" & String.Join(",", IndataConfig),
                "控制器描述1=" & Config_string.控制器描述1, "控制器描述2=" & Config_string.控制器描述2})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads a file SaveFile wrote for the configured model back into IndataConfig and
    ''' Config_string. Another model or a damaged file gives False.
    ''' </summary>
    Public Function LoadFile(ByVal FileName As String) As Boolean
        Try
            Dim d As Dictionary(Of String, String) = HAT600R_Module.HAT600R.ReadHgm(FileName)
            If d Is Nothing Then Return False
            ' The word count must equal IndataConfig's length, checked before anything is copied,
            ' so a file with another count changes nothing. A word that fails to parse ends the
            ' load with the earlier words already replaced; a missing key throws and also gives
            ' False.
            Dim v() As String = d("IndataConfig").Split(",")
            If v.Length <> IndataConfig.Length Then Return False
            For i = 0 To v.Length - 1
                IndataConfig(i) = UShort.Parse(v(i))
            Next
            Config_string.控制器描述1 = d("控制器描述1")
            Config_string.控制器描述2 = d("控制器描述2")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "打开 退出"
    Private Sub OpenToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenToolStripButton.Click, OpenToolStripMenuItem.Click
        ' Only *.hgm files are offered; OpenConfigFile does the work.
        Dim openFileDialog1 As New OpenFileDialog()
        openFileDialog1.Filter = "Config Files (*.hgm)|*.hgm"
        If openFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            OpenConfigFile(openFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' The file's first line "Model=" names its model, which is set up as New does; the model's
    ''' controller (FrmMain for the P family) then loads the file, and its path is shown as Save As
    ''' shows it.
    ''' </summary>
    Public Function OpenConfigFile(ByVal path As String) As Boolean
        Dim b As Boolean = False
        Dim name As String = ""
        Try
            ' The model comes from the first line with "Model=" removed, e.g. "Model=HAT600RS"
            ' gives "HAT600RS". A file that can't be read or has no lines leaves the name empty,
            ' which matches no case and reports failure.
            name = File.ReadAllLines(path, System.Text.Encoding.UTF8)(0).Replace("Model=", "").Trim
        Catch ex As Exception
        End Try
        Select Case name
            Case "HAT600PBI", "HAT600PI", "HAT600PB", "HAT600P", "HAT600PS"
                ' For a P file the model is switched first and this form loads the data, so a
                ' failed load still leaves the new model configured. Enum.Parse matches the name
                ' to the Enum_ContrName member of the same name.
                NewContr([Enum].Parse(GetType(Enum_ContrName), name), name, False)
                b = LoadFile(path)
            Case "HAT600RBI", "HAT600RI", "HAT600RB", "HAT600R", "HAT600RS"
                打印PToolStripMenuItem.Visible = False
                fr.Close()
                InitValue(0) = name
                CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
                ' For an R file the data is loaded before LoadTree, so the tree is built on the
                ' loaded configuration.
                b = CurrentContr.LoadFile(path)
                CurrentContr.LoadTree(TreeView1)
                ComCheck()
                Label2.Text = name
        End Select
        ' On success the path stays in the box, where a later Save takes it, and the tree is
        ' rebuilt; on failure the box is cleared and hidden.
        If b Then
            ToolStripTextBox4.Text = path
            ToolStripLabel4.Visible = True
            ToolStripTextBox4.Visible = True
            _ChangeTreeview()
        Else
            ToolStripTextBox4.Text = ""
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Visible = False
            MsgBox(Info(Common.info_Text.文件打开失败), MsgBoxStyle.Exclamation, Info(Common.info_Text.警告))
        End If
        Return b
    End Function

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing the window raises FrmMain_FormClosed, which ends the program.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing the main window ends the program. The link is read in loops that run the message queue
    ''' (Application.DoEvents), and Mono drops the quit message there, so the run is ended here.
    ''' </summary>
    Private Sub FrmMain_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub
#End Region

End Class
