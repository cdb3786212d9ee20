<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Event
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ButtonRead = New System.Windows.Forms.Button()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.ColumnNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.ColumnPF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnkW = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnS1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnS2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnNo, Me.ColumnType, Me.ColumnItem, Me.ColumnTime, Me.ColumnVA1, Me.ColumnVB1, Me.ColumnVC1, Me.ColumnVA2, Me.ColumnVB2, Me.ColumnVC2, Me.ColumnIA, Me.ColumnIB, Me.ColumnIC, Me.Column频率1, Me.Column频率2, Me.ColumnPF, Me.ColumnkW, Me.ColumnS1, Me.ColumnS2})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(616, 480)
        Me.DataGridView1.TabIndex = 0
        '
        'ButtonRead
        '
        Me.ButtonRead.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRead.Location = New System.Drawing.Point(432, 504)
        Me.ButtonRead.Name = "ButtonRead"
        Me.ButtonRead.Size = New System.Drawing.Size(90, 30)
        Me.ButtonRead.TabIndex = 1
        Me.ButtonRead.Text = "读取"
        '
        'ButtonClear
        '
        Me.ButtonClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClear.Location = New System.Drawing.Point(538, 504)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(90, 30)
        Me.ButtonClear.TabIndex = 2
        Me.ButtonClear.Text = "清除"
        '
        'Columns
        '
        Me.ColumnNo.HeaderText = "序号"
        Me.ColumnNo.Name = "ColumnNo"
        Me.ColumnNo.Width = 50
        Me.ColumnType.HeaderText = "事件类型"
        Me.ColumnType.Name = "ColumnType"
        Me.ColumnType.Width = 80
        Me.ColumnItem.HeaderText = "事件"
        Me.ColumnItem.Name = "ColumnItem"
        Me.ColumnItem.Width = 140
        Me.ColumnTime.HeaderText = "时间"
        Me.ColumnTime.Name = "ColumnTime"
        Me.ColumnTime.Width = 130
        Me.ColumnVA1.HeaderText = "UA1 (V)"
        Me.ColumnVA1.Name = "ColumnVA1"
        Me.ColumnVA1.Width = 60
        Me.ColumnVB1.HeaderText = "UB1 (V)"
        Me.ColumnVB1.Name = "ColumnVB1"
        Me.ColumnVB1.Width = 60
        Me.ColumnVC1.HeaderText = "UC1 (V)"
        Me.ColumnVC1.Name = "ColumnVC1"
        Me.ColumnVC1.Width = 60
        Me.ColumnVA2.HeaderText = "UA2 (V)"
        Me.ColumnVA2.Name = "ColumnVA2"
        Me.ColumnVA2.Width = 60
        Me.ColumnVB2.HeaderText = "UB2 (V)"
        Me.ColumnVB2.Name = "ColumnVB2"
        Me.ColumnVB2.Width = 60
        Me.ColumnVC2.HeaderText = "UC2 (V)"
        Me.ColumnVC2.Name = "ColumnVC2"
        Me.ColumnVC2.Width = 60
        Me.ColumnIA.HeaderText = "IA"
        Me.ColumnIA.Name = "ColumnIA"
        Me.ColumnIA.Width = 60
        Me.ColumnIB.HeaderText = "IB"
        Me.ColumnIB.Name = "ColumnIB"
        Me.ColumnIB.Width = 60
        Me.ColumnIC.HeaderText = "IC"
        Me.ColumnIC.Name = "ColumnIC"
        Me.ColumnIC.Width = 60
        Me.Column频率1.HeaderText = "Fre.1 (Hz)"
        Me.Column频率1.Name = "Column频率1"
        Me.Column频率1.Width = 60
        Me.Column频率2.HeaderText = "Fre.2 (Hz)"
        Me.Column频率2.Name = "Column频率2"
        Me.Column频率2.Width = 60
        Me.ColumnPF.HeaderText = "PF"
        Me.ColumnPF.Name = "ColumnPF"
        Me.ColumnPF.Width = 60
        Me.ColumnkW.HeaderText = "TkW"
        Me.ColumnkW.Name = "ColumnkW"
        Me.ColumnkW.Width = 60
        Me.ColumnS1.HeaderText = "S1电压情况"
        Me.ColumnS1.Name = "ColumnS1"
        Me.ColumnS1.Width = 130
        Me.ColumnS2.HeaderText = "S2电压情况"
        Me.ColumnS2.Name = "ColumnS2"
        Me.ColumnS2.Width = 130
        '
        'Frm_Event
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 546)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ButtonRead)
        Me.Controls.Add(Me.ButtonClear)
        Me.Name = "Frm_Event"
        Me.Text = "历史记录"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonRead As System.Windows.Forms.Button
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents ColumnNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTime As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents ColumnPF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnkW As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnS1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnS2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
