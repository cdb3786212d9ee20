''' <summary>
''' The controller class of the R family (HAT600RBI/RI/RB/R/RS) that FrmMain creates. Its tree uses
''' the node keys of FrmMain's tree (root 0 configuration, 1 monitoring, 2 calibration, where
''' Ctrl+J Ctrl+Z adds 数据校准); each node opens its page in fr, and the cycle is Main_BigCycle.
''' </summary>
Public Class HAT600R
    Inherits NorleNix.Common

    Private Shared TreeHandlerAdded As Boolean

    ''' <summary>
    ''' ifSetContrName True makes name the configured model with default blocks. False is the
    ''' monitor-only instance ComTimer_Handler builds on every tick: it keeps the shared state.
    ''' </summary>
    Public Sub New(ByVal name As String, ByVal ifSetContrName As Boolean)
        If ifSetContrName Then
            ContrConfigName = name
            Initvalue_600R.SetInitvalue()
            If Not TreeHandlerAdded Then
                AddHandler WorkMain_600R.Ev_ChangeTreeview, AddressOf ChangeTreeview
                TreeHandlerAdded = True
            End If
        ElseIf BigConfig_2000 Is Nothing Then
            Initvalue_600R.SetInitvalue()
        End If
    End Sub

    Private Shared Sub ChangeTreeview()
        If Tree Is Nothing Then Exit Sub
        If Tree.InvokeRequired Then
            Tree.Invoke(New De_ChangeTreeview(AddressOf ChangeTreeview))
        Else
            BuildTree(Tree)
            Tree.SelectedNode = Tree.Nodes(0)
        End If
    End Sub

    Private Shared OpenNode As String = ""
    Private Shared TreePage As Form
    Private Shared TreeLanguage As _Language

    Public Overrides Sub LoadTree(ByRef TV As TreeView)
        ' A language switch rebuilds the tree: the page the tree opened is opened again in the new language.
        Dim reopen As Boolean = TreeLanguage <> Language AndAlso OpenNode <> "" AndAlso fr Is TreePage AndAlso Not fr.IsDisposed
        TreeLanguage = Language
        BuildTree(TV)
        If reopen Then
            Dim n As TreeNode() = TV.Nodes.Find(OpenNode, True)
            If n.Length > 0 Then TreeViewEvents(New TreeViewEventArgs(n(0)))
        End If
    End Sub

    ''' <summary>Keys stay in simplified Chinese; only the Text follows the language.</summary>
    Private Shared Sub BuildTree(ByVal TV As TreeView)
        Dim t As String()
        If Language = _Language.简体中文 Then
            t = {"模块配置", "开关设置", "同步", "模块监控", "实时监控", "电力监控2", "谐波分析", "历史记录", "黑匣子", "模块校准"}
        ElseIf Language = _Language.繁体中文 Then
            t = {"模塊配置", "開關設置", "同步", "模塊監控", "實時監控", "電力監控2", "諧波分析", "歷史記錄", "黑匣子", "模塊校準"}
        Else
            t = {"Module", "Switch Config", "Sync", "Module Monitoring", "Monitoring", "Electricity Display 2", "Harmonics Analysis", "Historical  Records", "Black Box", "Module Calibrate"}
        End If
        TV.BeginUpdate()
        TV.Nodes.Clear()
        TV.Nodes.Add("模块配置", t(0))
        TV.Nodes(0).Nodes.Add("开关设置", t(1))
        TV.Nodes(0).Nodes("开关设置").Nodes.Add("同步", t(2))
        TV.Nodes.Add("模块监控", t(3))
        With TV.Nodes(1).Nodes
            .Add("实时监控", t(4))
            .Add("电力监控2", t(5))
            .Add("谐波分析", t(6))
            .Add("历史记录", t(7))
            .Add("数据分析", t(8))
        End With
        TV.Nodes.Add("模块校准", t(9))
        TV.EndUpdate()
    End Sub

    ''' <summary>Opens the node's page in fr as an MDI child of Frm_MDI; other nodes open nothing.</summary>
    Public Overrides Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
        Dim page As Form = Nothing
        Select Case e.Node.Name
            Case "历史记录"
                page = New Frm_Event
            Case "数据分析"
                page = New Frm_DataAnalysis
            Case "同步"
                page = New Frm_Sync
            Case "实时监控"
                page = New frmWatch600R
            Case "电力监控2"
                page = New Frm_Power_600P_2
            Case "谐波分析"
                page = New Frm_THD
            Case "数据校准"
                page = New frm_Adjust
        End Select
        If page Is Nothing Then Exit Sub
        fr.Close()
        fr = page
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.BackColor = Color.White
        fr.AutoScroll = True
        fr.Show()
        TopLable.Text = e.Node.Text
        OpenNode = e.Node.Name
        TreePage = fr
    End Sub

    Public Overrides Sub Main_Cycle()
        NewReadWriteFont.ModAddr = Common.ModAddr
        WorkMain_600R.Main_BigCycle()
    End Sub

    Private Shared Function Blocks() As BigConfig()
        Return {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000, BigConfig_3200, BigConfig_3400, BigConfig_3600}
    End Function

    ''' <summary>
    ''' *.hgm: UTF-8 text lines "Model=name", one "Config_NNNN=v0,v1,..." line per block holding its
    ''' IndataValue words, and "控制器描述1=" / "控制器描述2=" with the two descriptions. The open
    ''' page's edits are taken first, as the write does. An empty path gives False.
    ''' </summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        If FileName = "" Then Return False
        Try
            ReadValueFlag = False
            UI_Set_fr_From()
            Dim lines As New List(Of String)
            For Each b As BigConfig In Blocks()
                Dim w(b.Count - 1) As String
                For j As Integer = 0 To b.Count - 1
                    w(j) = b.ConfigList(j).IndataValue.ToString()
                Next
                lines.Add(b.Name & "=" & String.Join(",", w))
            Next
            lines.Add("控制器描述1=" & Config_string.控制器描述1)
            lines.Add("控制器描述2=" & Config_string.控制器描述2)
            WriteHgm(FileName, lines)
            Return True
        Catch ex As Exception
            debugPrint(ex.ToString(), False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads a *.hgm written by SaveFile for the configured model into IndataValue and the two
    ''' descriptions, then reloads the open page. Another model or a damaged file gives False.
    ''' </summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean
        Try
            Dim d As Dictionary(Of String, String) = ReadHgm(FileName)
            If d Is Nothing Then Return False
            Dim bs As BigConfig() = Blocks()
            Dim v As New List(Of UShort())
            For Each b As BigConfig In bs
                Dim t As String() = d(b.Name).Split(","c)
                If t.Length <> b.Count Then Return False
                Dim w(t.Length - 1) As UShort
                For j As Integer = 0 To t.Length - 1
                    w(j) = UShort.Parse(t(j))
                Next
                v.Add(w)
            Next
            For i As Integer = 0 To v.Count - 1
                For j As Integer = 0 To bs(i).Count - 1
                    bs(i).ConfigList(j).IndataValue = v(i)(j)
                Next
            Next
            Config_string.控制器描述1 = d("控制器描述1")
            Config_string.控制器描述2 = d("控制器描述2")
            ReadValueFlag = True
            UI_Set_fr_From()
            ReadValueFlag = False
            Return True
        Catch ex As Exception
            debugPrint(ex.ToString(), False)
            Return False
        End Try
    End Function

    ''' <summary>Writes a *.hgm: "Model=" the configured model, then the given lines (also FrmMain's P family).</summary>
    Public Shared Sub WriteHgm(ByVal FileName As String, ByVal lines As IEnumerable(Of String))
        Dim all As New List(Of String)
        all.Add("Model=" & ContrConfigName)
        all.AddRange(lines)
        IO.File.WriteAllLines(FileName, all, System.Text.Encoding.UTF8)
    End Sub

    ''' <summary>A *.hgm's "key=value" lines; Nothing when it is for another model than the configured one.</summary>
    Public Shared Function ReadHgm(ByVal FileName As String) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)
        For Each l As String In IO.File.ReadAllLines(FileName, System.Text.Encoding.UTF8)
            Dim k As Integer = l.IndexOf("="c)
            If k > 0 Then d(l.Substring(0, k)) = l.Substring(k + 1)
        Next
        If d("Model") <> ContrConfigName Then Return Nothing
        Return d
    End Function
End Class
