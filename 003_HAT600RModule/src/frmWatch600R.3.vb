Imports NorleNix

Partial Public Class frmWatch600R
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both LED pictures share this handler. The tooltip text is chosen by matching the sender's
    ''' Name, so renaming either PictureBox in the designer breaks the match and leaves the tooltip
    ''' empty.
    ''' </summary>
    Private Sub PicLed2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicLed2.MouseEnter, PicLed1.MouseEnter
        Dim str As String = ""
        ' sender is typed as Object, so .name is resolved late bound at run time. Any other sender
        ' falls through with str still "".
        Select Case sender.name
            Case PicLed1.Name
                str = GetStr(UseStr.一路电压正常)
            Case PicLed2.Name
                str = GetStr(UseStr.二路电压正常)
        End Select

        ' The text is fetched on every entry through GetStr, which reads Common.Language each
        ' time.
        ToolTip1.SetToolTip(CType(sender, System.Windows.Forms.Control), str)
    End Sub

    ''' <summary>
    ''' Hides the tooltip as soon as the pointer leaves either LED, instead of waiting for the
    ''' ToolTip's own delay.
    ''' </summary>
    Private Sub PicLed4_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicLed2.MouseLeave, PicLed1.MouseLeave
        ToolTip1.Hide(CType(sender, System.Windows.Forms.IWin32Window))

    End Sub

    ''' <summary>
    ''' Clears the RMonitorConfig flag that Load sets; without this the flag stays True after the
    ''' window closes.
    ''' </summary>
    Private Sub frmWatch_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Common.ComCmd.RMonitorConfig = False
    End Sub

    Private Sub frmWatch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A Windows Forms Timer raises Tick through the message loop on the UI thread, so the
        ' first Tick cannot run before Load finishes setting the flags below.
        Timer1.Enabled = True
        

        ' RMonitorConfig stays True for as long as this window is open and is cleared again in
        ' FormClosed.
        Common.ComCmd.RMonitorConfig = True
        ' OnCommunicationSet and times are reset every time the window opens, not only the first
        ' time.
        Common.ComCmd.OnCommunicationSet = False
        Common.ComCmd.times = 0

        
        ' Captions are applied once, here. A later change to Common.Language does not relabel this
        ' form until it is reopened.
        Linguister()

        ' The version fields are copied once at load and do not update while the form stays open.
        Label75.Text = Common.ContrMonitorName
        Label66.Text = Common.ContrMonitorSofVersion
        Label59.Text = Common.ContrMonitorSofVersionDate
        Label58.Text = Common.ContrMonitorHardVersion
        Label54.Text = Common.ContrMonitorHardVersionDate


        ' Puts focus on CheckBox1 so that no command button holds the focus when the window opens.
        CheckBox1.Focus()

    End Sub

    ''' <summary>
    ''' Sets every caption for the current language. Captions fetched through GetStr come from the
    ''' UseStr tables; the rest are literals repeated in each branch, so a new label needs an entry
    ''' in all three branches.
    ''' </summary>
    Private Sub Linguister()

        ButtonManual.Text = GetStr(UseStr.手动)
        ButtonAuto.Text = GetStr(UseStr.自动)
        ButtonS1.Text = GetStr(UseStr.S1合闸)
        ButtonOpen.Text = GetStr(UseStr.分闸)
        ButtonS2.Text = GetStr(UseStr.S2合闸)
        ButtonS1Main.Text = GetStr(UseStr.S1主用)
        ButtonReset.Text = GetStr(UseStr.报警复位)
        ButtonGenStart.Text = GetStr(UseStr.发电机组1开机)
        ButtonGenStop.Text = GetStr(UseStr.发电机组1停机)
        ButtonS2Main.Text = GetStr(UseStr.S2主用)

        ' Any language value other than the two Chinese ones falls through to the English branch.
        If Common.Language = Common._Language.Chinese Then
            LabelLoad.Text = "负载"
            Label88.Text = "备用"
            Label87.Text = "主用"
            Label17.Text = "互为备用"
            GroupBox2.Text = "第一路"
            Label1.Text = "电压过高"
            Label2.Text = "电压欠压"
            Label3.Text = "缺相"
            Label4.Text = "逆相序"
            Label5.Text = "过频"
            Label6.Text = "欠频"
            GroupBox1.Text = "第二路"
            Label56.Text = "电压过高"
            Label55.Text = "电压欠压"
            Label16.Text = "缺相"
            Label15.Text = "逆相序"
            Label14.Text = "过频"
            Label13.Text = "欠频"
            GroupBox10.Text = "状态"
            ' Index 2 of the S1 and S2 status tables and index 8 of the generator table supply the
            ' initial text. The tables must have at least 3 and 9 entries, or this line throws.
            lbl_Status_S1.Text = ParaSet_600R.Status_S1_C(2)
            lbl_Status_S2.Text = ParaSet_600R.Status_S2_C(2)
            lbl_Status_Gen.Text = ParaSet_600R.Status_Gen_C(8)
            lbl_Status_ATS.Text = "开关状态"
            GroupBox3.Text = "输入口"
            LabelIn1.Text = "可编程输入口1"
            LabelIn2.Text = "可编程输入口2"
            LabelIn3.Text = "可编程输入口3"
            LabelIn4.Text = "可编程输入口4"
            LabelInS1.Text = GetStr(UseStr.S1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.S2开关合闸状态)
            GroupBox7.Text = "输出口"
            LabelOut1.Text = GetStr(UseStr.可编程输出口1)
            LabelOut2.Text = GetStr(UseStr.可编程输出口2)
            LabelOut3.Text = GetStr(UseStr.可编程输出口3)
            LabelOut4.Text = GetStr(UseStr.可编程输出口4)
            LabelOut5.Text = GetStr(UseStr.可编程输出口5)
            LabelOut6.Text = GetStr(UseStr.可编程输出口6)
            Label68.Text = GetStr(UseStr.S1合闸控制输出)
            Label67.Text = GetStr(UseStr.S2合闸控制输出)
            GroupBox4.Text = "控制器时间"
            GroupBox9.Text = "版本信息"
            Label76.Text = "产品型号："
            Label77.Text = "软件版本："
            Label20.Text = "软件发布日期："
            Label53.Text = "硬件版本："
            Label9.Text = "硬件发布日期："
            GroupBox8.Text = "报警"
            Label57.Text = GetStr(UseStr.警告报警)
            Label10.Text = GetStr(UseStr.故障报警)

        ElseIf Common.Language = Common._Language.TraditionalChinese Then
            LabelLoad.Text = "負載"
            Label88.Text = "備用"
            Label87.Text = "主用"
            Label17.Text = "互為備用"
            GroupBox2.Text = "第一路"
            Label1.Text = "電壓過高"
            Label2.Text = "電壓欠壓"
            Label3.Text = "缺相"
            Label4.Text = "逆相序"
            Label5.Text = "過頻"
            Label6.Text = "欠頻"
            GroupBox1.Text = "第二路"
            Label56.Text = "電壓過高"
            Label55.Text = "電壓欠壓"
            Label16.Text = "缺相"
            Label15.Text = "逆相序"
            Label14.Text = "過頻"
            Label13.Text = "欠頻"
            GroupBox10.Text = "狀態"
            lbl_Status_S1.Text = ParaSet_600R.Status_S1_TW(2)
            lbl_Status_S2.Text = ParaSet_600R.Status_S2_TW(2)
            lbl_Status_Gen.Text = ParaSet_600R.Status_Gen_TW(8)
            lbl_Status_ATS.Text = "開關狀態"
            GroupBox3.Text = "輸入口"
            LabelIn1.Text = "可編程輸入口1"
            LabelIn2.Text = "可編程輸入口2"
            LabelIn3.Text = "可編程輸入口3"
            LabelIn4.Text = "可編程輸入口4"
            LabelInS1.Text = GetStr(UseStr.S1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.S2开关合闸状态)
            GroupBox7.Text = "輸出口"
            LabelOut1.Text = GetStr(UseStr.可编程输出口1)
            LabelOut2.Text = GetStr(UseStr.可编程输出口2)
            LabelOut3.Text = GetStr(UseStr.可编程输出口3)
            LabelOut4.Text = GetStr(UseStr.可编程输出口4)
            LabelOut5.Text = GetStr(UseStr.可编程输出口5)
            LabelOut6.Text = GetStr(UseStr.可编程输出口6)
            Label68.Text = GetStr(UseStr.S1合闸控制输出)
            Label67.Text = GetStr(UseStr.S2合闸控制输出)
            GroupBox4.Text = "控制器時間"
            GroupBox9.Text = "版本信息"
            Label76.Text = "産品型號："
            Label77.Text = "軟件版本："
            Label20.Text = "軟件發布日期："
            Label53.Text = "硬件版本："
            Label9.Text = "硬件發布日期："
            GroupBox8.Text = "報警"
            Label57.Text = GetStr(UseStr.警告报警)
            Label10.Text = GetStr(UseStr.故障报警)

        Else

            ' Label19 is set only in this branch; the Chinese branches leave its designer text in
            ' place.
            Label17.Text = "S1"
            Label19.Text = "S2"
            LabelLoad.Text = "Load"
            Label88.Text = "Slave"
            Label87.Text = "Master"
            Label17.Text = "Each Backup Active"
            GroupBox2.Text = "S1"
            Label1.Text = "Over Volt"
            Label2.Text = "Under Volt"
            Label3.Text = "Loss of Phase"
            Label4.Text = "Phase SeqWrong"
            Label5.Text = "Over Freq"
            Label6.Text = "Under Freq"
            GroupBox1.Text = "S2"
            Label56.Text = "Over Volt"
            Label55.Text = "Under Volt"
            Label16.Text = "Loss of Phase"
            Label15.Text = "Phase SeqWrong"
            Label14.Text = "Over Freq"
            Label13.Text = "Under Freq"
            GroupBox10.Text = "Status"
            lbl_Status_S1.Text = ParaSet_600R.Status_S1_E(2)
            lbl_Status_S2.Text = ParaSet_600R.Status_S2_E(2)
            lbl_Status_Gen.Text = ParaSet_600R.Status_Gen_E(8)
            lbl_Status_ATS.Text = "ATS Status"
            GroupBox3.Text = "Inputs"
            LabelIn1.Text = "Digital Input 1"
            LabelIn2.Text = "Digital Input 2"
            LabelIn3.Text = "Digital Input 3"
            LabelIn4.Text = "Digital Input 4"
            LabelInS1.Text = GetStr(UseStr.S1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.S2开关合闸状态)
            GroupBox7.Text = "Outputs"
            LabelOut1.Text = GetStr(UseStr.可编程输出口1)
            LabelOut2.Text = GetStr(UseStr.可编程输出口2)
            LabelOut3.Text = GetStr(UseStr.可编程输出口3)
            LabelOut4.Text = GetStr(UseStr.可编程输出口4)
            LabelOut5.Text = GetStr(UseStr.可编程输出口5)
            LabelOut6.Text = GetStr(UseStr.可编程输出口6)
            Label68.Text = GetStr(UseStr.S1合闸控制输出)
            Label67.Text = GetStr(UseStr.S2合闸控制输出)
            GroupBox4.Text = "Module Date and Time"
            GroupBox9.Text = "Version Information"
            Label76.Text = "Module Name:"
            Label77.Text = "Software Version:"
            Label20.Text = "Software Issue Date:"
            Label53.Text = "Hardware Version:"
            Label9.Text = "Hardware Issue Date:"
            GroupBox8.Text = "Alarms"
            Label57.Text = GetStr(UseStr.警告报警)
            Label10.Text = GetStr(UseStr.故障报警)

        End If
       
    End Sub

    ''' <summary>
    ''' Returns the entry at the member's numeric value from the table for Common.Language, and
    ''' falls back to English for any other language. A table shorter than the enum throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private Function GetStr(ByVal _UseStr As UseStr) As String
        If Common.Language = Common._Language.Chinese Then
            Return UseStr_C(_UseStr)
        ElseIf Common.Language = Common._Language.TraditionalChinese Then
            Return UseStr_TW(_UseStr)
        Else
            Return UseStr_E(_UseStr)
        End If
    End Function

    ''' <summary>
    ''' Every command handler sets the same three shared fields: RemoteContorlFlag, the
    ''' RemoteControl code, and WorkNum = 8. Each BtnA_n/BtnB_n pair sends the same code (&amp;HD,
    ''' then 14 to 18) and differs only in the flag: 1 for A and 0 for B.
    ''' </summary>
    Private Sub Btn_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_1.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = &HD
        Common.WorkNum = 8
    End Sub

    Private Sub Btn_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_1.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = &HD
        Common.WorkNum = 8
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_2.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 14
        Common.WorkNum = 8
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_2.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 14
        Common.WorkNum = 8
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_3.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 15
        Common.WorkNum = 8
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_3.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 15
        Common.WorkNum = 8
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_4.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 16
        Common.WorkNum = 8
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_4.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 16
        Common.WorkNum = 8
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_5.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 17
        Common.WorkNum = 8
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_5.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 17
        Common.WorkNum = 8
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_6.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 18
        Common.WorkNum = 8
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_6.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 18
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Manual and Auto send the same code, 5; only RemoteContorlFlag tells them apart, with 0 for
    ''' manual and 1 for auto.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonManual.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 5
        Common.WorkNum = 8
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAuto.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 5
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' The remaining single buttons always send flag 1, each with its own code: reset 8, S1 close
    ''' 1, open 2, S2 close 3, S1 main 6, S2 main 7, generator start 9, generator stop 10. These
    ''' handlers only set the shared fields; nothing here waits for or confirms a reply.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReset.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 8
        Common.WorkNum = 8
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonS1.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 1
        Common.WorkNum = 8
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 2
        Common.WorkNum = 8
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonS2.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 3
        Common.WorkNum = 8
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonS1Main.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 6
        Common.WorkNum = 8
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonS2Main.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 7
        Common.WorkNum = 8
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenStart.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 9
        Common.WorkNum = 8
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenStop.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 10
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Shows or hides the two buttons together, so the pair is never split.
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As UShort, ByVal btn1 As Button, ByVal btn2 As Button)
        ' Only &H35 shows the pair; every other value, including 0, hides both.
        If Index = &H35 Then
            btn1.Visible = True
            btn2.Visible = True
        Else
            btn1.Visible = False
            btn2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Hovering over the panel pulls focus back to CheckBox1, keeping it off the command buttons.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        CheckBox1.Focus()
    End Sub

    ''' <summary>
    ''' Members take consecutive values starting at 0 in declaration order, and those values index
    ''' the UseStr tables. Inserting or reordering a member shifts every later lookup, so new
    ''' members belong at the end, each with a matching entry in every language table.
    ''' </summary>
    Private Enum UseStr
        主用 = 0
        备用
        警告报警
        一路电压正常
        一路合闸指示
        二路电压正常
        二路合闸指示
        市电
        交流油机
        直流油机
        油机1运行异常
        油机2运行异常
        开关转换失败
        开关量1严重故障输入
        开关量2严重故障输入
        开关量3严重故障输入
        一路电压不平衡
        一路电压异常
        二路电压不平衡
        二路电压异常
        油机1故障
        油机2故障
        油机1停机失败
        油机2停机失败
        开关量1告警输入
        开关量2告警输入
        开关量3告警输入
        可编程输入口1
        可编程输入口2
        可编程输入口3
        可编程输入口4
        可编程输入口5
        可编程输入口6
        可编程输入口7
        可编程输入口8
        开关脱扣
        故障报警
        S1负载过流警告
        S2负载过流警告
        强制分断警告报警
        电池欠压警告
        电池过压警告
        同步失败警告
        S1合闸失败
        S1分闸失败
        S2合闸失败
        S2分闸失败
        S1负载过流跳闸
        S2负载过流跳闸
        强制分断故障报警
        S1发电机组故障
        S2发电机组故障
        开关脱扣报警
        同步失败故障
        S1开关合闸状态
        S2开关合闸状态
        可编程输出口1
        可编程输出口2
        可编程输出口3
        可编程输出口4
        可编程输出口5
        可编程输出口6
        可编程输出口7
        可编程输出口8
        可编程输出口9
        可编程输出口10
        可编程输出口11
        可编程输出口12
        S1合闸控制输出
        S2合闸控制输出
        手动
        自动
        S1合闸
        S1分闸
        S1主用
        报警复位
        发电机组1开机
        发电机组1停机
        S2合闸
        S2分闸
        S2主用
        同侧电源并联警告
        旁路S1开关合闸状态
        旁路S2开关合闸状态
        旁路S1合闸控制输出
        旁路S2合闸控制输出
        分闸
        主旁路开关选择
        母线电压异常警告
        开关输出电压异常警告
        两路同时合闸故障
        S1负载端无电故障
        S2负载端无电故障
        开关输出电压异常故障
        自投自复
        自投不自复
        互为备用_有效
        互为备用_无效
    End Enum


End Class
