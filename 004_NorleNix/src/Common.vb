' Holds the program's shared state and common helpers as Shared fields, so every caller reads and
' writes one copy: connection settings and status flags, the ComCmd request flags, the running CRC
' bytes, the image buffer and references to the main window's controls. Calc_CRC with ShiftR
' builds a CRC-16 one byte at a time in CRCL and CRCH. Info picks message text by the Language
' field. The Invoke wrappers move UI updates onto the thread that owns Frm_MDI or the target
' control, and the Overridable members are empty hooks for a derived class.
Imports System.IO.Ports
Imports System.IO
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Diagnostics
Imports System.math
Imports System.Windows.Forms
Imports System.Drawing

Public Class Common

    Public Shared SoftPassword As UShort = 318
    Public Shared TCPClient As ModbusTCP
    Public Shared Language As _Language = _Language.简体中文 ' 默认初始为简体中文

    ''' <summary>
    ''' Members start at 1, so ComType, which has no initializer and therefore starts at 0, matches
    ''' none of them until it is assigned.
    ''' </summary>
    Public Enum _ComType
        COM = 1
        USB = 2
        TCP_IP = 3
        Cloud = 4
    End Enum

    Public Structure Cmd
        ''读取控制器配置 0x04
        Public RConfig As Boolean
        ''写控制器配置 0x05
        Public WConfig As Boolean
        ''遥控合闸转换
        Public RemoteControl As UInteger
        Public RData As Byte
        ''读取LCD数据 0x2A
        Public RLCDDisPlay As Boolean
        ''清除事件记录 0x08
        Public ClrEventLog As Boolean
        ''读取事件记录 0x09
        Public ReadEventLog As Boolean

        ''JZ校准读取当前数据 0x07
        Public ReadJZData As Boolean
        Public WriteJZData As UInteger

        ''读取监视配置 带7个功能kuai  0x2D
        Public RMonitorConfig As Boolean

        Public times As UShort

        Public ReadModuleInfo As Boolean

        ''写数据到ROM中(清FLASH)     0x30 0xff 0xfe
        Public WriteClearFlash As Boolean
        ''写字库到ROM中     0x30 0x00
        Public WriteChars As Boolean
        ''写语言数据到ROM中(清FLASH)     0x30 0x01
        Public WriteLangString As Boolean
        ''读取控制器Uコード 0x42
        Public ReadUcode As Boolean
        ''写图片 0x45
        Public WritePicture As Boolean

        Public ReadMoreEventLog_Big As Boolean
        Public ReadMoreEventLog_Small As Boolean
        Public ClrMoreEventLog As Boolean
        Public OnCommunicationSet As Boolean

    End Structure

    Public Enum _Language
        简体中文
        英文
        繁体中文
    End Enum

    ''' <summary>
    ''' Model codes fall in separate ranges (0–4, 20–21, 100–120, 180–181, 200–204, 220–224), and
    ''' getContrType turns only the 200–204 and 220–224 codes into ContrType names.
    ''' </summary>
    Public Enum Enum_ContrName
        HAT700BI = 0
        HAT700I = 1
        HAT700B = 2
        HAT700 = 3
        HAT700S = 4
        HAT821 = 100
        HAT832 = 110
        HAT833 = 120
        HAT880 = 180
        HAT880S = 181
        HAT820 = 20
        HAT820S = 21
        HAT600PBI = 200
        HAT600PI = 201
        HAT600PB = 202
        HAT600P = 203
        HAT600PS = 204
        HAT600RBI = 220
        HAT600RI = 221
        HAT600RB = 222
        HAT600R = 223
        HAT600RS = 224
    End Enum

    ''' <summary>
    ''' Because Cmd is a Structure, reading ComCmd into a local variable copies it, and a flag set
    ''' on that copy never reaches the shared field; assign through Common.ComCmd itself.
    ''' </summary>
    Public Shared ComCmd As Cmd
    Public Shared ComStyle As Byte
    Public Shared ComType As _ComType
    Public Shared Tmr_Rxd_Flag As Boolean
    Public Shared Com_Hold As Boolean
    Public Shared Com_Err As Boolean = True
    Public Shared Com_Refresh As Boolean = False
    Public Shared ComData_Err As Boolean = True
    Public Shared COM As SerialPort

    Public Shared ip1 As Integer
    Public Shared ip2 As Integer
    Public Shared ip3 As Integer
    Public Shared ip4 As Integer
    Public Shared ComPort As String
    Public Shared OperatePW(1, 1) As String
    Public Shared OperatePower As Byte
    Public Shared _BaudRate As Integer = 9600
    Public Shared _Parity As Integer = 0
    ' 1 stop bit until the settings say otherwise: the port refuses 0 (StopBits.None), which Main_BigCycle applies.
    Public Shared _StopBits As Integer = 1
    Public Shared WriteModaddr As Integer
    Public Shared TestConnect As Boolean = False
    Public Shared CancelFlag As Boolean = False
    Public Shared ModAddr As Byte
    Public Shared CommOk As Boolean = False

    Public Const picWidth As Integer = 132
    Public Const picHeight As Integer = 64
    ''' <summary>
    ''' PicData is 8 rows by 132 columns of bytes; 8 bytes of 8 bits give 64 bits per column, the
    ''' same as picHeight.
    ''' </summary>
    Public Shared PicData(7, picWidth - 1) As Byte

    Public Shared warnFrm As Form
    Public Shared warnFrmShow As Boolean = False
    Public Shared userPagePic As Bitmap
    Public Shared JZCSFlag As Boolean = False
    Public Shared FirstConnect As Boolean
    Public Shared CRCL As Byte
    Public Shared CRCH As Byte
    Public Shared USB_Com As Boolean
    Public Shared TCP_IP As Boolean
    Public Shared YzCode As Byte
    Public Shared WorkNum As Byte = 1
    Public Shared TCPYzCode As Byte
    Public Shared ReadValueFlag As Boolean
    Public Shared RemoteContorlFlag As Short = 1
    Public Shared RemoteContorlValue As Short = 1
    Public Shared ModuleData(18) As UShort
    Public Shared 公共故障报警 As Boolean
    Public Shared 公共警告报警 As Boolean

    ''' <summary>
    ''' The Const members belong to the type and are read as ContrType.&lt;name&gt; without an
    ''' instance; InitType is the only per-instance field.
    ''' </summary>
    Public Structure ContrType
        Public Const HAT700BI As String = "HAT700BI" '1 
        Public Const HAT700I As String = "HAT700I" '2
        Public Const HAT700B As String = "HAT700B" '3
        Public Const HAT700 As String = "HAT700" '4
        Public Const HAT700S As String = "HAT700S" '5

        Public Const HAT833 As String = "HAT833"
        Public Const HAT832 As String = "HAT832"
        Public Const HAT821 As String = "HAT821"
        Public Const HAT880 As String = "HAT880" '单一运行模式
        Public Const HAT880S As String = "HAT880S" ' HAT880S
        Public Const HAT820 As String = "HAT820" '单一运行模式
        Public Const HAT820S As String = "HAT820S"
        '---------
        Public Const HAT600PBI As String = "HAT600PBI" '发电机
        Public Const HAT600PI As String = "HAT600PI" '发电机
        Public Const HAT600PB As String = "HAT600PB" '发电机
        Public Const HAT600P As String = "HAT600P" '发电机
        Public Const HAT600PS As String = "HAT600PS" '发电机
        Public Const HAT600RBI As String = "HAT600RBI" '电机
        Public Const HAT600RI As String = "HAT600RI" '电机
        Public Const HAT600RB As String = "HAT600RB" '电机
        Public Const HAT600R As String = "HAT600R" '电机
        Public Const HAT600RS As String = "HAT600RS" '电机
        ''HAT600R   HAT600RB   HAT600RI   HAT600RBI
        Public InitType As String  '可以初始化的类型
    End Structure


    ''' <summary>
    ''' The Overridable members below have empty bodies here, and a derived class supplies the
    ''' behaviour; the Boolean functions return False unless overridden, since a Function that never
    ''' sets a result returns its type's default.
    ''' </summary>
    Public Overridable Sub LoadTree(ByRef TV As TreeView)
    End Sub

    Public Overridable Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
    End Sub

    Public Overridable Sub Main_Cycle()
    End Sub

    Public Overridable Function SaveFile(ByVal FileName As String) As Boolean
    End Function

    Public Overridable Function LoadFile(ByVal FileName As String) As Boolean
    End Function

    Public Overridable Function ConvertConfigFile(ByVal Filename As String, ByVal tempStr As String) As Boolean
    End Function

    ''////////////////////////////////////////////////////////////////////////
    Public Sub changeLanguage(ByVal languageName As String, ByVal frm As Form)

        Try
            ' SetLanguage catches its own errors and returns False, which is not checked here, so
            ' a form that fails does not stop the loop over the MDI children. The Language field
            ' that Info reads is not changed here.
            LanguageHelper.SetLanguage(languageName, frm)
            For Each childFrm As Form In frm.MdiChildren
                LanguageHelper.SetLanguage(languageName, childFrm)
            Next
        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    ''CRC校验计算
    Public Shared Sub Calc_CRC(ByVal Va As Byte)
        ' The running CRC lives in CRCL (low byte) and CRCH (high byte), so the caller must set
        ' both to the starting value before the first byte and read them after the last; two
        ' checksums cannot be built at the same time.
        CRCL = CRCL Xor Va
        For i As Integer = 0 To 7
            ' Each of the 8 passes shifts the 16-bit value right one bit, and when the bit shifted
            ' out was 1 the value is XORed with &HA001, the reflected polynomial of the Modbus
            ' CRC-16.
            If (CRCL And 1) = 1 Then
                ShiftR(CRCH, CRCL)
                ' XORing &HA0 into the high byte and 1 into the low byte together apply &HA001;
                ' for example CRCH=0, CRCL=1 shifts to 0 and 0, then becomes &HA0 and 1, that is
                ' &HA001.
                CRCH = CRCH Xor &HA0
                CRCL = CRCL Xor 1
            Else
                ShiftR(CRCH, CRCL)
            End If
        Next
    End Sub

    ''右移一位
    Public Shared Sub ShiftR(ByRef VH As Byte, ByRef VL As Byte)
        ' Shifts VH:VL right by one and carries bit 0 of VH into bit 7 of VL, so &H0304 becomes
        ' &H0182. VH is halved last so its low bit is still there when VL reads it.
        VL = VL \ 2
        If (VH And 1) = 1 Then VL = VL Or 128
        VH = VH \ 2
    End Sub

    ''延时
    Public Shared Sub DelayTime(ByVal num As Long)
        ' Waits about num milliseconds, because a tick is 100 ns and num*10000 ticks is num ms; 50
        ' gives 500000 ticks. DoEvents keeps the message loop running, so timers, clicks and other
        ' handlers can run before this returns.
        Dim RunT As DateTime = DateTime.Now, OverT As DateTime
        Do
            Application.DoEvents()
            OverT = DateTime.Now
        Loop While OverT.Ticks - RunT.Ticks < num * 10000

    End Sub

    ''打开HAT800MV采集
    Public Shared Sub OpenHAT800Series()
        Try
            ' The program must sit in the application's startup folder; when it is absent nothing
            ' happens, and any error from starting it is swallowed.
            Dim desPath As String = Application.StartupPath + "\" + "HAT800.exe"
            If FileIO.FileSystem.FileExists(desPath) Then ''判断下载文件在目标目录是否存在
                Process.Start(desPath)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Shared Function getContrType(ByVal val As UShort) As String
        ' Maps a numeric model code to the ContrType constant with the same member name as in
        ' Enum_ContrName. Codes outside 200–204 and 220–224, including other Enum_ContrName values
        ' such as 0 or 100, give an empty string.
        Select Case val
            Case Enum_ContrName.HAT600PBI
                Return ContrType.HAT600PBI
            Case Enum_ContrName.HAT600PI
                Return ContrType.HAT600PI
            Case Enum_ContrName.HAT600PB
                Return ContrType.HAT600PB
            Case Enum_ContrName.HAT600P
                Return ContrType.HAT600P
            Case Enum_ContrName.HAT600PS
                Return ContrType.HAT600PS
            Case Enum_ContrName.HAT600RBI
                Return ContrType.HAT600RBI
            Case Enum_ContrName.HAT600RI
                Return ContrType.HAT600RI
            Case Enum_ContrName.HAT600RB
                Return ContrType.HAT600RB
            Case Enum_ContrName.HAT600R
                Return ContrType.HAT600R
            Case Enum_ContrName.HAT600RS
                Return ContrType.HAT600RS
            Case Else
                Return ""
        End Select

    End Function
    ''debug
    Public Shared debugFlag As Boolean = True ''debug总开关
    Public Shared debugLogFile As Boolean = True '生成日志文件开关
    Public Shared debugException As Boolean = True ''生成异常日志

    Public Shared Sub debugPrint(ByVal msg As String, Optional ByVal exceptionFlag As Boolean = False)
        ' The paths stay empty only when neither exceptionFlag nor debugLogFile is set, and in
        ' that case the ordinary branch exits at the debugLogFile check before either path is
        ' used.
        Dim AppLogFilePath As String = ""
        Dim TempLogFilePath As String = ""

        If exceptionFlag = True Or debugLogFile = True Then
            AppLogFilePath = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData + "\Log.txt"
            TempLogFilePath = My.Computer.FileSystem.SpecialDirectories.Temp + "\Log.txt"
        End If
        ' Exception messages take this branch only while debugException is True; otherwise they
        ' fall to the ordinary branch and obey debugFlag and debugLogFile like any other message.
        If exceptionFlag = True And debugException = True Then
            Debug.Print(msg)
            ' File errors inside this Try are swallowed, so a failed log write does not reach the
            ' caller.
            Try
                ' Once a log passes 512*1024 = 524288 bytes it is copied to its own path plus a
                ' yyyyMMddHHmmss stamp and .txt, then emptied by re-creating it, so the next
                ' message starts a fresh file.
                If File.Exists(TempLogFilePath) AndAlso FileLen(TempLogFilePath) > 512 * 1024 Then ''文件大于512K 字符
                    FileCopy(TempLogFilePath, TempLogFilePath + Format(Now, "yyyyMMddHHmmss") + ".txt")
                    File.Create(TempLogFilePath).Close()
                End If
                ' The temp-folder log is written on every pass of this branch, since AppendAllText
                ' creates the file when it is missing, whereas the application-data log is only
                ' appended to if it already exists.
                File.AppendAllText(TempLogFilePath, msg + vbCrLf)

                If File.Exists(AppLogFilePath) Then
                    If FileLen(AppLogFilePath) > 512 * 1024 Then ''文件大于512K 字符
                        FileCopy(AppLogFilePath, AppLogFilePath + Format(Now, "yyyyMMddHHmmss") + ".txt")
                        File.Create(AppLogFilePath).Close()
                    End If
                    File.AppendAllText(AppLogFilePath, msg + vbCrLf)
                End If
            Catch ex As Exception
            End Try
        Else
            ''当debug开关没打开时，不执行！！！！
            If debugFlag = False Then
                Exit Sub
            End If
            ' Ordinary messages need debugFlag to reach the debugger output and, in addition,
            ' debugLogFile to reach the file.
            Debug.Print(msg)
            If debugLogFile = False Then
                Exit Sub
            End If
            Try

                If File.Exists(AppLogFilePath) Then
                    If FileLen(AppLogFilePath) > 512 * 1024 Then ''文件大于512K 字符
                        FileCopy(AppLogFilePath, AppLogFilePath + Format(Now, "yyyyMMddHHmmss") + ".txt")
                        File.Create(AppLogFilePath).Close()
                    End If
                    File.AppendAllText(AppLogFilePath, msg + vbCrLf)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Enum info_Text
        提示
        警告
        保存
        新建
        未连接
        已连接
        严重故障
        一般告警
        通讯已连接是否读取配置
        请选择正确的控制器型号
        确认将配置写入模块_非专业人员请勿操作
        文件保存成功
        文件保存失败
        写入数据失败
        写入失败下位机不允许远程配置
        密码错误
        读取配置完成
        模块配置写入完成
        读历史记录成功
        读历史记录失败
        清除历史记录成功
        清除历史记录失败
        操作失败下位机不允许远程控制
        字库超限部分字符未写入
        文件打开失败
    End Enum

    ''' <summary>
    ''' The three arrays are indexed by info_Text, so each must keep 25 entries in the enum's order;
    ''' entry 3 (新建) holds the question shown before a new configuration replaces the current one.
    ''' </summary>
    Public Shared info_Text_C() As String = {"提示", "警告", "保存", "新建配置将清除当前配置，是否继续？", "未连接", "已连接", "严重故障", "一般告警",
        "通讯已连接，是否读取配置？", "请选择正确的控制器型号", "确认将配置写入模块？非专业人员请勿操作！", "文件保存成功", "文件保存失败",
        "写入数据失败", "写入失败，下位机不允许远程配置", "密码错误", "读取配置完成", "模块配置写入完成", "读历史记录成功", "读历史记录失败",
        "清除历史记录成功", "清除历史记录失败", "操作失败，下位机不允许远程控制", "字库超限，部分字符未写入", "文件打开失败"}
    Public Shared info_Text_TW() As String = {"提示", "警告", "保存", "新建配置將清除當前配置，是否繼續？", "未連接", "已連接", "嚴重故障", "一般告警",
        "通訊已連接，是否讀取配置？", "請選擇正確的控制器型號", "確認將配置寫入模組？非專業人員請勿操作！", "文件保存成功", "文件保存失敗",
        "寫入數據失敗", "寫入失敗，下位機不允許遠程配置", "密碼錯誤", "讀取配置完成", "模組配置寫入完成", "讀歷史記錄成功", "讀歷史記錄失敗",
        "清除歷史記錄成功", "清除歷史記錄失敗", "操作失敗，下位機不允許遠程控制", "字庫超限，部分字元未寫入", "文件打開失敗"}
    Public Shared info_Text_E() As String = {"Info", "Warning", "Save", "A new configuration replaces the current one. Continue?", "Not connected", "Connected", "Serious fault", "Warning alarm",
        "Connected. Read the configuration?", "Please select the correct controller model", "Write the configuration to the module? Non-specialists must not do this!", "File saved", "File save failed",
        "Write data failed", "Write failed: remote configuration is not allowed by the controller", "Wrong password", "Configuration read", "Module configuration written", "History read", "History read failed",
        "History cleared", "Clearing history failed", "Operation failed: remote control is not allowed by the controller", "Font area full; some characters were not written", "File open failed"}

    ''Modbus功能码
    Public Enum MODBUS_CMD As Byte
        ''' <summary>
        ''' Standard Modbus function codes: 3 reads holding registers, 5 writes a single coil, 6
        ''' writes a single register.
        ''' </summary>
        _0x03H = 3
        _0x05H = 5
        _0x06H = 6
    End Enum

    ''操作权限(与OperatePower比较)
    Public Enum Permission As Byte
        Operators
        Maintainer
        Engineer
    End Enum


    ''' <summary>
    ''' Returns the text for inftxt from the array of the current Language; info_Text.密码错误 is index
    ''' 15, giving 密码错误 in Simplified Chinese and Wrong password in English.
    ''' </summary>
    Public Shared Function Info(ByVal inftxt As info_Text) As String
        If Language = _Language.简体中文 Then
            Return info_Text_C(inftxt)
        ElseIf Language = _Language.繁体中文 Then
            Return info_Text_TW(inftxt)
        Else
            ' Any other Language value, including 英文, falls through to the English texts.
            Return info_Text_E(inftxt)
        End If
    End Function


    ''操作界面:基础处理问题(主要用于非主处理中,线过程等操作)
    Public Shared inPw As InPW

    ''' <summary>
    ''' A single shared Form instance created when the class is first used; UI_Set_fr_From
    ''' redisplays it only while it is visible.
    ''' </summary>
    Public Shared WithEvents fr As New Form()
    Public Shared Frm_MDI As Form ''主窗口
    Public Shared TopLable As Label ''主窗口标题栏
    Public Shared Tree As TreeView ''树配型
    Public Shared ProgressBar As ToolStripProgressBar ''进度条
    Public Shared MainMenu As MenuStrip
    Public Shared MainTool As ToolStrip
    Public Shared ButtonCancel As Button ''取消按钮
    Public Shared LableModeName As Label
    Public Shared closeWithNoAlert As Boolean = False ''不弹出提示信息框，直接关闭

    ''************界面事件的处理传送参数**************************
    Public Delegate Sub De_ChangeTreeview()

    Public Delegate Sub De_MsgboxShow(ByVal str As String)
    ''' <summary>
    ''' Frm_MDI must be assigned before any of these wrappers run. Invoke is synchronous, so a
    ''' worker thread that calls this waits until the message box is closed.
    ''' </summary>
    Public Shared Sub MsgboxShow(ByRef msg As String)
        If Frm_MDI.InvokeRequired Then
            Dim d As De_MsgboxShow = New De_MsgboxShow(AddressOf UI_MsgboxShow)
            Frm_MDI.Invoke(d, New Object() {msg})
        Else
            UI_MsgboxShow(msg)
        End If
    End Sub
    Public Shared Sub UI_MsgboxShow(ByVal str As String)
        MsgBox(str, MsgBoxStyle.Information, Info(info_Text.提示))
    End Sub

    ''进度条
    Public Delegate Sub De_ProgressBarShow(ByVal value As Integer)
    Public Shared ProBarCurrentValue As Integer
    Public Shared Sub ProgressBarShow(ByVal value As Integer)
        If Frm_MDI.InvokeRequired Then
            Dim d As De_ProgressBarShow = New De_ProgressBarShow(AddressOf UI_ProgressBarShow)
            Frm_MDI.Invoke(d, New Object() {value})
        Else
            UI_ProgressBarShow(value)
        End If
    End Sub
    Public Shared Sub UI_ProgressBarShow(ByVal value As Integer)
        ' A negative value zeroes and hides the bar; any other value must lie within the bar's
        ' Minimum and Maximum, since the Value setter rejects values outside them.
        If value < 0 Then
            ProgressBar.Value = 0
            ProgressBar.Visible = False
        Else
            ProgressBar.Visible = True
            ProgressBar.Value = value
        End If
        ProBarCurrentValue = value
    End Sub
    ''刷新窗体
    Public Delegate Sub De_Set_fr_From()
    Public Shared Sub FromRefresh()
        If Frm_MDI.InvokeRequired Then
            Dim d As De_Set_fr_From = New De_Set_fr_From(AddressOf UI_Set_fr_From)
            Frm_MDI.Invoke(d)
        Else
            UI_Set_fr_From()
        End If
    End Sub
    Public Shared Sub UI_Set_fr_From()
        If fr IsNot Nothing AndAlso fr.Visible Then
            ' Hiding then showing again forces a shown page to re-show and repaint.
            fr.Visible = False
            fr.Visible = True
        End If
    End Sub
    ''***************************************************************************


    ''exit按钮显示
    Public Delegate Sub De_Set_Button(ByVal isShow As Boolean)
    Public Shared Sub ExitButtonShow(ByVal isShow As Boolean)
        If ButtonCancel.InvokeRequired Then
            Dim d As De_Set_Button = New De_Set_Button(AddressOf Set_Button)
            ButtonCancel.Invoke(d, New Object() {isShow})
        Else
            Set_Button(isShow)
        End If
    End Sub
    Public Shared Sub Set_Button(ByVal isShow As Boolean)
        If isShow Then
            ButtonCancel.Visible = True
        Else
            ButtonCancel.Visible = False
        End If
    End Sub

    ''设置标签文字
    Public Delegate Sub De_SetLabelText(ByVal Lb As Label, ByVal str As String)
    Public Shared Sub SetLabelText(ByVal Lb As Label, ByVal str As String)
        If Lb.InvokeRequired Then
            ' Re-invokes itself on the label's thread; there InvokeRequired is False, so the
            ' second call sets Text directly.
            Dim d As De_SetLabelText = New De_SetLabelText(AddressOf SetLabelText)
            Lb.Invoke(d, New Object() {Lb, str})
        Else
            Lb.Text = str
        End If
    End Sub

    '' 参数
    Public Shared ContrConfigName As String ''控制器版本号
    Public Shared ContrMonitorName As String '软件版本号
    Public Shared ContrMonitorSofVersion As String
    Public Shared ContrMonitorSofVersionDate As String
    Public Shared ContrMonitorHardVersion As String
    Public Shared ContrMonitorHardVersionDate As String
    Public Shared ReadContrName As Boolean = False
End Class
