Namespace UserControl

    ''' <summary>
    ''' A labelled numeric editor: caption (CName), number box, unit (CUnit), track bar and range
    ''' text (CRange). CValue is the raw stored value and the track bar's value, kept within
    ''' CTrackMin to CTrackMax; the number box shows it divided by CNTScale with CNumPoint decimals.
    ''' For example, CNTScale 10 and CNumPoint 1 show the raw 55 as 5.5.
    ''' </summary>
    Partial Public Class EditConfig_

        ''' <summary>The editor's look; CView, the only one, shows all five parts.</summary>
        Public Enum CVType
            CView
        End Enum

        ''' <summary>Raised when the user changes the value in the number box or on the track bar.</summary>
        Public Event CValueChange(ByVal sender As Object, ByVal e As System.EventArgs)

        ''' <summary>The designer's places of the number box and the range text, before the right moves.</summary>
        Private Const NumLeft As Integer = 80, RangeLeft As Integer = 272
        Private m_Value As Long
        Private m_Scale As Long = 1
        Private m_NumRightMove As Long
        Private m_RangeRightMove As Long
        Private m_View As String = ""
        Private m_ViewStyle As CVType
        ''' <summary>True while the code, not the user, sets the number box or the track bar.</summary>
        Private busy As Boolean

        Public Property CName() As String
            Get
                Return Label1.Text
            End Get
            Set(ByVal value As String)
                Label1.Text = value
            End Set
        End Property

        Public Property CUnit() As String
            Get
                Return Label2.Text
            End Get
            Set(ByVal value As String)
                Label2.Text = value
            End Set
        End Property

        Public Property CRange() As String
            Get
                Return Label3.Text
            End Get
            Set(ByVal value As String)
                Label3.Text = value
            End Set
        End Property

        Public Property CView() As String
            Get
                Return m_View
            End Get
            Set(ByVal value As String)
                m_View = value
            End Set
        End Property

        Public Property CViewStyle() As CVType
            Get
                Return m_ViewStyle
            End Get
            Set(ByVal value As CVType)
                m_ViewStyle = value
            End Set
        End Property

        ''' <summary>The raw value; a value outside CTrackMin to CTrackMax is taken as the nearer limit.</summary>
        Public Property CValue() As Long
            Get
                Return m_Value
            End Get
            Set(ByVal value As Long)
                m_Value = Math.Max(TrackBar1.Minimum, Math.Min(TrackBar1.Maximum, value))
                ShowValue()
            End Set
        End Property

        ''' <summary>The raw value is the shown number times CNTScale.</summary>
        Public Property CNTScale() As Long
            Get
                Return m_Scale
            End Get
            Set(ByVal value As Long)
                m_Scale = Math.Max(1, value)
                busy = True
                SetLimits()
            End Set
        End Property

        ''' <summary>Moves the number box and the unit this many pixels to the right.</summary>
        Public Property CNumRightMove() As Long
            Get
                Return m_NumRightMove
            End Get
            Set(ByVal value As Long)
                m_NumRightMove = value
                NumericUpDown1.Left = NumLeft + value
                Label2.Left = NumericUpDown1.Right + 2
            End Set
        End Property

        ''' <summary>Moves the range text this many pixels to the right.</summary>
        Public Property CRangeRightMove() As Long
            Get
                Return m_RangeRightMove
            End Get
            Set(ByVal value As Long)
                m_RangeRightMove = value
                Label3.Left = RangeLeft + value
            End Set
        End Property

        Public Property CNumIncrement() As Decimal
            Get
                Return NumericUpDown1.Increment
            End Get
            Set(ByVal value As Decimal)
                NumericUpDown1.Increment = value
            End Set
        End Property

        Public Property CNumMin() As Decimal
            Get
                Return NumericUpDown1.Minimum
            End Get
            Set(ByVal value As Decimal)
                busy = True
                NumericUpDown1.Minimum = value
                busy = False
            End Set
        End Property

        Public Property CNumMax() As Decimal
            Get
                Return NumericUpDown1.Maximum
            End Get
            Set(ByVal value As Decimal)
                busy = True
                NumericUpDown1.Maximum = value
                busy = False
            End Set
        End Property

        Public Property CNumPoint() As Integer
            Get
                Return NumericUpDown1.DecimalPlaces
            End Get
            Set(ByVal value As Integer)
                NumericUpDown1.DecimalPlaces = value
            End Set
        End Property

        ''' <summary>The highest raw value; the number box follows it (divided by CNTScale).</summary>
        Public Property CTrackMax() As Integer
            Get
                Return TrackBar1.Maximum
            End Get
            Set(ByVal value As Integer)
                busy = True
                TrackBar1.Maximum = value
                SetLimits()
            End Set
        End Property

        ''' <summary>The lowest raw value; the number box follows it (divided by CNTScale).</summary>
        Public Property CTrackMin() As Integer
            Get
                Return TrackBar1.Minimum
            End Get
            Set(ByVal value As Integer)
                busy = True
                TrackBar1.Minimum = value
                SetLimits()
            End Set
        End Property

        ''' <summary>
        ''' The number box's limits from the track bar's and the scale (busy set by the caller);
        ''' CValue is kept within them.
        ''' </summary>
        Private Sub SetLimits()
            NumericUpDown1.Maximum = CDec(TrackBar1.Maximum) / m_Scale
            NumericUpDown1.Minimum = CDec(TrackBar1.Minimum) / m_Scale
            busy = False
            CValue = m_Value
        End Sub

        Private Sub ShowValue()
            busy = True
            TrackBar1.Value = CInt(m_Value)
            NumericUpDown1.Value = Math.Max(NumericUpDown1.Minimum, Math.Min(NumericUpDown1.Maximum, CDec(m_Value) / m_Scale))
            busy = False
        End Sub

        Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
            If busy Then Exit Sub
            CValue = CLng(Math.Round(NumericUpDown1.Value * m_Scale))
            RaiseEvent CValueChange(Me, e)
        End Sub

        Private Sub TrackBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged
            If busy Then Exit Sub
            CValue = TrackBar1.Value
            RaiseEvent CValueChange(Me, e)
        End Sub

    End Class

End Namespace
