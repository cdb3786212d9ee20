Imports System.IO
Imports NorleNix.Common

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "按钮事件"
    ''' <summary>
    ''' Before a read, the editing model is brought in line with the model on the link so the reply
    ''' is parsed into the right layout. When the two names already match, only the read request
    ''' below is raised.
    ''' </summary>
    Private Sub ReadToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReadToolStripButton.Click
        ' ContrConfigName is the model being edited and ContrMonitorName is the model reported by
        ' the link. A switch happens only when they differ.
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

                ' The R-family models share one HAT600R class that takes the model name. The
                ' P-family models above go through NewContr instead, so a new model name has to be
                ' added to the right group.
                Case "HAT600RBI"
                    '修改使其关闭程序时关闭弹出窗口#28
                    打印PToolStripMenuItem.Visible = False
                    ' The open editor window is closed before its model is replaced, so it does
                    ' not outlive the program.
                    fr.Close()
                    InitValue(0) = "HAT600RBI"
                    ' The tree is loaded from the new model before ComCheck runs, so any check
                    ' works on the tree that matches it.
                    CurrentContr = New HAT600R_Module.HAT600R(InitValue(0), True)
                    CurrentContr.LoadTree(TreeView1)
                    ComCheck()

                    ' A model switch means the data no longer comes from the file shown, so the
                    ' file path is cleared and hidden.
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

                ' For an unknown model name nothing is read. The model, the tree and the read flag
                ' stay as they were.
                Case Else
                    Exit Sub
            End Select

            ' This runs only after a model switch and is followed by the ReadUcode request, so a
            ' switch asks for one more read than a plain read does.
            _ChangeTreeview()

            ComCmd.ReadUcode = True
        End If
        ' After a read the configuration is no longer tied to a file. A later Save with this empty
        ' path depends on how SaveFile treats an empty name.
        ToolStripTextBox4.Visible = False
        ToolStripLabel4.Visible = False
        ToolStripTextBox4.Text = ""
        ' Setting this flag only requests the read. Later code acts on it, not this handler.
        ComCmd.RConfig = True
        Label2.Text = ContrConfigName
        ' WorkNum 2 marks that a read is in progress. Writing sets it to 3.
        If (WorkNum <> 2) Then
            WorkNum = 2
        End If
    End Sub

    ''' <summary>
    ''' Unlike the toolbar button, this only raises the read flag. It does no model comparison or
    ''' switch.
    ''' </summary>
    Private Sub ReadToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReadToolStripMenuItem.Click
        ComCmd.RConfig = True
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancel.Click
        CancelFlag = 0
    End Sub

    ''' <summary>
    ''' The menu item and the toolbar button share this handler, so both need a matching model and a
    ''' confirmation.
    ''' </summary>
    Private Sub WriteToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WriteToolStripMenuItem.Click, WriteToolStripButton.Click
        ' A write is refused while the edited model differs from the connected one, so a layout
        ' for one model is not sent to another.
        If ContrConfigName <> ContrMonitorName Then
            MsgBox(Info(Info_Text.请选择正确的控制器型号), MsgBoxStyle.Information, Info(Info_Text.提示))
            Exit Sub
        End If

        ' writePicFunc chooses between the FrmWarning dialog and a plain message box. Both paths
        ' end in the same steps, and cancelling changes nothing.
        If writePicFunc Then
            Dim f As Form = New FrmWarning
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ReadValueFlag = False
                ' The form values are gathered before WConfig is raised, so the write never starts
                ' with values from before the edit.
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

    ''' <summary>
    ''' The P-family models save through this form's SaveFile and all others through CurrentContr.
    ''' The path comes from the path box, which can be empty.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click
        Dim b As Boolean = False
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


        ' Any save that reports failure leads on to Save As rather than an error message.
        If b Then
        Else
            SaveAsToolStripMenuItem_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' The chosen path is shown before the save is tried. Any failure clears and hides it again, so
    ''' Save never targets a file that was not written.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim path As String
        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.FileName = ""
        '不支持CAN协议文件的使用，仅使用TCP/IP协议文件 #30
        saveFileDialog1.Filter = "Config Files (*.hgm)|*.hgm"
        Try
            ' Cancelling the dialog leaves the current path and its visibility unchanged.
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
                            ' The path is cleared before the warning appears, so the failed file
                            ' is not offered again by Save.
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
            ' An exception from the dialog or the save resets the path box in the same way, but no
            ' message is shown.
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

        ' This help file opens whatever the interface language is.
        helpUrl = System.Windows.Forms.Application.StartupPath & "\Help_CN.chm"
        Help.ShowHelp(Me, helpUrl)

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 打印PToolStripMenuItem.Click
        PrintConfig.a()

    End Sub

    Private Sub 英文EnglishToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 英文EnglishToolStripMenuItem.Click
        ' ChangeLanguage rebuilds the tree, so the root node must exist before it is expanded and
        ' selected below.
        Language = _Language.English
        ChangeLanguage()
        '同时更新2个标记量，不然会中英数据不一致时，会更新到另一个语言的参数界面上
        TreeView1.Nodes(0).Expand()
        ' Selecting the root again makes the parameter view redraw in the new language. The two
        ' descriptions are cleared so they are rebuilt instead of keeping the old language.
        TreeView1.SelectedNode = TreeView1.Nodes(0)
        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""

    End Sub

    Private Sub 简体中文CHSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 简体中文CHSToolStripMenuItem.Click
        Language = _Language.Chinese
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
    ''' Each branch clears the combo lists before refilling them, so switching languages again does
    ''' not duplicate entries.
    ''' </summary>
    Public Sub ChangeLanguage()
        If Language = _Language.Chinese Then
            ToolStripComboBox3.Items.Clear()
            ToolStripComboBox3.Items.AddRange(StopBits_C)
            ' Stop bits are stored from 1, so one is subtracted to get the index. For example,
            ' _StopBits 2 gives index 1. Parity is stored as an index already, so it is used as it
            ' is.
            ToolStripComboBox3.Text = GetDisplayStr(StopBits_C, StopBits_TW, StopBits_E, _StopBits - 1)

            ToolStripComboBox2.Items.Clear()
            ToolStripComboBox2.Items.AddRange(Parity_C)
            ToolStripComboBox2.Text = GetDisplayStr(Parity_C, Parityl_TW, Parity_E, _Parity)

            ToolStripComboBox1.Items.Clear()
            ToolStripComboBox1.Items.AddRange(Bit_C)
            ' Baud rates use Bit_C in every language. A _BaudRate of 9600 shows as "9600bps".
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

        ElseIf Language = _Language.TW Then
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

        ' The tree is rebuilt last so its labels use the language set above. The language handlers
        ' rely on its root node existing afterwards.
        LoadTree()
    End Sub
#End Region

End Class
