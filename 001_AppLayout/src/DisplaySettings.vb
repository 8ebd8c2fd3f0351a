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
        StepUp = 20

    End Enum
    ''' <summary>
    ''' 倍率
    ''' </summary>
    Public Property ZoomFactors As Double() = {1.6, 1.2, 1, 1, 1.06, 1.08, 1.09, 1.08, 1.06, 1.03, 1}
    Public Property CurrentZoom As ZoomLevel
    Public Property BaseScale As Double
    Public Property OffsetX As Double
    Public Property OffsetY As Double
    Public Property LineWidth As Single
    Public Property CellWidth As Double
    Public Property CellHeight As Double
    Public Property Padding As Double
    Public Property Opacity As Single
    Public Property Threshold As Double
    Public Property Tolerance As Double
    Public Property Spacing As Double
    Public Property Gap As Double
    Public Property OffsetDelta As Double
    Public Property Distance As Double
    Public Property IsEnabled As Boolean
    Public Property SelectedCommand As IconItem
    ''' <summary>
    ''' 画面表示矩形
    ''' </summary>
    Public Property Bounds As Rectangle
    Public Property IsVisible As Boolean
    Public Property Ratio As Double

End Class
