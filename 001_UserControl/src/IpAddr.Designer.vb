<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IpAddr
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.txtIp1 = New System.Windows.Forms.TextBox()
        Me.txtIp2 = New System.Windows.Forms.TextBox()
        Me.txtIp3 = New System.Windows.Forms.TextBox()
        Me.txtIp4 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(151, 21)
        Me.TextBox1.TabIndex = 0
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Location = New System.Drawing.Point(34, 5)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(2, 14)
        Me.TextBox6.TabIndex = 4
        Me.TextBox6.Text = "."
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Location = New System.Drawing.Point(73, 5)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(2, 14)
        Me.TextBox7.TabIndex = 5
        Me.TextBox7.Text = "."
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.Location = New System.Drawing.Point(113, 5)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(2, 14)
        Me.TextBox8.TabIndex = 6
        Me.TextBox8.Text = "."
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIp1
        '
        Me.txtIp1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIp1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtIp1.Location = New System.Drawing.Point(1, 3)
        Me.txtIp1.MaxLength = 3
        Me.txtIp1.Name = "txtIp1"
        Me.txtIp1.Size = New System.Drawing.Size(32, 16)
        Me.txtIp1.TabIndex = 7
        Me.txtIp1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIp2
        '
        Me.txtIp2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIp2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtIp2.Location = New System.Drawing.Point(39, 3)
        Me.txtIp2.MaxLength = 3
        Me.txtIp2.Name = "txtIp2"
        Me.txtIp2.Size = New System.Drawing.Size(32, 16)
        Me.txtIp2.TabIndex = 7
        Me.txtIp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIp3
        '
        Me.txtIp3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIp3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtIp3.Location = New System.Drawing.Point(78, 3)
        Me.txtIp3.MaxLength = 3
        Me.txtIp3.Name = "txtIp3"
        Me.txtIp3.Size = New System.Drawing.Size(32, 16)
        Me.txtIp3.TabIndex = 7
        Me.txtIp3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIp4
        '
        Me.txtIp4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIp4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtIp4.Location = New System.Drawing.Point(118, 3)
        Me.txtIp4.MaxLength = 3
        Me.txtIp4.Name = "txtIp4"
        Me.txtIp4.Size = New System.Drawing.Size(32, 16)
        Me.txtIp4.TabIndex = 7
        Me.txtIp4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IpAddr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.txtIp4)
        Me.Controls.Add(Me.txtIp3)
        Me.Controls.Add(Me.txtIp2)
        Me.Controls.Add(Me.txtIp1)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "IpAddr"
        Me.Size = New System.Drawing.Size(151, 21)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents txtIp1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIp2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIp3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIp4 As System.Windows.Forms.TextBox

End Class
