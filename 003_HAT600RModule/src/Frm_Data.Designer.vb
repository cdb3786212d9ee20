<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Data
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVA1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVB1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVC1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVA2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVB2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVC2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnIB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnIC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column频率1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column频率2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column功率 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column功率因数 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnS1电压情况 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnS2电压情况 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox18.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.DarkGoldenrod
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView1.ColumnHeadersHeight = 52
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.ColumnVA1, Me.ColumnVB1, Me.ColumnVC1, Me.ColumnVA2, Me.ColumnVB2, Me.ColumnVC2, Me.ColumnIA, Me.ColumnIB, Me.ColumnIC, Me.Column频率1, Me.Column频率2, Me.Column功率, Me.Column功率因数, Me.ColumnS1电压情况, Me.ColumnS2电压情况})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.DarkGoldenrod
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DataGridView1.Location = New System.Drawing.Point(2, 46)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(897, 665)
        Me.DataGridView1.TabIndex = 705
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(5, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 16)
        Me.Label1.TabIndex = 707
        Me.Label1.Text = "Label1"
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(815, 15)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(84, 26)
        Me.Button3.TabIndex = 706
        Me.Button3.Text = "退出"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox18.Controls.Add(Me.Label1)
        Me.GroupBox18.Controls.Add(Me.Button3)
        Me.GroupBox18.Controls.Add(Me.Button2)
        Me.GroupBox18.Controls.Add(Me.Button1)
        Me.GroupBox18.Controls.Add(Me.DataGridView1)
        Me.GroupBox18.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox18.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox18.Location = New System.Drawing.Point(61, 11)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(906, 728)
        Me.GroupBox18.TabIndex = 60
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "数据记录"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(725, 15)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(84, 26)
        Me.Button2.TabIndex = 702
        Me.Button2.Text = "导出到文本"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(635, 15)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(84, 26)
        Me.Button1.TabIndex = 704
        Me.Button1.Text = "曲线分析"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column1.HeaderText = "序号"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.Width = 50
        '
        'ColumnVA1
        '
        Me.ColumnVA1.HeaderText = "UA1 (V)"
        Me.ColumnVA1.Name = "ColumnVA1"
        Me.ColumnVA1.ReadOnly = True
        Me.ColumnVA1.Width = 60
        '
        'ColumnVB1
        '
        Me.ColumnVB1.HeaderText = "UB1 (V)"
        Me.ColumnVB1.Name = "ColumnVB1"
        Me.ColumnVB1.ReadOnly = True
        Me.ColumnVB1.Width = 60
        '
        'ColumnVC1
        '
        Me.ColumnVC1.HeaderText = "UC1 (V)"
        Me.ColumnVC1.Name = "ColumnVC1"
        Me.ColumnVC1.ReadOnly = True
        Me.ColumnVC1.Width = 60
        '
        'ColumnVA2
        '
        Me.ColumnVA2.HeaderText = "UA2 (V)"
        Me.ColumnVA2.Name = "ColumnVA2"
        Me.ColumnVA2.ReadOnly = True
        Me.ColumnVA2.Width = 60
        '
        'ColumnVB2
        '
        Me.ColumnVB2.HeaderText = "UB2 (V)"
        Me.ColumnVB2.Name = "ColumnVB2"
        Me.ColumnVB2.ReadOnly = True
        Me.ColumnVB2.Width = 60
        '
        'ColumnVC2
        '
        Me.ColumnVC2.HeaderText = "UC2 (V)"
        Me.ColumnVC2.Name = "ColumnVC2"
        Me.ColumnVC2.ReadOnly = True
        Me.ColumnVC2.Width = 60
        '
        'ColumnIA
        '
        Me.ColumnIA.HeaderText = "IA"
        Me.ColumnIA.Name = "ColumnIA"
        Me.ColumnIA.ReadOnly = True
        Me.ColumnIA.Width = 60
        '
        'ColumnIB
        '
        Me.ColumnIB.HeaderText = "IB"
        Me.ColumnIB.Name = "ColumnIB"
        Me.ColumnIB.ReadOnly = True
        Me.ColumnIB.Width = 60
        '
        'ColumnIC
        '
        Me.ColumnIC.HeaderText = "IC"
        Me.ColumnIC.Name = "ColumnIC"
        Me.ColumnIC.ReadOnly = True
        Me.ColumnIC.Width = 60
        '
        'Column频率1
        '
        Me.Column频率1.HeaderText = "Fre.1 (Hz)"
        Me.Column频率1.Name = "Column频率1"
        Me.Column频率1.ReadOnly = True
        Me.Column频率1.Width = 60
        '
        'Column频率2
        '
        Me.Column频率2.HeaderText = "Fre.2 (Hz)"
        Me.Column频率2.Name = "Column频率2"
        Me.Column频率2.ReadOnly = True
        Me.Column频率2.Width = 60
        '
        'Column功率
        '
        Me.Column功率.HeaderText = "TkW"
        Me.Column功率.Name = "Column功率"
        Me.Column功率.ReadOnly = True
        Me.Column功率.Width = 50
        '
        'Column功率因数
        '
        Me.Column功率因数.HeaderText = "PF"
        Me.Column功率因数.Name = "Column功率因数"
        Me.Column功率因数.ReadOnly = True
        Me.Column功率因数.Width = 60
        '
        'ColumnS1电压情况
        '
        Me.ColumnS1电压情况.HeaderText = "S1电压情况"
        Me.ColumnS1电压情况.Name = "ColumnS1电压情况"
        Me.ColumnS1电压情况.ReadOnly = True
        Me.ColumnS1电压情况.Width = 160
        '
        'ColumnS2电压情况
        '
        Me.ColumnS2电压情况.HeaderText = "S2电压情况"
        Me.ColumnS2电压情况.Name = "ColumnS2电压情况"
        Me.ColumnS2电压情况.ReadOnly = True
        Me.ColumnS2电压情况.Width = 160
        '
        'Frm_Data
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1040, 751)
        Me.Controls.Add(Me.GroupBox18)
        Me.Name = "Frm_Data"
        Me.Text = "Frm_Data"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnVA1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnVB1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnVC1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnVA2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnVB2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnVC2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnIB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnIC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column频率1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column频率2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column功率 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column功率因数 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnS1电压情况 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnS2电压情况 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
