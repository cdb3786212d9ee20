Imports System.IO.IsolatedStorage
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO.Ports
Imports System.Threading
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    '---------------------------windows窗体该代码不能改变--------------------------
    Public Sub New()
        InitializeComponent()
    End Sub

    '窗体重载dispose方法，清除组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the base form always releases its resources.
        Try
            ' Owned components are released only on an explicit Dispose call; when disposing is
            ' False they are left alone.
            If disposing Then
                ' components can be Nothing, so it is checked before Dispose is called on it.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Public rather than Friend, so code outside this assembly can also reach this tooltip.
    ''' </summary>
    Public WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Public like ToolTip, so this status label can be set from outside the assembly, unlike its
    ''' Friend neighbours.
    ''' </summary>
    Public WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    ''' <summary>
    ''' Private, so only this class can start or stop the alarm timer; WithEvents lets a Handles
    ''' clause bind its Tick handler.
    ''' </summary>
    Private WithEvents TmrAlarm As System.Windows.Forms.Timer
    Private WithEvents TimerMain As System.Windows.Forms.Timer
    Friend WithEvents ModConnToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TXTConnToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents IpAddr1 As UserControl.IpAddr
    Friend WithEvents 写入语言包ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RBIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RBIToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RIToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RBToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT600RSToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox3 As System.Windows.Forms.ToolStripComboBox
    Private KeyName As String
    ''' <summary>
    ''' Starts as an empty node rather than Nothing, so its members can be read before any other
    ''' node is assigned.
    ''' </summary>
    Private AdjustNode As TreeNode = New TreeNode
    Private isLoad As Boolean = False
    ''' <summary>
    ''' Shared, so every FrmMain instance uses this one counter, and it keeps its value after a form
    ''' closes and another opens.
    ''' </summary>
    Private Shared times As Integer
    ''' <summary>
    ''' UInt16 holds only 0 to 65535; with overflow checks on, going below 0 or above 65535 throws
    ''' an OverflowException.
    ''' </summary>
    Private ModNameflash As UInt16 = 0

End Class
