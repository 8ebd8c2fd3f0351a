''' <summary>
''' Holds one captured mouse-button or repeated-key shortcut. Trigger alone decides its display
''' name.
''' </summary>
Public Class ShortcutLabel

    ''' <summary>
    ''' Backing field for Trigger and the only value GetDisplayText reads, so changing Trigger
    ''' immediately changes DisplayText.
    ''' </summary>
    Dim _trigger As AppSettings.ShapeKind
    Public Property Trigger As AppSettings.ShapeKind
        Get
            Return Me._trigger
        End Get
        Set(ByVal value As AppSettings.ShapeKind)
            Me._trigger = value
        End Set
    End Property

    ''' <summary>
    ''' LayerKey is stored as given, with no validation, and nothing in this class reads it back.
    ''' </summary>
    Dim _layerKey As String
    Public Property LayerKey As String
        Get
            Return Me._layerKey
        End Get
        Set(ByVal value As String)
            Me._layerKey = value
        End Set
    End Property

    Dim _location As Point
    Public Property Location As Point
        Get
            Return Me._location
        End Get
        Set(ByVal value As Point)
            Me._location = value
        End Set
    End Property

    ''' <summary>
    ''' IsDoubled is kept apart from Trigger: the "x2" suffix in DisplayText comes from the
    ''' ShapeKind value alone, so setting this flag does not change the text.
    ''' </summary>
    Dim _isDoubled As Boolean
    Public Property IsDoubled As Boolean
        Get
            Return Me._isDoubled
        End Get
        Set(ByVal value As Boolean)
            Me._isDoubled = value
        End Set
    End Property

    ''' <summary>
    ''' Values are numbered explicitly from 0 to 3, so a stored integer keeps mapping to the same
    ''' member even if the declarations are reordered.
    ''' </summary>
    Public Enum HintState
        None = 0
        Numbers = 1
        Whole = 2
        Letters = 3
    End Enum

    ''' <summary>
    ''' The setter accepts any stack, including Nothing, which would replace the empty stack the
    ''' constructor creates.
    ''' </summary>
    Dim _history As Stack(Of NodeGraph)
    Public Property History As Stack(Of NodeGraph)
        Get
            Return Me._history
        End Get
        Set(ByVal value As Stack(Of NodeGraph))
            Me._history = value
        End Set
    End Property

    ''' <summary>
    ''' Current is independent of History; assigning it pushes nothing onto the stack.
    ''' </summary>
    Dim _current As NodeGraph
    Public Property Current As NodeGraph
        Get
            Return Me._current
        End Get
        Set(ByVal value As NodeGraph)
            Me._current = value
        End Set
    End Property

    ''' <summary>
    ''' PanX and PanY are stored as given, with no clamping or range check.
    ''' </summary>
    Dim _panX As Double
    Public Property PanX As Double
        Get
            Return Me._panX
        End Get
        Set(ByVal value As Double)
            Me._panX = value
        End Set
    End Property

    Dim _panY As Double
    Public Property PanY As Double
        Get
            Return Me._panY
        End Get
        Set(ByVal value As Double)
            Me._panY = value
        End Set
    End Property

    ''' <summary>
    ''' FirstTime and LastTime are separate values; nothing here requires FirstTime to be at or
    ''' before LastTime.
    ''' </summary>
    Dim _firstTime As Double
    Public Property FirstTime As Double
        Get
            Return Me._firstTime
        End Get
        Set(ByVal value As Double)
            Me._firstTime = value
        End Set
    End Property

    Dim _lastTime As Double
    Public Property LastTime As Double
        Get
            Return Me._lastTime
        End Get
        Set(ByVal value As Double)
            Me._lastTime = value
        End Set
    End Property

    ''' <summary>
    ''' History starts as an empty stack, so callers can push without a null check. Current
    ''' stays Nothing until it is assigned.
    ''' </summary>
    Public Sub New()
        Me.History = New Stack(Of NodeGraph)
    End Sub

    ''' <summary>
    ''' DisplayText is rebuilt from Trigger on every read and never uses LayerKey.
    ''' </summary>
    Public ReadOnly Property DisplayText As String
        Get
            ' No text is cached, so each read runs the Select in GetDisplayText again.
            Return Me.GetDisplayText()
        End Get
    End Property

    ''' <summary>
    ''' The labels use half-width katakana, and "x2" marks a key pressed twice. A ShapeKind not
    ''' listed here shows as "######".
    ''' </summary>
    Private Function GetDisplayText() As String
        ' The match uses the field directly; for example, Trigger = Pause gives "Pauseｷｰ" while
        ' PauseDouble gives "Pauseｷｰx2".
        Select Case Me._trigger
            Case AppSettings.ShapeKind.XButton1 : Return "拡張ﾎﾞﾀﾝ1"
            Case AppSettings.ShapeKind.XButton2 : Return "拡張ﾎﾞﾀﾝ2"
            Case AppSettings.ShapeKind.MiddleButton : Return "中央ﾎﾞﾀﾝ"
            Case AppSettings.ShapeKind.AltDouble : Return "Altｷｰx2"
            Case AppSettings.ShapeKind.CtrlDouble : Return "Ctrlｷｰx2"
            Case AppSettings.ShapeKind.InsertDouble : Return "Insertｷｰx2"
            Case AppSettings.ShapeKind.NumLockDouble : Return "NumLockｷｰx2"
            Case AppSettings.ShapeKind.Pause : Return "Pauseｷｰ"
            Case AppSettings.ShapeKind.PauseDouble : Return "Pauseｷｰx2"
            Case AppSettings.ShapeKind.ScrollLockDouble : Return "ScrollLockｷｰx2"
            Case AppSettings.ShapeKind.ShiftDouble : Return "Shiftｷｰx2"
            Case AppSettings.ShapeKind.WheelUpDownUp : Return "ﾎｲｰﾙ(↑↓↑)"
            Case AppSettings.ShapeKind.WheelDownUpDown : Return "ﾎｲｰﾙ(↓↑↓)"
            ' Any ShapeKind without its own Case lands here, including an integer cast to
            ' ShapeKind that matches no declared member.
            Case Else : Return "######"
        End Select
    End Function
End Class
