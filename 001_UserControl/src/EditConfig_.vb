''' <summary>
''' 一行配置项:名称、数值框(显示值 = 原始值/CNTScale,CNumPoint 位小数)、单位、范围和原始值的滑动条。
''' CValue 为原始值(寄存器值)。
''' </summary>
Public Class EditConfig_
    ''' <summary>
    ''' CViewStyle stores a value of this enum, but nothing in this class reads it, so the layout is
    ''' always the View1 order that SetLayout builds.
    ''' </summary>
    Public Enum CVType
        View1 ''名称、数值框、单位、范围、滑动条
    End Enum

    Private _CName As String = "CName" '属性字段
    ''' <summary>
    ''' This is the factor between the raw register value and the shown value. For example, with
    ''' scale 10 and CNumPoint 1, a raw value of 253 shows as 25.3.
    ''' </summary>
    Private _CNTScale As Long = 1
    Private _CNumIncrement As Double = 1
    Private _CNumMax As Double = 100
    Private _CNumMin As Double = 0
    Private _CNumPoint As Integer = 0
    ''' <summary>
    ''' This is the gap in pixels between the name label's right edge and the number box. SetLayout
    ''' uses it.
    ''' </summary>
    Private _CNumRightMove As Long = 30
    Private _CRange As String = "CRange"
    Private _CRangeRightMove As Long = 0
    ''' <summary>
    ''' The track bar range is in raw units, not shown units. CValue and the box-to-bar sync clamp
    ''' into this range.
    ''' </summary>
    Private _CTrackMax As Integer = 100
    Private _CTrackMin As Integer = 0
    Private _CUnit As String = "CUnit"
    Private _CView As String = "CView"
    Private _CViewStyle As CVType = CVType.View1
    ''' <summary>
    ''' The CValue setter also sets this flag, so writing the bar and then the box does not make the
    ''' two controls set each other again.
    ''' </summary>
    Private Changing As Boolean = False '两个控件互相同步时不再回调

    Public Property CName() As String
        Get
            CName = _CName
        End Get
        Set(ByVal vNewValue As String)
            _CName = vNewValue
            Label1.Text = _CName
        End Set
    End Property

    ''' <summary>
    ''' 原始值与显示值的倍数,0 按 1 处理。
    ''' </summary>
    Public Property CNTScale() As Long
        Get
            CNTScale = _CNTScale
        End Get
        Set(ByVal vNewValue As Long)
            _CNTScale = vNewValue
        End Set
    End Property

    Public Property CNumIncrement() As Double
        Get
            CNumIncrement = _CNumIncrement
        End Get
        Set(ByVal vNewValue As Double)
            _CNumIncrement = vNewValue
            ' A zero or negative step leaves the box's previous Increment in place.
            If _CNumIncrement > 0 Then NumericUpDown1.Increment = CDec(_CNumIncrement)
        End Set
    End Property

    Public Property CNumMax() As Double
        Get
            CNumMax = _CNumMax
        End Get
        Set(ByVal vNewValue As Double)
            _CNumMax = vNewValue
            ' If the box's current Value falls outside the new range, the box pulls it back in.
            ' That raises ValueChanged, which moves the track bar too.
            NumericUpDown1.Maximum = CDec(_CNumMax)
        End Set
    End Property

    Public Property CNumMin() As Double
        Get
            CNumMin = _CNumMin
        End Get
        Set(ByVal vNewValue As Double)
            _CNumMin = vNewValue
            NumericUpDown1.Minimum = CDec(_CNumMin)
        End Set
    End Property

    Public Property CNumPoint() As Integer
        Get
            CNumPoint = _CNumPoint
        End Get
        Set(ByVal vNewValue As Integer)
            _CNumPoint = vNewValue
            NumericUpDown1.DecimalPlaces = _CNumPoint
        End Set
    End Property

    Public Property CNumRightMove() As Long
        Get
            CNumRightMove = _CNumRightMove
        End Get
        Set(ByVal vNewValue As Long)
            _CNumRightMove = vNewValue
            ' The layout is applied at once. Changing CName, CUnit or CRange text does not re-lay
            ' out the row; that only happens on the next resize or right-move change.
            SetLayout()
        End Set
    End Property

    Public Property CRange() As String
        Get
            CRange = _CRange
        End Get
        Set(ByVal vNewValue As String)
            _CRange = vNewValue
            Label3.Text = _CRange
        End Set
    End Property

    Public Property CRangeRightMove() As Long
        Get
            CRangeRightMove = _CRangeRightMove
        End Get
        Set(ByVal vNewValue As Long)
            _CRangeRightMove = vNewValue
            SetLayout()
        End Set
    End Property

    Public Property CTrackMax() As Integer
        Get
            CTrackMax = _CTrackMax
        End Get
        Set(ByVal vNewValue As Integer)
            _CTrackMax = vNewValue
            TrackBar1.Maximum = _CTrackMax
        End Set
    End Property

    Public Property CTrackMin() As Integer
        Get
            CTrackMin = _CTrackMin
        End Get
        Set(ByVal vNewValue As Integer)
            _CTrackMin = vNewValue
            TrackBar1.Minimum = _CTrackMin
        End Set
    End Property

    Public Property CUnit() As String
        Get
            CUnit = _CUnit
        End Get
        Set(ByVal vNewValue As String)
            _CUnit = vNewValue
            Label2.Text = _CUnit
        End Set
    End Property

    ''' <summary>
    ''' 原始值:写入时限制在滑动条范围内,数值框显示 原始值/CNTScale;读出时取数值框的值*CNTScale。
    ''' </summary>
    Public Property CValue() As Long
        Get
            ' The shown value is multiplied back by the scale and rounded. For example, 25.3 × 10
            ' gives 253, and 25.34 × 10 = 253.4 also gives 253.
            CValue = CLng(Math.Round(NumericUpDown1.Value * NTScale()))
        End Get
        Set(ByVal vNewValue As Long)
            Changing = True
            ' The raw value is clamped to the track bar range first. For example, with range
            ' 0..100, 150 becomes 100.
            TrackBar1.Value = CInt(Math.Min(Math.Max(vNewValue, TrackBar1.Minimum), TrackBar1.Maximum))
            ' The box is fed from the clamped bar value, not from vNewValue, so the two controls
            ' agree. CDec keeps the division decimal: 253 / 10 = 25.3. SetNum then clamps to the
            ' box range.
            SetNum(CDec(TrackBar1.Value) / NTScale())
            Changing = False
        End Set
    End Property

    Public Property CView() As String
        Get
            CView = _CView
        End Get
        Set(ByVal vNewValue As String)
            _CView = vNewValue
        End Set
    End Property

    Public Property CViewStyle() As CVType
        Get
            CViewStyle = _CViewStyle
        End Get
        Set(ByVal vNewValue As CVType)
            _CViewStyle = vNewValue
        End Set
    End Property

    Private Function NTScale() As Long
        ' Treating 0 as 1 avoids a division by zero in the raw-to-shown conversions.
        If _CNTScale = 0 Then Return 1
        Return _CNTScale
    End Function

    '数值框赋值,限制在范围内
    Private Sub SetNum(ByVal v As Decimal)
        ' For example, with the box range 0..50, a value of 63.2 is shown as 50.
        NumericUpDown1.Value = Math.Min(Math.Max(v, NumericUpDown1.Minimum), NumericUpDown1.Maximum)
    End Sub

    '按右移量排列:名称、数值框、单位、范围、滑动条
    Private Sub SetLayout()
        ' Each control is placed from the right edge of the one before it, so label widths affect
        ' everything after them.
        NumericUpDown1.Left = Label1.Right + _CNumRightMove
        Label2.Left = NumericUpDown1.Right + 3
        Label3.Left = Label2.Right + 5 + _CRangeRightMove
        TrackBar1.Left = Label3.Right + 5
        ' The track bar takes the rest of the control's width, but never less than 20 pixels.
        TrackBar1.Width = Math.Max(Me.Width - TrackBar1.Left, 20)
    End Sub

    Private Sub EditConfig__Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetLayout()
    End Sub

    Private Sub EditConfig__Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        SetLayout()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        If Changing Then Return
        Changing = True
        ' Box to bar: multiply by the scale, round, then clamp to the bar range. For example, 7.26
        ' × 100 = 726, which is clamped to 100 when the maximum is 100.
        TrackBar1.Value = CInt(Math.Min(Math.Max(Math.Round(NumericUpDown1.Value * NTScale()), TrackBar1.Minimum), TrackBar1.Maximum))
        Changing = False
    End Sub

    Private Sub TrackBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged
        If Changing Then Return
        Changing = True
        ' Bar to box: divide by the scale. For example, 253 / 10 = 25.3, then clamped to the box
        ' range.
        SetNum(CDec(TrackBar1.Value) / NTScale())
        Changing = False
    End Sub
End Class
