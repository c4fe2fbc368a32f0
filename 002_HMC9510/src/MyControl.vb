''' <summary>
''' One setting row: caption, number box, unit, slider, value text and range text. The number box
''' and the slider follow each other. myTrackBar1_ValueChange is raised with the control as
''' sender whenever the slider value changes and whenever CTrackValue is set in code.
''' </summary>
Public Class MyControl
    Inherits UserControl

    ''' <summary>
    ''' Only 显示时间 changes anything: the slider handler then writes DisTime of the slider value into
    ''' LblView. With 正常显示, LblView keeps whatever CView last set.
    ''' </summary>
    Public Enum CVType
        正常显示
        显示时间
    End Enum

    Public Event myTrackBar1_ValueChange(ByVal sender As Object, ByVal e As EventArgs)

    Private LblName As New Label With {.AutoSize = True, .Location = New Point(3, 6)}
    ''' <summary>
    ''' Its range (CNumMin to CNumMax) must cover the slider range. The slider handler assigns every
    ''' slider value to it, and NumericUpDown throws on a value outside its range.
    ''' </summary>
    Private WithEvents NumValue As New NumericUpDown With {.Location = New Point(157, 3), .Width = 65}
    Private LblUnit As New Label With {.AutoSize = True, .Location = New Point(225, 6)}
    Private WithEvents myTrackBar1 As New TrackBar With {.AutoSize = False, .TickStyle = TickStyle.None, .LargeChange = 1, .Location = New Point(262, 3), .Size = New Size(200, 25)}
    Private LblView As New Label With {.AutoSize = True, .Location = New Point(467, 6), .ForeColor = Color.Sienna}
    Private LblRange As New Label With {.AutoSize = True, .Location = New Point(542, 6), .ForeColor = Color.Blue}

    Public Property CViewStyle As CVType
    Public Property CNTScale As Long
    Public Property CNumRightMove As Long
    Public Property CRangeRightMove As Long

    Public Sub New()
        Controls.AddRange(New Control() {LblName, NumValue, LblUnit, myTrackBar1, LblView, LblRange})
    End Sub

    Public Property CName() As String
        Get
            Return LblName.Text
        End Get
        Set(ByVal value As String)
            LblName.Text = value
        End Set
    End Property

    Public Property CNumIncrement() As Decimal
        Get
            Return NumValue.Increment
        End Get
        Set(ByVal value As Decimal)
            NumValue.Increment = value
        End Set
    End Property

    Public Property CNumMax() As Decimal
        Get
            Return NumValue.Maximum
        End Get
        Set(ByVal value As Decimal)
            NumValue.Maximum = value
        End Set
    End Property

    Public Property CNumMin() As Decimal
        Get
            Return NumValue.Minimum
        End Get
        Set(ByVal value As Decimal)
            NumValue.Minimum = value
        End Set
    End Property

    Public Property CNumPoint() As Integer
        Get
            Return NumValue.DecimalPlaces
        End Get
        Set(ByVal value As Integer)
            NumValue.DecimalPlaces = value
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

    ''' <summary>
    ''' Set the slider range before CTrackValue, because TrackBar throws when Value falls outside
    ''' Minimum..Maximum.
    ''' </summary>
    Public Property CTrackMax() As Integer
        Get
            Return myTrackBar1.Maximum
        End Get
        Set(ByVal value As Integer)
            myTrackBar1.Maximum = value
        End Set
    End Property

    Public Property CTrackMin() As Integer
        Get
            Return myTrackBar1.Minimum
        End Get
        Set(ByVal value As Integer)
            myTrackBar1.Minimum = value
        End Set
    End Property

    ''' <summary>
    ''' The Long is narrowed to the TrackBar's Integer Value. The explicit handler call makes the
    ''' event fire even when the value is unchanged, since TrackBar raises ValueChanged only on a
    ''' real change.
    ''' </summary>
    Public Property CTrackValue() As Long
        Get
            Return myTrackBar1.Value
        End Get
        Set(ByVal value As Long)
            myTrackBar1.Value = value
            myTrackBar1_ValueChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property CUnit() As String
        Get
            Return LblUnit.Text
        End Get
        Set(ByVal value As String)
            LblUnit.Text = value
        End Set
    End Property

    Public Property CView() As String
        Get
            Return LblView.Text
        End Get
        Set(ByVal value As String)
            LblView.Text = value
        End Set
    End Property

    ''' <summary>
    ''' NumValue is set first. Its own handler writes the same number back to the slider, which is
    ''' no change, so the pair does not loop. With 显示时间, a slider move to 30 gives NumValue 30 and
    ''' LblView DisTime(30), then the event.
    ''' </summary>
    Private Sub myTrackBar1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles myTrackBar1.ValueChanged
        NumValue.Value = myTrackBar1.Value
        If CViewStyle = CVType.显示时间 Then LblView.Text = DisTime(myTrackBar1.Value)
        RaiseEvent myTrackBar1_ValueChange(Me, e)
    End Sub

    ''' <summary>
    ''' The Decimal is rounded to the slider's whole step, and if that moves the slider, the slider
    ''' handler writes the rounded value back. Typing 2.6 with the slider at 2 leaves 3 in the box,
    ''' while 3.2 with the slider already at 3 stays 3.2.
    ''' </summary>
    Private Sub NumValue_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumValue.ValueChanged
        myTrackBar1.Value = NumValue.Value
    End Sub
End Class
