''' <summary>
''' One limit row: name, a TrackBar and a NumericUpDown showing the same setting, its unit and
''' range, and the actual value that the setting stands for. CTrackValue is the stored value; the
''' number shows it divided by CNTScale with CNumPoint decimals.
''' </summary>
Public Class MyControl
    Public Enum CVType
        正常显示
    End Enum

    ''' <summary>
    ''' The stored value, kept equal to TrackBarValue.Value; NumericValue shows it divided by
    ''' _Scale.
    ''' </summary>
    Private _Value As Integer
    ''' <summary>
    ''' Divisor used by CTrackValue and SetRange; a scale of 0 makes the Decimal division in
    ''' CTrackValue throw.
    ''' </summary>
    Private _Scale As Integer = 1
    Private _Init As Double
    Private _UnitInit As String = ""
    ' The designer's positions, which the *RightMove properties shift.
    Private ReadOnly NumLeft As Integer = 335
    Private ReadOnly RangeLeft As Integer = 431
    Private ReadOnly TrackLeft As Integer = 131

    Public Property CViewStyle As CVType

    Public Property CName() As String
        Get
            Return LabelCName.Text
        End Get
        Set(ByVal value As String)
            LabelCName.Text = value
        End Set
    End Property

    Public Property CUnit() As String
        Get
            Return LabelCUnit.Text
        End Get
        Set(ByVal value As String)
            LabelCUnit.Text = value
        End Set
    End Property

    Public Property CRange() As String
        Get
            Return LabelCRange.Text
        End Get
        Set(ByVal value As String)
            LabelCRange.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Stored value to shown value divisor.
    ''' </summary>
    Public Property CNTScale() As Integer
        Get
            Return _Scale
        End Get
        Set(ByVal value As Integer)
            _Scale = value
            ' The bar works in stored units, so changing the scale or a limit of the number
            ' rescales it. For example, min 0, max 150.0, increment 0.1 and scale 10 give a bar of
            ' 0..1500 with steps of 1 and 10.
            SetRange()
        End Set
    End Property

    Public Property CNumMin() As Decimal
        Get
            Return NumericValue.Minimum
        End Get
        Set(ByVal value As Decimal)
            NumericValue.Minimum = value
            SetRange()
        End Set
    End Property

    Public Property CNumMax() As Decimal
        Get
            Return NumericValue.Maximum
        End Get
        Set(ByVal value As Decimal)
            NumericValue.Maximum = value
            SetRange()
        End Set
    End Property

    Public Property CNumIncrement() As Decimal
        Get
            Return NumericValue.Increment
        End Get
        Set(ByVal value As Decimal)
            NumericValue.Increment = value
            SetRange()
        End Set
    End Property

    Public Property CNumPoint() As Integer
        Get
            Return NumericValue.DecimalPlaces
        End Get
        Set(ByVal value As Integer)
            ' Decimal places only change how the number is shown, so the bar range is not touched.
            NumericValue.DecimalPlaces = value
        End Set
    End Property

    Public Property CNumRightMove() As Integer
        Get
            Return NumericValue.Left - NumLeft
        End Get
        Set(ByVal value As Integer)
            NumericValue.Left = NumLeft + value
        End Set
    End Property

    Public Property CRangeRightMove() As Integer
        Get
            Return LabelCRange.Left - RangeLeft
        End Get
        Set(ByVal value As Integer)
            LabelCRange.Left = RangeLeft + value
        End Set
    End Property

    Public Property CTrackBarRightMove() As Integer
        Get
            Return TrackBarValue.Left - TrackLeft
        End Get
        Set(ByVal value As Integer)
            TrackBarValue.Left = TrackLeft + value
        End Set
    End Property

    ''' <summary>
    ''' The stored value; the bar and the number both show it.
    ''' </summary>
    Public Property CTrackValue() As Integer
        Get
            Return _Value
        End Get
        Set(ByVal value As Integer)
            ' TrackBar.Value outside Minimum..Maximum throws before _Value changes, so the scale
            ' and limits must be set before this property.
            TrackBarValue.Value = value
            ' _Value is set before the number so that NumericValue_ValueChanged finds them equal
            ' and does not set this property again. For example, 1234 with scale 10 shows 123.4,
            ' and CInt(123.4 * 10) = 1234.
            _Value = value
            NumericValue.Value = CDec(value) / _Scale
            ShowActual()
        End Set
    End Property

    ''' <summary>
    ''' The value that 100 stands for; the actual value is CTrackValue x CTrackValue_init / 100.
    ''' </summary>
    Public Property CTrackValue_init() As Double
        Get
            Return _Init
        End Get
        Set(ByVal value As Double)
            _Init = value
            ShowActual()
        End Set
    End Property

    Public Property CUnit_init() As String
        Get
            Return _UnitInit
        End Get
        Set(ByVal value As String)
            _UnitInit = value
            ShowActual()
        End Set
    End Property

    Private Sub SetRange()
        TrackBarValue.Minimum = CInt(NumericValue.Minimum * _Scale)
        TrackBarValue.Maximum = CInt(NumericValue.Maximum * _Scale)
        TrackBarValue.SmallChange = CInt(NumericValue.Increment * _Scale)
        TrackBarValue.LargeChange = TrackBarValue.SmallChange * 10
    End Sub

    Private Sub ShowActual()
        ' Uses the stored value, not the shown one. For example, _Value 1100 and _Init 400 give
        ' 1100 * 400 / 100 = "4400.0" followed by the unit.
        LabelActual.Text = Format(_Value * _Init / 100, "0.0") & _UnitInit
    End Sub

    Private Sub TrackBarValue_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarValue.Scroll
        ' Only a user's move raises Scroll. The setter then brings the number and the actual value
        ' in line.
        CTrackValue = TrackBarValue.Value
    End Sub

    Private Sub NumericValue_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericValue.ValueChanged
        ' CInt rounds, so a typed number finer than 1 / _Scale snaps to the nearest stored step.
        Dim stored As Integer = CInt(NumericValue.Value * _Scale)
        If stored <> _Value Then CTrackValue = stored
    End Sub
End Class
