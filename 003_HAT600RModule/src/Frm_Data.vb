' Shows a list of small event records in a grid, keeps a 13-series numeric copy for plotting, and
' can export the visible grid to a padded text file. Load takes the record array from the form's
' Tag to get the row count. It fills each row and the Points matrix, then hides the current and
' power columns for controller models without current measurement. It also hides voltage and
' current phase columns according to ConfigList(8).ModValue. The model decision for each current
' column is saved in its Tag, and both Load and the timer combine that saved value with the phase
' setting, while Points is handed to Frm_ReadLog by the curve button.
Imports NorleNix.Common
Imports HAT600R_Module.Mod_MoreEvent600R
Public Class Frm_Data
    ''' <summary>
    ''' Record array supplied by the caller through the form's Tag; only its length is used, setting
    ''' the grid row count and the width of Points.
    ''' </summary>
    Dim tempData() As _MoreEventRecord_Small
    ''' <summary>
    ''' Thirteen series by row count: rows 0-5 are the six voltages, 6-8 the three currents, 9-10
    ''' the two frequencies, 11 power and 12 power factor; the matrix is passed to the curve form.
    ''' </summary>
    Dim Points(,) As Double

    Private Sub Frm_Data_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Const_YesNo (True) and Const_NoOnly (False) are ANDed with the saved model visibility
        ' below, so a phase marked NoOnly stays hidden whatever the model allows.
        Dim Const_YesNo As Boolean = True
        Dim Const_NoOnly As Boolean = False
        Dim c1 As Integer

        Timer1.Enabled = True
        Linguister()

        ' The caller must place a _MoreEventRecord_Small array in Tag before showing the form; an
        ' empty array gives zero rows and a Points matrix with no columns.
        tempData = Me.Tag

        DataGridView1.RowCount = tempData.Length

        ' Linguister has already set the caption, so appending here gives for example "Data
        ' Log(25)" for 25 records.
        GroupBox18.Text &= "(" & tempData.Length & ")"

        ' The heading comes from the big record at selectID, which is set outside this form.
        Label1.Text = MoreEventRecord_Big(selectID).EventType + "   " + MoreEventRecord_Big(selectID).EventDate + " " + MoreEventRecord_Big(selectID).EventTime

        ReDim Points(12, tempData.Length - 1)

        DataGridView1.SuspendLayout()
        Try
            ' Cell values are read from MoreEventRecord_Small at the same index as the row, not
            ' from tempData, so that array must hold at least tempData.Length entries.
            For c1 = 0 To tempData.Length - 1
                '序号
                Me.DataGridView1.Item(0, c1).Value = c1 + 1
                '电压
                Me.DataGridView1.Item(ColumnVA1.Index, c1).Value = MoreEventRecord_Small(c1).VA1
                Me.DataGridView1.Item(ColumnVB1.Index, c1).Value = MoreEventRecord_Small(c1).VB1
                Me.DataGridView1.Item(ColumnVC1.Index, c1).Value = MoreEventRecord_Small(c1).VC1
                Me.DataGridView1.Item(ColumnVA2.Index, c1).Value = MoreEventRecord_Small(c1).VA2
                Me.DataGridView1.Item(ColumnVB2.Index, c1).Value = MoreEventRecord_Small(c1).VB2
                Me.DataGridView1.Item(ColumnVC2.Index, c1).Value = MoreEventRecord_Small(c1).VC2

                '电流
                Me.DataGridView1.Item(ColumnIA.Index, c1).Value = MoreEventRecord_Small(c1).IA
                Me.DataGridView1.Item(ColumnIB.Index, c1).Value = MoreEventRecord_Small(c1).IB
                Me.DataGridView1.Item(ColumnIC.Index, c1).Value = MoreEventRecord_Small(c1).IC

                '频率
                Me.DataGridView1.Item(Column频率1.Index, c1).Value = MoreEventRecord_Small(c1).频率1
                Me.DataGridView1.Item(Column频率2.Index, c1).Value = MoreEventRecord_Small(c1).频率2
                Me.DataGridView1.Item(Column功率因数.Index, c1).Value = MoreEventRecord_Small(c1).功率因数
                Me.DataGridView1.Item(Column功率.Index, c1).Value = MoreEventRecord_Small(c1).功率

                '电压情况
                Me.DataGridView1.Item(ColumnS1电压情况.Index, c1).Value = MoreEventRecord_Small(c1).S1电压情况
                Me.DataGridView1.Item(ColumnS2电压情况.Index, c1).Value = MoreEventRecord_Small(c1).S2电压情况

                ' Val parses the leading numeric part of each string, so text that does not start
                ' with a number is stored as 0 in Points.
                Points(0, c1) = Val(MoreEventRecord_Small(c1).VA1)
                Points(1, c1) = Val(MoreEventRecord_Small(c1).VB1)
                Points(2, c1) = Val(MoreEventRecord_Small(c1).VC1)
                Points(3, c1) = Val(MoreEventRecord_Small(c1).VA2)
                Points(4, c1) = Val(MoreEventRecord_Small(c1).VB2)
                Points(5, c1) = Val(MoreEventRecord_Small(c1).VC2)

                Points(6, c1) = Val(MoreEventRecord_Small(c1).IA)
                Points(7, c1) = Val(MoreEventRecord_Small(c1).IB)
                Points(8, c1) = Val(MoreEventRecord_Small(c1).IC)

                Points(9, c1) = Val(MoreEventRecord_Small(c1).频率1)
                Points(10, c1) = Val(MoreEventRecord_Small(c1).频率2)
                ' Power goes to row 11 and power factor to row 12, the reverse of their column
                ' order in the grid.
                Points(11, c1) = Val(MoreEventRecord_Small(c1).功率)
                Points(12, c1) = Val(MoreEventRecord_Small(c1).功率因数)
            Next
            '(功率)电流因数:0.000~1.000,误差在10%或者0.1
            '当电流<5%的额定值(电流不切换采样的情况下)
            '功率=0, 功率因数=1 
            If (ContrConfigName = "HAT600RS") Or (ContrConfigName = "HAT600RBI") Or (ContrConfigName = "HAT600RI") Then
                ColumnIA.Visible = True
                ColumnIB.Visible = True
                ColumnIC.Visible = True
                Column功率.Visible = True
                Column功率因数.Visible = True
            Else
                ColumnIA.Visible = False
                ColumnIB.Visible = False
                ColumnIC.Visible = False
                Column功率.Visible = False
                Column功率因数.Visible = False
            End If

            ' The Tag keeps the model decision so the phase logic below and Timer1_Tick can hide a
            ' phase without losing whether the model allows current at all.
            ColumnIA.Tag = ColumnIA.Visible
            ColumnIB.Tag = ColumnIB.Visible
            ColumnIC.Tag = ColumnIC.Visible

            Column功率.Tag = Column功率.Visible
            Column功率因数.Tag = Column功率因数.Visible

            ' ModValue 2 keeps phases A and B, 3 keeps only phase A, and any other value keeps all
            ' three; the power columns stay as the model check set them.
            Select Case BigConfig_2000.ConfigList(8).ModValue
                Case 2
                    ColumnVA1.Visible = True
                    ColumnVB1.Visible = True
                    ColumnVC1.Visible = False
                    ColumnVA2.Visible = True
                    ColumnVB2.Visible = True
                    ColumnVC2.Visible = False
                    '当电流<5%的额定值(电流不切换采样的情况下)
                    '电流因数:0.000~1.000,误差在10%或者0.1
                    ColumnIA.Visible = CBool(ColumnIA.Tag) And Const_YesNo
                    ColumnIB.Visible = CBool(ColumnIB.Tag) And Const_YesNo
                    ColumnIC.Visible = CBool(ColumnIC.Tag) And Const_NoOnly

                Case 3
                    ColumnVA1.Visible = True
                    ColumnVB1.Visible = False
                    ColumnVC1.Visible = False
                    ColumnVA2.Visible = True
                    ColumnVB2.Visible = False
                    ColumnVC2.Visible = False
                    '当电流<5%的额定值(电流不切换采样的情况下)
                    '电流因数:0.000~1.000,误差在10%或者0.1
                    ColumnIA.Visible = CBool(ColumnIA.Tag) And Const_YesNo
                    ColumnIB.Visible = CBool(ColumnIB.Tag) And Const_NoOnly
                    ColumnIC.Visible = CBool(ColumnIC.Tag) And Const_NoOnly
                Case Else
                    ColumnVA1.Visible = True
                    ColumnVB1.Visible = True
                    ColumnVC1.Visible = True
                    ColumnVA2.Visible = True
                    ColumnVB2.Visible = True
                    ColumnVC2.Visible = True
                    '当电流<5%的额定值(电流不切换采样的情况下)
                    '电流因数:0.000~1.000,误差在10%或者0.1
                    ColumnIA.Visible = CBool(ColumnIA.Tag) And Const_YesNo
                    ColumnIB.Visible = CBool(ColumnIB.Tag) And Const_YesNo
                    ColumnIC.Visible = CBool(ColumnIC.Tag) And Const_YesNo

            End Select
            DataGridView1.ResumeLayout()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes a fixed-width text table: the number column 8 places wide, the two S voltage state
    ''' columns 18 wide and the rest 10 wide.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim fileName As String
        Dim i As Integer = 0
        Try
            ' An empty first number cell means there is nothing to save.
            If (Trim(DataGridView1.Rows(0).Cells(0).Value)) = "" Then
                MsgBox(Common_600R.Info(ParaSet_600R.info_Text.没有要保存的内容), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Common_600R.Info(ParaSet_600R.info_Text.提示))
                Return
            End If
            Dim saveDlg As New SaveFileDialog

            If Language = _Language.简体中文 Then
                saveDlg.Filter = "文本文件(.txt)|*.txt"
            ElseIf Language = _Language.繁体中文 Then
                saveDlg.Filter = "文本文件(.txt)|*.txt"
            Else
                saveDlg.Filter = "File(.txt)|*.txt"
            End If

            If saveDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Return
            End If

            fileName = saveDlg.FileName
            Dim FileNum As Integer
            FileNum = FreeFile()
            FileOpen(FileNum, fileName, OpenMode.Output)

            For i = 0 To DataGridView1.Columns.Count - 1
                '不显示的列，不保存
                '如果列隐藏，名称读不到
                If DataGridView1.Columns(i).Visible = False Then
                    Continue For
                End If
                Dim headerName As String = DataGridView1.Columns(i).HeaderText.Replace(vbLf, "")
                ' Width is measured in bytes of the default encoding, so a character taking two
                ' bytes counts as two places; a header with 2 one-byte and 4 two-byte characters
                ' gives nameLen 10 and Len 6, so it is padded to 18 - 10 + 6 = 14 characters, 18
                ' places wide.
                Dim nameLen As Integer = System.Text.Encoding.Default.GetBytes(headerName).Length
                If i = 0 Then
                    Print(FileNum, DataGridView1.Columns(i).HeaderText.PadRight(8 - nameLen + Len(headerName)))
                ElseIf (i = ColumnS1电压情况.Index) Or (i = ColumnS2电压情况.Index) Then
                    Print(FileNum, DataGridView1.Columns(i).HeaderText.PadRight(18 - nameLen + Len(headerName)))
                Else
                    Print(FileNum, DataGridView1.Columns(i).HeaderText.PadRight(10 - nameLen + Len(headerName)))
                End If
            Next
            Print(FileNum, vbCrLf)

            Dim j As Integer
            Dim aCell As DataGridViewCell
            Dim Str As String
            For i = 0 To DataGridView1.Rows.Count - 1
                For j = 0 To DataGridView1.Columns.Count - 1
                    aCell = DataGridView1.Item(j, i)   '依次访问每个单元格

                    ' A cell is invisible when its column is hidden, so each row skips the same
                    ' columns the header skipped.
                    If aCell.Visible = False Then
                        Continue For
                    End If

                    ' A missing value is logged and skipped without writing any padding.
                    If aCell.Value Is Nothing Then
                        debugPrint("空引用", False)
                        Continue For
                    End If

                    Str = aCell.Value.ToString()
                    Dim StrLen As Integer = System.Text.Encoding.Default.GetBytes(Str).Length
                    If j = 0 Then
                        Str = "  " + Str
                        ' The two leading spaces are added after StrLen is taken, so the -2
                        ' cancels them in Len(Str); row number "12" gives 8 - 2 + 4 - 2 = 8,
                        ' printed as "  12    ". Text already wider than its width is printed
                        ' unpadded.
                        Print(FileNum, Str.PadRight(8 - StrLen + Len(Str) - 2))
                    ElseIf (j = ColumnS1电压情况.Index) Or (j = ColumnS2电压情况.Index) Then
                        Print(FileNum, Str.PadRight(18 - StrLen + Len(Str)))
                    Else
                        Print(FileNum, Str.PadRight(10 - StrLen + Len(Str)))
                    End If
                Next
                Print(FileNum, vbCrLf)
            Next
            FileClose(FileNum)
            MsgBox(Common_600R.Info(ParaSet_600R.info_Text.保存历史记录成功), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Common_600R.Info(ParaSet_600R.info_Text.提示))
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Hands the Points matrix to the curve form through its Tag and waits until that form
        ' closes.
        Dim frm As New Frm_ReadLog
        frm.Tag = Points
        frm.ShowDialog()
    End Sub


#Region "多语言"

    ''' <summary>
    ''' Sets the window title, group box caption, S1/S2 state headers and button texts for the
    ''' selected language, falling back to English for any language other than the two Chinese ones.
    ''' </summary>
    Private Sub Linguister()

        If Language = _Language.简体中文 Then
            Me.Text = "数据记录"
            GroupBox18.Text = "数据记录"

            With DataGridView1
            End With

            ColumnS1电压情况.HeaderText = "S1电压情况"
            ColumnS2电压情况.HeaderText = "S2电压情况"

            Button1.Text = "曲线分析"
            Button2.Text = "导出到文本"
            Button3.Text = "退出"

        ElseIf Language = _Language.繁体中文 Then
            Me.Text = "數據記錄"
            GroupBox18.Text = "數據記錄"

            With DataGridView1
            End With

            ColumnS1电压情况.HeaderText = "S1電壓情況"
            ColumnS2电压情况.HeaderText = "S2電壓情況"

            Button1.Text = "曲線分析"
            Button2.Text = "導出到文本"
            Button3.Text = "退出"

        Else
            Me.Text = "Data Log"
            GroupBox18.Text = "Data Log"

            With DataGridView1
            End With

            ColumnS1电压情况.HeaderText = "State of S1 voltage"
            ColumnS2电压情况.HeaderText = "State of S2 voltage"

            Button1.Text = "Curve"
            Button2.Text = "Export"
            Button3.Text = "Exit"

        End If

    End Sub
#End Region

    ''' <summary>
    ''' While a communication error is flagged or the configured controller differs from the
    ''' monitored one, each tick disables the grid area. Otherwise it re-applies phase visibility
    ''' from ConfigList(8).ModValue, so a setting change shows without reopening the form.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        If (ComData_Err = True) Or (Com_Err = True) Or (ContrConfigName <> ContrMonitorName) Then
            GroupBox18.Enabled = False
            Return
        End If
        GroupBox18.Enabled = True

        Select Case BigConfig_2000.ConfigList(8).ModValue
            Case 2
                ColumnVA1.Visible = True
                ColumnVB1.Visible = True
                ColumnVC1.Visible = False
                ColumnVA2.Visible = True
                ColumnVB2.Visible = True
                ColumnVC2.Visible = False

                ' The current columns reuse the Tag saved in Load, so a model without current
                ' measurement keeps them hidden; the Tag is already set because timer ticks are
                ' handled only after Load returns.
                ColumnIA.Visible = CBool(ColumnIA.Tag)
                ColumnIB.Visible = CBool(ColumnIB.Tag)
                ColumnIC.Visible = False

            Case 3

                ColumnVA1.Visible = True
                ColumnVB1.Visible = False
                ColumnVC1.Visible = False
                ColumnVA2.Visible = True
                ColumnVB2.Visible = False
                ColumnVC2.Visible = False

                ColumnIA.Visible = CBool(ColumnIA.Tag)
                ColumnIB.Visible = False
                ColumnIC.Visible = False

            Case Else
                ColumnVA1.Visible = True
                ColumnVB1.Visible = True
                ColumnVC1.Visible = True
                ColumnVA2.Visible = True
                ColumnVB2.Visible = True
                ColumnVC2.Visible = True

                ColumnIA.Visible = CBool(ColumnIA.Tag)
                ColumnIB.Visible = CBool(ColumnIB.Tag)
                ColumnIC.Visible = CBool(ColumnIC.Tag)
        End Select

    End Sub

End Class
