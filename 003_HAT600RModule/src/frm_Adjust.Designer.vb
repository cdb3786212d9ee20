<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Adjust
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

    'The controls are declared in frm_Adjust.vb.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.Button4 = New System.Windows.Forms.Button
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.Button5 = New System.Windows.Forms.Button
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.Button6 = New System.Windows.Forms.Button
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Button1 = New System.Windows.Forms.Button
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Button2 = New System.Windows.Forms.Button
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown
        Me.Button14 = New System.Windows.Forms.Button
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown
        Me.Button13 = New System.Windows.Forms.Button
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown
        Me.Button12 = New System.Windows.Forms.Button
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown
        Me.Button10 = New System.Windows.Forms.Button
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown
        Me.Button16 = New System.Windows.Forms.Button
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown
        Me.Button24 = New System.Windows.Forms.Button
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown
        Me.Button23 = New System.Windows.Forms.Button
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown
        Me.Button22 = New System.Windows.Forms.Button
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Label38 = New System.Windows.Forms.Label
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown
        Me.Button28 = New System.Windows.Forms.Button
        Me.ButtonMR5 = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button27 = New System.Windows.Forms.Button
        Me.Label49 = New System.Windows.Forms.Label
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown
        Me.Button25 = New System.Windows.Forms.Button
        Me.LblC_11 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button50 = New System.Windows.Forms.Button
        Me.Err = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Err, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.Button50)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(770, 515)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown5)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown6)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 22)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(245, 245)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.NumericUpDown10)
        Me.GroupBox3.Controls.Add(Me.Button14)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown9)
        Me.GroupBox3.Controls.Add(Me.Button13)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown8)
        Me.GroupBox3.Controls.Add(Me.Button12)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown7)
        Me.GroupBox3.Controls.Add(Me.Button10)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown12)
        Me.GroupBox3.Controls.Add(Me.Button16)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown11)
        Me.GroupBox3.Controls.Add(Me.Button15)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.Button9)
        Me.GroupBox3.Location = New System.Drawing.Point(262, 22)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(245, 245)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.NumericUpDown13)
        Me.GroupBox4.Controls.Add(Me.Button24)
        Me.GroupBox4.Controls.Add(Me.NumericUpDown18)
        Me.GroupBox4.Controls.Add(Me.Button23)
        Me.GroupBox4.Controls.Add(Me.NumericUpDown17)
        Me.GroupBox4.Controls.Add(Me.Button22)
        Me.GroupBox4.Controls.Add(Me.NumericUpDown16)
        Me.GroupBox4.Controls.Add(Me.Button21)
        Me.GroupBox4.Controls.Add(Me.Button17)
        Me.GroupBox4.Controls.Add(Me.Button18)
        Me.GroupBox4.Location = New System.Drawing.Point(514, 22)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(245, 245)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.NumericUpDown14)
        Me.GroupBox5.Controls.Add(Me.Button30)
        Me.GroupBox5.Controls.Add(Me.Button19)
        Me.GroupBox5.Controls.Add(Me.Button20)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 275)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(245, 110)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.NumericUpDown19)
        Me.GroupBox8.Controls.Add(Me.Button28)
        Me.GroupBox8.Controls.Add(Me.ButtonMR5)
        Me.GroupBox8.Location = New System.Drawing.Point(262, 275)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(245, 110)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ComboBox1)
        Me.GroupBox6.Controls.Add(Me.Button27)
        Me.GroupBox6.Location = New System.Drawing.Point(514, 275)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(245, 110)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown15)
        Me.GroupBox7.Controls.Add(Me.Button25)
        Me.GroupBox7.Controls.Add(Me.LblC_11)
        Me.GroupBox7.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox7.Controls.Add(Me.Button26)
        Me.GroupBox7.Location = New System.Drawing.Point(10, 393)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(497, 110)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown4.Location = New System.Drawing.Point(15, 27)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown4.TabIndex = 0
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(135, 25)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(95, 25)
        Me.Button4.TabIndex = 1
        Me.Button4.UseVisualStyleBackColor = True
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown5.Location = New System.Drawing.Point(15, 57)
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown5.TabIndex = 2
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(135, 55)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(95, 25)
        Me.Button5.TabIndex = 3
        Me.Button5.UseVisualStyleBackColor = True
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown6.Location = New System.Drawing.Point(15, 87)
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown6.TabIndex = 4
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(135, 85)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(95, 25)
        Me.Button6.TabIndex = 5
        Me.Button6.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown1.Location = New System.Drawing.Point(15, 117)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown1.TabIndex = 6
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(135, 115)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(95, 25)
        Me.Button1.TabIndex = 7
        Me.Button1.UseVisualStyleBackColor = True
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown2.Location = New System.Drawing.Point(15, 147)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown2.TabIndex = 8
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(135, 145)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(95, 25)
        Me.Button2.TabIndex = 9
        Me.Button2.UseVisualStyleBackColor = True
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown3.Location = New System.Drawing.Point(15, 177)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown3.TabIndex = 10
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(135, 175)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(95, 25)
        Me.Button3.TabIndex = 11
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(15, 207)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(110, 25)
        Me.Button11.TabIndex = 12
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(135, 207)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(95, 25)
        Me.Button8.TabIndex = 13
        Me.Button8.UseVisualStyleBackColor = True
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown10.Location = New System.Drawing.Point(15, 27)
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown10.TabIndex = 0
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(135, 25)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(95, 25)
        Me.Button14.TabIndex = 1
        Me.Button14.UseVisualStyleBackColor = True
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown9.Location = New System.Drawing.Point(15, 57)
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown9.TabIndex = 2
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(135, 55)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(95, 25)
        Me.Button13.TabIndex = 3
        Me.Button13.UseVisualStyleBackColor = True
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown8.Location = New System.Drawing.Point(15, 87)
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown8.TabIndex = 4
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(135, 85)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(95, 25)
        Me.Button12.TabIndex = 5
        Me.Button12.UseVisualStyleBackColor = True
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown7.Location = New System.Drawing.Point(15, 117)
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown7.TabIndex = 6
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(135, 115)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(95, 25)
        Me.Button10.TabIndex = 7
        Me.Button10.UseVisualStyleBackColor = True
        '
        'NumericUpDown12
        '
        Me.NumericUpDown12.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown12.Location = New System.Drawing.Point(15, 147)
        Me.NumericUpDown12.Name = "NumericUpDown12"
        Me.NumericUpDown12.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown12.TabIndex = 8
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(135, 145)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(95, 25)
        Me.Button16.TabIndex = 9
        Me.Button16.UseVisualStyleBackColor = True
        '
        'NumericUpDown11
        '
        Me.NumericUpDown11.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown11.Location = New System.Drawing.Point(15, 177)
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown11.TabIndex = 10
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(135, 175)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(95, 25)
        Me.Button15.TabIndex = 11
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(15, 207)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(110, 25)
        Me.Button7.TabIndex = 12
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(135, 207)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(95, 25)
        Me.Button9.TabIndex = 13
        Me.Button9.UseVisualStyleBackColor = True
        '
        'NumericUpDown13
        '
        Me.NumericUpDown13.DecimalPlaces = 1
        Me.NumericUpDown13.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown13.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDown13.Location = New System.Drawing.Point(15, 27)
        Me.NumericUpDown13.Name = "NumericUpDown13"
        Me.NumericUpDown13.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown13.TabIndex = 0
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(135, 25)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(95, 25)
        Me.Button24.TabIndex = 1
        Me.Button24.UseVisualStyleBackColor = True
        '
        'NumericUpDown18
        '
        Me.NumericUpDown18.DecimalPlaces = 1
        Me.NumericUpDown18.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown18.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDown18.Location = New System.Drawing.Point(15, 57)
        Me.NumericUpDown18.Name = "NumericUpDown18"
        Me.NumericUpDown18.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown18.TabIndex = 2
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(135, 55)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(95, 25)
        Me.Button23.TabIndex = 3
        Me.Button23.UseVisualStyleBackColor = True
        '
        'NumericUpDown17
        '
        Me.NumericUpDown17.DecimalPlaces = 1
        Me.NumericUpDown17.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown17.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDown17.Location = New System.Drawing.Point(15, 87)
        Me.NumericUpDown17.Name = "NumericUpDown17"
        Me.NumericUpDown17.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown17.TabIndex = 4
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(135, 85)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(95, 25)
        Me.Button22.TabIndex = 5
        Me.Button22.UseVisualStyleBackColor = True
        '
        'NumericUpDown16
        '
        Me.NumericUpDown16.DecimalPlaces = 1
        Me.NumericUpDown16.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown16.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDown16.Location = New System.Drawing.Point(15, 117)
        Me.NumericUpDown16.Name = "NumericUpDown16"
        Me.NumericUpDown16.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown16.TabIndex = 6
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(135, 115)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(95, 25)
        Me.Button21.TabIndex = 7
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(15, 207)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(110, 25)
        Me.Button17.TabIndex = 8
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(135, 207)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(95, 25)
        Me.Button18.TabIndex = 9
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 30)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(50, 20)
        Me.Label38.TabIndex = 0
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown14
        '
        Me.NumericUpDown14.DecimalPlaces = 1
        Me.NumericUpDown14.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown14.Maximum = New Decimal(New Integer() {999, 0, 0, 65536})
        Me.NumericUpDown14.Location = New System.Drawing.Point(60, 27)
        Me.NumericUpDown14.Name = "NumericUpDown14"
        Me.NumericUpDown14.Size = New System.Drawing.Size(65, 21)
        Me.NumericUpDown14.TabIndex = 1
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(135, 25)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(95, 25)
        Me.Button30.TabIndex = 2
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(15, 70)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(110, 25)
        Me.Button19.TabIndex = 3
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(135, 70)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(95, 25)
        Me.Button20.TabIndex = 4
        Me.Button20.UseVisualStyleBackColor = True
        '
        'NumericUpDown19
        '
        Me.NumericUpDown19.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown19.Location = New System.Drawing.Point(15, 27)
        Me.NumericUpDown19.Name = "NumericUpDown19"
        Me.NumericUpDown19.Size = New System.Drawing.Size(110, 21)
        Me.NumericUpDown19.TabIndex = 0
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(135, 25)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(95, 25)
        Me.Button28.TabIndex = 1
        Me.Button28.UseVisualStyleBackColor = True
        '
        'ButtonMR5
        '
        Me.ButtonMR5.Location = New System.Drawing.Point(135, 70)
        Me.ButtonMR5.Name = "ButtonMR5"
        Me.ButtonMR5.Size = New System.Drawing.Size(95, 25)
        Me.ButtonMR5.TabIndex = 2
        Me.ButtonMR5.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.AddRange(New Object() {"HAT600RBI", "HAT600RI", "HAT600RB", "HAT600R", "HAT600RS"})
        Me.ComboBox1.Location = New System.Drawing.Point(15, 27)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(110, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(135, 25)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(95, 25)
        Me.Button27.TabIndex = 1
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(10, 30)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(90, 20)
        Me.Label49.TabIndex = 0
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown15
        '
        Me.NumericUpDown15.DecimalPlaces = 1
        Me.NumericUpDown15.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown15.Maximum = New Decimal(New Integer() {999, 0, 0, 65536})
        Me.NumericUpDown15.Location = New System.Drawing.Point(100, 27)
        Me.NumericUpDown15.Name = "NumericUpDown15"
        Me.NumericUpDown15.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown15.TabIndex = 1
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(200, 25)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(95, 25)
        Me.Button25.TabIndex = 2
        Me.Button25.UseVisualStyleBackColor = True
        '
        'LblC_11
        '
        Me.LblC_11.Location = New System.Drawing.Point(10, 70)
        Me.LblC_11.Name = "LblC_11"
        Me.LblC_11.Size = New System.Drawing.Size(90, 20)
        Me.LblC_11.TabIndex = 3
        Me.LblC_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker1.Location = New System.Drawing.Point(100, 67)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 21)
        Me.DateTimePicker1.TabIndex = 4
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(260, 65)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(95, 25)
        Me.Button26.TabIndex = 5
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button50
        '
        Me.Button50.Location = New System.Drawing.Point(514, 393)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(245, 30)
        Me.Button50.TabIndex = 7
        Me.Button50.UseVisualStyleBackColor = True
        '
        'Err
        '
        Me.Err.ContainerControl = Me
        '
        'frm_Adjust
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 540)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_Adjust"
        Me.Text = "数据校准"
        CType(Me.Err, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
