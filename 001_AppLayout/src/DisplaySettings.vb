Option Strict Off
Option Explicit On

''' <summary>
''' Plain holder of display values: no property is computed or validated here.
''' </summary>
Public Class DisplaySettings
    ''' <summary>
    ''' The effect that MainFormBase.StartEffect starts and its timer steps through.
    ''' </summary>
    Public Enum ZoomLevel
        ''' <summary>
        ''' None has the value 0. A new instance therefore has CurrentZoom set to None, because an
        ''' enum property starts at its zero member.
        ''' </summary>
        None = 0
        Idle = 1
        BigToSmall = 2
        SmallToBig = 3
        JumpToFocus = 4
        JumpToFocusAndReturn = 5
        ReturnStep = 6
        ReturnFocus = 7
        FocusShortcut = 8
        Launch = 9
        ZoomIn = 10
        ZoomInFit = 11
        ZoomOut = 12
        ZoomFit = 13
        PatternShow = 14
        PatternHide = 15
        FadeReset = 16
        IconPulse = 17
        FitView = 18
        SelectionZoom = 19
        ''' <summary>
        ''' The values are numbered explicitly and run without gaps from 0 to 20. Reordering the
        ''' members therefore keeps each one's stored integer.
        ''' </summary>
        StepUp = 20

    End Enum
    ''' <summary>
    ''' 倍率
    ''' </summary>
    Public Property ZoomFactors As Double() = {1.6, 1.2, 1, 1, 1.06, 1.08, 1.09, 1.08, 1.06, 1.03, 1}
    ''' <summary>
    ''' This is None until it is assigned.
    ''' </summary>
    Public Property CurrentZoom As ZoomLevel
    ''' <summary>
    ''' This and the other numeric properties start at 0. Nothing in this class resets or clamps
    ''' them.
    ''' </summary>
    Public Property StepsTaken As Double
    Public Property SavedOpacity As Double
    Public Property SavedProgress As Double
    Public Property SavedZoom As Single
    Public Property FogDensity As Double
    Public Property TargetOpacity As Double
    Public Property TargetProgress As Double
    Public Property TargetZoom As Single
    Public Property StepCount As Double
    Public Property TargetScale As Double
    Public Property TargetPanX As Double
    Public Property TargetPanY As Double
    Public Property TargetPatternScale As Double
    Public Property TargetFadeFactor As Double
    Public Property SavedShowBackground As Boolean
    ''' <summary>
    ''' This is Nothing until a command is assigned, so any reader must handle that case.
    ''' </summary>
    Public Property SelectedCommand As IconItem
    ''' <summary>
    ''' 画面表示矩形
    ''' </summary>
    Public Property Bounds As Rectangle
    ''' <summary>
    ''' This is False on a new instance.
    ''' </summary>
    Public Property IsVisible As Boolean
    ''' <summary>
    ''' This is a Double like StepCount, so fractional counts are possible.
    ''' </summary>
    Public Property ReturnStepCount As Double

End Class
