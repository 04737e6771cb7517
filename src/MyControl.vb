''' <summary>
''' One setting on a page: caption, track bar, numeric box, range text and result text. The value
''' (CTrackValue) is in the module's units; the numeric box shows it divided by CNTScale.
''' </summary>
Public Class MyControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Chooses how ShowResult writes LblResult: 百分比显示 adds the value taken as a percentage of
    ''' CTrackValue_init, 显示时间 adds it as h:mm:ss, and any other value, 正常显示 included, shows the
    ''' value alone with the box's decimal places.
    ''' </summary>
    Public Enum CVType
        正常显示
        百分比显示
        显示时间
    End Enum

    ''' <summary>
    ''' Raised after ShowResult on every track bar change, whether the change came from the bar
    ''' itself, from NumBox or from CTrackValue.
    ''' </summary>
    Public Event myTrackBar1_ValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Friend WithEvents myTrackBar1 As New TrackBar With {.AutoSize = False, .TickStyle = TickStyle.None, .Location = New Point(128, 2), .Size = New Size(150, 28)}
    Friend WithEvents NumBox As New NumericUpDown With {.Location = New Point(285, 5), .Size = New Size(70, 20)}
    Friend LblName As New Label With {.Location = New Point(0, 8), .Size = New Size(110, 20)}
    Friend LblRange As New Label With {.Location = New Point(360, 8), .Size = New Size(100, 20)}
    Friend LblResult As New Label With {.Location = New Point(465, 8), .Size = New Size(135, 20)}
    ''' <summary>
    ''' The defaults give scale 1 and a range of 0 to 100, which the constructor applies through
    ''' SetRange.
    ''' </summary>
    Private mScale As Long = 1, mMax As Double = 100, mMin As Double = 0
    Private mInit As Double, mUnit As String = "", mUnitInit As String = "", mStyle As CVType
    ''' <summary>
    ''' These are the offsets already added to the Left of NumBox, LblRange and the track bar; each
    ''' setter moves its control by the difference from the stored offset.
    ''' </summary>
    Private mNumMove, mRangeMove, mTrackMove As Long

    Public Sub New()
        Size = New Size(600, 32)
        Controls.AddRange(New Control() {LblName, myTrackBar1, NumBox, LblRange, LblResult})
        ' Applies the default range and fills the result text before any property is set.
        SetRange()
    End Sub

    Public Property CName() As String
        Get
            Return LblName.Text
        End Get
        Set(ByVal value As String)
            LblName.Text = value
        End Set
    End Property

    Public Property CRange() As String
        Get
            Return LblRange.Text
        End Get
        Set(ByVal value As String)
            LblRange.Text = value
        End Set
    End Property

    Public Property CUnit() As String
        Get
            Return mUnit
        End Get
        Set(ByVal value As String)
            mUnit = value : ShowResult()
        End Set
    End Property

    Public Property CUnit_init() As String
        Get
            Return mUnitInit
        End Get
        Set(ByVal value As String)
            mUnitInit = value : ShowResult()
        End Set
    End Property

    Public Property CViewStyle() As CVType
        Get
            Return mStyle
        End Get
        Set(ByVal value As CVType)
            mStyle = value : ShowResult()
        End Set
    End Property

    ''' <summary>
    ''' The reference that a percentage is taken of; it takes fractions (rated frequency / 100).
    ''' </summary>
    Public Property CTrackValue_init() As Double
        Get
            Return mInit
        End Get
        Set(ByVal value As Double)
            mInit = value : ShowResult()
        End Set
    End Property

    Public Property CNTScale() As Long
        Get
            Return mScale
        End Get
        Set(ByVal value As Long)
            mScale = value : SetRange()
        End Set
    End Property

    Public Property CNumMax() As Double
        Get
            Return mMax
        End Get
        Set(ByVal value As Double)
            mMax = value : SetRange()
        End Set
    End Property

    Public Property CNumMin() As Double
        Get
            Return mMin
        End Get
        Set(ByVal value As Double)
            mMin = value : SetRange()
        End Set
    End Property

    Public Property CNumPoint() As Integer
        Get
            Return NumBox.DecimalPlaces
        End Get
        Set(ByVal value As Integer)
            ' ShowResult runs again so that the plain result text takes the new number of decimal
            ' places.
            NumBox.DecimalPlaces = value : ShowResult()
        End Set
    End Property

    Public Property CNumIncrement() As Double
        Get
            Return NumBox.Increment
        End Get
        Set(ByVal value As Double)
            NumBox.Increment = value
        End Set
    End Property

    ''' <summary>
    ''' Raw value; one outside CNumMin * CNTScale to CNumMax * CNTScale is refused by the track bar.
    ''' </summary>
    Public Property CTrackValue() As Long
        Get
            Return myTrackBar1.Value
        End Get
        Set(ByVal value As Long)
            ' Within range, the change reaches NumBox and LblResult through
            ' myTrackBar1_ValueChanged.
            myTrackBar1.Value = value
        End Set
    End Property

    Public Property CNumRightMove() As Long
        Get
            Return mNumMove
        End Get
        Set(ByVal value As Long)
            ' Moves only by the change, so setting 20 and then 30 shifts the box 30 pixels in all,
            ' and setting the same value again moves nothing.
            NumBox.Left += value - mNumMove : mNumMove = value
        End Set
    End Property

    Public Property CRangeRightMove() As Long
        Get
            Return mRangeMove
        End Get
        Set(ByVal value As Long)
            LblRange.Left += value - mRangeMove : mRangeMove = value
        End Set
    End Property

    Public Property CTrackBarRightMove() As Long
        Get
            Return mTrackMove
        End Get
        Set(ByVal value As Long)
            myTrackBar1.Left += value - mTrackMove : mTrackMove = value
        End Set
    End Property

    Private Sub SetRange()
        ' The bar works in raw units and the box in scaled ones: CNumMin 0, CNumMax 60 and
        ' CNTScale 100 give a bar range of 0 to 6000 and a box range of 0 to 60.
        myTrackBar1.SetRange(mMin * mScale, mMax * mScale)
        NumBox.Minimum = mMin : NumBox.Maximum = mMax
        ShowResult()
    End Sub

    Private Sub myTrackBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles myTrackBar1.ValueChanged
        ShowResult()
        RaiseEvent myTrackBar1_ValueChange(Me, e)
    End Sub

    Private Sub NumBox_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumBox.ValueChanged
        ' Scales the box value back to raw, so 50.00 times 100 gives 5000. When ShowResult writes
        ' the box, the raw value already matches the bar, so the comparison stops the round trip
        ' there.
        Dim Raw As Integer = Math.Round(NumBox.Value * mScale)
        If Raw <> myTrackBar1.Value Then myTrackBar1.Value = Raw
    End Sub

    ''' <summary>
    ''' Brings the numeric box and the result text in step with the track bar.
    ''' </summary>
    Private Sub ShowResult()
        ' Decimal division keeps fractions exact: 5000 with scale 100 gives 50.
        Dim Num As Decimal = CDec(myTrackBar1.Value) / mScale
        ' NumericUpDown throws when Value is set outside its bounds, so an out-of-range value
        ' leaves the box as it was.
        If Num >= NumBox.Minimum And Num <= NumBox.Maximum Then NumBox.Value = Num
        Select Case mStyle
            Case CVType.百分比显示
                ' With CUnit "%" and CUnit_init "V", a value of 118 and a reference of 400 give
                ' 118 * 400 / 100 = 472, shown as "118% = 472V".
                LblResult.Text = Num & mUnit & " = " & Math.Round(Num * mInit / 100, 2) & mUnitInit
            Case CVType.显示时间
                ' The value is taken as seconds: 3725 shows as "3725" plus the unit, then " =
                ' 1:02:05".
                LblResult.Text = Num & mUnit & " = " & TimeSpan.FromSeconds(Num).ToString("h\:mm\:ss")
            Case Else
                ' Decimal places follow CNumPoint, so 50 with two places and the unit "Hz" shows
                ' as "50.00Hz".
                LblResult.Text = Num.ToString("F" & NumBox.DecimalPlaces) & mUnit
        End Select
    End Sub
End Class
