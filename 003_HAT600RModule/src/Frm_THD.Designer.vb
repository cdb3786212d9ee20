<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_THD
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Private components As System.ComponentModel.IContainer


    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

    Friend WithEvents U1A As System.Windows.Forms.GroupBox
    Friend WithEvents precentA8 As System.Windows.Forms.Label
    Friend WithEvents precentA7 As System.Windows.Forms.Label
    Friend WithEvents precentA9 As System.Windows.Forms.Label
    Friend WithEvents precentA10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents precentA6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents precentA5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents precentA4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents precentA1 As System.Windows.Forms.Label
    Friend WithEvents precentA2 As System.Windows.Forms.Label
    Friend WithEvents precentA3 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents precentA0 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents U1B As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents precentB8 As System.Windows.Forms.Label
    Friend WithEvents precentB7 As System.Windows.Forms.Label
    Friend WithEvents precentB9 As System.Windows.Forms.Label
    Friend WithEvents precentB0 As System.Windows.Forms.Label
    Friend WithEvents precentB10 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents precentB6 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents precentB5 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents precentB4 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents precentB1 As System.Windows.Forms.Label
    Friend WithEvents precentB2 As System.Windows.Forms.Label
    Friend WithEvents precentB3 As System.Windows.Forms.Label
    Friend WithEvents U1C As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents precentC8 As System.Windows.Forms.Label
    Friend WithEvents precentC7 As System.Windows.Forms.Label
    Friend WithEvents precentC9 As System.Windows.Forms.Label
    Friend WithEvents precentC0 As System.Windows.Forms.Label
    Friend WithEvents precentC10 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents precentC6 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents precentC5 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents precentC4 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents precentC1 As System.Windows.Forms.Label
    Friend WithEvents precentC2 As System.Windows.Forms.Label
    Friend WithEvents precentC3 As System.Windows.Forms.Label
    Friend WithEvents U2A As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents precent2A8 As System.Windows.Forms.Label
    Friend WithEvents precent2A7 As System.Windows.Forms.Label
    Friend WithEvents precent2A9 As System.Windows.Forms.Label
    Friend WithEvents precent2A0 As System.Windows.Forms.Label
    Friend WithEvents precent2A10 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents precent2A6 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents precent2A5 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents precent2A4 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents precent2A1 As System.Windows.Forms.Label
    Friend WithEvents precent2A2 As System.Windows.Forms.Label
    Friend WithEvents precent2A3 As System.Windows.Forms.Label
    Friend WithEvents U2B As System.Windows.Forms.GroupBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents precent2B8 As System.Windows.Forms.Label
    Friend WithEvents precent2B7 As System.Windows.Forms.Label
    Friend WithEvents precent2B9 As System.Windows.Forms.Label
    Friend WithEvents precent2B0 As System.Windows.Forms.Label
    Friend WithEvents precent2B10 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents precent2B6 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents precent2B5 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents precent2B4 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents precent2B1 As System.Windows.Forms.Label
    Friend WithEvents precent2B2 As System.Windows.Forms.Label
    Friend WithEvents precent2B3 As System.Windows.Forms.Label
    Friend WithEvents U2C As System.Windows.Forms.GroupBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents precent2C8 As System.Windows.Forms.Label
    Friend WithEvents precent2C7 As System.Windows.Forms.Label
    Friend WithEvents precent2C9 As System.Windows.Forms.Label
    Friend WithEvents precent2C0 As System.Windows.Forms.Label
    Friend WithEvents precent2C10 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents precent2C6 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents precent2C5 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents precent2C4 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents precent2C1 As System.Windows.Forms.Label
    Friend WithEvents precent2C2 As System.Windows.Forms.Label
    Friend WithEvents precent2C3 As System.Windows.Forms.Label
    Friend WithEvents iA As System.Windows.Forms.GroupBox
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents precent3A8 As System.Windows.Forms.Label
    Friend WithEvents precent3A7 As System.Windows.Forms.Label
    Friend WithEvents precent3A9 As System.Windows.Forms.Label
    Friend WithEvents precent3A0 As System.Windows.Forms.Label
    Friend WithEvents precent3A10 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents precent3A6 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents precent3A5 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents precent3A4 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents precent3A1 As System.Windows.Forms.Label
    Friend WithEvents precent3A2 As System.Windows.Forms.Label
    Friend WithEvents precent3A3 As System.Windows.Forms.Label
    Friend WithEvents iB As System.Windows.Forms.GroupBox
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents precent3B8 As System.Windows.Forms.Label
    Friend WithEvents precent3B7 As System.Windows.Forms.Label
    Friend WithEvents precent3B9 As System.Windows.Forms.Label
    Friend WithEvents precent3B0 As System.Windows.Forms.Label
    Friend WithEvents precent3B10 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents precent3B6 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents precent3B5 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents precent3B4 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents precent3B1 As System.Windows.Forms.Label
    Friend WithEvents precent3B2 As System.Windows.Forms.Label
    Friend WithEvents precent3B3 As System.Windows.Forms.Label
    Friend WithEvents iC As System.Windows.Forms.GroupBox
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents precent3C8 As System.Windows.Forms.Label
    Friend WithEvents precent3C7 As System.Windows.Forms.Label
    Friend WithEvents precent3C9 As System.Windows.Forms.Label
    Friend WithEvents precent3C0 As System.Windows.Forms.Label
    Friend WithEvents precent3C10 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents precent3C6 As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents precent3C5 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents precent3C4 As System.Windows.Forms.Label
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents Label197 As System.Windows.Forms.Label
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents precent3C1 As System.Windows.Forms.Label
    Friend WithEvents precent3C2 As System.Windows.Forms.Label
    Friend WithEvents precent3C3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    'Form overrides dispose to clean up the component list.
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


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.U1A = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.precentA8 = New System.Windows.Forms.Label
        Me.precentA7 = New System.Windows.Forms.Label
        Me.precentA9 = New System.Windows.Forms.Label
        Me.precentA0 = New System.Windows.Forms.Label
        Me.precentA10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.precentA6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.precentA5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.precentA4 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.precentA1 = New System.Windows.Forms.Label
        Me.precentA2 = New System.Windows.Forms.Label
        Me.precentA3 = New System.Windows.Forms.Label
        Me.U1B = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.precentB8 = New System.Windows.Forms.Label
        Me.precentB7 = New System.Windows.Forms.Label
        Me.precentB9 = New System.Windows.Forms.Label
        Me.precentB0 = New System.Windows.Forms.Label
        Me.precentB10 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.precentB6 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.precentB5 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.precentB4 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.precentB1 = New System.Windows.Forms.Label
        Me.precentB2 = New System.Windows.Forms.Label
        Me.precentB3 = New System.Windows.Forms.Label
        Me.U1C = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.precentC8 = New System.Windows.Forms.Label
        Me.precentC7 = New System.Windows.Forms.Label
        Me.precentC9 = New System.Windows.Forms.Label
        Me.precentC0 = New System.Windows.Forms.Label
        Me.precentC10 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.precentC6 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.precentC5 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.precentC4 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.precentC1 = New System.Windows.Forms.Label
        Me.precentC2 = New System.Windows.Forms.Label
        Me.precentC3 = New System.Windows.Forms.Label
        Me.U2A = New System.Windows.Forms.GroupBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.precent2A8 = New System.Windows.Forms.Label
        Me.precent2A7 = New System.Windows.Forms.Label
        Me.precent2A9 = New System.Windows.Forms.Label
        Me.precent2A0 = New System.Windows.Forms.Label
        Me.precent2A10 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.precent2A6 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.precent2A5 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.precent2A4 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.precent2A1 = New System.Windows.Forms.Label
        Me.precent2A2 = New System.Windows.Forms.Label
        Me.precent2A3 = New System.Windows.Forms.Label
        Me.U2B = New System.Windows.Forms.GroupBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.precent2B8 = New System.Windows.Forms.Label
        Me.precent2B7 = New System.Windows.Forms.Label
        Me.precent2B9 = New System.Windows.Forms.Label
        Me.precent2B0 = New System.Windows.Forms.Label
        Me.precent2B10 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.precent2B6 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.precent2B5 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.precent2B4 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.precent2B1 = New System.Windows.Forms.Label
        Me.precent2B2 = New System.Windows.Forms.Label
        Me.precent2B3 = New System.Windows.Forms.Label
        Me.U2C = New System.Windows.Forms.GroupBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.precent2C8 = New System.Windows.Forms.Label
        Me.precent2C7 = New System.Windows.Forms.Label
        Me.precent2C9 = New System.Windows.Forms.Label
        Me.precent2C0 = New System.Windows.Forms.Label
        Me.precent2C10 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.precent2C6 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.precent2C5 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.precent2C4 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.precent2C1 = New System.Windows.Forms.Label
        Me.precent2C2 = New System.Windows.Forms.Label
        Me.precent2C3 = New System.Windows.Forms.Label
        Me.iA = New System.Windows.Forms.GroupBox
        Me.Label129 = New System.Windows.Forms.Label
        Me.precent3A8 = New System.Windows.Forms.Label
        Me.precent3A7 = New System.Windows.Forms.Label
        Me.precent3A9 = New System.Windows.Forms.Label
        Me.precent3A0 = New System.Windows.Forms.Label
        Me.precent3A10 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label137 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.Label139 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.precent3A6 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.precent3A5 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.precent3A4 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.precent3A1 = New System.Windows.Forms.Label
        Me.precent3A2 = New System.Windows.Forms.Label
        Me.precent3A3 = New System.Windows.Forms.Label
        Me.iB = New System.Windows.Forms.GroupBox
        Me.Label154 = New System.Windows.Forms.Label
        Me.precent3B8 = New System.Windows.Forms.Label
        Me.precent3B7 = New System.Windows.Forms.Label
        Me.precent3B9 = New System.Windows.Forms.Label
        Me.precent3B0 = New System.Windows.Forms.Label
        Me.precent3B10 = New System.Windows.Forms.Label
        Me.Label160 = New System.Windows.Forms.Label
        Me.Label161 = New System.Windows.Forms.Label
        Me.Label162 = New System.Windows.Forms.Label
        Me.Label163 = New System.Windows.Forms.Label
        Me.Label164 = New System.Windows.Forms.Label
        Me.Label165 = New System.Windows.Forms.Label
        Me.precent3B6 = New System.Windows.Forms.Label
        Me.Label167 = New System.Windows.Forms.Label
        Me.precent3B5 = New System.Windows.Forms.Label
        Me.Label169 = New System.Windows.Forms.Label
        Me.precent3B4 = New System.Windows.Forms.Label
        Me.Label171 = New System.Windows.Forms.Label
        Me.Label172 = New System.Windows.Forms.Label
        Me.Label173 = New System.Windows.Forms.Label
        Me.Label174 = New System.Windows.Forms.Label
        Me.Label175 = New System.Windows.Forms.Label
        Me.precent3B1 = New System.Windows.Forms.Label
        Me.precent3B2 = New System.Windows.Forms.Label
        Me.precent3B3 = New System.Windows.Forms.Label
        Me.iC = New System.Windows.Forms.GroupBox
        Me.Label179 = New System.Windows.Forms.Label
        Me.precent3C8 = New System.Windows.Forms.Label
        Me.precent3C7 = New System.Windows.Forms.Label
        Me.precent3C9 = New System.Windows.Forms.Label
        Me.precent3C0 = New System.Windows.Forms.Label
        Me.precent3C10 = New System.Windows.Forms.Label
        Me.Label185 = New System.Windows.Forms.Label
        Me.Label186 = New System.Windows.Forms.Label
        Me.Label187 = New System.Windows.Forms.Label
        Me.Label188 = New System.Windows.Forms.Label
        Me.Label189 = New System.Windows.Forms.Label
        Me.Label190 = New System.Windows.Forms.Label
        Me.precent3C6 = New System.Windows.Forms.Label
        Me.Label192 = New System.Windows.Forms.Label
        Me.precent3C5 = New System.Windows.Forms.Label
        Me.Label194 = New System.Windows.Forms.Label
        Me.precent3C4 = New System.Windows.Forms.Label
        Me.Label196 = New System.Windows.Forms.Label
        Me.Label197 = New System.Windows.Forms.Label
        Me.Label198 = New System.Windows.Forms.Label
        Me.Label199 = New System.Windows.Forms.Label
        Me.Label200 = New System.Windows.Forms.Label
        Me.precent3C1 = New System.Windows.Forms.Label
        Me.precent3C2 = New System.Windows.Forms.Label
        Me.precent3C3 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.U1A.SuspendLayout()
        Me.U1B.SuspendLayout()
        Me.U1C.SuspendLayout()
        Me.U2A.SuspendLayout()
        Me.U2B.SuspendLayout()
        Me.U2C.SuspendLayout()
        Me.iA.SuspendLayout()
        Me.iB.SuspendLayout()
        Me.iC.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(816, 664)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox2.AutoSize = True
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(7, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(806, 630)
        Me.GroupBox2.TabIndex = 55
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "谐波分析"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.U1A)
        Me.FlowLayoutPanel1.Controls.Add(Me.U1B)
        Me.FlowLayoutPanel1.Controls.Add(Me.U1C)
        Me.FlowLayoutPanel1.Controls.Add(Me.U2A)
        Me.FlowLayoutPanel1.Controls.Add(Me.U2B)
        Me.FlowLayoutPanel1.Controls.Add(Me.U2C)
        Me.FlowLayoutPanel1.Controls.Add(Me.iA)
        Me.FlowLayoutPanel1.Controls.Add(Me.iB)
        Me.FlowLayoutPanel1.Controls.Add(Me.iC)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(11, 25)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(789, 580)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'U1A
        '
        Me.U1A.Controls.Add(Me.Label12)
        Me.U1A.Controls.Add(Me.precentA8)
        Me.U1A.Controls.Add(Me.precentA7)
        Me.U1A.Controls.Add(Me.precentA9)
        Me.U1A.Controls.Add(Me.precentA0)
        Me.U1A.Controls.Add(Me.precentA10)
        Me.U1A.Controls.Add(Me.Label8)
        Me.U1A.Controls.Add(Me.Label3)
        Me.U1A.Controls.Add(Me.Label2)
        Me.U1A.Controls.Add(Me.Label19)
        Me.U1A.Controls.Add(Me.Label13)
        Me.U1A.Controls.Add(Me.Label9)
        Me.U1A.Controls.Add(Me.precentA6)
        Me.U1A.Controls.Add(Me.Label5)
        Me.U1A.Controls.Add(Me.precentA5)
        Me.U1A.Controls.Add(Me.Label1)
        Me.U1A.Controls.Add(Me.precentA4)
        Me.U1A.Controls.Add(Me.Label14)
        Me.U1A.Controls.Add(Me.Label10)
        Me.U1A.Controls.Add(Me.Label11)
        Me.U1A.Controls.Add(Me.Label7)
        Me.U1A.Controls.Add(Me.Label6)
        Me.U1A.Controls.Add(Me.precentA1)
        Me.U1A.Controls.Add(Me.precentA2)
        Me.U1A.Controls.Add(Me.precentA3)
        Me.U1A.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.U1A.ForeColor = System.Drawing.Color.Blue
        Me.U1A.Location = New System.Drawing.Point(3, 3)
        Me.U1A.Name = "U1A"
        Me.U1A.Size = New System.Drawing.Size(256, 184)
        Me.U1A.TabIndex = 10
        Me.U1A.TabStop = False
        Me.U1A.Text = "U1-A"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(8, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(240, 1)
        Me.Label12.TabIndex = 52
        '
        'precentA8
        '
        Me.precentA8.BackColor = System.Drawing.Color.Khaki
        Me.precentA8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentA8.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentA8.ForeColor = System.Drawing.Color.Black
        Me.precentA8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentA8.Location = New System.Drawing.Point(125, 121)
        Me.precentA8.Name = "precentA8"
        Me.precentA8.Size = New System.Drawing.Size(57, 17)
        Me.precentA8.TabIndex = 51
        Me.precentA8.Text = "0.0"
        Me.precentA8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentA7
        '
        Me.precentA7.BackColor = System.Drawing.Color.Khaki
        Me.precentA7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentA7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentA7.ForeColor = System.Drawing.Color.Black
        Me.precentA7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentA7.Location = New System.Drawing.Point(64, 121)
        Me.precentA7.Name = "precentA7"
        Me.precentA7.Size = New System.Drawing.Size(57, 17)
        Me.precentA7.TabIndex = 34
        Me.precentA7.Text = "0.0"
        Me.precentA7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentA9
        '
        Me.precentA9.BackColor = System.Drawing.Color.Khaki
        Me.precentA9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentA9.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentA9.ForeColor = System.Drawing.Color.Black
        Me.precentA9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentA9.Location = New System.Drawing.Point(186, 121)
        Me.precentA9.Name = "precentA9"
        Me.precentA9.Size = New System.Drawing.Size(57, 17)
        Me.precentA9.TabIndex = 48
        Me.precentA9.Text = "0.0"
        Me.precentA9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentA0
        '
        Me.precentA0.BackColor = System.Drawing.Color.Khaki
        Me.precentA0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentA0.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentA0.ForeColor = System.Drawing.Color.Black
        Me.precentA0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentA0.Location = New System.Drawing.Point(64, 35)
        Me.precentA0.Name = "precentA0"
        Me.precentA0.Size = New System.Drawing.Size(57, 17)
        Me.precentA0.TabIndex = 40
        Me.precentA0.Text = "0.0"
        Me.precentA0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentA10
        '
        Me.precentA10.BackColor = System.Drawing.Color.Khaki
        Me.precentA10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentA10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentA10.ForeColor = System.Drawing.Color.Black
        Me.precentA10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentA10.Location = New System.Drawing.Point(64, 148)
        Me.precentA10.Name = "precentA10"
        Me.precentA10.Size = New System.Drawing.Size(57, 17)
        Me.precentA10.TabIndex = 40
        Me.precentA10.Text = "0.0"
        Me.precentA10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(247, 29)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1, 140)
        Me.Label8.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(57, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1, 139)
        Me.Label3.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(8, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1, 139)
        Me.Label2.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(8, 169)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(240, 1)
        Me.Label19.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(8, 142)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(240, 1)
        Me.Label13.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(8, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(240, 1)
        Me.Label9.TabIndex = 10
        '
        'precentA6
        '
        Me.precentA6.BackColor = System.Drawing.Color.Khaki
        Me.precentA6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentA6.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentA6.ForeColor = System.Drawing.Color.Black
        Me.precentA6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentA6.Location = New System.Drawing.Point(186, 92)
        Me.precentA6.Name = "precentA6"
        Me.precentA6.Size = New System.Drawing.Size(57, 17)
        Me.precentA6.TabIndex = 46
        Me.precentA6.Text = "0.0"
        Me.precentA6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(8, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(240, 1)
        Me.Label5.TabIndex = 10
        '
        'precentA5
        '
        Me.precentA5.BackColor = System.Drawing.Color.Khaki
        Me.precentA5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentA5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentA5.ForeColor = System.Drawing.Color.Black
        Me.precentA5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentA5.Location = New System.Drawing.Point(125, 92)
        Me.precentA5.Name = "precentA5"
        Me.precentA5.Size = New System.Drawing.Size(57, 17)
        Me.precentA5.TabIndex = 45
        Me.precentA5.Text = "0.0"
        Me.precentA5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(8, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 1)
        Me.Label1.TabIndex = 10
        '
        'precentA4
        '
        Me.precentA4.BackColor = System.Drawing.Color.Khaki
        Me.precentA4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentA4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentA4.ForeColor = System.Drawing.Color.Black
        Me.precentA4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentA4.Location = New System.Drawing.Point(64, 92)
        Me.precentA4.Name = "precentA4"
        Me.precentA4.Size = New System.Drawing.Size(57, 17)
        Me.precentA4.TabIndex = 44
        Me.precentA4.Text = "0.0"
        Me.precentA4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(10, 148)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 17)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "21"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(9, 121)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 17)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "15-19"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(9, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 17)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "9-13"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(10, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 17)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "THDu"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(8, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 17)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "3-7"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentA1
        '
        Me.precentA1.BackColor = System.Drawing.Color.Khaki
        Me.precentA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentA1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentA1.ForeColor = System.Drawing.Color.Black
        Me.precentA1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentA1.Location = New System.Drawing.Point(64, 63)
        Me.precentA1.Name = "precentA1"
        Me.precentA1.Size = New System.Drawing.Size(57, 17)
        Me.precentA1.TabIndex = 34
        Me.precentA1.Text = "0.0"
        Me.precentA1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentA2
        '
        Me.precentA2.BackColor = System.Drawing.Color.Khaki
        Me.precentA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentA2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentA2.ForeColor = System.Drawing.Color.Black
        Me.precentA2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentA2.Location = New System.Drawing.Point(125, 63)
        Me.precentA2.Name = "precentA2"
        Me.precentA2.Size = New System.Drawing.Size(57, 17)
        Me.precentA2.TabIndex = 36
        Me.precentA2.Text = "0.0"
        Me.precentA2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentA3
        '
        Me.precentA3.BackColor = System.Drawing.Color.Khaki
        Me.precentA3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentA3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentA3.ForeColor = System.Drawing.Color.Black
        Me.precentA3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentA3.Location = New System.Drawing.Point(186, 63)
        Me.precentA3.Name = "precentA3"
        Me.precentA3.Size = New System.Drawing.Size(57, 17)
        Me.precentA3.TabIndex = 38
        Me.precentA3.Text = "0.0"
        Me.precentA3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'U1B
        '
        Me.U1B.Controls.Add(Me.Label4)
        Me.U1B.Controls.Add(Me.precentB8)
        Me.U1B.Controls.Add(Me.precentB7)
        Me.U1B.Controls.Add(Me.precentB9)
        Me.U1B.Controls.Add(Me.precentB0)
        Me.U1B.Controls.Add(Me.precentB10)
        Me.U1B.Controls.Add(Me.Label21)
        Me.U1B.Controls.Add(Me.Label22)
        Me.U1B.Controls.Add(Me.Label23)
        Me.U1B.Controls.Add(Me.Label24)
        Me.U1B.Controls.Add(Me.Label25)
        Me.U1B.Controls.Add(Me.Label26)
        Me.U1B.Controls.Add(Me.precentB6)
        Me.U1B.Controls.Add(Me.Label28)
        Me.U1B.Controls.Add(Me.precentB5)
        Me.U1B.Controls.Add(Me.Label30)
        Me.U1B.Controls.Add(Me.precentB4)
        Me.U1B.Controls.Add(Me.Label32)
        Me.U1B.Controls.Add(Me.Label33)
        Me.U1B.Controls.Add(Me.Label34)
        Me.U1B.Controls.Add(Me.Label35)
        Me.U1B.Controls.Add(Me.Label36)
        Me.U1B.Controls.Add(Me.precentB1)
        Me.U1B.Controls.Add(Me.precentB2)
        Me.U1B.Controls.Add(Me.precentB3)
        Me.U1B.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.U1B.ForeColor = System.Drawing.Color.Blue
        Me.U1B.Location = New System.Drawing.Point(265, 3)
        Me.U1B.Name = "U1B"
        Me.U1B.Size = New System.Drawing.Size(256, 184)
        Me.U1B.TabIndex = 10
        Me.U1B.TabStop = False
        Me.U1B.Text = "U1-B"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(8, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(240, 1)
        Me.Label4.TabIndex = 52
        '
        'precentB8
        '
        Me.precentB8.BackColor = System.Drawing.Color.Khaki
        Me.precentB8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentB8.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentB8.ForeColor = System.Drawing.Color.Black
        Me.precentB8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentB8.Location = New System.Drawing.Point(125, 121)
        Me.precentB8.Name = "precentB8"
        Me.precentB8.Size = New System.Drawing.Size(57, 17)
        Me.precentB8.TabIndex = 51
        Me.precentB8.Text = "0.0"
        Me.precentB8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentB7
        '
        Me.precentB7.BackColor = System.Drawing.Color.Khaki
        Me.precentB7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentB7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentB7.ForeColor = System.Drawing.Color.Black
        Me.precentB7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentB7.Location = New System.Drawing.Point(64, 121)
        Me.precentB7.Name = "precentB7"
        Me.precentB7.Size = New System.Drawing.Size(57, 17)
        Me.precentB7.TabIndex = 34
        Me.precentB7.Text = "0.0"
        Me.precentB7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentB9
        '
        Me.precentB9.BackColor = System.Drawing.Color.Khaki
        Me.precentB9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentB9.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentB9.ForeColor = System.Drawing.Color.Black
        Me.precentB9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentB9.Location = New System.Drawing.Point(186, 121)
        Me.precentB9.Name = "precentB9"
        Me.precentB9.Size = New System.Drawing.Size(57, 17)
        Me.precentB9.TabIndex = 48
        Me.precentB9.Text = "0.0"
        Me.precentB9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentB0
        '
        Me.precentB0.BackColor = System.Drawing.Color.Khaki
        Me.precentB0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentB0.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentB0.ForeColor = System.Drawing.Color.Black
        Me.precentB0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentB0.Location = New System.Drawing.Point(64, 35)
        Me.precentB0.Name = "precentB0"
        Me.precentB0.Size = New System.Drawing.Size(57, 17)
        Me.precentB0.TabIndex = 40
        Me.precentB0.Text = "0.0"
        Me.precentB0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentB10
        '
        Me.precentB10.BackColor = System.Drawing.Color.Khaki
        Me.precentB10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentB10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentB10.ForeColor = System.Drawing.Color.Black
        Me.precentB10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentB10.Location = New System.Drawing.Point(64, 148)
        Me.precentB10.Name = "precentB10"
        Me.precentB10.Size = New System.Drawing.Size(57, 17)
        Me.precentB10.TabIndex = 40
        Me.precentB10.Text = "0.0"
        Me.precentB10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(247, 29)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(1, 140)
        Me.Label21.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(57, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(1, 139)
        Me.Label22.TabIndex = 10
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(8, 30)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(1, 139)
        Me.Label23.TabIndex = 10
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(8, 169)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(240, 1)
        Me.Label24.TabIndex = 10
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(8, 142)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(240, 1)
        Me.Label25.TabIndex = 10
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(8, 114)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(240, 1)
        Me.Label26.TabIndex = 10
        '
        'precentB6
        '
        Me.precentB6.BackColor = System.Drawing.Color.Khaki
        Me.precentB6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentB6.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentB6.ForeColor = System.Drawing.Color.Black
        Me.precentB6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentB6.Location = New System.Drawing.Point(186, 92)
        Me.precentB6.Name = "precentB6"
        Me.precentB6.Size = New System.Drawing.Size(57, 17)
        Me.precentB6.TabIndex = 46
        Me.precentB6.Text = "0.0"
        Me.precentB6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(8, 85)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(240, 1)
        Me.Label28.TabIndex = 10
        '
        'precentB5
        '
        Me.precentB5.BackColor = System.Drawing.Color.Khaki
        Me.precentB5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentB5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentB5.ForeColor = System.Drawing.Color.Black
        Me.precentB5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentB5.Location = New System.Drawing.Point(125, 92)
        Me.precentB5.Name = "precentB5"
        Me.precentB5.Size = New System.Drawing.Size(57, 17)
        Me.precentB5.TabIndex = 45
        Me.precentB5.Text = "0.0"
        Me.precentB5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(8, 56)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(240, 1)
        Me.Label30.TabIndex = 10
        '
        'precentB4
        '
        Me.precentB4.BackColor = System.Drawing.Color.Khaki
        Me.precentB4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentB4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentB4.ForeColor = System.Drawing.Color.Black
        Me.precentB4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentB4.Location = New System.Drawing.Point(64, 92)
        Me.precentB4.Name = "precentB4"
        Me.precentB4.Size = New System.Drawing.Size(57, 17)
        Me.precentB4.TabIndex = 44
        Me.precentB4.Text = "0.0"
        Me.precentB4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label32.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(10, 148)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(47, 17)
        Me.Label32.TabIndex = 33
        Me.Label32.Tag = ""
        Me.Label32.Text = "21"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label33.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(9, 121)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 17)
        Me.Label33.TabIndex = 33
        Me.Label33.Tag = ""
        Me.Label33.Text = "15-19"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label34.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(9, 93)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 17)
        Me.Label34.TabIndex = 33
        Me.Label34.Tag = ""
        Me.Label34.Text = "9-13"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label35.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(10, 35)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(46, 17)
        Me.Label35.TabIndex = 33
        Me.Label35.Tag = ""
        Me.Label35.Text = "THDu"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label36.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(8, 63)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 17)
        Me.Label36.TabIndex = 33
        Me.Label36.Tag = ""
        Me.Label36.Text = "3-7"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentB1
        '
        Me.precentB1.BackColor = System.Drawing.Color.Khaki
        Me.precentB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentB1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentB1.ForeColor = System.Drawing.Color.Black
        Me.precentB1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentB1.Location = New System.Drawing.Point(64, 63)
        Me.precentB1.Name = "precentB1"
        Me.precentB1.Size = New System.Drawing.Size(57, 17)
        Me.precentB1.TabIndex = 34
        Me.precentB1.Text = "0.0"
        Me.precentB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentB2
        '
        Me.precentB2.BackColor = System.Drawing.Color.Khaki
        Me.precentB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentB2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentB2.ForeColor = System.Drawing.Color.Black
        Me.precentB2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentB2.Location = New System.Drawing.Point(125, 63)
        Me.precentB2.Name = "precentB2"
        Me.precentB2.Size = New System.Drawing.Size(57, 17)
        Me.precentB2.TabIndex = 36
        Me.precentB2.Text = "0.0"
        Me.precentB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentB3
        '
        Me.precentB3.BackColor = System.Drawing.Color.Khaki
        Me.precentB3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentB3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentB3.ForeColor = System.Drawing.Color.Black
        Me.precentB3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentB3.Location = New System.Drawing.Point(186, 63)
        Me.precentB3.Name = "precentB3"
        Me.precentB3.Size = New System.Drawing.Size(57, 17)
        Me.precentB3.TabIndex = 38
        Me.precentB3.Text = "0.0"
        Me.precentB3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'U1C
        '
        Me.U1C.Controls.Add(Me.Label15)
        Me.U1C.Controls.Add(Me.precentC8)
        Me.U1C.Controls.Add(Me.precentC7)
        Me.U1C.Controls.Add(Me.precentC9)
        Me.U1C.Controls.Add(Me.precentC0)
        Me.U1C.Controls.Add(Me.precentC10)
        Me.U1C.Controls.Add(Me.Label29)
        Me.U1C.Controls.Add(Me.Label31)
        Me.U1C.Controls.Add(Me.Label37)
        Me.U1C.Controls.Add(Me.Label38)
        Me.U1C.Controls.Add(Me.Label39)
        Me.U1C.Controls.Add(Me.Label40)
        Me.U1C.Controls.Add(Me.precentC6)
        Me.U1C.Controls.Add(Me.Label42)
        Me.U1C.Controls.Add(Me.precentC5)
        Me.U1C.Controls.Add(Me.Label44)
        Me.U1C.Controls.Add(Me.precentC4)
        Me.U1C.Controls.Add(Me.Label46)
        Me.U1C.Controls.Add(Me.Label47)
        Me.U1C.Controls.Add(Me.Label48)
        Me.U1C.Controls.Add(Me.Label49)
        Me.U1C.Controls.Add(Me.Label50)
        Me.U1C.Controls.Add(Me.precentC1)
        Me.U1C.Controls.Add(Me.precentC2)
        Me.U1C.Controls.Add(Me.precentC3)
        Me.U1C.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.U1C.ForeColor = System.Drawing.Color.Blue
        Me.U1C.Location = New System.Drawing.Point(527, 3)
        Me.U1C.Name = "U1C"
        Me.U1C.Size = New System.Drawing.Size(256, 184)
        Me.U1C.TabIndex = 10
        Me.U1C.TabStop = False
        Me.U1C.Text = "U1-C"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(8, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(240, 1)
        Me.Label15.TabIndex = 52
        '
        'precentC8
        '
        Me.precentC8.BackColor = System.Drawing.Color.Khaki
        Me.precentC8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentC8.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentC8.ForeColor = System.Drawing.Color.Black
        Me.precentC8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentC8.Location = New System.Drawing.Point(125, 121)
        Me.precentC8.Name = "precentC8"
        Me.precentC8.Size = New System.Drawing.Size(57, 17)
        Me.precentC8.TabIndex = 51
        Me.precentC8.Text = "0.0"
        Me.precentC8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentC7
        '
        Me.precentC7.BackColor = System.Drawing.Color.Khaki
        Me.precentC7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentC7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentC7.ForeColor = System.Drawing.Color.Black
        Me.precentC7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentC7.Location = New System.Drawing.Point(64, 121)
        Me.precentC7.Name = "precentC7"
        Me.precentC7.Size = New System.Drawing.Size(57, 17)
        Me.precentC7.TabIndex = 34
        Me.precentC7.Text = "0.0"
        Me.precentC7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentC9
        '
        Me.precentC9.BackColor = System.Drawing.Color.Khaki
        Me.precentC9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentC9.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentC9.ForeColor = System.Drawing.Color.Black
        Me.precentC9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentC9.Location = New System.Drawing.Point(186, 121)
        Me.precentC9.Name = "precentC9"
        Me.precentC9.Size = New System.Drawing.Size(57, 17)
        Me.precentC9.TabIndex = 48
        Me.precentC9.Text = "0.0"
        Me.precentC9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentC0
        '
        Me.precentC0.BackColor = System.Drawing.Color.Khaki
        Me.precentC0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentC0.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentC0.ForeColor = System.Drawing.Color.Black
        Me.precentC0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentC0.Location = New System.Drawing.Point(64, 35)
        Me.precentC0.Name = "precentC0"
        Me.precentC0.Size = New System.Drawing.Size(57, 17)
        Me.precentC0.TabIndex = 40
        Me.precentC0.Text = "0.0"
        Me.precentC0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentC10
        '
        Me.precentC10.BackColor = System.Drawing.Color.Khaki
        Me.precentC10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentC10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentC10.ForeColor = System.Drawing.Color.Black
        Me.precentC10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentC10.Location = New System.Drawing.Point(64, 148)
        Me.precentC10.Name = "precentC10"
        Me.precentC10.Size = New System.Drawing.Size(57, 17)
        Me.precentC10.TabIndex = 40
        Me.precentC10.Text = "0.0"
        Me.precentC10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(247, 29)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(1, 140)
        Me.Label29.TabIndex = 10
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(57, 30)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(1, 139)
        Me.Label31.TabIndex = 10
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(8, 30)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(1, 139)
        Me.Label37.TabIndex = 10
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(8, 169)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(240, 1)
        Me.Label38.TabIndex = 10
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(8, 142)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(240, 1)
        Me.Label39.TabIndex = 10
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(8, 114)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(240, 1)
        Me.Label40.TabIndex = 10
        '
        'precentC6
        '
        Me.precentC6.BackColor = System.Drawing.Color.Khaki
        Me.precentC6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentC6.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentC6.ForeColor = System.Drawing.Color.Black
        Me.precentC6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentC6.Location = New System.Drawing.Point(186, 92)
        Me.precentC6.Name = "precentC6"
        Me.precentC6.Size = New System.Drawing.Size(57, 17)
        Me.precentC6.TabIndex = 46
        Me.precentC6.Text = "0.0"
        Me.precentC6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(8, 85)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(240, 1)
        Me.Label42.TabIndex = 10
        '
        'precentC5
        '
        Me.precentC5.BackColor = System.Drawing.Color.Khaki
        Me.precentC5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentC5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentC5.ForeColor = System.Drawing.Color.Black
        Me.precentC5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentC5.Location = New System.Drawing.Point(125, 92)
        Me.precentC5.Name = "precentC5"
        Me.precentC5.Size = New System.Drawing.Size(57, 17)
        Me.precentC5.TabIndex = 45
        Me.precentC5.Text = "0.0"
        Me.precentC5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(8, 56)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(240, 1)
        Me.Label44.TabIndex = 10
        '
        'precentC4
        '
        Me.precentC4.BackColor = System.Drawing.Color.Khaki
        Me.precentC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentC4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentC4.ForeColor = System.Drawing.Color.Black
        Me.precentC4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentC4.Location = New System.Drawing.Point(64, 92)
        Me.precentC4.Name = "precentC4"
        Me.precentC4.Size = New System.Drawing.Size(57, 17)
        Me.precentC4.TabIndex = 44
        Me.precentC4.Text = "0.0"
        Me.precentC4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label46.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(10, 148)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(48, 17)
        Me.Label46.TabIndex = 33
        Me.Label46.Text = "21"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label47.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(9, 121)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(48, 17)
        Me.Label47.TabIndex = 33
        Me.Label47.Text = "15-19"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label48.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(9, 93)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(48, 17)
        Me.Label48.TabIndex = 33
        Me.Label48.Text = "9-13"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label49.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(10, 35)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(46, 17)
        Me.Label49.TabIndex = 33
        Me.Label49.Text = "THDu"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label50.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(8, 63)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(48, 17)
        Me.Label50.TabIndex = 33
        Me.Label50.Text = "3-7"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentC1
        '
        Me.precentC1.BackColor = System.Drawing.Color.Khaki
        Me.precentC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentC1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentC1.ForeColor = System.Drawing.Color.Black
        Me.precentC1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentC1.Location = New System.Drawing.Point(64, 63)
        Me.precentC1.Name = "precentC1"
        Me.precentC1.Size = New System.Drawing.Size(57, 17)
        Me.precentC1.TabIndex = 34
        Me.precentC1.Text = "0.0"
        Me.precentC1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentC2
        '
        Me.precentC2.BackColor = System.Drawing.Color.Khaki
        Me.precentC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentC2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentC2.ForeColor = System.Drawing.Color.Black
        Me.precentC2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentC2.Location = New System.Drawing.Point(125, 63)
        Me.precentC2.Name = "precentC2"
        Me.precentC2.Size = New System.Drawing.Size(57, 17)
        Me.precentC2.TabIndex = 36
        Me.precentC2.Text = "0.0"
        Me.precentC2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precentC3
        '
        Me.precentC3.BackColor = System.Drawing.Color.Khaki
        Me.precentC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precentC3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precentC3.ForeColor = System.Drawing.Color.Black
        Me.precentC3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precentC3.Location = New System.Drawing.Point(186, 63)
        Me.precentC3.Name = "precentC3"
        Me.precentC3.Size = New System.Drawing.Size(57, 17)
        Me.precentC3.TabIndex = 38
        Me.precentC3.Text = "0.0"
        Me.precentC3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'U2A
        '
        Me.U2A.Controls.Add(Me.Label54)
        Me.U2A.Controls.Add(Me.precent2A8)
        Me.U2A.Controls.Add(Me.precent2A7)
        Me.U2A.Controls.Add(Me.precent2A9)
        Me.U2A.Controls.Add(Me.precent2A0)
        Me.U2A.Controls.Add(Me.precent2A10)
        Me.U2A.Controls.Add(Me.Label60)
        Me.U2A.Controls.Add(Me.Label61)
        Me.U2A.Controls.Add(Me.Label62)
        Me.U2A.Controls.Add(Me.Label63)
        Me.U2A.Controls.Add(Me.Label64)
        Me.U2A.Controls.Add(Me.Label65)
        Me.U2A.Controls.Add(Me.precent2A6)
        Me.U2A.Controls.Add(Me.Label67)
        Me.U2A.Controls.Add(Me.precent2A5)
        Me.U2A.Controls.Add(Me.Label69)
        Me.U2A.Controls.Add(Me.precent2A4)
        Me.U2A.Controls.Add(Me.Label71)
        Me.U2A.Controls.Add(Me.Label72)
        Me.U2A.Controls.Add(Me.Label73)
        Me.U2A.Controls.Add(Me.Label74)
        Me.U2A.Controls.Add(Me.Label75)
        Me.U2A.Controls.Add(Me.precent2A1)
        Me.U2A.Controls.Add(Me.precent2A2)
        Me.U2A.Controls.Add(Me.precent2A3)
        Me.U2A.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.U2A.ForeColor = System.Drawing.Color.Blue
        Me.U2A.Location = New System.Drawing.Point(3, 193)
        Me.U2A.Name = "U2A"
        Me.U2A.Size = New System.Drawing.Size(256, 184)
        Me.U2A.TabIndex = 10
        Me.U2A.TabStop = False
        Me.U2A.Text = "U2-A"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(8, 29)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(240, 1)
        Me.Label54.TabIndex = 52
        '
        'precent2A8
        '
        Me.precent2A8.BackColor = System.Drawing.Color.Khaki
        Me.precent2A8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2A8.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2A8.ForeColor = System.Drawing.Color.Black
        Me.precent2A8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2A8.Location = New System.Drawing.Point(125, 121)
        Me.precent2A8.Name = "precent2A8"
        Me.precent2A8.Size = New System.Drawing.Size(57, 17)
        Me.precent2A8.TabIndex = 51
        Me.precent2A8.Text = "0.0"
        Me.precent2A8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2A7
        '
        Me.precent2A7.BackColor = System.Drawing.Color.Khaki
        Me.precent2A7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2A7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2A7.ForeColor = System.Drawing.Color.Black
        Me.precent2A7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2A7.Location = New System.Drawing.Point(64, 121)
        Me.precent2A7.Name = "precent2A7"
        Me.precent2A7.Size = New System.Drawing.Size(57, 17)
        Me.precent2A7.TabIndex = 34
        Me.precent2A7.Text = "0.0"
        Me.precent2A7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2A9
        '
        Me.precent2A9.BackColor = System.Drawing.Color.Khaki
        Me.precent2A9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2A9.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2A9.ForeColor = System.Drawing.Color.Black
        Me.precent2A9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2A9.Location = New System.Drawing.Point(186, 121)
        Me.precent2A9.Name = "precent2A9"
        Me.precent2A9.Size = New System.Drawing.Size(57, 17)
        Me.precent2A9.TabIndex = 48
        Me.precent2A9.Text = "0.0"
        Me.precent2A9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2A0
        '
        Me.precent2A0.BackColor = System.Drawing.Color.Khaki
        Me.precent2A0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2A0.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2A0.ForeColor = System.Drawing.Color.Black
        Me.precent2A0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2A0.Location = New System.Drawing.Point(64, 35)
        Me.precent2A0.Name = "precent2A0"
        Me.precent2A0.Size = New System.Drawing.Size(57, 17)
        Me.precent2A0.TabIndex = 40
        Me.precent2A0.Text = "0.0"
        Me.precent2A0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2A10
        '
        Me.precent2A10.BackColor = System.Drawing.Color.Khaki
        Me.precent2A10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2A10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2A10.ForeColor = System.Drawing.Color.Black
        Me.precent2A10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2A10.Location = New System.Drawing.Point(64, 148)
        Me.precent2A10.Name = "precent2A10"
        Me.precent2A10.Size = New System.Drawing.Size(57, 17)
        Me.precent2A10.TabIndex = 40
        Me.precent2A10.Text = "0.0"
        Me.precent2A10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(247, 29)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(1, 140)
        Me.Label60.TabIndex = 10
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(57, 30)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(1, 139)
        Me.Label61.TabIndex = 10
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label62.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(8, 30)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(1, 139)
        Me.Label62.TabIndex = 10
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(8, 169)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(240, 1)
        Me.Label63.TabIndex = 10
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label64.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(8, 142)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(240, 1)
        Me.Label64.TabIndex = 10
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(8, 114)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(240, 1)
        Me.Label65.TabIndex = 10
        '
        'precent2A6
        '
        Me.precent2A6.BackColor = System.Drawing.Color.Khaki
        Me.precent2A6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2A6.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2A6.ForeColor = System.Drawing.Color.Black
        Me.precent2A6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2A6.Location = New System.Drawing.Point(186, 92)
        Me.precent2A6.Name = "precent2A6"
        Me.precent2A6.Size = New System.Drawing.Size(57, 17)
        Me.precent2A6.TabIndex = 46
        Me.precent2A6.Text = "0.0"
        Me.precent2A6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label67.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(8, 85)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(240, 1)
        Me.Label67.TabIndex = 10
        '
        'precent2A5
        '
        Me.precent2A5.BackColor = System.Drawing.Color.Khaki
        Me.precent2A5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2A5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2A5.ForeColor = System.Drawing.Color.Black
        Me.precent2A5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2A5.Location = New System.Drawing.Point(125, 92)
        Me.precent2A5.Name = "precent2A5"
        Me.precent2A5.Size = New System.Drawing.Size(57, 17)
        Me.precent2A5.TabIndex = 45
        Me.precent2A5.Text = "0.0"
        Me.precent2A5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label69.Location = New System.Drawing.Point(8, 56)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(240, 1)
        Me.Label69.TabIndex = 10
        '
        'precent2A4
        '
        Me.precent2A4.BackColor = System.Drawing.Color.Khaki
        Me.precent2A4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2A4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2A4.ForeColor = System.Drawing.Color.Black
        Me.precent2A4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2A4.Location = New System.Drawing.Point(64, 92)
        Me.precent2A4.Name = "precent2A4"
        Me.precent2A4.Size = New System.Drawing.Size(57, 17)
        Me.precent2A4.TabIndex = 44
        Me.precent2A4.Text = "0.0"
        Me.precent2A4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label71.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(10, 148)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(48, 17)
        Me.Label71.TabIndex = 33
        Me.Label71.Text = "21"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label72.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(9, 121)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(48, 17)
        Me.Label72.TabIndex = 33
        Me.Label72.Text = "15-19"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label73.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label73.Location = New System.Drawing.Point(9, 93)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(48, 17)
        Me.Label73.TabIndex = 33
        Me.Label73.Text = "9-13"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label74.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(10, 35)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(46, 17)
        Me.Label74.TabIndex = 33
        Me.Label74.Text = "THDu"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label75.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(8, 63)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(48, 17)
        Me.Label75.TabIndex = 33
        Me.Label75.Text = "3-7"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2A1
        '
        Me.precent2A1.BackColor = System.Drawing.Color.Khaki
        Me.precent2A1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2A1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2A1.ForeColor = System.Drawing.Color.Black
        Me.precent2A1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2A1.Location = New System.Drawing.Point(64, 63)
        Me.precent2A1.Name = "precent2A1"
        Me.precent2A1.Size = New System.Drawing.Size(57, 17)
        Me.precent2A1.TabIndex = 34
        Me.precent2A1.Text = "0.0"
        Me.precent2A1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2A2
        '
        Me.precent2A2.BackColor = System.Drawing.Color.Khaki
        Me.precent2A2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2A2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2A2.ForeColor = System.Drawing.Color.Black
        Me.precent2A2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2A2.Location = New System.Drawing.Point(125, 63)
        Me.precent2A2.Name = "precent2A2"
        Me.precent2A2.Size = New System.Drawing.Size(57, 17)
        Me.precent2A2.TabIndex = 36
        Me.precent2A2.Text = "0.0"
        Me.precent2A2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2A3
        '
        Me.precent2A3.BackColor = System.Drawing.Color.Khaki
        Me.precent2A3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2A3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2A3.ForeColor = System.Drawing.Color.Black
        Me.precent2A3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2A3.Location = New System.Drawing.Point(186, 63)
        Me.precent2A3.Name = "precent2A3"
        Me.precent2A3.Size = New System.Drawing.Size(57, 17)
        Me.precent2A3.TabIndex = 38
        Me.precent2A3.Text = "0.0"
        Me.precent2A3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'U2B
        '
        Me.U2B.Controls.Add(Me.Label79)
        Me.U2B.Controls.Add(Me.precent2B8)
        Me.U2B.Controls.Add(Me.precent2B7)
        Me.U2B.Controls.Add(Me.precent2B9)
        Me.U2B.Controls.Add(Me.precent2B0)
        Me.U2B.Controls.Add(Me.precent2B10)
        Me.U2B.Controls.Add(Me.Label85)
        Me.U2B.Controls.Add(Me.Label86)
        Me.U2B.Controls.Add(Me.Label87)
        Me.U2B.Controls.Add(Me.Label88)
        Me.U2B.Controls.Add(Me.Label89)
        Me.U2B.Controls.Add(Me.Label90)
        Me.U2B.Controls.Add(Me.precent2B6)
        Me.U2B.Controls.Add(Me.Label92)
        Me.U2B.Controls.Add(Me.precent2B5)
        Me.U2B.Controls.Add(Me.Label94)
        Me.U2B.Controls.Add(Me.precent2B4)
        Me.U2B.Controls.Add(Me.Label96)
        Me.U2B.Controls.Add(Me.Label97)
        Me.U2B.Controls.Add(Me.Label98)
        Me.U2B.Controls.Add(Me.Label99)
        Me.U2B.Controls.Add(Me.Label100)
        Me.U2B.Controls.Add(Me.precent2B1)
        Me.U2B.Controls.Add(Me.precent2B2)
        Me.U2B.Controls.Add(Me.precent2B3)
        Me.U2B.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.U2B.ForeColor = System.Drawing.Color.Blue
        Me.U2B.Location = New System.Drawing.Point(265, 193)
        Me.U2B.Name = "U2B"
        Me.U2B.Size = New System.Drawing.Size(256, 184)
        Me.U2B.TabIndex = 10
        Me.U2B.TabStop = False
        Me.U2B.Text = "U2-B"
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label79.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label79.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label79.Location = New System.Drawing.Point(8, 29)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(240, 1)
        Me.Label79.TabIndex = 52
        '
        'precent2B8
        '
        Me.precent2B8.BackColor = System.Drawing.Color.Khaki
        Me.precent2B8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2B8.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2B8.ForeColor = System.Drawing.Color.Black
        Me.precent2B8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2B8.Location = New System.Drawing.Point(125, 121)
        Me.precent2B8.Name = "precent2B8"
        Me.precent2B8.Size = New System.Drawing.Size(57, 17)
        Me.precent2B8.TabIndex = 51
        Me.precent2B8.Text = "0.0"
        Me.precent2B8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2B7
        '
        Me.precent2B7.BackColor = System.Drawing.Color.Khaki
        Me.precent2B7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2B7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2B7.ForeColor = System.Drawing.Color.Black
        Me.precent2B7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2B7.Location = New System.Drawing.Point(64, 121)
        Me.precent2B7.Name = "precent2B7"
        Me.precent2B7.Size = New System.Drawing.Size(57, 17)
        Me.precent2B7.TabIndex = 34
        Me.precent2B7.Text = "0.0"
        Me.precent2B7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2B9
        '
        Me.precent2B9.BackColor = System.Drawing.Color.Khaki
        Me.precent2B9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2B9.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2B9.ForeColor = System.Drawing.Color.Black
        Me.precent2B9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2B9.Location = New System.Drawing.Point(186, 121)
        Me.precent2B9.Name = "precent2B9"
        Me.precent2B9.Size = New System.Drawing.Size(57, 17)
        Me.precent2B9.TabIndex = 48
        Me.precent2B9.Text = "0.0"
        Me.precent2B9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2B0
        '
        Me.precent2B0.BackColor = System.Drawing.Color.Khaki
        Me.precent2B0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2B0.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2B0.ForeColor = System.Drawing.Color.Black
        Me.precent2B0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2B0.Location = New System.Drawing.Point(64, 35)
        Me.precent2B0.Name = "precent2B0"
        Me.precent2B0.Size = New System.Drawing.Size(57, 17)
        Me.precent2B0.TabIndex = 40
        Me.precent2B0.Text = "0.0"
        Me.precent2B0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2B10
        '
        Me.precent2B10.BackColor = System.Drawing.Color.Khaki
        Me.precent2B10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2B10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2B10.ForeColor = System.Drawing.Color.Black
        Me.precent2B10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2B10.Location = New System.Drawing.Point(64, 148)
        Me.precent2B10.Name = "precent2B10"
        Me.precent2B10.Size = New System.Drawing.Size(57, 17)
        Me.precent2B10.TabIndex = 40
        Me.precent2B10.Text = "0.0"
        Me.precent2B10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label85.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(247, 29)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(1, 140)
        Me.Label85.TabIndex = 10
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label86.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label86.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label86.Location = New System.Drawing.Point(57, 30)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(1, 139)
        Me.Label86.TabIndex = 10
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label87.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label87.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label87.Location = New System.Drawing.Point(8, 30)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(1, 139)
        Me.Label87.TabIndex = 10
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label88.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label88.Location = New System.Drawing.Point(8, 169)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(240, 1)
        Me.Label88.TabIndex = 10
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label89.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label89.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(8, 142)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(240, 1)
        Me.Label89.TabIndex = 10
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label90.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label90.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(8, 114)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(240, 1)
        Me.Label90.TabIndex = 10
        '
        'precent2B6
        '
        Me.precent2B6.BackColor = System.Drawing.Color.Khaki
        Me.precent2B6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2B6.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2B6.ForeColor = System.Drawing.Color.Black
        Me.precent2B6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2B6.Location = New System.Drawing.Point(186, 92)
        Me.precent2B6.Name = "precent2B6"
        Me.precent2B6.Size = New System.Drawing.Size(57, 17)
        Me.precent2B6.TabIndex = 46
        Me.precent2B6.Text = "0.0"
        Me.precent2B6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label92.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label92.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(8, 85)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(240, 1)
        Me.Label92.TabIndex = 10
        '
        'precent2B5
        '
        Me.precent2B5.BackColor = System.Drawing.Color.Khaki
        Me.precent2B5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2B5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2B5.ForeColor = System.Drawing.Color.Black
        Me.precent2B5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2B5.Location = New System.Drawing.Point(125, 92)
        Me.precent2B5.Name = "precent2B5"
        Me.precent2B5.Size = New System.Drawing.Size(57, 17)
        Me.precent2B5.TabIndex = 45
        Me.precent2B5.Text = "0.0"
        Me.precent2B5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label94.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label94.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label94.Location = New System.Drawing.Point(8, 56)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(240, 1)
        Me.Label94.TabIndex = 10
        '
        'precent2B4
        '
        Me.precent2B4.BackColor = System.Drawing.Color.Khaki
        Me.precent2B4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2B4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2B4.ForeColor = System.Drawing.Color.Black
        Me.precent2B4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2B4.Location = New System.Drawing.Point(64, 92)
        Me.precent2B4.Name = "precent2B4"
        Me.precent2B4.Size = New System.Drawing.Size(57, 17)
        Me.precent2B4.TabIndex = 44
        Me.precent2B4.Text = "0.0"
        Me.precent2B4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label96.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label96.Location = New System.Drawing.Point(10, 148)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(47, 17)
        Me.Label96.TabIndex = 33
        Me.Label96.Tag = ""
        Me.Label96.Text = "21"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label97
        '
        Me.Label97.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label97.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label97.Location = New System.Drawing.Point(9, 121)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(47, 17)
        Me.Label97.TabIndex = 33
        Me.Label97.Tag = ""
        Me.Label97.Text = "15-19"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label98.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(9, 93)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(47, 17)
        Me.Label98.TabIndex = 33
        Me.Label98.Tag = ""
        Me.Label98.Text = "9-13"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label99.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label99.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label99.Location = New System.Drawing.Point(10, 35)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(46, 17)
        Me.Label99.TabIndex = 33
        Me.Label99.Tag = ""
        Me.Label99.Text = "THDu"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label100
        '
        Me.Label100.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label100.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label100.Location = New System.Drawing.Point(8, 63)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(48, 17)
        Me.Label100.TabIndex = 33
        Me.Label100.Tag = ""
        Me.Label100.Text = "3-7"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2B1
        '
        Me.precent2B1.BackColor = System.Drawing.Color.Khaki
        Me.precent2B1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2B1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2B1.ForeColor = System.Drawing.Color.Black
        Me.precent2B1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2B1.Location = New System.Drawing.Point(64, 63)
        Me.precent2B1.Name = "precent2B1"
        Me.precent2B1.Size = New System.Drawing.Size(57, 17)
        Me.precent2B1.TabIndex = 34
        Me.precent2B1.Text = "0.0"
        Me.precent2B1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2B2
        '
        Me.precent2B2.BackColor = System.Drawing.Color.Khaki
        Me.precent2B2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2B2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2B2.ForeColor = System.Drawing.Color.Black
        Me.precent2B2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2B2.Location = New System.Drawing.Point(125, 63)
        Me.precent2B2.Name = "precent2B2"
        Me.precent2B2.Size = New System.Drawing.Size(57, 17)
        Me.precent2B2.TabIndex = 36
        Me.precent2B2.Text = "0.0"
        Me.precent2B2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2B3
        '
        Me.precent2B3.BackColor = System.Drawing.Color.Khaki
        Me.precent2B3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2B3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2B3.ForeColor = System.Drawing.Color.Black
        Me.precent2B3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2B3.Location = New System.Drawing.Point(186, 63)
        Me.precent2B3.Name = "precent2B3"
        Me.precent2B3.Size = New System.Drawing.Size(57, 17)
        Me.precent2B3.TabIndex = 38
        Me.precent2B3.Text = "0.0"
        Me.precent2B3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'U2C
        '
        Me.U2C.Controls.Add(Me.Label104)
        Me.U2C.Controls.Add(Me.precent2C8)
        Me.U2C.Controls.Add(Me.precent2C7)
        Me.U2C.Controls.Add(Me.precent2C9)
        Me.U2C.Controls.Add(Me.precent2C0)
        Me.U2C.Controls.Add(Me.precent2C10)
        Me.U2C.Controls.Add(Me.Label110)
        Me.U2C.Controls.Add(Me.Label111)
        Me.U2C.Controls.Add(Me.Label112)
        Me.U2C.Controls.Add(Me.Label113)
        Me.U2C.Controls.Add(Me.Label114)
        Me.U2C.Controls.Add(Me.Label115)
        Me.U2C.Controls.Add(Me.precent2C6)
        Me.U2C.Controls.Add(Me.Label117)
        Me.U2C.Controls.Add(Me.precent2C5)
        Me.U2C.Controls.Add(Me.Label119)
        Me.U2C.Controls.Add(Me.precent2C4)
        Me.U2C.Controls.Add(Me.Label121)
        Me.U2C.Controls.Add(Me.Label122)
        Me.U2C.Controls.Add(Me.Label123)
        Me.U2C.Controls.Add(Me.Label124)
        Me.U2C.Controls.Add(Me.Label125)
        Me.U2C.Controls.Add(Me.precent2C1)
        Me.U2C.Controls.Add(Me.precent2C2)
        Me.U2C.Controls.Add(Me.precent2C3)
        Me.U2C.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.U2C.ForeColor = System.Drawing.Color.Blue
        Me.U2C.Location = New System.Drawing.Point(527, 193)
        Me.U2C.Name = "U2C"
        Me.U2C.Size = New System.Drawing.Size(256, 184)
        Me.U2C.TabIndex = 10
        Me.U2C.TabStop = False
        Me.U2C.Text = "U2-C"
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label104.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(8, 29)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(240, 1)
        Me.Label104.TabIndex = 52
        '
        'precent2C8
        '
        Me.precent2C8.BackColor = System.Drawing.Color.Khaki
        Me.precent2C8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2C8.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2C8.ForeColor = System.Drawing.Color.Black
        Me.precent2C8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2C8.Location = New System.Drawing.Point(125, 121)
        Me.precent2C8.Name = "precent2C8"
        Me.precent2C8.Size = New System.Drawing.Size(57, 17)
        Me.precent2C8.TabIndex = 51
        Me.precent2C8.Text = "0.0"
        Me.precent2C8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2C7
        '
        Me.precent2C7.BackColor = System.Drawing.Color.Khaki
        Me.precent2C7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2C7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2C7.ForeColor = System.Drawing.Color.Black
        Me.precent2C7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2C7.Location = New System.Drawing.Point(64, 121)
        Me.precent2C7.Name = "precent2C7"
        Me.precent2C7.Size = New System.Drawing.Size(57, 17)
        Me.precent2C7.TabIndex = 34
        Me.precent2C7.Text = "0.0"
        Me.precent2C7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2C9
        '
        Me.precent2C9.BackColor = System.Drawing.Color.Khaki
        Me.precent2C9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2C9.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2C9.ForeColor = System.Drawing.Color.Black
        Me.precent2C9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2C9.Location = New System.Drawing.Point(186, 121)
        Me.precent2C9.Name = "precent2C9"
        Me.precent2C9.Size = New System.Drawing.Size(57, 17)
        Me.precent2C9.TabIndex = 48
        Me.precent2C9.Text = "0.0"
        Me.precent2C9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2C0
        '
        Me.precent2C0.BackColor = System.Drawing.Color.Khaki
        Me.precent2C0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2C0.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2C0.ForeColor = System.Drawing.Color.Black
        Me.precent2C0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2C0.Location = New System.Drawing.Point(64, 35)
        Me.precent2C0.Name = "precent2C0"
        Me.precent2C0.Size = New System.Drawing.Size(57, 17)
        Me.precent2C0.TabIndex = 40
        Me.precent2C0.Text = "0.0"
        Me.precent2C0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2C10
        '
        Me.precent2C10.BackColor = System.Drawing.Color.Khaki
        Me.precent2C10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2C10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2C10.ForeColor = System.Drawing.Color.Black
        Me.precent2C10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2C10.Location = New System.Drawing.Point(64, 148)
        Me.precent2C10.Name = "precent2C10"
        Me.precent2C10.Size = New System.Drawing.Size(57, 17)
        Me.precent2C10.TabIndex = 40
        Me.precent2C10.Text = "0.0"
        Me.precent2C10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label110.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label110.Location = New System.Drawing.Point(247, 29)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(1, 140)
        Me.Label110.TabIndex = 10
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label111.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label111.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label111.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label111.Location = New System.Drawing.Point(57, 30)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(1, 139)
        Me.Label111.TabIndex = 10
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label112.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label112.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label112.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label112.Location = New System.Drawing.Point(8, 30)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(1, 139)
        Me.Label112.TabIndex = 10
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label113.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label113.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label113.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label113.Location = New System.Drawing.Point(8, 169)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(240, 1)
        Me.Label113.TabIndex = 10
        '
        'Label114
        '
        Me.Label114.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label114.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label114.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label114.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label114.Location = New System.Drawing.Point(8, 142)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(240, 1)
        Me.Label114.TabIndex = 10
        '
        'Label115
        '
        Me.Label115.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label115.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label115.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label115.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label115.Location = New System.Drawing.Point(8, 114)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(240, 1)
        Me.Label115.TabIndex = 10
        '
        'precent2C6
        '
        Me.precent2C6.BackColor = System.Drawing.Color.Khaki
        Me.precent2C6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2C6.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2C6.ForeColor = System.Drawing.Color.Black
        Me.precent2C6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2C6.Location = New System.Drawing.Point(186, 92)
        Me.precent2C6.Name = "precent2C6"
        Me.precent2C6.Size = New System.Drawing.Size(57, 17)
        Me.precent2C6.TabIndex = 46
        Me.precent2C6.Text = "0.0"
        Me.precent2C6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label117
        '
        Me.Label117.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label117.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label117.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label117.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label117.Location = New System.Drawing.Point(8, 85)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(240, 1)
        Me.Label117.TabIndex = 10
        '
        'precent2C5
        '
        Me.precent2C5.BackColor = System.Drawing.Color.Khaki
        Me.precent2C5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2C5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2C5.ForeColor = System.Drawing.Color.Black
        Me.precent2C5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2C5.Location = New System.Drawing.Point(125, 92)
        Me.precent2C5.Name = "precent2C5"
        Me.precent2C5.Size = New System.Drawing.Size(57, 17)
        Me.precent2C5.TabIndex = 45
        Me.precent2C5.Text = "0.0"
        Me.precent2C5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label119.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label119.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label119.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label119.Location = New System.Drawing.Point(8, 56)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(240, 1)
        Me.Label119.TabIndex = 10
        '
        'precent2C4
        '
        Me.precent2C4.BackColor = System.Drawing.Color.Khaki
        Me.precent2C4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2C4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2C4.ForeColor = System.Drawing.Color.Black
        Me.precent2C4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2C4.Location = New System.Drawing.Point(64, 92)
        Me.precent2C4.Name = "precent2C4"
        Me.precent2C4.Size = New System.Drawing.Size(57, 17)
        Me.precent2C4.TabIndex = 44
        Me.precent2C4.Text = "0.0"
        Me.precent2C4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label121
        '
        Me.Label121.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label121.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label121.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label121.Location = New System.Drawing.Point(10, 148)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(48, 17)
        Me.Label121.TabIndex = 33
        Me.Label121.Text = "21"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label122
        '
        Me.Label122.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label122.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label122.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label122.Location = New System.Drawing.Point(9, 121)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(48, 17)
        Me.Label122.TabIndex = 33
        Me.Label122.Text = "15-19"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label123
        '
        Me.Label123.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label123.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label123.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label123.Location = New System.Drawing.Point(9, 93)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(48, 17)
        Me.Label123.TabIndex = 33
        Me.Label123.Text = "9-13"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label124
        '
        Me.Label124.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label124.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label124.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label124.Location = New System.Drawing.Point(10, 35)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(46, 17)
        Me.Label124.TabIndex = 33
        Me.Label124.Text = "THDu"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label125
        '
        Me.Label125.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label125.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label125.Location = New System.Drawing.Point(8, 63)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(48, 17)
        Me.Label125.TabIndex = 33
        Me.Label125.Text = "3-7"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2C1
        '
        Me.precent2C1.BackColor = System.Drawing.Color.Khaki
        Me.precent2C1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2C1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2C1.ForeColor = System.Drawing.Color.Black
        Me.precent2C1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2C1.Location = New System.Drawing.Point(64, 63)
        Me.precent2C1.Name = "precent2C1"
        Me.precent2C1.Size = New System.Drawing.Size(57, 17)
        Me.precent2C1.TabIndex = 34
        Me.precent2C1.Text = "0.0"
        Me.precent2C1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2C2
        '
        Me.precent2C2.BackColor = System.Drawing.Color.Khaki
        Me.precent2C2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2C2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2C2.ForeColor = System.Drawing.Color.Black
        Me.precent2C2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2C2.Location = New System.Drawing.Point(125, 63)
        Me.precent2C2.Name = "precent2C2"
        Me.precent2C2.Size = New System.Drawing.Size(57, 17)
        Me.precent2C2.TabIndex = 36
        Me.precent2C2.Text = "0.0"
        Me.precent2C2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent2C3
        '
        Me.precent2C3.BackColor = System.Drawing.Color.Khaki
        Me.precent2C3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent2C3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent2C3.ForeColor = System.Drawing.Color.Black
        Me.precent2C3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent2C3.Location = New System.Drawing.Point(186, 63)
        Me.precent2C3.Name = "precent2C3"
        Me.precent2C3.Size = New System.Drawing.Size(57, 17)
        Me.precent2C3.TabIndex = 38
        Me.precent2C3.Text = "0.0"
        Me.precent2C3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'iA
        '
        Me.iA.Controls.Add(Me.Label129)
        Me.iA.Controls.Add(Me.precent3A8)
        Me.iA.Controls.Add(Me.precent3A7)
        Me.iA.Controls.Add(Me.precent3A9)
        Me.iA.Controls.Add(Me.precent3A0)
        Me.iA.Controls.Add(Me.precent3A10)
        Me.iA.Controls.Add(Me.Label135)
        Me.iA.Controls.Add(Me.Label136)
        Me.iA.Controls.Add(Me.Label137)
        Me.iA.Controls.Add(Me.Label138)
        Me.iA.Controls.Add(Me.Label139)
        Me.iA.Controls.Add(Me.Label140)
        Me.iA.Controls.Add(Me.precent3A6)
        Me.iA.Controls.Add(Me.Label142)
        Me.iA.Controls.Add(Me.precent3A5)
        Me.iA.Controls.Add(Me.Label144)
        Me.iA.Controls.Add(Me.precent3A4)
        Me.iA.Controls.Add(Me.Label146)
        Me.iA.Controls.Add(Me.Label147)
        Me.iA.Controls.Add(Me.Label148)
        Me.iA.Controls.Add(Me.Label149)
        Me.iA.Controls.Add(Me.Label150)
        Me.iA.Controls.Add(Me.precent3A1)
        Me.iA.Controls.Add(Me.precent3A2)
        Me.iA.Controls.Add(Me.precent3A3)
        Me.iA.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.iA.ForeColor = System.Drawing.Color.Blue
        Me.iA.Location = New System.Drawing.Point(3, 383)
        Me.iA.Name = "iA"
        Me.iA.Size = New System.Drawing.Size(256, 184)
        Me.iA.TabIndex = 10
        Me.iA.TabStop = False
        Me.iA.Text = "I-A"
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label129.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label129.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label129.Location = New System.Drawing.Point(8, 29)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(240, 1)
        Me.Label129.TabIndex = 52
        '
        'precent3A8
        '
        Me.precent3A8.BackColor = System.Drawing.Color.Khaki
        Me.precent3A8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3A8.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3A8.ForeColor = System.Drawing.Color.Black
        Me.precent3A8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3A8.Location = New System.Drawing.Point(125, 121)
        Me.precent3A8.Name = "precent3A8"
        Me.precent3A8.Size = New System.Drawing.Size(57, 17)
        Me.precent3A8.TabIndex = 51
        Me.precent3A8.Text = "0.0"
        Me.precent3A8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3A7
        '
        Me.precent3A7.BackColor = System.Drawing.Color.Khaki
        Me.precent3A7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3A7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3A7.ForeColor = System.Drawing.Color.Black
        Me.precent3A7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3A7.Location = New System.Drawing.Point(64, 121)
        Me.precent3A7.Name = "precent3A7"
        Me.precent3A7.Size = New System.Drawing.Size(57, 17)
        Me.precent3A7.TabIndex = 34
        Me.precent3A7.Text = "0.0"
        Me.precent3A7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3A9
        '
        Me.precent3A9.BackColor = System.Drawing.Color.Khaki
        Me.precent3A9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3A9.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3A9.ForeColor = System.Drawing.Color.Black
        Me.precent3A9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3A9.Location = New System.Drawing.Point(186, 121)
        Me.precent3A9.Name = "precent3A9"
        Me.precent3A9.Size = New System.Drawing.Size(57, 17)
        Me.precent3A9.TabIndex = 48
        Me.precent3A9.Text = "0.0"
        Me.precent3A9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3A0
        '
        Me.precent3A0.BackColor = System.Drawing.Color.Khaki
        Me.precent3A0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3A0.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3A0.ForeColor = System.Drawing.Color.Black
        Me.precent3A0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3A0.Location = New System.Drawing.Point(64, 35)
        Me.precent3A0.Name = "precent3A0"
        Me.precent3A0.Size = New System.Drawing.Size(57, 17)
        Me.precent3A0.TabIndex = 40
        Me.precent3A0.Text = "0.0"
        Me.precent3A0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3A10
        '
        Me.precent3A10.BackColor = System.Drawing.Color.Khaki
        Me.precent3A10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3A10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3A10.ForeColor = System.Drawing.Color.Black
        Me.precent3A10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3A10.Location = New System.Drawing.Point(64, 148)
        Me.precent3A10.Name = "precent3A10"
        Me.precent3A10.Size = New System.Drawing.Size(57, 17)
        Me.precent3A10.TabIndex = 40
        Me.precent3A10.Text = "0.0"
        Me.precent3A10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label135
        '
        Me.Label135.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label135.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label135.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label135.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label135.Location = New System.Drawing.Point(247, 29)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(1, 140)
        Me.Label135.TabIndex = 10
        '
        'Label136
        '
        Me.Label136.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label136.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label136.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label136.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label136.Location = New System.Drawing.Point(57, 30)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(1, 139)
        Me.Label136.TabIndex = 10
        '
        'Label137
        '
        Me.Label137.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label137.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label137.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label137.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label137.Location = New System.Drawing.Point(8, 30)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(1, 139)
        Me.Label137.TabIndex = 10
        '
        'Label138
        '
        Me.Label138.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label138.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label138.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label138.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label138.Location = New System.Drawing.Point(8, 169)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(240, 1)
        Me.Label138.TabIndex = 10
        '
        'Label139
        '
        Me.Label139.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label139.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label139.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label139.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label139.Location = New System.Drawing.Point(8, 142)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(240, 1)
        Me.Label139.TabIndex = 10
        '
        'Label140
        '
        Me.Label140.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label140.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label140.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label140.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label140.Location = New System.Drawing.Point(8, 114)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(240, 1)
        Me.Label140.TabIndex = 10
        '
        'precent3A6
        '
        Me.precent3A6.BackColor = System.Drawing.Color.Khaki
        Me.precent3A6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3A6.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3A6.ForeColor = System.Drawing.Color.Black
        Me.precent3A6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3A6.Location = New System.Drawing.Point(186, 92)
        Me.precent3A6.Name = "precent3A6"
        Me.precent3A6.Size = New System.Drawing.Size(57, 17)
        Me.precent3A6.TabIndex = 46
        Me.precent3A6.Text = "0.0"
        Me.precent3A6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label142
        '
        Me.Label142.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label142.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label142.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label142.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label142.Location = New System.Drawing.Point(8, 85)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(240, 1)
        Me.Label142.TabIndex = 10
        '
        'precent3A5
        '
        Me.precent3A5.BackColor = System.Drawing.Color.Khaki
        Me.precent3A5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3A5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3A5.ForeColor = System.Drawing.Color.Black
        Me.precent3A5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3A5.Location = New System.Drawing.Point(125, 92)
        Me.precent3A5.Name = "precent3A5"
        Me.precent3A5.Size = New System.Drawing.Size(57, 17)
        Me.precent3A5.TabIndex = 45
        Me.precent3A5.Text = "0.0"
        Me.precent3A5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label144
        '
        Me.Label144.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label144.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label144.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label144.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label144.Location = New System.Drawing.Point(8, 56)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(240, 1)
        Me.Label144.TabIndex = 10
        '
        'precent3A4
        '
        Me.precent3A4.BackColor = System.Drawing.Color.Khaki
        Me.precent3A4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3A4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3A4.ForeColor = System.Drawing.Color.Black
        Me.precent3A4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3A4.Location = New System.Drawing.Point(64, 92)
        Me.precent3A4.Name = "precent3A4"
        Me.precent3A4.Size = New System.Drawing.Size(57, 17)
        Me.precent3A4.TabIndex = 44
        Me.precent3A4.Text = "0.0"
        Me.precent3A4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label146
        '
        Me.Label146.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label146.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label146.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label146.Location = New System.Drawing.Point(10, 148)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(48, 17)
        Me.Label146.TabIndex = 33
        Me.Label146.Text = "21"
        Me.Label146.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label147
        '
        Me.Label147.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label147.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label147.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label147.Location = New System.Drawing.Point(9, 121)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(48, 17)
        Me.Label147.TabIndex = 33
        Me.Label147.Text = "15-19"
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label148
        '
        Me.Label148.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label148.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label148.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label148.Location = New System.Drawing.Point(9, 93)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(48, 17)
        Me.Label148.TabIndex = 33
        Me.Label148.Text = "9-13"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label149
        '
        Me.Label149.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label149.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label149.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label149.Location = New System.Drawing.Point(10, 35)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(46, 17)
        Me.Label149.TabIndex = 33
        Me.Label149.Text = "THDi"
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label150
        '
        Me.Label150.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label150.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label150.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label150.Location = New System.Drawing.Point(8, 63)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(48, 17)
        Me.Label150.TabIndex = 33
        Me.Label150.Text = "3-7"
        Me.Label150.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3A1
        '
        Me.precent3A1.BackColor = System.Drawing.Color.Khaki
        Me.precent3A1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3A1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3A1.ForeColor = System.Drawing.Color.Black
        Me.precent3A1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3A1.Location = New System.Drawing.Point(64, 63)
        Me.precent3A1.Name = "precent3A1"
        Me.precent3A1.Size = New System.Drawing.Size(57, 17)
        Me.precent3A1.TabIndex = 34
        Me.precent3A1.Text = "0.0"
        Me.precent3A1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3A2
        '
        Me.precent3A2.BackColor = System.Drawing.Color.Khaki
        Me.precent3A2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3A2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3A2.ForeColor = System.Drawing.Color.Black
        Me.precent3A2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3A2.Location = New System.Drawing.Point(125, 63)
        Me.precent3A2.Name = "precent3A2"
        Me.precent3A2.Size = New System.Drawing.Size(57, 17)
        Me.precent3A2.TabIndex = 36
        Me.precent3A2.Text = "0.0"
        Me.precent3A2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3A3
        '
        Me.precent3A3.BackColor = System.Drawing.Color.Khaki
        Me.precent3A3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3A3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3A3.ForeColor = System.Drawing.Color.Black
        Me.precent3A3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3A3.Location = New System.Drawing.Point(186, 63)
        Me.precent3A3.Name = "precent3A3"
        Me.precent3A3.Size = New System.Drawing.Size(57, 17)
        Me.precent3A3.TabIndex = 38
        Me.precent3A3.Text = "0.0"
        Me.precent3A3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'iB
        '
        Me.iB.Controls.Add(Me.Label154)
        Me.iB.Controls.Add(Me.precent3B8)
        Me.iB.Controls.Add(Me.precent3B7)
        Me.iB.Controls.Add(Me.precent3B9)
        Me.iB.Controls.Add(Me.precent3B0)
        Me.iB.Controls.Add(Me.precent3B10)
        Me.iB.Controls.Add(Me.Label160)
        Me.iB.Controls.Add(Me.Label161)
        Me.iB.Controls.Add(Me.Label162)
        Me.iB.Controls.Add(Me.Label163)
        Me.iB.Controls.Add(Me.Label164)
        Me.iB.Controls.Add(Me.Label165)
        Me.iB.Controls.Add(Me.precent3B6)
        Me.iB.Controls.Add(Me.Label167)
        Me.iB.Controls.Add(Me.precent3B5)
        Me.iB.Controls.Add(Me.Label169)
        Me.iB.Controls.Add(Me.precent3B4)
        Me.iB.Controls.Add(Me.Label171)
        Me.iB.Controls.Add(Me.Label172)
        Me.iB.Controls.Add(Me.Label173)
        Me.iB.Controls.Add(Me.Label174)
        Me.iB.Controls.Add(Me.Label175)
        Me.iB.Controls.Add(Me.precent3B1)
        Me.iB.Controls.Add(Me.precent3B2)
        Me.iB.Controls.Add(Me.precent3B3)
        Me.iB.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.iB.ForeColor = System.Drawing.Color.Blue
        Me.iB.Location = New System.Drawing.Point(265, 383)
        Me.iB.Name = "iB"
        Me.iB.Size = New System.Drawing.Size(256, 184)
        Me.iB.TabIndex = 10
        Me.iB.TabStop = False
        Me.iB.Text = "I-B"
        '
        'Label154
        '
        Me.Label154.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label154.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label154.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label154.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label154.Location = New System.Drawing.Point(8, 29)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(240, 1)
        Me.Label154.TabIndex = 52
        '
        'precent3B8
        '
        Me.precent3B8.BackColor = System.Drawing.Color.Khaki
        Me.precent3B8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3B8.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3B8.ForeColor = System.Drawing.Color.Black
        Me.precent3B8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3B8.Location = New System.Drawing.Point(125, 121)
        Me.precent3B8.Name = "precent3B8"
        Me.precent3B8.Size = New System.Drawing.Size(57, 17)
        Me.precent3B8.TabIndex = 51
        Me.precent3B8.Text = "0.0"
        Me.precent3B8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3B7
        '
        Me.precent3B7.BackColor = System.Drawing.Color.Khaki
        Me.precent3B7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3B7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3B7.ForeColor = System.Drawing.Color.Black
        Me.precent3B7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3B7.Location = New System.Drawing.Point(64, 121)
        Me.precent3B7.Name = "precent3B7"
        Me.precent3B7.Size = New System.Drawing.Size(57, 17)
        Me.precent3B7.TabIndex = 34
        Me.precent3B7.Text = "0.0"
        Me.precent3B7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3B9
        '
        Me.precent3B9.BackColor = System.Drawing.Color.Khaki
        Me.precent3B9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3B9.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3B9.ForeColor = System.Drawing.Color.Black
        Me.precent3B9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3B9.Location = New System.Drawing.Point(186, 121)
        Me.precent3B9.Name = "precent3B9"
        Me.precent3B9.Size = New System.Drawing.Size(57, 17)
        Me.precent3B9.TabIndex = 48
        Me.precent3B9.Text = "0.0"
        Me.precent3B9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3B0
        '
        Me.precent3B0.BackColor = System.Drawing.Color.Khaki
        Me.precent3B0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3B0.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3B0.ForeColor = System.Drawing.Color.Black
        Me.precent3B0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3B0.Location = New System.Drawing.Point(64, 35)
        Me.precent3B0.Name = "precent3B0"
        Me.precent3B0.Size = New System.Drawing.Size(57, 17)
        Me.precent3B0.TabIndex = 40
        Me.precent3B0.Text = "0.0"
        Me.precent3B0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3B10
        '
        Me.precent3B10.BackColor = System.Drawing.Color.Khaki
        Me.precent3B10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3B10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3B10.ForeColor = System.Drawing.Color.Black
        Me.precent3B10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3B10.Location = New System.Drawing.Point(64, 148)
        Me.precent3B10.Name = "precent3B10"
        Me.precent3B10.Size = New System.Drawing.Size(57, 17)
        Me.precent3B10.TabIndex = 40
        Me.precent3B10.Text = "0.0"
        Me.precent3B10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label160
        '
        Me.Label160.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label160.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label160.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label160.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label160.Location = New System.Drawing.Point(247, 29)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(1, 140)
        Me.Label160.TabIndex = 10
        '
        'Label161
        '
        Me.Label161.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label161.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label161.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label161.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label161.Location = New System.Drawing.Point(57, 30)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(1, 139)
        Me.Label161.TabIndex = 10
        '
        'Label162
        '
        Me.Label162.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label162.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label162.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label162.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label162.Location = New System.Drawing.Point(8, 30)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(1, 139)
        Me.Label162.TabIndex = 10
        '
        'Label163
        '
        Me.Label163.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label163.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label163.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label163.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label163.Location = New System.Drawing.Point(8, 169)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(240, 1)
        Me.Label163.TabIndex = 10
        '
        'Label164
        '
        Me.Label164.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label164.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label164.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label164.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label164.Location = New System.Drawing.Point(8, 142)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(240, 1)
        Me.Label164.TabIndex = 10
        '
        'Label165
        '
        Me.Label165.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label165.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label165.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label165.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label165.Location = New System.Drawing.Point(8, 114)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(240, 1)
        Me.Label165.TabIndex = 10
        '
        'precent3B6
        '
        Me.precent3B6.BackColor = System.Drawing.Color.Khaki
        Me.precent3B6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3B6.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3B6.ForeColor = System.Drawing.Color.Black
        Me.precent3B6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3B6.Location = New System.Drawing.Point(186, 92)
        Me.precent3B6.Name = "precent3B6"
        Me.precent3B6.Size = New System.Drawing.Size(57, 17)
        Me.precent3B6.TabIndex = 46
        Me.precent3B6.Text = "0.0"
        Me.precent3B6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label167
        '
        Me.Label167.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label167.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label167.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label167.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label167.Location = New System.Drawing.Point(8, 85)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(240, 1)
        Me.Label167.TabIndex = 10
        '
        'precent3B5
        '
        Me.precent3B5.BackColor = System.Drawing.Color.Khaki
        Me.precent3B5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3B5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3B5.ForeColor = System.Drawing.Color.Black
        Me.precent3B5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3B5.Location = New System.Drawing.Point(125, 92)
        Me.precent3B5.Name = "precent3B5"
        Me.precent3B5.Size = New System.Drawing.Size(57, 17)
        Me.precent3B5.TabIndex = 45
        Me.precent3B5.Text = "0.0"
        Me.precent3B5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label169
        '
        Me.Label169.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label169.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label169.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label169.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label169.Location = New System.Drawing.Point(8, 56)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(240, 1)
        Me.Label169.TabIndex = 10
        '
        'precent3B4
        '
        Me.precent3B4.BackColor = System.Drawing.Color.Khaki
        Me.precent3B4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3B4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3B4.ForeColor = System.Drawing.Color.Black
        Me.precent3B4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3B4.Location = New System.Drawing.Point(64, 92)
        Me.precent3B4.Name = "precent3B4"
        Me.precent3B4.Size = New System.Drawing.Size(57, 17)
        Me.precent3B4.TabIndex = 44
        Me.precent3B4.Text = "0.0"
        Me.precent3B4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label171
        '
        Me.Label171.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label171.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label171.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label171.Location = New System.Drawing.Point(10, 148)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(47, 17)
        Me.Label171.TabIndex = 33
        Me.Label171.Tag = ""
        Me.Label171.Text = "21"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label172
        '
        Me.Label172.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label172.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label172.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label172.Location = New System.Drawing.Point(9, 121)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(47, 17)
        Me.Label172.TabIndex = 33
        Me.Label172.Tag = ""
        Me.Label172.Text = "15-19"
        Me.Label172.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label173
        '
        Me.Label173.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label173.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label173.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label173.Location = New System.Drawing.Point(9, 93)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(47, 17)
        Me.Label173.TabIndex = 33
        Me.Label173.Tag = ""
        Me.Label173.Text = "9-13"
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label174
        '
        Me.Label174.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label174.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label174.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label174.Location = New System.Drawing.Point(10, 35)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(46, 17)
        Me.Label174.TabIndex = 33
        Me.Label174.Tag = ""
        Me.Label174.Text = "THDi"
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label175
        '
        Me.Label175.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label175.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label175.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label175.Location = New System.Drawing.Point(8, 63)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(48, 17)
        Me.Label175.TabIndex = 33
        Me.Label175.Tag = ""
        Me.Label175.Text = "3-7"
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3B1
        '
        Me.precent3B1.BackColor = System.Drawing.Color.Khaki
        Me.precent3B1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3B1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3B1.ForeColor = System.Drawing.Color.Black
        Me.precent3B1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3B1.Location = New System.Drawing.Point(64, 63)
        Me.precent3B1.Name = "precent3B1"
        Me.precent3B1.Size = New System.Drawing.Size(57, 17)
        Me.precent3B1.TabIndex = 34
        Me.precent3B1.Text = "0.0"
        Me.precent3B1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3B2
        '
        Me.precent3B2.BackColor = System.Drawing.Color.Khaki
        Me.precent3B2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3B2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3B2.ForeColor = System.Drawing.Color.Black
        Me.precent3B2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3B2.Location = New System.Drawing.Point(125, 63)
        Me.precent3B2.Name = "precent3B2"
        Me.precent3B2.Size = New System.Drawing.Size(57, 17)
        Me.precent3B2.TabIndex = 36
        Me.precent3B2.Text = "0.0"
        Me.precent3B2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3B3
        '
        Me.precent3B3.BackColor = System.Drawing.Color.Khaki
        Me.precent3B3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3B3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3B3.ForeColor = System.Drawing.Color.Black
        Me.precent3B3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3B3.Location = New System.Drawing.Point(186, 63)
        Me.precent3B3.Name = "precent3B3"
        Me.precent3B3.Size = New System.Drawing.Size(57, 17)
        Me.precent3B3.TabIndex = 38
        Me.precent3B3.Text = "0.0"
        Me.precent3B3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'iC
        '
        Me.iC.Controls.Add(Me.Label179)
        Me.iC.Controls.Add(Me.precent3C8)
        Me.iC.Controls.Add(Me.precent3C7)
        Me.iC.Controls.Add(Me.precent3C9)
        Me.iC.Controls.Add(Me.precent3C0)
        Me.iC.Controls.Add(Me.precent3C10)
        Me.iC.Controls.Add(Me.Label185)
        Me.iC.Controls.Add(Me.Label186)
        Me.iC.Controls.Add(Me.Label187)
        Me.iC.Controls.Add(Me.Label188)
        Me.iC.Controls.Add(Me.Label189)
        Me.iC.Controls.Add(Me.Label190)
        Me.iC.Controls.Add(Me.precent3C6)
        Me.iC.Controls.Add(Me.Label192)
        Me.iC.Controls.Add(Me.precent3C5)
        Me.iC.Controls.Add(Me.Label194)
        Me.iC.Controls.Add(Me.precent3C4)
        Me.iC.Controls.Add(Me.Label196)
        Me.iC.Controls.Add(Me.Label197)
        Me.iC.Controls.Add(Me.Label198)
        Me.iC.Controls.Add(Me.Label199)
        Me.iC.Controls.Add(Me.Label200)
        Me.iC.Controls.Add(Me.precent3C1)
        Me.iC.Controls.Add(Me.precent3C2)
        Me.iC.Controls.Add(Me.precent3C3)
        Me.iC.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.iC.ForeColor = System.Drawing.Color.Blue
        Me.iC.Location = New System.Drawing.Point(527, 383)
        Me.iC.Name = "iC"
        Me.iC.Size = New System.Drawing.Size(256, 184)
        Me.iC.TabIndex = 10
        Me.iC.TabStop = False
        Me.iC.Text = "I-C"
        '
        'Label179
        '
        Me.Label179.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label179.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label179.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label179.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label179.Location = New System.Drawing.Point(8, 29)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(240, 1)
        Me.Label179.TabIndex = 52
        '
        'precent3C8
        '
        Me.precent3C8.BackColor = System.Drawing.Color.Khaki
        Me.precent3C8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3C8.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3C8.ForeColor = System.Drawing.Color.Black
        Me.precent3C8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3C8.Location = New System.Drawing.Point(125, 121)
        Me.precent3C8.Name = "precent3C8"
        Me.precent3C8.Size = New System.Drawing.Size(57, 17)
        Me.precent3C8.TabIndex = 51
        Me.precent3C8.Text = "0.0"
        Me.precent3C8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3C7
        '
        Me.precent3C7.BackColor = System.Drawing.Color.Khaki
        Me.precent3C7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3C7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3C7.ForeColor = System.Drawing.Color.Black
        Me.precent3C7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3C7.Location = New System.Drawing.Point(64, 121)
        Me.precent3C7.Name = "precent3C7"
        Me.precent3C7.Size = New System.Drawing.Size(57, 17)
        Me.precent3C7.TabIndex = 34
        Me.precent3C7.Text = "0.0"
        Me.precent3C7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3C9
        '
        Me.precent3C9.BackColor = System.Drawing.Color.Khaki
        Me.precent3C9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3C9.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3C9.ForeColor = System.Drawing.Color.Black
        Me.precent3C9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3C9.Location = New System.Drawing.Point(186, 121)
        Me.precent3C9.Name = "precent3C9"
        Me.precent3C9.Size = New System.Drawing.Size(57, 17)
        Me.precent3C9.TabIndex = 48
        Me.precent3C9.Text = "0.0"
        Me.precent3C9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3C0
        '
        Me.precent3C0.BackColor = System.Drawing.Color.Khaki
        Me.precent3C0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3C0.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3C0.ForeColor = System.Drawing.Color.Black
        Me.precent3C0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3C0.Location = New System.Drawing.Point(64, 35)
        Me.precent3C0.Name = "precent3C0"
        Me.precent3C0.Size = New System.Drawing.Size(57, 17)
        Me.precent3C0.TabIndex = 40
        Me.precent3C0.Text = "0.0"
        Me.precent3C0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3C10
        '
        Me.precent3C10.BackColor = System.Drawing.Color.Khaki
        Me.precent3C10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3C10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3C10.ForeColor = System.Drawing.Color.Black
        Me.precent3C10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3C10.Location = New System.Drawing.Point(64, 148)
        Me.precent3C10.Name = "precent3C10"
        Me.precent3C10.Size = New System.Drawing.Size(57, 17)
        Me.precent3C10.TabIndex = 40
        Me.precent3C10.Text = "0.0"
        Me.precent3C10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label185
        '
        Me.Label185.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label185.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label185.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label185.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label185.Location = New System.Drawing.Point(247, 29)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(1, 140)
        Me.Label185.TabIndex = 10
        '
        'Label186
        '
        Me.Label186.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label186.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label186.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label186.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label186.Location = New System.Drawing.Point(57, 30)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(1, 139)
        Me.Label186.TabIndex = 10
        '
        'Label187
        '
        Me.Label187.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label187.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label187.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label187.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label187.Location = New System.Drawing.Point(8, 30)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(1, 139)
        Me.Label187.TabIndex = 10
        '
        'Label188
        '
        Me.Label188.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label188.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label188.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label188.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label188.Location = New System.Drawing.Point(8, 169)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(240, 1)
        Me.Label188.TabIndex = 10
        '
        'Label189
        '
        Me.Label189.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label189.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label189.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label189.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label189.Location = New System.Drawing.Point(8, 142)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(240, 1)
        Me.Label189.TabIndex = 10
        '
        'Label190
        '
        Me.Label190.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label190.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label190.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label190.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label190.Location = New System.Drawing.Point(8, 114)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(240, 1)
        Me.Label190.TabIndex = 10
        '
        'precent3C6
        '
        Me.precent3C6.BackColor = System.Drawing.Color.Khaki
        Me.precent3C6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3C6.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3C6.ForeColor = System.Drawing.Color.Black
        Me.precent3C6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3C6.Location = New System.Drawing.Point(186, 92)
        Me.precent3C6.Name = "precent3C6"
        Me.precent3C6.Size = New System.Drawing.Size(57, 17)
        Me.precent3C6.TabIndex = 46
        Me.precent3C6.Text = "0.0"
        Me.precent3C6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label192
        '
        Me.Label192.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label192.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label192.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label192.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label192.Location = New System.Drawing.Point(8, 85)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(240, 1)
        Me.Label192.TabIndex = 10
        '
        'precent3C5
        '
        Me.precent3C5.BackColor = System.Drawing.Color.Khaki
        Me.precent3C5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3C5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3C5.ForeColor = System.Drawing.Color.Black
        Me.precent3C5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3C5.Location = New System.Drawing.Point(125, 92)
        Me.precent3C5.Name = "precent3C5"
        Me.precent3C5.Size = New System.Drawing.Size(57, 17)
        Me.precent3C5.TabIndex = 45
        Me.precent3C5.Text = "0.0"
        Me.precent3C5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label194
        '
        Me.Label194.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label194.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label194.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label194.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label194.Location = New System.Drawing.Point(8, 56)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(240, 1)
        Me.Label194.TabIndex = 10
        '
        'precent3C4
        '
        Me.precent3C4.BackColor = System.Drawing.Color.Khaki
        Me.precent3C4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3C4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3C4.ForeColor = System.Drawing.Color.Black
        Me.precent3C4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3C4.Location = New System.Drawing.Point(64, 92)
        Me.precent3C4.Name = "precent3C4"
        Me.precent3C4.Size = New System.Drawing.Size(57, 17)
        Me.precent3C4.TabIndex = 44
        Me.precent3C4.Text = "0.0"
        Me.precent3C4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label196
        '
        Me.Label196.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label196.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label196.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label196.Location = New System.Drawing.Point(10, 148)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(48, 17)
        Me.Label196.TabIndex = 33
        Me.Label196.Text = "21"
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label197
        '
        Me.Label197.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label197.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label197.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label197.Location = New System.Drawing.Point(9, 121)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(48, 17)
        Me.Label197.TabIndex = 33
        Me.Label197.Text = "15-19"
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label198
        '
        Me.Label198.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label198.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label198.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label198.Location = New System.Drawing.Point(9, 93)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(48, 17)
        Me.Label198.TabIndex = 33
        Me.Label198.Text = "9-13"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label199
        '
        Me.Label199.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label199.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label199.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label199.Location = New System.Drawing.Point(10, 35)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(46, 17)
        Me.Label199.TabIndex = 33
        Me.Label199.Text = "THDi"
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label200
        '
        Me.Label200.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label200.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label200.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label200.Location = New System.Drawing.Point(8, 63)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(48, 17)
        Me.Label200.TabIndex = 33
        Me.Label200.Text = "3-7"
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3C1
        '
        Me.precent3C1.BackColor = System.Drawing.Color.Khaki
        Me.precent3C1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3C1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3C1.ForeColor = System.Drawing.Color.Black
        Me.precent3C1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3C1.Location = New System.Drawing.Point(64, 63)
        Me.precent3C1.Name = "precent3C1"
        Me.precent3C1.Size = New System.Drawing.Size(57, 17)
        Me.precent3C1.TabIndex = 34
        Me.precent3C1.Text = "0.0"
        Me.precent3C1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3C2
        '
        Me.precent3C2.BackColor = System.Drawing.Color.Khaki
        Me.precent3C2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3C2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3C2.ForeColor = System.Drawing.Color.Black
        Me.precent3C2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3C2.Location = New System.Drawing.Point(125, 63)
        Me.precent3C2.Name = "precent3C2"
        Me.precent3C2.Size = New System.Drawing.Size(57, 17)
        Me.precent3C2.TabIndex = 36
        Me.precent3C2.Text = "0.0"
        Me.precent3C2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'precent3C3
        '
        Me.precent3C3.BackColor = System.Drawing.Color.Khaki
        Me.precent3C3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.precent3C3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.precent3C3.ForeColor = System.Drawing.Color.Black
        Me.precent3C3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.precent3C3.Location = New System.Drawing.Point(186, 63)
        Me.precent3C3.Name = "precent3C3"
        Me.precent3C3.Size = New System.Drawing.Size(57, 17)
        Me.precent3C3.TabIndex = 38
        Me.precent3C3.Text = "0.0"
        Me.precent3C3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(339, 48)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Frm_THD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 679)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_THD"
        Me.Text = "Frm_ModuleInfo"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.U1A.ResumeLayout(False)
        Me.U1B.ResumeLayout(False)
        Me.U1C.ResumeLayout(False)
        Me.U2A.ResumeLayout(False)
        Me.U2B.ResumeLayout(False)
        Me.U2C.ResumeLayout(False)
        Me.iA.ResumeLayout(False)
        Me.iB.ResumeLayout(False)
        Me.iC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
