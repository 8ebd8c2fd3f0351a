Option Strict Off
Option Explicit On

''' <summary>
''' Plain holder of display values: no property is computed or validated here.
''' </summary>
Public Class DisplaySettings
    ''' <summary>
    ''' Each level's value equals its number, 0 to 21, so a level can be cast straight to an
    ''' integer.
    ''' </summary>
    Public Enum ZoomLevel
        Level0 = 0
        Level1 = 1
        Level2 = 2
        Level3 = 3
        Level4 = 4
        Level5 = 5
        Level6 = 6
        Level7 = 7
        Level8 = 8
        Level9 = 9
        Level10 = 10
        Level11 = 11
        Level12 = 12
        Level13 = 13
        Level14 = 14
        Level15 = 15
        Level16 = 16
        Level17 = 17
        Level18 = 18
        Level19 = 19
        Level20 = 20
        Level21 = 21
        None = Level0
        Idle = Level1
        BigToSmall = Level2
        SmallToBig = Level3
        JumpToFocus = Level4
        JumpToFocusAndReturn = Level5
        ReturnStep = Level6
        ReturnFocus = Level7
        FocusShortcut = Level8
        Launch = Level9
        ZoomIn = Level10
        ZoomInFit = Level11
        ZoomOut = Level12
        ZoomFit = Level13
        PatternShow = Level14
        PatternHide = Level15
        FadeReset = Level16
        IconPulse = Level17
        FitView = Level18
        SelectionZoom = Level19
        StepUp = Level20
        Opened = BigToSmall
        StartingLaunch = SmallToBig
        BadLaunch = Launch
        EnterFolder = ZoomIn
        DynamicFolderStuffed = ZoomInFit
        EnterLayer = ZoomIn
        Backward = ZoomOut
        ReturnPrevious = ZoomOut
        ChangeCurrentFolder = FitView
        CloseMenu = JumpToFocus
        MoveStartPosition = JumpToFocusAndReturn
        StartPosCancelled = ReturnFocus
        ToStartPoint = ReturnStep
        WorkspaceReplaced = ZoomFit
        MoveToStartPosition = FocusShortcut
        LinkModeStart = PatternShow
        LinkModeEnd = PatternHide
        FileTipCreated = IconPulse
        RelationBound = SelectionZoom
        LinkTargetSelected = Idle
        LinkCompleted = FadeReset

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
