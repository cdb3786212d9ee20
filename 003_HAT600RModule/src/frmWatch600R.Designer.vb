Partial Class frmWatch600R
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.ButtonS1 = New System.Windows.Forms.Button
        Me.ButtonS2 = New System.Windows.Forms.Button
        Me.ButtonOpen = New System.Windows.Forms.Button
        Me.LabelLoad = New System.Windows.Forms.Label
        Me.ButtonAuto = New System.Windows.Forms.Button
        Me.ButtonS2Main = New System.Windows.Forms.Button
        Me.ButtonGenStop = New System.Windows.Forms.Button
        Me.ButtonS1Main = New System.Windows.Forms.Button
        Me.ButtonReset = New System.Windows.Forms.Button
        Me.ButtonGenStart = New System.Windows.Forms.Button
        Me.ButtonManual = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.lbl_Status_ATS = New System.Windows.Forms.Label
        Me.lbl_Status_Gen = New System.Windows.Forms.Label
        Me.lbl_Status_S2 = New System.Windows.Forms.Label
        Me.lbl_Status_S1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.BtnB_6 = New System.Windows.Forms.Button
        Me.BtnA_6 = New System.Windows.Forms.Button
        Me.BtnB_5 = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.BtnA_5 = New System.Windows.Forms.Button
        Me.BtnB_4 = New System.Windows.Forms.Button
        Me.BtnA_4 = New System.Windows.Forms.Button
        Me.BtnB_3 = New System.Windows.Forms.Button
        Me.BtnA_3 = New System.Windows.Forms.Button
        Me.BtnB_2 = New System.Windows.Forms.Button
        Me.BtnA_2 = New System.Windows.Forms.Button
        Me.BtnB_1 = New System.Windows.Forms.Button
        Me.BtnA_1 = New System.Windows.Forms.Button
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.LabelOut6 = New System.Windows.Forms.Label
        Me.LabelOut5 = New System.Windows.Forms.Label
        Me.LabelOut4 = New System.Windows.Forms.Label
        Me.LabelOut3 = New System.Windows.Forms.Label
        Me.LabelOut2 = New System.Windows.Forms.Label
        Me.LabelOut1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.LabelIn1 = New System.Windows.Forms.Label
        Me.LabelInS2 = New System.Windows.Forms.Label
        Me.LabelInS1 = New System.Windows.Forms.Label
        Me.LabelIn4 = New System.Windows.Forms.Label
        Me.LabelIn3 = New System.Windows.Forms.Label
        Me.LabelIn2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.PM2 = New System.Windows.Forms.PictureBox
        Me.PM1 = New System.Windows.Forms.PictureBox
        Me.PictureBox26 = New System.Windows.Forms.PictureBox
        Me.PictureBox56 = New System.Windows.Forms.PictureBox
        Me.PictureBox24 = New System.Windows.Forms.PictureBox
        Me.PictureBox23 = New System.Windows.Forms.PictureBox
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.PictureBox61 = New System.Windows.Forms.PictureBox
        Me.PicLed2 = New System.Windows.Forms.PictureBox
        Me.PicLed1 = New System.Windows.Forms.PictureBox
        Me.PictureBox19 = New System.Windows.Forms.PictureBox
        Me.PictureBox57 = New System.Windows.Forms.PictureBox
        Me.PictureBox28 = New System.Windows.Forms.PictureBox
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutS2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOut1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOut6 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOut2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOut5 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOut3 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutS1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOut4 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInS2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxIn1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInS1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxIn2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxIn4 = New System.Windows.Forms.PictureBox
        Me.PictureBoxIn3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLed1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOut1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOut6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOut2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOut5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOut3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOut4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxIn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxIn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxIn4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxIn3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox9)
        Me.Panel1.Controls.Add(Me.GroupBox8)
        Me.Panel1.Controls.Add(Me.Panel11)
        Me.Panel1.Controls.Add(Me.GroupBox10)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Location = New System.Drawing.Point(9, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(851, 549)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(394, 300)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(216, 51)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "控制器时间"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(36, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(26, 12)
        Me.Label21.TabIndex = 10000
        Me.Label21.Text = "---"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Panel10)
        Me.GroupBox9.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.Black
        Me.GroupBox9.Location = New System.Drawing.Point(619, 216)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(226, 137)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "版本信息"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label9)
        Me.Panel10.Controls.Add(Me.Label20)
        Me.Panel10.Controls.Add(Me.Label53)
        Me.Panel10.Controls.Add(Me.Label54)
        Me.Panel10.Controls.Add(Me.Label58)
        Me.Panel10.Controls.Add(Me.Label59)
        Me.Panel10.Controls.Add(Me.Label66)
        Me.Panel10.Controls.Add(Me.Label75)
        Me.Panel10.Controls.Add(Me.Label76)
        Me.Panel10.Controls.Add(Me.Label77)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Panel10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel10.Location = New System.Drawing.Point(3, 19)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(220, 115)
        Me.Panel10.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "硬件发布日期："
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 12)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "软件发布日期："
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label53.Location = New System.Drawing.Point(8, 74)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(65, 12)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "硬件版本："
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Red
        Me.Label54.Location = New System.Drawing.Point(134, 96)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(26, 12)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "---"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Red
        Me.Label58.Location = New System.Drawing.Point(134, 74)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(26, 12)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "---"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Red
        Me.Label59.Location = New System.Drawing.Point(134, 52)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(26, 12)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "---"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Red
        Me.Label66.Location = New System.Drawing.Point(134, 29)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(26, 12)
        Me.Label66.TabIndex = 0
        Me.Label66.Text = "---"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Red
        Me.Label75.Location = New System.Drawing.Point(134, 6)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(26, 12)
        Me.Label75.TabIndex = 0
        Me.Label75.Text = "---"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label76.Location = New System.Drawing.Point(8, 6)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(65, 12)
        Me.Label76.TabIndex = 0
        Me.Label76.Text = "产品型号："
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label77.Location = New System.Drawing.Point(8, 29)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(65, 12)
        Me.Label77.TabIndex = 0
        Me.Label77.Text = "软件版本："
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Panel9)
        Me.GroupBox8.Controls.Add(Me.Panel7)
        Me.GroupBox8.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(393, 360)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(452, 172)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "报警"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.ListBox2)
        Me.Panel9.Controls.Add(Me.Label10)
        Me.Panel9.Location = New System.Drawing.Point(227, 21)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(220, 148)
        Me.Panel9.TabIndex = 0
        '
        'ListBox2
        '
        Me.ListBox2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.HorizontalScrollbar = True
        Me.ListBox2.ItemHeight = 14
        Me.ListBox2.Location = New System.Drawing.Point(3, 27)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(212, 116)
        Me.ListBox2.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Red
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(212, 24)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "故障报警"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.ListBox1)
        Me.Panel7.Controls.Add(Me.Label57)
        Me.Panel7.Location = New System.Drawing.Point(7, 21)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(219, 149)
        Me.Panel7.TabIndex = 0
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.ItemHeight = 14
        Me.ListBox1.Location = New System.Drawing.Point(3, 27)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(212, 116)
        Me.ListBox1.TabIndex = 1
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Yellow
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label57.Location = New System.Drawing.Point(3, 2)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(212, 24)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "警告报警"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Silver
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.PictureBox56)
        Me.Panel11.Controls.Add(Me.PictureBox24)
        Me.Panel11.Controls.Add(Me.Label17)
        Me.Panel11.Controls.Add(Me.Label89)
        Me.Panel11.Controls.Add(Me.ButtonS1)
        Me.Panel11.Controls.Add(Me.ButtonS2)
        Me.Panel11.Controls.Add(Me.ButtonOpen)
        Me.Panel11.Controls.Add(Me.LabelLoad)
        Me.Panel11.Controls.Add(Me.ButtonAuto)
        Me.Panel11.Controls.Add(Me.ButtonS2Main)
        Me.Panel11.Controls.Add(Me.PM2)
        Me.Panel11.Controls.Add(Me.ButtonGenStop)
        Me.Panel11.Controls.Add(Me.ButtonS1Main)
        Me.Panel11.Controls.Add(Me.PM1)
        Me.Panel11.Controls.Add(Me.PictureBox26)
        Me.Panel11.Controls.Add(Me.ButtonReset)
        Me.Panel11.Controls.Add(Me.ButtonGenStart)
        Me.Panel11.Controls.Add(Me.PictureBox23)
        Me.Panel11.Controls.Add(Me.ButtonManual)
        Me.Panel11.Controls.Add(Me.PictureBox22)
        Me.Panel11.Controls.Add(Me.PictureBox61)
        Me.Panel11.Controls.Add(Me.PicLed2)
        Me.Panel11.Controls.Add(Me.PicLed1)
        Me.Panel11.Controls.Add(Me.PictureBox19)
        Me.Panel11.Controls.Add(Me.Label26)
        Me.Panel11.Controls.Add(Me.Label19)
        Me.Panel11.Controls.Add(Me.Label87)
        Me.Panel11.Controls.Add(Me.PictureBox57)
        Me.Panel11.Controls.Add(Me.Label88)
        Me.Panel11.Location = New System.Drawing.Point(8, 15)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(373, 336)
        Me.Panel11.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(67, 178)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(126, 17)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "互为备用"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label17.Visible = False
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.Location = New System.Drawing.Point(67, 152)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(126, 17)
        Me.Label89.TabIndex = 16
        Me.Label89.Text = "自投自复"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label89.Visible = False
        '
        'ButtonS1
        '
        Me.ButtonS1.Location = New System.Drawing.Point(22, 267)
        Me.ButtonS1.Name = "ButtonS1"
        Me.ButtonS1.Size = New System.Drawing.Size(55, 41)
        Me.ButtonS1.TabIndex = 3
        Me.ButtonS1.Text = "S1合闸"
        Me.ButtonS1.UseVisualStyleBackColor = True
        '
        'ButtonS2
        '
        Me.ButtonS2.Location = New System.Drawing.Point(183, 267)
        Me.ButtonS2.Name = "ButtonS2"
        Me.ButtonS2.Size = New System.Drawing.Size(55, 41)
        Me.ButtonS2.TabIndex = 3
        Me.ButtonS2.Text = "S2合闸"
        Me.ButtonS2.UseVisualStyleBackColor = True
        '
        'ButtonOpen
        '
        Me.ButtonOpen.Location = New System.Drawing.Point(103, 267)
        Me.ButtonOpen.Name = "ButtonOpen"
        Me.ButtonOpen.Size = New System.Drawing.Size(55, 41)
        Me.ButtonOpen.TabIndex = 3
        Me.ButtonOpen.Text = "分闸"
        Me.ButtonOpen.UseVisualStyleBackColor = True
        '
        'LabelLoad
        '
        Me.LabelLoad.BackColor = System.Drawing.Color.Tan
        Me.LabelLoad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelLoad.Location = New System.Drawing.Point(111, 218)
        Me.LabelLoad.Name = "LabelLoad"
        Me.LabelLoad.Size = New System.Drawing.Size(38, 20)
        Me.LabelLoad.TabIndex = 2
        Me.LabelLoad.Text = "LOAD"
        Me.LabelLoad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonAuto
        '
        Me.ButtonAuto.Location = New System.Drawing.Point(273, 136)
        Me.ButtonAuto.Name = "ButtonAuto"
        Me.ButtonAuto.Size = New System.Drawing.Size(84, 33)
        Me.ButtonAuto.TabIndex = 3
        Me.ButtonAuto.Text = "自动"
        Me.ButtonAuto.UseVisualStyleBackColor = True
        '
        'ButtonS2Main
        '
        Me.ButtonS2Main.Location = New System.Drawing.Point(159, 29)
        Me.ButtonS2Main.Name = "ButtonS2Main"
        Me.ButtonS2Main.Size = New System.Drawing.Size(79, 23)
        Me.ButtonS2Main.TabIndex = 3
        Me.ButtonS2Main.Text = "S2主用"
        Me.ButtonS2Main.UseVisualStyleBackColor = True
        '
        'ButtonGenStop
        '
        Me.ButtonGenStop.Location = New System.Drawing.Point(273, 274)
        Me.ButtonGenStop.Name = "ButtonGenStop"
        Me.ButtonGenStop.Size = New System.Drawing.Size(84, 33)
        Me.ButtonGenStop.TabIndex = 3
        Me.ButtonGenStop.Text = "GenSet Stop"
        Me.ButtonGenStop.UseVisualStyleBackColor = True
        '
        'ButtonS1Main
        '
        Me.ButtonS1Main.Location = New System.Drawing.Point(22, 28)
        Me.ButtonS1Main.Name = "ButtonS1Main"
        Me.ButtonS1Main.Size = New System.Drawing.Size(79, 23)
        Me.ButtonS1Main.TabIndex = 3
        Me.ButtonS1Main.Text = "S1主用"
        Me.ButtonS1Main.UseVisualStyleBackColor = True
        '
        'ButtonReset
        '
        Me.ButtonReset.Location = New System.Drawing.Point(272, 181)
        Me.ButtonReset.Name = "ButtonReset"
        Me.ButtonReset.Size = New System.Drawing.Size(84, 33)
        Me.ButtonReset.TabIndex = 3
        Me.ButtonReset.Text = "报警复位"
        Me.ButtonReset.UseVisualStyleBackColor = True
        '
        'ButtonGenStart
        '
        Me.ButtonGenStart.Location = New System.Drawing.Point(272, 228)
        Me.ButtonGenStart.Name = "ButtonGenStart"
        Me.ButtonGenStart.Size = New System.Drawing.Size(84, 33)
        Me.ButtonGenStart.TabIndex = 3
        Me.ButtonGenStart.Text = "GenSet Start"
        Me.ButtonGenStart.UseVisualStyleBackColor = True
        '
        'ButtonManual
        '
        Me.ButtonManual.Location = New System.Drawing.Point(273, 86)
        Me.ButtonManual.Name = "ButtonManual"
        Me.ButtonManual.Size = New System.Drawing.Size(84, 33)
        Me.ButtonManual.TabIndex = 3
        Me.ButtonManual.Text = "手动"
        Me.ButtonManual.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.Location = New System.Drawing.Point(35, 57)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(21, 14)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "S1"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.Location = New System.Drawing.Point(208, 57)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(21, 14)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "S2"
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Orange
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.Location = New System.Drawing.Point(61, 78)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(47, 22)
        Me.Label87.TabIndex = 2
        Me.Label87.Tag = "47,22"
        Me.Label87.Text = "主用"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Orange
        Me.Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88.Location = New System.Drawing.Point(152, 78)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(47, 22)
        Me.Label88.TabIndex = 2
        Me.Label88.Tag = "47,22"
        Me.Label88.Text = "备用"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Panel8)
        Me.GroupBox10.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(394, 175)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(216, 121)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "状态"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lbl_Status_ATS)
        Me.Panel8.Controls.Add(Me.lbl_Status_Gen)
        Me.Panel8.Controls.Add(Me.lbl_Status_S2)
        Me.Panel8.Controls.Add(Me.lbl_Status_S1)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 19)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(210, 99)
        Me.Panel8.TabIndex = 0
        '
        'lbl_Status_ATS
        '
        Me.lbl_Status_ATS.AutoSize = True
        Me.lbl_Status_ATS.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_Status_ATS.Location = New System.Drawing.Point(5, 52)
        Me.lbl_Status_ATS.Name = "lbl_Status_ATS"
        Me.lbl_Status_ATS.Size = New System.Drawing.Size(63, 14)
        Me.lbl_Status_ATS.TabIndex = 1
        Me.lbl_Status_ATS.Text = "开关状态"
        '
        'lbl_Status_Gen
        '
        Me.lbl_Status_Gen.AutoSize = True
        Me.lbl_Status_Gen.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_Status_Gen.Location = New System.Drawing.Point(5, 75)
        Me.lbl_Status_Gen.Name = "lbl_Status_Gen"
        Me.lbl_Status_Gen.Size = New System.Drawing.Size(91, 14)
        Me.lbl_Status_Gen.TabIndex = 1
        Me.lbl_Status_Gen.Text = "发电机组开机"
        '
        'lbl_Status_S2
        '
        Me.lbl_Status_S2.AutoSize = True
        Me.lbl_Status_S2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_Status_S2.Location = New System.Drawing.Point(5, 29)
        Me.lbl_Status_S2.Name = "lbl_Status_S2"
        Me.lbl_Status_S2.Size = New System.Drawing.Size(77, 14)
        Me.lbl_Status_S2.TabIndex = 1
        Me.lbl_Status_S2.Text = "S2电压正常"
        '
        'lbl_Status_S1
        '
        Me.lbl_Status_S1.AutoSize = True
        Me.lbl_Status_S1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_Status_S1.Location = New System.Drawing.Point(5, 6)
        Me.lbl_Status_S1.Name = "lbl_Status_S1"
        Me.lbl_Status_S1.Size = New System.Drawing.Size(77, 14)
        Me.lbl_Status_S1.TabIndex = 1
        Me.lbl_Status_S1.Text = "S1电压正常"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(198, 360)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(183, 171)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "S2"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.PictureBox28)
        Me.Panel4.Controls.Add(Me.PictureBox16)
        Me.Panel4.Controls.Add(Me.PictureBox15)
        Me.Panel4.Controls.Add(Me.PictureBox14)
        Me.Panel4.Controls.Add(Me.PictureBox12)
        Me.Panel4.Controls.Add(Me.PictureBox13)
        Me.Panel4.Location = New System.Drawing.Point(153, 22)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(22, 145)
        Me.Panel4.TabIndex = 2
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label56.Location = New System.Drawing.Point(8, 26)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(53, 12)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "电压过高"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label55.Location = New System.Drawing.Point(8, 50)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(53, 12)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "电压欠压"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 12)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "缺相"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 12)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Phase SeqWrong"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 146)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 12)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "欠频"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 122)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 12)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "过频"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.BtnB_6)
        Me.GroupBox7.Controls.Add(Me.BtnA_6)
        Me.GroupBox7.Controls.Add(Me.BtnB_5)
        Me.GroupBox7.Controls.Add(Me.Panel6)
        Me.GroupBox7.Controls.Add(Me.BtnA_5)
        Me.GroupBox7.Controls.Add(Me.BtnB_4)
        Me.GroupBox7.Controls.Add(Me.BtnA_4)
        Me.GroupBox7.Controls.Add(Me.BtnB_3)
        Me.GroupBox7.Controls.Add(Me.BtnA_3)
        Me.GroupBox7.Controls.Add(Me.BtnB_2)
        Me.GroupBox7.Controls.Add(Me.BtnA_2)
        Me.GroupBox7.Controls.Add(Me.BtnB_1)
        Me.GroupBox7.Controls.Add(Me.BtnA_1)
        Me.GroupBox7.Controls.Add(Me.Label67)
        Me.GroupBox7.Controls.Add(Me.Label68)
        Me.GroupBox7.Controls.Add(Me.LabelOut6)
        Me.GroupBox7.Controls.Add(Me.LabelOut5)
        Me.GroupBox7.Controls.Add(Me.LabelOut4)
        Me.GroupBox7.Controls.Add(Me.LabelOut3)
        Me.GroupBox7.Controls.Add(Me.LabelOut2)
        Me.GroupBox7.Controls.Add(Me.LabelOut1)
        Me.GroupBox7.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(619, 7)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(225, 202)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "输出口"
        '
        'BtnB_6
        '
        Me.BtnB_6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnB_6.ForeColor = System.Drawing.Color.Black
        Me.BtnB_6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnB_6.Location = New System.Drawing.Point(160, 131)
        Me.BtnB_6.Name = "BtnB_6"
        Me.BtnB_6.Size = New System.Drawing.Size(38, 20)
        Me.BtnB_6.TabIndex = 45
        Me.BtnB_6.Text = "不输出"
        Me.BtnB_6.UseVisualStyleBackColor = True
        Me.BtnB_6.Visible = False
        '
        'BtnA_6
        '
        Me.BtnA_6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnA_6.ForeColor = System.Drawing.Color.Black
        Me.BtnA_6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnA_6.Location = New System.Drawing.Point(123, 131)
        Me.BtnA_6.Name = "BtnA_6"
        Me.BtnA_6.Size = New System.Drawing.Size(38, 20)
        Me.BtnA_6.TabIndex = 44
        Me.BtnA_6.Text = "输出"
        Me.BtnA_6.UseVisualStyleBackColor = True
        Me.BtnA_6.Visible = False
        '
        'BtnB_5
        '
        Me.BtnB_5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnB_5.ForeColor = System.Drawing.Color.Black
        Me.BtnB_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnB_5.Location = New System.Drawing.Point(160, 108)
        Me.BtnB_5.Name = "BtnB_5"
        Me.BtnB_5.Size = New System.Drawing.Size(38, 20)
        Me.BtnB_5.TabIndex = 45
        Me.BtnB_5.Text = "不输出"
        Me.BtnB_5.UseVisualStyleBackColor = True
        Me.BtnB_5.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.PictureBoxOutS2)
        Me.Panel6.Controls.Add(Me.PictureBoxOut1)
        Me.Panel6.Controls.Add(Me.PictureBoxOut6)
        Me.Panel6.Controls.Add(Me.PictureBoxOut2)
        Me.Panel6.Controls.Add(Me.PictureBoxOut5)
        Me.Panel6.Controls.Add(Me.PictureBoxOut3)
        Me.Panel6.Controls.Add(Me.PictureBoxOutS1)
        Me.Panel6.Controls.Add(Me.PictureBoxOut4)
        Me.Panel6.Location = New System.Drawing.Point(199, 15)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(24, 183)
        Me.Panel6.TabIndex = 2
        '
        'BtnA_5
        '
        Me.BtnA_5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnA_5.ForeColor = System.Drawing.Color.Black
        Me.BtnA_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnA_5.Location = New System.Drawing.Point(123, 108)
        Me.BtnA_5.Name = "BtnA_5"
        Me.BtnA_5.Size = New System.Drawing.Size(38, 20)
        Me.BtnA_5.TabIndex = 44
        Me.BtnA_5.Text = "输出"
        Me.BtnA_5.UseVisualStyleBackColor = True
        Me.BtnA_5.Visible = False
        '
        'BtnB_4
        '
        Me.BtnB_4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnB_4.ForeColor = System.Drawing.Color.Black
        Me.BtnB_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnB_4.Location = New System.Drawing.Point(160, 85)
        Me.BtnB_4.Name = "BtnB_4"
        Me.BtnB_4.Size = New System.Drawing.Size(38, 20)
        Me.BtnB_4.TabIndex = 45
        Me.BtnB_4.Text = "不输出"
        Me.BtnB_4.UseVisualStyleBackColor = True
        Me.BtnB_4.Visible = False
        '
        'BtnA_4
        '
        Me.BtnA_4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnA_4.ForeColor = System.Drawing.Color.Black
        Me.BtnA_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnA_4.Location = New System.Drawing.Point(123, 85)
        Me.BtnA_4.Name = "BtnA_4"
        Me.BtnA_4.Size = New System.Drawing.Size(38, 20)
        Me.BtnA_4.TabIndex = 44
        Me.BtnA_4.Text = "输出"
        Me.BtnA_4.UseVisualStyleBackColor = True
        Me.BtnA_4.Visible = False
        '
        'BtnB_3
        '
        Me.BtnB_3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnB_3.ForeColor = System.Drawing.Color.Black
        Me.BtnB_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnB_3.Location = New System.Drawing.Point(160, 62)
        Me.BtnB_3.Name = "BtnB_3"
        Me.BtnB_3.Size = New System.Drawing.Size(38, 20)
        Me.BtnB_3.TabIndex = 45
        Me.BtnB_3.Text = "不输出"
        Me.BtnB_3.UseVisualStyleBackColor = True
        Me.BtnB_3.Visible = False
        '
        'BtnA_3
        '
        Me.BtnA_3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnA_3.ForeColor = System.Drawing.Color.Black
        Me.BtnA_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnA_3.Location = New System.Drawing.Point(123, 62)
        Me.BtnA_3.Name = "BtnA_3"
        Me.BtnA_3.Size = New System.Drawing.Size(38, 20)
        Me.BtnA_3.TabIndex = 44
        Me.BtnA_3.Text = "输出"
        Me.BtnA_3.UseVisualStyleBackColor = True
        Me.BtnA_3.Visible = False
        '
        'BtnB_2
        '
        Me.BtnB_2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnB_2.ForeColor = System.Drawing.Color.Black
        Me.BtnB_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnB_2.Location = New System.Drawing.Point(160, 39)
        Me.BtnB_2.Name = "BtnB_2"
        Me.BtnB_2.Size = New System.Drawing.Size(38, 20)
        Me.BtnB_2.TabIndex = 45
        Me.BtnB_2.Text = "不输出"
        Me.BtnB_2.UseVisualStyleBackColor = True
        Me.BtnB_2.Visible = False
        '
        'BtnA_2
        '
        Me.BtnA_2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnA_2.ForeColor = System.Drawing.Color.Black
        Me.BtnA_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnA_2.Location = New System.Drawing.Point(123, 39)
        Me.BtnA_2.Name = "BtnA_2"
        Me.BtnA_2.Size = New System.Drawing.Size(38, 20)
        Me.BtnA_2.TabIndex = 44
        Me.BtnA_2.Text = "输出"
        Me.BtnA_2.UseVisualStyleBackColor = True
        Me.BtnA_2.Visible = False
        '
        'BtnB_1
        '
        Me.BtnB_1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnB_1.ForeColor = System.Drawing.Color.Black
        Me.BtnB_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnB_1.Location = New System.Drawing.Point(160, 16)
        Me.BtnB_1.Name = "BtnB_1"
        Me.BtnB_1.Size = New System.Drawing.Size(38, 20)
        Me.BtnB_1.TabIndex = 45
        Me.BtnB_1.Text = "不输出"
        Me.BtnB_1.UseVisualStyleBackColor = True
        Me.BtnB_1.Visible = False
        '
        'BtnA_1
        '
        Me.BtnA_1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnA_1.ForeColor = System.Drawing.Color.Black
        Me.BtnA_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnA_1.Location = New System.Drawing.Point(123, 16)
        Me.BtnA_1.Name = "BtnA_1"
        Me.BtnA_1.Size = New System.Drawing.Size(38, 20)
        Me.BtnA_1.TabIndex = 44
        Me.BtnA_1.Text = "输出"
        Me.BtnA_1.UseVisualStyleBackColor = True
        Me.BtnA_1.Visible = False
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label67.Location = New System.Drawing.Point(7, 180)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(89, 12)
        Me.Label67.TabIndex = 0
        Me.Label67.Text = "S2合闸控制输出"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label68.Location = New System.Drawing.Point(7, 158)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(89, 12)
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "S1合闸控制输出"
        '
        'LabelOut6
        '
        Me.LabelOut6.AutoSize = True
        Me.LabelOut6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOut6.Location = New System.Drawing.Point(7, 137)
        Me.LabelOut6.Name = "LabelOut6"
        Me.LabelOut6.Size = New System.Drawing.Size(83, 12)
        Me.LabelOut6.TabIndex = 0
        Me.LabelOut6.Text = "可编程输出口6"
        '
        'LabelOut5
        '
        Me.LabelOut5.AutoSize = True
        Me.LabelOut5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOut5.Location = New System.Drawing.Point(7, 114)
        Me.LabelOut5.Name = "LabelOut5"
        Me.LabelOut5.Size = New System.Drawing.Size(83, 12)
        Me.LabelOut5.TabIndex = 0
        Me.LabelOut5.Text = "可编程输出口5"
        '
        'LabelOut4
        '
        Me.LabelOut4.AutoSize = True
        Me.LabelOut4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOut4.Location = New System.Drawing.Point(7, 91)
        Me.LabelOut4.Name = "LabelOut4"
        Me.LabelOut4.Size = New System.Drawing.Size(83, 12)
        Me.LabelOut4.TabIndex = 0
        Me.LabelOut4.Text = "可编程输出口4"
        '
        'LabelOut3
        '
        Me.LabelOut3.AutoSize = True
        Me.LabelOut3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOut3.Location = New System.Drawing.Point(7, 68)
        Me.LabelOut3.Name = "LabelOut3"
        Me.LabelOut3.Size = New System.Drawing.Size(83, 12)
        Me.LabelOut3.TabIndex = 0
        Me.LabelOut3.Text = "可编程输出口3"
        '
        'LabelOut2
        '
        Me.LabelOut2.AutoSize = True
        Me.LabelOut2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOut2.Location = New System.Drawing.Point(7, 45)
        Me.LabelOut2.Name = "LabelOut2"
        Me.LabelOut2.Size = New System.Drawing.Size(83, 12)
        Me.LabelOut2.TabIndex = 0
        Me.LabelOut2.Text = "可编程输出口2"
        '
        'LabelOut1
        '
        Me.LabelOut1.AutoSize = True
        Me.LabelOut1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOut1.Location = New System.Drawing.Point(6, 22)
        Me.LabelOut1.Name = "LabelOut1"
        Me.LabelOut1.Size = New System.Drawing.Size(83, 12)
        Me.LabelOut1.TabIndex = 0
        Me.LabelOut1.Text = "可编程输出口1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel5)
        Me.GroupBox3.Controls.Add(Me.LabelIn1)
        Me.GroupBox3.Controls.Add(Me.LabelInS2)
        Me.GroupBox3.Controls.Add(Me.LabelInS1)
        Me.GroupBox3.Controls.Add(Me.LabelIn4)
        Me.GroupBox3.Controls.Add(Me.LabelIn3)
        Me.GroupBox3.Controls.Add(Me.LabelIn2)
        Me.GroupBox3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(394, 7)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(215, 162)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "输入口"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.Controls.Add(Me.PictureBoxInS2)
        Me.Panel5.Controls.Add(Me.PictureBoxIn1)
        Me.Panel5.Controls.Add(Me.PictureBoxInS1)
        Me.Panel5.Controls.Add(Me.PictureBoxIn2)
        Me.Panel5.Controls.Add(Me.PictureBoxIn4)
        Me.Panel5.Controls.Add(Me.PictureBoxIn3)
        Me.Panel5.Location = New System.Drawing.Point(172, 17)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(41, 140)
        Me.Panel5.TabIndex = 2
        '
        'LabelIn1
        '
        Me.LabelIn1.AutoSize = True
        Me.LabelIn1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelIn1.Location = New System.Drawing.Point(4, 22)
        Me.LabelIn1.Name = "LabelIn1"
        Me.LabelIn1.Size = New System.Drawing.Size(83, 12)
        Me.LabelIn1.TabIndex = 0
        Me.LabelIn1.Text = "可编程输入口1"
        '
        'LabelInS2
        '
        Me.LabelInS2.AutoSize = True
        Me.LabelInS2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInS2.Location = New System.Drawing.Point(4, 137)
        Me.LabelInS2.Name = "LabelInS2"
        Me.LabelInS2.Size = New System.Drawing.Size(89, 12)
        Me.LabelInS2.TabIndex = 0
        Me.LabelInS2.Text = "S2开关合闸状态"
        '
        'LabelInS1
        '
        Me.LabelInS1.AutoSize = True
        Me.LabelInS1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInS1.Location = New System.Drawing.Point(4, 114)
        Me.LabelInS1.Name = "LabelInS1"
        Me.LabelInS1.Size = New System.Drawing.Size(89, 12)
        Me.LabelInS1.TabIndex = 0
        Me.LabelInS1.Text = "S1开关合闸状态"
        '
        'LabelIn4
        '
        Me.LabelIn4.AutoSize = True
        Me.LabelIn4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelIn4.Location = New System.Drawing.Point(4, 91)
        Me.LabelIn4.Name = "LabelIn4"
        Me.LabelIn4.Size = New System.Drawing.Size(83, 12)
        Me.LabelIn4.TabIndex = 0
        Me.LabelIn4.Text = "可编程输入口4"
        '
        'LabelIn3
        '
        Me.LabelIn3.AutoSize = True
        Me.LabelIn3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelIn3.Location = New System.Drawing.Point(4, 68)
        Me.LabelIn3.Name = "LabelIn3"
        Me.LabelIn3.Size = New System.Drawing.Size(83, 12)
        Me.LabelIn3.TabIndex = 0
        Me.LabelIn3.Text = "可编程输入口3"
        '
        'LabelIn2
        '
        Me.LabelIn2.AutoSize = True
        Me.LabelIn2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelIn2.Location = New System.Drawing.Point(4, 45)
        Me.LabelIn2.Name = "LabelIn2"
        Me.LabelIn2.Size = New System.Drawing.Size(83, 12)
        Me.LabelIn2.TabIndex = 0
        Me.LabelIn2.Text = "可编程输入口2"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 359)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(183, 172)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "S1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "电压过高"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.PictureBox4)
        Me.Panel3.Controls.Add(Me.PictureBox6)
        Me.Panel3.Controls.Add(Me.PictureBox5)
        Me.Panel3.Location = New System.Drawing.Point(153, 22)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(22, 144)
        Me.Panel3.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "电压欠压"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "缺相"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "逆相"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "过频"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "欠频"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(265, -14)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(78, 16)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'PM2
        '
        Me.PM2.Image = My.Resources.Resources.开关_竖上右合
        Me.PM2.Location = New System.Drawing.Point(213, 141)
        Me.PM2.Name = "PM2"
        Me.PM2.Size = New System.Drawing.Size(17, 25)
        Me.PM2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PM2.TabIndex = 15
        Me.PM2.TabStop = False
        '
        'PM1
        '
        Me.PM1.Image = My.Resources.Resources.开关_竖上左合
        Me.PM1.Location = New System.Drawing.Point(30, 141)
        Me.PM1.Name = "PM1"
        Me.PM1.Size = New System.Drawing.Size(17, 25)
        Me.PM1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PM1.TabIndex = 15
        Me.PM1.TabStop = False
        '
        'PictureBox26
        '
        Me.PictureBox26.Image = My.Resources.Resources.L1
        Me.PictureBox26.Location = New System.Drawing.Point(42, 165)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(5, 41)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox26.TabIndex = 10
        Me.PictureBox26.TabStop = False
        '
        'PictureBox56
        '
        Me.PictureBox56.Image = My.Resources.Resources.L1
        Me.PictureBox56.Location = New System.Drawing.Point(214, 105)
        Me.PictureBox56.Name = "PictureBox56"
        Me.PictureBox56.Size = New System.Drawing.Size(5, 38)
        Me.PictureBox56.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox56.TabIndex = 9
        Me.PictureBox56.TabStop = False
        '
        'PictureBox24
        '
        Me.PictureBox24.Image = My.Resources.Resources.L1
        Me.PictureBox24.Location = New System.Drawing.Point(42, 105)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(5, 38)
        Me.PictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox24.TabIndex = 8
        Me.PictureBox24.TabStop = False
        '
        'PictureBox23
        '
        Me.PictureBox23.Image = My.Resources.Resources.L1
        Me.PictureBox23.Location = New System.Drawing.Point(128, 206)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(5, 13)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox23.TabIndex = 7
        Me.PictureBox23.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.Image = My.Resources.Resources.L1
        Me.PictureBox22.Location = New System.Drawing.Point(214, 165)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(5, 41)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox22.TabIndex = 7
        Me.PictureBox22.TabStop = False
        '
        'PictureBox61
        '
        Me.PictureBox61.Image = My.Resources.Resources.Gray_ULight
        Me.PictureBox61.Location = New System.Drawing.Point(255, 142)
        Me.PictureBox61.Name = "PictureBox61"
        Me.PictureBox61.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox61.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox61.TabIndex = 1
        Me.PictureBox61.TabStop = False
        '
        'PicLed2
        '
        Me.PicLed2.Image = My.Resources.Resources.c1
        Me.PicLed2.Location = New System.Drawing.Point(201, 76)
        Me.PicLed2.Name = "PicLed2"
        Me.PicLed2.Size = New System.Drawing.Size(30, 30)
        Me.PicLed2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicLed2.TabIndex = 0
        Me.PicLed2.TabStop = False
        '
        'PicLed1
        '
        Me.PicLed1.Image = My.Resources.Resources.c1
        Me.PicLed1.Location = New System.Drawing.Point(29, 76)
        Me.PicLed1.Name = "PicLed1"
        Me.PicLed1.Size = New System.Drawing.Size(30, 30)
        Me.PicLed1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicLed1.TabIndex = 0
        Me.PicLed1.TabStop = False
        '
        'PictureBox19
        '
        Me.PictureBox19.Image = My.Resources.Resources.L2
        Me.PictureBox19.Location = New System.Drawing.Point(42, 203)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(176, 5)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox19.TabIndex = 4
        Me.PictureBox19.TabStop = False
        '
        'PictureBox57
        '
        Me.PictureBox57.Image = My.Resources.Resources.Gray_ULight
        Me.PictureBox57.Location = New System.Drawing.Point(255, 95)
        Me.PictureBox57.Name = "PictureBox57"
        Me.PictureBox57.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox57.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox57.TabIndex = 1
        Me.PictureBox57.TabStop = False
        '
        'PictureBox28
        '
        Me.PictureBox28.Image = My.Resources.Resources.LED亮
        Me.PictureBox28.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox28.TabIndex = 1
        Me.PictureBox28.TabStop = False
        Me.PictureBox28.Visible = False
        '
        'PictureBox16
        '
        Me.PictureBox16.Image = My.Resources.Resources.LED亮
        Me.PictureBox16.Location = New System.Drawing.Point(3, 28)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox16.TabIndex = 1
        Me.PictureBox16.TabStop = False
        Me.PictureBox16.Visible = False
        '
        'PictureBox15
        '
        Me.PictureBox15.Image = My.Resources.Resources.LED亮
        Me.PictureBox15.Location = New System.Drawing.Point(3, 52)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox15.TabIndex = 1
        Me.PictureBox15.TabStop = False
        Me.PictureBox15.Visible = False
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = My.Resources.Resources.LED亮
        Me.PictureBox14.Location = New System.Drawing.Point(3, 76)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox14.TabIndex = 1
        Me.PictureBox14.TabStop = False
        Me.PictureBox14.Visible = False
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = My.Resources.Resources.LED亮
        Me.PictureBox12.Location = New System.Drawing.Point(3, 124)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox12.TabIndex = 1
        Me.PictureBox12.TabStop = False
        Me.PictureBox12.Visible = False
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = My.Resources.Resources.LED亮
        Me.PictureBox13.Location = New System.Drawing.Point(3, 100)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox13.TabIndex = 1
        Me.PictureBox13.TabStop = False
        Me.PictureBox13.Visible = False
        '
        'PictureBoxOutS2
        '
        Me.PictureBoxOutS2.Image = My.Resources.Resources.Gray_ULight
        Me.PictureBoxOutS2.Location = New System.Drawing.Point(4, 161)
        Me.PictureBoxOutS2.Name = "PictureBoxOutS2"
        Me.PictureBoxOutS2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutS2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutS2.TabIndex = 1
        Me.PictureBoxOutS2.TabStop = False
        '
        'PictureBoxOut1
        '
        Me.PictureBoxOut1.Image = My.Resources.Resources.Gray_ULight
        Me.PictureBoxOut1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBoxOut1.Name = "PictureBoxOut1"
        Me.PictureBoxOut1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOut1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOut1.TabIndex = 1
        Me.PictureBoxOut1.TabStop = False
        '
        'PictureBoxOut6
        '
        Me.PictureBoxOut6.Image = My.Resources.Resources.Gray_ULight
        Me.PictureBoxOut6.Location = New System.Drawing.Point(4, 118)
        Me.PictureBoxOut6.Name = "PictureBoxOut6"
        Me.PictureBoxOut6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOut6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOut6.TabIndex = 1
        Me.PictureBoxOut6.TabStop = False
        '
        'PictureBoxOut2
        '
        Me.PictureBoxOut2.Image = My.Resources.Resources.Gray_ULight
        Me.PictureBoxOut2.Location = New System.Drawing.Point(4, 26)
        Me.PictureBoxOut2.Name = "PictureBoxOut2"
        Me.PictureBoxOut2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOut2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOut2.TabIndex = 1
        Me.PictureBoxOut2.TabStop = False
        '
        'PictureBoxOut5
        '
        Me.PictureBoxOut5.Image = My.Resources.Resources.Gray_ULight
        Me.PictureBoxOut5.Location = New System.Drawing.Point(4, 95)
        Me.PictureBoxOut5.Name = "PictureBoxOut5"
        Me.PictureBoxOut5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOut5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOut5.TabIndex = 1
        Me.PictureBoxOut5.TabStop = False
        '
        'PictureBoxOut3
        '
        Me.PictureBoxOut3.Image = My.Resources.Resources.Gray_ULight
        Me.PictureBoxOut3.Location = New System.Drawing.Point(4, 49)
        Me.PictureBoxOut3.Name = "PictureBoxOut3"
        Me.PictureBoxOut3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOut3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOut3.TabIndex = 1
        Me.PictureBoxOut3.TabStop = False
        '
        'PictureBoxOutS1
        '
        Me.PictureBoxOutS1.Image = My.Resources.Resources.Gray_ULight
        Me.PictureBoxOutS1.Location = New System.Drawing.Point(4, 139)
        Me.PictureBoxOutS1.Name = "PictureBoxOutS1"
        Me.PictureBoxOutS1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutS1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutS1.TabIndex = 1
        Me.PictureBoxOutS1.TabStop = False
        '
        'PictureBoxOut4
        '
        Me.PictureBoxOut4.Image = My.Resources.Resources.Gray_ULight
        Me.PictureBoxOut4.Location = New System.Drawing.Point(4, 72)
        Me.PictureBoxOut4.Name = "PictureBoxOut4"
        Me.PictureBoxOut4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOut4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOut4.TabIndex = 1
        Me.PictureBoxOut4.TabStop = False
        '
        'PictureBoxInS2
        '
        Me.PictureBoxInS2.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInS2.Location = New System.Drawing.Point(4, 118)
        Me.PictureBoxInS2.Name = "PictureBoxInS2"
        Me.PictureBoxInS2.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInS2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInS2.TabIndex = 1
        Me.PictureBoxInS2.TabStop = False
        '
        'PictureBoxIn1
        '
        Me.PictureBoxIn1.Image = My.Resources.Resources.开关_断
        Me.PictureBoxIn1.Location = New System.Drawing.Point(4, 2)
        Me.PictureBoxIn1.Name = "PictureBoxIn1"
        Me.PictureBoxIn1.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxIn1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxIn1.TabIndex = 1
        Me.PictureBoxIn1.TabStop = False
        '
        'PictureBoxInS1
        '
        Me.PictureBoxInS1.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInS1.Location = New System.Drawing.Point(4, 94)
        Me.PictureBoxInS1.Name = "PictureBoxInS1"
        Me.PictureBoxInS1.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInS1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInS1.TabIndex = 1
        Me.PictureBoxInS1.TabStop = False
        '
        'PictureBoxIn2
        '
        Me.PictureBoxIn2.Image = My.Resources.Resources.开关_断
        Me.PictureBoxIn2.Location = New System.Drawing.Point(4, 25)
        Me.PictureBoxIn2.Name = "PictureBoxIn2"
        Me.PictureBoxIn2.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxIn2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxIn2.TabIndex = 1
        Me.PictureBoxIn2.TabStop = False
        '
        'PictureBoxIn4
        '
        Me.PictureBoxIn4.Image = My.Resources.Resources.开关_断
        Me.PictureBoxIn4.Location = New System.Drawing.Point(4, 71)
        Me.PictureBoxIn4.Name = "PictureBoxIn4"
        Me.PictureBoxIn4.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxIn4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxIn4.TabIndex = 1
        Me.PictureBoxIn4.TabStop = False
        '
        'PictureBoxIn3
        '
        Me.PictureBoxIn3.Image = My.Resources.Resources.开关_断
        Me.PictureBoxIn3.Location = New System.Drawing.Point(4, 48)
        Me.PictureBoxIn3.Name = "PictureBoxIn3"
        Me.PictureBoxIn3.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxIn3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxIn3.TabIndex = 1
        Me.PictureBoxIn3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.LED亮
        Me.PictureBox1.Location = New System.Drawing.Point(3, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.LED亮
        Me.PictureBox2.Location = New System.Drawing.Point(3, 28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.LED亮
        Me.PictureBox3.Location = New System.Drawing.Point(3, 52)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.LED亮
        Me.PictureBox4.Location = New System.Drawing.Point(3, 76)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 1
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.LED亮
        Me.PictureBox6.Location = New System.Drawing.Point(3, 124)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 1
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.LED亮
        Me.PictureBox5.Location = New System.Drawing.Point(3, 100)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 1
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'frmWatch600R
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(870, 596)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmWatch600R"
        Me.Text = "frmWatch"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLed2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLed1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOut1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOut6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOut2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOut5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOut3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOut4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxIn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxIn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxIn4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxIn3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox28 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxInS1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxIn4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxIn3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxIn2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxIn1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelInS2 As System.Windows.Forms.Label
    Friend WithEvents LabelInS1 As System.Windows.Forms.Label
    Friend WithEvents LabelIn4 As System.Windows.Forms.Label
    Friend WithEvents LabelIn3 As System.Windows.Forms.Label
    Friend WithEvents LabelIn2 As System.Windows.Forms.Label
    Friend WithEvents LabelIn1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxOutS2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutS1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOut6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOut5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOut4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOut3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOut2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOut1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents LabelOut6 As System.Windows.Forms.Label
    Friend WithEvents LabelOut5 As System.Windows.Forms.Label
    Friend WithEvents LabelOut4 As System.Windows.Forms.Label
    Friend WithEvents LabelOut3 As System.Windows.Forms.Label
    Friend WithEvents LabelOut2 As System.Windows.Forms.Label
    Friend WithEvents LabelOut1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Status_S1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Status_ATS As System.Windows.Forms.Label
    Friend WithEvents lbl_Status_Gen As System.Windows.Forms.Label
    Friend WithEvents lbl_Status_S2 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxInS2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label


    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnB_6 As System.Windows.Forms.Button
    Friend WithEvents BtnA_6 As System.Windows.Forms.Button
    Friend WithEvents BtnB_5 As System.Windows.Forms.Button
    Friend WithEvents BtnA_5 As System.Windows.Forms.Button
    Friend WithEvents BtnB_4 As System.Windows.Forms.Button
    Friend WithEvents BtnA_4 As System.Windows.Forms.Button
    Friend WithEvents BtnB_3 As System.Windows.Forms.Button
    Friend WithEvents BtnA_3 As System.Windows.Forms.Button
    Friend WithEvents BtnB_2 As System.Windows.Forms.Button
    Friend WithEvents BtnA_2 As System.Windows.Forms.Button
    Friend WithEvents BtnB_1 As System.Windows.Forms.Button
    Friend WithEvents BtnA_1 As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents ButtonAuto As System.Windows.Forms.Button
    Friend WithEvents ButtonS2Main As System.Windows.Forms.Button
    Friend WithEvents ButtonGenStop As System.Windows.Forms.Button
    Friend WithEvents ButtonS1Main As System.Windows.Forms.Button
    Friend WithEvents ButtonReset As System.Windows.Forms.Button
    Friend WithEvents ButtonGenStart As System.Windows.Forms.Button
    Friend WithEvents ButtonManual As System.Windows.Forms.Button
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents LabelLoad As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PictureBox61 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox57 As System.Windows.Forms.PictureBox
    Friend WithEvents PicLed2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicLed1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox56 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PM1 As System.Windows.Forms.PictureBox
    Friend WithEvents PM2 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonS1 As System.Windows.Forms.Button
    Friend WithEvents ButtonS2 As System.Windows.Forms.Button
    Friend WithEvents ButtonOpen As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label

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
End Class
