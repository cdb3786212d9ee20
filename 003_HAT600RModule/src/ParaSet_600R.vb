''' <summary>
''' Message texts of 003 (read through Common_600R.Info) and the option tables the pages index
''' through GetDisplayStr. The enum value is the index into the three text arrays, so they keep
''' the enum's order and length.
''' </summary>
Public Module ParaSet_600R
    Public Enum info_Text
        提示
        写入数据失败
        模块配置写入完成
        写入失败下位机不允许远程配置
        写字库失败
        清除历史记录失败
        清除历史记录成功
        密码错误
        读历史记录失败
        读历史记录成功
        恢复失败
        恢复成功
        清空字库失败
        清空字库成功
        缺少字库文件_请与厂家联系
        字库不正确是否重写字库
        用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替
        字库超限
        读取配置完成
        操作失败下位机不允许远程控制
        误差太大_不能写入
        没有要保存的内容
        保存历史记录成功
    End Enum
    Public info_Text_C() As String = {"提示", "写入数据失败", "模块配置写入完成", "写入失败下位机不允许远程配置", "写字库失败",
        "清除历史记录失败", "清除历史记录成功", "密码错误", "读历史记录失败", "读历史记录成功", "恢复失败", "恢复成功",
        "清空字库失败", "清空字库成功", "缺少字库文件，请与厂家联系", "字库不正确，是否重写字库？",
        "用户自定标签中存在以下新的字符，您可以通过USB连接后写入，或者您选择其它字符代替", "字库超限", "读取配置完成",
        "操作失败下位机不允许远程控制", "误差太大，不能写入", "没有要保存的内容", "保存历史记录成功"}
    Public info_Text_TW() As String = {"提示", "寫入數據失敗", "模塊配置寫入完成", "寫入失敗下位機不允許遠程配置", "寫字庫失敗",
        "清除歷史記錄失敗", "清除歷史記錄成功", "密碼錯誤", "讀歷史記錄失敗", "讀歷史記錄成功", "恢復失敗", "恢復成功",
        "清空字庫失敗", "清空字庫成功", "缺少字庫文件，請與廠家聯繫", "字庫不正確，是否重寫字庫？",
        "用戶自定標籤中存在以下新的字符，您可以通過USB連接後寫入，或者您選擇其它字符代替", "字庫超限", "讀取配置完成",
        "操作失敗下位機不允許遠程控制", "誤差太大，不能寫入", "沒有要保存的內容", "保存歷史記錄成功"}
    Public info_Text_E() As String = {"Info", "Write data failed", "Module configuration written", "Write failed: the controller does not allow remote configuration", "Write font failed",
        "Clear records failed", "Records cleared", "Wrong password", "Read records failed", "Records read", "Restore failed", "Restore succeeded",
        "Clear font failed", "Font cleared", "Font file missing, please contact the manufacturer", "The font is not correct. Rewrite it?",
        "User labels hold new characters; write them over a USB link, or choose other characters", "Font capacity exceeded", "Configuration read",
        "Operation failed: the controller does not allow remote control", "Error too large, cannot write", "Nothing to save", "Records saved"}

    ' Voltage states of S1/S2 (RealTimeData 88/90), as 002 Mod_Event's Volt_status tables.
    Public Status_S1_C() As String = {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", "S1电压过低", "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序"}
    Public Status_S1_TW() As String = {"S1正常鑒別", "S1异常鑒別", "S1電壓正常", "S1電壓無", "S1電壓過高", "S1電壓過低", "S1頻率過高", "S1頻率過低", "S1缺相", "S1逆相序"}
    Public Status_S1_E() As String = {"S1 Normal Delay", "S1 Abnormal Delay", "S1 Normal", "S1 Inactive", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq ", "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Seq Wrong"}
    Public Status_S2_C() As String = {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", "S2电压过低", "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序"}
    Public Status_S2_TW() As String = {"S2正常鑒別", "S2异常鑒別", "S2電壓正常", "S2電壓無", "S2電壓過高", "S2電壓過低", "S2頻率過高", "S2頻率過低", "S2缺相", "S2逆相序"}
    Public Status_S2_E() As String = {"S2 Normal Delay", "S2 Abnormal Delay", "S2 Normal", "S2 Inactive", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq ", "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Seq Wrong"}

    ' The code gives only entry 8 of the genset states (发电机组开机) and output function &H35, the
    ' remote output that frmWatch600R.RemoteOutput shows buttons for; the other states, the ATS
    ' states and the input/output function names are not known, so they show by number.
    Public Status_Gen_C() As String = 编号表("发电机组状态", 8, "发电机组开机")
    Public Status_Gen_TW() As String = 编号表("發電機組狀態", 8, "發電機啟動")
    Public Status_Gen_E() As String = 编号表("Genset State ", 8, "Genset Start")
    Public Status_ATS_C() As String = 编号表("开关状态", 16)
    Public Status_ATS_TW() As String = 编号表("開關狀態", 16)
    Public Status_ATS_E() As String = 编号表("ATS State ", 16)
    Public Input_C() As String = 编号表("输入功能", 9)
    Public Input_TW() As String = 编号表("輸入功能", 9)
    Public Input_E() As String = 编号表("Input Function ", 9)
    Public Output_C() As String = 编号表("输出功能", 53, "远程输出")
    Public Output_TW() As String = 编号表("輸出功能", 53, "遠程輸出")
    Public Output_E() As String = 编号表("Output Function ", 53, "Remote Output")

    ' 同步失败报警动作 (2200 offset 16): a warning or a fault alarm (002 JianKong4 同步失败警告,
    ' JianKong3 同步失败故障).
    Public BreakAction_C() As String = {"警告报警", "故障报警"}
    Public BreakAction_TW() As String = {"警告報警", "故障報警"}
    Public BreakAction_E() As String = {"Warn", "Fault"}

    Private Function 编号表(前缀 As String, 数量 As Integer, Optional 末项 As String = Nothing) As String()
        Dim t As New List(Of String)
        For i As Integer = 0 To 数量 - 1
            t.Add(前缀 & i)
        Next
        If 末项 IsNot Nothing Then t.Add(末项)
        Return t.ToArray()
    End Function
End Module
